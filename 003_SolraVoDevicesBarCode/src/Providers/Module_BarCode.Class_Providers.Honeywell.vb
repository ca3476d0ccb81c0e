' Adapts a Honeywell decoding control to the shared device interface. Open creates the control on
' first use and configures trigger, feedback, symbologies and decode mode. Close only disables the
' control, so a later Open reuses the same instance. Decode events become ev_Read calls, and the
' text of an Open failure is kept for ErrorDescription. Dispose disables and releases the control.
Option Explicit On

Imports Honeywell.DataCollection.WinCE.Decoding

Namespace Providers
    Public Class Honeywell_DX
        Implements mod_BarCode.IBarCodeDevice
        Implements IDisposable

        Private WithEvents lc_BarCode_Reader As DecodeControl = Nothing
        Public Event ev_Read(ByVal u_Text As String, ByVal u_Result As Boolean, ByVal u_ErrMessage As String) Implements mod_BarCode.IBarCodeDevice.ev_Read

        Private prp_ErrorDescription As String = ""
        Public ReadOnly Property ErrorDescription() As String Implements mod_BarCode.IBarCodeDevice.ErrorDescription
            Get
                Return prp_ErrorDescription
            End Get
        End Property

        ''' <summary>
        ''' Returns True after configuring. On an exception, the message is stored and the jump past
        ''' Return leaves the function's default False.
        ''' </summary>
        Public Function Open() As Boolean Implements mod_BarCode.IBarCodeDevice.Open
            Try
                ' Created once; calls after Close re-enable and reconfigure the existing control.
                If lc_BarCode_Reader Is Nothing Then lc_BarCode_Reader = New DecodeControl()
                lc_BarCode_Reader.Enabled = True
                lc_BarCode_Reader.AutoScan = True
                lc_BarCode_Reader.AutoLEDs = True
                lc_BarCode_Reader.TriggerKey = TriggerKeyEnum.Special4
                lc_BarCode_Reader.AutoSounds = True
                lc_BarCode_Reader.AudioMode = Honeywell.DataCollection.Decoding.AudioDevice.Both

                ' Every symbology is turned on, together with continuous best-effort decoding.
                lc_BarCode_Reader.EnableSymbology(Honeywell.DataCollection.Decoding.SymID.AllSymbologies, True)
                lc_BarCode_Reader.DecodeMode = Honeywell.DataCollection.Decoding.DecodeMode.ContinuousBestEffort
                lc_BarCode_Reader.Name = "ctl"
            Catch ex As Exception
                prp_ErrorDescription = "Otvorenie komunikácie zlyhalo. " & ex.Message
                GoTo exitproc
            End Try

            Return True
exitproc:
        End Function

        Public Function Close() As Boolean Implements mod_BarCode.IBarCodeDevice.Close
            On Error Resume Next
            ' The control is kept so a later Open can reuse it; Close reports True even when
            ' nothing was opened.
            If Not lc_BarCode_Reader Is Nothing Then lc_BarCode_Reader.Enabled = False

            Return True
        End Function

        Private Sub lcObjE_BarCode_DecodeEvent(ByVal sender As Object, ByVal e As Honeywell.DataCollection.Decoding.DecodeBase.DecodeEventArgs) Handles lc_BarCode_Reader.DecodeEvent

            On Error Resume Next
            ' Success passes the decoded text. A Failure result raises nothing. Any other result
            ' reports pchMessage as the error text, with empty read text.
            If e.DecodeResults.rResult = Honeywell.DataCollection.Decoding.Result.Success Then
                RaiseEvent ev_Read(e.DecodeResults.pchMessage, True, "")
            ElseIf e.DecodeResults.rResult = Honeywell.DataCollection.Decoding.Result.Failure Then
            Else
                RaiseEvent ev_Read("", False, e.DecodeResults.pchMessage)
            End If
        End Sub

        Private disposedValue As Boolean = False        ' To detect redundant calls

        ' IDisposable
        Protected Overridable Sub Dispose(ByVal disposing As Boolean)
            If Not Me.disposedValue Then
                If disposing Then
                End If

                If Not lc_BarCode_Reader Is Nothing Then
                    With lc_BarCode_Reader
                        .Enabled = False
                        .Dispose()
                    End With
                End If

                ' Assigning Nothing to the WithEvents field also detaches the DecodeEvent handler.
                lc_BarCode_Reader = Nothing
            End If
            Me.disposedValue = True
        End Sub

#Region " IDisposable Support "
        'This code added by Visual Basic to correctly implement the disposable pattern.
        Public Sub Dispose() Implements IDisposable.Dispose
            ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
            Dispose(True)
            GC.SuppressFinalize(Me)
        End Sub
#End Region

    End Class
End Namespace
