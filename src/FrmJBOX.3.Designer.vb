Partial Class FrmJBOX
    Inherits System.Windows.Forms.Form

    Public WithEvents TextBox2 As System.Windows.Forms.TextBox
    Public WithEvents TextBoxFilter As System.Windows.Forms.TextBox
    Public WithEvents TextBoxAddr As System.Windows.Forms.TextBox
    Public WithEvents TextChannel As System.Windows.Forms.TextBox
End Class
