''' <summary>
''' Runs the application's real entry point and checks that shutdown saves settings exactly once,
''' counting SettingsSaving events on the default settings instance while a timer closes the first
''' open form after 200 ms.
''' </summary>
Public Class AppTests
    <Fact>
    Public Sub StartsShowsMainFormAndSavesSettingsOnceAtShutdown()
        Dim saves = 0
        Assert.Same(Global.My.MySettings.Default, Global.My.Settings)
        AddHandler Global.My.Settings.SettingsSaving, Sub() saves += 1
        Dim closer As New System.Windows.Forms.Timer With {.Interval = 200, .Enabled = True}
        AddHandler closer.Tick, Sub() Global.My.Application.OpenForms(0).Close()
        ' Main runs the message loop until the form closes, so the save counter and the closing
        ' timer must be hooked up before this call.
        Global.My.MyApplication.Main(New String() {})
        Assert.Equal(1, saves)
    End Sub
End Class
