''' <summary>
''' Sets the interface language from Lingua.txt beside the executable, fills the port list with the
''' serial ports found and preselects the first port and the third baud entry. Connect requires a
''' port name, then copies port, baud and fixed 8-N-1 framing with no handshake into the shared
''' Variabili fields, clears any pending operation request, hides this form and shows FrmJBOX.
''' </summary>
Public Class SelectCom

    ' Legge la lingua da Lingua.txt, scritto dal menu lingua di FrmJBOX, e riempie le porte.
    Private Sub SelectCom_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' English is the default. Any failure reading the file leaves English, and only the exact
        ' text "POLACCO", after trimming, selects Polish.
        Variabili.Lingua = INGLESE
        Try
            If My.Computer.FileSystem.ReadAllText(Application.StartupPath & "\" & "Lingua.txt").Trim() = "POLACCO" Then
                Variabili.Lingua = POLACCO
            End If
        Catch ex As Exception

        End Try

        If Variabili.Lingua = POLACCO Then
            LabelPorta.Text = "Port:"
            LabelBaud.Text = "Prędkość:"
            ConnectButton.Text = "Połącz"
        Else
            LabelPorta.Text = "Port:"
            LabelBaud.Text = "Baud Rate:"
            ConnectButton.Text = "Connect"
        End If

        ComboPorta.Items.Clear()
        ComboPorta.Items.AddRange(System.IO.Ports.SerialPort.GetPortNames())
        ' The first port is picked only when nothing is typed and at least one port exists. With
        ' no ports the combo stays empty, and Connect then refuses.
        If ComboPorta.Text = "" And ComboPorta.Items.Count > 0 Then ComboPorta.SelectedIndex = 0
        ' The third listed rate is chosen unless a rate is already selected.
        If ComboBaud.SelectedIndex < 0 Then ComboBaud.SelectedIndex = 2
    End Sub

    Private Sub ConnectButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConnectButton.Click
        ' A blank or whitespace-only name shows a message in the current language and leaves this
        ' form open without showing FrmJBOX.
        If ComboPorta.Text.Trim() = "" Then
            If Variabili.Lingua = POLACCO Then
                MsgBox("Wybierz port", MsgBoxStyle.Critical)
            Else
                MsgBox("Select a port", MsgBoxStyle.Critical)
            End If
            Exit Sub
        End If

        Variabili.Porta_Seriale = ComboPorta.Text.Trim()
        Variabili.Baud_Rate = ComboBaud.SelectedItem
        Variabili.Connessione_Baud = Variabili.Baud_Rate
        Variabili.NByte = 8
        Variabili.Parity = System.IO.Ports.Parity.None
        Variabili.StopBit = System.IO.Ports.StopBits.One
        Variabili.Hand_Shake = System.IO.Ports.Handshake.None
        ' No request left from the last window (Exit leaves EXIT_WITHOUT_SAVE) may run while FrmJBOX
        ' loads.
        Variabili.flag_operazione = NO_OPERATION

        ' The form is hidden rather than closed, so Forms.SelectCom can be shown again once
        ' FrmJBOX or Program ends.
        Me.Hide()
        FrmJBOX.Show()
    End Sub

End Class
