' Checks how AppEngine starts and keeps its settings. With no settings file it runs on defaults;
' changed communication settings are saved to a file under AppConfiguration.GetPath and read back
' by a separate AppConfiguration. A second test follows the engine's periodic connection check
' while the server is stopped and restarted.
Imports DALROTRO

<Collection("App")>
Public Class AppStartTests

    ''' <summary>
    ''' The file that Save writes and Load reads; deleting it first forces the defaults.
    ''' </summary>
    Private Shared ReadOnly SettingsFile As String = IO.Path.Combine(AppConfiguration.GetPath, "ELMELIASale_Settings.xml")

    <Fact>
    Public Sub Start_RunsOnDefaults_ThenLoadsWhatWasSaved()
        IO.File.Delete(SettingsFile)
        Using lc_Engine As New AppEngine
            Assert.True(lc_Engine.Start().Result)
            ' Appending "" turns a Nothing URL into "", so a default of either Nothing or empty
            ' passes.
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
        ' Checked after the engine is disposed: the saved file does not depend on the engine
        ' staying alive.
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

    ''' <summary>
    ''' Drains the reported states until the wanted one arrives and skips any others still queued.
    ''' Each take waits at most 15 s, so a check that never comes fails the test instead of hanging
    ''' it.
    ''' </summary>
    Private Shared Sub WaitFor(ByVal u_States As Concurrent.BlockingCollection(Of TriState), ByVal u_Wanted As TriState)
        Dim lc_State As TriState
        Do
            Assert.True(u_States.TryTake(lc_State, 15000), "no connection check in 15 s, waiting for " & u_Wanted.ToString)
        Loop Until lc_State = u_Wanted
    End Sub

    <Fact>
    Public Sub ConnectionCheck_FollowsTheServer()
        Using lc_Server As New OberonServerFixture
            Dim lc_States As New Concurrent.BlockingCollection(Of TriState)
            Dim lc_Engine As AppEngine = lc_Server.StartApp()
            ' The handler only queues the state, and the test thread blocks on the
            ' BlockingCollection until the handler adds one.
            AddHandler lc_Engine.ev_WebServiceConnection, Sub(u_State As TriState) lc_States.Add(u_State)

            WaitFor(lc_States, TriState.True)
            ' Stopping the fixture must turn a later report to False, and starting it again must
            ' turn one back to True.
            lc_Server.Stop()
            WaitFor(lc_States, TriState.False)
            lc_Server.Start()
            WaitFor(lc_States, TriState.True)
        End Using
    End Sub

End Class
