Namespace My
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.Configuratore_JBOX.SelectCom
        End Sub
    End Class
End Namespace
