<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Program
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.OpenButton = New System.Windows.Forms.Button()
        Me.TextFile = New System.Windows.Forms.TextBox()
        Me.ProgrVerButton = New System.Windows.Forms.Button()
        Me.ProgrButton = New System.Windows.Forms.Button()
        Me.OpenFile = New System.Windows.Forms.OpenFileDialog()
        Me.Scritta = New System.Windows.Forms.Label()
        Me.Indirizzo = New System.Windows.Forms.Label()
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ReturnButton = New System.Windows.Forms.Button()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'OpenButton
        '
        Me.OpenButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OpenButton.Location = New System.Drawing.Point(12, 181)
        Me.OpenButton.Name = "OpenButton"
        Me.OpenButton.Size = New System.Drawing.Size(105, 58)
        Me.OpenButton.TabIndex = 0
        Me.OpenButton.Text = "Open"
        Me.OpenButton.UseVisualStyleBackColor = True
        '
        'TextFile
        '
        Me.TextFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextFile.Location = New System.Drawing.Point(123, 197)
        Me.TextFile.Name = "TextFile"
        Me.TextFile.Size = New System.Drawing.Size(616, 29)
        Me.TextFile.TabIndex = 1
        '
        'ProgrVerButton
        '
        Me.ProgrVerButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProgrVerButton.Location = New System.Drawing.Point(190, 47)
        Me.ProgrVerButton.Name = "ProgrVerButton"
        Me.ProgrVerButton.Size = New System.Drawing.Size(162, 98)
        Me.ProgrVerButton.TabIndex = 2
        Me.ProgrVerButton.Text = "Program and Verify"
        Me.ProgrVerButton.UseVisualStyleBackColor = True
        '
        'ProgrButton
        '
        Me.ProgrButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ProgrButton.Location = New System.Drawing.Point(437, 47)
        Me.ProgrButton.Name = "ProgrButton"
        Me.ProgrButton.Size = New System.Drawing.Size(162, 98)
        Me.ProgrButton.TabIndex = 3
        Me.ProgrButton.Text = "Program"
        Me.ProgrButton.UseVisualStyleBackColor = True
        '
        'OpenFile
        '
        Me.OpenFile.FileName = "OpenFileDialog1"
        Me.OpenFile.Filter = "s19|*.s19"
        '
        'Scritta
        '
        Me.Scritta.AutoSize = True
        Me.Scritta.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Scritta.Location = New System.Drawing.Point(292, 242)
        Me.Scritta.Name = "Scritta"
        Me.Scritta.Size = New System.Drawing.Size(222, 37)
        Me.Scritta.TabIndex = 5
        Me.Scritta.Text = "Programming"
        '
        'Indirizzo
        '
        Me.Indirizzo.AutoSize = True
        Me.Indirizzo.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Indirizzo.Location = New System.Drawing.Point(322, 290)
        Me.Indirizzo.Name = "Indirizzo"
        Me.Indirizzo.Size = New System.Drawing.Size(105, 25)
        Me.Indirizzo.TabIndex = 6
        Me.Indirizzo.Text = "Address:"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'ReturnButton
        '
        Me.ReturnButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ReturnButton.Location = New System.Drawing.Point(680, 296)
        Me.ReturnButton.Name = "ReturnButton"
        Me.ReturnButton.Size = New System.Drawing.Size(105, 58)
        Me.ReturnButton.TabIndex = 7
        Me.ReturnButton.Text = "Return"
        Me.ReturnButton.UseVisualStyleBackColor = True
        '
        'Timer2
        '
        Me.Timer2.Interval = 1
        '
        'Program
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(797, 366)
        Me.Controls.Add(Me.ReturnButton)
        Me.Controls.Add(Me.Indirizzo)
        Me.Controls.Add(Me.Scritta)
        Me.Controls.Add(Me.ProgrButton)
        Me.Controls.Add(Me.ProgrVerButton)
        Me.Controls.Add(Me.TextFile)
        Me.Controls.Add(Me.OpenButton)
        Me.Name = "Program"
        Me.Text = "JBOX Programmer"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents OpenButton As System.Windows.Forms.Button
    Friend WithEvents TextFile As System.Windows.Forms.TextBox
    Friend WithEvents ProgrVerButton As System.Windows.Forms.Button
    Friend WithEvents ProgrButton As System.Windows.Forms.Button
    Friend WithEvents OpenFile As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Scritta As System.Windows.Forms.Label
    Friend WithEvents Indirizzo As System.Windows.Forms.Label
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Public WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ReturnButton As System.Windows.Forms.Button
    Friend WithEvents Timer2 As System.Windows.Forms.Timer

End Class
