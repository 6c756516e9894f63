<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SelectCom
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LabelPorta = New System.Windows.Forms.Label()
        Me.ComboPorta = New System.Windows.Forms.ComboBox()
        Me.LabelBaud = New System.Windows.Forms.Label()
        Me.ComboBaud = New System.Windows.Forms.ComboBox()
        Me.ConnectButton = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        'LabelPorta
        Me.LabelPorta.Location = New System.Drawing.Point(20, 23)
        Me.LabelPorta.Name = "LabelPorta"
        Me.LabelPorta.Size = New System.Drawing.Size(90, 20)
        'ComboPorta
        Me.ComboPorta.Location = New System.Drawing.Point(120, 20)
        Me.ComboPorta.Name = "ComboPorta"
        Me.ComboPorta.Size = New System.Drawing.Size(160, 21)
        'LabelBaud
        Me.LabelBaud.Location = New System.Drawing.Point(20, 58)
        Me.LabelBaud.Name = "LabelBaud"
        Me.LabelBaud.Size = New System.Drawing.Size(90, 20)
        'ComboBaud
        Me.ComboBaud.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBaud.Items.AddRange(New Object() {BAUD_9600, BAUD_38400, BAUD_115200})
        Me.ComboBaud.Location = New System.Drawing.Point(120, 55)
        Me.ComboBaud.Name = "ComboBaud"
        Me.ComboBaud.Size = New System.Drawing.Size(160, 21)
        'ConnectButton
        Me.ConnectButton.Location = New System.Drawing.Point(120, 95)
        Me.ConnectButton.Name = "ConnectButton"
        Me.ConnectButton.Size = New System.Drawing.Size(160, 30)
        'SelectCom
        Me.ClientSize = New System.Drawing.Size(310, 145)
        Me.Controls.Add(Me.LabelPorta)
        Me.Controls.Add(Me.ComboPorta)
        Me.Controls.Add(Me.LabelBaud)
        Me.Controls.Add(Me.ComboBaud)
        Me.Controls.Add(Me.ConnectButton)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "SelectCom"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "JBOX"
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents LabelPorta As System.Windows.Forms.Label
    Friend WithEvents ComboPorta As System.Windows.Forms.ComboBox
    Friend WithEvents LabelBaud As System.Windows.Forms.Label
    Friend WithEvents ComboBaud As System.Windows.Forms.ComboBox
    Friend WithEvents ConnectButton As System.Windows.Forms.Button
End Class
