Namespace Memory
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Hilfe
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label1 As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Size = New System.Drawing.Size(224, 252)
        Me.Label1.Text = "Turn two cards. A pair stays face up and scores 100. A miss costs 50, turns back after a few " & _
            "seconds, and the next player is on." & vbCrLf & vbCrLf & _
            "New game: 4 x 4, 6 x 6 or 8 x 8 cards." & vbCrLf & _
            "Players: up to five names take turns; with none, Training." & vbCrLf & _
            "Score: the leader." & vbCrLf & _
            "Options: sounds, enlarging, the seconds a miss shows, the level." & vbCrLf & _
            "Exit: ends the game."
        '
        'Hilfe
        '
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Text = "Help"

    End Sub
End Class
End Namespace
