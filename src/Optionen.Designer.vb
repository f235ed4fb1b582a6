Namespace Memory
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Optionen
    Inherits System.Windows.Forms.Form

    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.CheckBox2 = New System.Windows.Forms.CheckBox
        Me.CheckBox3 = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown
        Me.Label2 = New System.Windows.Forms.Label
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        '
        'CheckBox1
        '
        Me.CheckBox1.Location = New System.Drawing.Point(16, 12)
        Me.CheckBox1.Size = New System.Drawing.Size(208, 20)
        Me.CheckBox1.Text = "Click sound"
        '
        'CheckBox2
        '
        Me.CheckBox2.Location = New System.Drawing.Point(16, 36)
        Me.CheckBox2.Size = New System.Drawing.Size(208, 20)
        Me.CheckBox2.Text = "Game sounds"
        '
        'CheckBox3
        '
        Me.CheckBox3.Location = New System.Drawing.Point(16, 60)
        Me.CheckBox3.Size = New System.Drawing.Size(208, 20)
        Me.CheckBox3.Text = "Enlarge a turned card"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 92)
        Me.Label1.Size = New System.Drawing.Size(208, 20)
        Me.Label1.Text = "Seconds a miss stays shown"
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Location = New System.Drawing.Point(16, 114)
        Me.NumericUpDown1.Size = New System.Drawing.Size(60, 22)
        Me.NumericUpDown1.Minimum = New Decimal(1)
        Me.NumericUpDown1.Maximum = New Decimal(5)
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(16, 148)
        Me.Label2.Size = New System.Drawing.Size(208, 20)
        Me.Label2.Text = "Level (from the next start)"
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Items.Add("Easy (4 x 4)")
        Me.ComboBox1.Items.Add("Medium (6 x 6)")
        Me.ComboBox1.Items.Add("Hard (8 x 8)")
        Me.ComboBox1.Location = New System.Drawing.Point(16, 170)
        Me.ComboBox1.Size = New System.Drawing.Size(140, 22)
        '
        'Optionen
        '
        Me.ClientSize = New System.Drawing.Size(240, 268)
        Me.Controls.Add(Me.ComboBox1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.NumericUpDown1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CheckBox3)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.CheckBox1)
        Me.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular)
        Me.Text = "Options"

    End Sub
End Class
End Namespace
