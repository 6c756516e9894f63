' Declares part of a form class that exposes two timers and a tab control as public fields.
Imports System.Drawing.Drawing2D
Imports System.Threading

Partial Public Class FrmJBOX
    Inherits System.Windows.Forms.Form

#Region "Definizione Variabili Form e Funzioni promotos in MDI Parent Form1"

    ''' <summary>
    ''' WithEvents lets methods bind to these fields' events through Handles clauses.
    ''' </summary>
    Public WithEvents Timer1 As System.Windows.Forms.Timer
    Public WithEvents Timer2 As System.Windows.Forms.Timer
    Public WithEvents TabTaratura As System.Windows.Forms.TabControl

#End Region

End Class
