' Stand-in for the JBOX load-cell board: its settings and calibration, what its flash holds.

Public Class Stato
    Public Canali As Integer = 4
    Public Rate As Integer = 0
    Public Filtro As Integer = 5
    Public Divisione As Integer = 12
    Public Indirizzo As Integer = 1
    Public Baud As Integer = 0
    Public Protocollo As Integer = 2
    Public Compatib As Integer = 0
    Public Ascii485 As Integer = 0
    Public Formato As Integer = 0
    Public Ingresso As Integer = 32
    Public Uscita As Integer = 32
    Public Memorizzazioni As Integer = 0
    Public IP() As Integer = {10, 0, 0, 2, 255, 255, 255, 0}
    ' Per channel: the zero signal in mV/V, and the weight per mV/V above zero.
    Public Zero() As Double = {-0.5, -0.5, -0.5, -0.5, -0.5, -0.5, -0.5, -0.5}
    Public Fattore() As Double = {100000, 100000, 100000, 100000, 100000, 100000, 100000, 100000}

    Public Function Copia() As Stato
        Dim c As Stato = CType(MemberwiseClone(), Stato)
        c.IP = CType(IP.Clone(), Integer())
        c.Zero = CType(Zero.Clone(), Double())
        c.Fattore = CType(Fattore.Clone(), Double())
        Return c
    End Function

    Private Function Impostazioni() As Integer()
        Return {Canali, Rate, Filtro, Divisione, Indirizzo, Baud, Protocollo, Compatib, Ascii485, Formato, Ingresso, Uscita, Memorizzazioni}
    End Function

    ' Four lines: the settings and the stores counter, IP and mask, the zeros, the factors.
    Public Sub Scrivi(file As String)
        Dim testo = {String.Join(" ", Impostazioni()), String.Join(" ", IP),
                     String.Join(" ", Zero.Select(Function(v) v.ToString("R", CultureInfo.InvariantCulture))),
                     String.Join(" ", Fattore.Select(Function(v) v.ToString("R", CultureInfo.InvariantCulture)))}
        System.IO.File.WriteAllLines(file, testo)
    End Sub

    Public Shared Function Leggi(file As String) As Stato
        Dim s As New Stato
        If Not System.IO.File.Exists(file) Then Return s
        Dim righe = System.IO.File.ReadAllLines(file).Select(Function(r) r.Split(" "c)).ToArray()
        Dim i = righe(0).Select(Function(v) Integer.Parse(v)).ToArray()
        s.Canali = i(0) : s.Rate = i(1) : s.Filtro = i(2) : s.Divisione = i(3) : s.Indirizzo = i(4)
        s.Baud = i(5) : s.Protocollo = i(6) : s.Compatib = i(7) : s.Ascii485 = i(8) : s.Formato = i(9)
        s.Ingresso = i(10) : s.Uscita = i(11) : s.Memorizzazioni = i(12)
        s.IP = righe(1).Select(Function(v) Integer.Parse(v)).ToArray()
        s.Zero = righe(2).Select(Function(v) Double.Parse(v, CultureInfo.InvariantCulture)).ToArray()
        s.Fattore = righe(3).Select(Function(v) Double.Parse(v, CultureInfo.InvariantCulture)).ToArray()
        Return s
    End Function
End Class
