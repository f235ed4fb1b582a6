Namespace Memory
Module Bedienung
    ' Drives the program as a player does, for the tests: starts it as Main does, clicks cards
    ' and menus, and answers its message boxes and dialogs.

    ' The button that answers the next message box, and the captions of the boxes answered.
    Friend Antwort As String = "OK"
    Friend Fragen As New List(Of String)
    ' Run on the dialog that the next menu choice opens, once it shows.
    Private Dialog As Action(Of Form)
    Private WithEvents Wächter As New Timer With {.Interval = 100}

    Private Sub Wächter_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Wächter.Tick
        ' Ticks inside the message loop of whatever box or dialog is shown.
        For Each Fenster As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If Fenster.GetType().Name = "MessageBoxForm" Then
                Dim Knopf = Fenster.Controls.OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = Antwort)
                Fragen.Add(Fenster.Text)
                Knopf.PerformClick()
            ElseIf Dialog IsNot Nothing AndAlso Fenster.Modal Then
                ' Run after this tick, so that the timer ticks again in a box that Aktion opens.
                Fenster.BeginInvoke(Dialog, Fenster)
                Dialog = Nothing
            End If
        Next
    End Sub

    Function Einstellungen() As String
        Return IO.Path.Combine(Form2.AppPath(), "Settings.dat")
    End Function

    ' Starts the program as Main does, with Settings.dat holding these lines, or none, and
    ' waits until the splash has shown its notice and closed.
    Function Starten(ByVal ParamArray Zeilen() As String) As Spielfeld
        For Each Fenster As Form In Application.OpenForms.Cast(Of Form)().ToList()
            Fenster.Dispose()
        Next
        IO.File.Delete(Einstellungen())
        If Zeilen.Length > 0 Then IO.File.WriteAllLines(Einstellungen(), Zeilen)
        Antwort = "OK"
        Fragen.Clear()
        Wächter.Start()
        Dim Feld As New Spielfeld()
        Feld.Show()
        Warten(Function() Not Application.OpenForms.OfType(Of Splash)().Any(), 10)
        Return Feld
    End Function

    ' Chooses the menu item; Aktion handles the dialog that it opens, and closes it.
    Sub Wählen(ByVal Menü As MenuItem, Optional ByVal Aktion As Action(Of Form) = Nothing)
        Dim Gezeigt As Form = Nothing
        If Aktion IsNot Nothing Then Dialog = Sub(Fenster)
                                                  Gezeigt = Fenster
                                                  Aktion(Fenster)
                                              End Sub
        Menü.PerformClick()
        ' Disposed here while its owner lives: Mono's finalizer would lay out the owner later.
        If Gezeigt IsNot Nothing Then Gezeigt.Dispose()
    End Sub

    Sub Warten(ByVal Bedingung As Func(Of Boolean), ByVal Sekunden As Double)
        Dim Ende = Date.Now.AddSeconds(Sekunden)
        While Not Bedingung() And Date.Now < Ende
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
        Assert.True(Bedingung(), "waited " & Sekunden & " s in vain")
    End Sub

    ' How much the sound card's stand-in (stubs/asound.conf) records in the next second.
    Function Aufnahme_wächst() As Long
        Dim Datei As New IO.FileInfo("/tmp/memory-sound.raw")
        Dim Vorher As Long = If(Datei.Exists, Datei.Length, 0)
        Dim Ende = Date.Now.AddSeconds(1)
        Warten(Function() Date.Now >= Ende, 2)
        Datei.Refresh()
        Return If(Datei.Exists, Datei.Length, 0) - Vorher
    End Function

    Function Kartenliste(ByVal Feld As Spielfeld) As List(Of Karten)
        Dim Liste = GetType(Spielfeld).GetField("alleKarten", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Feld)
        Return CType(Liste, ArrayList).Cast(Of Karten)().ToList()
    End Function

    ' Two cards not yet found, with the same picture or, with gleich False, with two others.
    Function Paar(ByVal Feld As Spielfeld, Optional ByVal gleich As Boolean = True) As Karten()
        Dim Offen = Kartenliste(Feld).Where(Function(k) Not k._erraten).ToList()
        Dim Zweite = Offen.First(Function(k) k IsNot Offen(0) And (k._Bildnummer = Offen(0)._Bildnummer) = gleich)
        Return {Offen(0), Zweite}
    End Function

    Sub Klicken(ByVal ParamArray Auswahl() As Karten)
        For Each Karte In Auswahl
            Drücken(Karte._Bild)
        Next
    End Sub

    Sub Drücken(ByVal Ziel As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Ziel, {EventArgs.Empty})
    End Sub

    ' Names the players as the players dialog does, and deals a new 4×4 board for them.
    Sub Spielen_mit(ByVal Feld As Spielfeld, ByVal ParamArray Namen() As String)
        Namen.CopyTo(Spielfeld.Spielernamen, 0)
        Spielfeld.Anzahl = Namen.Length - 1
        Wählen(Feld.MenuItem4)
    End Sub

    Function Timer1(ByVal Feld As Spielfeld) As Timer
        Return CType(GetType(Spielfeld).GetProperty("Timer1", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Feld), Timer)
    End Function

    ' Ends the wait of a wrong pair as Timer1 does when it ticks.
    Sub Ticken(ByVal Feld As Spielfeld)
        GetType(Timer).GetMethod("OnTick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Timer1(Feld), {EventArgs.Empty})
    End Sub
End Module
End Namespace
