' Builds a form with five rows of player name box, hidden device combo box and delete picture,
' fills the names from Player.txt in the application folder, and on closing writes them back and
' copies them into Spielfeld. Load remembers the names it read in geladeneNamen, and neuSchreiben
' writes that remembered name for any box left empty. Closing must run neuSchreiben before
' compacting the names, and it also asks whether to start anew.
Imports System.Windows.Forms
Imports System.IO
Imports System.Drawing
Imports System

Namespace Memory
Public Class Spielerdaten

    Dim Spielerfeld(4) As TextBox
    Dim ComboFeld(4) As ComboBox
    Dim ButtonFeld(4) As PictureBox
    Dim alleButton As New ArrayList
    Dim Meldung As String

    Dim geladeneNamen(4) As String
    Dim FILE_NAME As String = Form2.AppPath & "\Player.txt"

    Private Sub Spielerdaten_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Spielerfeld =  Feld im Formular,ComboFeld = Feld für Device
        Dim fsi, fse As Short
        For fsi = 0 To 4
            Spielerfeld(fsi) = New TextBox
            With Spielerfeld(fsi)
                ' Rows are 25 pixels apart from top 35, so row 2 sits at 85 and its combo box and
                ' picture share that top.
                .Top = 35 + 25 * fsi
                .Left = 16
                .Width = 130
                .Height = 20
                .Text = ""
                .Visible = True
                AddHandler .GotFocus, AddressOf TextBox_GotFocus
                AddHandler .LostFocus, AddressOf TextBox_LostFocus
                ' The names from Spielfeld are only a first fill; the lines read from Player.txt
                ' below replace them.
                .Text = Spielfeld.Spielernamen(fsi)
            End With
            'Device 
            ComboFeld(fsi) = New ComboBox
            With ComboFeld(fsi)
                .Left = Spielerfeld(fsi).Left + Spielerfeld(fsi).Width + 3
                .Height = 20
                .Top = Spielerfeld(fsi).Top
                .Width = 40
                For fse = 1 To 2
                    .Items.Add(fse)
                Next
                .Visible = False
                .Enabled = False

                .Text = Spielfeld.Spielerdevice(fsi)
                ' With no stored device the row defaults to device 1.
                If .Text = "" Then .Text = "1"
            End With

            'Button mit Bild anfügen um Datei zu löschen
            ButtonFeld(fsi) = New PictureBox
            With ButtonFeld(fsi)
                .Left = Spielerfeld(fsi).Left + Spielerfeld(fsi).Width + 20
                .Height = 16
                .Width = 16
                .Top = Spielerfeld(fsi).Top
                .SizeMode = PictureBoxSizeMode.StretchImage
                .Image = New Bitmap(System.Reflection.Assembly.GetExecutingAssembly().GetManifestResourceStream("Memory.Löschen2.jpg"))
                .Visible = True
                AddHandler .Click, AddressOf PictureBox_Click
                alleButton.Add(ButtonFeld(fsi))
            End With
            'Add .Controls is important for Freezeing
            Me.Controls.Add(Spielerfeld(fsi))
            Me.Controls.Add(ComboFeld(fsi))
            Me.Controls.Add(ButtonFeld(fsi))
        Next fsi

        Dim objStream As StreamReader
        ' If opening fails, for example because the file does not exist yet, Schreiben creates it
        ' with five empty lines and it is opened again; a second failure is not caught.
        Try
            objStream = File.OpenText(FILE_NAME)
        Catch
            Call Schreiben()
            objStream = File.OpenText(FILE_NAME)
        End Try

        ' One line per box, in file order, matching the five lines neuSchreiben writes.
        Spielerfeld(0).Text = objStream.ReadLine()
        Spielerfeld(1).Text = objStream.ReadLine()
        Spielerfeld(2).Text = objStream.ReadLine()
        Spielerfeld(3).Text = objStream.ReadLine()
        Spielerfeld(4).Text = objStream.ReadLine()
        objStream.Close()

        ' Snapshot of the loaded names, used by neuSchreiben as the fallback for empty boxes.
        geladeneNamen(0) = Spielerfeld(0).Text
        geladeneNamen(1) = Spielerfeld(1).Text
        geladeneNamen(2) = Spielerfeld(2).Text
        geladeneNamen(3) = Spielerfeld(3).Text
        geladeneNamen(4) = Spielerfeld(4).Text
    End Sub

    Private Sub Spielerdaten_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Call neuSchreiben()
        Dim a, b As Short
        'Die ParameterFelder wieder einlesen
        If MsgBox(Label6.Text, MsgBoxStyle.YesNo Or MsgBoxStyle.Question, " Frage:") = MsgBoxResult.Yes Then
            Spielfeld.neu = True
        Else
            Spielfeld.neu = False
        End If

        b = 0

        ' All five slots are cleared first so leftovers from an earlier, longer list do not
        ' remain.
        For a = 0 To 4
            Spielfeld.Spielernamen(a) = ""
            Spielfeld.Spielerdevice(a) = 0
        Next

        ' Non-blank names are packed to the front in row order; with boxes 0 and 3 filled they
        ' land in slots 0 and 1, b ends at 2 and Anzahl becomes 1, the index of the last player,
        ' or -1 with no players.
        For a = 0 To 4
            If Trim(Spielerfeld(a).Text) <> "" Then
                Spielfeld.Spielernamen(b) = Trim(Spielerfeld(a).Text)
                Spielfeld.Spielerdevice(b) = ComboFeld(a).Text
                b = b + 1
            End If
        Next
        Spielfeld.Anzahl = b - 1
    End Sub

    Private Sub Spielerdaten_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
        InputPanel1.Enabled = False
    End Sub

    Private Sub TextBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The input panel is on only while a name box has focus; Deactivate and LostFocus turn it
        ' off.
        InputPanel1.Enabled = True
    End Sub

    Private Sub TextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        InputPanel1.Enabled = False
    End Sub

    Public Sub PictureBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim i As Short
        For i = 0 To 4
            ' The clicked row is found by comparing the sender reference with each picture.
            If ButtonFeld(i) Is sender Then
                ' Only the box is cleared; neuSchreiben still writes the loaded name for that row.
                Spielerfeld(i).Text = ""
            End If
        Next
    End Sub

    Private Sub CheckBox1_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim i As Short
        For i = 0 To 4
            ComboFeld(i).Enabled = False
        Next
        Spielfeld.irda = False
    End Sub

    Public Sub Schreiben()
        Dim fsi As Short
        Dim objstream As StreamWriter
        ' CreateText replaces any existing file.
        objstream = File.CreateText(FILE_NAME)
        'Datei mit 5 leeren Namen erstellen
        For fsi = 0 To 4
            objstream.WriteLine("")
        Next
        objstream.Close()
    End Sub

    Public Sub neuSchreiben()
        'Datei schreiben
        Dim fsi As Short
        Dim objstream As New StreamWriter(FILE_NAME)
        For fsi = 0 To 4
            ' A box left empty writes the name loaded at start, so the file always gets five
            ' lines.
            If Spielerfeld(fsi).Text <> "" Then
                objstream.WriteLine(Spielerfeld(fsi).Text)
            Else : objstream.WriteLine(geladeneNamen(fsi))
            End If
        Next
        objstream.Close()
    End Sub
End Class
End Namespace
