Namespace Memory
Public Class OptionenTests

    ''' <summary>
    ''' Follows the whole path: the dialog changes the shared settings, Settings.dat gets the five
    ''' lines, and a new start reads them back. Level 1 deals 6×6 = 36 cards, and Sekunden 4 gives
    ''' Timer1 4000 ms.
    ''' </summary>
    <Fact>
    Public Sub Optionen_gelten_beim_nächsten_Start()
        Dim Feld = Starten()
        ' Starten without lines means no Settings.dat, so enlarging (CheckBox3) starts checked by
        ' default.
        Wählen(Feld.MenuItem14, Sub(Dialog)
                                    Dim Einstellen = CType(Dialog, Optionen)
                                    Assert.True(Einstellen.CheckBox3.Checked)
                                    Einstellen.CheckBox3.Checked = False
                                    Einstellen.NumericUpDown1.Value = 4
                                    Einstellen.ComboBox1.SelectedIndex = 1
                                    Einstellen.Close()
                                End Sub)
        Dim Zeilen = IO.File.ReadAllLines(Einstellungen())
        Assert.Equal({"True", "True", "False", "4", "1"}, Zeilen)
        Feld = Starten(Zeilen)
        Assert.Equal(36, Kartenliste(Feld).Count)
        Assert.Equal(4000, Timer1(Feld).Interval)
        ' A wrong pair starts the wait; its interval is still 4000 after the clicks, so the 4 s
        ' stays in force during play.
        Dim Zwei = Paar(Feld, False)
        Klicken(Zwei)
        Assert.Equal(4000, Timer1(Feld).Interval)
        ' Enlarging is off: the turned card keeps its 35 px.
        Assert.Equal(New Size(35, 35), Zwei(0)._Bild.Size)
    End Sub

    ''' <summary>
    ''' MenuItem15 opens the Hilfe dialog, whose Label1 must state the 100 points that a pair
    ''' scores.
    ''' </summary>
    <Fact>
    Public Sub Hilfe_zeigt_die_Regeln()
        Dim Feld = Starten()
        Dim Text As String = Nothing
        Wählen(Feld.MenuItem15, Sub(Dialog)
                                    Text = CType(Dialog, Hilfe).Label1.Text
                                    Dialog.Close()
                                End Sub)
        Assert.Contains("scores 100", Text)
    End Sub
End Class
End Namespace
