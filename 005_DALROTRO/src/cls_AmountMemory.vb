Public Class cls_AmountMemory : Implements IDisposable

#Region " Properties "

    Public ReadOnly Property Items_AmountHistory As List(Of cls_Item_AmountHistory)
        Get
            Return prp_Items_AmountHistory
        End Get
    End Property
    Private prp_Items_AmountHistory As List(Of cls_Item_AmountHistory)

#End Region

#Region " Constructors "

    Public Sub New()
        MyBase.New()

        On Error Resume Next

        prp_Items_AmountHistory = New List(Of cls_Item_AmountHistory)

    End Sub

#End Region

    Public Class cls_Item_AmountHistory

        Public Sub New()
            MyBase.New()
        End Sub

        Public Property Item_ID As String
        Public Property Number As String
        Public Property Item_Name As String
        Public Property Item_ActualAmount As Decimal
        Public Property TotalAmount As List(Of Decimal) = New List(Of Decimal)
        Public Property IncomingAmount As List(Of Decimal) = New List(Of Decimal)

    End Class

#Region " Disposable "

    Private disposedValue As Boolean = False        ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then

            End If

        End If
        Me.disposedValue = True
    End Sub

#Region " IDisposable Support "
    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

#End Region

End Class
