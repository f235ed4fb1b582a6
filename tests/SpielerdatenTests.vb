Namespace Memory
Public Class SpielerdatenTests

    Function Spielerdatei() As String
        Return IO.Path.Combine(Form2.AppPath(), "Player.txt")
    End Function

    ''' <summary>
    ''' MenuItem12 opens the players dialog with five name boxes. Answering Yes stores the rows as
    ''' typed, gaps included, in Player.txt, and packs the names to the front of Spielernamen.
    ''' </summary>
    <Fact>
    Public Sub Spieler_mit_Ja_speichert_packt_die_Namen_und_teilt_neu()
        Dim Feld = Starten()
        IO.File.Delete(Spielerdatei())
        Dim Vorher = Kartenliste(Feld)
        Antwort = "Yes"
        ' Rows 1 and 3 are filled and rows 0, 2 and 4 are left empty, so both the gaps and the
        ' packing show.
        Wählen(Feld.MenuItem12, Sub(Dialog)
                                    Dim Zeilen = Dialog.Controls.OfType(Of TextBox)().ToArray()
                                    Zeilen(1).Text = "Anna"
                                    Zeilen(3).Text = "Ben"
                                    Dialog.Close()
                                End Sub)
        ' Anzahl is the number of names less one: two names give 1. No card of the old board
        ' survives, because a new one is dealt.
        Assert.Equal({"", "Anna", "", "Ben", ""}, IO.File.ReadAllLines(Spielerdatei()))
        Assert.Equal({"Anna", "Ben", "", "", ""}, Spielfeld.Spielernamen)
        Assert.Equal(1, Spielfeld.Anzahl)
        Assert.Empty(Kartenliste(Feld).Intersect(Vorher))
        Assert.Equal("Anna's turn", Feld.Label4.Text)
    End Sub

    ''' <summary>
    ''' Answering No leaves Player.txt as it was, even the row cleared in the dialog. Spielernamen
    ''' still gets the remaining names, packed: only "Carl", so Anzahl becomes 0.
    ''' </summary>
    <Fact>
    Public Sub Spieler_mit_Nein_behält_das_Spiel_und_die_geleerte_Zeile_in_der_Datei()
        Dim Feld = Starten()
        IO.File.WriteAllLines(Spielerdatei(), {"Anna", "", "Carl", "", ""})
        Dim Vorher = Kartenliste(Feld)
        Antwort = "No"
        ' The board and its Training label are kept, unlike with Yes.
        Wählen(Feld.MenuItem12, Sub(Dialog)
                                    ' The small picture beside row 0 clears it.
                                    Drücken(Dialog.Controls.OfType(Of PictureBox)().First())
                                    Dialog.Close()
                                End Sub)
        Assert.Equal({"Anna", "", "Carl", "", ""}, IO.File.ReadAllLines(Spielerdatei()))
        Assert.Equal({"Carl", "", "", "", ""}, Spielfeld.Spielernamen)
        Assert.Equal(0, Spielfeld.Anzahl)
        Assert.Equal(Vorher, Kartenliste(Feld))
        Assert.Equal("Training", Feld.Label4.Text)
    End Sub

    ''' <summary>
    ''' MenuItem9 opens Form2 with no winner handed in, so its Load picks the leader.
    ''' </summary>
    <Fact>
    Public Sub Punkte_zeigt_wer_im_laufenden_Spiel_führt()
        Dim Feld = Starten()
        Spielen_mit(Feld, "Anna", "Ben")
        ' Anna's wrong pair gives her -50 and passes the turn once Ticken ends the wait. Ben then
        ' finds a pair and leads with 100 over -50.
        Klicken(Paar(Feld, False))
        Ticken(Feld)
        Klicken(Paar(Feld))
        Wählen(Feld.MenuItem9)
        Dim Punkten = Application.OpenForms.OfType(Of Form2)().Single()
        Assert.Equal("Ben", Punkten.TextBox2.Text)
        Assert.Equal("100", Punkten.TextBox4.Text)
    End Sub

    ''' <summary>
    ''' Anna scores 100 and then -50, leaving 50, and her wrong pair passes the turn. Ben finds the
    ''' other 7 of the 8 pairs on 4×4, 700 points. The last pair ends the game and opens Form2 with
    ''' the winner.
    ''' </summary>
    <Fact>
    Public Sub Das_Ende_eines_Spiels_zu_zweit_zeigt_den_Sieger()
        Dim Feld = Starten()
        Spielen_mit(Feld, "Anna", "Ben")
        Klicken(Paar(Feld))
        Klicken(Paar(Feld, False))
        Ticken(Feld)
        For i = 1 To 7
            Klicken(Paar(Feld))
        Next
        Dim Sieger = Application.OpenForms.OfType(Of Form2)().Single()
        Assert.Equal("Ben", Sieger.TextBox2.Text)
        Assert.Equal("700", Sieger.TextBox4.Text)
    End Sub
End Class
End Namespace
