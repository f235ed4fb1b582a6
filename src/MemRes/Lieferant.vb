Namespace MemRes
Public Class Lieferant
    ' Hands out the game's pictures, embedded in the program as "MemRes.<name>": the card back
    ' "Deckel.jpg" and the card pictures "1.jpg" to "32.jpg".
    Public Function GetBildchen(ByVal Name As String) As Bitmap
        ' A new Bitmap each call; its stream stays open for as long as the Bitmap is used.
        Return New Bitmap(GetType(Lieferant).Assembly.GetManifestResourceStream("MemRes." & Name))
    End Function
End Class
End Namespace
