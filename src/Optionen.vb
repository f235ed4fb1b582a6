Namespace Memory
Public Class Optionen

    ''' <summary>
    ''' Fills the dialog from Spielfeld's shared settings, so it opens showing the values in force;
    ''' ComboBox1's index is used as the Level number itself.
    ''' </summary>
    Private Sub Optionen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CheckBox1.Checked = Spielfeld.Ton
        CheckBox2.Checked = Spielfeld.Sound
        CheckBox3.Checked = Spielfeld.vergrössert
        NumericUpDown1.Value = Spielfeld.Sekunden
        ComboBox1.SelectedIndex = Spielfeld.Level
    End Sub

    ''' <summary>
    ''' Runs whenever the dialog closes, so the controls are copied back into Spielfeld and
    ''' Settings.dat is overwritten by CreateText; closing keeps what the controls show.
    ''' </summary>
    Private Sub Optionen_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Spielfeld.Ton = CheckBox1.Checked
        Spielfeld.Sound = CheckBox2.Checked
        Spielfeld.vergrössert = CheckBox3.Checked
        ' NumericUpDown1.Value is a Decimal and is converted to the type of Sekunden here.
        Spielfeld.Sekunden = NumericUpDown1.Value
        Spielfeld.Level = ComboBox1.SelectedIndex
        ' Written in the order that Spielfeld.Lesen reads: Ton, Sound, vergrössert, Sekunden,
        ' Level.
        Dim obStw As System.IO.StreamWriter = System.IO.File.CreateText(Form2.AppPath() + "\Settings.dat")
        ' Booleans are written as "True" or "False" and numbers as digits, so the defaults give
        ' the lines True, True, True, 2, 0.
        obStw.WriteLine(Spielfeld.Ton)
        obStw.WriteLine(Spielfeld.Sound)
        obStw.WriteLine(Spielfeld.vergrössert)
        obStw.WriteLine(Spielfeld.Sekunden)
        obStw.WriteLine(Spielfeld.Level)
        obStw.Close()
    End Sub
End Class
End Namespace
