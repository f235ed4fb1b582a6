Namespace Memory
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TextBox4 = New System.Windows.Forms.TextBox
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 20)
        Me.Label1.Size = New System.Drawing.Size(208, 20)
        Me.Label1.Text = "Name"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(16, 42)
        Me.TextBox2.Size = New System.Drawing.Size(208, 21)
        Me.TextBox2.ReadOnly = True
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(16, 76)
        Me.Label3.Size = New System.Drawing.Size(208, 20)
        Me.Label3.Text = "Points"
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(16, 98)
        Me.TextBox4.Size = New System.Drawing.Size(208, 21)
        Me.TextBox4.ReadOnly = True
        '
        'Form2
        '
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.TextBox4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Text = "Score"

    End Sub
End Class
End Namespace
