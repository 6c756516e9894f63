' Test bench: the board stand-in on a pseudo-terminal pair, and a UI thread for each test on which the
' program's forms run as a user drives them, with message boxes and file dialogs answered.

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Ends the UI thread after the last test, so that nothing is drawing when the test host exits.
<CollectionDefinition("Interfaccia")>
Public Class Interfaccia
    Implements ICollectionFixture(Of Interfaccia), IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        Banco.Chiudi()
    End Sub
End Class

Public NotInheritable Class Scheda
    Implements IDisposable

    Public ReadOnly Cartella As String = Path.Combine(Path.GetTempPath(), "jbox-test-" & Guid.NewGuid().ToString("N"))
    Private ReadOnly Processi As New List(Of Process)

    ' A board of that version, with its flash written first when given; none with senzaScheda.
    Public Sub New(Optional versione As String = "PDT415", Optional flash As Board.Stato = Nothing, Optional senzaScheda As Boolean = False)
        Directory.CreateDirectory(Cartella)
        If flash IsNot Nothing Then flash.Scrivi(Path.Combine(Cartella, "flash.txt"))
        Avvia("socat", $"pty,raw,echo=0,link={Cartella}/board pty,raw,echo=0,link={Porta}")
        Dim limite = Date.Now.AddSeconds(5)
        While Not (File.Exists(Porta) And File.Exists(Cartella & "/board")) And Date.Now < limite
            Thread.Sleep(50)
        End While
        If Not senzaScheda Then Avvia("mono", $"""{Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Board.exe")}"" {Cartella}/board {versione} {Cartella}")
    End Sub

    Private Sub Avvia(programma As String, argomenti As String)
        Processi.Add(Process.Start(New ProcessStartInfo(programma, argomenti) With {.UseShellExecute = False}))
    End Sub

    Public ReadOnly Property Porta As String
        Get
            Return Cartella & "/port"
        End Get
    End Property

    ' Input signal of each channel in mV/V.
    Public Sub Segnali(ParamArray mVV() As Double)
        File.WriteAllText(Path.Combine(Cartella, "signals.txt"), String.Join(" ", mVV.Select(Function(v) v.ToString(Globalization.CultureInfo.InvariantCulture))))
    End Sub

    Public Function Flash() As Board.Stato
        Return Board.Stato.Leggi(Path.Combine(Cartella, "flash.txt"))
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The board first, then the pseudo-terminal pair it reads.
        For Each p In Enumerable.Reverse(Processi)
            If Not p.HasExited Then p.Kill()
            p.WaitForExit()
        Next
        Directory.Delete(Cartella, True)
    End Sub
End Class

Public Module Banco
    ' Texts of the message boxes shown, in order; the answer to the next file dialog.
    Public Messaggi As New List(Of String)
    Public FileScelto As String
    Private Const Privato = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance

    Friend ReadOnly Property Forms As Global.Configuratore_JBOX.My.MyProject.MyForms
        Get
            Return Global.Configuratore_JBOX.My.MyProject.Forms
        End Get
    End Property

    ' All tests run on one UI thread, in turn; each test's forms are closed at its end.
    Private ReadOnly Lavori As New Concurrent.BlockingCollection(Of Action)
    Private Filo As Thread

    Public Sub Esegui(passi As Action)
        If Filo Is Nothing Then
            Filo = New Thread(Sub()
                                  For Each lavoro In Lavori.GetConsumingEnumerable()
                                      lavoro()
                                  Next
                              End Sub) With {.IsBackground = True}
            Filo.SetApartmentState(ApartmentState.STA)
            Filo.Start()
        End If
        Dim errore As ExceptionDispatchInfo = Nothing
        Dim fatto As New ManualResetEventSlim
        Lavori.Add(
            Sub()
                Messaggi.Clear()
                Dim risponditore As New System.Windows.Forms.Timer With {.Interval = 50}
                AddHandler risponditore.Tick, AddressOf Rispondi
                risponditore.Start()
                Try
                    passi()
                Catch ex As Exception
                    errore = ExceptionDispatchInfo.Capture(ex)
                End Try
                risponditore.Dispose()
                For Each f In Application.OpenForms.Cast(Of Form)().ToList()
                    f.Dispose()
                Next
                fatto.Set()
            End Sub)
        fatto.Wait()
        If errore IsNot Nothing Then errore.Throw()
    End Sub

    Public Sub Chiudi()
        Lavori.CompleteAdding()
        If Filo IsNot Nothing Then Filo.Join()
    End Sub

    Private Sub Rispondi(sender As Object, e As EventArgs)
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            If f.GetType().Name = "MessageBoxForm" Then
                Messaggi.Add(CStr(f.GetType().GetField("msgbox_text", Privato).GetValue(f)))
                f.DialogResult = DialogResult.Yes
            ElseIf f.GetType().Name = "DialogForm" Then
                ' Types the name and clicks Open / Save.
                Dim dialogo = f.GetType().GetField("owner", Privato).GetValue(f)
                CType(GetType(FileDialog).GetField("fileNameComboBox", Privato).GetValue(dialogo), ComboBox).Text = FileScelto
                GetType(FileDialog).GetMethod("OnClickOpenSaveButton", Privato).Invoke(dialogo, {Nothing, EventArgs.Empty})
            End If
        Next
    End Sub

    Public Function Attendi(condizione As Func(Of Boolean), Optional secondi As Double = 20) As Boolean
        Dim limite = Date.Now.AddSeconds(secondi)
        While Not condizione() And Date.Now < limite
            Application.DoEvents()
            Thread.Sleep(10)
        End While
        Return condizione()
    End Function

    Public Sub Aspetta(condizione As Func(Of Boolean), Optional secondi As Double = 20)
        Assert.True(Attendi(condizione, secondi), "condition not met in time; messages: " & String.Join(" | ", Messaggi))
    End Sub

    ' Starts as the program does on SelectCom, types the board's port and connects.
    Public Function Connetti(scheda As Scheda) As FrmJBOX
        Dim sel = Forms.SelectCom
        sel.Show()
        sel.ComboPorta.Text = scheda.Porta
        sel.ConnectButton.PerformClick()
        Dim f = Forms.FrmJBOX
        Aspetta(Function() f.Visible And f.Peso1.Text <> "" And f.Peso1.Text <> TestoMsgErr)
        Return f
    End Function

    ' Enables the settings panel and shows one of its tab pages.
    Public Sub Pannello(f As FrmJBOX, Optional pagina As TabPage = Nothing)
        f.EnableButton.PerformClick()
        If pagina IsNot Nothing Then f.TabTaratura.SelectedTab = pagina
    End Sub

    ' Opens a modal form and drives it from inside its modal loop.
    Public Sub Modale(Of T As Form)(apri As Action, guida As Action(Of T))
        Dim errore As ExceptionDispatchInfo = Nothing
        Dim attesa As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler attesa.Tick,
            Sub()
                Dim modulo = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(x) x.Visible)
                If modulo Is Nothing Then Return
                attesa.Stop()
                Try
                    guida(modulo)
                Catch ex As Exception
                    errore = ExceptionDispatchInfo.Capture(ex)
                    modulo.Close()
                End Try
            End Sub
        attesa.Start()
        apri()
        attesa.Stop()
        If errore IsNot Nothing Then errore.Throw()
    End Sub

    ' Puts a file of the build beside the program that runs the tests, where the program looks for it.
    Public Function Accanto(nome As String) As String
        Accanto = Path.Combine(Application.StartupPath, nome)
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, nome), Accanto, True)
    End Function

    ' Clicks a button that the program hides, as the service dialog's check does.
    Public Sub Clic(pulsante As Button)
        GetType(Button).GetMethod("OnClick", Privato).Invoke(pulsante, {EventArgs.Empty})
    End Sub
End Module
