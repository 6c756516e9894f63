' One test a job, each against the board stand-in, driving the program's own forms.
<Collection("Interfaccia")>
Public Class Lavori

    ''' <summary>
    ''' The version label carries "PDT409", and the program number read from it is 18. The channel
    ''' and filter fields come back padded with a leading space, while the address shows a bare "1".
    ''' </summary>
    <Fact>
    Sub Connect_ShowsBoardVersionAndSettings()
        Using s As New Scheda("PDT409")
            Esegui(Sub()
                       Dim f = Connetti(s)
                       Assert.Contains("PDT409", f.Version.Text)
                       Assert.Equal(18, Num_Programma)
                       Assert.Equal(" 4", f.TextChannel.Text)
                       Assert.Equal(" 5", f.TextBoxFilter.Text)
                       Assert.Equal(12, f.ComboBoxVD.SelectedIndex)
                       Assert.Equal("1", f.TextBoxAddr.Text)
                   End Sub)
        End Using
    End Sub

    <Fact>
    Sub LiveReading_ShowsWeightPointsMillivoltAndOverload()
        Using s As New Scheda()
            ' Signals are given in mV/V, one per channel in order, here channels 1 to 4.
            s.Segnali(0.5, 1.0, -0.25, 0)
            Esegui(Sub()
                       Dim f = Connetti(s)
                       ' Default calibration: zero -0.5 mV/V, 100000 a mV/V.
                       Aspetta(Function() f.Peso1.Text.Trim() = "100000")
                       ' Under this calibration weight = (signal + 0.5) × 100000. Channel 2 at 1.0
                       ' gives 150000, and channels 3 and 4 give 25000 and 50000, so the total is
                       ' 100000 + 150000 + 25000 + 50000 = 325000.
                       Assert.Equal("150000", f.Peso2.Text.Trim())
                       Assert.Equal("325000", f.PesoTotale.Text.Trim())
                       f.ComboBoxVisual.SelectedIndex = 1
                       Aspetta(Function() f.Peso1.Text.Trim() = "1048576")
                       ' View 2 shows the signal itself with four decimals, so channel 2 at 1.0
                       ' reads "1.0000".
                       f.ComboBoxVisual.SelectedIndex = 2
                       Aspetta(Function() f.Peso2.Text.Trim() = "1.0000")
                       f.ComboBoxVisual.SelectedIndex = 0
                       ' Back in the weight view, 5 mV/V on channel 1 is an overload. Its label
                       ' shows "O-L" padded to eight characters in red, the total shows the same,
                       ' and channel 2 stays lime.
                       s.Segnali(5, 1.0)
                       Aspetta(Function() f.Peso1.Text = "   O-L  ")
                       Assert.Equal(Color.Red, f.Peso1.ForeColor)
                       Assert.Equal("   O-L  ", f.PesoTotale.Text)
                       Assert.Equal(Color.Red, f.PesoTotale.ForeColor)
                       Assert.Equal(Color.Lime, f.Peso2.ForeColor)
                       ' A port that fails to open for a while does not stop the polling.
                       f.SerialPort1.PortName = s.Cartella & "/none"
                       ' The always-false condition only lets time pass while the port name points
                       ' at a path that does not exist.
                       Attendi(Function() False, 1)
                       f.SerialPort1.PortName = s.Porta
                       s.Segnali(1.0)
                       ' Once the real port is back, a new 1.0 mV/V must reach the label as (1.0 +
                       ' 0.5) × 100000 = 150000.
                       Aspetta(Function() f.Peso1.Text.Trim() = "150000")
                   End Sub)
        End Using
    End Sub

    <Fact>
    Sub SaveData_LogsReadingsToCsvUntilStopped()
        Using s As New Scheda()
            s.Segnali(0.5)
            Dim csv = Path.Combine(s.Cartella, "log.csv")
            Esegui(Sub()
                       Dim f = Connetti(s)
                       ' The chosen path is set before the click that asks for it. While logging,
                       ' the button reads TestoStop, and it returns to TestoSave when stopped.
                       FileScelto = csv
                       f.SaveButton.PerformClick()
                       Assert.Equal(TestoStop, f.SaveButton.Text)
                       Aspetta(Function() File.ReadAllLines(csv).Length >= 4)
                       f.SaveButton.PerformClick()
                       Assert.Equal(TestoSave, f.SaveButton.Text)
                   End Sub)
            Dim righe = File.ReadAllLines(csv)
            ' The first line is the header. The third line holds reading 1, indexed " 1", with
            ' 100000 for 0.5 mV/V on channel 1.
            Assert.StartsWith("Index;Channel 1;", righe(0))
            Assert.Equal(" 1", righe(2).Split(";"c)(0))
            Assert.Equal("100000", righe(2).Split(";"c)(1).Trim())
            Dim fine = righe.Length
            ' A second after stopping, the line count must not have grown.
            Thread.Sleep(1000)
            Assert.Equal(fine, File.ReadAllLines(csv).Length)
        End Using
    End Sub

    <Fact>
    Sub Disconnect_BlanksReadingsAndConnectResumesThem()
        Using s As New Scheda()
            Esegui(Sub()
                       Dim f = Connetti(s)
                       ' One button both disconnects and reconnects. Disconnecting blanks the
                       ' weight to eight spaces and relabels the button TestoConnetti.
                       f.DisconnectButton.PerformClick()
                       Aspetta(Function() f.Peso1.Text = "        ")
                       Assert.Equal(TestoConnetti, f.DisconnectButton.Text)
                       s.Segnali(1)
                       f.DisconnectButton.PerformClick()
                       ' After reconnecting, the 1 mV/V set meanwhile reads (1 + 0.5) × 100000 =
                       ' 150000.
                       Aspetta(Function() f.Peso1.Text.Trim() = "150000")
                   End Sub)
        End Using
    End Sub

    <Fact>
    Sub SettingsPanel_SetsChannelsRateFilterDivisionAndDelay()
        Using s As New Scheda()
            Esegui(Sub()
                       Dim f = Connetti(s)
                       Pannello(f)
                       f.TextChannel.Text = "2"
                       f.SetChButton.PerformClick()
                       ' With 2 channels, the third weight is hidden once the channel-saved
                       ' message arrives.
                       Aspetta(Function() Messaggi.Contains(SaveCh_OK) And Not f.Peso3.Visible)
                       f.ComboBoxRate.SelectedIndex = 3
                       f.RateButton.PerformClick()
                       Aspetta(Function() Messaggi.Contains(SaveOutput))
                       f.TextBoxFilter.Text = "7"
                       f.FilterButton.PerformClick()
                       Aspetta(Function() Messaggi.Contains(SaveFilter))
                       f.ComboBoxVD.SelectedIndex = 9
                       f.ValDivButton.PerformClick()
                       Aspetta(Function() Messaggi.Contains(SaveDiv))
                       f.TextBox2.Text = "300"
                       f.DelayButton.PerformClick()
                       Assert.Equal(300, f.Timer1.Interval)
                       ' 300 set the timer interval directly. The non-numeric entry is refused,
                       ' and the interval keeps 300.
                       f.TextBox2.Text = "abc"
                       f.DelayButton.PerformClick()
                       Assert.Equal(300, f.Timer1.Interval)
                       f.TabTaratura.SelectedTab = f.SaveCal
                       f.FineButton.PerformClick()
                       ' Storing is confirmed by flash.txt appearing in the board's folder.
                       Aspetta(Function() File.Exists(Path.Combine(s.Cartella, "flash.txt")))
                       ' Saving reloads the fields, the delay too, past the refused entry.
                       Aspetta(Function() f.TextBox2.Text = " 300")
                   End Sub)
            Dim flash = s.Flash()
            ' Stored values must match those set: 2 channels, rate index 3, filter 7, division
            ' index 9.
            Assert.Equal({2, 3, 7, 9}, {flash.Canali, flash.Rate, flash.Filtro, flash.Divisione})
        End Using
    End Sub

    <Fact>
    Sub DeadWeightCalibration_ZeroThenKnownLoad()
        Using s As New Scheda()
            s.Segnali(0.2)
            Esegui(Sub()
                       Dim f = Connetti(s)
                       Pannello(f, f.DeadCal)
                       f.ComboBoxCh.SelectedIndex = 2
                       ' List entry 2 labels channel 3, with two spaces after the colon. The test
                       ' then returns to channel 1 before calibrating.
                       Assert.Equal("Channel:  3", f.LabelChan.Text)
                       f.ComboBoxCh.SelectedIndex = 0
                       f.Zero_button.PerformClick()
                       Aspetta(Function() f.Peso1.Text.Trim() = "0")
                       s.Segnali(1.2)
                       f.TextBoxFS.Text = "500"
                       f.FSbutton.PerformClick()
                       ' Zero was taken at 0.2. With 500 entered at 1.2, the 1.0 mV/V above zero
                       ' maps to 500.
                       Aspetta(Function() f.Peso1.Text.Trim() = "500")
                   End Sub)
        End Using
    End Sub

    <Fact>
    Sub DataSheetCalibration_AndItsDefaults()
        Using s As New Scheda()
            s.Segnali(1)
            Esegui(Sub()
                       Dim f = Connetti(s)
                       Pannello(f, f.Datasheet)
                       f.TextCapac1.Text = "1000"
                       f.TextmVFS1.Text = "2"
                       f.TextZero1.Text = "0.2"
                       f.CalButton.PerformClick()
                       ' (signal − zero) / full-scale mV/V × capacity = (1 − 0.2) / 2 × 1000 =
                       ' 400.
                       Aspetta(Function() f.Peso1.Text.Trim() = "400")
                       f.Button1.PerformClick()
                       ' Button1 restores the default calibration. Channel 1 at 1 reads 150000,
                       ' and channel 2, given no signal, reads (0 + 0.5) × 100000 = 50000.
                       Aspetta(Function() f.Peso1.Text.Trim() = "150000" And f.Peso2.Text.Trim() = "50000")
                   End Sub)
        End Using
    End Sub

    <Fact>
    Sub SaveConfigurationToFile_AndLoadItBack()
        Using s As New Scheda()
            s.Segnali(1)
            Dim cfg = Path.Combine(s.Cartella, "Config.txt")
            Esegui(Sub()
                       Dim f = Connetti(s)
                       Pannello(f, f.Datasheet)
                       f.TextCapac1.Text = "1000"
                       f.TextmVFS1.Text = "2"
                       f.TextZero1.Text = "0"
                       f.TabTaratura.SelectedTab = f.SaveCal
                       FileScelto = cfg
                       ' The saved calibration has capacity 1000, 2 mV/V and zero 0, so 1 mV/V
                       ' reads 1 / 2 × 1000 = 500.
                       f.SalvaButton.PerformClick()
                       Aspetta(Function() Messaggi.Contains(File_Saved))
                       f.TextChannel.Text = "2"
                       f.SetChButton.PerformClick()
                       Aspetta(Function() Not f.Peso3.Visible)
                       ' Loading brings back 4 channels and channel 1's calibration, replacing the
                       ' 2 channels set after saving.
                       f.LoadButton.PerformClick()
                       Aspetta(Function() f.Peso3.Visible And f.Peso1.Text.Trim() = "500")
                       Assert.Equal(" 4", f.TextChannel.Text)
                       Dim corto = Path.Combine(s.Cartella, "Short.txt")
                       File.WriteAllLines(corto, {" 4", "1000"})
                       FileScelto = corto
                       Dim visti = Messaggi.Count
                       f.LoadButton.PerformClick()
                       ' A two-line file still ends in LEGGI_PESO, after at least one new message.
                       Aspetta(Function() flag_operazione = LEGGI_PESO And Messaggi.Count > visti)
                   End Sub)
            ' The file starts with the channel count as shown in its field, then channel 1's
            ' capacity, mV/V and zero, each followed by a semicolon.
            Assert.Equal({" 4", "1000;2;0;"}, File.ReadAllLines(cfg).Take(2))
        End Using
    End Sub

    <Fact>
    Sub End_SaveAndExit_ExitWithoutSave()
        Using s As New Scheda()
            Esegui(Sub()
                       Dim f = Connetti(s)
                       Pannello(f, f.SaveCal)
                       ' FineButton stores once and hides the settings panel. SaveEscButton stores
                       ' again and returns to the selector, so the count reaches 2.
                       f.FineButton.PerformClick()
                       Aspetta(Function() s.Flash().Memorizzazioni = 1 And Not f.SetChButton.Visible)
                       f.SaveEscButton.PerformClick()
                       Aspetta(Function() f.IsDisposed And Forms.SelectCom.Visible)
                       Assert.Equal(2, s.Flash().Memorizzazioni)
                       f = Connetti(s)
                       ' EscButton closes without storing, so the count stays 2.
                       f.EscButton.PerformClick()
                       Aspetta(Function() f.IsDisposed And Forms.SelectCom.Visible)
                   End Sub)
            Assert.Equal(2, s.Flash().Memorizzazioni)
        End Using
    End Sub

    <Fact>
    Sub Fieldbus_SetsAndReadsBaudAddressFormatCompatibilityIpAndAreas()
        Using s As New Scheda("P35001-012", New Board.Stato With {.Protocollo = 5})
            Esegui(Sub()
                       Dim f = Connetti(s)
                       ' Under protocol 5 with this version, PanelEthernet and PanelDim show. The
                       ' startup path is only the assertion message.
                       Assert.True(f.PanelEthernet.Visible And f.PanelDim.Visible, Application.StartupPath)
                       Dim ip = {f.BoxIP1, f.BoxIP2, f.BoxIP3, f.BoxIP4, f.BoxMask1, f.BoxMask2, f.BoxMask3, f.BoxMask4}
                       Dim valori = {"10", "1", "2", "3", "255", "255", "0", "0"}
                       For i = 0 To 7
                           ip(i).Text = valori(i)
                       Next
                       f.Butt_ProgIP.PerformClick()
                       Aspetta(Function() Messaggi.Contains(SalvaTCP))
                       For Each casella In ip
                           casella.Text = ""
                       Next
                       ' Blanking the eight boxes first makes the read itself refill them with the
                       ' written values.
                       f.Butt_ReadIP.PerformClick()
                       Aspetta(Function() Messaggi.Contains(ReadTCP))
                       Assert.Equal(valori, ip.Select(Function(c) c.Text))
                       f.ComboIN_Area.SelectedIndex = 1
                       f.ComboOUT_Area.SelectedIndex = 3
                       f.Butt_Prog_Area.PerformClick()
                       Aspetta(Function() Messaggi.Contains(SetProtoc_OK))
                       f.ComboIN_Area.SelectedIndex = 0
                       f.Butt_Read_Area.PerformClick()
                       Aspetta(Function() Messaggi.Contains(ReadDim))
                       ' Both area choices come back from the board after the input combo was
                       ' moved away. Indices 1 and 3 are stored as 64 and 128.
                       Assert.Equal({1, 3}, {f.ComboIN_Area.SelectedIndex, f.ComboOUT_Area.SelectedIndex})
                       f.TextBoxAddr.Text = "17"
                       f.SetAddress.PerformClick()
                       Aspetta(Function() Messaggi.Contains(SaveAddr))
                       f.ComboBoxCmp.SelectedIndex = 1
                       f.SetPDT404.PerformClick()
                       Aspetta(Function() Messaggi.Contains(SetCompatib_OK))
                       ' Baud and format are hidden under this protocol: their requests are posted directly.
                       f.ComboBaud.SelectedIndex = 2
                       ' These requests are posted by setting flag_operazione directly. The format
                       ' request confirms with the same SalvaBaud text, so the second wait counts
                       ' two.
                       flag_operazione = SET_BAUD
                       Aspetta(Function() Messaggi.Contains(SalvaBaud))
                       f.ComboFormat.SelectedIndex = 3
                       flag_operazione = SET_FORMATO
                       Aspetta(Function() Messaggi.Where(Function(m) m = SalvaBaud).Count() = 2)
                       ' SAVE_AND_END stores once, and the flash must then hold address 17, baud
                       ' 2, format 3, compatibility 1 and both areas.
                       flag_operazione = SAVE_AND_END
                       Aspetta(Function() s.Flash().Memorizzazioni = 1)
                   End Sub)
            Dim flash = s.Flash()
            Assert.Equal({17, 2, 3, 1, 64, 128}, {flash.Indirizzo, flash.Baud, flash.Formato, flash.Compatib, flash.Ingresso, flash.Uscita})
            Assert.Equal({10, 1, 2, 3, 255, 255, 0, 0}, flash.IP)
        End Using
    End Sub

    <Fact>
    Sub ServiceDialog_SavesZeroAndSpanSetsProtocolResetsCounter()
        Using s As New Scheda()
            Esegui(Sub()
                       Dim f = Connetti(s)
                       Pannello(f)
                       ' Modale opens Config through a click on ZeroFSButt and runs the steps
                       ' below. Saving zero on channel 1 and span on channel 2 turns each button
                       ' light green, and the count in TextBoxMem reaches 2.
                       Modale(Of Config)(Sub() Clic(f.ZeroFSButt),
                           Sub(c)
                               c.ButtonZero1.PerformClick()
                               Aspetta(Function() c.ButtonZero1.BackColor = Color.LightGreen)
                               c.ButtonSpan2.PerformClick()
                               Aspetta(Function() c.ButtonSpan2.BackColor = Color.LightGreen)
                               Aspetta(Function() f.TextBoxMem.Text.EndsWith(": 2"))
                               c.CanopenButt.PerformClick()
                               ' CanopenButt sets the protocol and turns red. Button_Reset brings
                               ' the count back to 0, so the final count of 1 comes from the store
                               ' after the dialog closes.
                               Aspetta(Function() Messaggi.Contains(SetProtoc_OK) And c.CanopenButt.ForeColor = Color.Red)
                               c.Button_Reset.PerformClick()
                               Aspetta(Function() Messaggi.Contains(Azzerato) And f.TextBoxMem.Text.EndsWith(": 0"))
                               c.Button8.PerformClick()
                           End Sub)
                       Aspetta(Function() File.Exists(Path.Combine(s.Cartella, "flash.txt")) AndAlso s.Flash().Protocollo = 3)
                   End Sub)
            Assert.Equal(1, s.Flash().Memorizzazioni)
        End Using
    End Sub

    <Fact>
    Sub Boot_ProgramsAndVerifiesFirmware_ThenReturns()
        Using s As New Scheda()
            Dim s19 = Path.Combine(s.Cartella, "firmware.s19")
            File.WriteAllLines(s19, {"S00600004844521B", "S10B01000102030405060708CF", "S1070108090A0B0CC5", "S9030000FC"})
            Esegui(Sub()
                       Dim f = Connetti(s)
                       f.BootButton.PerformClick()
                       Dim p = Forms.Program
                       ' Booting disposes FrmJBOX and opens Program. The chosen record file is
                       ' shown in TextFile, and programming with verify must end in
                       ' Testo_Completo.
                       Aspetta(Function() f.IsDisposed And p.Visible)
                       FileScelto = s19
                       p.OpenButton.PerformClick()
                       Assert.Equal(s19, p.TextFile.Text)
                       p.ProgrVerButton.PerformClick()
                       Assert.Equal(Testo_Completo, p.Scritta.Text)
                       p.ReturnButton.PerformClick()
                       ' ReturnButton disposes Program and shows the selector again. The closing
                       ' connection must succeed.
                       Aspetta(Function() p.IsDisposed And Forms.SelectCom.Visible)
                       ' END has taken the board back to normal mode.
                       Connetti(s)
                   End Sub)
        End Using
    End Sub

    <Fact>
    Sub Boot_AboveProgram35000_StartsExternalProgrammer()
        ' The release read from "P35001-012" is 12. Booting this board runs programmer.exe,
        ' disposes FrmJBOX and shows the selector, with a wait of 30.
        Dim programmatore = Accanto("programmer.exe")
        Using s As New Scheda("P35001-012")
            Esegui(Sub()
                       Dim f = Connetti(s)
                       Assert.Equal(12, Num_Release)
                       f.BootButton.PerformClick()
                       Aspetta(Function() f.IsDisposed And Forms.SelectCom.Visible, 30)
                   End Sub)
            ' Ends only the programmer that the program started from this test process; 0 when it found one.
            Dim cerca = Process.Start(New ProcessStartInfo("pkill", "-P " & Process.GetCurrentProcess().Id & " -f programmer.exe") With {.UseShellExecute = False})
            cerca.WaitForExit()
            File.Delete(programmatore)
            ' pkill exits 0 only when it matched a process, so this asserts that the programmer
            ' was started. The file is deleted either way.
            Assert.Equal(0, cerca.ExitCode)
        End Using
    End Sub

    <Fact>
    Sub Language_PolishIsKeptAndReadAtStart()
        Dim lingua = Path.Combine(Application.StartupPath, "Lingua.txt")
        Using s As New Scheda()
            Try
                Esegui(Sub()
                           Dim f = Connetti(s)
                           ' Choosing Polski relabels the form at once and writes "POLACCO", so a
                           ' new SelectCom loads in Polish. English writes "INGLESE" back.
                           f.PolskiToolStripMenuItem.PerformClick()
                           Assert.Equal("Wyjdż bez zapisu ", f.EscButton.Text)
                           Assert.Equal("POLACCO", File.ReadAllText(lingua))
                           Dim nuova As New SelectCom
                           nuova.Show()
                           Assert.Equal("Połącz", nuova.ConnectButton.Text)
                           f.EnglishToolStripMenuItem.PerformClick()
                           Assert.Equal("Exit without Save", f.EscButton.Text)
                           Assert.Equal("INGLESE", File.ReadAllText(lingua))
                       End Sub)
            Finally
                ' Deleting the file and resetting Lingua lets later tests in the collection start
                ' in English.
                File.Delete(lingua)
                Lingua = INGLESE
            End Try
        End Using
    End Sub

    <Fact>
    Sub Manual_OpensItsFile()
        Dim manuale = Accanto("Man_PWIN02.pdf")
        Try
            Using s As New Scheda()
                Esegui(Sub()
                           Dim f = Connetti(s)
                           f.ManualeToolStripMenuItem.PerformClick()
                           ' After the manual opens, up to 2 is waited for any message, and none
                           ' may appear.
                           Attendi(Function() Messaggi.Count > 0, 2)
                           Assert.Empty(Messaggi)
                       End Sub)
            End Using
        Finally
            File.Delete(manuale)
        End Try
    End Sub

    <Fact>
    Sub UsbWatch_StartsWithTheMainWindow()
        Using s As New Scheda()
            Esegui(Sub()
                       Dim f = Connetti(s)
                       Assert.Empty(Messaggi)
                       ' After connecting, no message may have been shown, and FrmJBOX's private
                       ' instance field w must be set.
                       Assert.NotNull(GetType(FrmJBOX).GetField("w", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f))
                   End Sub)
        End Using
    End Sub
End Class
