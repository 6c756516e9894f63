' The rules and error paths that the jobs rest on.
<Collection("Interfaccia")>
Public Class Errori

    ''' <summary>
    ''' With no board answering, connecting still opens FrmJBOX. Within the 40 given to Aspetta, the
    ''' first weight must show TestoMsgErr in red, and the communication error text must be among
    ''' the shown messages.
    ''' </summary>
    <Fact>
    Sub NoBoardAnswering_ShowsCommunicationErrorAndErrorReadings()
        Using s As New Scheda(senzaScheda:=True)
            Esegui(Sub()
                       Dim sel = Forms.SelectCom
                       sel.Show()
                       sel.ComboPorta.Text = s.Porta
                       sel.ConnectButton.PerformClick()
                       Dim f = Forms.FrmJBOX
                       Aspetta(Function() f.Peso1.Text = TestoMsgErr And f.Peso1.ForeColor = Color.Red, 40)
                       Assert.Contains(Testo_ErrCom, Messaggi)
                   End Sub)
        End Using
    End Sub

    ''' <summary>
    ''' A blank port stops at the selector. The only message is the English prompt, since Lingua
    ''' starts as English. The selector stays visible, and no FrmJBOX is open.
    ''' </summary>
    <Fact>
    Sub EmptyPortName_ConnectsNothing()
        Esegui(Sub()
                   Dim sel = Forms.SelectCom
                   sel.Show()
                   sel.ComboPorta.Text = ""
                   sel.ConnectButton.PerformClick()
                   Assert.Equal({"Select a port"}, Messaggi)
                   Assert.True(sel.Visible)
                   Assert.False(Application.OpenForms.OfType(Of FrmJBOX)().Any())
               End Sub)
    End Sub

    <Fact>
    Sub RefusedChannelCount_FormKeepsTheBoardsValue()
        Using s As New Scheda()
            Esegui(Sub()
                       Dim f = Connetti(s)
                       Pannello(f)
                       f.TextChannel.Text = "9"
                       f.SetChButton.PerformClick()
                       ' A count of 9 is refused. The test waits for the flag to return to
                       ' LEGGI_PESO, then checks that no channel-saved message came.
                       Aspetta(Function() flag_operazione = LEGGI_PESO)
                       Assert.DoesNotContain(SaveCh_OK, Messaggi)
                       ' Reloading the fields after the refusal shows the board's 4 channels,
                       ' padded as " 4", and the fourth weight stays visible.
                       f.EnableButton.PerformClick()
                       Assert.Equal(" 4", f.TextChannel.Text)
                       Assert.True(f.Peso4.Visible)
                   End Sub)
        End Using
    End Sub

    <Fact>
    Sub ServiceButton_StaysHiddenWithoutItsCodeFile()
        Using s As New Scheda()
            Esegui(Sub()
                       Dim f = Connetti(s)
                       Pannello(f)
                       ' With no service code file present, the settings panel shows the channel
                       ' button but keeps ZeroFSButt hidden.
                       Assert.True(f.SetChButton.Visible)
                       Assert.False(f.ZeroFSButt.Visible)
                   End Sub)
        End Using
    End Sub

    <Fact>
    Sub RejectedFirmwareLine_EndsInProgrammingError()
        Using s As New Scheda()
            Dim s19 = Path.Combine(s.Cartella, "firmware.s19")
            File.WriteAllLines(s19, {"S10B01000102030405060708C0", "S9030000FC"})
            Esegui(Sub()
                       ' Both programming buttons are tried in turn. Each pass clears Messaggi so
                       ' the error check belongs to that button, and reconnects because
                       ' ReturnButton disposes Program and leaves only the selector.
                       For Each pulsante As Func(Of Program, Button) In {Function(x As Program) x.ProgrButton, Function(x As Program) x.ProgrVerButton}
                           Messaggi.Clear()
                           Dim f = Connetti(s)
                           f.BootButton.PerformClick()
                           Dim p = Forms.Program
                           Aspetta(Function() p.Visible)
                           FileScelto = s19
                           p.OpenButton.PerformClick()
                           pulsante(p).PerformClick()
                           Assert.Contains(Testo_ErrProgr, Messaggi)
                           Assert.NotEqual(Testo_Completo, p.Scritta.Text)
                           p.ReturnButton.PerformClick()
                           Aspetta(Function() p.IsDisposed And Forms.SelectCom.Visible)
                       Next
                   End Sub)
        End Using
    End Sub

    <Fact>
    Sub WholeWeight_ShowsWithoutDecimals()
        Using s As New Scheda(flash:=New Board.Stato With {.Canali = 2, .Divisione = 11})
            ' 12.5 and 7.5 with the default calibration, at division 0.5.
            s.Segnali(-0.499875, -0.499925)
            Esegui(Sub()
                       Dim f = Connetti(s)
                       Aspetta(Function() f.Peso1.Text.Trim() = "12.5")
                       Assert.Equal("7.5", f.Peso2.Text.Trim())
                       ' The sum 12.5 + 7.5 = 20 is whole, so it must show as "20" with no decimal
                       ' part.
                       Assert.Equal("20", f.PesoTotale.Text.Trim())
                   End Sub)
        End Using
    End Sub
End Class
