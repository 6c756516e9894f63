' Declares the program's global state in one module: serial-port settings, device parameters with
' a matching set of `_Read` fields, data-file logging state, localized message strings, and
' numeric codes for languages, fieldbus types, weight modes, baud rates and serial commands. Any
' form or module of the project can read and write these fields directly, so they act as shared
' state with no ordering enforced here. Two helper functions are included: Check_sum builds a
' one-byte checksum from the characters of a string, and Hex_To_Dec turns a hexadecimal string
' into a number.
Imports System.IO

Module Variabili
    'porta seriale
    Public Porta_Seriale As String
    ''' <summary>
    ''' The Parity, StopBit and Hand_Shake fields below use the System.IO.Ports enumerations, so
    ''' they can be given directly to a SerialPort's properties of the same kind.
    ''' </summary>
    Public Baud_Rate As Integer
    Public NByte As Integer
    Public Parity As System.IO.Ports.Parity
    Public StopBit As System.IO.Ports.StopBits
    Public Hand_Shake As System.IO.Ports.Handshake
    Public timeout_com As Integer
    Public errCount As Byte
    Public errCountTRF As Byte
    Public Connessione_Baud As Integer

    ''' <summary>
    ''' Fields declared without an As clause are Object, so they accept any assigned value and are
    ''' used late-bound.
    ''' </summary>
    Public MilliV
    ''' <summary>
    ''' Peso_Rx(8) has nine elements, indices 0 through 8.
    ''' </summary>
    Public Peso_Rx(8)
    Public Stato_Peso
    Public Delay_load
    Public NumCanali
    Public Output_Rate
    Public FiltroDigit
    Public val_div
    Public DisplayDiv As Double

    Public Indirizzo
    Public BaudCom2
    Public Protoc
    Public FormatoCom2

    Public Input_Dim As Byte
    Public Output_Dim As Byte
    Public Compatib
    Public numCanali_Read
    Public OutputRate_Read
    Public FiltroDigit_Read
    Public val_div_Read
    Public DisplayDiv_Read As Double
    Public Indirizzo_Read
    Public BaudCom2_Read
    Public Protoc_Read
    Public Compatib_Read
    Public FormatCom2_Read

    Public FileSave As String
    Public Write_Dati As Boolean
    Public DataFile As StreamWriter
    Public Numero_Righe As Integer
    Public Indice_file As Integer
    Public FileOpen As String

    ''costanti comandi selezione lingua
    Public Lingua As Integer
    ''' <summary>
    ''' INGLESE and POLACCO are the values compared against the Integer field Lingua.
    ''' </summary>
    Public Const INGLESE = 0
    Public Const POLACCO = 1
    Public Testo_Progress As String
    Public Testo_Ricerca As String
    Public Testo_No_Trovata As String
    Public Testo_Err_Serial As String
    Public Testo_Ripeti As String
    Public Testo_NO_File As String
    Public Testo_cancella As String
    Public Testo_Program As String
    Public Testo_Verifica As String
    Public Testo_Completo As String
    Public Testo_Indirizzo As String
    Public Testo_ErrPort As String
    Public Testo_ErrCom As String
    Public Testo_ErrChiudi As String
    Public Testo_ErrProgr As String
    Public Testo_ErrVerify As String
    Public Testo_ErrACK As String
    Public TestoVersion As String
    Public TestoMsgErr As String
    Public TestoSave As String
    Public TestoDisconetti As String
    Public TestoStop As String
    Public TestoConnetti As String
    Public TestoEnablePanel As String
    Public TestoDisablePanel As String
    Public Testo_ErrFile As String
    Public SaveCh_OK As String
    Public Not_SaveCh As String
    Public SetChannel As String
    Public SetOutput As String
    Public Not_Output As String
    Public SaveOutput As String
    Public SaveFilter As String
    Public SetFilter As String
    Public Not_SaveFilter As String
    Public SaveDiv As String
    Public SetDiv As String
    Public Not_SetDiv As String
    Public ErrorRepeat As String
    Public SalvaZero As String
    Public ZeroSalvato As String
    Public SalvaSpan As String
    Public SpanSalvato As String
    Public SalvaBaud As String
    Public ImpostaBaud As String
    Public ImpostaFormato As String
    Public SaveAddr As String
    Public SetAddr As String
    Public Testo_Load As String
    Public ErrLine_1 As String
    Public ErrLine_2 As String
    Public File_Saved As String
    Public Save_toFile As String
    Public LeggiDati As String
    Public TestoTimeout As String
    Public SetProtoc As String
    Public SetDim As String
    Public MsgZero As String
    Public MsgSpan As String
    Public SheetCalibr As String
    Public SetProtoc_OK As String
    Public Versione_text As String
    Public SetCompatibility As String
    Public SetCompatib_OK As String
    Public SalvaTCP As String
    Public ReadTCP As String
    Public LeggiTCP As String
    Public ImpostaTCP As String
    Public ErrorSalvaTCP As String
    Public ErrorReadTCP As String
    Public ReadDim As String
    Public LeggiDim As String
    Public ErrorReadDim As String
    Public AzzeraCont As String
    Public Azzerato As String
    Public ErrorAzzerato As String
    Public AzzeraMemoria As String
    Public ResetJBOX_ok As String
    Public ErrorReset As String
    Public ErrPassReset As String


    ''costanti comandi fieldbus
    Public Const PROFIBUS = 0
    Public Const DEVICENET = 1
    Public Const MODBUS = 2
    Public Const CANOPEN = 3
    Public Const PROFINET = 4
    Public Const ETHERNET_IP = 5
    Public Const ETHERCAT = 6

    ''costanti comandi selezione tipo peso
    Public Const PESO_LORDO = 0
    Public Const PUNTI = 1
    Public Const MILLIVOLT = 2

    ''costanti comandi selezione baud rate
    Public Const BAUD_9600 = 9600
    Public Const BAUD_38400 = 38400
    Public Const BAUD_115200 = 115200

    ''costanti comandi seriale
    Public Const LEGGI_PESO = 0
    Public Const TARA_ZERO = 1
    Public Const TARA_SPAN = 2
    Public Const SAVE_ZERO = 3
    Public Const SAVE_SPAN = 4
    Public Const SET_VALDIV = 5
    Public Const SET_PARAMETRI = 6
    Public Const TARA_SHEET = 7
    Public Const DISCONNECT_OPERATION = 8
    Public Const EXIT_WITHOUT_SAVE = 9
    Public Const EXIT_AND_SAVE = 10
    Public Const SET_CANALI = 11
    Public Const SET_RATE = 12
    Public Const SET_FILTER = 13
    Public Const SAVE_AND_END = 14
    Public Const ENTER_BOOT = 15
    Public Const SET_PROTOCOLLO = 16
    Public Const SET_BAUD = 18
    Public Const SET_ADDRESS = 19
    Public Const LOAD_CONFIGURATION = 20
    Public Const SAVE_TO_FILE = 21
    Public Const SAVE_ZERO_SPAN = 22
    Public Const SET_IP_MASK = 23
    Public Const READ_IP_MASK = 24
    Public Const AZZERA_CONTATORE = 25
    Public Const READ_DIMENSIONI = 27
    Public Const SET_DIMENSIONI = 28
    Public Const SET_COMPATIB = 29
    Public Const SET_FORMATO = 30
    Public Const TARA_DEFAULT = 31
    Public Const NO_OPERATION = 99

    Public AddrIP1 As Integer
    Public AddrIP2 As Integer
    Public AddrIP3 As Integer
    Public AddrIP4 As Integer

    Public Mask1 As Integer
    Public Mask2 As Integer
    Public Mask3 As Integer
    Public Mask4 As Integer

    ''' <summary>
    ''' As a Byte, flag_operazione can hold every command code above, including 99.
    ''' </summary>
    Public flag_operazione As Byte
    Public flag_leggi_dati As Byte
    Public temp_tmp As String
    Public SelectChannel As Byte
    Public Flag_JBOXN_04 As Boolean
    Public Filter_Type As Byte
    ' Versione codice
    Public Num_Programma As Integer
    Public Num_Release As Integer
    Public Verifica As Boolean

    ''' <summary>
    ''' Sums the ASCII codes of all characters, then returns 255 minus the low byte of that sum. The
    ''' function has no As clause, so the Long result comes back as an Object.
    ''' </summary>
    Public Function Check_sum(ByVal dati As String)
        ' CALCOLA IL CHECK SUM
        Dim a As Long
        Dim i As Byte
        Dim CS As Long
        a = 0
        For i = 1 To Len(dati)
            a = a + Asc(Mid(dati, i, 1))
        Next i
        ' "255 And a" keeps only the low 8 bits of the sum, so CS stays in 0..255. For example,
        ' "AB" gives 65+66=131, and 255-131=124.
        CS = 255 - (255 And a)
        Check_sum = CS
    End Function

    ''' <summary>
    ''' Reads the string two characters at a time from the right end. It stores each pair in order
    ''' into d, then weights d by powers of 16. The result is that the byte order of the input is
    ''' reversed.
    ''' </summary>
    Public Function Hex_To_Dec(esa As String) As Long
        'QUESTA FUNZIONE PERMETTE DI CONVERTIRE UNA STRINGA ESA IN DEC

        Dim NByte As Long
        Dim i As Integer
        Dim primo As String
        Dim secondo As String
        Dim val_prim As Long
        Dim val_sec As Long

        Dim d(32) As Long
        Dim j As Long
        Dim tot As Long

        ''------------------------------------
        NByte = -1
        tot = 0
        For i = 0 To Len(esa) - 1 Step 2
            NByte = NByte + 2
            ' With 1-based Mid, i=0 takes the last two characters: primo is the second-to-last and
            ' secondo is the last, so primo is the high digit of the pair.
            primo = Mid(esa, Len(esa) - (i + 1), 1)
            secondo = Mid(esa, Len(esa) - (i), 1)

            ' Characters '0' to '9' are converted with Val. Among letters, only uppercase A to F
            ' are mapped, to 10 to 15.
            If Asc(primo) >= &H30 And Asc(primo) <= &H39 Then
                val_prim = Val(primo)
            Else
                Select Case Asc(primo)
                    Case &H41
                        val_prim = 10
                    Case &H42
                        val_prim = 11
                    Case &H43
                        val_prim = 12
                    Case &H44
                        val_prim = 13
                    Case &H45
                        val_prim = 14
                    Case &H46
                        val_prim = 15
                End Select
            End If

            If Asc(secondo) >= &H30 And Asc(secondo) <= &H39 Then
                val_sec = Val(secondo)
            Else
                Select Case Asc(secondo)
                    Case &H41
                        val_sec = 10
                    Case &H42
                        val_sec = 11
                    Case &H43
                        val_sec = 12
                    Case &H44
                        val_sec = 13
                    Case &H45
                        val_sec = 14
                    Case &H46
                        val_sec = 15
                End Select
            End If
            ' Pairs taken from the end of the string fill d from index 0. The last byte of the
            ' input therefore gets the highest weight.
            d(i) = val_prim
            d(i + 1) = val_sec
        Next i


        ' Worked example for "1234": d = 3,4,1,2 and NByte = 3, so tot = 3*4096 + 4*256 + 1*16 + 2
        ' = 13330, which is hexadecimal 3412.
        For j = 0 To NByte Step 1
            tot = tot + d(j) * (16 ^ (NByte - (j)))
        Next j
        Hex_To_Dec = tot
    End Function
End Module
