''' <summary>
''' Runs the application with no arguments, exits it once its message loop goes idle, and checks
''' that settings were saved exactly once.
''' </summary>
Public Class StartTests

    <Xunit.Fact>
    Public Sub ClosingTheMainWindowSavesTheSettingsOnce()
        Dim saves = 0
        AddHandler Global.My.Settings.SettingsSaving, Sub() saves += 1
        ' Exiting on the first idle lets Run return without user input.
        AddHandler Windows.Forms.Application.Idle, Sub() Windows.Forms.Application.Exit()
        Global.My.Application.Run(New String() {})
        Xunit.Assert.Equal(1, saves)
    End Sub
End Class
