Option Strict On

Namespace Memory
Partial Public Class Splash

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    Private Sub Splash_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.WindowState = FormWindowState.Maximized
        ' Size the picture to the maximized form so its image stretches over the whole screen.
        Me.PictureBox1.Width = Me.Width
        Me.PictureBox1.Height = Me.Height
        Timer1.Enabled = True
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Stop the timer first so it cannot tick again while the message box waits.
        Timer1.Enabled = False
        MsgBox("Please download the full version from www.handango.com", MsgBoxStyle.Exclamation, "Info:")
        Me.Close()
        Me.Dispose()
    End Sub
End Class
End Namespace
