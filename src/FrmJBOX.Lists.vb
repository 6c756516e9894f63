' Sets up the form's baud-rate, data-format and ADC rate selectors from shared state: Protoc,
' Num_Programma, Connessione_Baud, Filter_Type, BaudCom2 and FormatCom2_Read. Set_Baud_Layer
' chooses which baud and format controls are visible. The two Init_combo routines clear and refill
' the item lists of ComboBoxRate and ComboBaud. Init_combo_BaudRate then restores the selection
' from BaudCom2, so that value must be a valid index into the list just built.
Imports System
Imports System.Math
Imports Microsoft.Win32
Imports System.Security.Permissions
Imports System.Windows.Forms
Imports System.Drawing.SystemIcons

Partial Public Class FrmJBOX
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The branches are tested in order and the first match wins, so DeviceNet or CANopen always
    ''' takes the first branch, even under program 35001.
    ''' </summary>
    Public Sub Set_Baud_Layer()

        ' Program 11 shows the baud selector under any protocol. This branch hides the format
        ' controls.
        If Protoc = DEVICENET Or Protoc = CANOPEN Or Num_Programma = 11 Then
            ComboBaud.Visible = True
            SetBaud.Visible = True
            Label17.Visible = True
            Label15.Visible = False
            SetFormat.Visible = False
            ComboFormat.Visible = False
        ElseIf (Num_Programma = 35001) And (Protoc = MODBUS) Then
            '-----------------
            ComboBaud.Visible = True
            SetBaud.Visible = True
            Label17.Visible = True
            '-----------------
            Label15.Visible = True
            SetFormat.Visible = True
            ComboFormat.Visible = True
            ' FormatCom2_Read is used directly as an index. A value outside ComboFormat's items
            ' raises an exception here, and this method has no handler for it.
            ComboFormat.SelectedIndex = FormatCom2_Read
            '-----------------
        Else
            ' Every other combination of protocol and program hides all six controls.
            ComboBaud.Visible = False
            SetBaud.Visible = False
            Label17.Visible = False
            '-----------------
            Label15.Visible = False
            SetFormat.Visible = False
            ComboFormat.Visible = False
            '-----------------
        End If

    End Sub



    ''' <summary>
    ''' The first five entries are the same for every filter type, so indices 0 to 4 mean the same
    ''' rate either way. A nonzero Filter_Type adds five low-pass entries at indices 5 to 9. Any
    ''' exception is swallowed, which can leave the list partly filled.
    ''' </summary>
    Public Sub Init_combo_ADC_Filter()
        Try
            'Combo Rate Adc call
            ComboBoxRate.Items.Clear()

            If Filter_Type = 0 Then
                ComboBoxRate.Items.Add(" 50 Hz")
                ComboBoxRate.Items.Add("100 Hz")
                ComboBoxRate.Items.Add("200 Hz")
                ComboBoxRate.Items.Add("400 Hz")
                ComboBoxRate.Items.Add("800 Hz")
            Else
                ComboBoxRate.Items.Add(" 50 Hz")
                ComboBoxRate.Items.Add("100 Hz")
                ComboBoxRate.Items.Add("200 Hz")
                ComboBoxRate.Items.Add("400 Hz")
                ComboBoxRate.Items.Add("800 Hz")
                ComboBoxRate.Items.Add("LP: 3Hz")
                ComboBoxRate.Items.Add("LP: 5Hz")
                ComboBoxRate.Items.Add("LP:10Hz")
                ComboBoxRate.Items.Add("LP:20Hz")
                ComboBoxRate.Items.Add("LP:40Hz")
            End If


        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' The meaning of a given index depends on the list that was built. For example, index 0 is LSS
    ''' under CANopen programs 15 and 35001, 20 K under program 18, and 10 K under other CANopen
    ''' programs.
    ''' </summary>
    Public Sub Init_combo_BaudRate()
        Try
            'Combo Baud call
            ComboBaud.Items.Clear()

            ' The CANopen lists are used only when Connessione_Baud is not BAUD_9600. With
            ' BAUD_9600, CANopen falls through to the later branches, such as the program 11 list
            ' or the three-entry list.
            If Connessione_Baud <> BAUD_9600 And Protoc = CANOPEN Then

                If Num_Programma = 15 Or Num_Programma = 35001 Then
                    ComboBaud.Items.Add("    LSS")
                    ComboBaud.Items.Add("   20 K")
                    ComboBaud.Items.Add("   50 K")
                    ComboBaud.Items.Add("  125 K")
                    ComboBaud.Items.Add("  250 K")
                    ComboBaud.Items.Add("  500 K")
                    ComboBaud.Items.Add("  800 K")
                    ComboBaud.Items.Add("    1 M")
                    ComboBaud.Items.Add("   AUTO")
                ElseIf Num_Programma = 18 Then
                    ComboBaud.Items.Add("   20 K")
                    ComboBaud.Items.Add("   50 K")
                    ComboBaud.Items.Add("  125 K")
                    ComboBaud.Items.Add("  250 K")
                    ComboBaud.Items.Add("  500 K")
                    ComboBaud.Items.Add("  800 K")
                    ComboBaud.Items.Add("    1 M")
                    ComboBaud.Items.Add("   AUTO")
                Else
                    ComboBaud.Items.Add("   10 K")
                    ComboBaud.Items.Add("   20 K")
                    ComboBaud.Items.Add("   50 K")
                    ComboBaud.Items.Add("  125 K")
                    ComboBaud.Items.Add("  250 K")
                    ComboBaud.Items.Add("  500 K")
                    ComboBaud.Items.Add("    1 M")
                End If

            ElseIf Num_Programma = 11 Then

                ComboBaud.Items.Add("   9600")
                ComboBaud.Items.Add("  38400")
                ComboBaud.Items.Add(" 115200")

            ElseIf (Num_Programma = 35001) And (Protoc = MODBUS) Then
                '-----------------
                ComboBaud.Items.Add("   1200")
                ComboBaud.Items.Add("   2400")
                ComboBaud.Items.Add("   4800")
                ComboBaud.Items.Add("   9600")
                ComboBaud.Items.Add("  19200")
                ComboBaud.Items.Add("  38400")
                ComboBaud.Items.Add("  57600")
                ComboBaud.Items.Add(" 115200")
                '-----------------
            Else
                ' This three-entry list covers every remaining case, DeviceNet included.
                ComboBaud.Items.Add("    125")
                ComboBaud.Items.Add("    250")
                ComboBaud.Items.Add("    500")
            End If

            ' Every list DeviceNet can reach here has three entries, so any index above 2 is reset
            ' to 0.
            If Protoc = DEVICENET And BaudCom2 > 2 Then
                BaudCom2 = 0
            End If
            ' For CANopen the limit is the actual count. For example, 8 (AUTO in the nine-entry
            ' program 15 list) becomes 0 under program 18, whose list has only eight entries.
            If Protoc = CANOPEN And BaudCom2 >= ComboBaud.Items.Count Then
                BaudCom2 = 0
            End If


            ' Other protocols are not clamped. An out-of-range index throws, the empty Catch
            ' swallows it, and the refilled list is left with no selection.
            ComboBaud.SelectedIndex = BaudCom2

        Catch ex As Exception
        End Try
    End Sub

End Class
