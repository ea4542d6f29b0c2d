Namespace My

    Partial Friend Class MyApplication

        Public Sub New()
            SaveMySettingsOnExit = True
        End Sub

        Protected Overrides Sub OnCreateMainForm()
            MainForm = New Global.System.Windows.Forms.Form
            Dim settings = My.Settings
        End Sub
    End Class
End Namespace
