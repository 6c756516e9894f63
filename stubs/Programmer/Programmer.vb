' Stand-in for the external firmware programmer (programmer.exe) that FrmJBOX starts for boards
' above program 35000: it only says what it is, and programs nothing.

Module Programmer
    Sub Main()
        MsgBox("Stand-in for the external JBOX programmer: no firmware is programmed here.", MsgBoxStyle.Information, "programmer.exe")
    End Sub
End Module
