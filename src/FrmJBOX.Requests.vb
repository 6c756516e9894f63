' Runs the form's command dispatcher on Timer1: each tick reads flag_operazione and either polls
' the device's channel weights or performs one requested command over SerialPort1, passing Timer2
' to the exchange helpers. Polling shows up to eight weights and their total, colours overload
' readings and can append each reading to a log file. Command cases stop Timer1, open the port
' only when it is closed, call the matching helper and copy its result into shared fields and
' controls. Configuration is written to and reloaded from a twelve-line semicolon file, and the
' boot and exit cases close the port, stop both timers and hand over to another form.
Partial Public Class FrmJBOX
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every branch stops Timer1 before any serial exchange and starts it again afterwards. The one
    ''' exception is DISCONNECT_OPERATION, which never touches the port. Without the stop, a new
    ''' tick could fire while a helper is still waiting for a reply, because the helpers and the
    ''' wait loops let DoEvents pump messages. A second exchange would then start on the same port.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Try
            ' These Byte locals hold control values for the helper calls. Each one is read from
            ' its control at the moment the matching case runs, so a change made in the UI after
            ' the request is set is still picked up.
            Dim Indice_canale As Byte
            Dim Indice_Unit As Byte
            Dim Indice_Rate As Byte
            Dim Indice_Filter As Byte
            Dim Indice_format As Byte
            Dim Indice_compat As Byte


            ' flag_operazione picks what this tick does. LEGGI_PESO is live polling, and every command
            ' case sets it back to LEGGI_PESO when it finishes so the next tick resumes polling. The
            ' UI sets it to request an action, and the action runs on the next tick.
            Select Case flag_operazione
                Case Is = LEGGI_PESO
                    ' Panel visibility is worked out again on every polling tick, so a protocol
                    ' changed by SET_PROTOCOLLO shows up on the next tick. PanelDim appears for
                    ' PROFIBUS and for the Ethernet-type protocols on program 19 or 35001. Every
                    ' other protocol hides both panels when it reaches the end of this block.
                    If Protoc = PROFINET Or Protoc = ETHERNET_IP Or Protoc = ETHERCAT Then
                        PanelEthernet.Visible = True
                        If Num_Programma = 19 Or Num_Programma = 35001 Then
                            PanelDim.Visible = True
                        Else
                            PanelDim.Visible = False
                        End If
                    ElseIf Protoc = PROFIBUS Then
                        PanelDim.Visible = True
                    Else
                        If Num_Programma = 35002 Then
                            PanelEthernet.Visible = True
                        End If
                        PanelEthernet.Visible = False
                        PanelDim.Visible = False

                    End If

                    If Num_Programma = 19 Or Num_Programma = 35001 Then

                        ' On programs 19 and 35001, the IP and subnet boxes and their two buttons
                        ' are hidden for PROFINET and EtherCAT. For any other protocol they are
                        ' shown, so EtherNet/IP gets the address editor.
                        If Protoc = PROFINET Or Protoc = ETHERCAT Then
                            Address_IP.Visible = False
                            BoxIP1.Visible = False
                            BoxIP2.Visible = False
                            BoxIP3.Visible = False
                            BoxIP4.Visible = False
                            Subnet.Visible = False
                            BoxMask1.Visible = False
                            BoxMask2.Visible = False
                            BoxMask3.Visible = False
                            BoxMask4.Visible = False
                            Butt_ProgIP.Visible = False
                            Butt_ReadIP.Visible = False
                        Else
                            Address_IP.Visible = True
                            BoxIP1.Visible = True
                            BoxIP2.Visible = True
                            BoxIP3.Visible = True
                            BoxIP4.Visible = True
                            Subnet.Visible = True
                            BoxMask1.Visible = True
                            BoxMask2.Visible = True
                            BoxMask3.Visible = True
                            BoxMask4.Visible = True
                            Butt_ProgIP.Visible = True
                            Butt_ReadIP.Visible = True
                        End If
                    End If

                    ' Timer1 stays stopped until both the weights and the memory counter have been
                    ' read and the port has been closed again. The inner Catch restarts it with no
                    ' message, so a failed poll just retries on the next tick.
                    Timer1.Stop()
                    Try
                        ' Open is only called when the port is closed, because SerialPort.Open
                        ' raises InvalidOperationException on a port that is already open. Every
                        ' case in this method uses the same guard for that reason.
                        If SerialPort1.IsOpen = False Then
                            SerialPort1.Open()
                        End If
                        ' Leggi_valori returns True when the exchange succeeded and fills the
                        ' shared Peso_Rx strings, one per channel. On False, every display shows
                        ' TestoMsgErr in red instead.
                        If Leggi_valori(SerialPort1, Timer2) = True Then
                            ' The exact eight-character string "   O-L  " marks an overloaded
                            ' channel. The comparison is an exact string match, so it only works
                            ' while the device and Peso_Rx keep that spacing. A matching reading
                            ' turns red and any other reading turns lime.
                            Peso1.Text = Peso_Rx(0)
                            If Peso1.Text <> "   O-L  " Then
                                Peso1.ForeColor = Color.Lime
                            Else
                                Peso1.ForeColor = Color.Red
                            End If
                            Peso2.Text = Peso_Rx(1)
                            If Peso2.Text <> "   O-L  " Then
                                Peso2.ForeColor = Color.Lime
                            Else
                                Peso2.ForeColor = Color.Red
                            End If
                            ' Channels 3 to 8 are shown only when NumCanali reaches them. For
                            ' unused channels, both the label and the Peso_Rx entry are cleared to
                            ' an empty string. Val of an empty string is 0, so unused channels add
                            ' nothing to the total or to the log line. An empty label also never
                            ' matches the overload marker.
                            If NumCanali > 2 Then
                                Peso3.Text = Peso_Rx(2)
                                If Peso3.Text <> "   O-L  " Then
                                    Peso3.ForeColor = Color.Lime
                                Else
                                    Peso3.ForeColor = Color.Red
                                End If
                            Else
                                Peso3.Text = ""
                                Peso_Rx(2) = ""
                            End If
                            If NumCanali > 3 Then
                                Peso4.Text = Peso_Rx(3)
                                If Peso4.Text <> "   O-L  " Then
                                    Peso4.ForeColor = Color.Lime
                                Else
                                    Peso4.ForeColor = Color.Red
                                End If
                            Else
                                Peso4.Text = ""
                                Peso_Rx(3) = ""
                            End If
                            If NumCanali > 4 Then
                                Peso5.Text = Peso_Rx(4)
                                If Peso5.Text <> "   O-L  " Then
                                    Peso5.ForeColor = Color.Lime
                                Else
                                    Peso5.ForeColor = Color.Red
                                End If
                            Else
                                Peso5.Text = ""
                                Peso_Rx(4) = ""
                            End If

                            If NumCanali > 5 Then
                                Peso6.Text = Peso_Rx(5)
                                If Peso6.Text <> "   O-L  " Then
                                    Peso6.ForeColor = Color.Lime
                                Else
                                    Peso6.ForeColor = Color.Red
                                End If
                            Else
                                Peso6.Text = ""
                                Peso_Rx(5) = ""
                            End If
                            If NumCanali > 6 Then
                                Peso7.Text = Peso_Rx(6)
                                If Peso7.Text <> "   O-L  " Then
                                    Peso7.ForeColor = Color.Lime
                                Else
                                    Peso7.ForeColor = Color.Red
                                End If
                            Else
                                Peso7.Text = ""
                                Peso_Rx(6) = ""
                            End If
                            If NumCanali > 7 Then
                                Peso8.Text = Peso_Rx(7)
                                If Peso8.Text <> "   O-L  " Then
                                    Peso8.ForeColor = Color.Lime
                                Else
                                    Peso8.ForeColor = Color.Red
                                End If
                            Else
                                Peso8.Text = ""
                                Peso_Rx(7) = ""
                            End If

                            ' The total is only computed when none of the eight labels shows the
                            ' overload marker. One overloaded channel makes the whole total read "
                            ' O-L  " in red.
                            If Peso3.Text <> "   O-L  " And Peso2.Text <> "   O-L  " And Peso1.Text <> "   O-L  " And Peso4.Text <> "   O-L  " And Peso5.Text <> "   O-L  " And Peso6.Text <> "   O-L  " And Peso7.Text <> "   O-L  " And Peso8.Text <> "   O-L  " Then

                                ' Both branches add Val of the eight Peso_Rx strings. For example,
                                ' "  120.5" plus "   79.5" plus six empty strings gives 200. Gross
                                ' mode formats that sum with Formatta_Peso. The other mode uses
                                ' "#######0", which rounds to a whole number with no separators,
                                ' so 200.6 would show as "201".
                                If flag_leggi_dati = PESO_LORDO Then
                                    PesoTotale.Text = Formatta_Peso(Val(Peso_Rx(0)) + Val(Peso_Rx(1)) + Val(Peso_Rx(2)) + Val(Peso_Rx(3)) + Val(Peso_Rx(4)) + Val(Peso_Rx(5)) + Val(Peso_Rx(6)) + Val(Peso_Rx(7)))
                                Else
                                    PesoTotale.Text = Format((Val(Peso_Rx(0)) + Val(Peso_Rx(1)) + Val(Peso_Rx(2)) + Val(Peso_Rx(3)) + Val(Peso_Rx(4)) + Val(Peso_Rx(5)) + Val(Peso_Rx(6)) + Val(Peso_Rx(7))), "#######0")
                                End If
                                PesoTotale.ForeColor = Color.Lime
                            Else
                                PesoTotale.Text = "   O-L  "
                                PesoTotale.ForeColor = Color.Red
                            End If
                        Else ' errore comunicazione
                            ' After a failed read, all eight labels get the error text, including
                            ' labels for unused channels. PesoTotale and Peso_Rx keep their
                            ' previous values, so the log line below still writes the last good
                            ' weights.
                            Peso3.Text = TestoMsgErr
                            Peso3.ForeColor = Color.Red
                            Peso2.Text = TestoMsgErr
                            Peso2.ForeColor = Color.Red
                            Peso1.Text = TestoMsgErr
                            Peso1.ForeColor = Color.Red
                            Peso4.Text = TestoMsgErr
                            Peso4.ForeColor = Color.Red
                            Peso5.Text = TestoMsgErr
                            Peso5.ForeColor = Color.Red
                            Peso6.Text = TestoMsgErr
                            Peso6.ForeColor = Color.Red
                            Peso7.Text = TestoMsgErr
                            Peso7.ForeColor = Color.Red
                            Peso8.Text = TestoMsgErr
                            Peso8.ForeColor = Color.Red
                        End If
                        ' The memory counter is queried on every polling tick, whether or not the
                        ' weight read succeeded. A failure here raises to the inner Catch, which
                        ' skips the log write and the port close and simply restarts the timer.
                        TextBoxMem.Text = "Memorizzazioni Eseguite: " & Leggi_Mem(SerialPort1, Timer2)

                        '*************************** registra dati su file *********************************
                        If Write_Dati = True Then
                            Try
                                Dim testo As String
                                ' One log record has this layout: record index, the eight channel
                                ' strings, the total label, the current date and time, a trailing
                                ' separator and a newline. Str puts a leading space before a
                                ' non-negative number, so index 5 is written as " 5". The index
                                ' goes up only after a successful append.
                                testo = Str(Indice_file) + ";" + Peso_Rx(0) + ";" + Peso_Rx(1) + ";" + Peso_Rx(2) + ";" + Peso_Rx(3) + ";" + Peso_Rx(4) + ";" + Peso_Rx(5) + ";" + Peso_Rx(6) + ";" + Peso_Rx(7) + ";" + PesoTotale.Text + ";" + Now + ";" + vbNewLine

                                ' WriteAllText with append True opens the file, adds the record
                                ' and closes it again on every tick. The file is therefore never
                                ' held open between polls.
                                My.Computer.FileSystem.WriteAllText(FileSave, testo, True)
                                Indice_file = Indice_file + 1
                            Catch ex As Exception
                                ' If the write fails, logging is switched off and the save button
                                ' text is reset, so the user has to start logging again. FileClose
                                ' with no arguments closes every file opened with the Visual Basic
                                ' FileOpen function.
                                MsgBox(Testo_ErrFile, MsgBoxStyle.Information, "")
                                Write_Dati = False
                                SaveButton.Text = TestoSave
                                FileClose()
                            End Try
                        End If
                        ' The port is closed after each poll and opened again on the next tick. It
                        ' stays closed only between polling exchanges; command cases leave it
                        ' open.
                        SerialPort1.Close()
                        Timer1.Start()
                    Catch ex As Exception
                        Timer1.Start()
                    End Try


                Case Is = SET_CANALI ' selezione canale 
                    Timer1.Stop()
                    ' Val converts the channel-count text, and the result is stored in a Byte.
                    ' After a successful change, the device settings are read again and
                    ' Init_Valori runs, so the rest of the form follows the new channel count. A
                    ' failed change shows no message.
                    Indice_canale = Val(TextChannel.Text)
                    If SerialPort1.IsOpen = False Then
                        SerialPort1.Open()
                    End If
                    If Imp_canali(SerialPort1, Timer2, Indice_canale) = True Then
                        Leggi_dati_imp(SerialPort1, Timer2)
                        Init_Valori()
                        MsgBox(SaveCh_OK, MsgBoxStyle.Information, SetChannel)
                    End If
                    flag_operazione = LEGGI_PESO
                    Timer1.Start()


                Case Is = SET_IP_MASK ' set indirizzo IP 
                    Timer1.Stop()
                    ' Imp_AddrIP is given only the port and the timer. The address and mask
                    ' therefore travel through these shared fields, and they must be filled from
                    ' the boxes before the call.
                    AddrIP1 = BoxIP1.Text
                    AddrIP2 = BoxIP2.Text
                    AddrIP3 = BoxIP3.Text
                    AddrIP4 = BoxIP4.Text
                    Mask1 = BoxMask1.Text
                    Mask2 = BoxMask2.Text
                    Mask3 = BoxMask3.Text
                    Mask4 = BoxMask4.Text
                    If SerialPort1.IsOpen = False Then
                        SerialPort1.Open()
                    End If

                    If Imp_AddrIP(SerialPort1, Timer2) = True Then
                        MsgBox(SalvaTCP, MsgBoxStyle.Information, ImpostaTCP)
                    Else
                        MsgBox(ErrorSalvaTCP, MsgBoxStyle.Information, ImpostaTCP)
                    End If

                    flag_operazione = LEGGI_PESO
                    Timer1.Start()

                Case Is = READ_IP_MASK ' read indirizzo IP 
                    Timer1.Stop()
                    If SerialPort1.IsOpen = False Then
                        SerialPort1.Open()
                    End If

                    ' Read_AddrIP fills the shared AddrIP and Mask fields. They are copied into
                    ' the boxes only on success, so a failed read leaves whatever the user had
                    ' typed.
                    If Read_AddrIP(SerialPort1, Timer2) = True Then

                        BoxIP1.Text = AddrIP1
                        BoxIP2.Text = AddrIP2
                        BoxIP3.Text = AddrIP3
                        BoxIP4.Text = AddrIP4
                        BoxMask1.Text = Mask1
                        BoxMask2.Text = Mask2
                        BoxMask3.Text = Mask3
                        BoxMask4.Text = Mask4
                        MsgBox(ReadTCP, MsgBoxStyle.Information, LeggiTCP)

                    Else
                        MsgBox(ErrorReadTCP, MsgBoxStyle.Information, LeggiTCP)
                    End If

                    flag_operazione = LEGGI_PESO
                    Timer1.Start()

                Case Is = READ_DIMENSIONI ' read dimensions 
                    Timer1.Stop()
                    If SerialPort1.IsOpen = False Then
                        SerialPort1.Open()
                    End If

                    If Read_Dimens(SerialPort1, Timer2) = True Then
                        ' Each area size is stored as a multiple of 32 and becomes a zero-based
                        ' list index. For example, an Input_Dim of 96 gives 96 / 32 - 1 = 2, the
                        ' third entry, and 32 gives index 0.
                        ComboIN_Area.SelectedIndex = (Input_Dim / 32) - 1
                        ComboOUT_Area.SelectedIndex = (Output_Dim / 32) - 1
                        MsgBox(ReadDim, MsgBoxStyle.Information, LeggiDim)
                    Else
                        MsgBox(ErrorReadDim, MsgBoxStyle.Information, LeggiDim)
                    End If

                    flag_operazione = LEGGI_PESO
                    Timer1.Start()

                Case Is = AZZERA_CONTATORE ' azzera peso 
                    Timer1.Stop()
                    If SerialPort1.IsOpen = False Then
                        SerialPort1.Open()
                    End If

                    If Azzera(SerialPort1, Timer2) = True Then
                        MsgBox(Azzerato, MsgBoxStyle.Information, "")
                    Else
                        MsgBox(ErrorAzzerato, MsgBoxStyle.Information, "")
                    End If
                    flag_operazione = LEGGI_PESO
                    Timer1.Start()


                Case Is = SET_RATE ' set rate 
                    Timer1.Stop()
                    ' The selected list index is sent as the rate code itself. Output_Rate and
                    ' OutputRate_Read are only updated when the device accepts it, so both fields
                    ' keep matching the device.
                    Indice_Rate = ComboBoxRate.SelectedIndex
                    If SerialPort1.IsOpen = False Then
                        SerialPort1.Open()
                    End If
                    If Imp_rate(SerialPort1, Timer2, Indice_Rate) = True Then
                        Output_Rate = Indice_Rate
                        OutputRate_Read = Output_Rate
                        MsgBox(SaveOutput, MsgBoxStyle.Information, SetOutput)
                    End If
                    flag_operazione = LEGGI_PESO
                    Timer1.Start()

                Case Is = SET_FILTER ' set filter 
                    Timer1.Stop()
                    ' The filter value is taken with Val from free text and stored in a Byte.
                    ' FiltroDigit and its _Read copy change only after the device confirms the new
                    ' value.
                    Indice_Filter = Val(TextBoxFilter.Text)
                    If SerialPort1.IsOpen = False Then
                        SerialPort1.Open()
                    End If
                    If Imp_filter(SerialPort1, Timer2, Indice_Filter) = True Then
                        FiltroDigit = Indice_Filter
                        FiltroDigit_Read = FiltroDigit
                        MsgBox(SaveFilter, MsgBoxStyle.Information, SetFilter)
                    End If
                    flag_operazione = LEGGI_PESO
                    Timer1.Start()

                Case Is = SET_VALDIV ' set valore divisione massimo 
                    Timer1.Stop()
                    Dim index_div As Byte
                    index_div = ComboBoxVD.SelectedIndex
                    If SerialPort1.IsOpen = False Then
                        SerialPort1.Open()
                    End If
                    ' A new division value is applied in two steps: the device has to accept it,
                    ' and then the settings are read back. val_div and val_div_Read are updated
                    ' only when both steps work. If the read-back fails, the ErrorRepeat message
                    ' asks for the operation again.
                    If Imp_valdiv(SerialPort1, Timer2, index_div) = True Then

                        If Leggi_dati_imp(SerialPort1, Timer2) = True Then
                            Init_Valori()
                            val_div = index_div
                            val_div_Read = val_div
                            MsgBox(SaveDiv, MsgBoxStyle.Information, SetDiv)
                        Else
                            MsgBox(ErrorRepeat, MsgBoxStyle.Critical)
                        End If
                    End If
                    flag_operazione = LEGGI_PESO
                    Timer1.Start()

                Case Is = SAVE_ZERO ' registra definitivamente zeri
                    Timer1.Stop()
                    If SerialPort1.IsOpen = False Then
                        SerialPort1.Open()
                    End If
                    ' The zero is stored only for a channel numbered from 1 to NumCanali. Any
                    ' other SelectChannel sends nothing. On success, that channel's button on the
                    ' Config form turns light green to show the zero has been stored.
                    If SelectChannel > 0 And SelectChannel < NumCanali + 1 Then
                        If SaveZero(SerialPort1, Timer2, SelectChannel) = True Then
                            Select Case SelectChannel
                                Case Is = 1
                                    Config.ButtonZero1.BackColor = Color.LightGreen
                                Case Is = 2
                                    Config.ButtonZero2.BackColor = Color.LightGreen
                                Case Is = 3
                                    Config.ButtonZero3.BackColor = Color.LightGreen
                                Case Is = 4
                                    Config.ButtonZero4.BackColor = Color.LightGreen
                                Case Is = 5
                                    Config.ButtonZero5.BackColor = Color.LightGreen
                                Case Is = 6
                                    Config.ButtonZero6.BackColor = Color.LightGreen
                                Case Is = 7
                                    Config.ButtonZero7.BackColor = Color.LightGreen
                                Case Is = 8
                                    Config.ButtonZero8.BackColor = Color.LightGreen

                            End Select
                        End If
                    End If
                    flag_operazione = LEGGI_PESO
                    Timer1.Start()


                Case Is = SAVE_SPAN 'registra definitivamente fondo scala
                    Timer1.Stop()
                    If SerialPort1.IsOpen = False Then
                        SerialPort1.Open()
                    End If
                    ' This follows the same range check and marking as SAVE_ZERO, using SaveSpan
                    ' and the span buttons on the Config form.
                    If SelectChannel > 0 And SelectChannel < NumCanali + 1 Then
                        If SaveSpan(SerialPort1, Timer2, SelectChannel) = True Then
                            Select Case SelectChannel
                                Case Is = 1
                                    Config.ButtonSpan1.BackColor = Color.LightGreen
                                Case Is = 2
                                    Config.ButtonSpan2.BackColor = Color.LightGreen
                                Case Is = 3
                                    Config.ButtonSpan3.BackColor = Color.LightGreen
                                Case Is = 4
                                    Config.ButtonSpan4.BackColor = Color.LightGreen
                                Case Is = 5
                                    Config.ButtonSpan5.BackColor = Color.LightGreen
                                Case Is = 6
                                    Config.ButtonSpan6.BackColor = Color.LightGreen
                                Case Is = 7
                                    Config.ButtonSpan7.BackColor = Color.LightGreen
                                Case Is = 8
                                    Config.ButtonSpan8.BackColor = Color.LightGreen

                            End Select
                        End If
                    End If
                    flag_operazione = LEGGI_PESO
                    Timer1.Start()

                Case Is = TARA_ZERO ' tara zero
                    Timer1.Stop()
                    ' The zero-based index of the channel list is passed straight to TaraZero as
                    ' the unit.
                    Indice_Unit = ComboBoxCh.SelectedIndex
                    If SerialPort1.IsOpen = False Then
                        SerialPort1.Open()
                    End If
                    If TaraZero(SerialPort1, Timer2, Indice_Unit) = True Then
                        flag_operazione = LEGGI_PESO
                    End If
                    flag_operazione = LEGGI_PESO
                    Timer1.Start()


                Case Is = TARA_SPAN ' tara span
                    Timer1.Stop()
                    Indice_Unit = ComboBoxCh.SelectedIndex
                    If SerialPort1.IsOpen = False Then
                        SerialPort1.Open()
                    End If
                    ' The full-scale text from TextBoxFS is passed to TaraSpan as text,
                    ' unconverted, together with the selected channel index.
                    If TaraSpan(SerialPort1, Timer2, Indice_Unit, TextBoxFS.Text) = True Then
                        flag_operazione = LEGGI_PESO
                    End If
                    flag_operazione = LEGGI_PESO
                    Timer1.Start()


                Case Is = TARA_SHEET ' taratura attraverso la tabella 
                    Timer1.Stop()
                    Dim canale_tara As Byte
                    ' Channels are calibrated from the sheet in order, from 1 up to NumCanali, and
                    ' the loop stops at the first failure. With NumCanali = 4 and a failure on
                    ' channel 2, channels 3 and 4 are not attempted. No message is shown here.
                    canale_tara = 1
                    Do While canale_tara < NumCanali + 1
                        If Taratura_sheet(canale_tara) = False Then
                            Exit Do
                        End If
                        canale_tara += 1
                    Loop
                    flag_operazione = LEGGI_PESO
                    Timer1.Start()


                Case Is = TARA_DEFAULT ' default cella 
                    Timer1.Stop()
                    If SerialPort1.IsOpen = False Then
                        SerialPort1.Open()
                    End If
                    TaraDefault(SerialPort1, Timer2)
                    flag_operazione = LEGGI_PESO
                    Timer1.Start()

                Case Is = DISCONNECT_OPERATION
                    ' This case neither stops Timer1 nor resets the flag. Each tick blanks all
                    ' nine displays again, with eight spaces each, until something else changes
                    ' flag_operazione.
                    Peso1.Text = "        "
                    Peso2.Text = "        "
                    Peso3.Text = "        "
                    Peso4.Text = "        "
                    Peso5.Text = "        "
                    Peso6.Text = "        "
                    Peso7.Text = "        "
                    Peso8.Text = "        "
                    PesoTotale.Text = "        "

                Case Is = SET_PROTOCOLLO '  modifica protocollo trasmissione
                    Timer1.Stop()
                    If SerialPort1.IsOpen = False Then
                        SerialPort1.Open()
                    End If
                    ' Imp_Protoc sends the value already placed in Protoc by the UI. On success,
                    ' DeviceNet and CANopen force BaudCom2 to 1 before the baud list is rebuilt.
                    ' On failure, Protoc is put back to the device's value, but only if the
                    ' settings can be read again. Config.Color_Protocoll runs in both cases so the
                    ' Config form shows the protocol now held.
                    If Imp_Protoc(SerialPort1, Timer2, Protoc) = True Then
                        MsgBox(SetProtoc_OK, MsgBoxStyle.Information, SetProtoc)
                        If Protoc = DEVICENET Or Protoc = CANOPEN Then
                            BaudCom2 = 1
                        End If
                        Init_combo_BaudRate()
                    Else
                        If Leggi_dati_imp(SerialPort1, Timer2) = True Then
                            Protoc = Protoc_Read
                        End If
                    End If
                    Config.Color_Protocoll()
                    flag_operazione = LEGGI_PESO
                    Timer1.Start()


                Case Is = SET_DIMENSIONI '  modifica dimensions
                    Timer1.Stop()
                    If SerialPort1.IsOpen = False Then
                        SerialPort1.Open()
                    End If
                    ' The areas are sent from Input_Dim and Output_Dim, which the UI fills before
                    ' setting this request. The success message reuses the protocol texts.
                    If Imp_Dimensioni(SerialPort1, Timer2, Input_Dim, Output_Dim) = True Then
                        MsgBox(SetProtoc_OK, MsgBoxStyle.Information, SetProtoc)
                    End If
                    ' After the command, the method waits with Timer2 started and timeout_com set
                    ' to 2. The loop never changes timeout_com itself; it only ends when code run
                    ' through DoEvents clears it. The UI stays responsive during the wait while
                    ' Timer1 stays stopped.
                    Timer2.Start()
                    timeout_com = 2
                    Do While timeout_com <> 0
                        Application.DoEvents()
                    Loop
                    flag_operazione = LEGGI_PESO
                    Timer1.Start()

                Case Is = SET_COMPATIB '  modifica compatibilita'
                    Timer1.Stop()
                    Indice_compat = ComboBoxCmp.SelectedIndex
                    If SerialPort1.IsOpen = False Then
                        SerialPort1.Open()
                    End If
                    ' Compatibility is sent with two commands in a row, and Compatib_Read is
                    ' updated only when both succeed. If the first command fails, the list is
                    ' reset to the device's value, as long as the settings can be read again. If
                    ' only the second fails, nothing is reverted.
                    If Imp_Compatib(SerialPort1, Timer2, Indice_compat) = True Then
                        If Imp_Asci_485(SerialPort1, Timer2, Indice_compat) = True Then
                            Compatib_Read = Indice_compat
                            MsgBox(SetCompatib_OK, MsgBoxStyle.Information, SetCompatibility)
                        End If
                    Else
                        If Leggi_dati_imp(SerialPort1, Timer2) = True Then
                            ComboBoxCmp.SelectedIndex = Compatib_Read
                        End If
                    End If
                    ' This uses the same timed wait as SET_DIMENSIONI: Timer2 runs and DoEvents is
                    ' pumped until timeout_com is back to zero.
                    Timer2.Start()
                    timeout_com = 2
                    Do While timeout_com <> 0

                        Application.DoEvents()
                    Loop
                    flag_operazione = LEGGI_PESO
                    Timer1.Start()

                Case Is = SET_BAUD '  modifica baudrate
                    Timer1.Stop()
                    Dim Indice_baud As Byte
                    Indice_baud = ComboBaud.SelectedIndex
                    If SerialPort1.IsOpen = False Then
                        SerialPort1.Open()
                    End If
                    ' If the device refuses the baud rate, the list goes back to the index stored
                    ' in BaudCom2. The display then matches the rate the device still uses.
                    If Imp_Baud(SerialPort1, Timer2, Indice_baud) = True Then
                        MsgBox(SalvaBaud, MsgBoxStyle.Information, ImpostaBaud)
                    Else
                        ComboBaud.SelectedIndex = BaudCom2
                    End If
                    flag_operazione = LEGGI_PESO
                    Timer1.Start()

                Case Is = SET_FORMATO '  modifica formato trasmissione
                    Timer1.Stop()
                    Indice_format = ComboFormat.SelectedIndex
                    If SerialPort1.IsOpen = False Then
                        SerialPort1.Open()
                    End If
                    ' The success message reuses the SalvaBaud text, with the format title. On
                    ' failure the list goes back to FormatoCom2.
                    If Imp_Formato(SerialPort1, Timer2, Indice_format) = True Then
                        MsgBox(SalvaBaud, MsgBoxStyle.Information, ImpostaFormato)
                    Else
                        ComboFormat.SelectedIndex = FormatoCom2
                    End If
                    flag_operazione = LEGGI_PESO
                    Timer1.Start()

                Case Is = SET_ADDRESS '  modifica indirizzo 
                    Timer1.Stop()
                    ' The address text is assigned straight to Indirizzo. Indirizzo_Read is the
                    ' last value the device accepted, and the text box goes back to it if Imp_Addr
                    ' fails.
                    Indirizzo = TextBoxAddr.Text
                    If SerialPort1.IsOpen = False Then
                        SerialPort1.Open()
                    End If
                    If Imp_Addr(SerialPort1, Timer2, Indirizzo) = True Then
                        Indirizzo_Read = Indirizzo
                        MsgBox(SaveAddr, MsgBoxStyle.Information, SetAddr)
                    Else
                        TextBoxAddr.Text = Indirizzo_Read
                    End If
                    flag_operazione = LEGGI_PESO
                    Timer1.Start()

                Case Is = LOAD_CONFIGURATION '  importa dati da file
                    Timer1.Stop()
                    Dim Indice_Rate_File As Byte
                    Dim Indice_Filter_File As Byte
                    ' The file is read in two passes. The first pass acts only on row 10, the
                    ' division value, and applies it before anything else. If the settings cannot
                    ' be read back after that, the load is abandoned before any channel or
                    ' calibration row is applied.
                    Numero_Righe = 0
                    Using MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser(FileOpen)
                        MyReader.TextFieldType = FileIO.FieldType.Delimited
                        ' The configuration file uses ";" as its separator, matching SAVE_TO_FILE.
                        ' Each calibration row ends with a trailing ";", so it yields an extra
                        ' empty field that is never read.
                        MyReader.SetDelimiters(";")
                        Dim variabile As String()
                        Do While Not MyReader.EndOfData
                            Numero_Righe += 1
                            Try
                                variabile = MyReader.ReadFields()
                                If Numero_Righe = 10 Then
                                    Dim currentField As String
                                    Dim index_div As Byte
                                    currentField = variabile(0)
                                    index_div = Val(currentField)
                                    If SerialPort1.IsOpen = False Then
                                        SerialPort1.Open()
                                    End If
                                    If Imp_valdiv(SerialPort1, Timer2, index_div) = True Then
                                        If Leggi_dati_imp(SerialPort1, Timer2) = True Then
                                            Init_Valori()
                                            val_div = index_div
                                            val_div_Read = val_div
                                        Else
                                            MsgBox(Not_SetDiv, MsgBoxStyle.Critical, Testo_Load)
                                            flag_operazione = LEGGI_PESO
                                            Timer1.Start()
                                            ' Exit Select leaves the whole flag_operazione Select.
                                            ' The Using blocks release the reader on the way out,
                                            ' and the second pass never runs. The flag and Timer1
                                            ' are reset just before, because the common reset at
                                            ' the end of the case is skipped.
                                            Exit Select
                                        End If
                                    End If
                                End If

                            Catch ex As FileIO.MalformedLineException
                                ' A malformed line is reported and then skipped. Numero_Righe has
                                ' already been increased, so the following lines keep their
                                ' original row numbers.
                                MsgBox(ErrLine_1 + ex.Message + ErrLine_2)
                            End Try
                        Loop
                    End Using
                    Numero_Righe = 0
                    Using MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser(FileOpen)
                        MyReader.TextFieldType = FileIO.FieldType.Delimited
                        MyReader.SetDelimiters(";")
                        Dim variabile As String()
                        Do While Not MyReader.EndOfData
                            Numero_Righe += 1
                            Try
                                variabile = MyReader.ReadFields()
                                ' Row meanings match what SAVE_TO_FILE writes: row 1 is the
                                ' channel count, rows 2 to 9 are capacity, mV/V full scale and
                                ' zero for channels 1 to 8, row 10 is the division index, row 11
                                ' the rate index and row 12 the filter value.
                                Select Case Numero_Righe
                                    Case 1
                                        Dim currentField As String
                                        currentField = variabile(0)
                                        ' Only the last character of the field is used: Mid from
                                        ' position Len returns one character, so "4" gives 4. An
                                        ' empty field makes Mid raise an exception. That exception
                                        ' is not a MalformedLineException, so it reaches the outer
                                        ' handler, which ends the load.
                                        Indice_canale = Val(Mid(currentField, Len(currentField)))
                                        If SerialPort1.IsOpen = False Then
                                            SerialPort1.Open()
                                        End If
                                        If Imp_canali(SerialPort1, Timer2, Indice_canale) = True Then
                                            Leggi_dati_imp(SerialPort1, Timer2)
                                            Init_Valori()
                                        Else
                                            MsgBox(Not_SaveCh, MsgBoxStyle.Critical, Testo_Load)
                                        End If
                                    Case 2
                                        ' The row is loaded into the channel-1 text boxes, and
                                        ' Taratura_sheet reads from them. Calibration is sent only
                                        ' when both capacity and mV/V are positive, so a row of
                                        ' zeros fills the boxes but leaves the device unchanged.
                                        TextCapac1.Text = variabile(0)
                                        TextmVFS1.Text = variabile(1)
                                        TextZero1.Text = variabile(2)
                                        If Val(TextCapac1.Text) > 0 And Val(TextmVFS1.Text) > 0 Then
                                            If Taratura_sheet(1) = False Then
                                                ' The error text is chosen here between Polish and
                                                ' English rather than taken from a shared message
                                                ' field.
                                                If Lingua = POLACCO Then
                                                    MsgBox("Błąd: Nie można zapisać kalibracji kanałów  1", MsgBoxStyle.Critical, Testo_Load)
                                                Else
                                                    MsgBox("Error: Calibration channels 1 can not be saved", MsgBoxStyle.Critical, Testo_Load)
                                                End If
                                            End If
                                        End If
                                    Case 3
                                        TextCapac2.Text = variabile(0)
                                        TextmVFS2.Text = variabile(1)
                                        TextZero2.Text = variabile(2)
                                        ' From channel 2 on, the row also has to be within
                                        ' NumCanali. Rows for channels the device does not have
                                        ' still fill their text boxes but are never sent.
                                        If NumCanali > 1 And Val(TextCapac2.Text) > 0 And Val(TextmVFS2.Text) > 0 Then
                                            If Taratura_sheet(2) = False Then
                                                If Lingua = POLACCO Then
                                                    MsgBox("Błąd: Nie można zapisać kalibracji kanałów  2", MsgBoxStyle.Critical, Testo_Load)
                                                Else
                                                    MsgBox("Error: Calibration channels 2 can not be saved", MsgBoxStyle.Critical, Testo_Load)
                                                End If
                                            End If
                                        End If
                                    Case 4
                                        TextCapac3.Text = variabile(0)
                                        TextmVFS3.Text = variabile(1)
                                        TextZero3.Text = variabile(2)
                                        If NumCanali > 2 And Val(TextCapac3.Text) > 0 And Val(TextmVFS3.Text) > 0 Then
                                            If Taratura_sheet(3) = False Then
                                                If Lingua = POLACCO Then
                                                    MsgBox("Błąd: Nie można zapisać kalibracji kanałów  3", MsgBoxStyle.Critical, Testo_Load)
                                                Else
                                                    MsgBox("Error: Calibration channels 3 can not be saved", MsgBoxStyle.Critical, Testo_Load)
                                                End If
                                            End If
                                        End If
                                    Case 5
                                        TextCapac4.Text = variabile(0)
                                        TextmVFS4.Text = variabile(1)
                                        TextZero4.Text = variabile(2)
                                        If NumCanali > 3 And Val(TextCapac4.Text) > 0 And Val(TextmVFS4.Text) > 0 Then
                                            If Taratura_sheet(4) = False Then
                                                If Lingua = POLACCO Then
                                                    MsgBox("Błąd: Nie można zapisać kalibracji kanałów  4", MsgBoxStyle.Critical, Testo_Load)
                                                Else
                                                    MsgBox("Error: Calibration channels 4 can not be saved", MsgBoxStyle.Critical, Testo_Load)
                                                End If
                                            End If
                                        End If
                                    Case 6
                                        TextCapac5.Text = variabile(0)
                                        TextmVFS5.Text = variabile(1)
                                        TextZero5.Text = variabile(2)
                                        If NumCanali > 4 And Val(TextCapac5.Text) > 0 And Val(TextmVFS5.Text) > 0 Then
                                            If Taratura_sheet(5) = False Then
                                                If Lingua = POLACCO Then
                                                    MsgBox("Błąd: Nie można zapisać kalibracji kanałów  5", MsgBoxStyle.Critical, Testo_Load)
                                                Else
                                                    MsgBox("Error: Calibration channels 5 can not be saved", MsgBoxStyle.Critical, Testo_Load)
                                                End If
                                            End If
                                        End If
                                    Case 7
                                        TextCapac6.Text = variabile(0)
                                        TextmVFS6.Text = variabile(1)
                                        TextZero6.Text = variabile(2)
                                        If NumCanali > 5 And Val(TextCapac6.Text) > 0 And Val(TextmVFS6.Text) > 0 Then
                                            If Taratura_sheet(6) = False Then
                                                If Lingua = POLACCO Then
                                                    MsgBox("Błąd: Nie można zapisać kalibracji kanałów  6", MsgBoxStyle.Critical, Testo_Load)
                                                Else
                                                    MsgBox("Error: Calibration channels 6 can not be saved", MsgBoxStyle.Critical, Testo_Load)
                                                End If
                                            End If
                                        End If
                                    Case 8
                                        TextCapac7.Text = variabile(0)
                                        TextmVFS7.Text = variabile(1)
                                        TextZero7.Text = variabile(2)
                                        If NumCanali > 6 And Val(TextCapac7.Text) > 0 And Val(TextmVFS7.Text) > 0 Then
                                            If Taratura_sheet(7) = False Then
                                                If Lingua = POLACCO Then
                                                    MsgBox("Błąd: Nie można zapisać kalibracji kanałów  7", MsgBoxStyle.Critical, Testo_Load)
                                                Else
                                                    MsgBox("Error: Calibration channels 7 can not be saved", MsgBoxStyle.Critical, Testo_Load)
                                                End If
                                            End If
                                        End If
                                    Case 9
                                        TextCapac8.Text = variabile(0)
                                        TextmVFS8.Text = variabile(1)
                                        TextZero8.Text = variabile(2)
                                        If NumCanali > 7 And Val(TextCapac8.Text) > 0 And Val(TextmVFS8.Text) > 0 Then
                                            If Taratura_sheet(8) = False Then
                                                If Lingua = POLACCO Then
                                                    MsgBox("Błąd: Nie można zapisać kalibracji kanałów  8", MsgBoxStyle.Critical, Testo_Load)
                                                Else
                                                    MsgBox("Error: Calibration channels 8 can not be saved", MsgBoxStyle.Critical, Testo_Load)
                                                End If
                                            End If
                                        End If
                                    ' Row 10 is applied again in this pass, after the channel
                                    ' rows. The division therefore ends up set both before and
                                    ' after the calibration sheets are sent.
                                    Case 10
                                        Dim currentField As String
                                        Dim index_div As Byte
                                        currentField = variabile(0)
                                        index_div = Val(currentField)
                                        If SerialPort1.IsOpen = False Then
                                            SerialPort1.Open()
                                        End If
                                        If Imp_valdiv(SerialPort1, Timer2, index_div) = True Then
                                            If Leggi_dati_imp(SerialPort1, Timer2) = True Then
                                                Init_Valori()
                                                val_div = index_div
                                                val_div_Read = val_div
                                            Else
                                                MsgBox(Not_SetDiv, MsgBoxStyle.Critical, Testo_Load)
                                            End If
                                        End If

                                    Case 11
                                        Dim currentField As String
                                        currentField = variabile(0)
                                        ' The rate index also comes from the last character of the
                                        ' field, the same way as row 1. Output_Rate and
                                        ' OutputRate_Read change only if the device accepts the
                                        ' value.
                                        Indice_Rate_File = Val(Mid(currentField, Len(currentField)))
                                        If SerialPort1.IsOpen = False Then
                                            SerialPort1.Open()
                                        End If
                                        If Imp_rate(SerialPort1, Timer2, Indice_Rate_File) = True Then

                                            Output_Rate = Indice_Rate_File
                                            OutputRate_Read = Output_Rate
                                        Else
                                            MsgBox(Not_Output, MsgBoxStyle.Critical, Testo_Load)
                                        End If

                                    Case 12
                                        Dim currentField As String
                                        currentField = variabile(0)
                                        Indice_Filter_File = Val(Mid(currentField, Len(currentField)))
                                        If SerialPort1.IsOpen = False Then
                                            SerialPort1.Open()
                                        End If
                                        ' Both the refusal and a failed read-back show the same
                                        ' filter message. When both succeed, Init_Valori refreshes
                                        ' the form, but FiltroDigit is not updated in this branch.
                                        If Imp_filter(SerialPort1, Timer2, Indice_Filter_File) = True Then
                                            If Leggi_dati_imp(SerialPort1, Timer2) = True Then
                                                Init_Valori()
                                            Else
                                                MsgBox(Not_SaveFilter, MsgBoxStyle.Critical, Testo_Load)
                                            End If
                                        Else
                                            MsgBox(Not_SaveFilter, MsgBoxStyle.Critical, Testo_Load)
                                        End If
                                End Select
                            Catch ex As FileIO.MalformedLineException
                                MsgBox(ErrLine_1 + ex.Message + ErrLine_2)
                            End Try
                        Loop
                    End Using

                    flag_operazione = LEGGI_PESO
                    Timer1.Start()

                Case Is = SAVE_TO_FILE '  salva dati su file
                    Timer1.Stop()
                    Dim testo As String
                    ' A new StreamWriter on FileSave creates the file or replaces its contents. It
                    ' writes twelve lines in the order the loader expects. Each numeric value is
                    ' turned into text by assigning it to testo.
                    DataFile = New System.IO.StreamWriter(FileSave)
                    testo = TextChannel.Text
                    DataFile.WriteLine(testo)
                    testo = TextCapac1.Text & ";" & TextmVFS1.Text & ";" & TextZero1.Text & ";"
                    DataFile.WriteLine(testo)
                    testo = TextCapac2.Text & ";" & TextmVFS2.Text & ";" & TextZero2.Text & ";"
                    DataFile.WriteLine(testo)
                    testo = TextCapac3.Text & ";" & TextmVFS3.Text & ";" & TextZero3.Text & ";"
                    DataFile.WriteLine(testo)
                    testo = TextCapac4.Text & ";" & TextmVFS4.Text & ";" & TextZero4.Text & ";"
                    DataFile.WriteLine(testo)
                    testo = TextCapac5.Text & ";" & TextmVFS5.Text & ";" & TextZero5.Text & ";"
                    DataFile.WriteLine(testo)
                    testo = TextCapac6.Text & ";" & TextmVFS6.Text & ";" & TextZero6.Text & ";"
                    DataFile.WriteLine(testo)
                    testo = TextCapac7.Text & ";" & TextmVFS7.Text & ";" & TextZero7.Text & ";"
                    DataFile.WriteLine(testo)
                    testo = TextCapac8.Text & ";" & TextmVFS8.Text & ";" & TextZero8.Text & ";"
                    DataFile.WriteLine(testo)
                    testo = ComboBoxVD.SelectedIndex
                    DataFile.WriteLine(testo)
                    testo = ComboBoxRate.SelectedIndex
                    DataFile.WriteLine(testo)
                    testo = FiltroDigit
                    DataFile.WriteLine(testo)
                    DataFile.Close()

                    MsgBox(File_Saved, MsgBoxStyle.Information, Save_toFile)
                    flag_operazione = LEGGI_PESO
                    Timer1.Start()


                ' Go_Boot switches the device to its boot mode. On success, the port and both
                ' timers are stopped before the form closes. On failure, polling simply starts
                ' again.
                Case Is = ENTER_BOOT ' go to boot
                    Timer1.Stop()
                    If SerialPort1.IsOpen = False Then
                        SerialPort1.Open()
                    End If
                    If Go_Boot(SerialPort1, Timer2) = True Then
                        ' NO_OPERATION is a case that does nothing, so further ticks stay idle while
                        ' the device switches to boot mode.
                        flag_operazione = NO_OPERATION ' annulla timeout comunicazione
                        Application.DoEvents()

                        If SerialPort1.IsOpen = True Then
                            SerialPort1.Close()
                        End If
                        Timer1.Stop()
                        Timer2.Stop()
                        ' Programs numbered above 35000 wait three seconds, start programmer.exe
                        ' from the application folder and go back to the port selection form.
                        ' Other programs open the Program form instead. The Sleep blocks the UI
                        ' thread for the whole delay.
                        If Num_Programma > 35000 Then
                            DisconnectButton.Text = TestoConnetti
                            System.Threading.Thread.Sleep(3000)
                            Process.Start(Application.StartupPath + "\programmer.exe")
                            Application.DoEvents()
                            SelectCom.Show()
                            SelectCom.Focus()
                            Me.Close()

                        Else
                            Program.Show()
                            Program.Focus()
                            Me.Close()
                        End If
                    Else
                        flag_operazione = LEGGI_PESO
                        Timer1.Start()
                    End If

                Case Is = EXIT_AND_SAVE ' salva dati su memoria flash e programma 
                    Timer1.Stop()
                    If SerialPort1.IsOpen = False Then
                        SerialPort1.Open()
                    End If
                    ' After the data is stored in flash, the port is closed and the form waits,
                    ' with a wait cursor, until timeout_com counts down from 5. Only then does
                    ' control return to port selection. If the store fails, the form stays
                    ' connected and polling starts again.
                    If Save_Dati(SerialPort1, Timer2) = True Then
                        flag_operazione = NO_OPERATION ' annulla timeout comunicazione
                        Application.DoEvents()
                        SerialPort1.Close()
                        Timer1.Stop()

                        Timer2.Start()
                        timeout_com = 5
                        Me.Cursor = Cursors.WaitCursor
                        Do While timeout_com <> 0
                            Application.DoEvents()
                        Loop
                        Timer2.Stop()
                        SelectCom.Show()
                        SelectCom.Focus()
                        Me.Close()
                    Else
                        flag_operazione = LEGGI_PESO
                        Timer1.Start()
                    End If

                Case Is = SAVE_AND_END ' salva dati 
                    Timer1.Stop()
                    If SerialPort1.IsOpen = False Then
                        SerialPort1.Open()
                    End If
                    If Save_Dati(SerialPort1, Timer2) = True Then

                        ' Once the data is saved, editing is locked: fields become read-only,
                        ' lists are disabled and the set buttons and calibration tab are hidden.
                        ' EnableButton gets its enable text back so the panel can be opened again.
                        TextChannel.Modified = False
                        TextChannel.ReadOnly = True
                        SetChButton.Visible = False
                        ComboBoxRate.Enabled = False
                        RateButton.Visible = False

                        TextBoxFilter.Modified = False
                        TextBoxFilter.ReadOnly = True
                        FilterButton.Visible = False
                        ComboBoxVD.Enabled = False

                        ValDivButton.Visible = False
                        TabTaratura.Visible = False
                        ZeroFSButt.Visible = False
                        EnableButton.Text = TestoEnablePanel

                        Init_Valori()

                    End If
                    flag_operazione = LEGGI_PESO
                    Timer1.Start()

                Case Is = SAVE_ZERO_SPAN  ' salva baudrate 
                    Timer1.Stop()
                    If SerialPort1.IsOpen = False Then
                        SerialPort1.Open()
                    End If
                    ' Set_Baud_Layer runs only when Save_Dati confirms the save. Polling resumes
                    ' in both cases.
                    If Save_Dati(SerialPort1, Timer2) = True Then
                        Set_Baud_Layer()
                    End If
                    flag_operazione = LEGGI_PESO
                    Timer1.Start()

                Case Is = EXIT_WITHOUT_SAVE ' disconnetti 
                    ' DoEvents handles pending messages before the port is closed. The port is
                    ' closed only if it is open, both timers stop and the form closes without
                    ' saving anything to the device.
                    Application.DoEvents()
                    If SerialPort1.IsOpen = True Then
                        SerialPort1.Close()
                    End If
                    Timer1.Stop()
                    Timer2.Stop()
                    SelectCom.Show()
                    SelectCom.Focus()
                    Me.Close()

                ' Cases 6, 17, 26 and NO_OPERATION do nothing on a tick. While one of them is set,
                ' polling is paused and the timer keeps running.
                Case Is = 6 ' calibrazione automatica fondoscala senza carico

                Case Is = 17 ' calibrazione automatica zero

                Case Is = 26 ' lettura dati da flash

                Case Is = NO_OPERATION ' attesa fine programmazione flash
            End Select

        Catch ex As Exception
            ' Any exception not handled inside ends the request, is shown, and restarts polling.
            flag_operazione = LEGGI_PESO
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            Timer1.Start()
        End Try
    End Sub

End Class
