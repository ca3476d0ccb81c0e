' Calls a remote SOAP service by sending and receiving XML over HTTP, with each operation exposed
' as a blocking call and as a Begin/End pair. Both forms pass the operation name and an object
' array of arguments to the base class. The base class serializes the array into a request, posts
' it and deserializes the reply into a result array. Each method then casts element 0 to its typed
' result object. The blocking methods carry the SOAP attributes, and the Begin/End pairs reuse
' them through the shared operation name, so the name string, the argument order and the
' attributes must stay in step.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace OBERON_WebService
    
    Partial Public Class OBERONService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Starts the request without blocking and returns at once with an IAsyncResult. The
        ''' callback, if given, runs when the reply has arrived or the call has failed. That same
        ''' IAsyncResult must then be passed to EndGetShared_MovementDocument_Types to collect the
        ''' outcome. The base class finds the operation's serialization settings by the name string,
        ''' so a spelling mismatch fails at run time.
        ''' </summary>
        Public Function BeginGetShared_MovementDocument_Types(ByVal Shared_MovementDocumentTypesArgs As MovementDocument_Types_Args, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The one-element array holds the single argument. Its position must match the
            ' operation's parameter order, because the base class maps array slots to parameters
            ' by index.
            Return Me.BeginInvoke("GetShared_MovementDocument_Types", New Object() {Shared_MovementDocumentTypesArgs}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Waits for the reply if it has not yet arrived, so calling it from the callback does not
        ''' block. Transport errors and SOAP faults from the call started by the Begin method are
        ''' raised here as exceptions, not in the Begin method.
        ''' </summary>
        Public Function EndGetShared_MovementDocument_Types(ByVal asyncResult As System.IAsyncResult) As ResultValueOfMovementDocument_TypeDataWzKyX03Q
            ' EndInvoke returns the deserialized reply as an array: the operation's return value
            ' is at index 0, followed by any out or ByRef values. None are declared here, so only
            ' slot 0 is read.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' If the reply carries a nil or missing result element, slot 0 is Nothing, and CType
            ' of Nothing to a class type gives Nothing rather than throwing. Callers must test for
            ' Nothing before using the result.
            Return CType(results(0), ResultValueOfMovementDocument_TypeDataWzKyX03Q)
        End Function
        
        ''' <summary>
        ''' The first string is sent as the SOAPAction header, and the server uses it to pick the
        ''' operation. Wrapped literal style puts the parameters inside one element named after the
        ''' operation in the request namespace, and the reply comes back in a matching wrapper
        ''' element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetStock_CashRegistersTurnover", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetStock_CashRegistersTurnover() As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ResultValueOfArrayOfCashregisterOBERON_TurnoverPerDaysWzKyX03Q
            ' New Object(-1) {} declares an array with upper bound -1, which is zero elements,
            ' because this operation takes no parameters. The array length must equal the method's
            ' parameter count, and here that count is 0.
            Dim results() As Object = Me.Invoke("GetStock_CashRegistersTurnover", New Object(-1) {})
            ' A nil reply element deserializes to Nothing because the return type is marked
            ' IsNullable, so the cast can return Nothing.
            Return CType(results(0), ResultValueOfArrayOfCashregisterOBERON_TurnoverPerDaysWzKyX03Q)
        End Function
        
        ''' <summary>
        ''' Takes no operation arguments, only the callback and the caller's state object. The state
        ''' object is handed back through IAsyncResult.AsyncState so the callback can tell calls
        ''' apart.
        ''' </summary>
        Public Function BeginGetStock_CashRegistersTurnover(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetStock_CashRegistersTurnover", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must receive the IAsyncResult from BeginGetStock_CashRegistersTurnover. A handle from a
        ''' different Begin method would be read with the wrong operation's settings.
        ''' </summary>
        Public Function EndGetStock_CashRegistersTurnover(ByVal asyncResult As System.IAsyncResult) As ResultValueOfArrayOfCashregisterOBERON_TurnoverPerDaysWzKyX03Q
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), ResultValueOfArrayOfCashregisterOBERON_TurnoverPerDaysWzKyX03Q)
        End Function
        
        ''' <summary>
        ''' Follows the same parameterless pattern as GetStock_CashRegistersTurnover. Only the
        ''' operation name, the SOAPAction string and the result type differ, and all three must
        ''' change together if the remote operation is renamed.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetStock_CashRegistersBillsOpen", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetStock_CashRegistersBillsOpen() As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ResultValueOfArrayOfCashregisterOBERON_BillsOpenWzKyX03Q
            ' The name string matches this method's own name. That match is what lets the base
            ' class find the attribute above and the return type for deserialization.
            Dim results() As Object = Me.Invoke("GetStock_CashRegistersBillsOpen", New Object(-1) {})
            Return CType(results(0), ResultValueOfArrayOfCashregisterOBERON_BillsOpenWzKyX03Q)
        End Function
        
        ''' <summary>
        ''' Sends the same empty argument array as the blocking form, so the request body is only
        ''' the empty wrapper element.
        ''' </summary>
        Public Function BeginGetStock_CashRegistersBillsOpen(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetStock_CashRegistersBillsOpen", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the reply is available and rethrows any fault raised during the call.
        ''' </summary>
        Public Function EndGetStock_CashRegistersBillsOpen(ByVal asyncResult As System.IAsyncResult) As ResultValueOfArrayOfCashregisterOBERON_BillsOpenWzKyX03Q
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), ResultValueOfArrayOfCashregisterOBERON_BillsOpenWzKyX03Q)
        End Function
        
        ''' <summary>
        ''' The dates travel as plain strings, and nothing here checks or parses them, so their
        ''' format is whatever the server accepts. chartTypeSpecified is marked XmlIgnore, so it is
        ''' never written as an element. The serializer treats it as the flag that decides whether
        ''' chartType is emitted at all.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetCashRegister_DailyBalanceHistory", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCashRegister_DailyBalanceHistory(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal dateFrom As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal dateTo As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal cashRegister As String, ByVal chartType As enm_TurnoverHistoryType, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal chartTypeSpecified As Boolean) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ResultValueOfCashRegister_DailyBalanceHistoryWzKyX03Q
            ' The array order (dateFrom, dateTo, cashRegister, chartType, chartTypeSpecified),
            ' indexes 0 to 4, must match the parameter list. For example, if chartTypeSpecified is
            ' False, the chartType element is left out whatever enum value is passed. If it is
            ' True, the element is written with that value's name. A Nothing date string is sent
            ' as a nil element, not omitted.
            Dim results() As Object = Me.Invoke("GetCashRegister_DailyBalanceHistory", New Object() {dateFrom, dateTo, cashRegister, chartType, chartTypeSpecified})
            Return CType(results(0), ResultValueOfCashRegister_DailyBalanceHistoryWzKyX03Q)
        End Function
        
        ''' <summary>
        ''' The Begin form has no XML attributes of its own, so the settings declared on the
        ''' blocking method, including the Specified flag handling, apply equally to calls started
        ''' here.
        ''' </summary>
        Public Function BeginGetCashRegister_DailyBalanceHistory(ByVal dateFrom As String, ByVal dateTo As String, ByVal cashRegister As String, ByVal chartType As enm_TurnoverHistoryType, ByVal chartTypeSpecified As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument array has the same five slots in the same order as the blocking call,
            ' so both paths produce the same request body.
            Return Me.BeginInvoke("GetCashRegister_DailyBalanceHistory", New Object() {dateFrom, dateTo, cashRegister, chartType, chartTypeSpecified}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Collects the history result started by the Begin method. Faults and deserialization
        ''' errors surface here.
        ''' </summary>
        Public Function EndGetCashRegister_DailyBalanceHistory(ByVal asyncResult As System.IAsyncResult) As ResultValueOfCashRegister_DailyBalanceHistoryWzKyX03Q
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), ResultValueOfCashRegister_DailyBalanceHistoryWzKyX03Q)
        End Function
        
        ''' <summary>
        ''' Takes a single complex argument that is serialized as one child element of the wrapper.
        ''' Passing Nothing sends a nil element, and the server decides how to treat it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetHotel_RoomReservation", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetHotel_RoomReservation(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal HotelReservationArg As Hotel_ReservationArg) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ResultValueOfHotel_ReservationWzKyX03Q
            ' The argument object is serialized when Invoke runs. Changes the caller makes to it
            ' afterwards do not affect a request already sent.
            Dim results() As Object = Me.Invoke("GetHotel_RoomReservation", New Object() {HotelReservationArg})
            Return CType(results(0), ResultValueOfHotel_ReservationWzKyX03Q)
        End Function
        
        ''' <summary>
        ''' The asyncState object is not sent to the server. It is only carried through to the
        ''' callback and the returned IAsyncResult.
        ''' </summary>
        Public Function BeginGetHotel_RoomReservation(ByVal HotelReservationArg As Hotel_ReservationArg, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetHotel_RoomReservation", New Object() {HotelReservationArg}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must be called once for each BeginGetHotel_RoomReservation call to obtain the result or
        ''' the error.
        ''' </summary>
        Public Function EndGetHotel_RoomReservation(ByVal asyncResult As System.IAsyncResult) As ResultValueOfHotel_ReservationWzKyX03Q
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), ResultValueOfHotel_ReservationWzKyX03Q)
        End Function
        
        ''' <summary>
        ''' Returns the same result type as the other Set operations in this class, so code that
        ''' inspects a Set outcome can be shared between them.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/SetHotel_RoomReservation", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetHotel_RoomReservation(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal HotelRoomReservation As Hotel_RoomReservationArg) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ResultValueOfRecordBaseInfoWzKyX03Q
            ' Each call is a separate HTTP request with no transaction across calls. A failure
            ' after the server has committed the change may still surface here as an exception.
            Dim results() As Object = Me.Invoke("SetHotel_RoomReservation", New Object() {HotelRoomReservation})
            Return CType(results(0), ResultValueOfRecordBaseInfoWzKyX03Q)
        End Function
        
        ''' <summary>
        ''' If several reservations are written concurrently, each Begin call returns its own
        ''' IAsyncResult, and each must go to its own End call.
        ''' </summary>
        Public Function BeginSetHotel_RoomReservation(ByVal HotelRoomReservation As Hotel_RoomReservationArg, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SetHotel_RoomReservation", New Object() {HotelRoomReservation}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' A fault raised by the server while saving appears here as an exception rather than as a
        ''' value in the result.
        ''' </summary>
        Public Function EndSetHotel_RoomReservation(ByVal asyncResult As System.IAsyncResult) As ResultValueOfRecordBaseInfoWzKyX03Q
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), ResultValueOfRecordBaseInfoWzKyX03Q)
        End Function
        
        ''' <summary>
        ''' The parameter has the same name as its type. VB resolves the name to the parameter
        ''' inside the method body and to the type in the As clause.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/SetHotel_RoomReservationState", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetHotel_RoomReservationState(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Hotel_ReservationStateArg As Hotel_ReservationStateArg) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ResultValueOfRecordBaseInfoWzKyX03Q
            ' Sends the state argument as the single child element. The wrapper element name comes
            ' from the operation name string.
            Dim results() As Object = Me.Invoke("SetHotel_RoomReservationState", New Object() {Hotel_ReservationStateArg})
            Return CType(results(0), ResultValueOfRecordBaseInfoWzKyX03Q)
        End Function
        
        ''' <summary>
        ''' Starts the state change without blocking and completes through
        ''' EndSetHotel_RoomReservationState.
        ''' </summary>
        Public Function BeginSetHotel_RoomReservationState(ByVal Hotel_ReservationStateArg As Hotel_ReservationStateArg, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SetHotel_RoomReservationState", New Object() {Hotel_ReservationStateArg}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns Nothing when the reply's result element is nil. A cast failure throws only if
        ''' the reply deserializes to some other type.
        ''' </summary>
        Public Function EndSetHotel_RoomReservationState(ByVal asyncResult As System.IAsyncResult) As ResultValueOfRecordBaseInfoWzKyX03Q
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), ResultValueOfRecordBaseInfoWzKyX03Q)
        End Function
        
        ''' <summary>
        ''' Queries availability with one argument object. The reply is a single info object, not an
        ''' array.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetHotel_RoomReservationAvailability", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetHotel_RoomReservationAvailability(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal HotelRoomReservationAvailabilityArg As Hotel_RoomReservationAvailabilityArg) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ResultValueOfHotel_ReservationAvailabilityInfoWzKyX03Q
            ' The name string must match the method name exactly, because the base class finds
            ' this method's attributes and return type by it.
            Dim results() As Object = Me.Invoke("GetHotel_RoomReservationAvailability", New Object() {HotelRoomReservationAvailabilityArg})
            Return CType(results(0), ResultValueOfHotel_ReservationAvailabilityInfoWzKyX03Q)
        End Function
        
        ''' <summary>
        ''' Starts the availability query. The result is obtained only through the matching End
        ''' method.
        ''' </summary>
        Public Function BeginGetHotel_RoomReservationAvailability(ByVal HotelRoomReservationAvailabilityArg As Hotel_RoomReservationAvailabilityArg, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetHotel_RoomReservationAvailability", New Object() {HotelRoomReservationAvailabilityArg}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the availability reply is available if it has not yet arrived.
        ''' </summary>
        Public Function EndGetHotel_RoomReservationAvailability(ByVal asyncResult As System.IAsyncResult) As ResultValueOfHotel_ReservationAvailabilityInfoWzKyX03Q
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), ResultValueOfHotel_ReservationAvailabilityInfoWzKyX03Q)
        End Function
        
        ''' <summary>
        ''' The result type wraps an array of guest entries. An empty or nil array inside it is left
        ''' to the caller to handle.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetHotel_AccommodationGuests", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetHotel_AccommodationGuests(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal HotelAccommodationGuestsArg As Hotel_AccommodationGuestsArg) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ResultValueOfArrayOfHotel_Guest_AccommodationWzKyX03Q
            ' A single filter argument is sent, and Nothing goes out as a nil element.
            Dim results() As Object = Me.Invoke("GetHotel_AccommodationGuests", New Object() {HotelAccommodationGuestsArg})
            Return CType(results(0), ResultValueOfArrayOfHotel_Guest_AccommodationWzKyX03Q)
        End Function
        
        Public Function BeginGetHotel_AccommodationGuests(ByVal HotelAccommodationGuestsArg As Hotel_AccommodationGuestsArg, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetHotel_AccommodationGuests", New Object() {HotelAccommodationGuestsArg}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns whatever the server placed in the result element, with no filtering or sorting
        ''' on the client side.
        ''' </summary>
        Public Function EndGetHotel_AccommodationGuests(ByVal asyncResult As System.IAsyncResult) As ResultValueOfArrayOfHotel_Guest_AccommodationWzKyX03Q
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), ResultValueOfArrayOfHotel_Guest_AccommodationWzKyX03Q)
        End Function
        
        ''' <summary>
        ''' Writes guest data in one call and reports through the shared Set result type.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/SetHotel_Guests", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetHotel_Guests(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal HotelGuestsSetArg As Hotel_GuestsSetArg) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ResultValueOfRecordBaseInfoWzKyX03Q
            ' Invoke blocks the calling thread for the whole HTTP round trip. Long requests on a
            ' UI thread freeze it, which the Begin form avoids.
            Dim results() As Object = Me.Invoke("SetHotel_Guests", New Object() {HotelGuestsSetArg})
            Return CType(results(0), ResultValueOfRecordBaseInfoWzKyX03Q)
        End Function
        
        ''' <summary>
        ''' The asynchronous form of SetHotel_Guests, following the same argument order.
        ''' </summary>
        Public Function BeginSetHotel_Guests(ByVal HotelGuestsSetArg As Hotel_GuestsSetArg, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SetHotel_Guests", New Object() {HotelGuestsSetArg}, callback, asyncState)
        End Function
        
        Public Function EndSetHotel_Guests(ByVal asyncResult As System.IAsyncResult) As ResultValueOfRecordBaseInfoWzKyX03Q
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), ResultValueOfRecordBaseInfoWzKyX03Q)
        End Function
        
        ''' <summary>
        ''' Takes one condition argument and returns a single info object describing occupancy.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetHotel_RoomsOccupy", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetHotel_RoomsOccupy(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Hotel_Occupy As Hotel_OccupyArg) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ResultValueOfHotel_OccupyInfoWzKyX03Q
            ' The local variable name is only used to fill the array. The element name on the wire
            ' comes from the parameter's name and attributes.
            Dim results() As Object = Me.Invoke("GetHotel_RoomsOccupy", New Object() {Hotel_Occupy})
            Return CType(results(0), ResultValueOfHotel_OccupyInfoWzKyX03Q)
        End Function
        
        Public Function BeginGetHotel_RoomsOccupy(ByVal Hotel_Occupy As Hotel_OccupyArg, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetHotel_RoomsOccupy", New Object() {Hotel_Occupy}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes an occupancy query. Calling it twice with the same IAsyncResult is not
        ''' supported by the base class pattern.
        ''' </summary>
        Public Function EndGetHotel_RoomsOccupy(ByVal asyncResult As System.IAsyncResult) As ResultValueOfHotel_OccupyInfoWzKyX03Q
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), ResultValueOfHotel_OccupyInfoWzKyX03Q)
        End Function
        
        ''' <summary>
        ''' A parameterless lookup whose body is only the empty wrapper element. The result wraps an
        ''' array of room types.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetHotel_RoomTypes", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetHotel_RoomTypes() As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ResultValueOfArrayOfHotel_RoomTypeWzKyX03Q
            ' The zero-length argument array again matches a method that has no parameters.
            Dim results() As Object = Me.Invoke("GetHotel_RoomTypes", New Object(-1) {})
            Return CType(results(0), ResultValueOfArrayOfHotel_RoomTypeWzKyX03Q)
        End Function
        
        ''' <summary>
        ''' Starts the room type lookup asynchronously, with only callback and state.
        ''' </summary>
        Public Function BeginGetHotel_RoomTypes(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetHotel_RoomTypes", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetHotel_RoomTypes(ByVal asyncResult As System.IAsyncResult) As ResultValueOfArrayOfHotel_RoomTypeWzKyX03Q
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), ResultValueOfArrayOfHotel_RoomTypeWzKyX03Q)
        End Function
        
        ''' <summary>
        ''' Takes a single argument object and returns an array-wrapping result.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetHotel_PriceCategoryGuests", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetHotel_PriceCategoryGuests(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal PriceCategoryGuestsArg As Hotel_PriceCategoryGuestArg) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ResultValueOfArrayOfHotel_PriceCategoryGuestWzKyX03Q
            ' The argument is sent under the element name given by the parameter name.
            Dim results() As Object = Me.Invoke("GetHotel_PriceCategoryGuests", New Object() {PriceCategoryGuestsArg})
            Return CType(results(0), ResultValueOfArrayOfHotel_PriceCategoryGuestWzKyX03Q)
        End Function
        
        ''' <summary>
        ''' The asynchronous form of GetHotel_PriceCategoryGuests, with the same single argument in
        ''' slot 0.
        ''' </summary>
        Public Function BeginGetHotel_PriceCategoryGuests(ByVal PriceCategoryGuestsArg As Hotel_PriceCategoryGuestArg, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetHotel_PriceCategoryGuests", New Object() {PriceCategoryGuestsArg}, callback, asyncState)
        End Function
        
        Public Function EndGetHotel_PriceCategoryGuests(ByVal asyncResult As System.IAsyncResult) As ResultValueOfArrayOfHotel_PriceCategoryGuestWzKyX03Q
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), ResultValueOfArrayOfHotel_PriceCategoryGuestWzKyX03Q)
        End Function
        
        ''' <summary>
        ''' Another parameterless lookup, returning an array-wrapping result of service types.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetHotel_ServiceTypes", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetHotel_ServiceTypes() As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ResultValueOfArrayOfHotel_ServiceTypeWzKyX03Q
            ' An empty argument array, because the operation declares no parameters.
            Dim results() As Object = Me.Invoke("GetHotel_ServiceTypes", New Object(-1) {})
            Return CType(results(0), ResultValueOfArrayOfHotel_ServiceTypeWzKyX03Q)
        End Function
        
        Public Function BeginGetHotel_ServiceTypes(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetHotel_ServiceTypes", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetHotel_ServiceTypes(ByVal asyncResult As System.IAsyncResult) As ResultValueOfArrayOfHotel_ServiceTypeWzKyX03Q
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), ResultValueOfArrayOfHotel_ServiceTypeWzKyX03Q)
        End Function
        
        ''' <summary>
        ''' The parameter shares its name with its type, as in SetHotel_RoomReservationState. The As
        ''' clause still names the type.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/SetHotel_ServiceReservation", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetHotel_ServiceReservation(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal Hotel_ServiceReservation As Hotel_ServiceReservation) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ResultValueOfRecordBaseInfoWzKyX03Q
            ' The request body holds the one reservation object under the wrapper element, and the
            ' reply uses the shared Set result type.
            Dim results() As Object = Me.Invoke("SetHotel_ServiceReservation", New Object() {Hotel_ServiceReservation})
            Return CType(results(0), ResultValueOfRecordBaseInfoWzKyX03Q)
        End Function
        
        ''' <summary>
        ''' Starts the service reservation write. Completion and errors come through
        ''' EndSetHotel_ServiceReservation.
        ''' </summary>
        Public Function BeginSetHotel_ServiceReservation(ByVal Hotel_ServiceReservation As Hotel_ServiceReservation, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SetHotel_ServiceReservation", New Object() {Hotel_ServiceReservation}, callback, asyncState)
        End Function
        
        Public Function EndSetHotel_ServiceReservation(ByVal asyncResult As System.IAsyncResult) As ResultValueOfRecordBaseInfoWzKyX03Q
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), ResultValueOfRecordBaseInfoWzKyX03Q)
        End Function
        
        ''' <summary>
        ''' A parameterless lookup returning an array-wrapping result of rooms.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetHotel_Rooms", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetHotel_Rooms() As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ResultValueOfArrayOfHotel_RoomWzKyX03Q
            ' An empty argument array for a method with no parameters.
            Dim results() As Object = Me.Invoke("GetHotel_Rooms", New Object(-1) {})
            Return CType(results(0), ResultValueOfArrayOfHotel_RoomWzKyX03Q)
        End Function
        
        Public Function BeginGetHotel_Rooms(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetHotel_Rooms", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetHotel_Rooms(ByVal asyncResult As System.IAsyncResult) As ResultValueOfArrayOfHotel_RoomWzKyX03Q
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), ResultValueOfArrayOfHotel_RoomWzKyX03Q)
        End Function
        
        ''' <summary>
        ''' Returns a decimal wrapped in a result object. SpecifiedPriceSpecified is XmlIgnore and
        ''' works like chartTypeSpecified: when it is False the SpecifiedPrice element is omitted
        ''' from the request. RoomTypeName may be Nothing, and it is then sent as a nil element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetHotel_SpecifiedPrice", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetHotel_SpecifiedPrice(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal RoomTypeName As String, ByVal SpecifiedPrice As enm_GetSpecifiedPrice, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal SpecifiedPriceSpecified As Boolean) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ResultValueOfdecimal
            ' Slot order is RoomTypeName, SpecifiedPrice, SpecifiedPriceSpecified, indexes 0 to 2,
            ' the same as the parameter list. Swapping slots would serialize values under the
            ' wrong elements or fail the cast during serialization.
            Dim results() As Object = Me.Invoke("GetHotel_SpecifiedPrice", New Object() {RoomTypeName, SpecifiedPrice, SpecifiedPriceSpecified})
            Return CType(results(0), ResultValueOfdecimal)
        End Function
        
        ''' <summary>
        ''' Takes the same three arguments plus callback and state. The blocking method's attributes
        ''' still govern how they are serialized.
        ''' </summary>
        Public Function BeginGetHotel_SpecifiedPrice(ByVal RoomTypeName As String, ByVal SpecifiedPrice As enm_GetSpecifiedPrice, ByVal SpecifiedPriceSpecified As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetHotel_SpecifiedPrice", New Object() {RoomTypeName, SpecifiedPrice, SpecifiedPriceSpecified}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The result is a reference type even though it carries a decimal, so a nil reply gives
        ''' Nothing rather than zero.
        ''' </summary>
        Public Function EndGetHotel_SpecifiedPrice(ByVal asyncResult As System.IAsyncResult) As ResultValueOfdecimal
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), ResultValueOfdecimal)
        End Function
        
        ''' <summary>
        ''' Takes one condition object and returns an array-wrapping result for the graphical room
        ''' view.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetHotel_GraphicalViewRoomsData", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetHotel_GraphicalViewRoomsData(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal graphicalViewRoomsDataCondition As Hotel_GraphicalViewRoomsDataCondition) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ResultValueOfArrayOfHotel_GraphicalViewRoomsDataWzKyX03Q
            ' The condition argument is serialized as the single child element.
            Dim results() As Object = Me.Invoke("GetHotel_GraphicalViewRoomsData", New Object() {graphicalViewRoomsDataCondition})
            Return CType(results(0), ResultValueOfArrayOfHotel_GraphicalViewRoomsDataWzKyX03Q)
        End Function
        
        ''' <summary>
        ''' Starts the graphical data query. Larger replies make the non-blocking form more useful
        ''' on interactive threads.
        ''' </summary>
        Public Function BeginGetHotel_GraphicalViewRoomsData(ByVal graphicalViewRoomsDataCondition As Hotel_GraphicalViewRoomsDataCondition, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetHotel_GraphicalViewRoomsData", New Object() {graphicalViewRoomsDataCondition}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Collects the graphical data result and rethrows any fault from the call.
        ''' </summary>
        Public Function EndGetHotel_GraphicalViewRoomsData(ByVal asyncResult As System.IAsyncResult) As ResultValueOfArrayOfHotel_GraphicalViewRoomsDataWzKyX03Q
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), ResultValueOfArrayOfHotel_GraphicalViewRoomsDataWzKyX03Q)
        End Function
        
        ''' <summary>
        ''' A parameterless lookup returning an array-wrapping result of accounts.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetHotel_GuestHotelAccounts", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetHotel_GuestHotelAccounts() As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ResultValueOfArrayOfHotel_AccountWzKyX03Q
            ' An empty argument array, because the operation declares no parameters.
            Dim results() As Object = Me.Invoke("GetHotel_GuestHotelAccounts", New Object(-1) {})
            Return CType(results(0), ResultValueOfArrayOfHotel_AccountWzKyX03Q)
        End Function
        
        ''' <summary>
        ''' Starts the accounts lookup. The state object comes back unchanged through the
        ''' IAsyncResult.
        ''' </summary>
        Public Function BeginGetHotel_GuestHotelAccounts(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetHotel_GuestHotelAccounts", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the accounts lookup. As with every End method here, it reads only slot 0 and
        ''' casts it, returning Nothing for a nil result.
        ''' </summary>
        Public Function EndGetHotel_GuestHotelAccounts(ByVal asyncResult As System.IAsyncResult) As ResultValueOfArrayOfHotel_AccountWzKyX03Q
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), ResultValueOfArrayOfHotel_AccountWzKyX03Q)
        End Function
        
    End Class
    
End Namespace
