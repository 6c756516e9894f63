' Two button handlers store an operation code in flag_operazione; one of them first fills the
' capacity, full-scale and zero text boxes of all eight channels with fixed default values.
Partial Public Class FrmJBOX
    Inherits System.Windows.Forms.Form

    Private Sub SetFormat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetFormat.Click
        ' This handler stores the code 30 and does nothing else.
        flag_operazione = 30
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' All eight channels get the same defaults: capacity 200000, full scale 2.0000 and zero
        ' -0.5000.
        TextCapac1.Text = "200000"
        TextCapac2.Text = "200000"
        TextCapac3.Text = "200000"
        TextCapac4.Text = "200000"
        TextCapac5.Text = "200000"
        TextCapac6.Text = "200000"
        TextCapac7.Text = "200000"
        TextCapac8.Text = "200000"
        TextmVFS1.Text = "2.0000"
        TextmVFS2.Text = "2.0000"
        TextmVFS3.Text = "2.0000"
        TextmVFS4.Text = "2.0000"
        TextmVFS5.Text = "2.0000"
        TextmVFS6.Text = "2.0000"
        TextmVFS7.Text = "2.0000"
        TextmVFS8.Text = "2.0000"
        TextZero1.Text = "-0.5000"
        TextZero2.Text = "-0.5000"
        TextZero3.Text = "-0.5000"
        TextZero4.Text = "-0.5000"
        TextZero5.Text = "-0.5000"
        TextZero6.Text = "-0.5000"
        TextZero7.Text = "-0.5000"
        TextZero8.Text = "-0.5000"
        ' The code depends on program and release. Program 35001 at release 10 or higher gives 31.
        ' Release 9, or any other program, gives 7.
        If Num_Programma = 35001 And Num_Release >= 10 Then
            flag_operazione = 31
        Else
            flag_operazione = 7
        End If
    End Sub

End Class
