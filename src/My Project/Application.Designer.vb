Namespace My

    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.ElnoTix.CycleSettingsForm
        End Sub
    End Class
End Namespace
