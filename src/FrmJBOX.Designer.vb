<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmJBOX
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Friend WithEvents JBOX As System.Windows.Forms.Label
    Friend WithEvents Peso3 As System.Windows.Forms.TextBox
    Friend WithEvents Peso1 As System.Windows.Forms.TextBox
    Friend WithEvents Peso4 As System.Windows.Forms.TextBox
    Friend WithEvents Peso5 As System.Windows.Forms.TextBox
    Friend WithEvents Peso6 As System.Windows.Forms.TextBox
    Friend WithEvents Peso7 As System.Windows.Forms.TextBox
    Friend WithEvents Peso8 As System.Windows.Forms.TextBox
    Friend WithEvents Weight1 As System.Windows.Forms.Label
    Friend WithEvents Weight2 As System.Windows.Forms.Label
    Friend WithEvents Weight3 As System.Windows.Forms.Label
    Friend WithEvents Weight4 As System.Windows.Forms.Label
    Friend WithEvents Weight5 As System.Windows.Forms.Label
    Friend WithEvents Weight6 As System.Windows.Forms.Label
    Friend WithEvents Weight7 As System.Windows.Forms.Label
    Friend WithEvents Weight8 As System.Windows.Forms.Label
    Friend WithEvents Version As System.Windows.Forms.Label
    Friend WithEvents SaveFile As System.Windows.Forms.SaveFileDialog
    Friend WithEvents PesoTotale As System.Windows.Forms.TextBox
    Friend WithEvents WeightTot As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxVisual As System.Windows.Forms.ComboBox
    Friend WithEvents DeadCal As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LabelZero As System.Windows.Forms.Label
    Friend WithEvents ComboBoxCh As System.Windows.Forms.ComboBox
    Friend WithEvents LabelChan As System.Windows.Forms.Label
    Friend WithEvents FSbutton As System.Windows.Forms.Button
    Friend WithEvents Zero_button As System.Windows.Forms.Button
    Friend WithEvents TextBoxFS As System.Windows.Forms.TextBox
    Friend WithEvents NumOfChan As System.Windows.Forms.Label
    Friend WithEvents Datasheet As System.Windows.Forms.TabPage
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextmVFS8 As System.Windows.Forms.TextBox
    Friend WithEvents TextmVFS7 As System.Windows.Forms.TextBox
    Friend WithEvents TextmVFS6 As System.Windows.Forms.TextBox
    Friend WithEvents TextmVFS5 As System.Windows.Forms.TextBox
    Friend WithEvents TextmVFS4 As System.Windows.Forms.TextBox
    Friend WithEvents TextmVFS3 As System.Windows.Forms.TextBox
    Friend WithEvents TextmVFS2 As System.Windows.Forms.TextBox
    Friend WithEvents TextmVFS1 As System.Windows.Forms.TextBox
    Friend WithEvents TextZero8 As System.Windows.Forms.TextBox
    Friend WithEvents TextZero7 As System.Windows.Forms.TextBox
    Friend WithEvents TextZero6 As System.Windows.Forms.TextBox
    Friend WithEvents TextZero5 As System.Windows.Forms.TextBox
    Friend WithEvents TextZero4 As System.Windows.Forms.TextBox
    Friend WithEvents TextZero3 As System.Windows.Forms.TextBox
    Friend WithEvents TextZero2 As System.Windows.Forms.TextBox
    Friend WithEvents TextZero1 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextCapac8 As System.Windows.Forms.TextBox
    Friend WithEvents TextCapac7 As System.Windows.Forms.TextBox
    Friend WithEvents TextCapac6 As System.Windows.Forms.TextBox
    Friend WithEvents TextCapac5 As System.Windows.Forms.TextBox
    Friend WithEvents TextCapac4 As System.Windows.Forms.TextBox
    Friend WithEvents TextCapac3 As System.Windows.Forms.TextBox
    Friend WithEvents TextCapac2 As System.Windows.Forms.TextBox
    Friend WithEvents CalButton As System.Windows.Forms.Button
    Friend WithEvents TextCapac1 As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents SaveCal As System.Windows.Forms.TabPage
    Friend WithEvents FineButton As System.Windows.Forms.Button
    Friend WithEvents SalvaButton As System.Windows.Forms.Button
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel5 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents DelayButton As System.Windows.Forms.Button
    Friend WithEvents Ritardo As System.Windows.Forms.Label
    Friend WithEvents ValDivButton As System.Windows.Forms.Button
    Friend WithEvents ComboBoxVD As System.Windows.Forms.ComboBox
    Friend WithEvents ValDiv As System.Windows.Forms.Label
    Friend WithEvents FilterButton As System.Windows.Forms.Button
    Friend WithEvents Filtro As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents SetAddress As System.Windows.Forms.Button
    Friend WithEvents RateButton As System.Windows.Forms.Button
    Friend WithEvents ComboBoxRate As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Output As System.Windows.Forms.Label
    Friend WithEvents ComboBaud As System.Windows.Forms.ComboBox
    Friend WithEvents SetBaud As System.Windows.Forms.Button
    Friend WithEvents SetChButton As System.Windows.Forms.Button
    Friend WithEvents DisconnectButton As System.Windows.Forms.Button
    Friend WithEvents SaveButton As System.Windows.Forms.Button
    Friend WithEvents EscButton As System.Windows.Forms.Button
    Friend WithEvents BootButton As System.Windows.Forms.Button
    Friend WithEvents LoadButton As System.Windows.Forms.Button
    Friend WithEvents ZeroFSButt As System.Windows.Forms.Button
    Friend WithEvents EnableButton As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel6 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OpenFile As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Peso2 As System.Windows.Forms.TextBox
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LinguaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ManualeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EsciToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EnglishToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PolskiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PanelSettings As System.Windows.Forms.Panel
    Friend WithEvents Butt_ReadIP As System.Windows.Forms.Button
    Friend WithEvents Butt_ProgIP As System.Windows.Forms.Button
    Friend WithEvents BoxMusk4 As System.Windows.Forms.TextBox
    Friend WithEvents BoxMusk3 As System.Windows.Forms.TextBox
    Friend WithEvents BoxMusk2 As System.Windows.Forms.TextBox
    Friend WithEvents BoxMusk1 As System.Windows.Forms.TextBox
    Friend WithEvents Subnet As System.Windows.Forms.Label
    Friend WithEvents BoxIP4 As System.Windows.Forms.TextBox
    Friend WithEvents BoxIP3 As System.Windows.Forms.TextBox
    Friend WithEvents BoxIP2 As System.Windows.Forms.TextBox
    Friend WithEvents BoxIP1 As System.Windows.Forms.TextBox
    Friend WithEvents Address_IP As System.Windows.Forms.Label
    Friend WithEvents PanelDim As System.Windows.Forms.Panel
    Friend WithEvents Butt_Read_Area As System.Windows.Forms.Button
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Butt_Prog_Area As System.Windows.Forms.Button
    Friend WithEvents ComboOUT_Area As System.Windows.Forms.ComboBox
    Friend WithEvents ComboIN_Area As System.Windows.Forms.ComboBox
    Friend WithEvents Lab_Output As System.Windows.Forms.Label
    Friend WithEvents Lab_Input As System.Windows.Forms.Label
    Friend WithEvents TextBoxMem As System.Windows.Forms.TextBox
    Friend WithEvents SaveEscButton As System.Windows.Forms.Button
    Friend WithEvents Canale As System.Windows.Forms.Label
    Friend WithEvents PanelEthernet As System.Windows.Forms.Panel
    Friend WithEvents SetPDT404 As System.Windows.Forms.Button
    Friend WithEvents ComboBoxCmp As System.Windows.Forms.ComboBox
    Friend WithEvents Compatibilita As System.Windows.Forms.Label
    Friend WithEvents SetFormat As System.Windows.Forms.Button
    Friend WithEvents ComboFormat As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Private w As System.Management.ManagementEventWatcher
End Class
