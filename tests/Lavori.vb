' One test a job, each against the board stand-in, driving the program's own forms.
Public Class Lavori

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
            s.Segnali(0.5, 1.0, -0.25, 0)
            Esegui(Sub()
                       Dim f = Connetti(s)
                       ' Default calibration: zero -0.5 mV/V, 100000 a mV/V.
                       Aspetta(Function() f.Peso1.Text.Trim() = "100000")
                       Assert.Equal("150000", f.Peso2.Text.Trim())
                       Assert.Equal("325000", f.PesoTotale.Text.Trim())
                       f.ComboBoxVisual.SelectedIndex = 1
                       Aspetta(Function() f.Peso1.Text.Trim() = "1048576")
                       f.ComboBoxVisual.SelectedIndex = 2
                       Aspetta(Function() f.Peso2.Text.Trim() = "1.0000")
                       f.ComboBoxVisual.SelectedIndex = 0
                       s.Segnali(5, 1.0)
                       Aspetta(Function() f.Peso1.Text = "   O-L  ")
                       Assert.Equal(Color.Red, f.Peso1.ForeColor)
                       Assert.Equal("   O-L  ", f.PesoTotale.Text)
                       Assert.Equal(Color.Red, f.PesoTotale.ForeColor)
                       Assert.Equal(Color.Lime, f.Peso2.ForeColor)
                   End Sub)
        End Using
    End Sub
End Class
