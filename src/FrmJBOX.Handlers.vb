' Most handlers here only store a request code in Variabili.flag_operazione and send nothing
' themselves, so the device work for SET_RATE, TARA_SHEET, SAVE_TO_FILE and the other codes
' happens wherever that flag is later read. Taratura_sheet and TaraDefault are the exceptions:
' they talk to the unit over a serial port and wait on Variabili.timeout_com, which Timer2_Tick
' counts down once per tick until it reaches zero and then stops the timer. Init_Valori copies the
' values last read from the unit into the controls and shows only the rows for the configured
' number of channels. EnableButton_Click switches the configuration panel on and off and calls
' Init_Valori on the way out. The language menu items and the file buttons keep their state in
' shared fields such as Lingua, Write_Dati, FileSave and FileOpen.
Imports System.IO
Imports System.Threading
Imports System.BitConverter
Partial Public Class FrmJBOX
    Inherits System.Windows.Forms.Form

    'Funzione  di Taratura
    Public Function Taratura_sheet(ByVal Canale As Object) As Boolean
        ' Funzione che effettua la taratura dei parametri inseriti nelle textbox per singolo canale
        'Dimension used in FS calibration

        Dim Zerovalue As Double
        ' Returns True only when both the zero and the span steps succeed; a Canale outside 1 to 8
        ' matches no Case, so Capacity and mVFS stay 0, nothing is sent and False is returned.
        Dim Capacity As Double
        Dim mVFS As Double
        ' Set to True only after the span step succeeds, so any exception caught below leaves the
        ' result False.
        Dim Rit_Ok As Boolean = False

        Try
            Select Case Canale
                Case 1
                    ' Val takes the leading number with a period as the decimal mark and gives 0
                    ' for text that does not start with a number, so an empty or non-numeric box
                    ' disables calibration for that channel.
                    Capacity = Val(TextCapac1.Text)
                    mVFS = Val(TextmVFS1.Text)
                    Zerovalue = Val(TextZero1.Text)
                Case 2
                    Capacity = Val(TextCapac2.Text)
                    mVFS = Val(TextmVFS2.Text)
                    Zerovalue = Val(TextZero2.Text)
                Case 3
                    Capacity = Val(TextCapac3.Text)
                    mVFS = Val(TextmVFS3.Text)
                    Zerovalue = Val(TextZero3.Text)
                Case 4
                    Capacity = Val(TextCapac4.Text)
                    mVFS = Val(TextmVFS4.Text)
                    Zerovalue = Val(TextZero4.Text)
                Case 5
                    Capacity = Val(TextCapac5.Text)
                    mVFS = Val(TextmVFS5.Text)
                    Zerovalue = Val(TextZero5.Text)
                Case 6
                    Capacity = Val(TextCapac6.Text)
                    mVFS = Val(TextmVFS6.Text)
                    Zerovalue = Val(TextZero6.Text)
                Case 7
                    Capacity = Val(TextCapac7.Text)
                    mVFS = Val(TextmVFS7.Text)
                    Zerovalue = Val(TextZero7.Text)
                Case 8
                    Capacity = Val(TextCapac8.Text)
                    mVFS = Val(TextmVFS8.Text)
                    Zerovalue = Val(TextZero8.Text)
            End Select

            ' Zerovalue may be 0, but a zero capacity or zero mV full scale skips the device
            ' entirely and returns False.
            If Capacity <> 0 And mVFS <> 0 Then
                ' If opening the port throws, the Catch below swallows it and False is returned.
                If SerialPort1.IsOpen = False Then
                    SerialPort1.Open()
                End If
                ' The zero point is written first, and the span is sent only after the unit
                ' accepts it.
                If Protocollo.Taratura_Sheet_Zero(SerialPort1, Timer2, Canale, Zerovalue) = True Then
                    mVFS = Val(mVFS)
                    ' Divides mVFS by 10 while it is above 10, for at most eight divisions;
                    ' setting count to 8 ends the loop at the next Next. Example: 25 gives 2.5
                    ' after one pass, while 2 is left unchanged.
                    For count = 1 To 8
                        If mVFS > 10 Then
                            mVFS = mVFS / 10
                        Else
                            count = 8
                        End If
                    Next
                    ' Scales the reduced value to an integer-like figure for the span command,
                    ' e.g. mVFS 2.0 gives MilliV 2000000 and 2.5 gives 2500000.
                    Variabili.MilliV = mVFS * 1000000
                    If Protocollo.Taratura_Sheet_Span(SerialPort1, Timer2, Canale, Variabili.MilliV, Capacity) = True Then
                        Rit_Ok = True
                    End If
                Else
                    Rit_Ok = False
                End If

            End If

        Catch ex As Exception

        End Try

        Return Rit_Ok
    End Function

    'Funzione di inizializzazione dello zero 
    Public Function TaraDefault(ByRef PortSerial As System.IO.Ports.SerialPort, ByRef Tempo As System.Windows.Forms.Timer) As Boolean
        ' One retry counter is shared by the no-reply, bad-reply and closed-port paths. It is
        ' tested before being incremented, so the call gives up on the seventh failed attempt,
        ' when the counter has reached 6.
        Dim TentativiZero As Byte = 0

        ' The loop has no exit except the Return statements below.
        Do While (1)
            Dim Risposta As String = ""
            Dim Carattere As Char
            If PortSerial.IsOpen Then
                ' Sends a frame of byte 2, the text "O1" and byte 4; byte 4 is also the end marker
                ' the reply loop waits for.
                PortSerial.Write(Chr(2) & "O1" & Chr(4))
                ' The timer passed in must be one whose Tick decrements Variabili.timeout_com, as
                ' Timer2_Tick does; with 5 and 100 ms that gives about half a second for the
                ' reply.
                Variabili.timeout_com = 5
                Tempo.Interval = 100
                Tempo.Start()
                Try
                    ' DoEvents keeps the message loop running so the timer's Tick can fire and
                    ' count the timeout down while this waits for the first byte.
                    While (PortSerial.BytesToRead = 0 And Variabili.timeout_com)
                        Application.DoEvents()
                    End While

                    ' Builds the reply one byte at a time until byte 4 arrives or the timeout
                    ' reaches zero.
                    Do
                        If PortSerial.BytesToRead <> 0 Then
                            Carattere = Chr(PortSerial.ReadByte())
                            Risposta = Risposta + Carattere
                        End If
                        Application.DoEvents()
                    Loop While (Carattere <> Chr(4) And Variabili.timeout_com)
                Catch ex As Exception

                End Try

                ' A nonzero timeout_com here means the reply ended before the timer ran out.
                If Variabili.timeout_com Then
                    ' The second character of the reply is the status: byte 6 means the unit
                    ' accepted the command.
                    If Asc(Mid(Risposta, 2, 1)) = 6 Then
                        Return (True)
                    Else
                        If (TentativiZero > 5) Then
                            MsgBox(ErrorAzzerato, MsgBoxStyle.Critical, "")
                            Variabili.flag_operazione = LEGGI_PESO
                            Return (False)
                        Else
                            ' The timer is still running, because it stops itself only when it
                            ' finds timeout_com at zero, so this pauses about five more ticks
                            ' before the frame is resent.
                            Variabili.timeout_com = 5
                            While (Variabili.timeout_com <> 0)
                                Application.DoEvents()
                            End While
                            TentativiZero += 1
                        End If
                    End If
                Else
                    ' On a timeout the frame is resent at once, with no extra pause.
                    If (TentativiZero > 5) Then
                        MsgBox(Testo_ErrCom, MsgBoxStyle.Critical)
                        Variabili.flag_operazione = LEGGI_PESO
                        Return (False)
                    Else
                        TentativiZero += 1
                    End If
                End If
            Else ' non è aperta la porta
                ' A closed port is opened again and the frame is retried on the next pass.
                If (TentativiZero > 5) Then
                    MsgBox(Testo_ErrPort, MsgBoxStyle.Critical)
                    Variabili.flag_operazione = LEGGI_PESO
                    Return (False)
                Else
                    TentativiZero += 1
                    If PortSerial.IsOpen = False Then
                        PortSerial.Open()
                    End If
                End If
            End If
        Loop
    End Function

    ' Funzione per disabilitare il programma e consentire la configurazione
    Private Sub DisconnectButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DisconnectButton.Click
        ' The button caption itself holds the connected state, so TestoDisconetti and
        ' TestoConnetti must stay distinct and match whatever text the button was given.
        If DisconnectButton.Text = TestoDisconetti Then
            DisconnectButton.Text = TestoConnetti
            Variabili.flag_operazione = DISCONNECT_OPERATION
        Else
            DisconnectButton.Text = TestoDisconetti
            Variabili.flag_operazione = LEGGI_PESO
            ' Timer1 runs at Delay_load milliseconds, as set in Init_Valori or DelayButton_Click.
            Timer1.Start()
        End If
    End Sub

    ' Flag per abilitare la uscita dall'utilizzo dei comandi 
    Private Sub EscButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EscButton.Click
        ' Uses the same request as the Exit menu item.
        Variabili.flag_operazione = EXIT_WITHOUT_SAVE
    End Sub

    Private Sub SaveButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveButton.Click
        Try
            ' Write_Dati makes the button a toggle: the first click creates the file and switches
            ' to recording, and the next click stops it.
            If Write_Dati = False Then

                SaveFile.Filter = "File csv|*.csv"
                SaveFile.SupportMultiDottedExtensions = False
                SaveFile.FileName = ""
                SaveFile.Title = "Save file"
                SaveFile.ShowDialog()
                FileSave = SaveFile.FileName
                ' A cancelled dialog leaves FileName empty, so the handler returns without
                ' changing any state.
                If FileSave = vbNullString Then
                    Exit Sub
                End If
                ' StreamWriter with only a path overwrites an existing file of that name.
                DataFile = New System.IO.StreamWriter(FileSave)
                Dim SalvaIntesta As String
                ' The header has eleven semicolon-separated columns: an index, eight channels, a
                ' total and a timestamp.
                If Lingua = INGLESE Then
                    SalvaIntesta = "Index;Channel 1;Channel 2;Channel 3;Channel 4;Channel 5;Channel 6;Channel 7;Channel 8;Total;Date & Time"
                Else
                    SalvaIntesta = "Indeks;Kanał 1;Kanał 2;Kanał 3;Kanał 4;Kanał 5;Kanał 6;Kanał 7;Kanał 8;Suma;Data & czas"
                End If
                'Intestazione
                SalvaIntesta += Chr(13) + Chr(10)
                ' WriteLine adds its own line break after the CR LF already appended, so an empty
                ' line follows the header.
                DataFile.WriteLine(SalvaIntesta)
                DataFile.Close()

                ' Leaves Write_Dati True, the path in FileSave and Indice_file at 1 for the
                ' recording that follows.
                Write_Dati = True
                SaveButton.Text = TestoStop
                Indice_file = 1
            Else
                Write_Dati = False
                SaveButton.Text = TestoSave
                FileClose()
            End If
        Catch ex As Exception
            ' A failure before Write_Dati is set, such as a path that cannot be written, leaves
            ' the button in its previous state.
            MsgBox(Testo_ErrFile, MsgBoxStyle.Information, "")
        End Try


    End Sub

    ' Pulsante per la setup dei canali 
    Private Sub SetChButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SetChButton.Click
        Variabili.flag_operazione = SET_CANALI
    End Sub

    ' Pulsante per la visualizzaizone delle configurazioni 
    Private Sub EnableButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles EnableButton.Click
        ' With On Error Resume Next, a missing or unreadable Ixreren.txt only leaves ZeroFSButt
        ' hidden. Any other failing line in this handler is skipped silently as well.
        On Error Resume Next
        ' Whether the panel is open is read from SetChButton.Visible, so each click flips every
        ' control listed here as a group.
        If SetChButton.Visible = False Then
            TextChannel.Modified = True
            TextChannel.ReadOnly = False
            SetChButton.Visible = True
            ComboBoxRate.Enabled = True
            RateButton.Visible = True
            TextBoxFilter.Modified = True
            TextBoxFilter.ReadOnly = False
            FilterButton.Visible = True
            ComboBoxVD.Enabled = True
            ValDivButton.Visible = True
            ' Index 8 is the "All" entry. ComboBoxCh_SelectedIndexChanged shows indexes 0 to 7 as
            ' channels 1 to 8.
            ComboBoxCh.SelectedIndex = 8
            If Lingua = INGLESE Then
                NumOfChan.Text = "Number of Channel: " & Str(NumCanali)
                LabelChan.Text = "Channel: All"
            Else
                NumOfChan.Text = "Liczba kanałów:    " & Str(NumCanali)
                LabelChan.Text = "Kanał:  Wszystkie"
            End If

            TabTaratura.Visible = True

            EnableButton.Text = TestoDisablePanel

            ' The file is read from the program folder. Only the first field of its first row is
            ' compared, and ZeroFSButt is shown only on an exact match.
            Dim FileNamePath As String = Application.StartupPath
            FileNamePath += "\" & "Ixreren.txt"
            Using MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser(FileNamePath)
                MyReader.TextFieldType = FileIO.FieldType.Delimited
                MyReader.SetDelimiters(";")
                If MyReader.EndOfData = False Then
                    Dim currentRow As String()
                    currentRow = MyReader.ReadFields()
                    If currentRow(0) = "14556" Then
                        ZeroFSButt.Visible = True
                    End If
                End If
            End Using

        Else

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
            ' Reloading from the values read from the unit replaces any edits made in the panel
            ' that were not sent.
            Init_Valori()
        End If
    End Sub

    'funzior per l'inizializzazione di tutti i valori della unità di CPU all'avvio del programma e prima dell'unita in modalità pannello
    Public Sub Init_Valori()
        Try

            ' The filter combo is filled first, since the values assigned below may depend on its
            ' contents.
            Init_combo_ADC_Filter()

            ' These working copies are what the controls show and what RateButton_Click compares
            ' against.
            NumCanali = numCanali_Read
            Output_Rate = OutputRate_Read
            FiltroDigit = FiltroDigit_Read
            val_div = val_div_Read
            Indirizzo = Indirizzo_Read
            BaudCom2 = BaudCom2_Read
            Protoc = Protoc_Read
            Compatib = Compatib_Read

            TextChannel.Text = Str(NumCanali)
            ' An index outside the combo's items throws, and the Catch then skips everything
            ' below, including the channel visibility.
            ComboBoxRate.SelectedIndex = Output_Rate
            TextBoxFilter.Text = Str(FiltroDigit)
            ComboBoxVD.SelectedIndex = val_div
            TextBoxAddr.Text = Indirizzo
            ComboBoxCmp.SelectedIndex = Compatib

            ' The baud and format controls appear only when the connection is not at 9600;
            ' otherwise all six of them are hidden.
            If Connessione_Baud <> BAUD_9600 Then
                Set_Baud_Layer()
            Else
                ComboBaud.Visible = False
                SetBaud.Visible = False
                Label17.Visible = False
                Label15.Visible = False
                SetFormat.Visible = False
                ComboFormat.Visible = False
            End If

            ' Timer1.Interval cannot be 0, so an unset delay becomes 200 ms before it is used.
            If Delay_load = 0 Then
                Delay_load = 200
            End If
            TextBox2.Text = Str(Delay_load)
            Timer1.Interval = Delay_load

            ' Channel 1 is always shown. Channel 2 switches only its reading, while channels 3 to
            ' 8 also switch their calibration boxes.
            Peso1.Visible = True
            Weight1.Visible = True

            ' Each later block compares against one more channel. For example, with NumCanali 4,
            ' channels 1 to 4 are shown and 5 to 8 are hidden.
            If NumCanali > 1 Then
                Peso2.Visible = True
                Weight2.Visible = True
            Else
                Peso2.Visible = False
                Weight2.Visible = False
            End If

            If NumCanali > 2 Then
                Peso3.Visible = True
                Weight3.Visible = True
                TextCapac3.Visible = True
                TextmVFS3.Visible = True
                TextZero3.Visible = True
                Label6.Visible = True
            Else
                Peso3.Visible = False
                Weight3.Visible = False
                TextCapac3.Visible = False
                TextmVFS3.Visible = False
                TextZero3.Visible = False
                Label6.Visible = False
            End If
            If NumCanali > 3 Then
                Peso4.Visible = True
                Weight4.Visible = True
                TextCapac4.Visible = True
                TextmVFS4.Visible = True
                TextZero4.Visible = True
                Label8.Visible = True
            Else
                Peso4.Visible = False
                Weight4.Visible = False
                TextCapac4.Visible = False
                TextmVFS4.Visible = False
                TextZero4.Visible = False
                Label8.Visible = False
            End If

            If NumCanali > 4 Then
                Peso5.Visible = True
                Weight5.Visible = True
                TextCapac5.Visible = True
                TextmVFS5.Visible = True
                TextZero5.Visible = True
                Label9.Visible = True
            Else
                Peso5.Visible = False
                Weight5.Visible = False
                TextCapac5.Visible = False
                TextmVFS5.Visible = False
                TextZero5.Visible = False
                Label9.Visible = False
            End If

            If NumCanali > 5 Then
                Peso6.Visible = True
                Weight6.Visible = True
                TextCapac6.Visible = True
                TextmVFS6.Visible = True
                TextZero6.Visible = True
                Label11.Visible = True
            Else
                Peso6.Visible = False
                Weight6.Visible = False
                TextCapac6.Visible = False
                TextmVFS6.Visible = False
                TextZero6.Visible = False
                Label11.Visible = False
            End If

            If NumCanali > 6 Then
                Peso7.Visible = True
                Weight7.Visible = True
                TextCapac7.Visible = True
                TextmVFS7.Visible = True
                TextZero7.Visible = True
                Label12.Visible = True
            Else
                Peso7.Visible = False
                Weight7.Visible = False
                TextCapac7.Visible = False
                TextmVFS7.Visible = False
                TextZero7.Visible = False
                Label12.Visible = False
            End If

            If NumCanali > 7 Then
                Peso8.Visible = True
                Weight8.Visible = True
                TextCapac8.Visible = True
                TextmVFS8.Visible = True
                TextZero8.Visible = True
                Label13.Visible = True
            Else
                Peso8.Visible = False
                Weight8.Visible = False
                TextCapac8.Visible = False
                TextmVFS8.Visible = False
                TextZero8.Visible = False
                Label13.Visible = False
            End If


        Catch ex As Exception

        End Try


    End Sub

    'Pulsante per l'impostazione del Output Rate
    Private Sub RateButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RateButton.Click
        ' Posts SET_RATE only when the selection differs from the rate last read into Output_Rate;
        ' re-picking the current rate does nothing.
        If ComboBoxRate.SelectedIndex <> Output_Rate Then
            Variabili.flag_operazione = SET_RATE
        End If

    End Sub

    ' Timer per la lettura seriali 
    Private Sub Timer2_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        ' Counts timeout_com down by one per tick and stops the timer on the first tick that finds
        ' it at zero. Set to 5 at 100 ms, it reaches zero after about 500 ms.
        If Variabili.timeout_com Then
            Variabili.timeout_com = Variabili.timeout_com - 1
        Else
            Timer2.Stop()
        End If

    End Sub

    ' Funzione per vedere i tipi di Canali 
    Private Sub ComboBoxCh_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxCh.SelectedIndexChanged
        Try
            If ComboBoxCh.SelectedIndex <> 8 Then
                ' Str adds a leading space for positive numbers, so index 2 shows "Channel:  3".
                ' This text is English whichever language is chosen.
                LabelChan.Text = "Channel: " & Str(ComboBoxCh.SelectedIndex + 1)
            Else
                LabelChan.Text = "Channel: All"
            End If
        Catch ex As Exception

        End Try
    End Sub

    'FIltri digitali 
    Private Sub FilterButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FilterButton.Click
        ' Like the other one-line handlers below, this only records a request code and leaves the
        ' work to whatever reads flag_operazione.
        Variabili.flag_operazione = SET_FILTER
    End Sub

    'Valori Divisione 
    Private Sub ValDivButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ValDivButton.Click
        Variabili.flag_operazione = SET_VALDIV
    End Sub

    'Funzione per azzerare 
    Private Sub Zero_button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Zero_button.Click
        Variabili.flag_operazione = TARA_ZERO
    End Sub

    'Funzione f.s. 
    Private Sub FSbutton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FSbutton.Click
        Variabili.flag_operazione = TARA_SPAN
    End Sub

    'Funzione di calibrazione 
    Private Sub CalButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CalButton.Click
        Variabili.flag_operazione = TARA_SHEET
    End Sub

    Private Sub SaveEscButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveEscButton.Click
        'Funzione per il salvataggio dei dati e ritorna in modo simulazione 
        Variabili.flag_operazione = EXIT_AND_SAVE
    End Sub

    ' Funzione che permette l'impostazione del leatenza da comunicazione seriale 
    Private Sub DelayButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DelayButton.Click
        ' The text is converted implicitly, so a non-numeric entry throws here. It is caught, and
        ' the interval and Delay_load are left as they were.
        Try
            Variabili.Delay_load = TextBox2.Text
            ' Timer.Interval rejects values below 1, so 0 becomes 1 ms and a negative value throws.
            If (Delay_load = 0) Then
                Delay_load = 1
            End If
            Timer1.Interval = Delay_load
        Catch ex As Exception
            ' If the Interval assignment throws, Delay_load already holds the rejected value, so
            ' this puts it back in line with the timer.
            Delay_load = Timer1.Interval
        End Try
    End Sub

    Private Sub BootButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BootButton.Click
        Variabili.flag_operazione = ENTER_BOOT
    End Sub

    Private Sub ZeroFSButt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZeroFSButt.Click
        Try
            ' The Config dialog is shown modally, and any error opening it is ignored.
            Config.ShowDialog()
        Catch ex As Exception

        End Try

    End Sub

    'Funzione per caricaere la configurazione da un file di testo 
    Private Sub LoadButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LoadButton.Click
        Try
            ' Cleared first so that a cancelled dialog, which leaves FileName empty, cannot reuse
            ' a path from an earlier load.
            FileOpen = Nothing
            OpenFile.Filter = "File Testo|*.txt"
            OpenFile.FileName = ""
            OpenFile.InitialDirectory = Application.StartupPath
            OpenFile.ShowDialog()
            Variabili.FileOpen = OpenFile.FileName
            If FileOpen <> vbNullString Then
                ' Reset before posting LOAD_CONFIGURATION so no count carries over from an earlier load.
                Variabili.Numero_Righe = 0
                Variabili.flag_operazione = LOAD_CONFIGURATION
            End If
        Catch ex As Exception

        End Try
    End Sub

    'Funzione per il settaggio del Baud Rate
    Private Sub SetBaud_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetBaud.Click
        Variabili.flag_operazione = SET_BAUD
    End Sub

    'Funzione per il settaggio dell'indirizzo di CPU
    Private Sub SetAddress_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetAddress.Click
        Variabili.flag_operazione = SET_ADDRESS
    End Sub

    Private Sub ComboBoxVisual_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxVisual.SelectedIndexChanged
        ' Cambia le scritte a seconda della selezione che è stata fatta mv/v - pesi - punti di taratura 
        Try
            ' The selected index is stored as the read mode. An index equal to none of MILLIVOLT,
            ' PESO_LORDO or PUNTI changes the mode but leaves the labels as they were.
            flag_leggi_dati = ComboBoxVisual.SelectedIndex

            ' All eight labels are renamed whatever NumCanali is; which ones are visible is left
            ' to Init_Valori.
            If flag_leggi_dati = MILLIVOLT Then
                If Lingua = POLACCO Then
                    Weight1.Text = "Miliwolt/V 1"
                    Weight2.Text = "Miliwolt/V 2"
                    Weight3.Text = "Miliwolt/V 3"
                    Weight4.Text = "Miliwolt/V 4"
                    Weight5.Text = "Miliwolt/V 5"
                    Weight6.Text = "Miliwolt/V 6"
                    Weight7.Text = "Miliwolt/V 7"
                    Weight8.Text = "Miliwolt/V 8"

                Else
                    Weight1.Text = "Millivolt/V 1"
                    Weight2.Text = "Millivolt/V 2"
                    Weight3.Text = "Millivolt/V 3"
                    Weight4.Text = "Millivolt/V 4"
                    Weight5.Text = "Millivolt/V 5"
                    Weight6.Text = "Millivolt/V 6"
                    Weight7.Text = "Millivolt/V 7"
                    Weight8.Text = "Millivolt/V 8"

                End If
                ' The total row is hidden only in the mV/V mode and is shown for weight and
                ' points.
                WeightTot.Visible = False
                PesoTotale.Visible = False
            ElseIf flag_leggi_dati = PESO_LORDO Then
                If Lingua = POLACCO Then
                    Weight1.Text = "Waga 1"
                    Weight2.Text = "Waga 2"
                    Weight3.Text = "Waga 3"
                    Weight4.Text = "Waga 4"
                    Weight5.Text = "Waga 5"
                    Weight6.Text = "Waga 6"
                    Weight7.Text = "Waga 7"
                    Weight8.Text = "Waga 8"
                Else
                    Weight1.Text = "Weight 1"
                    Weight2.Text = "Weight 2"
                    Weight3.Text = "Weight 3"
                    Weight4.Text = "Weight 4"
                    Weight5.Text = "Weight 5"
                    Weight6.Text = "Weight 6"
                    Weight7.Text = "Weight 7"
                    Weight8.Text = "Weight 8"
                End If

                WeightTot.Visible = True
                PesoTotale.Visible = True
            ElseIf flag_leggi_dati = PUNTI Then
                If Lingua = POLACCO Then
                    Weight1.Text = "Punkty 1"
                    Weight2.Text = "Punkty 2"
                    Weight3.Text = "Punkty 3"
                    Weight4.Text = "Punkty 4"
                    Weight5.Text = "Punkty 5"
                    Weight6.Text = "Punkty 6"
                    Weight7.Text = "Punkty 7"
                    Weight8.Text = "Punkty 8"

                Else

                    Weight1.Text = "Points 1"
                    Weight2.Text = "Points 2"
                    Weight3.Text = "Points 3"
                    Weight4.Text = "Points 4"
                    Weight5.Text = "Points 5"
                    Weight6.Text = "Points 6"
                    Weight7.Text = "Points 7"
                    Weight8.Text = "Points 8"
                End If

                WeightTot.Visible = True
                PesoTotale.Visible = True
            End If


        Catch ex As Exception

        End Try

    End Sub

    'SALVA LA CONFIGURAZIONE IN UN FILE TESTO 
    Private Sub SalvaButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalvaButton.Click
        Try
            If Lingua = INGLESE Then
                SaveFile.Filter = "Text File|*.txt"
                SaveFile.Title = "Save file"
            Else
                SaveFile.Filter = "Plik tekstowy|*.txt"
                SaveFile.Title = "Zapisz plik"
            End If
            SaveFile.SupportMultiDottedExtensions = False
            ' Config.txt is offered as the default name in the dialog.
            SaveFile.FileName = "Config.txt"
            ' Cancel or an empty name resets the request to LEGGI_PESO instead of posting SAVE_TO_FILE.
            If (SaveFile.ShowDialog = Windows.Forms.DialogResult.Cancel) Or (SaveFile.FileName = vbNullString) Then
                Variabili.flag_operazione = LEGGI_PESO
            Else
                ' The chosen path is handed over in FileSave; the file is written only when
                ' SAVE_TO_FILE is carried out.
                Variabili.FileSave = SaveFile.FileName
                Variabili.flag_operazione = SAVE_TO_FILE
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub FineButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FineButton.Click
        Variabili.flag_operazione = SAVE_AND_END
    End Sub

    'Funzione per il lancio del manuale utente 
    Private Sub ManualeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ManualeToolStripMenuItem.Click
        Try

            ' The manual file in the program folder is opened through its associated program, and
            ' a missing file or no associated program ends in the Catch message.
            Process.Start(Application.StartupPath & "\" & "Man_PWIN02.pdf")

        Catch ex As Exception
            If Lingua = INGLESE Then
                MsgBox("Manual not available", MsgBoxStyle.Critical)
            Else
                MsgBox("Podręcznik nie jest dostępna", MsgBoxStyle.Critical)
            End If
        End Try

    End Sub

    ' Controllo per l'uscita dalla programma 
    Private Sub EsciToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EsciToolStripMenuItem.Click
        ' Uses the same request as EscButton.
        Variabili.flag_operazione = EXIT_WITHOUT_SAVE
    End Sub

    Private Sub EnglishToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EnglishToolStripMenuItem.Click
        Dim Scrivi_Text_File As String
        Dim Filepath As String
        ' The language changes for this session first, and the choice is then saved to Lingua.txt.
        Variabili.Lingua = INGLESE ' Inglese 

        Gestione_Lingua_JBOX()

        Scrivi_Text_File = "INGLESE"

        'scrive un testo nel file di configurazione lingue
        Try
            Filepath = Application.StartupPath
            Filepath += "\" & "Lingua.txt"
            ' With append False, the file holds only the last language chosen; a failed write is
            ' ignored and the session keeps the new language.
            My.Computer.FileSystem.WriteAllText(Filepath, Scrivi_Text_File, False)
        Catch ex As Exception

        End Try

    End Sub

    Private Sub PolskiToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PolskiToolStripMenuItem.Click
        Dim Scrivi_Text_File As String
        Dim Filepath As String
        ' Mirrors the English handler, with POLACCO saved instead.
        Variabili.Lingua = POLACCO 'Polacco 

        Gestione_Lingua_JBOX()

        Scrivi_Text_File = "POLACCO"

        'scrive un testo nel file di configurazione lingue
        Try
            Filepath = Application.StartupPath
            Filepath += "\" & "Lingua.txt"
            My.Computer.FileSystem.WriteAllText(Filepath, Scrivi_Text_File, False)
        Catch ex As Exception

        End Try
    End Sub

    'Funzione per la programmazione dell'indirizzo di CPU remoto
    Private Sub Butt_ProgIP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butt_ProgIP.Click
        Variabili.flag_operazione = SET_IP_MASK
    End Sub

    'Funzione per la lettura dell'indirizzo di CPU Remoto
    Private Sub Butt_ReadIP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butt_ReadIP.Click
        Variabili.flag_operazione = READ_IP_MASK
    End Sub

    'Funzione per la lettura della dimensione delle aree
    Private Sub Butt_Read_Area_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butt_Read_Area.Click
        Variabili.flag_operazione = READ_DIMENSIONI
    End Sub

    'Funzione per la programmazione della dimensione delle aree
    Private Sub Butt_Prog_Area_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butt_Prog_Area.Click
        ' Each combo step is 32, so index 0 gives 32 and index 3 gives 128; with no selection the
        ' index is -1 and the size becomes 0.
        Input_Dim = (Me.ComboIN_Area.SelectedIndex * 32) + 32
        Output_Dim = (Me.ComboOUT_Area.SelectedIndex * 32) + 32
        Variabili.flag_operazione = SET_DIMENSIONI
    End Sub

    Private Sub FrmJBOX_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If Not w Is Nothing Then
            w.Stop()
        End If
    End Sub

    Private Sub SetPDT404_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetPDT404.Click
        Variabili.flag_operazione = SET_COMPATIB
    End Sub

    ''' <summary>
    ''' Only records SET_FORMATO in flag_operazione; this handler sends nothing itself.
    ''' </summary>
    Private Sub SetFormat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetFormat.Click
        flag_operazione = SET_FORMATO
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Fills every channel with the same preset. Read back by Taratura_sheet, these give
        ' Capacity 200000, mVFS 2 (not divided, as it is not above 10), MilliV 2000000 and
        ' Zerovalue -0.5.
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
        ' Only program 35001 at release 10 or later gets TARA_DEFAULT; any other program or an older
        ' release gets TARA_SHEET, so a new firmware needing TARA_DEFAULT must be added to this test.
        If Num_Programma = 35001 And Num_Release >= 10 Then
            flag_operazione = TARA_DEFAULT
        Else
            flag_operazione = TARA_SHEET
        End If
    End Sub
End Class
