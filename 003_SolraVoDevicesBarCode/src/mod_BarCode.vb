' Declares the mode values and the device contract shared by the wrapper and both providers: open,
' close, error text and a read event.
Option Explicit On

<HideModuleName()> _
Public Module mod_BarCode

    ''' <summary>
    ''' InitializeDevice compares these by equality, not as bit flags.
    ''' </summary>
    Public Enum enm_InitializeMode
        Initialize = 1
        Open = 2
        InitializeAndOpen = 3
    End Enum

    Public Interface IBarCodeDevice

        ReadOnly Property ErrorDescription As String

        Event ev_Read(ByVal u_Text As String, ByVal u_Result As Boolean, ByVal u_ErrMessage As String)
        Function Open() As Boolean
        Function Close() As Boolean

    End Interface

End Module
