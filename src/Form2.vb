Namespace Memory
Public Class Form2

    Public Shared Function AppPath() As String
        ' The folder that holds the program; Settings.dat and Player.txt are kept there.
        Return System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location)
    End Function

    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' fertig hands in the winner. Opened from the menu nothing is handed in, so the leader of
        ' the game in progress is shown, found by the same rule as fertig's.
        If TextBox2.Text <> "" Then Exit Sub
        Dim Bester As Short = 0
        For i As Short = 1 To Spielfeld.Anzahl
            If Spielfeld.Spielerpunkte(Bester) < Spielfeld.Spielerpunkte(i) Then Bester = i
        Next
        TextBox2.Text = Spielfeld.Spielernamen(Bester)
        TextBox4.Text = Spielfeld.Spielerpunkte(Bester)
    End Sub
End Class
End Namespace
