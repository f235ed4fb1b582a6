Namespace Memory
Public Class Karten
    ' A card of the board: _X is its column and _Y its row, _Bild the PictureBox that shows it,
    ' _erraten is set when its pair is found and _aufgedeckt while it lies face up.
    Public _X As Short
    Public _Y As Short
    Public _Bildnummer As Byte
    Public _Bild As PictureBox
    Public _erraten As Boolean
    Public _aufgedeckt As Boolean

    Sub New(ByVal X As Short, ByVal Y As Short, ByVal Bildnummer As Byte, ByVal Size As Byte, ByVal Bild As PictureBox, ByVal erraten As Boolean, ByVal aufgedeckt As Boolean)
        ' Size is already the PictureBox's own, so it is not kept twice.
        _X = X
        _Y = Y
        _Bildnummer = Bildnummer
        _Bild = Bild
        _erraten = erraten
        _aufgedeckt = aufgedeckt
    End Sub
End Class
End Namespace
