' Calls a remote SOAP service over HTTP for stock balances, stock cards, release notes, received
' orders, receive notes, food menus and movement document types. Every operation follows one
' pattern. The synchronous method packs its arguments into an object array in declared order and
' passes it, with the operation name, to the inherited Invoke. Invoke serializes a wrapped,
' literal request, waits for the reply and returns the deserialized outputs with the return value
' first. Begin/End pairs split the same exchange between BeginInvoke and EndInvoke, so each End
' call must get the IAsyncResult from its own Begin call. Endpoint, timeout and credentials come
' from inherited base-class state shared by all calls.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace OBERON_WebService
    
    Partial Public Class OBERONService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Function BeginSetStock_StockCardsInventoryBatch(ByVal BatchUpdateArg As StockCardInventoryListBatchArg, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' BeginInvoke finds the operation's SOAP settings by this name string, so the string
            ' must match the operation's method name exactly. The call returns at once without
            ' waiting for the reply. The callback, if given, runs when the reply arrives, and
            ' asyncState comes back through the returned IAsyncResult.
            Return Me.BeginInvoke("SetStock_StockCardsInventoryBatch", New Object() {BatchUpdateArg}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSetStock_StockCardsInventoryBatch(ByVal asyncResult As System.IAsyncResult) As ResultValueOfstring
            ' EndInvoke blocks until the exchange started by the matching Begin call finishes. It
            ' rethrows any SOAP fault or transport error raised meanwhile, so failures surface
            ' here and not in the Begin call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Element 0 of the output array is the operation's return value. CType yields Nothing
            ' when the reply carried a nil result, and throws InvalidCastException if the
            ' deserialized object has another type.
            Return CType(results(0),ResultValueOfstring)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetStock_ReleaseNotes", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetStock_ReleaseNotes(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal StockName As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal filters As BookFilters) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ResultValueOfArrayOfReleaseNoteqIs2nd_PU
            ' Invoke maps array items to this method's parameters by position, so StockName must
            ' come first and filters second. Because IsNullable is set, a Nothing argument is
            ' still written as an element marked nil rather than left out.
            Dim results() As Object = Me.Invoke("GetStock_ReleaseNotes", New Object() {StockName, filters})
            ' Index 0 holds the return value. Any further elements would be ByRef outputs, and
            ' this operation declares none.
            Return CType(results(0),ResultValueOfArrayOfReleaseNoteqIs2nd_PU)
        End Function
        
        '''<remarks/>
        Public Function BeginGetStock_ReleaseNotes(ByVal StockName As String, ByVal filters As BookFilters, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same two arguments as GetStock_ReleaseNotes without blocking. The shared
            ' operation name links this call to the SOAP attributes declared on that synchronous
            ' method.
            Return Me.BeginInvoke("GetStock_ReleaseNotes", New Object() {StockName, filters}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetStock_ReleaseNotes(ByVal asyncResult As System.IAsyncResult) As ResultValueOfArrayOfReleaseNoteqIs2nd_PU
            ' Needs the IAsyncResult returned by BeginGetStock_ReleaseNotes. One from a different
            ' operation would return that operation's output, and the cast below would then fail.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Casts back to the release-note list wrapper; a nil result stays Nothing.
            Return CType(results(0),ResultValueOfArrayOfReleaseNoteqIs2nd_PU)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetStock_ReleaseNoteInfo", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetStock_ReleaseNoteInfo(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal StockName As String, ByVal IDNum As Long, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal IDNumSpecified As Boolean, ByVal GetItems As Boolean, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal GetItemsSpecified As Boolean) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ResultValueOfReleaseNoteqIs2nd_PU
            ' Both Specified flags are marked XmlIgnore, so they never appear as elements
            ' themselves. The serializer reads IDNumSpecified to decide whether IDNum is written,
            ' and GetItemsSpecified to decide about GetItems. Example: IDNum = 42 with
            ' IDNumSpecified = False sends no IDNum element at all, so a caller must set both to
            ' pass the value.
            Dim results() As Object = Me.Invoke("GetStock_ReleaseNoteInfo", New Object() {StockName, IDNum, IDNumSpecified, GetItems, GetItemsSpecified})
            ' Returns a wrapper around a single release note, unlike the array wrapper from
            ' GetStock_ReleaseNotes.
            Return CType(results(0),ResultValueOfReleaseNoteqIs2nd_PU)
        End Function
        
        '''<remarks/>
        Public Function BeginGetStock_ReleaseNoteInfo(ByVal StockName As String, ByVal IDNum As Long, ByVal IDNumSpecified As Boolean, ByVal GetItems As Boolean, ByVal GetItemsSpecified As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The values must sit at the same indexes as in the synchronous signature, because
            ' they are matched by position. Swapping IDNumSpecified and GetItems would still
            ' compile but would send wrong values.
            Return Me.BeginInvoke("GetStock_ReleaseNoteInfo", New Object() {StockName, IDNum, IDNumSpecified, GetItems, GetItemsSpecified}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetStock_ReleaseNoteInfo(ByVal asyncResult As System.IAsyncResult) As ResultValueOfReleaseNoteqIs2nd_PU
            ' Waits for the matching BeginGetStock_ReleaseNoteInfo call; remote faults are raised
            ' here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same cast as the synchronous GetStock_ReleaseNoteInfo, so both paths give callers
            ' one result type.
            Return CType(results(0),ResultValueOfReleaseNoteqIs2nd_PU)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/SetStock_ReleaseNoteFromXML", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetStock_ReleaseNoteFromXML(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal SetStock_ReleaseNoteFromXML_Arg As SetStock_ReleaseNoteFromXML_Arg) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ResultValueOfRecordBaseInfoWzKyX03Q
            ' The whole request travels as one argument object. A Nothing argument is sent as a
            ' nil element, and what happens to it is decided by the remote side.
            Dim results() As Object = Me.Invoke("SetStock_ReleaseNoteFromXML", New Object() {SetStock_ReleaseNoteFromXML_Arg})
            ' The record-info wrapper is also returned by SetStock_ReleaseNote,
            ' SetStock_OrderReceivedFromXML and SetStock_ReceiveNoteFromXML, so callers can share
            ' result handling across them.
            Return CType(results(0),ResultValueOfRecordBaseInfoWzKyX03Q)
        End Function
        
        '''<remarks/>
        Public Function BeginSetStock_ReleaseNoteFromXML(ByVal SetStock_ReleaseNoteFromXML_Arg As SetStock_ReleaseNoteFromXML_Arg, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form of SetStock_ReleaseNoteFromXML; the argument object is serialized
            ' when the request is sent.
            Return Me.BeginInvoke("SetStock_ReleaseNoteFromXML", New Object() {SetStock_ReleaseNoteFromXML_Arg}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSetStock_ReleaseNoteFromXML(ByVal asyncResult As System.IAsyncResult) As ResultValueOfRecordBaseInfoWzKyX03Q
            ' Completes the exchange started by BeginSetStock_ReleaseNoteFromXML and raises any
            ' error from it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The result is cast to the shared record-info wrapper type.
            Return CType(results(0),ResultValueOfRecordBaseInfoWzKyX03Q)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetStock_ReleaseNote", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetStock_ReleaseNote(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal ReleaseNoteLoadArg As ReleaseNoteLoadArg) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ResultValueOfReleaseNoteqIs2nd_PU
            ' Loads one release note from a single argument object. GetStock_ReleaseNoteInfo
            ' instead sends the name, identifier and flags as separate parameters, yet both return
            ' the same wrapper type.
            Dim results() As Object = Me.Invoke("GetStock_ReleaseNote", New Object() {ReleaseNoteLoadArg})
            ' A nil reply becomes Nothing, so callers should check before reading members.
            Return CType(results(0),ResultValueOfReleaseNoteqIs2nd_PU)
        End Function
        
        '''<remarks/>
        Public Function BeginGetStock_ReleaseNote(ByVal ReleaseNoteLoadArg As ReleaseNoteLoadArg, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts GetStock_ReleaseNote asynchronously with the same single argument.
            Return Me.BeginInvoke("GetStock_ReleaseNote", New Object() {ReleaseNoteLoadArg}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetStock_ReleaseNote(ByVal asyncResult As System.IAsyncResult) As ResultValueOfReleaseNoteqIs2nd_PU
            ' Blocks until that call ends; faults and transport errors are rethrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same cast as the synchronous form.
            Return CType(results(0),ResultValueOfReleaseNoteqIs2nd_PU)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/SetStock_ReleaseNote", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetStock_ReleaseNote(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal ReleaseNote As ReleaseNote) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ResultValueOfRecordBaseInfoWzKyX03Q
            ' Sends a full ReleaseNote object as the request body. Its serializable public members
            ' form the message, so changing that class changes what is sent.
            Dim results() As Object = Me.Invoke("SetStock_ReleaseNote", New Object() {ReleaseNote})
            ' Returns the record-info wrapper also used by SetStock_ReleaseNoteFromXML.
            Return CType(results(0),ResultValueOfRecordBaseInfoWzKyX03Q)
        End Function
        
        '''<remarks/>
        Public Function BeginSetStock_ReleaseNote(ByVal ReleaseNote As ReleaseNote, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Asynchronous form of SetStock_ReleaseNote; the note object is passed as the only
            ' array element.
            Return Me.BeginInvoke("SetStock_ReleaseNote", New Object() {ReleaseNote}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSetStock_ReleaseNote(ByVal asyncResult As System.IAsyncResult) As ResultValueOfRecordBaseInfoWzKyX03Q
            ' Must receive the IAsyncResult from BeginSetStock_ReleaseNote.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' A nil reply yields Nothing instead of an exception.
            Return CType(results(0),ResultValueOfRecordBaseInfoWzKyX03Q)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetStock_StocksBalance", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetStock_StocksBalance() As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ResultValueOfArrayOfStock_StocksBalanceWzKyX03Q
            ' New Object(-1) {} makes a zero-length array (upper bound -1), which matches an
            ' operation with no parameters.
            Dim results() As Object = Me.Invoke("GetStock_StocksBalance", New Object(-1) {})
            ' Returns a wrapper around an array of stock balance records.
            Return CType(results(0),ResultValueOfArrayOfStock_StocksBalanceWzKyX03Q)
        End Function
        
        '''<remarks/>
        Public Function BeginGetStock_StocksBalance(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The empty argument array is passed here too, since the operation takes no input.
            Return Me.BeginInvoke("GetStock_StocksBalance", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetStock_StocksBalance(ByVal asyncResult As System.IAsyncResult) As ResultValueOfArrayOfStock_StocksBalanceWzKyX03Q
            ' Waits for the balance request and rethrows its failure, if any.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Casts to the same balance wrapper as the synchronous call.
            Return CType(results(0),ResultValueOfArrayOfStock_StocksBalanceWzKyX03Q)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetStock_StocksValueHistory", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetStock_StocksValueHistory(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal dateFrom As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal dateTo As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal stockOrStockGroup As String, ByVal chartType As enm_TurnoverHistoryType, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal chartTypeSpecified As Boolean) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ResultValueOfStock_TurnoversHistoryWzKyX03Q
            ' Dates are sent as strings in whatever format the caller supplies; nothing here
            ' parses or checks them. chartType is an enum, and when chartTypeSpecified is False it
            ' is left out even if set, so the default enum value is never sent by accident.
            Dim results() As Object = Me.Invoke("GetStock_StocksValueHistory", New Object() {dateFrom, dateTo, stockOrStockGroup, chartType, chartTypeSpecified})
            ' The history wrapper holds one object, not an array, unlike most list calls here.
            Return CType(results(0),ResultValueOfStock_TurnoversHistoryWzKyX03Q)
        End Function
        
        '''<remarks/>
        Public Function BeginGetStock_StocksValueHistory(ByVal dateFrom As String, ByVal dateTo As String, ByVal stockOrStockGroup As String, ByVal chartType As enm_TurnoverHistoryType, ByVal chartTypeSpecified As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The same five values in the same order as the synchronous call, including the flag,
            ' which the serializer reads but does not send.
            Return Me.BeginInvoke("GetStock_StocksValueHistory", New Object() {dateFrom, dateTo, stockOrStockGroup, chartType, chartTypeSpecified}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetStock_StocksValueHistory(ByVal asyncResult As System.IAsyncResult) As ResultValueOfStock_TurnoversHistoryWzKyX03Q
            ' Completes the history request and raises any SOAP fault it produced.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Cast matches GetStock_StocksValueHistory.
            Return CType(results(0),ResultValueOfStock_TurnoversHistoryWzKyX03Q)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetStock_Stocks", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetStock_Stocks() As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ResultValueOfArrayOfStockWzKyX03Q
            ' No parameters, so an empty argument array is sent.
            Dim results() As Object = Me.Invoke("GetStock_Stocks", New Object(-1) {})
            ' Returns the stock list wrapper, or Nothing for a nil reply.
            Return CType(results(0),ResultValueOfArrayOfStockWzKyX03Q)
        End Function
        
        '''<remarks/>
        Public Function BeginGetStock_Stocks(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Asynchronous stock list request with no arguments.
            Return Me.BeginInvoke("GetStock_Stocks", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetStock_Stocks(ByVal asyncResult As System.IAsyncResult) As ResultValueOfArrayOfStockWzKyX03Q
            ' Blocks until the stock list reply arrives.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same cast as GetStock_Stocks.
            Return CType(results(0),ResultValueOfArrayOfStockWzKyX03Q)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetStock_StockOrStockGroups", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetStock_StockOrStockGroups() As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ResultValueOfArrayOfStockOrStockGroupWzKyX03Q
            ' No parameters again; this call lists stocks and stock groups together.
            Dim results() As Object = Me.Invoke("GetStock_StockOrStockGroups", New Object(-1) {})
            ' The returned array type differs from GetStock_Stocks, so results from the two calls
            ' are not interchangeable.
            Return CType(results(0),ResultValueOfArrayOfStockOrStockGroupWzKyX03Q)
        End Function
        
        '''<remarks/>
        Public Function BeginGetStock_StockOrStockGroups(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the stock-or-group listing without waiting.
            Return Me.BeginInvoke("GetStock_StockOrStockGroups", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetStock_StockOrStockGroups(ByVal asyncResult As System.IAsyncResult) As ResultValueOfArrayOfStockOrStockGroupWzKyX03Q
            ' Must receive the IAsyncResult from BeginGetStock_StockOrStockGroups.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Cast to the stock-or-group array wrapper.
            Return CType(results(0),ResultValueOfArrayOfStockOrStockGroupWzKyX03Q)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetFoodMenuList", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFoodMenuList() As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ResultValueOfArrayOfFoodMenuWzKyX03Q
            ' Lists food menus with no arguments.
            Dim results() As Object = Me.Invoke("GetFoodMenuList", New Object(-1) {})
            ' The wrapper holds an array of menus; their items come from GetFoodMenu.
            Return CType(results(0),ResultValueOfArrayOfFoodMenuWzKyX03Q)
        End Function
        
        '''<remarks/>
        Public Function BeginGetFoodMenuList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Asynchronous menu list request.
            Return Me.BeginInvoke("GetFoodMenuList", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetFoodMenuList(ByVal asyncResult As System.IAsyncResult) As ResultValueOfArrayOfFoodMenuWzKyX03Q
            ' Waits for the menu list and rethrows any error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same cast as GetFoodMenuList.
            Return CType(results(0),ResultValueOfArrayOfFoodMenuWzKyX03Q)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetFoodMenuGroupList", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFoodMenuGroupList(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal foodMenuGroupArg As FoodMenuGroupArg) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ResultValueOfArrayOfFoodMenuGroupWzKyX03Q
            ' The filter object is sent as one nil-able element, so Nothing still produces a
            ' request element.
            Dim results() As Object = Me.Invoke("GetFoodMenuGroupList", New Object() {foodMenuGroupArg})
            ' Returns an array wrapper of menu groups.
            Return CType(results(0),ResultValueOfArrayOfFoodMenuGroupWzKyX03Q)
        End Function
        
        '''<remarks/>
        Public Function BeginGetFoodMenuGroupList(ByVal foodMenuGroupArg As FoodMenuGroupArg, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form of GetFoodMenuGroupList.
            Return Me.BeginInvoke("GetFoodMenuGroupList", New Object() {foodMenuGroupArg}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetFoodMenuGroupList(ByVal asyncResult As System.IAsyncResult) As ResultValueOfArrayOfFoodMenuGroupWzKyX03Q
            ' Completes the group list call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Cast matches the synchronous group list result.
            Return CType(results(0),ResultValueOfArrayOfFoodMenuGroupWzKyX03Q)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetFoodMenu", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFoodMenu(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal foodMenuArg As FoodMenuArg) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ResultValueOfArrayOfFoodMenuItemWzKyX03Q
            ' Sends one argument object and receives menu items rather than menus, so this is the
            ' call that returns a menu's contents.
            Dim results() As Object = Me.Invoke("GetFoodMenu", New Object() {foodMenuArg})
            ' The items come back in an array wrapper; a nil reply becomes Nothing.
            Return CType(results(0),ResultValueOfArrayOfFoodMenuItemWzKyX03Q)
        End Function
        
        '''<remarks/>
        Public Function BeginGetFoodMenu(ByVal foodMenuArg As FoodMenuArg, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the menu item request asynchronously.
            Return Me.BeginInvoke("GetFoodMenu", New Object() {foodMenuArg}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetFoodMenu(ByVal asyncResult As System.IAsyncResult) As ResultValueOfArrayOfFoodMenuItemWzKyX03Q
            ' Blocks until the menu items arrive.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same cast as GetFoodMenu.
            Return CType(results(0),ResultValueOfArrayOfFoodMenuItemWzKyX03Q)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetStock_OrderReceivedInfo", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetStock_OrderReceivedInfo(ByVal IDNum As Long, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal IDNumSpecified As Boolean, ByVal GetItems As Boolean, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal GetItemsSpecified As Boolean) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ResultValueOfStockOrderWzKyX03Q
            ' Same identifier-plus-flags pattern as GetStock_ReleaseNoteInfo, without a stock
            ' name. Each value-type argument reaches the service only when its Specified flag is
            ' True.
            Dim results() As Object = Me.Invoke("GetStock_OrderReceivedInfo", New Object() {IDNum, IDNumSpecified, GetItems, GetItemsSpecified})
            ' Returns a single order wrapper; GetStock_OrdersReceived returns the array form of
            ' the same record.
            Return CType(results(0),ResultValueOfStockOrderWzKyX03Q)
        End Function
        
        '''<remarks/>
        Public Function BeginGetStock_OrderReceivedInfo(ByVal IDNum As Long, ByVal IDNumSpecified As Boolean, ByVal GetItems As Boolean, ByVal GetItemsSpecified As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Argument positions must match the synchronous signature, flags included.
            Return Me.BeginInvoke("GetStock_OrderReceivedInfo", New Object() {IDNum, IDNumSpecified, GetItems, GetItemsSpecified}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetStock_OrderReceivedInfo(ByVal asyncResult As System.IAsyncResult) As ResultValueOfStockOrderWzKyX03Q
            ' Completes the order info request and raises any fault.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Cast to the single order wrapper.
            Return CType(results(0),ResultValueOfStockOrderWzKyX03Q)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetStock_OrdersReceived", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetStock_OrdersReceived(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal filters As BookFilters) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ResultValueOfArrayOfStockOrderWzKyX03Q
            ' Uses the same filter type as GetStock_ReleaseNotes, so one filter object can drive
            ' both queries.
            Dim results() As Object = Me.Invoke("GetStock_OrdersReceived", New Object() {filters})
            ' Returns the array wrapper of received orders.
            Return CType(results(0),ResultValueOfArrayOfStockOrderWzKyX03Q)
        End Function
        
        '''<remarks/>
        Public Function BeginGetStock_OrdersReceived(ByVal filters As BookFilters, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Asynchronous form with the single filters argument.
            Return Me.BeginInvoke("GetStock_OrdersReceived", New Object() {filters}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetStock_OrdersReceived(ByVal asyncResult As System.IAsyncResult) As ResultValueOfArrayOfStockOrderWzKyX03Q
            ' Waits for the order list reply.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same cast as GetStock_OrdersReceived.
            Return CType(results(0),ResultValueOfArrayOfStockOrderWzKyX03Q)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/SetStock_OrderReceivedFromXML", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetStock_OrderReceivedFromXML(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal XMLData As String, ByVal ImportAsOriginal As Boolean, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal ImportAsOriginalSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal XMLCommunicationSettings As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal BranchName As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ResultValueOfRecordBaseInfoWzKyX03Q
            ' XMLData and XMLCommunicationSettings are plain strings, so any XML inside them is
            ' escaped as text in the SOAP body, not embedded as markup. ImportAsOriginal is sent
            ' only when ImportAsOriginalSpecified is True. BranchName comes last, matching the
            ' signature order.
            Dim results() As Object = Me.Invoke("SetStock_OrderReceivedFromXML", New Object() {XMLData, ImportAsOriginal, ImportAsOriginalSpecified, XMLCommunicationSettings, BranchName})
            ' Returns the shared record-info wrapper, like the other import and save calls.
            Return CType(results(0),ResultValueOfRecordBaseInfoWzKyX03Q)
        End Function
        
        '''<remarks/>
        Public Function BeginSetStock_OrderReceivedFromXML(ByVal XMLData As String, ByVal ImportAsOriginal As Boolean, ByVal ImportAsOriginalSpecified As Boolean, ByVal XMLCommunicationSettings As String, ByVal BranchName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The five values must keep the synchronous order, because the serializer pairs them
            ' with parameters by index.
            Return Me.BeginInvoke("SetStock_OrderReceivedFromXML", New Object() {XMLData, ImportAsOriginal, ImportAsOriginalSpecified, XMLCommunicationSettings, BranchName}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSetStock_OrderReceivedFromXML(ByVal asyncResult As System.IAsyncResult) As ResultValueOfRecordBaseInfoWzKyX03Q
            ' Completes the import started by BeginSetStock_OrderReceivedFromXML.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Cast to the record-info wrapper.
            Return CType(results(0),ResultValueOfRecordBaseInfoWzKyX03Q)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/SetStock_ReceiveNoteFromXML", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetStock_ReceiveNoteFromXML(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal SetStock_ReceiveNoteFromXML_Arg As SetStock_ReceiveNoteFromXML_Arg) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ResultValueOfRecordBaseInfoWzKyX03Q
            ' Unlike SetStock_OrderReceivedFromXML, this import bundles its inputs into one
            ' argument object instead of separate strings and flags.
            Dim results() As Object = Me.Invoke("SetStock_ReceiveNoteFromXML", New Object() {SetStock_ReceiveNoteFromXML_Arg})
            ' Returns the same record-info wrapper as the other imports.
            Return CType(results(0),ResultValueOfRecordBaseInfoWzKyX03Q)
        End Function
        
        '''<remarks/>
        Public Function BeginSetStock_ReceiveNoteFromXML(ByVal SetStock_ReceiveNoteFromXML_Arg As SetStock_ReceiveNoteFromXML_Arg, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form of the receive-note import.
            Return Me.BeginInvoke("SetStock_ReceiveNoteFromXML", New Object() {SetStock_ReceiveNoteFromXML_Arg}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSetStock_ReceiveNoteFromXML(ByVal asyncResult As System.IAsyncResult) As ResultValueOfRecordBaseInfoWzKyX03Q
            ' Rethrows any failure from the import here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same cast as the synchronous import.
            Return CType(results(0),ResultValueOfRecordBaseInfoWzKyX03Q)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetStock_StockCards_TreeCategory", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetStock_StockCards_TreeCategory(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal listArgs As StockCards_TreeCategoryListArg) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ResultValueOfStockCards_TreeCategoryDataWzKyX03Q
            ' The list arguments travel as one nil-able element.
            Dim results() As Object = Me.Invoke("GetStock_StockCards_TreeCategory", New Object() {listArgs})
            ' Returns a single tree data object rather than an array.
            Return CType(results(0),ResultValueOfStockCards_TreeCategoryDataWzKyX03Q)
        End Function
        
        '''<remarks/>
        Public Function BeginGetStock_StockCards_TreeCategory(ByVal listArgs As StockCards_TreeCategoryListArg, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the tree category request asynchronously.
            Return Me.BeginInvoke("GetStock_StockCards_TreeCategory", New Object() {listArgs}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetStock_StockCards_TreeCategory(ByVal asyncResult As System.IAsyncResult) As ResultValueOfStockCards_TreeCategoryDataWzKyX03Q
            ' Waits for the tree category reply.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Cast matches GetStock_StockCards_TreeCategory.
            Return CType(results(0),ResultValueOfStockCards_TreeCategoryDataWzKyX03Q)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetShared_MovementDocument_Types", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetShared_MovementDocument_Types(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Shared_MovementDocumentTypesArgs As MovementDocument_Types_Args) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ResultValueOfMovementDocument_TypeDataWzKyX03Q
            ' Sends the argument object under the parameter name shown, which becomes the element
            ' name in the wrapped request.
            Dim results() As Object = Me.Invoke("GetShared_MovementDocument_Types", New Object() {Shared_MovementDocumentTypesArgs})
            ' Returns the movement document type data wrapper, or Nothing for a nil reply.
            Return CType(results(0),ResultValueOfMovementDocument_TypeDataWzKyX03Q)
        End Function
        
    End Class
    
End Namespace
