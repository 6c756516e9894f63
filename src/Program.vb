' Drives a serial-port programmer form. It configures the port, lets the user pick a text file,
' and runs a fixed command sequence against the connected device: ERASE, then PROGR, then the file
' streamed line by line, optionally VERIF followed by the same file again, then END. Each step
' sends its command and waits for a reply within a countdown. Two WinForms timers do the timing:
' their Tick handlers decrement the shared counters Variabili.timeout_com and timeout_riprova,
' while the step methods spin on Application.DoEvents until a counter reaches zero or a reply
' arrives. The steps must run in that order, because Init_Programmazione and Init_Verify set
' Variabili.Verifica, and Programmazione reads that flag to choose its failure message.
Imports System.IO
Imports Microsoft.VisualBasic.FileIO
Imports System.Threading
Imports System.IO.Ports
Imports System.Runtime.InteropServices

Public Class Program
    ''' <summary>
    ''' Retry delay counter, counted in Timer2 ticks and decremented by Timer2_Tick. Programmazione
    ''' sets it to 10 or 5 after a failed line and waits for it to reach zero before resending that
    ''' line.
    ''' </summary>
    Public timeout_riprova As Int32
    ''' <summary>
    ''' Gest_Lingua runs first, so captions and message texts exist before anything can fail.
    ''' Exceptions here are swallowed, so any port setting after a failing assignment keeps its
    ''' default, and the problem only shows when a button handler opens the port.
    ''' </summary>
    Private Sub Program_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Gest_Lingua()

        ''''CONFIGURAZIONE PORTA

        Try
            ' The values are stored in Variabili as well as on the port, so the shared settings
            ' match what SerialPort1 actually uses: 8 data bits, no parity, one stop bit, no
            ' handshake.
            Variabili.Baud_Rate = BAUD_115200
            Variabili.NByte = 8
            Variabili.Parity = System.IO.Ports.Parity.None
            Variabili.StopBit = System.IO.Ports.StopBits.One
            Variabili.Hand_Shake = System.IO.Ports.Handshake.None

            SerialPort1.PortName = Variabili.Porta_Seriale

            SerialPort1.BaudRate = Variabili.Baud_Rate

            SerialPort1.DataBits = Variabili.NByte
            SerialPort1.Parity = Variabili.Parity
            SerialPort1.StopBits = Variabili.StopBit
            SerialPort1.Handshake = Variabili.Hand_Shake
            ' With this encoding every character written becomes exactly one byte. SerialPort's
            ' default ASCII encoding would replace characters above 127 with '?'.
            SerialPort1.Encoding = System.Text.Encoding.GetEncoding(1252) 'necessario serve per accentate

        Catch ex As Exception


        End Try


    End Sub

    ''' <summary>
    ''' Fills every message string that the step methods pass to MsgBox and sets the control
    ''' captions. It must run before any step can report an error, which is why Program_Load calls
    ''' it first.
    ''' </summary>
    Sub Gest_Lingua()

        ' POLACCO selects Polish; any other value selects English.
        If Variabili.Lingua = POLACCO Then
            ' in polacco
            Variabili.Testo_NO_File = "Nie wybrano pliku"
            Variabili.Testo_cancella = "Kasowanie"
            Variabili.Testo_Program = "Programowanie"
            Variabili.Testo_Verifica = "Sprawdzanie"
            Variabili.Testo_Completo = "Operacja zakończona"
            Variabili.Testo_Indirizzo = "Adres:  "
            Variabili.Testo_ErrPort = "Port niedostępny!  "
            Variabili.Testo_ErrCom = "Błąd komunikacji!  "
            Variabili.Testo_ErrChiudi = "Błąd, zamknąć"
            Variabili.Testo_ErrProgr = "Błąd Programowanie!"
            Variabili.Testo_ErrVerify = "Błąd Sprawdzanie!"
            Variabili.Testo_ErrACK = "Błąd ACK! "

            Me.Text = "Programator JBOX"

            Me.OpenButton.Text = "Otwórz"
            Me.ProgrVerButton.Text = "Programuj i sprawdź"
            Me.ProgrButton.Text = "Programuj"
            Me.ReturnButton.Text = "Powrót"

        Else
            ' in inglese
            Variabili.Testo_NO_File = "No File Selected"
            Variabili.Testo_cancella = "Erasing"
            Variabili.Testo_Program = "Programming"
            Variabili.Testo_Verifica = "Verifying"
            Variabili.Testo_Completo = "Operation Completed"
            Variabili.Testo_Indirizzo = "Address: "
            Variabili.Testo_ErrPort = "Port not available!"
            Variabili.Testo_ErrCom = "Comunication Error!"
            Variabili.Testo_ErrChiudi = "Error, close application please"
            Variabili.Testo_ErrProgr = "Programming Error!"
            Variabili.Testo_ErrVerify = "Verifying Error!"
            Variabili.Testo_ErrACK = "Ack Error!"

            Me.Text = "JBOX Programmer"

            Me.OpenButton.Text = "Open"
            Me.ProgrVerButton.Text = "Program and Verify"
            Me.ProgrButton.Text = "Program"
            Me.ReturnButton.Text = "Return"

        End If

        ' The status label starts with the programming text. The address label shows only its
        ' prefix until Programmazione appends an address to it.
        Me.Scritta.Text = Variabili.Testo_Program

        Me.Indirizzo.Text = Variabili.Testo_Indirizzo

    End Sub

    ''' <summary>
    ''' The selected path is kept in Variabili.FileOpen, which both programming buttons check before
    ''' starting. Any exception from the dialog is swallowed.
    ''' </summary>
    Private Sub OpenButton_Click(sender As Object, e As EventArgs) Handles OpenButton.Click


        Try

            Variabili.FileOpen = Nothing

            ' Clearing the name first means a cancelled dialog returns an empty name instead of
            ' the previous selection.
            Me.OpenFile.FileName = ""
            Me.OpenFile.InitialDirectory = Application.StartupPath
            Me.OpenFile.ShowDialog()

            Variabili.FileOpen = Me.OpenFile.FileName

            ' In Visual Basic an empty string compares equal to Nothing, so a cancelled dialog
            ' takes the message branch and leaves FileOpen empty. That blocks both programming
            ' buttons.
            If Variabili.FileOpen = Nothing Then

                ' in caso vada storta la selezione del file
                MsgBox(Variabili.Testo_NO_File, MsgBoxStyle.Critical)
            Else
                'inserisco nella casella il nome del file
                Me.TextFile.Text = Variabili.FileOpen

            End If



        Catch ex As Exception


        End Try
    End Sub


    ''' <summary>
    ''' Runs the full sequence with verification: erase, short pause, PROGR, stream the file,
    ''' 10-tick pause, VERIF, stream the file again, 55-tick pause, then END. Each step shows its
    ''' own error message, so most failure branches here only reset the labels. A failed erase
    ''' returns at once without further messages.
    ''' </summary>
    Private Sub ProgrVerButton_Click(sender As Object, e As EventArgs) Handles ProgrVerButton.Click

        'apertura del file

        Try

            If Variabili.FileOpen <> Nothing Then
                Scritta.Text = Variabili.Testo_cancella

                If Me.SerialPort1.IsOpen = False Then
                    ' apertura della seriale
                    Me.SerialPort1.Open()
                End If

                ' Cancellazione leaves Timer1 at a 100 ms interval, so the pauses that follow are
                ' counted in roughly 100 ms ticks. This first pause is one tick long.
                If Cancellazione(Me.SerialPort1, Me.Timer1) = True Then

                    Variabili.timeout_com = 1
                    Me.Timer1.Start()

                    ' DoEvents keeps the form responsive and lets Timer1_Tick run. Without it the
                    ' counter would never change and this loop would never end.
                    While Variabili.timeout_com <> 0
                        Application.DoEvents()
                    End While
                    Me.Timer1.Stop()


                    Scritta.Text = Variabili.Testo_Program
                    ''''''' Apro la comunicazione

                    If Me.SerialPort1.IsOpen = False Then
                        ' apertura della seriale
                        Me.SerialPort1.Open()
                    End If

                    ' The port is reopened before each step in case an earlier step's error
                    ' handling left it closed.
                    If Init_Programmazione(Me.SerialPort1, Me.Timer1) = True Then

                        If Me.SerialPort1.IsOpen = False Then
                            ' apertura della seriale
                            Me.SerialPort1.Open()
                        End If

                        If Programmazione(Me.SerialPort1, Me.Timer1, Variabili.FileOpen) = True Then

                            If Me.SerialPort1.IsOpen = False Then
                                ' apertura della seriale
                                Me.SerialPort1.Open()
                            End If

                            ' Ten ticks is about one second before VERIF. The timer is not stopped
                            ' here; Timer1_Tick stops it on the tick after the counter hits zero,
                            ' and Init_Verify restarts it anyway.
                            Variabili.timeout_com = 10
                            Me.Timer1.Start()

                            While Variabili.timeout_com <> 0
                                Application.DoEvents()
                            End While


                            ' Init_Verify sets Variabili.Verifica to True, so the second
                            ' Programmazione call reports Testo_ErrVerify instead of
                            ' Testo_ErrProgr if it gives up.
                            If Init_Verify(Me.SerialPort1, Me.Timer1) = True Then

                                Scritta.Text = Variabili.Testo_Verifica

                                If Me.SerialPort1.IsOpen = False Then
                                    ' apertura della seriale
                                    Me.SerialPort1.Open()
                                End If

                                If Programmazione(Me.SerialPort1, Me.Timer1, Variabili.FileOpen) = True Then

                                    If Me.SerialPort1.IsOpen = False Then
                                        ' apertura della seriale
                                        Me.SerialPort1.Open()
                                    End If

                                    ' Fifty-five ticks, about 5.5 seconds, of waiting before END
                                    ' is sent.
                                    Variabili.timeout_com = 55
                                    Me.Timer1.Start()

                                    While Variabili.timeout_com <> 0
                                        Application.DoEvents()
                                    End While
                                    Me.Timer1.Stop()

                                    ' Only the final acknowledged END shows the completion text. A
                                    ' failed END clears the status, because Fine_Programmazione
                                    ' has already shown any message it produces.
                                    If Fine_Programmazione(Me.SerialPort1, Me.Timer1) = True Then
                                        Me.Scritta.Text = Variabili.Testo_Completo
                                        Me.Indirizzo.Text = Variabili.Testo_Indirizzo
                                    Else
                                        Me.Scritta.Text = " "
                                        Me.Indirizzo.Text = Variabili.Testo_Indirizzo
                                    End If

                                Else

                                    ' END is still sent after a failed verify pass, but its result
                                    ' is ignored.
                                    Fine_Programmazione(Me.SerialPort1, Me.Timer1)

                                    Me.Scritta.Text = " "
                                    Me.Indirizzo.Text = Variabili.Testo_Indirizzo

                                End If


                            End If


                        Else

                            ' After a failed programming pass, END is sent and both outcomes leave
                            ' the same display.
                            If Fine_Programmazione(Me.SerialPort1, Me.Timer1) = True Then
                                Me.Scritta.Text = " "
                                Me.Indirizzo.Text = Variabili.Testo_Indirizzo

                            Else
                                Me.Scritta.Text = " "
                                Me.Indirizzo.Text = Variabili.Testo_Indirizzo

                            End If

                        End If


                    End If

                Else
                    'eseguo il ritorno ovvero cancellazione non andata a buon fine, questo mi evita che riporti l'errore del programma
                    Exit Sub

                End If
            Else
                MsgBox(Variabili.Testo_NO_File, MsgBoxStyle.Critical)
            End If


        Catch ex As Exception

            ' Any exception in the sequence, including failure to open the port, is reported as
            ' the port being unavailable. Unlike ProgrButton_Click, this handler leaves the port
            ' open when it finishes.
            MsgBox(Variabili.Testo_ErrPort, MsgBoxStyle.Critical)

        End Try

    End Sub

    ''' <summary>
    ''' Sends ERASE and waits up to 70 ticks of 100 ms (about 7 s) for an ACK byte (0x06). When the
    ''' port is open, a timeout raises NTentatiCom, and the check "&gt; 1" allows three sends before
    ''' failing with Testo_ErrCom. When the port is closed, nothing is sent and the port is not
    ''' reopened here; after 12 passes it fails with Testo_ErrPort. The result stays False on every
    ''' failure, including an exception caught by the outer handler.
    ''' </summary>
    Function Cancellazione(ByRef PortSerial As System.IO.Ports.SerialPort, ByRef Tempo As System.Windows.Forms.Timer) As Boolean
        Cancellazione = False
        ' Starts as Chr(0), so the reply loop keeps reading until an ACK arrives or the countdown
        ' ends.
        Dim x_s As Char
        Try

            Dim NTentatiCom As Byte = 0
            While 1

                ' Stale bytes are drained first, so an earlier reply cannot be mistaken for the
                ' answer to this command.
                If PortSerial.BytesToRead <> 0 Then
                    Do
                        PortSerial.ReadByte()
                        Application.DoEvents()
                    Loop While PortSerial.BytesToRead <> 0

                End If

                Dim Risposta_s As String = ""

                If PortSerial.IsOpen = True Then

                    Dim Testo_s As String

                    Testo_s = "ERASE" & vbCr & vbLf
                    PortSerial.Write(Testo_s)

                    ' Stopping and restarting the timer makes the first tick come a full interval
                    ' after the command is sent.
                    Tempo.Stop()

                    Variabili.timeout_com = 70
                    Tempo.Interval = 100

                    Tempo.Start()

                    Try


                        ' The first loop waits for any byte. The second loop reads byte by byte
                        ' until the last byte read is ACK. Both loops give up when the countdown
                        ' reaches zero.
                        Do While PortSerial.BytesToRead = 0 And Variabili.timeout_com <> 0
                            Application.DoEvents()
                        Loop

                        Do


                            If PortSerial.BytesToRead <> 0 Then
                                x_s = Chr(PortSerial.ReadByte())
                                Risposta_s = Risposta_s & x_s


                            End If

                            Application.DoEvents()
                        Loop While x_s <> Chr(6) And Variabili.timeout_com <> 0

                    Catch ex As Exception
                        MsgBox(Variabili.Testo_ErrCom, MsgBoxStyle.Critical)
                        Cancellazione = False
                        Exit Function

                    End Try

                    ' Success needs both time left on the countdown and an ACK as the last byte
                    ' read.
                    If Variabili.timeout_com <> 0 And x_s = Chr(6) Then
                        Cancellazione = True
                        Exit Function

                    Else

                        ' In caso di ripetizione interagisce il sistema

                        If NTentatiCom > 1 Then

                            MsgBox(Variabili.Testo_ErrCom, MsgBoxStyle.Critical)
                            Cancellazione = False
                            Exit Function
                        Else
                            NTentatiCom = NTentatiCom + 1

                        End If

                    End If

                Else

                    If NTentatiCom > 10 Then
                        '''''IN CASO DI RIPETIZIONE INTERAGISCE IL SISTEMA
                        MsgBox(Variabili.Testo_ErrPort, MsgBoxStyle.Critical)
                        Cancellazione = False
                        Exit Function

                    Else
                        NTentatiCom = NTentatiCom + 1

                    End If

                End If

            End While

        Catch ex As Exception
            MsgBox(Variabili.Testo_ErrPort, MsgBoxStyle.Critical)

        End Try

    End Function

    ''' <summary>
    ''' Sends PROGR and waits up to 20 ticks (about 2 s) for an ACK. A timeout raises NTentatiCom,
    ''' and the check "&gt; 5" allows seven sends before failing with Testo_ErrCom. When the port is
    ''' closed, it is reopened on each pass, also up to seven times, before Testo_ErrPort is shown.
    ''' </summary>
    Function Init_Programmazione(ByRef PortSerial As System.IO.Ports.SerialPort, ByRef Tempo As System.Windows.Forms.Timer) As Boolean
        Init_Programmazione = False
        Dim x_s As Char
        Try
            ' Marks this as the programming pass, so Programmazione reports Testo_ErrProgr if it
            ' gives up.
            Variabili.Verifica = False
            Dim NTentatiCom As Byte = 0
            While 1


                If PortSerial.BytesToRead <> 0 Then
                    Do
                        PortSerial.ReadByte()
                        Application.DoEvents()
                    Loop While PortSerial.BytesToRead <> 0

                End If

                Dim Risposta_s As String = ""

                If PortSerial.IsOpen = True Then

                    Dim Testo_s As String


                    Testo_s = "PROGR" & vbCr & vbLf

                    PortSerial.Write(Testo_s)

                    Variabili.timeout_com = 20
                    'Importante
                    Tempo.Interval = 100


                    Tempo.Start()

                    Try


                        Do While PortSerial.BytesToRead = 0 And Variabili.timeout_com <> 0
                            Application.DoEvents()

                        Loop

                        Do


                            If PortSerial.BytesToRead <> 0 Then
                                x_s = Chr(PortSerial.ReadByte())
                                Risposta_s = Risposta_s & x_s


                            End If

                            Application.DoEvents()

                        Loop While x_s <> Chr(6) And Variabili.timeout_com <> 0

                    Catch ex As Exception
                        MsgBox(Variabili.Testo_ErrChiudi, MsgBoxStyle.Critical)
                        Init_Programmazione = False
                        Exit Function
                    End Try


                    ' The reply loop stops early only when an ACK is read, so time left on the
                    ' countdown means an ACK arrived.
                    If Variabili.timeout_com <> 0 Then
                        Init_Programmazione = True
                        Exit Function
                    Else


                        If NTentatiCom > 5 Then
                            '''''IN CASO DI RIPETIZIONE INTERAGISCE IL SISTEMA
                            MsgBox(Variabili.Testo_ErrCom, MsgBoxStyle.Critical)
                            Init_Programmazione = False

                            Exit Function
                        Else
                            NTentatiCom = NTentatiCom + 1

                        End If


                    End If

                Else

                    If NTentatiCom > 5 Then
                        '''''IN CASO DI RIPETIZIONE INTERAGISCE IL SISTEMA
                        MsgBox(Variabili.Testo_ErrPort, MsgBoxStyle.Critical)
                        Init_Programmazione = False
                        Exit Function
                    Else
                        ' resetto la porta ogni tanto in caso di disconnessione transitoria
                        NTentatiCom = NTentatiCom + 1
                        'ulteriore controllo della porta
                        If PortSerial.IsOpen = False Then
                            ' apertura della seriale
                            PortSerial.Open()
                        End If
                    End If

                End If

            End While


        Catch ex As Exception
            MsgBox(Variabili.Testo_ErrPort, MsgBoxStyle.Critical)

        End Try

    End Function


    ''' <summary>
    ''' Streams the file to the device one line at a time and needs each line acknowledged before
    ''' reading the next. Each accepted line gets CR LF appended and is sent, and the method then
    ''' waits 2 ticks for three reply bytes. A first byte of ACK moves on to the next line; '#', any
    ''' other byte, or a timeout makes it resend the same line after a Timer2 delay. The same method
    ''' serves both passes; Variabili.Verifica selects only the message shown when retries run out.
    ''' </summary>
    Function Programmazione(ByRef PortSerial As IO.Ports.SerialPort, ByRef Tempo As System.Windows.Forms.Timer, ByVal File As Object) As Boolean


        ''ELABORAZIONE DEL FILE

        Dim File_Elab As String = CType(File, String)


        ' The parser is used only for ReadLine, so each line is read raw with no field splitting.
        ' End Using closes the file on every exit, including the Exit Function paths.
        Using MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser(File_Elab)

            Dim currentRow As String

            While MyReader.EndOfData = False
Rilegge:
                currentRow = Nothing

                Dim Stringa() As Char
                Dim Carattere As Char
                Dim index_s As Byte

                'Conversione riga letta in array di caratteri cosi posso trattare
                Stringa = MyReader.ReadLine()


                ' Empty lines and lines of 126 characters or more are skipped and never sent.
                ' Shorter lines keep index_s within Byte range.
                index_s = 0
                'Tolgo eventuali righe non conformi inserite manualmente

                If Len((New String(Stringa))) < 126 And Len((New String(Stringa))) > 0 Then
                    ' Copies characters up to and including the first LF, or the whole line when
                    ' it has none. For example, a 10-character line with no LF is copied whole,
                    ' and index_s ends at 10.
                    Do
                        Carattere = Stringa(index_s)
                        currentRow = currentRow & Carattere
                        index_s = index_s + 1
                    Loop While Carattere <> Chr(10) And index_s < Len((New String(Stringa)))

                    Dim Indirizzo As String
                    '' qua indirizzo è una stringa e scrive a carattere non 8 bit come su prog!
                    Indirizzo = Mid(currentRow, 5, 4)
                    Me.Indirizzo.Text = Variabili.Testo_Indirizzo & Indirizzo

                    '' integro quello che va trasmesso che manca: stringa finale
                    currentRow = currentRow & vbCr & vbLf

                    ' The retry counter and the retry delay start fresh for every line, so the
                    ' retry limit applies to each line separately.
                    Dim NTentatiCom As Byte = 0
                    timeout_riprova = 0

                    While 1

                        ' The retry delay is counted in Timer2 ticks rather than exact
                        ' milliseconds.
                        Me.Timer2.Interval = 1
                        Me.Timer2.Start()

                        Try


                            'Gestione Buffer
                            If PortSerial.BytesToRead <> 0 Then
                                Do
                                    PortSerial.ReadByte()
                                    Application.DoEvents()

                                Loop While PortSerial.BytesToRead <> 0

                            End If

                            Dim Risposta_s As String = ""

                            'controllare se il secondo carattere della riga è 9
                            If (Mid(currentRow, 2, 1)) = "9" Then
                                Variabili.timeout_com = 1
                                Tempo.Interval = 100
                                Tempo.Start()

                                While Variabili.timeout_com <> 0
                                    Application.DoEvents()
                                End While

                            ElseIf (Mid(currentRow, 2, 1)) = "0" Then

                                GoTo Rilegge

                            End If



                            ' Waits out the delay that a previous failed attempt set. On the first
                            ' attempt for a line the delay is zero, so this loop is skipped.
                            While timeout_riprova <> 0
                                Application.DoEvents()
                            End While

                            If PortSerial.IsOpen = True Then

                                Dim x_s As Char

                                PortSerial.Write(currentRow)

                                ' Two ticks, about 200 ms, are allowed for the reply to each line.
                                Variabili.timeout_com = 2
                                Tempo.Interval = 100

                                Tempo.Start()

                                Try

                                    Do While PortSerial.BytesToRead = 0 And Variabili.timeout_com <> 0
                                        Application.DoEvents()

                                    Loop

                                    ' Exactly three reply bytes are collected, but only the first
                                    ' one is examined.
                                    Dim Contatore As Byte = 0

                                    Do


                                        If PortSerial.BytesToRead <> 0 Then
                                            x_s = Chr(PortSerial.ReadByte())
                                            Risposta_s = Risposta_s & x_s
                                            Contatore = Contatore + 1


                                        End If

                                        Application.DoEvents()

                                    Loop While Contatore < 3 And Variabili.timeout_com <> 0

                                    'Svuoto il buffer
                                    If PortSerial.BytesToRead <> 0 Then
                                        Do

                                            PortSerial.ReadByte()
                                            Application.DoEvents()

                                        Loop While PortSerial.BytesToRead <> 0


                                    End If

                                    'GESTIONE Serial In
                                    If Variabili.timeout_com <> 0 Then

                                        ' Time left on the countdown means all three bytes
                                        ' arrived, so the first character exists. Byte 35 ('#')
                                        ' and any other non-ACK byte are both retried; they differ
                                        ' only in the message shown when retries run out.
                                        If Asc(Mid(Risposta_s, 1, 1)) = 35 Then

                                            ' A single counter covers all failure kinds for this
                                            ' line. Counts 0 to 10 allow eleven resends, so the
                                            ' twelfth failed attempt gives up.
                                            If NTentatiCom > 10 Then

                                                If Variabili.Verifica = False Then

                                                    MsgBox(Variabili.Testo_ErrProgr, MsgBoxStyle.Critical)
                                                Else
                                                    MsgBox(Variabili.Testo_ErrVerify, MsgBoxStyle.Critical)
                                                End If


                                                Programmazione = False
                                                Exit Function
                                            Else
                                                timeout_riprova = 10
                                                NTentatiCom = NTentatiCom + 1

                                                ' Resends the same line once timeout_riprova has
                                                ' counted down from 10.
                                                Continue While

                                            End If

                                        ElseIf Asc(Mid(Risposta_s, 1, 1)) = 6 Then

                                            ' Only an ACK leaves the retry loop and moves on to
                                            ' the next file line.
                                            Exit While

                                        Else


                                            If NTentatiCom > 10 Then
                                                '''''IN CASO DI RIPETIZIONE INTERAGISCE IL SISTEMA
                                                MsgBox(Variabili.Testo_ErrACK, MsgBoxStyle.Critical)
                                                Programmazione = False

                                                Exit Function
                                            Else
                                                timeout_riprova = 10
                                                NTentatiCom = NTentatiCom + 1

                                                Continue While

                                            End If


                                        End If


                                    Else
                                        ' GESTIONE TimeOut_IN

                                        If NTentatiCom > 10 Then

                                            '''''IN CASO DI RIPETIZIONE INTERAGISCE IL SISTEMA
                                            MsgBox(Variabili.Testo_ErrCom, MsgBoxStyle.Critical)
                                            Programmazione = False

                                            Exit Function

                                        Else

                                            ' A timeout uses a shorter delay of 5 ticks before the
                                            ' resend.
                                            timeout_riprova = 5
                                            NTentatiCom = NTentatiCom + 1

                                            Continue While

                                        End If

                                    End If

                                Catch ex As Exception
                                    MsgBox(Variabili.Testo_ErrPort, MsgBoxStyle.Critical)
                                    Programmazione = False

                                    Exit Function


                                End Try

                            Else

                                ' With the port closed, it is reopened and the same line is tried
                                ' again after a 5-tick delay. The loop repeats without needing
                                ' Continue While.
                                If NTentatiCom > 10 Then
                                    '''''IN CASO DI RIPETIZIONE INTERAGISCE IL SISTEMA
                                    MsgBox(Variabili.Testo_ErrPort, MsgBoxStyle.Critical)
                                    Programmazione = False

                                    Exit Function

                                Else

                                    timeout_riprova = 5
                                    NTentatiCom = NTentatiCom + 1
                                    'ulteriore controllo porta
                                    If PortSerial.IsOpen = False Then
                                        ' apertura della seriale
                                        PortSerial.Open()
                                    End If


                                End If


                            End If

                        Catch ex As Exception
                            MsgBox(Variabili.Testo_ErrPort, MsgBoxStyle.Critical)
                            Programmazione = False

                            Exit Function


                        End Try

                    End While

                End If

            End While
            ' True is reached only after every sendable line has been acknowledged.
            Programmazione = True
            ' FileClose with no arguments closes files opened with Visual Basic's FileOpen
            ' function. The parser itself is closed by End Using.
            FileClose()

        End Using

        Exit Function


    End Function

    ''' <summary>
    ''' Sends END and waits 3 ticks for an ACK, retrying up to seven times as Init_Programmazione
    ''' does, and reopening a closed port. Unlike the other steps, an exception inside the loop
    ''' returns False without any message, and the outer handler swallows everything.
    ''' </summary>
    Function Fine_Programmazione(ByRef PortSerial As System.IO.Ports.SerialPort, ByRef Tempo As System.Windows.Forms.Timer) As Boolean
        Fine_Programmazione = False
        Dim x_s As Char


        Try

            Dim NTentatiCom As Byte = 0
            While 1
                Try

                    ' Reset COM
                    If PortSerial.BytesToRead <> 0 Then
                        Do
                            PortSerial.ReadByte()
                            Application.DoEvents()
                        Loop While PortSerial.BytesToRead <> 0

                    End If

                    Dim Risposta_s As String = ""

                    If PortSerial.IsOpen = True Then

                        Dim Testo_s As String
                        ' Padded with two spaces, so the command is five characters long like
                        ' ERASE, PROGR and VERIF.
                        Testo_s = "END  " & vbCr & vbLf

                        PortSerial.Write(Testo_s)

                        Variabili.timeout_com = 3
                        Tempo.Interval = 100

                        Tempo.Start()

                        Try

                            Do While PortSerial.BytesToRead = 0 And Variabili.timeout_com <> 0
                                Application.DoEvents()
                            Loop

                            Do

                                If PortSerial.BytesToRead <> 0 Then
                                    x_s = Chr(PortSerial.ReadByte())
                                    Risposta_s = Risposta_s & x_s

                                End If

                                Application.DoEvents()

                            Loop While x_s <> Chr(6) And Variabili.timeout_com <> 0


                            'Svuoto il buffer
                            If PortSerial.BytesToRead <> 0 Then
                                'GESTIONE BUFFER
                                Do

                                    PortSerial.ReadByte()

                                Loop While PortSerial.BytesToRead <> 0 And Variabili.timeout_com <> 0


                            End If

                        Catch ex As Exception
                            Fine_Programmazione = False
                            Exit Function
                        End Try

                        ' The reply loop stops early only when an ACK is read, so time left on the
                        ' countdown means the device acknowledged END.
                        If Variabili.timeout_com <> 0 Then

                            Fine_Programmazione = True
                            Exit Function

                        Else


                            If NTentatiCom > 5 Then
                                '''''IN CASO DI RIPETIZIONE INTERAGISCE IL SISTEMA
                                MsgBox(Variabili.Testo_ErrCom, MsgBoxStyle.Critical)
                                Fine_Programmazione = False
                                Exit Function
                            Else
                                NTentatiCom = NTentatiCom + 1

                            End If

                        End If

                    Else

                        If NTentatiCom > 5 Then
                            '''''IN CASO DI RIPETIZIONE INTERAGISCE IL SISTEMA
                            MsgBox(Variabili.Testo_ErrPort, MsgBoxStyle.Critical)
                            Fine_Programmazione = False
                            Exit Function
                        Else
                            NTentatiCom = NTentatiCom + 1

                            If PortSerial.IsOpen = False Then
                                ' apertura della seriale
                                PortSerial.Open()
                            End If
                        End If

                    End If

                Catch ex As Exception

                    Fine_Programmazione = False

                    Exit Function

                End Try


            End While


        Catch ex As Exception


        End Try

    End Function

    ''' <summary>
    ''' Sends VERIF and waits 3 ticks for an ACK. Retries and port reopening follow the same
    ''' seven-attempt limits as Init_Programmazione. It must run before the second Programmazione
    ''' call, because that call reads the Verifica flag it sets.
    ''' </summary>
    Function Init_Verify(ByRef PortSerial As System.IO.Ports.SerialPort, ByRef Tempo As System.Windows.Forms.Timer) As Boolean
        Init_Verify = False
        ' faccio una prova su 5 volte come al solito
        ' solo se 0x06 OK. Posso continuare

        Dim x_s As Char
        Try
            ' Switches Programmazione's give-up message to Testo_ErrVerify.
            Variabili.Verifica = True
            Dim NTentatiCom As Byte = 0
            While 1

                If PortSerial.BytesToRead <> 0 Then
                    Do
                        PortSerial.ReadByte()
                        Application.DoEvents()
                    Loop While PortSerial.BytesToRead <> 0

                End If

                Dim Risposta_s As String = ""

                If PortSerial.IsOpen = True Then


                    Dim Testo_s As String

                    Testo_s = "VERIF" & vbCr & vbLf
                    PortSerial.Write(Testo_s)

                    Variabili.timeout_com = 3
                    Tempo.Interval = 100


                    Tempo.Start()

                    Try

                        Do While PortSerial.BytesToRead = 0 And Variabili.timeout_com <> 0
                            Application.DoEvents()
                        Loop

                        Do


                            If PortSerial.BytesToRead <> 0 Then
                                x_s = Chr(PortSerial.ReadByte())
                                Risposta_s = Risposta_s & x_s


                            End If

                            Application.DoEvents()

                        Loop While x_s <> Chr(6) And Variabili.timeout_com <> 0

                        'Svuoto il buffer
                        If PortSerial.BytesToRead <> 0 Then
                            'GESTIONE BUFFER
                            Do

                                PortSerial.ReadByte()
                                Application.DoEvents()

                            Loop While PortSerial.BytesToRead <> 0 And Variabili.timeout_com <> 0

                        End If

                    Catch ex As Exception
                        MsgBox(Variabili.Testo_ErrChiudi, MsgBoxStyle.Critical)
                        Init_Verify = False
                        Exit Function
                    End Try


                    ' The reply loop stops early only when an ACK is read, so time left on the
                    ' countdown means VERIF was acknowledged.
                    If Variabili.timeout_com <> 0 Then
                        Init_Verify = True
                        Exit Function
                    Else

                        If NTentatiCom > 5 Then
                            '''''IN CASO DI RIPETIZIONE INTERAGISCE IL SISTEMA
                            MsgBox(Variabili.Testo_ErrCom, MsgBoxStyle.Critical)
                            Init_Verify = False
                            Exit Function
                        Else
                            NTentatiCom = NTentatiCom + 1

                        End If


                    End If

                Else

                    If NTentatiCom > 5 Then
                        '''''IN CASO DI RIPETIZIONE INTERAGISCE IL SISTEMA
                        MsgBox(Variabili.Testo_ErrPort, MsgBoxStyle.Critical)
                        Init_Verify = False
                        Exit Function
                    Else
                        NTentatiCom = NTentatiCom + 1
                        'ulteriore sicurezza porta
                        If PortSerial.IsOpen = False Then
                            ' apertura della seriale
                            PortSerial.Open()
                        End If

                    End If

                End If

            End While


        Catch ex As Exception
            MsgBox(Variabili.Testo_ErrPort, MsgBoxStyle.Critical)

        End Try
    End Function
    ''' <summary>
    ''' Counts down the shared Variabili.timeout_com by one on each tick, then stops the timer on
    ''' the tick after the counter reaches zero. Every step overwrites this counter, so only one
    ''' wait can be in progress at a time.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

        If Variabili.timeout_com <> 0 Then
            Variabili.timeout_com = Variabili.timeout_com - 1
        Else
            Timer1.Stop()
        End If

    End Sub

    ''' <summary>
    ''' Counts down timeout_riprova in the same way for Programmazione's retry delays, and stops
    ''' Timer2 once the counter is zero.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick

        If timeout_riprova <> 0 Then
            timeout_riprova = timeout_riprova - 1
        Else
            Timer2.Stop()
        End If


    End Sub

    ''' <summary>
    ''' Restores the baud rate from Variabili.Connessione_Baud, clears the pending operation, closes
    ''' the port, then returns to SelectCom and closes this form. Any error is swallowed, so the
    ''' form may stay open if a step fails.
    ''' </summary>
    Private Sub ReturnButton_Click(sender As Object, e As EventArgs) Handles ReturnButton.Click

        Try

            Variabili.Baud_Rate = Variabili.Connessione_Baud

            Timer1.Stop()

            Variabili.flag_operazione = NO_OPERATION
            ' Pending window messages are processed before the port is closed.
            Application.DoEvents()

            Me.SerialPort1.Close()
            SelectCom.Show()
            SelectCom.Focus()
            Me.Close()


        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' Runs the sequence without verification: erase, 10-tick pause, PROGR, stream the file,
    ''' 55-tick pause, then END. Unlike ProgrVerButton_Click, it closes the port and stops Timer1
    ''' after every run that does not throw.
    ''' </summary>
    Private Sub ProgrButton_Click(sender As Object, e As EventArgs) Handles ProgrButton.Click
        Try
            If Variabili.FileOpen <> Nothing Then

                Scritta.Text = Variabili.Testo_cancella
                If Me.SerialPort1.IsOpen = False Then
                    ' apertura della seriale
                    Me.SerialPort1.Open()
                End If

                If Cancellazione(Me.SerialPort1, Me.Timer1) = True Then
                    ' This pause after erase is 10 ticks, about one second, compared with one tick
                    ' in the verify handler.
                    Variabili.timeout_com = 10

                    Me.Timer1.Start()

                    While Variabili.timeout_com <> 0
                        Application.DoEvents()
                    End While
                    Me.Timer1.Stop()
                    Scritta.Text = Variabili.Testo_Program
                    ''''''' Apro la comunicazione

                    If Me.SerialPort1.IsOpen = False Then
                        ' apertura della seriale
                        Me.SerialPort1.Open()
                    End If

                    If Init_Programmazione(Me.SerialPort1, Me.Timer1) = True Then

                        If Me.SerialPort1.IsOpen = False Then
                            ' apertura della seriale
                            Me.SerialPort1.Open()
                        End If

                        If Programmazione(Me.SerialPort1, Me.Timer1, Variabili.FileOpen) = True Then

                            Variabili.timeout_com = 55
                            Me.Timer1.Start()

                            While Variabili.timeout_com <> 0
                                Application.DoEvents()
                            End While
                            Me.Timer1.Stop()

                            If Fine_Programmazione(Me.SerialPort1, Me.Timer1) = True Then


                                Scritta.Text = Variabili.Testo_Completo

                                Me.Indirizzo.Text = Variabili.Testo_Indirizzo

                            End If

                        Else
                            ' END is still sent after a failed programming pass, but its result is
                            ' ignored.
                            Fine_Programmazione(Me.SerialPort1, Me.Timer1)

                        End If

                    Else

                        If Fine_Programmazione(Me.SerialPort1, Me.Timer1) = True Then
                            Scritta.Text = " "
                            Me.Indirizzo.Text = Variabili.Testo_Indirizzo
                        End If

                    End If


                Else
                    ' A failed erase stops the timer and closes the port here; the same close is
                    ' repeated below.
                    Me.Timer1.Stop()
                    Me.SerialPort1.Close()

                End If

            Else
                MsgBox(Variabili.Testo_NO_File, MsgBoxStyle.Critical)
            End If

            ' Closing the port after each run means the next run reopens it from a known state.
            Me.Timer1.Stop()
            Me.SerialPort1.Close()


        Catch ex As Exception

            ' An exception, such as the port failing to open, only shows a message and does not
            ' disable the form, so the user can try again.
            MsgBox(Variabili.Testo_ErrPort, MsgBoxStyle.Critical)
            ' se la porta non è disponibile non è necessario bloccare l'utente, devo avvisarlo

        End Try

    End Sub

End Class
