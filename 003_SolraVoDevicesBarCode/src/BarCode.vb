''' <summary>
''' Wraps one of two scanner providers behind the shared device interface. The constructor picks the
''' provider from a device-type value, and Open, Close, ErrorDescription and read events are
''' forwarded to it. The shared helpers translate between display names and device types by list
''' position. InitializeDevice runs construction and opening in the requested order, turning each
''' failure into a message box and a False result. Dispose detaches the event relay and disposes the
''' provider, after which the forwarding members have no provider to call.
''' </summary>
Public Class BarCode
    Implements mod_BarCode.IBarCodeDevice
    Implements IDisposable

    ''' <summary>
    ''' Holds the provider chosen in the constructor; it is Nothing only after Dispose, because
    ''' every other device type makes the constructor throw.
    ''' </summary>
    Private WithEvents lcObjE_IBarCode As mod_BarCode.IBarCodeDevice = Nothing
    Public Event ev_Read(ByVal u_Text As String, ByVal u_Result As Boolean, ByVal u_ErrMessage As String) Implements mod_BarCode.IBarCodeDevice.ev_Read

    ''' <summary>
    ''' GetDeviceType and GetDeviceName treat these numeric values as positions in GetDeviceList, so
    ''' reordering either side changes the mapping; only Symbol_MC70 and Honeywell_DX get a provider
    ''' in the constructor.
    ''' </summary>
    Public Enum enm_DeviceTypes
        Unknown = 0
        KeyboardEmulation
        Symbol_MC70
        Honeywell_DX
        AUTO = 5
        HTTscanner
    End Enum

    Private prp_DeviceType As enm_DeviceTypes = enm_DeviceTypes.Unknown
    ReadOnly Property DeviceType() As enm_DeviceTypes
        Get
            Return prp_DeviceType
        End Get
    End Property

    ''' <summary>
    ''' Passes through the provider's text, which is set only when its Open fails and is not cleared
    ''' by a later successful Open.
    ''' </summary>
    ReadOnly Property ErrorDescription() As String Implements mod_BarCode.IBarCodeDevice.ErrorDescription
        Get
            Return lcObjE_IBarCode.ErrorDescription
        End Get
    End Property

    ''' <summary>
    ''' KeyboardEmulation and every other type without a provider throw NotSupportedException, so a
    ''' constructed instance always has a provider.
    ''' </summary>
    Public Sub New(ByVal u_DeviceType As enm_DeviceTypes)
        prp_DeviceType = u_DeviceType

        Select Case prp_DeviceType
            Case enm_DeviceTypes.KeyboardEmulation
                Throw New System.NotSupportedException("Snímač v režime emulácie klávesnice nie je možné (potrebné) inicializovať.")

            Case enm_DeviceTypes.Symbol_MC70
                lcObjE_IBarCode = New Providers.Symbol_MC70

            Case enm_DeviceTypes.Honeywell_DX
                lcObjE_IBarCode = New Providers.Honeywell_DX

            Case Else
                Throw New NotSupportedException("Unknown BarCode device type.")
        End Select

    End Sub

    Private Sub lcObjE_IBarCode_ev_Read(ByVal u_Text As String, ByVal u_Result As Boolean, ByVal u_ErrMessage As String) Handles lcObjE_IBarCode.ev_Read
        ' Exceptions thrown by subscribers are swallowed here, so they do not propagate back into
        ' the provider's read callback.
        On Error Resume Next
        RaiseEvent ev_Read(u_Text, u_Result, u_ErrMessage)
    End Sub

    Public Function Open() As Boolean Implements mod_BarCode.IBarCodeDevice.Open
        Return lcObjE_IBarCode.Open
    End Function

    Public Function Close() As Boolean Implements mod_BarCode.IBarCodeDevice.Close
        Return lcObjE_IBarCode.Close
    End Function

    ''' <summary>
    ''' Returns True only when every step the mode asks for succeeded. Initialize keeps an existing
    ''' urf_BarCode and creates one only when it is Nothing. Open skips construction.
    ''' InitializeAndOpen runs both steps in that order. Unknown and KeyboardEmulation are rejected
    ''' with a message before anything else. On Error Resume Next turns constructor and Open
    ''' exceptions into Err values that the checks below inspect.
    ''' </summary>
    Public Shared Function InitializeDevice(ByVal u_DeviceType As enm_DeviceTypes, ByRef urf_BarCode As BarCode,
                                            ByVal u_InitializeMode As mod_BarCode.enm_InitializeMode) As Boolean
        On Error Resume Next
        InitializeDevice = False

        If u_DeviceType = BarCode.enm_DeviceTypes.Unknown Then
            MsgBox("Nie je definovaný typ snímača čiarového kódu.", MsgBoxStyle.Critical)
            Exit Function
        End If

        If u_DeviceType = BarCode.enm_DeviceTypes.KeyboardEmulation Then
            MsgBox("Snímač v režime emulácie klávesnice nie je možné (potrebné) inicializovať.", MsgBoxStyle.Critical)
            Exit Function
        End If

        If u_InitializeMode = mod_BarCode.enm_InitializeMode.Initialize Or u_InitializeMode = mod_BarCode.enm_InitializeMode.InitializeAndOpen Then

            If urf_BarCode Is Nothing Then urf_BarCode = New BarCode(u_DeviceType)

            If Err.Number <> 0 Then
                ' Error 438 for the Symbol type gets a message naming a missing support file; any
                ' other error shows its description and number.
                If u_DeviceType = enm_DeviceTypes.Symbol_MC70 And Err.Number = 438 Then
                    MsgBox("Chyba pri inicializácii objektu snímača čiarového kódu." & vbCrLf & vbCrLf & _
                           "Súbor 'Symbol.BarCode.Design' potrebný pre komunikáciu so zariadením neexistuje, súbor je možné stiahnuť zo stránky 'www.vendor.example'.", MsgBoxStyle.Critical)
                    Exit Function
                Else
                    MsgBox("Chyba pri inicializácii objektu snímača čiarového kódu." & vbCrLf & vbCrLf & _
                           Err.Description & vbCrLf & CStr(Err.Number), MsgBoxStyle.Critical)
                    Exit Function
                End If
            ElseIf u_InitializeMode = mod_BarCode.enm_InitializeMode.Initialize Then
                InitializeDevice = True
            End If

        End If

        ' Resets Err so the open step's check sees only errors raised by Open itself.
        Err.Clear()

        If u_InitializeMode = mod_BarCode.enm_InitializeMode.Open Or u_InitializeMode = mod_BarCode.enm_InitializeMode.InitializeAndOpen Then

            Dim lcOpened As Boolean = True
            ' When urf_BarCode is Nothing, no open is attempted and lcOpened stays True, so the
            ' step counts as passed.
            If Not urf_BarCode Is Nothing Then lcOpened = urf_BarCode.Open()

            If Err.Number <> 0 OrElse Not lcOpened Then
                MsgBox("Chyba pri otvorení komunikácie so snímačom čiarových kódov." & vbCrLf & vbCrLf & _
                       Err.Description, MsgBoxStyle.Critical)
                Exit Function
            ElseIf u_InitializeMode = mod_BarCode.enm_InitializeMode.Open Then
                InitializeDevice = True
            End If

        End If

        ' InitializeAndOpen becomes True only here, after both steps ran without an early exit.
        If u_InitializeMode = mod_BarCode.enm_InitializeMode.InitializeAndOpen Then
            InitializeDevice = True
        Else
        End If

    End Function

    ''' <summary>
    ''' The index of each entry is read as an enm_DeviceTypes value, so the empty first entry stands
    ''' for Unknown (0).
    ''' </summary>
    Public Shared Function GetDeviceList() As List(Of String)
        ' Vráti zoznam snímačov čiarových kódov podporovaných v knižnici.

        On Error Resume Next
        Dim lcItems As New List(Of String)

        With lcItems
            .Add("")
            .Add("Keyboard emulation")
            .Add("SYMBOL MC70 Series")
            .Add("Honeywell DX")
            .Add("Unitech PA69x")
        End With

        Return lcItems
    End Function

    Public Shared Function GetDeviceType(ByVal u_Name As String) As enm_DeviceTypes
        On Error Resume Next
        ' An empty name skips the lookup and returns Unknown.
        If u_Name = String.Empty Then GoTo exitfn_unknown

        Dim lcIndex As Integer = -1
        Dim lcDeviceList As List(Of String) = GetDeviceList()

        lcIndex = lcDeviceList.IndexOf(u_Name)

        ' IndexOf gives -1 for an unlisted name and 0 for the empty entry. On Error Resume Next
        ' steps past the Throw, so control reaches the GoTo and Unknown is returned. Example:
        ' 'Honeywell DX' is at index 3 and becomes Honeywell_DX.
        If lcIndex < 1 Then
            Throw New Exception("Nepodporované zariadenie.")
            GoTo exitfn_unknown
        Else
        End If

        Return CType(lcIndex, enm_DeviceTypes)
exitfn_unknown:
        Return enm_DeviceTypes.Unknown

    End Function

    Public Shared Function GetDeviceName(ByVal u_DeviceType As enm_DeviceTypes) As String
        On Error Resume Next
        Dim lcDeviceList As List(Of String) = GetDeviceList()

        ' For out-of-range values, On Error Resume Next steps past the Throw and lands on Return
        ' "", so only values 0 to 4 yield a name; for example, 1 gives 'Keyboard emulation'.
        If CType(u_DeviceType, Integer) < 0 OrElse lcDeviceList.Count - 1 < CType(u_DeviceType, Integer) Then
            Throw New Exception("Nepodporované zariadenie.")
            Return ""
        Else
        End If

        Return lcDeviceList.Item(CType(u_DeviceType, Integer))

    End Function
    Private Function PredicateOfString(ByVal u_Item As String) As Boolean
    End Function
#Region " IDisposable Support "
    'This code added by Visual Basic to correctly implement the disposable pattern.
    Private disposedValue As Boolean = False        ' To detect redundant calls
    ''' <summary>
    ''' Cleanup runs whether or not disposing is True. The relay is detached before the provider is
    ''' disposed, so the provider's later events no longer reach this instance. The cast relies on
    ''' both providers implementing IDisposable.
    ''' </summary>
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If

            If Not lcObjE_IBarCode Is Nothing Then
                RemoveHandler lcObjE_IBarCode.ev_Read, AddressOf lcObjE_IBarCode_ev_Read
                DirectCast(lcObjE_IBarCode, IDisposable).Dispose()
            End If
            lcObjE_IBarCode = Nothing
        End If
        ' Set outside the check so repeated calls skip the cleanup.
        Me.disposedValue = True
    End Sub
    ' Tento kód je pridaný programom Visual Basic v záujme správnej implementácie vzoru jednorazového použitia.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Nemeňte tento kód. V metóde Dispose(disposing As Boolean), vyššie, vložte kód na vyčistenie.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
