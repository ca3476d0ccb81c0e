' Holds the application's sale engine and configuration, loads the configuration on Start and then
' runs a background thread that checks the configured web service every five seconds, reporting
' the outcome through an event. The constructor creates both objects, Start launches the polling,
' and Dispose stops the thread and releases both objects. Dispose and the polling loop share the
' disposed flag.
Imports DALROTRO.OBERON_WebService
Imports SolraVo.Basic.Exceptions.mod_Exceptions



Public Class AppEngine : Implements IDisposable

#Region " Properties "

    Public ReadOnly Property OBERONSaleEngine As OBERONSaleEngine
        Get
            Return prp_OBERONSaleEngine
        End Get
    End Property
    Private prp_OBERONSaleEngine As OBERONSaleEngine

    Public ReadOnly Property AppConfiguration As AppConfiguration
        Get
            Return prp_AppConfiguration
        End Get
    End Property
    Private prp_AppConfiguration As AppConfiguration

#End Region

#Region " Methods "

    ''' <summary>
    ''' If Load reports Result False, its object is returned unchanged and no thread starts.
    ''' Otherwise the polling thread is started and the default result is returned with Result set
    ''' True.
    ''' </summary>
    Public Function Start() As ZalvonoException

        On Error Resume Next

        Dim v_Result As ZalvonoException = Nothing
        Dim lc_Result As ZalvonoException = GetDefault()

        v_Result = AppConfiguration.Load()
        If Not (v_Result.Result) Then
            lc_Result = v_Result
            Return lc_Result
        End If

        lc_Thread_Read = New Threading.Thread(AddressOf z_TestConnection)
        lc_Thread_Read.Name = "WebServiceConnection"
        ' Background thread, so it does not keep the process alive at exit.
        lc_Thread_Read.IsBackground = True
        lc_Thread_Read.Start()

        lc_Result.Result = True

        Return lc_Result

    End Function

#End Region

#Region " Test connection for WebService "

    Private Sub z_TestConnection()

        On Error Resume Next

        Dim v_Result As VersionInfo

        Dim svc As OBERONService = New OBERONService(8000)

        Do While True

            ' With an empty URL no event is raised, but the loop keeps sleeping and re-reading the
            ' configuration, so a URL set later is picked up.
            If AppConfiguration.Communication.Webservice_URL = String.Empty Then

            Else

                svc.Url = AppConfiguration.Communication.Webservice_URL

                ' If this call throws, Resume Next skips the assignment and v_Result stays Nothing
                ' from the reset below, so the failure is reported as False.
                v_Result = svc.GetVersion()

                If Not v_Result Is Nothing Then
                    RaiseEvent ev_WebServiceConnection(TriState.True)
                Else
                    RaiseEvent ev_WebServiceConnection(TriState.False)
                End If

            End If

            Threading.Thread.Sleep(5000)

            ' The flag is checked after the sleep, so a disposed loop can run up to five more
            ' seconds unless the abort stops it first.
            If disposedValue Then Exit Do

            v_Result = Nothing

        Loop

    End Sub

    ''' <summary>
    ''' Raised on the polling thread, not the thread that called Start.
    ''' </summary>
    Public Event ev_WebServiceConnection(ByVal u_IsConnection As TriState)
#End Region

#Region " Disposable "

    Public Sub New()
        MyBase.New()

        prp_OBERONSaleEngine = New OBERONSaleEngine()
        prp_AppConfiguration = New AppConfiguration()

    End Sub

    Private disposedValue As Boolean = False        ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)

        If Not Me.disposedValue Then

            If disposing Then

            End If


            On Error Resume Next

            ' Set before Abort so the loop also ends on its own check. If Start never ran, the
            ' thread is Nothing and Resume Next skips the two calls.
            Me.disposedValue = True
            lc_Thread_Read.Abort()
            lc_Thread_Read.Join()

            If Not prp_OBERONSaleEngine Is Nothing Then
                prp_OBERONSaleEngine.Dispose()
                prp_OBERONSaleEngine = Nothing
            End If

            If Not prp_AppConfiguration Is Nothing Then
                prp_AppConfiguration.Dispose()
                prp_AppConfiguration = Nothing
            End If

        End If
        Me.disposedValue = True

    End Sub

    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

#End Region

    Private lc_Thread_Read As Threading.Thread = Nothing

End Class
