Imports DALROTRO

' Test helper: runs the OBERON server stand-in (stubs/OBERONServer) on a free loopback port, and sets up the
' program's own AppEngine against it the way MAIN.Main and the Settings screen do.
Public Class OberonServerFixture
    Implements IDisposable

    Public Const UserName As String = "pda"
    Public Const UserPassword As String = "pda123"

    Public ReadOnly Port As Integer
    Public ReadOnly Url As String
    Private lc_Process As Process

    Public Sub New()
        Dim lc_Listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        lc_Listener.Start()
        Port = CType(lc_Listener.LocalEndpoint, Net.IPEndPoint).Port
        lc_Listener.Stop()
        Url = "http://127.0.0.1:" & Port & "/data"
        Start()
    End Sub

    ' Starts the server from its data file (a restart starts again from the data) and waits until it listens.
    Public Sub Start()
        Dim lc_Info As New ProcessStartInfo("mono", """" & IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "OBERONServer.exe") & """ " & Port)
        lc_Info.UseShellExecute = False
        lc_Info.RedirectStandardOutput = True
        lc_Process = Process.Start(lc_Info)
        Dim lc_Line As String = lc_Process.StandardOutput.ReadLine()
        If lc_Line Is Nothing OrElse Not lc_Line.Contains("listening") Then Throw New InvalidOperationException("The OBERON server stand-in did not start: " & lc_Line)
    End Sub

    Public Sub [Stop]()
        If lc_Process Is Nothing Then Return
        If Not lc_Process.HasExited Then lc_Process.Kill()
        lc_Process.WaitForExit()
        lc_Process = Nothing
    End Sub

    ' A started AppEngine in MAIN.pb_AppEngine, its settings pointing at the stand-in, logged in as frm_Main.Log_In does.
    Public Function StartApp(Optional ByVal u_Stock As String = "Hlavný sklad") As AppEngine
        IO.File.Delete(IO.Path.Combine(AppConfiguration.GetPath, "ELMELIASale_Settings.xml"))
        MAIN.pb_AppEngine = New AppEngine
        MAIN.pb_AppEngine.Start()
        With MAIN.pb_AppEngine.AppConfiguration.Communication
            .Webservice_URL = Url
            .Webservice_LoginName = UserName
            .Webservice_LoginPassword = UserPassword
            .Webservice_Stock = u_Stock
            .Price_Level = 1
        End With
        With MAIN.pb_AppEngine.OBERONSaleEngine.StockCardInventoryService
            .Url = Url
            Assert.True(.LoginUser(UserName, UserPassword).result)
        End With
        Return MAIN.pb_AppEngine
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If MAIN.pb_AppEngine IsNot Nothing Then MAIN.pb_AppEngine.Dispose()
        MAIN.pb_AppEngine = Nothing
        [Stop]()
    End Sub

End Class
