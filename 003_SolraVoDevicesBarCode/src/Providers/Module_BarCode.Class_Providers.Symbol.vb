' Adapts the Symbol barcode reader to the shared device interface. Open creates the reader once
' and enables scanning. Close disables the reader without releasing it, and OnRead results are
' forwarded as ev_Read. Dispose detaches the handler, then disables and disposes the reader.
Imports SB = Symbol.Barcode

Namespace Providers
    Public Class Symbol_MC70
        Implements mod_BarCode.IBarCodeDevice
        Implements IDisposable

        Private WithEvents lc_BarCode_Reader As SB.Barcode = Nothing
        Public Event ev_Read(ByVal u_Text As String, ByVal u_Result As Boolean, ByVal u_ErrMessage As String) Implements mod_BarCode.IBarCodeDevice.ev_Read

        Private prp_ErrorDescription As String = ""
        Public ReadOnly Property ErrorDescription() As String Implements mod_BarCode.IBarCodeDevice.ErrorDescription
            Get
                Return prp_ErrorDescription
            End Get
        End Property

        ''' <summary>
        ''' Returns True on success. After an exception, the message is stored and control jumps
        ''' past Return, so the function yields its default False. The reader is created only on the
        ''' first call.
        ''' </summary>
        Public Function Open() As Boolean Implements mod_BarCode.IBarCodeDevice.Open
            Try
                If lc_BarCode_Reader Is Nothing Then lc_BarCode_Reader = New SB.Barcode
                lc_BarCode_Reader.EnableScanner = True
            Catch ex As Exception
                prp_ErrorDescription = "Otvorenie komunikácie zlyhalo. " & ex.Message
                GoTo exitproc
            End Try

            Return True
exitproc:
        End Function

        Public Function Close() As Boolean Implements mod_BarCode.IBarCodeDevice.Close
            On Error Resume Next
            ' Keeping the reader lets a later Open re-enable it; Close reports True in every case.
            If Not lc_BarCode_Reader Is Nothing Then lc_BarCode_Reader.EnableScanner = False

            Return True
        End Function

        Private Sub lcObjE_BarCode_Symbol_MC70_OnRead(ByVal sender As Object, ByVal readerData As SB.ReaderData) Handles lc_BarCode_Reader.OnRead
            On Error Resume Next
            ' Any non-success result is raised with empty read text and the reader's Text as the
            ' error message.
            If readerData.Result = Symbol.Results.SUCCESS Then
                RaiseEvent ev_Read(readerData.Text, True, "")
            Else
                RaiseEvent ev_Read("", False, CType(readerData.Text, String))
            End If
        End Sub

        Private disposedValue As Boolean = False        ' To detect redundant calls

        ' IDisposable
        Protected Overridable Sub Dispose(ByVal disposing As Boolean)
            If Not Me.disposedValue Then
                If disposing Then
                End If

                If Not lc_BarCode_Reader Is Nothing Then
                    ' The handler is removed first, so reads arriving while the reader is disabled
                    ' and disposed are not forwarded.
                    RemoveHandler lc_BarCode_Reader.OnRead, AddressOf lcObjE_BarCode_Symbol_MC70_OnRead
                    With lc_BarCode_Reader
                        .EnableScanner = False
                        .Dispose()
                    End With
                End If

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
