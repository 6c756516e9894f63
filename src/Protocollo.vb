' Scambi con la scheda JBOX.
' Every request is STX & command & data & EOT. Every reply is one leading byte (STX), ACK (6) or
' NAK (21) in its second byte, data and EOT. Numbers travel as hex, two characters a byte, low byte
' first (Hex_To_Dec); signed values take four bytes in two's complement. A reply that carries
' numbers ends them with their Check_sum as one more byte. Weights, loads and capacities travel in
' divisions (DisplayDiv); mV/V values multiplied by 1,000,000.
'
'   command               request data                     reply data
'   V0 version            -                                version text, e.g. PDT415 or P35001-012
'   R0 settings           -                                channels, rate, filter, division index,
'                                                          address, baud index, protocol,
'                                                          compatibility, filter type
'   R1 format             -                                format index
'   R2 IP and mask        -                                IP1-4, mask1-4
'   R3 data areas         -                                input, output
'   R4 stores counter     -                                count (2 bytes)
'   L0 L1 L2 readings     (weight, points, mV/V)           over-load bits (bit n: channel n + 1),
'                                                          then 4 signed bytes a channel
'   C0 channels  C1 rate  C2 filter  C3 division  C4 baud  C5 format  C6 address  C7 protocol
'   C8 compatibility  C9 ASCII/485                         one byte                -
'   CA data areas         input, output                    -
'   CB IP and mask        IP1-4, mask1-4                   -
'   Z0 zero               channel index (0-7, 8 all)       -
'   Z1 span               channel index, load (4 signed)   -
'   S0 save zero, S1 save span   channel (1-8)             -
'   T0 sheet zero         channel, zero mV/V (4 signed)    -
'   T1 sheet span         channel, mV/V FS, capacity (4 each) -
'   O1 default cell, A0 reset stores counter, W0 save to flash, B0 go to boot loader: no data
Module Protocollo

    ' Valori di divisione nell'ordine di ComboBoxVD.
    Private ReadOnly Divisioni() As Double = {0.0001, 0.0002, 0.0005, 0.001, 0.002, 0.005, 0.01, 0.02, 0.05, 0.1, 0.2, 0.5, 1, 2, 5, 10, 20, 50}

    ' Sends one request as TaraDefault does and returns the reply's data, without the leading byte,
    ' ACK, checksum and EOT; Nothing on NAK, or after seven attempts without a valid reply, which
    ' show Testo_ErrCom or Testo_ErrPort when Avvisa is set.
    Private Function Scambia(ByRef PortSerial As SerialPort, ByRef Tempo As System.Windows.Forms.Timer, ByVal Comando As String, Optional ByVal Numeri As Boolean = False, Optional ByVal Avvisa As Boolean = True) As String
        Dim Tentativi As Byte = 0

        Do While (1)
            Dim Risposta As String = ""
            Dim Carattere As Char = Nothing
            If PortSerial.IsOpen Then
                If PortSerial.BytesToRead <> 0 Then PortSerial.DiscardInBuffer()
                PortSerial.Write(Chr(2) & Comando & Chr(4))
                Variabili.timeout_com = 5
                Tempo.Interval = 100
                Tempo.Start()
                Try
                    While (PortSerial.BytesToRead = 0 And Variabili.timeout_com <> 0)
                        Application.DoEvents()
                    End While
                    Do
                        If PortSerial.BytesToRead <> 0 Then
                            Carattere = Chr(PortSerial.ReadByte())
                            Risposta = Risposta + Carattere
                        End If
                        Application.DoEvents()
                    Loop While (Carattere <> Chr(4) And Variabili.timeout_com <> 0)
                Catch ex As Exception

                End Try

                If Carattere = Chr(4) And Mid(Risposta, 2, 1) = Chr(21) Then
                    Return Nothing
                ElseIf Carattere = Chr(4) And Mid(Risposta, 2, 1) = Chr(6) Then
                    Dim Dati As String = Mid(Risposta, 3, Len(Risposta) - 3)
                    If Not Numeri Then Return Dati
                    If Len(Dati) >= 2 Then
                        Dim Corpo As String = Mid(Dati, 1, Len(Dati) - 2)
                        If Check_sum(Corpo) = Hex_To_Dec(Right(Dati, 2)) Then Return Corpo
                    End If
                End If
            End If
            ' A timeout, a garbled reply or a closed port counts as a failed attempt.
            If (Tentativi > 5) Then
                If Avvisa Then MsgBox(If(PortSerial.IsOpen, Testo_ErrCom, Testo_ErrPort), MsgBoxStyle.Critical)
                Variabili.flag_operazione = LEGGI_PESO
                Return Nothing
            End If
            Tentativi += 1
            If PortSerial.IsOpen = False Then PortSerial.Open()
        Loop
    End Function

    ' Hex di un numero, due caratteri per byte, byte basso per primo.
    Private Function Esa(ByVal Valore As Long, ByVal NumByte As Integer) As String
        Esa = ""
        For i = 1 To NumByte
            Esa &= Right("0" & Hex(Valore And 255), 2)
            Valore >>= 8
        Next
    End Function

    ' Byte Posizione (da 0) dei dati; con Segno quattro byte in complemento a due.
    Private Function Numero(ByVal Dati As String, ByVal Posizione As Integer, Optional ByVal Segno As Boolean = False) As Long
        If Not Segno Then Return Hex_To_Dec(Mid(Dati, Posizione * 2 + 1, 2))
        Numero = Hex_To_Dec(Mid(Dati, Posizione * 2 + 1, 8))
        If Numero >= 2147483648L Then Numero -= 4294967296L
    End Function

    Private Function Comando(ByRef PortSerial As SerialPort, ByRef Tempo As System.Windows.Forms.Timer, ByVal Testo As String) As Boolean
        Return Scambia(PortSerial, Tempo, Testo) IsNot Nothing
    End Function

    Public Function Leggi_versione(ByRef PortSerial As SerialPort, ByRef Tempo As System.Windows.Forms.Timer) As String
        Dim Dati As String = Scambia(PortSerial, Tempo, "V0")
        If Dati Is Nothing Then Return ""
        ' A space holds the place of the reply's ACK, so that the code stands in characters 2 to 7.
        Return " " & Dati
    End Function

    Public Function Leggi_dati_imp(ByRef PortSerial As SerialPort, ByRef Tempo As System.Windows.Forms.Timer) As Boolean
        Dim Dati As String = Scambia(PortSerial, Tempo, "R0", True)
        If Dati Is Nothing OrElse Len(Dati) < 18 Then Return False
        numCanali_Read = Numero(Dati, 0)
        OutputRate_Read = Numero(Dati, 1)
        FiltroDigit_Read = Numero(Dati, 2)
        val_div_Read = Numero(Dati, 3)
        Indirizzo_Read = Numero(Dati, 4)
        BaudCom2_Read = Numero(Dati, 5)
        Protoc_Read = Numero(Dati, 6)
        Compatib_Read = Numero(Dati, 7)
        Filter_Type = Numero(Dati, 8)
        If val_div_Read < Divisioni.Length Then DisplayDiv_Read = Divisioni(val_div_Read)
        DisplayDiv = DisplayDiv_Read
        Return True
    End Function

    Public Function Leggi_Format(ByRef PortSerial As SerialPort, ByRef Tempo As System.Windows.Forms.Timer) As Boolean
        Dim Dati As String = Scambia(PortSerial, Tempo, "R1", True)
        If Dati Is Nothing OrElse Len(Dati) < 2 Then Return False
        FormatCom2_Read = Numero(Dati, 0)
        FormatoCom2 = FormatCom2_Read
        Return True
    End Function

    Public Function Read_AddrIP(ByRef PortSerial As SerialPort, ByRef Tempo As System.Windows.Forms.Timer) As Boolean
        Dim Dati As String = Scambia(PortSerial, Tempo, "R2", True)
        If Dati Is Nothing OrElse Len(Dati) < 16 Then Return False
        AddrIP1 = Numero(Dati, 0)
        AddrIP2 = Numero(Dati, 1)
        AddrIP3 = Numero(Dati, 2)
        AddrIP4 = Numero(Dati, 3)
        Mask1 = Numero(Dati, 4)
        Mask2 = Numero(Dati, 5)
        Mask3 = Numero(Dati, 6)
        Mask4 = Numero(Dati, 7)
        Return True
    End Function

    Public Function Read_Dimens(ByRef PortSerial As SerialPort, ByRef Tempo As System.Windows.Forms.Timer) As Boolean
        Dim Dati As String = Scambia(PortSerial, Tempo, "R3", True)
        If Dati Is Nothing OrElse Len(Dati) < 4 Then Return False
        Input_Dim = Numero(Dati, 0)
        Output_Dim = Numero(Dati, 1)
        Return True
    End Function

    Public Function Leggi_Mem(ByRef PortSerial As SerialPort, ByRef Tempo As System.Windows.Forms.Timer) As String
        Dim Dati As String = Scambia(PortSerial, Tempo, "R4", True, False)
        If Dati Is Nothing Then Return ""
        Return Hex_To_Dec(Dati)
    End Function

    ' Fills Peso_Rx with the text of each channel in the mode of flag_leggi_dati.
    Public Function Leggi_valori(ByRef PortSerial As SerialPort, ByRef Tempo As System.Windows.Forms.Timer) As Boolean
        Dim Dati As String = Scambia(PortSerial, Tempo, "L" & flag_leggi_dati, True, False)
        If Dati Is Nothing OrElse Len(Dati) < 2 Then Return False
        Stato_Peso = Numero(Dati, 0)
        For Canale = 0 To Math.Min((Len(Dati) - 2) \ 8, 8) - 1
            Dim Valore As Long = Numero(Dati, 1 + Canale * 4, True)
            If (Stato_Peso And (1 << Canale)) <> 0 Then
                Peso_Rx(Canale) = "   O-L  "
            ElseIf flag_leggi_dati = PESO_LORDO Then
                Peso_Rx(Canale) = Formatta_Peso(Valore * DisplayDiv)
            ElseIf flag_leggi_dati = PUNTI Then
                Peso_Rx(Canale) = Valore.ToString(CultureInfo.InvariantCulture).PadLeft(8)
            Else
                Peso_Rx(Canale) = (Valore / 1000000).ToString("0.0000", CultureInfo.InvariantCulture).PadLeft(8)
            End If
        Next
        Return True
    End Function

    ' The weight with as many decimals as the division has; a whole value shows without any.
    Public Function Formatta_Peso(ByVal Valore As Double) As String
        Dim Decimali As Integer = 0
        If DisplayDiv > 0 Then Decimali = Math.Max(0, -Math.Floor(Math.Log10(DisplayDiv)))
        Valore = Math.Round(Valore, Decimali)
        If Valore = Int(Valore) Then Decimali = 0
        Return Valore.ToString("F" & Decimali, CultureInfo.InvariantCulture).PadLeft(8)
    End Function

    Public Function Imp_canali(ByRef PortSerial As SerialPort, ByRef Tempo As System.Windows.Forms.Timer, ByVal Canali As Object) As Boolean
        Return Comando(PortSerial, Tempo, "C0" & Esa(Canali, 1))
    End Function

    Public Function Imp_rate(ByRef PortSerial As SerialPort, ByRef Tempo As System.Windows.Forms.Timer, ByVal Indice As Object) As Boolean
        Return Comando(PortSerial, Tempo, "C1" & Esa(Indice, 1))
    End Function

    Public Function Imp_filter(ByRef PortSerial As SerialPort, ByRef Tempo As System.Windows.Forms.Timer, ByVal Filtro As Object) As Boolean
        Return Comando(PortSerial, Tempo, "C2" & Esa(Filtro, 1))
    End Function

    Public Function Imp_valdiv(ByRef PortSerial As SerialPort, ByRef Tempo As System.Windows.Forms.Timer, ByVal Indice As Object) As Boolean
        Return Comando(PortSerial, Tempo, "C3" & Esa(Indice, 1))
    End Function

    Public Function Imp_Baud(ByRef PortSerial As SerialPort, ByRef Tempo As System.Windows.Forms.Timer, ByVal Indice As Object) As Boolean
        Return Comando(PortSerial, Tempo, "C4" & Esa(Indice, 1))
    End Function

    Public Function Imp_Formato(ByRef PortSerial As SerialPort, ByRef Tempo As System.Windows.Forms.Timer, ByVal Indice As Object) As Boolean
        Return Comando(PortSerial, Tempo, "C5" & Esa(Indice, 1))
    End Function

    Public Function Imp_Addr(ByRef PortSerial As SerialPort, ByRef Tempo As System.Windows.Forms.Timer, ByVal Indirizzo As Object) As Boolean
        Return Comando(PortSerial, Tempo, "C6" & Esa(Val(Indirizzo), 1))
    End Function

    Public Function Imp_Protoc(ByRef PortSerial As SerialPort, ByRef Tempo As System.Windows.Forms.Timer, ByVal Protocollo As Object) As Boolean
        Return Comando(PortSerial, Tempo, "C7" & Esa(Protocollo, 1))
    End Function

    Public Function Imp_Compatib(ByRef PortSerial As SerialPort, ByRef Tempo As System.Windows.Forms.Timer, ByVal Indice As Object) As Boolean
        Return Comando(PortSerial, Tempo, "C8" & Esa(Indice, 1))
    End Function

    Public Function Imp_Asci_485(ByRef PortSerial As SerialPort, ByRef Tempo As System.Windows.Forms.Timer, ByVal Indice As Object) As Boolean
        Return Comando(PortSerial, Tempo, "C9" & Esa(Indice, 1))
    End Function

    Public Function Imp_Dimensioni(ByRef PortSerial As SerialPort, ByRef Tempo As System.Windows.Forms.Timer, ByVal Ingresso As Object, ByVal Uscita As Object) As Boolean
        Return Comando(PortSerial, Tempo, "CA" & Esa(Ingresso, 1) & Esa(Uscita, 1))
    End Function

    Public Function Imp_AddrIP(ByRef PortSerial As SerialPort, ByRef Tempo As System.Windows.Forms.Timer) As Boolean
        Return Comando(PortSerial, Tempo, "CB" & Esa(AddrIP1, 1) & Esa(AddrIP2, 1) & Esa(AddrIP3, 1) & Esa(AddrIP4, 1) & Esa(Mask1, 1) & Esa(Mask2, 1) & Esa(Mask3, 1) & Esa(Mask4, 1))
    End Function

    Public Function TaraZero(ByRef PortSerial As SerialPort, ByRef Tempo As System.Windows.Forms.Timer, ByVal Indice As Object) As Boolean
        Return Comando(PortSerial, Tempo, "Z0" & Esa(Indice, 1))
    End Function

    Public Function TaraSpan(ByRef PortSerial As SerialPort, ByRef Tempo As System.Windows.Forms.Timer, ByVal Indice As Object, ByVal Carico As String) As Boolean
        Return Comando(PortSerial, Tempo, "Z1" & Esa(Indice, 1) & Esa(Math.Round(Val(Carico) / DisplayDiv), 4))
    End Function

    Public Function SaveZero(ByRef PortSerial As SerialPort, ByRef Tempo As System.Windows.Forms.Timer, ByVal Canale As Object) As Boolean
        Return Comando(PortSerial, Tempo, "S0" & Esa(Canale, 1))
    End Function

    Public Function SaveSpan(ByRef PortSerial As SerialPort, ByRef Tempo As System.Windows.Forms.Timer, ByVal Canale As Object) As Boolean
        Return Comando(PortSerial, Tempo, "S1" & Esa(Canale, 1))
    End Function

    Public Function Taratura_Sheet_Zero(ByRef PortSerial As SerialPort, ByRef Tempo As System.Windows.Forms.Timer, ByVal Canale As Object, ByVal Zero As Double) As Boolean
        Return Comando(PortSerial, Tempo, "T0" & Esa(Canale, 1) & Esa(Math.Round(Zero * 1000000), 4))
    End Function

    Public Function Taratura_Sheet_Span(ByRef PortSerial As SerialPort, ByRef Tempo As System.Windows.Forms.Timer, ByVal Canale As Object, ByVal MilliV As Object, ByVal Capacita As Double) As Boolean
        Return Comando(PortSerial, Tempo, "T1" & Esa(Canale, 1) & Esa(Math.Round(MilliV), 4) & Esa(Math.Round(Capacita / DisplayDiv), 4))
    End Function

    Public Function Azzera(ByRef PortSerial As SerialPort, ByRef Tempo As System.Windows.Forms.Timer) As Boolean
        Return Comando(PortSerial, Tempo, "A0")
    End Function

    Public Function Save_Dati(ByRef PortSerial As SerialPort, ByRef Tempo As System.Windows.Forms.Timer) As Boolean
        Return Comando(PortSerial, Tempo, "W0")
    End Function

    Public Function Go_Boot(ByRef PortSerial As SerialPort, ByRef Tempo As System.Windows.Forms.Timer) As Boolean
        Return Comando(PortSerial, Tempo, "B0")
    End Function

End Module
