Namespace Memory
Public Class SpielfeldTests

    ''' <summary>
    ''' Without Settings.dat the defaults are written at once. The splash shows one message box
    ''' captioned "Info:", and a 4×4 board is dealt face down, with Timer1 at 2 s × 1000.
    ''' </summary>
    <Fact>
    Public Sub Start_schreibt_Einstellungen_und_teilt_4x4_im_Training()
        Dim Feld = Starten()
        Assert.Equal({"True", "True", "True", "2", "0"}, IO.File.ReadAllLines(Einstellungen()))
        Assert.Equal({"Info:"}, Fragen)
        Assert.Equal("Training", Feld.Label4.Text)
        Dim Alle = Kartenliste(Feld)
        Assert.Equal(16, Alle.Count)
        Assert.All(Alle, Sub(k) Assert.False(k._aufgedeckt))
        ' Distinct compares Image references, so every back must show one and the same Bitmap.
        Assert.Single(Alle.Select(Function(k) k._Bild.Image).Distinct())
        Assert.Equal(2000, Timer1(Feld).Interval)
    End Sub

    ''' <summary>
    ''' MenuItem4, 5 and 6 deal 4×4, 6×6 and 8×8. Each picture number appears exactly twice, within
    ''' 1 to 32, so 8×8 = 64 cards uses all 32 pictures.
    ''' </summary>
    <Fact>
    Public Sub Neues_Spiel_teilt_jede_Grösse_mit_jedem_Bild_zweimal()
        Dim Feld = Starten()
        For Each Wahl In {Tuple.Create(Feld.MenuItem4, 4), Tuple.Create(Feld.MenuItem5, 6), Tuple.Create(Feld.MenuItem6, 8)}
            Wählen(Wahl.Item1)
            Dim Alle = Kartenliste(Feld)
            Assert.Equal(Wahl.Item2 * Wahl.Item2, Alle.Count)
            Assert.All(Alle.GroupBy(Function(k) k._Bildnummer), Sub(g) Assert.Equal(2, g.Count()))
            Assert.All(Alle, Sub(k) Assert.InRange(k._Bildnummer, 1, 32))
            ' Every card lies inside the form, where it can be clicked.
            Assert.All(Alle, Sub(k) Assert.True(Feld.ClientRectangle.Contains(k._Bild.Bounds)))
        Next
    End Sub

    ''' <summary>
    ''' A found pair stays face up with the same Image object on both cards. It adds 100 to player
    ''' 0, and Timer1 stays off because there is nothing to turn back.
    ''' </summary>
    <Fact>
    Public Sub Gefundenes_Paar_bleibt_offen_und_zählt_100()
        Dim Feld = Starten()
        Dim Zwei = Paar(Feld)
        Klicken(Zwei)
        Assert.All(Zwei, Sub(k) Assert.True(k._erraten And k._aufgedeckt))
        Assert.Same(Zwei(0)._Bild.Image, Zwei(1)._Bild.Image)
        Assert.Equal(100, Spielfeld.Spielerpunkte(0))
        Assert.False(Timer1(Feld).Enabled)
    End Sub

    ''' <summary>
    ''' Clicking the turned card again is not taken as the second card: no score and no wait.
    ''' </summary>
    <Fact>
    Public Sub Zweiter_Klick_auf_die_erste_Karte_ändert_nichts()
        Dim Feld = Starten()
        Dim Zwei = Paar(Feld)
        Klicken(Zwei(0), Zwei(0))
        Assert.True(Zwei(0)._aufgedeckt)
        Assert.False(Zwei(0)._erraten)
        Assert.Equal(0, Spielfeld.Spielerpunkte(0))
        Assert.False(Timer1(Feld).Enabled)
        ' The card is still the first of the pair.
        Klicken(Zwei(1))
        Assert.True(Zwei(0)._erraten)
    End Sub

    ''' <summary>
    ''' Scores -50 for a wrong pair and waits Sekunden × 1000 ms before both cards are turned back.
    ''' </summary>
    <Fact>
    Public Sub Falsches_Paar_zählt_minus_50_bleibt_gezeigt_und_gibt_den_Zug_weiter()
        Dim Feld = Starten()
        Spielen_mit(Feld, "Anna", "Ben")
        Assert.Equal("Anna's turn", Feld.Label4.Text)
        Dim Zwei = Paar(Feld, False)
        Klicken(Zwei)
        Assert.Equal(-50, Spielfeld.Spielerpunkte(0))
        Assert.True(Timer1(Feld).Enabled)
        Assert.Equal(2000, Timer1(Feld).Interval)
        Assert.All(Zwei, Sub(k) Assert.True(k._aufgedeckt))
        ' No third card turns while the wrong pair shows.
        Dim Dritte = Kartenliste(Feld).First(Function(k) Not Zwei.Contains(k))
        ' While Timer1 runs, clicks are ignored.
        Klicken(Dritte)
        Assert.False(Dritte._aufgedeckt)
        Ticken(Feld)
        Assert.False(Timer1(Feld).Enabled)
        Assert.All(Zwei, Sub(k) Assert.False(k._aufgedeckt))
        Assert.All(Zwei, Sub(k) Assert.Same(Dritte._Bild.Image, k._Bild.Image))
        Assert.Equal("Ben's turn", Feld.Label4.Text)
        Assert.Equal("Score 0", Feld.Label2.Text)
        ' A new game starts with Anna, and her pair is scored to her.
        Wählen(Feld.MenuItem4)
        Assert.Equal("Anna's turn", Feld.Label4.Text)
        Klicken(Paar(Feld))
        Assert.Equal("Score 100", Feld.Label2.Text)
        Assert.Equal(100, Spielfeld.Spielerpunkte(0))
    End Sub

    ''' <summary>
    ''' Training is the default one-player game: 8 pairs × 100 = 800. alleGefunden is set only by
    ''' the last pair, and no Form2 opens.
    ''' </summary>
    <Fact>
    Public Sub Letztes_Paar_beendet_das_Training()
        Dim Feld = Starten()
        For i = 1 To 8
            Assert.False(Spielfeld.alleGefunden)
            Klicken(Paar(Feld))
        Next
        Assert.True(Spielfeld.alleGefunden)
        Assert.Equal(800, Spielfeld.Spielerpunkte(0))
        Assert.False(Application.OpenForms.OfType(Of Form2)().Any())
    End Sub

    ''' <summary>
    ''' With the default enlarging on, a turned card on 6×6 grows from 35 to 50 px, and its image is
    ''' gray at pixel (0, 50).
    ''' </summary>
    <Fact>
    Public Sub Vergrössern_lässt_eine_Karte_auf_6x6_wachsen()
        Dim Feld = Starten()
        Wählen(Feld.MenuItem5)
        Dim Zwei = Paar(Feld)
        Klicken(Zwei(0))
        Assert.Equal(New Size(50, 50), Zwei(0)._Bild.Size)
        Assert.Equal(Color.Gray.ToArgb(), CType(Zwei(0)._Bild.Image, Bitmap).GetPixel(0, 50).ToArgb())
        ' Found, it goes back to its slot at 35 px.
        Dim Platz = Zwei(1)._Bild.Location
        Klicken(Zwei(1))
        Assert.Equal(New Size(35, 35), Zwei(0)._Bild.Size)
        Assert.Equal(Platz, Zwei(1)._Bild.Location)
    End Sub

    ''' <summary>
    ''' MenuItem8 closes the game, and the form is disposed.
    ''' </summary>
    <Fact>
    Public Sub Beenden_schliesst_das_Spiel()
        Dim Feld = Starten()
        Wählen(Feld.MenuItem8)
        Assert.True(Feld.IsDisposed)
    End Sub

    ''' <summary>
    ''' Ton and Sound start off, so neither the clicks nor the pair sound are heard.
    ''' </summary>
    <Fact>
    Public Sub Gefundenes_Paar_klingt_nur_mit_eingeschaltetem_Ton()
        Dim Feld = Starten("False", "False", "True", "2", "0")
        ' What earlier tests played lands first, as far as it is collected.
        GC.Collect()
        GC.WaitForPendingFinalizers()
        ' The first measure only takes up what is still landing, so the measures that follow start
        ' from a quiet recording.
        Aufnahme_wächst()
        Klicken(Paar(Feld))
        Assert.Equal(0L, Aufnahme_wächst())
        ' Ton stays off and clicks stay silent, so the growth can only come from the pair sound.
        Spielfeld.Sound = True
        Klicken(Paar(Feld))
        Assert.NotEqual(0L, Aufnahme_wächst())
    End Sub
End Class
End Namespace
