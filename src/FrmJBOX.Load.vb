' On form load, this code subscribes to USB device events through WMI and applies Polish or
' English texts to the form and to the shared Variabili strings. It then opens SerialPort1 with
' the settings held in Variabili and reads the device's version text to set
' Variabili.Num_Programma and Num_Release. After that it fills the combo boxes, reads the device
' settings and starts Timer1 for continuous weight reading. Gestione_Lingua_JBOX runs before the
' version label is built because it sets TestoVersion. Timer1 is stopped during setup and started
' again at the end, even when setup fails, and FormClosing releases the port.
Imports System.Management

Partial Public Class FrmJBOX
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a WMI event watcher on the local CIMV2 namespace and stores it in w so the catch
    ''' block can stop it. Any failure is reported in a message box and never propagates to the
    ''' form's Load handler.
    ''' </summary>
    Private Sub AddUSBHandler()
        Dim scope As New ManagementScope("root\CIMV2")
        scope.Options.EnablePrivileges = True
        Try
            Dim query As New WqlEventQuery()

            ' __InstanceOperationEvent is the parent of the creation, deletion and modification
            ' events, so all three kinds reach USBEvent.
            query.EventClassName = "__InstanceOperationEvent"
            ' The WITHIN clause makes WMI poll for changes every second, because
            ' Win32_USBControllerDevice instances are not reported by an event provider.
            query.WithinInterval = New TimeSpan(0, 0, 1)
            ' WQL class names are not case-sensitive, so this matches the
            ' Win32_USBControllerDevice class.
            query.Condition = "TargetInstance ISA 'Win32_USBControllerdevice'"


            w = New ManagementEventWatcher(scope, query)
            ' ManagementEventWatcher raises EventArrived on a worker thread, not the UI thread, so
            ' USBEvent must not touch form controls directly.
            AddHandler w.EventArrived, AddressOf USBEvent
            w.Start()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            ' The watcher is only created after the query is built, so an exception before that
            ' point can leave w as it was before this call.
            If w IsNot Nothing Then
                w.Stop()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Handles events from the watcher set up in AddUSBHandler. Creation and deletion events fall
    ''' into empty branches, so the message box only appears for the remaining kind,
    ''' __InstanceModificationEvent, and then shows its class name.
    ''' </summary>
    Public Sub USBEvent(sender As Object, e As System.Management.EventArrivedEventArgs)
        'Check if the Created or Deleted Instance is a USB Device 
        If e.NewEvent.ClassPath.ClassName = "__InstanceCreationEvent" Then
        ElseIf e.NewEvent.ClassPath.ClassName = "__InstanceDeletionEvent" Then
        Else
            'The following can be used to return the type of device inserted
            MsgBox(e.NewEvent.ClassPath.ClassName)
        End If
    End Sub
    ''' <summary>
    ''' Closes the serial port when the form closes. Any exception from Close is swallowed, so a
    ''' port error cannot block the form from closing.
    ''' </summary>
    Private Sub FrmJBOX_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            SerialPort1.Close()
        Catch ex As Exception : End Try
    End Sub

    ''' <summary>
    ''' Connects to the device and prepares the UI. The program number chosen from the version text
    ''' decides which format read and which compatibility controls apply, and Timer1 drives the
    ''' reading that follows.
    ''' </summary>
    Private Sub FrmJBOX_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' PDT00 receives the six-character device code cut from the version text. The other locals
        ' are the literal codes it is compared with.
        Dim PDT00 As String
        Dim PDT415 As String = "PDT415"
        Dim PDT409 As String = "PDT409"
        Dim PDT411 As String = "PDT411"

        'MODIF PDT418 per nuova JBOX WiFi
        Dim PDT417 As String = "PDT417"
        Dim PDT418 As String = "PDT418"
        Dim PDT419 As String = "PDT419"

        ' The USB watcher and the language texts are set up before any serial traffic, so their
        ' messages and labels exist even if the port fails to open.
        AddUSBHandler()
        Gestione_Lingua_JBOX()


        Dim P35001 As String = "P35001"
        Dim P35004 As String = "P35004"

        Try
            ' Spins with DoEvents so timer ticks and other events keep being processed. Nothing in
            ' this loop changes timeout_com, so it ends only when an event handled during DoEvents
            ' brings it to 0.
            Variabili.timeout_com = 3
            Timer2.Start()
            While Variabili.timeout_com <> 0
                Application.DoEvents()
            End While
            Timer2.Stop()

            ' The port settings come from Variabili, so the port must be closed here; setting
            ' PortName on an open SerialPort throws.
            SerialPort1.PortName = Variabili.Porta_Seriale
            SerialPort1.BaudRate = Variabili.Baud_Rate
            SerialPort1.DataBits = Variabili.NByte
            SerialPort1.Parity = Variabili.Parity
            SerialPort1.StopBits = Variabili.StopBit
            SerialPort1.Handshake = Variabili.Hand_Shake
            ' Code page 1252 maps every byte to exactly one character, so lengths and positions in
            ' the version text match the bytes received.
            SerialPort1.Encoding = System.Text.Encoding.GetEncoding(1252)

            Timer1.Stop()                                    ' stop lettura continua se era attivata

            ' Open throws if the named port does not exist or is busy. The catch then shows the
            ' message and skips everything below.
            If Not SerialPort1.IsOpen Then SerialPort1.Open()

            ' Reset first, so a version text that matches none of the codes leaves the program
            ' number at 0.
            Variabili.Num_Programma = 0

            Variabili.Versione_text = Leggi_versione(SerialPort1, Timer2)
            ' Mid is 1-based, so this takes characters 2 to 7. For example, a reply "xPDT418abc"
            ' gives "PDT418", which selects program 18.
            PDT00 = Mid(Variabili.Versione_text, 2, 6)


            ' These Ifs are independent, but the codes are distinct, so at most one of them
            ' matches. PDT409, PDT417 and PDT418 share program 18.
            If String.Compare(PDT00, PDT415) = 0 Then    ' confronto condizionato
                ' String.Compare without options is culture-sensitive and case-sensitive, so
                ' "pdt415" would not match.
                Variabili.Num_Programma = 15
            End If

            If String.Compare(PDT00, PDT409) = 0 Then    ' confronto condizionato
                Variabili.Num_Programma = 18
            End If

            'MODIF PDT418 e PDT419 per nuova JBOX WiFi
            If String.Compare(PDT00, PDT417) = 0 Then    ' confronto condizionato
                Variabili.Num_Programma = 18
            End If
            If String.Compare(PDT00, PDT418) = 0 Then    ' confronto condizionato
                Variabili.Num_Programma = 18
            End If
            ' PDT419 is the only WiFi code with its own program number, 19.
            If String.Compare(PDT00, PDT419) = 0 Then    ' confronto condizionato
                Variabili.Num_Programma = 19
            End If

            If String.Compare(PDT00, PDT411) = 0 Then    ' confronto condizionato
                Variabili.Num_Programma = 11
            End If

            ' The release stays 0 unless a P350 code sets it below.
            Variabili.Num_Release = 0


            ' Only the first four characters are compared, so any code starting "P350" gets
            ' program 35001, including "P35004" and codes such as "P35009". The six-character
            ' checks below then split these cases.
            If String.Compare(PDT00, 0, P35001, 0, 4) = 0 Then
                Variabili.Num_Programma = 35001
                ' The full six-character match takes the release from the last three characters of
                ' the whole version text, e.g. a text ending in "012" gives 12. A non-numeric
                ' ending makes the conversion throw and jumps to the Catch, skipping all the list filling
                ' below.
                If String.Compare(PDT00, 0, P35001, 0, 6) = 0 Then
                    ' With implicit conversion the three-character string becomes a number, e.g.
                    ' "007" gives 7.
                    Variabili.Num_Release = Variabili.Versione_text.Substring(Variabili.Versione_text.Length - 3)
                    Compatibilita.Visible = True
                    ComboBoxCmp.Visible = True
                    SetPDT404.Visible = True
                ElseIf String.Compare(PDT00, 0, P35004, 0, 6) = 0 Then
                    ' P35004 always gets release 4, whatever the version text ends with.
                    Variabili.Num_Release = 4
                    Compatibilita.Visible = True
                    ComboBoxCmp.Visible = True
                    SetPDT404.Visible = True
                Else
                    ' Other P350 codes hide the compatibility controls. For devices outside P350
                    ' the visibility is not changed here.
                    Compatibilita.Visible = False
                    ComboBoxCmp.Visible = False
                    SetPDT404.Visible = False
                End If
            End If

            ' Combines the language prefix set in Gestione_Lingua_JBOX with the version just read.
            Version.Text = Variabili.TestoVersion + Variabili.Versione_text

            ComboBoxRate.Items.Add("    50 Hz")
            ComboBoxRate.Items.Add("   100 Hz")
            ' At 9600 baud only the 50 and 100 Hz rates are offered, so the list has 2 items
            ' instead of 5 and the higher indexes do not exist.
            If Variabili.Baud_Rate <> BAUD_9600 Then
                ComboBoxRate.Items.Add("   200 Hz")
                ComboBoxRate.Items.Add("   400 Hz")
                ComboBoxRate.Items.Add("   800 Hz")
            End If

            ' Eighteen division values in a 1-2-5 sequence from 0.0001 to 50. The leading spaces
            ' right-align them in the list.
            ComboBoxVD.Items.Add("   0.0001")
            ComboBoxVD.Items.Add("   0.0002")
            ComboBoxVD.Items.Add("   0.0005")
            ComboBoxVD.Items.Add("    0.001")
            ComboBoxVD.Items.Add("    0.002")
            ComboBoxVD.Items.Add("    0.005")
            ComboBoxVD.Items.Add("     0.01")
            ComboBoxVD.Items.Add("     0.02")
            ComboBoxVD.Items.Add("     0.05")
            ComboBoxVD.Items.Add("     0.1")
            ComboBoxVD.Items.Add("     0.2")
            ComboBoxVD.Items.Add("     0.5")
            ComboBoxVD.Items.Add("       1")
            ComboBoxVD.Items.Add("       2")
            ComboBoxVD.Items.Add("       5")
            ComboBoxVD.Items.Add("      10")
            ComboBoxVD.Items.Add("      20")
            ComboBoxVD.Items.Add("      50")

            ' Index 0 to 7 stand for channels 1 to 8, and index 8 is "All".
            ComboBoxCh.Items.Add("                        1") ' riempi combobox canali
            ComboBoxCh.Items.Add("                        2")
            ComboBoxCh.Items.Add("                        3")
            ComboBoxCh.Items.Add("                        4")
            ComboBoxCh.Items.Add("                        5")
            ComboBoxCh.Items.Add("                        6")
            ComboBoxCh.Items.Add("                        7")
            ComboBoxCh.Items.Add("                        8")
            ComboBoxCh.Items.Add("                      All")

            ' Indexes 0, 1 and 2 are Continua, PDT404 and PDT409, in that order.
            ComboBoxCmp.Items.Add("Continua")
            ComboBoxCmp.Items.Add("PDT404")
            ComboBoxCmp.Items.Add("PDT409")

            ' Each entry is data bits/parity/stop bits: N none, E even, O odd.
            ComboFormat.Items.Add("8/N/1")
            ComboFormat.Items.Add("8/N/2")
            ComboFormat.Items.Add("8/E/1")
            ComboFormat.Items.Add("8/O/1")

            ' SerialPort.Open throws on a port that is already open, so it is only called when the
            ' port is closed at this point.
            If Not SerialPort1.IsOpen Then SerialPort1.Open()

            ' On success, program 35001 also reads its format, and Init_Valori runs here and again
            ' below. On failure the read is tried once more, its result is ignored, and
            ' Init_Valori runs only below.
            If Leggi_dati_imp(SerialPort1, Timer2) = True Then
                If Variabili.Num_Programma = 35001 Then
                    Leggi_Format(SerialPort1, Timer2)
                End If
                Init_Valori()
            Else
                Leggi_dati_imp(SerialPort1, Timer2)
            End If

            Init_Valori()
            Init_combo_BaudRate()

            ' Index 0 is WEIGHT or WAGA, the first of the three items Gestione_Lingua_JBOX added.
            ComboBoxVisual.SelectedIndex = 0


            ' These flags tell the Timer1 reading cycle to read gross weight.
            Variabili.flag_leggi_dati = PESO_LORDO
            Variabili.flag_operazione = LEGGI_PESO

            Timer1.Start()


        Catch ex As Exception
            ' Any failure in the sequence above, such as a missing port or a non-numeric release,
            ' ends up here, and Timer1 is still started.
            MsgBox(ex.Message, MsgBoxStyle.Critical)
            Timer1.Start()
        End Try
    End Sub

    ''' <summary>
    ''' POLACCO selects Polish and any other value selects English. Both branches must set the same
    ''' Variabili texts, since other code reads them whatever the language is.
    ''' </summary>
    Sub Gestione_Lingua_JBOX()                  'Gestione del Menu di lingua Polacco/Inglese
        ' The comparison uses the shared Variabili.Lingua, so calling this again after a language
        ' change rewrites every text below.
        If Variabili.Lingua = POLACCO Then ' Polish

            Label18.Text = "Wyświetlam:"
            Variabili.TestoVersion = "Wersja oprogram.:"
            Variabili.TestoMsgErr = "BŁĄD "
            Variabili.TestoSave = "Zapisz dane"
            Variabili.TestoDisconetti = "Rozłącz   "
            Variabili.TestoStop = "Stop zapisu"
            Variabili.TestoConnetti = "Połącz "
            Variabili.TestoEnablePanel = "Pokaż Panel Ustawień "
            Variabili.TestoDisablePanel = "Schowaj Panel Ustawień"

            ' Variabili texts are shared with other code, while the control texts below only
            ' change this form.
            Variabili.Testo_ErrFile = "Błąd zarządzania plikiem"
            'Msg per comandi set e combo
            Variabili.SaveCh_OK = "Poprawny zapis liczby kanałów     "
            Variabili.Not_SaveCh = "Błąd: liczba kanałów nie może być zapisana"
            Variabili.SetChannel = "Ustaw liczbę kanałów  "

            'Msg per comandi set e combo Velocita uscita
            Variabili.SaveOutput = "Poprawny zapis szybk. wyjśc."
            Variabili.Not_Output = "Błąd: Nie można zapisać szybk. wyj."
            Variabili.SetOutput = "Ustaw szybk. wyj"

            'Msg per comandi set e combo Filtro digitale
            Variabili.SaveFilter = "Zapis filtru"
            Variabili.SetFilter = "Zapis filtru"
            Variabili.Not_SaveFilter = "Błąd: Nie można zapisać filtru cyfrow."

            'Msg per comandi set e combo Divisioni schermo
            Variabili.SaveDiv = "Zapis rozdziel. ekranu"
            Variabili.SetDiv = "Ustaw rozdziel. ekranu"
            Variabili.Not_SetDiv = "Błąd: Nie można zapisać rodziel. ekranu "
            Variabili.ErrorRepeat = "Błąd w ustawieniu rozdzielczości ekranu, powtórz "

            'Msg per Calibrazione
            Variabili.SalvaZero = "Zapisz Zero"
            Variabili.ZeroSalvato = "Zapis zera"
            Variabili.MsgZero = "Kalibracja zera "
            Variabili.MsgSpan = "Kalibracja zakres "

            ' The same text is also used as the caption of the second calibration tab.
            Variabili.SheetCalibr = "Tabelka kalibracji    "

            'VariabiliSpan
            Variabili.SalvaSpan = "Zapisz zakres"
            Variabili.SpanSalvato = "Zapis zakresu"

            'Set Baud Rate
            Variabili.SalvaBaud = "Poprawny zapis prędkości"
            Variabili.ImpostaBaud = "Ustaw prędkość"

            'Set Format
            Variabili.ImpostaFormato = "Ustaw Format"


            'Set Format
            Variabili.SetProtoc = "ustawić protokół"         'Frazę przedewszystkim jako pytanie"
            Variabili.SetProtoc_OK = "Protokół zapisany poprawnie"

            Variabili.SetCompatib_OK = "zapisany poprawnie"
            ' This text is in English in both branches.
            Variabili.SetCompatibility = "Set Compatibility"

            'Cambia testo frasi ripetute per PDT404
            Variabili.SetDim = "ustawić Rozmiar"         ' da fare per polacco
            Variabili.SaveAddr = "Poprawny zapis adresu  "
            Variabili.SetAddr = "Ustaw Adres"

            'Frasi per ConfigFile
            Variabili.Testo_Load = "Wczytaj konfigurację"
            Variabili.ErrLine_1 = "Linia "
            Variabili.ErrLine_2 = " jest nieważna i będzie pominięta."
            Variabili.Testo_ErrPort = "Port niedostępny!  "
            Variabili.Testo_ErrCom = "Błąd komunikacji!  "
            Variabili.File_Saved = "Poprawny zapis pliku"
            Variabili.Save_toFile = "Zapisz do pliku"

            ' The Polish button and label texts follow here in the same order as in the English
            ' branch below.
            EscButton.Text = "Wyjdż bez zapisu "
            SaveEscButton.Text = "Zapisz i wyjdź"
            LoadButton.Text = "Wczytaj ustawienia"

            'Testo pulsante Ponticello
            SetBaud.Text = "Ustaw Szybk."
            Label17.Text = "Szybk. Com2:"
            SetAddress.Text = "Ustaw adr"
            Label16.Text = "Adres:  "
            DelayButton.Text = "Ustaw opóź."
            Ritardo.Text = "Opóź.:"
            ValDivButton.Text = "Ustaw dz."
            ValDiv.Text = "Działka :"
            FilterButton.Text = "Ustaw filtr"
            Filtro.Text = "Filtr cyfrowy :"
            RateButton.Text = "Ustaw szybkość"
            Output.Text = "Szybkość wyjścia:"
            SetChButton.Text = "Ustaw kan."
            Canale.Text = "Kanały:  "
            WeightTot.Text = "SUMA "

            Weight1.Text = "Waga 1"
            Weight2.Text = "Waga 2"
            Weight3.Text = "Waga 3"
            Weight4.Text = "Waga 4"
            Weight5.Text = "Waga 5"
            Weight6.Text = "Waga 6"
            Weight7.Text = "Waga 7"
            Weight8.Text = "Waga 8"

            ' A tab is renamed by selecting it and then changing SelectedTab. The index is set
            ' back to 0 so the form opens on the first tab; each change of SelectedIndex raises
            ' SelectedIndexChanged.
            TabTaratura.SelectedIndex = 0   '  tabtap 1 tarature
            TabTaratura.SelectedTab.Text = "Kalibracja Wagi Własnej"

            TabTaratura.SelectedIndex = 1   '  tabtap 1 tarature
            TabTaratura.SelectedTab.Text = "Tabelka kalibracji    "

            TabTaratura.SelectedIndex = 2   '  tabtap 2 SaveConfig
            TabTaratura.SelectedTab.Text = "Zapisz konfigurację"
            TabTaratura.SelectedIndex = 0   '  tabtap 1 tarature

            NumOfChan.Text = "Liczba kanałów:    "
            LabelChan.Text = "Kanał:  "

            ' Calibration texts for the dead-weight tab: zero first, then span with a known load.
            LabelZero.Text = "Przy nieobciążonym czujniku naciśnij Kalibracja zera"
            Zero_button.Text = "Kalibracja zera "
            Label1.Text = "Załaduj wzorzec i wprowadź jego wartość,               potem naciśnij Kalibracja zakresu"

            FSbutton.Text = "Kalibracja zakresu"
            Label7.Text = "Obciążenie"
            Label2.Text = "mV/V zakr."
            CalButton.Text = "Ustaw Kalibr."

            Label10.Text = "Koniec konfiguracji, naciśnij ‘End’ aby zapisać obecną konfigurację w pamięci i zamknąć procedurę konfiguracji."
            ' This warns that the data sheet calibration table is only kept in the settings file.
            Label14.Text = "Naciśnij ‘Zapis do pliku’ aby zapisać obecne ustawienia. UWAGA: zawartość tabelki kalibracji nie jest zapisywana w pamięci: MUSISZ ją zapisać w pliku konfiguracyjnym przed lub zaraz po programowaniu by móc ją wczytać ponownie."

            SalvaButton.Text = "Zapis do pliku"

            EsciToolStripMenuItem.Text = "WYJŚCIE"
            ManualeToolStripMenuItem.Text = "INSTRUKCJA"
            LinguaToolStripMenuItem.Text = "JĘZYK"

            ' IP and mask texts are used by the TCP read and save commands.
            Variabili.SalvaTCP = "IP i Maska poprawnie zapisane"
            Variabili.ReadTCP = "IP i Maska załadowany prawidłowo"
            Variabili.LeggiTCP = "IP i Maska załadowany"

            Variabili.ImpostaTCP = "IP i Maska zapisane"
            Variabili.ErrorSalvaTCP = "Błąd, aby ustawić adres IP i maska"

            Variabili.ErrorReadTCP = "IP Błąd odczytu i Mask"

            Butt_ReadIP.Text = "czytać"

            Variabili.ReadDim = "Rozmiar załadowany prawidłowo"
            Variabili.LeggiDim = "Rozmiar załadowany"

            Variabili.ErrorReadDim = "Rozmiar Błąd odczytu"

            ' These three counter-reset texts are the same Italian strings in both branches.
            Variabili.AzzeraCont = "ATTENZIONE! QUESTO COMANDO AZZERA IL NUMERO DI MEMORIZZAZIONI FIN QUI ESEGUITO. CONTINUARE?"
            Variabili.Azzerato = "AZZERAMENTO CONTATORE MEMORIZZAZIONI AVVENUTO"
            Variabili.ErrorAzzerato = "ERRORE AZZERAMENTO CONTATORE MEMORIZZAZIONI"

        Else

            ' English is used for every Lingua value other than POLACCO.
            Label18.Text = "Displaying:"
            Variabili.TestoVersion = "Software Version:"
            Variabili.TestoMsgErr = "ERROR"
            Variabili.TestoSave = "Save Data"
            Variabili.TestoDisconetti = "Disconnect"
            Variabili.TestoStop = "Stop Saving"
            Variabili.TestoConnetti = "Connect"
            Variabili.TestoEnablePanel = "Enable Setting Pannel"
            Variabili.TestoDisablePanel = "Disable Setting Pannel"

            Variabili.Testo_ErrFile = "Error file management"

            'Msg per comandi set e combo
            Variabili.SaveCh_OK = "Number of channels saved correctly"
            Variabili.Not_SaveCh = "Error: number of channels can not be saved"
            Variabili.SetChannel = "Set number of channels"
            'Msg per comandi set e combo Velocita uscita
            Variabili.SaveOutput = "Output Rate saved correctly"
            Variabili.Not_Output = "Error: Output Rate can not be saved"
            Variabili.SetOutput = "Set Output Rate"


            'Msg per comandi set e combo Filtro digitale
            Variabili.SaveFilter = "Filter saved"
            Variabili.SetFilter = "Set Filter"      ' Filtro INgleses
            Variabili.Not_SaveFilter = "Error: Digital Filter can not be saved"


            'Msg per comandi set e combo Divisioni schermo
            Variabili.SaveDiv = "Display Division saved"
            Variabili.SetDiv = "Set Display Division"
            Variabili.Not_SetDiv = "Error: Display Division can not be saved"
            Variabili.ErrorRepeat = "Error setting the Display Division, repeat please"

            'Msg per Calibrazione
            Variabili.SalvaZero = "Save Zero"          ' Save Zero Ingleses
            Variabili.ZeroSalvato = "Zero Saved"       'Zero Saved Ingleses
            Variabili.MsgZero = "Zero Calibration"     ' Zero Calibr Ingleses
            Variabili.MsgSpan = "FS Calibration"

            Variabili.SheetCalibr = "Data Sheet Calibration"      'ok Ingleses

            'VariabiliSpan
            Variabili.SalvaSpan = "Save Span"
            Variabili.SpanSalvato = "Span Saved"       ' OK Ingleses

            'Set Baud Rate
            Variabili.SalvaBaud = "Baud Rate saved correctly"
            Variabili.ImpostaBaud = "Set Baud Rate"

            'Set Format
            Variabili.ImpostaFormato = "Set Format"

            'Set Format
            Variabili.SetProtoc = "Set Protocoll"  ' OK
            Variabili.SetProtoc_OK = "Protocol saved correctly"
            Variabili.SetCompatibility = "Set Compatibility"
            'Cambia testo frasi ripetute per PDT404
            Variabili.SetCompatib_OK = "Compatibility saved correctly"

            Variabili.SetDim = "Set Dimensions"
            Variabili.SaveAddr = "Address saved correctly"
            Variabili.SetAddr = "Set Address"

            'Frasi per ConfigFile
            Variabili.Testo_Load = "Load Configuration"
            Variabili.ErrLine_1 = "Line "
            Variabili.ErrLine_2 = " is not valid and will be skipped."
            Variabili.Testo_ErrPort = "Port not available!"
            Variabili.Testo_ErrCom = "Comunication Error!"
            Variabili.File_Saved = "File saved correctly"
            Variabili.Save_toFile = "Save to File"          'ok

            EscButton.Text = "Exit without Save"
            SaveEscButton.Text = "Save and Exit"

            LoadButton.Text = "Load Saved Setting"

            'Testo pulsante Ponticello
            SetBaud.Text = "Set Baud"
            Label17.Text = "Baud Com2:"
            SetAddress.Text = "Set Addr"
            Label16.Text = "Address:"
            DelayButton.Text = "Set Delay"
            Ritardo.Text = "Delay:"
            ValDivButton.Text = "Set Div"
            ValDiv.Text = "Division:"
            FilterButton.Text = "Set Filter"
            Filtro.Text = "Digital Filter:"
            RateButton.Text = "Set Rate"

            Output.Text = "Output Rate:"           'Finisce qui OK

            SetChButton.Text = "Set Chan."
            Canale.Text = "Channels:"
            WeightTot.Text = "TOTAL"

            Weight1.Text = "Weight 1"         ' OK Ingleses
            Weight2.Text = "Weight 2"
            Weight3.Text = "Weight 3"
            Weight4.Text = "Weight 4"
            Weight5.Text = "Weight 5"
            Weight6.Text = "Weight 6"
            Weight7.Text = "Weight 7"
            Weight8.Text = "Weight 8"


            ' Same tab-renaming sequence as in the Polish branch, ending back on tab 0.
            TabTaratura.SelectedIndex = 0   '  tabtap 0 calibr 2  OK in Inglese
            TabTaratura.SelectedTab.Text = "Dead Weight Calib."

            TabTaratura.SelectedIndex = 1   '  tabtap 1 calibr 2  OK in Inglese
            TabTaratura.SelectedTab.Text = "Data Sheet Calib."


            TabTaratura.SelectedIndex = 2   '  tabtap 2 SaveConfig
            TabTaratura.SelectedTab.Text = "Save Config."
            TabTaratura.SelectedIndex = 0   '  tabtap 1 tarature


            NumOfChan.Text = "Number of Channels:"
            LabelChan.Text = "Channel:"

            LabelZero.Text = "With the load cell unloaded press Zero Calibration"       ' Add blank line
            Zero_button.Text = "Zero Calibration"
            Label1.Text = "Load a known weight and enter the value here,                      then press FS Calibration"
            FSbutton.Text = "FS Calibration"
            Label7.Text = "Capacity"       ' OK Ingleses
            Label2.Text = "mV/V FS"

            CalButton.Text = "Set Calibr."

            ' Label10 and Label14 explain the End and Save to File actions on the Save Config tab.
            Label10.Text = "End of configuration: press 'End' button to save current configuration in the board memory and close configuration procedure."
            Label14.Text = "Press 'Save to File' button to save current settings configured. REMEMBER: the data sheet calibration information are not stored in the board memory: you MUST save them in the settings file before or immediately after programming, in oreder toload them from it."   ' Tabela kalibr. non memorizzata nella scheda MODIF set to file ok Inglese 3/10/2009

            SalvaButton.Text = "Save to File"

            EsciToolStripMenuItem.Text = "EXIT"
            ManualeToolStripMenuItem.Text = "MANUAL"
            LinguaToolStripMenuItem.Text = "LANGUAGE"


            ' IP and mask messages, set in the same keys as the Polish branch so TCP code finds a
            ' text in either language.
            Variabili.SalvaTCP = "IP and Mask saved correctly"
            Variabili.ReadTCP = "IP and Mask loaded correctly"
            Variabili.LeggiTCP = "IP and Mask loaded"

            Variabili.ImpostaTCP = "Set IP and Mask"
            Variabili.ErrorSalvaTCP = "Error to set IP and Mask"

            Variabili.ErrorReadTCP = "Error reading IP and Mask"

            Variabili.ReadDim = "Dimensions loaded correctly"
            Variabili.LeggiDim = "Dimensions loaded"

            Variabili.ErrorReadDim = "Error reading Dimensions"

            ' The Italian counter-reset texts are identical to those in the Polish branch.
            Variabili.AzzeraCont = "ATTENZIONE! QUESTO COMANDO AZZERA IL NUMERO DI MEMORIZZAZIONI FIN QUI ESEGUITO. CONTINUARE?"
            Variabili.Azzerato = "AZZERAMENTO CONTATORE MEMORIZZAZIONI AVVENUTO"
            Variabili.ErrorAzzerato = "ERRORE AZZERAMENTO CONTATORE MEMORIZZAZIONI"

            Butt_ReadIP.Text = "Read"

        End If

        ' These buttons take their text from the Variabili just set, so they follow the chosen
        ' language without a separate branch.
        SaveButton.Text = Variabili.TestoSave
        DisconnectButton.Text = Variabili.TestoDisconetti
        EnableButton.Text = Variabili.TestoEnablePanel

        ' Clearing first keeps repeated calls from adding duplicates. Both languages add WEIGHT,
        ' POINTS and MILLIVOLT/V in the same order, so each index means the same view.
        ComboBoxVisual.Items.Clear()
        If Variabili.Lingua = POLACCO Then ' Polish
            ComboBoxVisual.Items.Add("     WAGA")
            ComboBoxVisual.Items.Add("   PUNKTY")
            ComboBoxVisual.Items.Add("MILIWOLT/V")
        Else
            ComboBoxVisual.Items.Add("   WEIGHT")
            ComboBoxVisual.Items.Add("   POINTS")
            ComboBoxVisual.Items.Add("MILLIVOLT/V")

        End If

        ' This line refreshes the version label after a language change. During form load it runs
        ' before the version has been read, so Load sets the label again later.
        Version.Text = Variabili.TestoVersion + Variabili.Versione_text

    End Sub

End Class
