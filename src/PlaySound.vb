Namespace Memory
Public Class PlaySound
    ' Plays the game's sounds, embedded as "Memory.Sound<n>.wav": 1 wrong pair, 2 click, 3 pair
    ' found, 4 all pairs found. The click follows the switch Ton, the others the switch Sound.
    Public Shared Sub Transaction(ByVal Nummer As Short)
        If Nummer = 2 And Spielfeld.Ton = False Then Exit Sub
        If Nummer <> 2 And Spielfeld.Sound = False Then Exit Sub
        Dim Spieler As New System.Media.SoundPlayer(GetType(PlaySound).Assembly.GetManifestResourceStream("Memory.Sound" & Nummer & ".wav"))
        ' Play returns at once; the sound goes on while the game does.
        Spieler.Play()
    End Sub
End Class
End Namespace
