' Holds a list of orders behind ICollection(Of cls_Order) and raises ev_ItemChange after each
' successful Add, Remove or Clear so listeners can follow changes. The collection owns its orders:
' Clear and Remove dispose them, while Remove_OrderList only empties the list. Errors are
' swallowed, so callers learn of failure only through the Remove result or an unchanged Count.
' ItemByIndex and ToList give index-based access and a snapshot list for data binding.
Imports SolraVo
Imports SolraVo.Basic.Exceptions
Imports SolraVo.Basic.Events

Public Class OrderIssued : Implements ICollection(Of cls_Order)

    Private lc_Orders As List(Of cls_Order) = Nothing
    Private lc_IsReadOnly As Boolean = False

    Public prp_BusinessPartner As OBERONSaleEngine.BusinessPartner

    Public Event ev_ItemChange(ByVal u_enm_Action As enm_Action, ByVal u_cls_Order As cls_Order)

    Public Sub on_ItemChange(ByVal u_enm_Action As enm_Action, ByVal u_cls_Order As cls_Order)
        RaiseEvent ev_ItemChange(u_enm_Action, u_cls_Order)
    End Sub

    Public Sub New()
        lc_Orders = New List(Of cls_Order)
    End Sub


    ''' <summary>
    ''' The event fires only after the order is in the list; if a handler throws, the exception is
    ''' swallowed and the order stays added.
    ''' </summary>
    Public Sub Add(ByVal item As cls_Order) Implements System.Collections.Generic.ICollection(Of cls_Order).Add
        Try
            lc_Orders.Add(item)
            on_ItemChange(enm_Action.Add, item)
        Catch ex As Exception
            ' nothing
        End Try
    End Sub

    ''' <summary>
    ''' Each order is disposed before the list is emptied. Setting the slot to Nothing leaves Count
    ''' unchanged, so the loop bounds stay valid. If a Dispose throws, the loop stops silently and
    ''' the remaining orders stay in the list.
    ''' </summary>
    Public Sub Clear() Implements System.Collections.Generic.ICollection(Of cls_Order).Clear

        Dim i As Integer

        Try

            For i = 0 To lc_Orders.Count - 1

                lc_Orders.Item(i).Dispose()
                lc_Orders.Item(i) = Nothing

            Next

            lc_Orders.Clear()
            ' Clear events carry Nothing as the order, so handlers must not dereference it for
            ' this action.
            on_ItemChange(enm_Action.Clear, Nothing)
        Catch ex As Exception
            'Nothing
        End Try
    End Sub

    Public Function Contains(ByVal item As cls_Order) As Boolean Implements System.Collections.Generic.ICollection(Of cls_Order).Contains
        Return lc_Orders.Contains(item)
    End Function

    ''' <summary>
    ''' Returns Nothing for an empty list. With Count 3, index 3 or -1 is out of range:
    ''' mod_Exceptions.Throw gets code 9020, and because of On Error Resume Next, execution still
    ''' reaches Return Nothing.
    ''' </summary>
    Public Function ItemByIndex(ByVal index As Integer) As cls_Order

        On Error Resume Next

        Dim lc_ret_Val As cls_Order = Nothing


        If lc_Orders Is Nothing OrElse lc_Orders.Count = 0 Then Return Nothing

        If index < 0 OrElse lc_Orders.Count <= index Then
            mod_Exceptions.Throw("Index mimo rozsah.", 9020) : Return Nothing
        End If

        lc_ret_Val = lc_Orders.Item(index)

        Return lc_ret_Val
    End Function

    Public Sub CopyTo(ByVal array() As cls_Order, ByVal arrayIndex As Integer) Implements System.Collections.Generic.ICollection(Of cls_Order).CopyTo
        lc_Orders.CopyTo(array, arrayIndex)
    End Sub

    Public ReadOnly Property Count() As Integer Implements System.Collections.Generic.ICollection(Of cls_Order).Count
        Get
            On Error Resume Next
            If lc_Orders Is Nothing Then Return 0

            Return lc_Orders.Count()
        End Get
    End Property

    Public ReadOnly Property IsReadOnly() As Boolean Implements System.Collections.Generic.ICollection(Of cls_Order).IsReadOnly
        Get
            Return lc_IsReadOnly
        End Get
    End Property

    Public Property BusinessPartner() As OBERONSaleEngine.BusinessPartner
        Get
            Return prp_BusinessPartner
        End Get
        Set(ByVal value As OBERONSaleEngine.BusinessPartner)
            prp_BusinessPartner = value
        End Set
    End Property


    ''' <summary>
    ''' The handler runs before Dispose, so it still sees a live order. Its exceptions are caught
    ''' separately so that disposal still happens, and the order is disposed only when it was
    ''' actually found.
    ''' </summary>
    Public Function Remove(ByVal item As cls_Order) As Boolean Implements System.Collections.Generic.ICollection(Of cls_Order).Remove
        Try
            Dim x = lc_Orders.Remove(item)

            If x Then
                Try
                    on_ItemChange(enm_Action.Delete, item)
                Catch ex As Exception
                    'Nothing
                End Try
                item.Dispose()
            End If

            Return x
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of cls_Order) Implements System.Collections.Generic.IEnumerable(Of cls_Order).GetEnumerator
        Return lc_Orders.GetEnumerator
    End Function

    Public Function GetEnumerator1() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
        Return lc_Orders.GetEnumerator
    End Function


    Public Enum enm_Action As Byte
        Add = 0
        Edit = 1
        Delete = 2
        Clear = 3
    End Enum


    ''' <summary>
    ''' Unlike Clear, this empties the list without disposing the orders or raising ev_ItemChange.
    ''' </summary>
    Public Function Remove_OrderList()
        On Error Resume Next
        lc_Orders.Clear()
    End Function

    Public Function IndexOf(ByVal u_IDNum_StockCard As Long) As Integer

        On Error Resume Next

        Dim lc_ret_Val As Integer = -1

        Return lc_ret_Val
    End Function

    ''' <summary>
    ''' Copies through ItemByIndex into a new list, so adding to or removing from the result does
    ''' not change this collection, although both hold the same order objects.
    ''' </summary>
    Public Function ToList() As List(Of cls_Order)

        Dim lc_Val As New List(Of cls_Order)

        For x As Integer = 0 To Count - 1
            lc_Val.Add(ItemByIndex(x))
        Next

        Return lc_Val

    End Function

End Class
