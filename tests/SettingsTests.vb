''' <summary>
''' Checks that the project settings return two fixed connection strings, and that the application's
''' shutdown step raises the settings-saving event only while saving on exit is enabled.
''' </summary>
Public Class SettingsTests

    <Fact>
    Public Sub SettingsGiveBothConnectionStrings()
        Assert.Equal("server=localhost;User Id=root;database=mysql", My.Settings.mysqlConnectionString)
        Assert.Equal("server=db.concerts.example;User Id=concertuser;database=drabeza_concerts", My.Settings.drabeza_concertsConnectionString)
    End Sub

    <Fact>
    Public Sub ShutdownSavesSettingsOnlyWhileSaveMySettingsOnExit()
        Dim saved = 0
        AddHandler My.Settings.SettingsSaving, Sub() saved += 1
        Dim app = My.MyProject.Application
        ' The shutdown method is protected, so reflection is the only way to call it here.
        Dim onShutdown = GetType(Microsoft.VisualBasic.ApplicationServices.WindowsFormsApplicationBase).GetMethod("OnShutdown", BindingFlags.NonPublic Or BindingFlags.Instance)
        onShutdown.Invoke(app, Nothing)
        Assert.Equal(1, saved)
        app.SaveMySettingsOnExit = False
        ' With saving disabled, this second shutdown must leave the count at 1.
        onShutdown.Invoke(app, Nothing)
        Assert.Equal(1, saved)
    End Sub
End Class
