' Stand-in for the JBOX load-cell board: a simulated board on one end of a pseudo-terminal pair.
' It answers the frames of src/Protocollo.vb from its state: settings, calibration and the input
' signal of each channel in mV/V, read anew from signals.txt in its folder at every reading. Its
' flash is flash.txt in the same folder, loaded at start. After B0 it is in boot mode and answers
' the boot loader's text lines (ERASE, PROGR, VERIF, END and S-records) until END.
' Usage: mono Board.exe <pseudo-terminal> <version, e.g. PDT415 or P35001-012> <folder>

Module Board
    Private ReadOnly Divisioni() As Double = {0.0001, 0.0002, 0.0005, 0.001, 0.002, 0.005, 0.01, 0.02, 0.05, 0.1, 0.2, 0.5, 1, 2, 5, 10, 20, 50}
    ' The converter's range: a signal past it is over load, and full range gives 2^23 points.
    Private Const Portata As Double = 4
    Private ReadOnly Latino As Encoding = Encoding.GetEncoding(28591)

    Private Versione As String
    Private FileFlash, FileSegnali As String
    Private Flash, Lavoro As Stato
    Private Boot As Boolean
    Private Verifica As Boolean
    Private Memoria As New Dictionary(Of Long, Integer)

    Sub Main(args As String())
        Versione = args(1)
        FileFlash = Path.Combine(args(2), "flash.txt")
        FileSegnali = Path.Combine(args(2), "signals.txt")
        Flash = Stato.Leggi(FileFlash)
        Lavoro = Flash.Copia()
        Using porta As New FileStream(args(0), FileMode.Open, FileAccess.Read, FileShare.ReadWrite, 1),
              uscita As New FileStream(args(0), FileMode.Open, FileAccess.Write, FileShare.ReadWrite, 1)
            Dim ricevuto As New StringBuilder
            Do
                Dim b As Integer
                Try
                    b = porta.ReadByte()
                Catch ex As IOException
                    Exit Do ' the pseudo-terminal pair is gone
                End Try
                If b < 0 Then Threading.Thread.Sleep(10) : Continue Do
                Dim risposta As String = Nothing
                If Boot Then
                    If b = 10 Then
                        risposta = Linea_Boot(ricevuto.ToString().Trim())
                        ricevuto.Clear()
                    Else
                        ricevuto.Append(ChrW(b))
                    End If
                ElseIf b = 2 Then
                    ricevuto.Clear()
                ElseIf b = 4 Then
                    Dim frame = ricevuto.ToString()
                    risposta = If(frame.Length >= 2, Esegui(frame.Substring(0, 2), frame.Substring(2)), Nothing)
                    risposta = ChrW(2) & If(risposta Is Nothing, ChrW(21), ChrW(6) & risposta) & ChrW(4)
                    ricevuto.Clear()
                Else
                    ricevuto.Append(ChrW(b))
                End If
                If risposta IsNot Nothing Then
                    Dim dati = Latino.GetBytes(risposta)
                    uscita.Write(dati, 0, dati.Length)
                    uscita.Flush()
                End If
            Loop
        End Using
    End Sub

    Private Function Esa(valore As Long, numByte As Integer) As String
        Dim s = ""
        For i = 1 To numByte
            s &= (valore And 255).ToString("X2")
            valore >>= 8
        Next
        Return s
    End Function

    ' Numbers in a reply, followed by their checksum.
    Private Function Numeri(ParamArray valori() As Long) As String
        Dim s = String.Concat(valori.Select(Function(v) Esa(v, 1)))
        Return Con_Somma(s)
    End Function

    Private Function Con_Somma(s As String) As String
        Dim somma = s.Sum(Function(c) AscW(c))
        Return s & Esa(255 - (somma And 255), 1)
    End Function

    ' Byte n (from 0) of the request's data, or four bytes as a signed number.
    Private Function Byte_(dati As String, n As Integer) As Integer
        Return Convert.ToInt32(dati.Substring(n * 2, 2), 16)
    End Function

    Private Function Quattro(dati As String, n As Integer) As Long
        Dim v As Long = 0
        For i = 3 To 0 Step -1
            v = v * 256 + Byte_(dati, n + i)
        Next
        Return If(v >= 2147483648L, v - 4294967296L, v)
    End Function

    Private Function Segnali() As Double()
        Dim s(7) As Double
        If File.Exists(FileSegnali) Then
            Dim valori = File.ReadAllText(FileSegnali).Split({" "c, ControlChars.Tab, ControlChars.Cr, ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries)
            For i = 0 To Math.Min(valori.Length, 8) - 1
                s(i) = Double.Parse(valori(i), CultureInfo.InvariantCulture)
            Next
        End If
        Return s
    End Function

    Private Function Canale_Valido(c As Integer) As Boolean
        Return c >= 1 And c <= Lavoro.Canali
    End Function

    Private Sub Memorizza()
        Flash.Memorizzazioni += 1
        Flash.Scrivi(FileFlash)
    End Sub

    ' Carries out one request; the reply's data, or Nothing for NAK.
    Private Function Esegui(comando As String, dati As String) As String
        Dim l = Lavoro
        Dim div = Divisioni(l.Divisione)
        Try
            Select Case comando
                Case "V0"
                    Return Versione
                Case "R0"
                    Return Numeri(l.Canali, l.Rate, l.Filtro, l.Divisione, l.Indirizzo, l.Baud, l.Protocollo, l.Compatib, If(Versione.StartsWith("P35"), 1, 0))
                Case "R1"
                    Return Numeri(l.Formato)
                Case "R2"
                    Return Numeri(l.IP.Select(Function(v) CLng(v)).ToArray())
                Case "R3"
                    Return Numeri(l.Ingresso, l.Uscita)
                Case "R4"
                    Return Con_Somma(Esa(Flash.Memorizzazioni, 2))
                Case "L0", "L1", "L2"
                    Dim s = Segnali()
                    Dim stato As Integer = 0
                    Dim valori = ""
                    For c = 0 To l.Canali - 1
                        If Math.Abs(s(c)) > Portata Then stato = stato Or (1 << c)
                        Dim v As Double
                        If comando = "L0" Then
                            v = (s(c) - l.Zero(c)) * l.Fattore(c) / div
                        ElseIf comando = "L1" Then
                            v = s(c) / Portata * 8388607
                        Else
                            v = s(c) * 1000000
                        End If
                        valori &= Esa(CLng(Math.Round(v)), 4)
                    Next
                    Return Con_Somma(Esa(stato, 1) & valori)
                Case "C0"
                    If Byte_(dati, 0) < 1 Or Byte_(dati, 0) > 8 Then Return Nothing
                    l.Canali = Byte_(dati, 0)
                Case "C1"
                    If Byte_(dati, 0) >= If(Versione.StartsWith("P35"), 10, 5) Then Return Nothing
                    l.Rate = Byte_(dati, 0)
                Case "C2"
                    l.Filtro = Byte_(dati, 0)
                Case "C3"
                    If Byte_(dati, 0) >= Divisioni.Length Then Return Nothing
                    l.Divisione = Byte_(dati, 0)
                Case "C4"
                    If Byte_(dati, 0) > 8 Then Return Nothing
                    l.Baud = Byte_(dati, 0)
                Case "C5"
                    If Byte_(dati, 0) > 3 Then Return Nothing
                    l.Formato = Byte_(dati, 0)
                Case "C6"
                    l.Indirizzo = Byte_(dati, 0)
                Case "C7"
                    If Byte_(dati, 0) > 6 Then Return Nothing
                    l.Protocollo = Byte_(dati, 0)
                Case "C8"
                    If Byte_(dati, 0) > 2 Then Return Nothing
                    l.Compatib = Byte_(dati, 0)
                Case "C9"
                    If Byte_(dati, 0) > 2 Then Return Nothing
                    l.Ascii485 = Byte_(dati, 0)
                Case "CA"
                    For n = 0 To 1
                        If Byte_(dati, n) Mod 32 <> 0 Or Byte_(dati, n) < 32 Or Byte_(dati, n) > 128 Then Return Nothing
                    Next
                    l.Ingresso = Byte_(dati, 0)
                    l.Uscita = Byte_(dati, 1)
                Case "CB"
                    l.IP = Enumerable.Range(0, 8).Select(Function(n) Byte_(dati, n)).ToArray()
                Case "Z0", "Z1"
                    Dim indice = Byte_(dati, 0)
                    If indice <> 8 And Not Canale_Valido(indice + 1) Then Return Nothing
                    Dim s = Segnali()
                    Dim carico = If(comando = "Z1", Quattro(dati, 1) * div, 0)
                    For c = 0 To l.Canali - 1
                        If indice = 8 Or indice = c Then
                            If comando = "Z0" Then
                                l.Zero(c) = s(c)
                            Else
                                If carico <= 0 Or s(c) = l.Zero(c) Then Return Nothing
                                l.Fattore(c) = carico / (s(c) - l.Zero(c))
                            End If
                        End If
                    Next
                Case "S0", "S1"
                    Dim c = Byte_(dati, 0)
                    If Not Canale_Valido(c) Then Return Nothing
                    If comando = "S0" Then Flash.Zero(c - 1) = l.Zero(c - 1) Else Flash.Fattore(c - 1) = l.Fattore(c - 1)
                    Memorizza()
                Case "T0"
                    If Not Canale_Valido(Byte_(dati, 0)) Then Return Nothing
                    l.Zero(Byte_(dati, 0) - 1) = Quattro(dati, 1) / 1000000
                Case "T1"
                    Dim mVFS = Quattro(dati, 1) / 1000000
                    Dim capacita = (Quattro(dati, 5) And &HFFFFFFFFL) * div
                    If Not Canale_Valido(Byte_(dati, 0)) Or mVFS <= 0 Or capacita <= 0 Then Return Nothing
                    l.Fattore(Byte_(dati, 0) - 1) = capacita / mVFS
                Case "O1"
                    Dim predefinito As New Stato
                    l.Zero = predefinito.Zero
                    l.Fattore = predefinito.Fattore
                Case "A0"
                    Flash.Memorizzazioni = 0
                    Flash.Scrivi(FileFlash)
                Case "W0"
                    Dim contatore = Flash.Memorizzazioni
                    Flash = l.Copia()
                    Flash.Memorizzazioni = contatore
                    Memorizza()
                Case "B0"
                    Boot = True
                Case Else
                    Return Nothing
            End Select
        Catch ex As ArgumentException
            Return Nothing
        Catch ex As FormatException
            Return Nothing
        End Try
        Return ""
    End Function

    ' One line of the boot loader: ACK for a command, three bytes for an S-record line.
    Private Function Linea_Boot(riga As String) As String
        Select Case riga
            Case "ERASE"
                Memoria.Clear()
                Return ChrW(6)
            Case "PROGR", "VERIF"
                Verifica = (riga = "VERIF")
                Return ChrW(6)
            Case "END"
                Boot = False
                Return ChrW(6)
        End Select
        Return If(Record_S(riga), ChrW(6), "#") & vbCrLf
    End Function

    ' Checks an S-record line's own checksum, then programs its bytes, or after VERIF compares them.
    Private Function Record_S(riga As String) As Boolean
        If riga.Length < 10 Or riga.Length Mod 2 <> 0 Or Not riga.StartsWith("S") Then Return False
        Dim b() As Integer
        Try
            b = Enumerable.Range(0, (riga.Length - 2) \ 2).Select(Function(n) Convert.ToInt32(riga.Substring(2 + n * 2, 2), 16)).ToArray()
        Catch ex As FormatException
            Return False
        End Try
        If b(0) <> b.Length - 1 Or (b.Sum() And 255) <> 255 Then Return False
        Dim lunghezza = "0123456789".IndexOf(riga(1))
        If lunghezza < 1 Or lunghezza > 3 Then Return True
        lunghezza += 1
        Dim indirizzo As Long = 0
        For n = 1 To lunghezza
            indirizzo = indirizzo * 256 + b(n)
        Next
        For n = lunghezza + 1 To b.Length - 2
            Dim cella = indirizzo + n - lunghezza - 1
            If Verifica Then
                If Not Memoria.ContainsKey(cella) OrElse Memoria(cella) <> b(n) Then Return False
            Else
                Memoria(cella) = b(n)
            End If
        Next
        Return True
    End Function
End Module
