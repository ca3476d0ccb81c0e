Imports DALROTRO

<Collection("App")>
Public Class AppStartTests

    Private Shared ReadOnly SettingsFile As String = IO.Path.Combine(AppConfiguration.GetPath, "ELMELIASale_Settings.xml")

    <Fact>
    Public Sub Start_RunsOnDefaults_ThenLoadsWhatWasSaved()
        IO.File.Delete(SettingsFile)
        Using lc_Engine As New AppEngine
            Assert.True(lc_Engine.Start().Result)
            Assert.Equal("", lc_Engine.AppConfiguration.Communication.Webservice_URL & "")
            Assert.True(lc_Engine.AppConfiguration.Communication.Keyboard_show)

            With lc_Engine.AppConfiguration.Communication
                .Webservice_URL = "http://127.0.0.1:9/data"
                .Webservice_LoginName = "pda"
                .Price_Level = 3
                .EnterAmountManually = True
                .Keyboard_show = False
            End With
            Assert.True(lc_Engine.AppConfiguration.Save().Result)
        End Using
        Assert.True(IO.File.Exists(SettingsFile))

        Dim lc_Loaded As New AppConfiguration
        Assert.True(lc_Loaded.Load().Result)
        With lc_Loaded.Communication
            Assert.Equal("http://127.0.0.1:9/data", .Webservice_URL)
            Assert.Equal("pda", .Webservice_LoginName)
            Assert.Equal(3, .Price_Level)
            Assert.True(.EnterAmountManually)
            Assert.False(.Keyboard_show)
        End With
    End Sub

End Class
