' Runs a memory card game in a Windows Forms window. At load it reads settings from Settings.dat,
' sizes the grid from the level, and deals a shuffled board of picture boxes, each wrapped in a
' Karten object kept in alleKarten. Clicks go through Feld_MouseDown, which turns a card up and
' remembers the first pick in erste. On the second pick it either scores a pair through erraten
' and fertig, or passes the turn through zurücklegen, whose timer later covers both cards again.
' The field Karte is the loop variable of every For Each over alleKarten, so after a click it
' still names the second pick, which the timer, Vergrössern and Rand_zeichnen rely on.
Imports MemRes
Namespace Memory
Public Class Spielfeld
    Private Bildzahl As String
    Private Sendung As String
    ''' <summary>
    ''' Face images indexed by picture number 1 to 32; slot 0 stays empty because picture 0 is never
    ''' dealt.
    ''' </summary>
    Private BildBitmap(32) As Bitmap
    Private Karte As Karten
    ''' <summary>
    ''' First card of the current pair; it stays set after the pair is resolved until the next first
    ''' pick replaces it.
    ''' </summary>
    Private erste As Karten
    Private alleKarten As New ArrayList
    ''' <summary>
    ''' True while the next click is the first pick of a pair.
    ''' </summary>
    Private erste_Wahl As Boolean
    ''' <summary>
    ''' Set by zurücklegen while a mismatched pair is shown, so clicks are ignored until
    ''' Timer1_Tick_1 clears it.
    ''' </summary>
    Private locked As Boolean
#Region " Wieder gleich - Dieser Bereich wird um zu entwerfenden Code ergänzt. "
    Friend Shared Sprache As String
    Friend Shared Pocketname As String
    ''' <summary>
    ''' X and Y are always set equal here (4, 6 or 8); Y alone selects card size and spacing.
    ''' </summary>
    Friend Shared X As Byte
    Friend Shared Y As Byte
    ''' <summary>
    ''' Card edge in pixels: 50 for 4×4, 35 for 6×6, 26 for 8×8.
    ''' </summary>
    Private _Size As Byte
    ''' <summary>
    ''' Highest player index in use; 0 means a single player slot.
    ''' </summary>
    Friend Shared Anzahl As Short
    Friend Shared Level As Short
    ''' <summary>
    ''' Seconds a mismatched pair stays visible before it is covered again.
    ''' </summary>
    Friend Shared Sekunden As Short
    Friend Shared neu As Boolean
    Friend Shared alleGefunden As Boolean
    Friend Shared Ton As Boolean
    Friend Shared Sound As Boolean
    Friend Shared bereit As Boolean
    Friend Shared vergrössert As Boolean
    Friend Shared irda As Boolean
    Friend Shared Server As Boolean
    Private Spieler As Short
    ''' <summary>
    ''' Indexed 0 to 4; an empty name at index 0 means training mode with no scores shown.
    ''' </summary>
    Friend Shared Spielernamen(4) As String
    Friend Shared Spielerpunkte(4) As Short
    Friend Shared Spielerdevice(4) As Short
    Private Feld As String = ""
    Private FILE_NAME As String = Form2.AppPath() + "\Settings.dat"
    Private obStw As System.IO.StreamReader
    Private Bildlieferant As New MemRes.Lieferant
    Private Deckel As Bitmap = Bildlieferant.GetBildchen("Deckel.jpg")
    Private Kopie As Bitmap
    Public Shared Sub Main()
        Application.Run(New Spielfeld())
    End Sub 'Main
#End Region
    Sub New()
        MyBase.New()
        'Erforderlich für Windows Form-Designer
        InitializeComponent()
    End Sub 'New

    Private Sub Spielfeld_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Splash As New Splash
        Splash.Show()
        Splash.Refresh()
        Try
            ' If the settings file cannot be opened, defaults are written first and the file is
            ' opened again.
            obStw = System.IO.File.OpenText(FILE_NAME)
        Catch
            Schreiben()
            obStw = System.IO.File.OpenText(FILE_NAME)
        End Try

        ' Lesen must run after the reader is open; it also closes it.
        Lesen()
        PlaySound.Transaction(2)
        Anzahl = 0
        ' Levels 0, 1 and 2 map to grids of 4×4, 6×6 and 8×8.
        If Level = 0 Then
            X = 4
            Y = 4
        ElseIf Level = 1 Then
            X = 6
            Y = 6
        ElseIf Level = 2 Then
            X = 8
            Y = 8
        End If


        For i As Short = 0 To 4
            Spielernamen(i) = ""
            Spielerpunkte(i) = 0
            Spielerdevice(i) = 1
        Next
        ' fertig checks the win condition on the fresh board.
        Spielstarten()
        fertig()

    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        X = 4
        Y = 4
        Spielstarten()
    End Sub
    ''' <summary>
    ''' Marks both cards of a matching pair as found and face up, then adds 100 points to the
    ''' current player, who keeps the turn.
    ''' </summary>
    Sub erraten()
        erste._erraten = True
        Karte._erraten = True
        erste._aufgedeckt = True
        Karte._aufgedeckt = True
        locked = False
        Spielerpunkte(Spieler) += 100
        Label2.Text = "Score " & Spielerpunkte(Spieler)
        ' fertig sets alleGefunden to True only when every pair is found. In that case its own sound
        ' plays instead of the match sound.
        alleGefunden = False
        Refresh()
        fertig()
        If alleGefunden = False Then PlaySound.Transaction(3)

    End Sub
    ''' <summary>
    ''' Returns at the first card not yet found, so the rest runs only when every pair is found.
    ''' </summary>
    Sub fertig()
        For Each Karte In alleKarten
            If Karte._erraten = False Then Exit Sub
        Next
        alleGefunden = True
        PlaySound.Transaction(4)
        Dim Training As Boolean = True
        ' Training mode means all five names are empty; then no score window is opened.
        For i As Short = 0 To 4
            If Spielernamen(i) <> "" Then
                Training = False
            End If
        Next
        If Training = False Then
            Dim Punkten As New Form2
            Punkten.TextBox2.Text = Spielernamen(0)
            Punkten.TextBox4.Text = Spielerpunkte(0)
            ' Finds the highest score among players 0 to Anzahl; the strict comparison keeps the
            ' earlier player on ties. Example: scores 150, 300, 300 with Anzahl 2 picks player 1.
            Dim Bester As Short = 0
            For i As Short = 1 To Anzahl
                If Spielerpunkte(Bester) < Spielerpunkte(i) Then
                    Bester = i
                    Punkten.TextBox2.Text = Spielernamen(i)
                    Punkten.TextBox4.Text = Spielerpunkte(i)
                End If
            Next
            Punkten.Show()
            Label2.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Handles a mismatch: the pair stays visible for Sekunden seconds, clicks are locked, the
    ''' player loses 50 points, and the turn passes on. With Anzahl 2, Spieler cycles 0, 1, 2, 0.
    ''' </summary>
    Sub zurücklegen()
        PlaySound.Transaction(1)
        Timer1.Interval = 1000 * Sekunden
        Timer1.Enabled = True
        locked = True
        Spielerpunkte(Spieler) -= 50
        Spieler += 1
        If Spieler > Anzahl Then Spieler = 0

    End Sub
    Private Sub Spielfeld_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        Dispose()
    End Sub

    ''' <summary>
    ''' Builds a new board for the current X and Y. Scores are reset in multiplayer mode, and old
    ''' picture boxes are removed from the form before new ones are dealt.
    ''' </summary>
    Sub Spielstarten()
        Label4.Visible = False
        Label2.Visible = False
        If Spielernamen(0) <> "" Then
            For i As Short = 0 To Anzahl
                Spielerpunkte(i) = 0
            Next
            Spieler = 0
            Label4.Text = Spielernamen(0) & Label3.Text
            Label2.Text = "Score " & Spielerpunkte(0)
        Else : Label4.Text = "Training"
        End If
        If alleKarten.Count <> 0 Then
            For Each Karte In alleKarten
                Controls.Remove(Karte._Bild)
                Karte = Nothing
            Next
            alleKarten.Clear()
        End If
        Label1.Visible = True
        ProgressBar1.Value = 0
        ProgressBar1.Visible = True
        Refresh()
        ' VB gives each array one slot more than the bound, and all loops start at 1, so slot 0 is
        ' spare. With N = X*Y\2 pairs, Bildchen collects the pictures and Bilder the full deck of
        ' 2N.
        Dim Bildchen(X * Y \ 2) As Byte
        Dim Bildchen2(X * Y \ 2) As Byte
        Dim Bilder(X * Y) As Byte
        Dim intZahl As Byte
        Dim zufall As System.Random = New System.Random(System.Environment.TickCount)
        If Y = 4 Then _Size = 50
        If Y = 6 Then _Size = 35
        If Y = 8 Then _Size = 26
        ' Picks X*Y/2 distinct picture numbers from Next(0, 33), which gives 0 to 32. Empty slots
        ' still hold 0, so a draw of 0 is always redrawn. For 4×4 this is 8 pictures out of 1 to
        ' 32; 8×8 takes all 32.
        For i As Short = 1 To X * Y \ 2
lblZiehen:
            intZahl = CType(zufall.Next(0, 33), Byte)
            If Array.IndexOf(Bildchen, intZahl, 1, X * Y \ 2) <> -1 Then GoTo lblZiehen
            Bildchen(i) = intZahl
            Bilder(i) = intZahl
        Next
        ' Draws a random order of 1 to N, again rejecting 0 through the empty slots.
        For i As Short = 1 To X * Y \ 2
lblZiehen2:
            intZahl = CType(zufall.Next(0, X * Y \ 2 + 1), Byte)
            If Array.IndexOf(Bildchen2, intZahl, 1, X * Y \ 2) <> -1 Then GoTo lblZiehen2
            Bildchen2(i) = intZahl
        Next
        ' Fills Bilder(N+1) to Bilder(2N) with the same pictures in that order, so each picture
        ' appears exactly twice in Bilder(1) to Bilder(2N).
        For i As Short = 1 To X * Y \ 2
            Bilder(i + X * Y \ 2) = Bildchen(Bildchen2(i))
        Next
        ' Bildchen is reused as a random permutation of 1 to X*Y, and Bildchen2(i) =
        ' Bilder(Bildchen(i)) becomes the shuffled deck.
        Bildchen = New Byte(X * Y) {}
        Bildchen2 = New Byte(X * Y) {}
        For i As Short = 1 To X * Y
lblZiehen3:
            intZahl = CType(zufall.Next(0, X * Y + 1), Byte)
            If Array.IndexOf(Bildchen, intZahl, 1, X * Y) <> -1 Then GoTo lblZiehen3
            Bildchen(i) = intZahl
        Next
        For i As Short = X * Y To 1 Step -1
            Bildchen2(i) = Bilder(Bildchen(i))
        Next
        Dim Feld(X * Y) As PictureBox
        Dim Bilddatei As String
        ' f is the column and g the row; g+(f-1)*X is the deck position, which works because X
        ' equals Y. Example for 4×4: f=2, g=3 gives position 7, Top 36+58*2 = 152 and Left 8+58 =
        ' 66.
        For f As Short = 1 To X
            For g As Byte = 1 To Y
                Bilddatei = CStr(Bildchen2(g + (f - 1) * X)) & ".jpg"
                BildBitmap(Bildchen2(g + (f - 1) * X)) = Bildlieferant.GetBildchen(Bilddatei)
                Feld(g + (f - 1) * X) = New PictureBox
                With Feld(g + (f - 1) * X)
                    .Image = Deckel
                    If Y = 8 Then
                        .Top = 36 + (_Size + 3) * (g - 1)
                        .Left = 6 + (_Size + 3) * (f - 1)
                    ElseIf Y = 6 Then
                        .Top = 36 + (_Size + 3) * (g - 1)
                        .Left = 7 + (_Size + 3) * (f - 1)
                    Else
                        .Top = 36 + (_Size + 8) * (g - 1)
                        .Left = 8 + (_Size + 8) * (f - 1)
                    End If
                    .Width = _Size
                    .Height = _Size
                    .SizeMode = PictureBoxSizeMode.StretchImage
                    AddHandler .Click, _
                    AddressOf Me.Feld_MouseDown
                End With
                alleKarten.Add(New Karten(f, g, Bildchen2(g + (f - 1) * X), _Size, Feld(g + (f - 1) * X), False, False))
                ' Reaches 100 at the last card; for 4×4 the first card gives 6.25.
                ProgressBar1.Value = 100 / (X * Y) * ((f - 1) * X + g)
            Next
        Next
        Label1.Visible = False
        ProgressBar1.Visible = False
        Label4.Visible = True
        For Each Karte In alleKarten
            Controls.Add(Karte._Bild)
        Next
        erste_Wahl = True
        If Spielernamen(0) <> "" Then
            Label2.Visible = True
        End If
        Refresh()
    End Sub
    ''' <summary>
    ''' Ignores clicks while locked. Otherwise it finds the clicked unfound card, shows its face and
    ''' resolves the pair on the second pick. Clicks on cards already found match no loop entry and
    ''' do nothing.
    ''' </summary>
    Private Sub Feld_MouseDown(ByVal sender As Object, ByVal e As System.EventArgs)
        If locked = True Then Exit Sub
        For Each Karte In alleKarten
            If Karte._erraten = False Then
                If IsNothing(erste) = False Then
                    ' Ignores a click on the box at the first pick's position while the card being
                    ' examined is face up; this stops the first pick from being chosen again as
                    ' the second.
                    If erste._Bild.Top = CType(sender, PictureBox).Top And erste._Bild.Left = CType(sender, PictureBox).Left And Karte._aufgedeckt = True Then Exit Sub
                End If
                If Karte._Bild Is sender Then
                    Karte._Bild.Image = BildBitmap(Karte._Bildnummer)
                    Karte._aufgedeckt = True
                    Vergrössern()
                    Refresh()
                    If erste_Wahl = True Then
                        erste = Karte
                        erste_Wahl = False
                    ElseIf erste._Bildnummer = Karte._Bildnummer Then
                        Verkleinern(Karte)
                        Verkleinern(erste)
                        erraten()
                        erste_Wahl = True
                    Else
                        zurücklegen()
                        erste_Wahl = True
                    End If
                    Exit For
                End If

            End If
        Next
        Refresh()
    End Sub
    ''' <summary>
    ''' Ends the mismatch delay: covers and shrinks the pair in erste and Karte, unlocks clicks, and
    ''' shows the name and score of the player whose turn it now is.
    ''' </summary>
    Private Sub Timer1_Tick_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        erste_Wahl = True
        locked = False
        Karte._Bild.Image = Deckel
        erste._Bild.Image = Deckel
        erste._aufgedeckt = False
        Karte._aufgedeckt = False
        Verkleinern(Karte)
        Verkleinern(erste)
        PlaySound.Transaction(2)
        If Spielernamen(0) <> "" Then
            Label4.Text = Spielernamen(Spieler) & Label3.Text
            Label2.Text = "Score " & Spielerpunkte(Spieler)
        End If
        Refresh()
    End Sub

    ''' <summary>
    ''' Only when the enlarge setting is on, grows the picked card to 50×50. Each factor shifts Top
    ''' and Left by half the growth so the card grows around its centre (-1), from its top or left
    ''' edge (0), or toward the inside at the bottom or right edge (-2). In 4×4 all factors stay 0.
    ''' </summary>
    Sub Vergrössern()
        If vergrössert = False Then Exit Sub
        Dim Weite As Byte
        Dim Länge As Byte
        Dim Weite_Oben As Single
        Dim Weite_Links As Single
        If (Y = 8 Or Y = 6) Then
            If Karte._X = 1 And Karte._Y = 1 Then
                Weite_Oben = 0
                Weite_Links = 0
            ElseIf Karte._X = X And Karte._Y = Y Then
                Weite_Oben = -2
                Weite_Links = -2
                Weite = 2
                Länge = 2
            ElseIf Karte._X = 1 And Karte._Y = Y Then
                Weite_Oben = -2
                Weite_Links = 0
                Weite = 2
                Länge = 0
            ElseIf Karte._X = X And Karte._Y = 1 Then
                Weite_Oben = 0
                Weite_Links = -2
                Länge = 2
            ElseIf Karte._X = 1 Then
                Weite_Oben = -1
                Weite_Links = 0
            ElseIf Karte._X = X Then
                Weite_Links = -2
                Weite = 2
                Länge = 2
                Weite_Oben = -1
            ElseIf Karte._Y = 1 Then
                Weite_Links = -1
                Weite_Oben = 0
            ElseIf Karte._Y = Y Then
                Weite_Oben = -2
                Weite = 2
                Länge = 2
                Weite_Links = -1
            Else
                Weite_Oben = -1
                Weite_Links = -1
            End If
        End If
        With Karte._Bild
            ' Example for 8×8: (50-26)/2 = 12, so a factor of -1 moves the card 12 pixels and -2
            ' moves it 24.
            .Top = .Top + ((50 - _Size) / 2) * Weite_Oben
            .Left = .Left + ((50 - _Size) / 2) * Weite_Links
        End With
        Karte._Bild.Height = 50
        Karte._Bild.Width = 50
        Karte._Bild.BringToFront()
        Rand_zeichnen()
    End Sub
    ''' <summary>
    ''' For 6×6 and 8×8, draws a gray line along the top row and left column, pixels 0 to 96, of the
    ''' picked card's face image. The bitmap must be at least 97 pixels each way, or SetPixel
    ''' throws.
    ''' </summary>
    Sub Rand_zeichnen()
        If Y = 4 Then Exit Sub
        ' Bitmap is a reference type, so Kopie is the same object held in BildBitmap, and the
        ' lines stay in the cached image.
        Kopie = BildBitmap(Karte._Bildnummer)
        Dim Kolor As Color = Color.Gray
        For S_Y As Short = 0 To 96
            Kopie.SetPixel(0, S_Y, Kolor)
        Next
        For S_X As Short = 0 To 96
            Kopie.SetPixel(S_X, 0, Kolor)
        Next
        Karte._Bild.Image = Kopie
    End Sub
    ''' <summary>
    ''' Puts a card back to its normal size and grid position, using the same formulas as
    ''' Spielstarten with the card's _X as column and _Y as row.
    ''' </summary>
    Sub Verkleinern(ByVal Karte As Karten)
        If Y = 4 Then _Size = 50
        If Y = 6 Then _Size = 35
        If Y = 8 Then _Size = 26
        With Karte._Bild
            If Y = 8 Then
                .Top = 36 + (_Size + 3) * (Karte._Y - 1)
                .Left = 6 + (_Size + 3) * (Karte._X - 1)
            ElseIf Y = 6 Then
                .Top = 36 + (_Size + 3) * (Karte._Y - 1)
                .Left = 7 + (_Size + 3) * (Karte._X - 1)
            Else
                .Top = 36 + (_Size + 8) * (Karte._Y - 1)
                .Left = 8 + (_Size + 8) * (Karte._X - 1)
            End If
            .Width = _Size
            .Height = _Size
        End With

    End Sub
    Private Sub MenuItem8_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem8.Click
        Dispose()
    End Sub

    ''' <summary>
    ''' Opens the score window without a finished game.
    ''' </summary>
    Private Sub MenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem9.Click
        Dim Punkten As New Form2
        PlaySound.Transaction(2)
        Punkten.Show()
    End Sub

    ''' <summary>
    ''' Each size menu sets the grid and deals a new board at once.
    ''' </summary>
    Private Sub MenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem4.Click
        X = 4
        Y = 4
        PlaySound.Transaction(2)
        Spielstarten()
    End Sub

    Private Sub MenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem5.Click
        X = 6
        Y = 6
        PlaySound.Transaction(2)
        Spielstarten()
    End Sub

    Private Sub MenuItem6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem6.Click
        X = 8
        Y = 8
        PlaySound.Transaction(2)
        Spielstarten()
    End Sub

    ''' <summary>
    ''' Deals a new board only when neu is set after the player dialog closes.
    ''' </summary>
    Private Sub MenuItem12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem12.Click
        Dim Player As New Spielerdaten
        Player.ShowDialog()
        If neu Then Spielstarten()
        PlaySound.Transaction(2)

    End Sub
    Private Sub MenuItem14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem14.Click
        Dim Einstellungen As New Optionen
        Einstellungen.ShowDialog()
    End Sub
    Private Sub MenuItem15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem15.Click
        Dim Hilf As New Hilfe
        Hilf.ShowDialog()
    End Sub
    ''' <summary>
    ''' Writes the defaults in the order Lesen reads them: Ton, Sound and vergrössert all True,
    ''' Sekunden 2, Level 0.
    ''' </summary>
    Sub Schreiben()
        Dim obStw As System.IO.StreamWriter = System.IO.File.CreateText(FILE_NAME)
        obStw.WriteLine("True")
        obStw.WriteLine("True")
        obStw.WriteLine("True")
        obStw.WriteLine(2)
        obStw.WriteLine(0)
        obStw.Close()
    End Sub
    ''' <summary>
    ''' Reads five lines in fixed order, so this order must stay in step with Schreiben.
    ''' </summary>
    Sub Lesen()
        Ton = CBool(obStw.ReadLine)
        Sound = CBool(obStw.ReadLine)
        vergrössert = CBool(obStw.ReadLine)
        Sekunden = CShort(obStw.ReadLine)
        Timer1.Interval = Sekunden * 1000
        Level = CShort(obStw.ReadLine)
        obStw.Close()
    End Sub

End Class
End Namespace
