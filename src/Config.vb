''' <summary>
''' Configuration form that sits over the main FrmJBOX window and lets the user pick a fieldbus
''' protocol, save zero or span per channel, save both, or reset the counter. The clicks here only
''' record a request: they set the shared flag_operazione, plus Protoc or SelectChannel where
''' needed, and other code acts on it. On load it highlights the current Protoc in red and shows
''' protocol buttons according to Num_Programma and Connessione_Baud.
''' </summary>
Public Class Config

    Private Sub Config_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Aligns this form's right edge with FrmJBOX's right edge and its top with FrmJBOX's top.
        ' For example, FrmJBOX.Left 100, FrmJBOX.Width 800 and Me.Width 300 give X = 600.
        Me.Location = New Point(FrmJBOX.Left + FrmJBOX.Width - Me.Width, FrmJBOX.Top)

        Call Color_Protocoll()

        ' Num_Programma 19 is tested before the baud rate, so it wins even at BAUD_9600. The other
        ' branches never touch the Profinet, Ethernet IP and EtherCAT buttons, so those keep their
        ' designer visibility.
        If Num_Programma = 19 Then
            ProfibusButt.Visible = False
            DeviceButt.Visible = False
            CanopenButt.Visible = False
            Modbusbutt.Visible = True
            LabelProtoc.Visible = True
            Butt_Profinet.Visible = True
            Butt_Ethernet.Visible = True
            Butt_Ethercat.Visible = True
        ElseIf Connessione_Baud = BAUD_9600 Then
            ProfibusButt.Visible = False
            DeviceButt.Visible = False
            Modbusbutt.Visible = False
            CanopenButt.Visible = False
            LabelProtoc.Visible = False
        Else
            ProfibusButt.Visible = True
            DeviceButt.Visible = True
            Modbusbutt.Visible = True
            CanopenButt.Visible = True
            LabelProtoc.Visible = True
        End If

        ' Every load resets all sixteen zero and span buttons to Gainsboro, the same colour their
        ' click handlers set.
        ButtonZero1.BackColor = Color.Gainsboro
        ButtonZero2.BackColor = Color.Gainsboro
        ButtonZero3.BackColor = Color.Gainsboro
        ButtonZero4.BackColor = Color.Gainsboro
        ButtonZero5.BackColor = Color.Gainsboro
        ButtonZero6.BackColor = Color.Gainsboro
        ButtonZero7.BackColor = Color.Gainsboro
        ButtonZero8.BackColor = Color.Gainsboro
        ButtonSpan1.BackColor = Color.Gainsboro
        ButtonSpan2.BackColor = Color.Gainsboro
        ButtonSpan3.BackColor = Color.Gainsboro
        ButtonSpan4.BackColor = Color.Gainsboro
        ButtonSpan5.BackColor = Color.Gainsboro
        ButtonSpan6.BackColor = Color.Gainsboro
        ButtonSpan7.BackColor = Color.Gainsboro
        ButtonSpan8.BackColor = Color.Gainsboro
    End Sub
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        ' Closing only leaves the SAVE_ZERO_SPAN request in flag_operazione; nothing is saved in
        ' this form.
        flag_operazione = SAVE_ZERO_SPAN
        Me.Close()
    End Sub
    Private Sub Button_Reset_Click(sender As Object, e As EventArgs) Handles Button_Reset.Click
        ' Only Yes sets AZZERA_CONTATORE; No leaves any pending flag_operazione as it was.
        If MsgBox(AzzeraCont, MsgBoxStyle.Critical + MsgBoxStyle.YesNo, "") = MsgBoxResult.Yes Then
            flag_operazione = AZZERA_CONTATORE
        End If
    End Sub

    Private Sub Fieldbus_Click(sender As Object, e As EventArgs) Handles ProfibusButt.Click, DeviceButt.Click, Modbusbutt.Click, CanopenButt.Click, Butt_Profinet.Click, Butt_Ethernet.Click, Butt_Ethercat.Click
        ' Matching is on the caption text, so a caption changed in the designer will no longer
        ' match. An unmatched caption leaves Protoc and flag_operazione unchanged.
        Dim ritorno As String = CType(sender, Button).Text
        Select Case ritorno
            Case "Profibus"
                Protoc = PROFIBUS
                flag_operazione = SET_PROTOCOLLO
            Case "Devicenet"
                Protoc = DEVICENET
                flag_operazione = SET_PROTOCOLLO
            Case "Modbus"
                Protoc = MODBUS
                flag_operazione = SET_PROTOCOLLO
            Case "Canopen"
                Protoc = CANOPEN
                flag_operazione = SET_PROTOCOLLO
            Case "Profinet"
                Protoc = PROFINET
                flag_operazione = SET_PROTOCOLLO
            Case "Ethernet IP"
                Protoc = ETHERNET_IP
                flag_operazione = SET_PROTOCOLLO
            Case "EtherCAT"
                Protoc = ETHERCAT
                flag_operazione = SET_PROTOCOLLO
        End Select
        ' Runs after every protocol click, whether or not a case matched.
        FrmJBOX.Set_Baud_Layer()
    End Sub

    Private Sub Zero_Click(sender As Object, e As EventArgs) Handles ButtonZero1.Click, ButtonZero2.Click, ButtonZero3.Click, ButtonZero4.Click, ButtonZero5.Click, ButtonZero6.Click, ButtonZero7.Click, ButtonZero8.Click
        Dim ritorno As String = CType(sender, Button).Name
        CType(sender, Button).BackColor = Color.Gainsboro
        ' Only the last character of the button name is read, so "ButtonZero3" gives channel 3.
        SelectChannel = Val(ritorno.Substring(ritorno.Length - 1))
        flag_operazione = SAVE_ZERO
    End Sub

    Private Sub Span_Click(sender As Object, e As EventArgs) Handles ButtonSpan1.Click, ButtonSpan2.Click, ButtonSpan3.Click, ButtonSpan4.Click, ButtonSpan5.Click, ButtonSpan6.Click, ButtonSpan7.Click, ButtonSpan8.Click
        Dim ritorno As String = CType(sender, Button).Name
        CType(sender, Button).BackColor = Color.Gainsboro
        ' Same channel parsing as Zero_Click, but the request is SAVE_SPAN.
        SelectChannel = Val(ritorno.Substring(ritorno.Length - 1))
        flag_operazione = SAVE_SPAN
    End Sub
    ''' <summary>
    ''' Public so other code can refresh the highlight. All buttons go black first, then any whose
    ''' constant equals Protoc turns red; if Protoc matches none, all stay black.
    ''' </summary>
    Public Sub Color_Protocoll()
        Try
            ProfibusButt.ForeColor = Color.Black
            DeviceButt.ForeColor = Color.Black
            Modbusbutt.ForeColor = Color.Black
            CanopenButt.ForeColor = Color.Black
            Butt_Profinet.ForeColor = Color.Black
            Butt_Ethernet.ForeColor = Color.Black
            Butt_Ethercat.ForeColor = Color.Black

            If Protoc = PROFIBUS Then ProfibusButt.ForeColor = Color.Red
            If Protoc = DEVICENET Then DeviceButt.ForeColor = Color.Red
            If Protoc = MODBUS Then Modbusbutt.ForeColor = Color.Red
            If Protoc = CANOPEN Then CanopenButt.ForeColor = Color.Red
            If Protoc = PROFINET Then Butt_Profinet.ForeColor = Color.Red
            If Protoc = ETHERNET_IP Then Butt_Ethernet.ForeColor = Color.Red
            If Protoc = ETHERCAT Then Butt_Ethercat.ForeColor = Color.Red
        Catch ex As Exception
        End Try
    End Sub

End Class
