' Exposes a group of remote SOAP operations as methods on a client proxy derived from
' SoapHttpClientProtocol, which handles the HTTP transport, envelope building and XML
' serialization. Each operation takes an array of raw XmlElement values, written as literal,
' unwrapped content of the request body, and returns the response body's elements as another
' XmlElement array. Most operations appear three ways: a blocking call through Invoke, and a
' Begin/End pair through BeginInvoke and EndInvoke for non-blocking use. A Begin and its End are
' tied together only by the IAsyncResult passed between them. Every call shares the proxy
' instance's base-class settings, such as Url and Timeout.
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
        
        ''' <summary>
        ''' Completes a non-blocking call to GetStock_StockCards_TreeCategory_preflight_. The
        ''' IAsyncResult must be one that BeginInvoke returned on this proxy. If the response has
        ''' not arrived yet, EndInvoke blocks the calling thread until it does.
        ''' </summary>
        Public Function EndGetStock_StockCards_TreeCategory_preflight_(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlElement()
            ' EndInvoke returns the same object array a synchronous Invoke would. Slot 0 holds the
            ' deserialized return value, and later slots would hold ByRef values, which none of
            ' these operations declare. A fault or transport error from the call is raised here,
            ' when the result is collected.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' CType throws InvalidCastException if slot 0 holds anything other than an XmlElement
            ' array. If slot 0 is Nothing, CType passes Nothing through, so callers should check
            ' for Nothing before looping over the result.
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' The first argument is sent as the SOAPAction header, which the server uses to route the
        ''' request, so it must match the service contract character for character. Literal use with
        ''' Bare parameter style puts the input elements directly under the SOAP Body, with no
        ''' wrapper element named after the method and no SOAP encoding attributes.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetShared_MovementDocument_Types_preflight_", RequestNamespace:="http://schemas.microsoft.com/Message", ResponseNamespace:="http://schemas.microsoft.com/Message", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function GetShared_MovementDocument_Types_preflight_(<System.Xml.Serialization.XmlAnyElementAttribute()> ByVal input() As System.Xml.XmlElement) As <System.Xml.Serialization.XmlAnyElementAttribute()> System.Xml.XmlElement()
            ' Invoke locates this method by the name given here and reads its SOAP and XML
            ' attributes through reflection. The string must therefore equal the method's own
            ' name. Renaming the method without changing the string compiles, but fails when
            ' called.
            Dim results() As Object = Me.Invoke("GetShared_MovementDocument_Types_preflight_", New Object() {input})
            ' The blocking form gets its result the same way the End methods do. Slot 0 of the
            ' returned array is the body content, cast back to the declared XmlElement array type.
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Starts the request without blocking and returns at once. The callback, which may be
        ''' Nothing, runs when the response is ready, usually on a thread other than the caller's,
        ''' so it must not touch UI objects directly. asyncState is never sent to the server; it
        ''' comes back unchanged as the AsyncState of the returned IAsyncResult.
        ''' </summary>
        Public Function BeginGetShared_MovementDocument_Types_preflight_(ByVal input() As System.Xml.XmlElement, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The input array is wrapped in a one-item Object array so it travels as the method's
            ' single parameter. Because of array covariance, passing a three-element XmlElement
            ' array directly as the parameter list would be read as three separate parameters.
            ' That would not match the one parameter declared on the synchronous method. Wrapped,
            ' the list has length 1, and slot 0 holds all three elements.
            Return Me.BeginInvoke("GetShared_MovementDocument_Types_preflight_", New Object() {input}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Call End exactly once for each Begin, passing that Begin's IAsyncResult. Calling it
        ''' before completion simply waits, so calling Begin and then End immediately behaves like
        ''' the blocking form.
        ''' </summary>
        Public Function EndGetShared_MovementDocument_Types_preflight_(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlElement()
            ' Any SOAP fault or network failure from the earlier BeginInvoke surfaces from this
            ' call as an exception. Error handling for the non-blocking path therefore belongs
            ' around the End call, not only around Begin.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Only the SOAPAction value differs between these attributes. Every operation in this
        ''' class uses the same request and response namespace, Literal use and Bare style, so a new
        ''' operation copied from one of these keeps that binding.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetStock_CashRegistersTurnover_preflight_", RequestNamespace:="http://schemas.microsoft.com/Message", ResponseNamespace:="http://schemas.microsoft.com/Message", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function GetStock_CashRegistersTurnover_preflight_(<System.Xml.Serialization.XmlAnyElementAttribute()> ByVal input() As System.Xml.XmlElement) As <System.Xml.Serialization.XmlAnyElementAttribute()> System.Xml.XmlElement()
            ' Passing Nothing as input still produces the parameter list {Nothing}, which has one
            ' item. The parameter count therefore still matches the method, and what is sent
            ' depends only on how the serializer writes a Nothing array.
            Dim results() As Object = Me.Invoke("GetStock_CashRegistersTurnover_preflight_", New Object() {input})
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Each call to this method starts a separate request and returns its own IAsyncResult.
        ''' Results are matched to requests only through that object, so a caller with several calls
        ''' outstanding must keep each one paired with its End call.
        ''' </summary>
        Public Function BeginGetStock_CashRegistersTurnover_preflight_(ByVal input() As System.Xml.XmlElement, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetStock_CashRegistersTurnover_preflight_", New Object() {input}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The usual place to call this is inside the callback passed to Begin. By then the call
        ''' has completed, so EndInvoke returns without waiting.
        ''' </summary>
        Public Function EndGetStock_CashRegistersTurnover_preflight_(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlElement()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' XmlAnyElementAttribute on both the parameter and the return value lets elements of any
        ''' name and namespace pass through as raw XML. Building a request the server accepts, and
        ''' interpreting the elements that come back, is left entirely to the caller.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetStock_CashRegistersBillsOpen_preflight_", RequestNamespace:="http://schemas.microsoft.com/Message", ResponseNamespace:="http://schemas.microsoft.com/Message", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function GetStock_CashRegistersBillsOpen_preflight_(<System.Xml.Serialization.XmlAnyElementAttribute()> ByVal input() As System.Xml.XmlElement) As <System.Xml.Serialization.XmlAnyElementAttribute()> System.Xml.XmlElement()
            ' The elements are serialized in array order. A service that expects a fixed sequence
            ' of elements receives them in the order the caller placed them in input.
            Dim results() As Object = Me.Invoke("GetStock_CashRegistersBillsOpen_preflight_", New Object() {input})
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' asyncState lets a caller tell concurrent calls apart inside one shared callback. For
        ''' example, pass a request identifier and read it back from the IAsyncResult's AsyncState
        ''' before calling the End method.
        ''' </summary>
        Public Function BeginGetStock_CashRegistersBillsOpen_preflight_(ByVal input() As System.Xml.XmlElement, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetStock_CashRegistersBillsOpen_preflight_", New Object() {input}, callback, asyncState)
        End Function
        
        Public Function EndGetStock_CashRegistersBillsOpen_preflight_(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlElement()
            ' If the server faults, EndInvoke throws, and the assignment and cast below never run.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Adding an operation means keeping three things in step: the Action string in this
        ''' attribute, the method's name, and the name string given to Invoke and BeginInvoke. A
        ''' mismatch in the Action misroutes the request on the server. A mismatch in the name fails
        ''' the reflection lookup on the client.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetCashRegister_DailyBalanceHistory_preflight_", RequestNamespace:="http://schemas.microsoft.com/Message", ResponseNamespace:="http://schemas.microsoft.com/Message", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function GetCashRegister_DailyBalanceHistory_preflight_(<System.Xml.Serialization.XmlAnyElementAttribute()> ByVal input() As System.Xml.XmlElement) As <System.Xml.Serialization.XmlAnyElementAttribute()> System.Xml.XmlElement()
            ' Invoke blocks the calling thread until the response is fully read or the proxy's
            ' Timeout elapses. A long-running operation called from a UI thread freezes that
            ' thread for the whole wait.
            Dim results() As Object = Me.Invoke("GetCashRegister_DailyBalanceHistory_preflight_", New Object() {input})
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' BeginInvoke uses the same reflection lookup as Invoke, so the string must be the name of
        ''' the synchronous method. The name of this Begin method would not be found as a SOAP
        ''' method.
        ''' </summary>
        Public Function BeginGetCashRegister_DailyBalanceHistory_preflight_(ByVal input() As System.Xml.XmlElement, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetCashRegister_DailyBalanceHistory_preflight_", New Object() {input}, callback, asyncState)
        End Function
        
        Public Function EndGetCashRegister_DailyBalanceHistory_preflight_(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlElement()
            ' The results array here contains only the return value, because the synchronous
            ' signature declares no ByRef parameters. Slot 0 is the only slot read.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Get and Set forms of a similar name are separate operations with separate Action values.
        ''' A request meant for one is never routed to the other, even though both carry the same
        ''' XmlElement array shape.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetHotel_RoomReservation_preflight_", RequestNamespace:="http://schemas.microsoft.com/Message", ResponseNamespace:="http://schemas.microsoft.com/Message", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function GetHotel_RoomReservation_preflight_(<System.Xml.Serialization.XmlAnyElementAttribute()> ByVal input() As System.Xml.XmlElement) As <System.Xml.Serialization.XmlAnyElementAttribute()> System.Xml.XmlElement()
            ' The request body is exactly the elements in input. The proxy adds nothing to them,
            ' such as credentials or identifiers, beyond what the base class puts in the HTTP
            ' request and SOAP envelope.
            Dim results() As Object = Me.Invoke("GetHotel_RoomReservation_preflight_", New Object() {input})
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        Public Function BeginGetHotel_RoomReservation_preflight_(ByVal input() As System.Xml.XmlElement, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetHotel_RoomReservation_preflight_", New Object() {input}, callback, asyncState)
        End Function
        
        Public Function EndGetHotel_RoomReservation_preflight_(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlElement()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/SetHotel_RoomReservation_preflight_", RequestNamespace:="http://schemas.microsoft.com/Message", ResponseNamespace:="http://schemas.microsoft.com/Message", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function SetHotel_RoomReservation_preflight_(<System.Xml.Serialization.XmlAnyElementAttribute()> ByVal input() As System.Xml.XmlElement) As <System.Xml.Serialization.XmlAnyElementAttribute()> System.Xml.XmlElement()
            ' The proxy treats this call exactly like the Get calls and never retries on its own.
            ' A failed call surfaces as an exception, and whether to send it again is the caller's
            ' decision.
            Dim results() As Object = Me.Invoke("SetHotel_RoomReservation_preflight_", New Object() {input})
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        Public Function BeginSetHotel_RoomReservation_preflight_(ByVal input() As System.Xml.XmlElement, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' As with every Begin method here, the request is queued through the base class's
            ' asynchronous machinery. The thread that called Begin is free to continue as soon as
            ' this returns.
            Return Me.BeginInvoke("SetHotel_RoomReservation_preflight_", New Object() {input}, callback, asyncState)
        End Function
        
        Public Function EndSetHotel_RoomReservation_preflight_(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlElement()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/SetHotel_RoomReservationState_preflight_", RequestNamespace:="http://schemas.microsoft.com/Message", ResponseNamespace:="http://schemas.microsoft.com/Message", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function SetHotel_RoomReservationState_preflight_(<System.Xml.Serialization.XmlAnyElementAttribute()> ByVal input() As System.Xml.XmlElement) As <System.Xml.Serialization.XmlAnyElementAttribute()> System.Xml.XmlElement()
            ' The method name string and the Action path end in the same text. Keeping them
            ' identical makes a mismatch easy to spot when the two are compared.
            Dim results() As Object = Me.Invoke("SetHotel_RoomReservationState_preflight_", New Object() {input})
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' As an alternative to a callback, a caller may pass Nothing for it and wait on the
        ''' returned IAsyncResult's AsyncWaitHandle, or poll IsCompleted, before calling the End
        ''' method.
        ''' </summary>
        Public Function BeginSetHotel_RoomReservationState_preflight_(ByVal input() As System.Xml.XmlElement, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SetHotel_RoomReservationState_preflight_", New Object() {input}, callback, asyncState)
        End Function
        
        Public Function EndSetHotel_RoomReservationState_preflight_(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlElement()
            ' Reusing an IAsyncResult that has already been passed to an End call is not part of
            ' the Begin/End pattern. Each result object should be ended once.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' The Action string is split across two lines with &amp; and a line continuation. The
        ''' compiler joins the pieces into one constant, so the value still ends in the trailing
        ''' underscore like the others. Any edit must keep both pieces.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetHotel_RoomReservationAvailability_preflight" & _ 
            "_", RequestNamespace:="http://schemas.microsoft.com/Message", ResponseNamespace:="http://schemas.microsoft.com/Message", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function GetHotel_RoomReservationAvailability_preflight_(<System.Xml.Serialization.XmlAnyElementAttribute()> ByVal input() As System.Xml.XmlElement) As <System.Xml.Serialization.XmlAnyElementAttribute()> System.Xml.XmlElement()
            ' Here the name is a single literal even though the attribute above splits its Action
            ' string. Only the joined value matters to either lookup.
            Dim results() As Object = Me.Invoke("GetHotel_RoomReservationAvailability_preflight_", New Object() {input})
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' The signature matches every other Begin method in the class, so code that drives these
        ''' operations generically can treat them alike.
        ''' </summary>
        Public Function BeginGetHotel_RoomReservationAvailability_preflight_(ByVal input() As System.Xml.XmlElement, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetHotel_RoomReservationAvailability_preflight_", New Object() {input}, callback, asyncState)
        End Function
        
        Public Function EndGetHotel_RoomReservationAvailability_preflight_(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlElement()
            ' Like the other End methods, this one returns whatever elements the response body
            ' held, with no check of their names or count. An empty or unexpected reply reaches
            ' the caller as-is.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetHotel_AccommodationGuests_preflight_", RequestNamespace:="http://schemas.microsoft.com/Message", ResponseNamespace:="http://schemas.microsoft.com/Message", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function GetHotel_AccommodationGuests_preflight_(<System.Xml.Serialization.XmlAnyElementAttribute()> ByVal input() As System.Xml.XmlElement) As <System.Xml.Serialization.XmlAnyElementAttribute()> System.Xml.XmlElement()
            ' The result is the raw list of response elements. Any parsing into typed values
            ' happens outside this class.
            Dim results() As Object = Me.Invoke("GetHotel_AccommodationGuests_preflight_", New Object() {input})
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        Public Function BeginGetHotel_AccommodationGuests_preflight_(ByVal input() As System.Xml.XmlElement, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The input array is still referenced by the parameter list after BeginInvoke returns.
            ' Callers should leave it unchanged until the call completes, since the code does not
            ' show when serialization reads it.
            Return Me.BeginInvoke("GetHotel_AccommodationGuests_preflight_", New Object() {input}, callback, asyncState)
        End Function
        
        Public Function EndGetHotel_AccommodationGuests_preflight_(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlElement()
            ' Waiting happens inside EndInvoke. Calling this method on a UI thread before
            ' completion blocks that thread, just as the synchronous form would.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/SetHotel_Guests_preflight_", RequestNamespace:="http://schemas.microsoft.com/Message", ResponseNamespace:="http://schemas.microsoft.com/Message", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function SetHotel_Guests_preflight_(<System.Xml.Serialization.XmlAnyElementAttribute()> ByVal input() As System.Xml.XmlElement) As <System.Xml.Serialization.XmlAnyElementAttribute()> System.Xml.XmlElement()
            ' Faults from the server arrive as exceptions from Invoke, not as elements in the
            ' returned array. The return path only ever carries successful response bodies.
            Dim results() As Object = Me.Invoke("SetHotel_Guests_preflight_", New Object() {input})
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        Public Function BeginSetHotel_Guests_preflight_(ByVal input() As System.Xml.XmlElement, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The callback and asyncState are forwarded unchanged. The proxy attaches no meaning
            ' of its own to either value.
            Return Me.BeginInvoke("SetHotel_Guests_preflight_", New Object() {input}, callback, asyncState)
        End Function
        
        Public Function EndSetHotel_Guests_preflight_(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlElement()
            ' After EndInvoke returns, the IAsyncResult has served its purpose and nothing here
            ' keeps it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetHotel_RoomsOccupy_preflight_", RequestNamespace:="http://schemas.microsoft.com/Message", ResponseNamespace:="http://schemas.microsoft.com/Message", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function GetHotel_RoomsOccupy_preflight_(<System.Xml.Serialization.XmlAnyElementAttribute()> ByVal input() As System.Xml.XmlElement) As <System.Xml.Serialization.XmlAnyElementAttribute()> System.Xml.XmlElement()
            ' The parameter list built for Invoke always holds exactly one item: the input array
            ' or Nothing. This matches the single XmlAnyElement parameter declared on the method.
            Dim results() As Object = Me.Invoke("GetHotel_RoomsOccupy_preflight_", New Object() {input})
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        Public Function BeginGetHotel_RoomsOccupy_preflight_(ByVal input() As System.Xml.XmlElement, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' When callback is Nothing, the only ways to learn of completion are the
            ' IAsyncResult's wait handle or IsCompleted, or calling the End method directly.
            Return Me.BeginInvoke("GetHotel_RoomsOccupy_preflight_", New Object() {input}, callback, asyncState)
        End Function
        
        Public Function EndGetHotel_RoomsOccupy_preflight_(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlElement()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetHotel_RoomTypes_preflight_", RequestNamespace:="http://schemas.microsoft.com/Message", ResponseNamespace:="http://schemas.microsoft.com/Message", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function GetHotel_RoomTypes_preflight_(<System.Xml.Serialization.XmlAnyElementAttribute()> ByVal input() As System.Xml.XmlElement) As <System.Xml.Serialization.XmlAnyElementAttribute()> System.Xml.XmlElement()
            ' Unlike the Begin form, this call produces its result on the calling thread, so no
            ' callback or state object is involved.
            Dim results() As Object = Me.Invoke("GetHotel_RoomTypes_preflight_", New Object() {input})
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        Public Function BeginGetHotel_RoomTypes_preflight_(ByVal input() As System.Xml.XmlElement, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetHotel_RoomTypes_preflight_", New Object() {input}, callback, asyncState)
        End Function
        
        Public Function EndGetHotel_RoomTypes_preflight_(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlElement()
            ' If the response cannot be deserialized into the declared return type, the exception
            ' is raised from EndInvoke rather than from the cast on the next line.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetHotel_PriceCategoryGuests_preflight_", RequestNamespace:="http://schemas.microsoft.com/Message", ResponseNamespace:="http://schemas.microsoft.com/Message", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function GetHotel_PriceCategoryGuests_preflight_(<System.Xml.Serialization.XmlAnyElementAttribute()> ByVal input() As System.Xml.XmlElement) As <System.Xml.Serialization.XmlAnyElementAttribute()> System.Xml.XmlElement()
            ' With Bare style and XmlAnyElement, the elements that come back are collected from
            ' the response body into the array in the order they appear there.
            Dim results() As Object = Me.Invoke("GetHotel_PriceCategoryGuests_preflight_", New Object() {input})
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        Public Function BeginGetHotel_PriceCategoryGuests_preflight_(ByVal input() As System.Xml.XmlElement, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' This Begin call returns before any network exchange is known to have succeeded.
            ' Errors become visible only when the matching End method runs.
            Return Me.BeginInvoke("GetHotel_PriceCategoryGuests_preflight_", New Object() {input}, callback, asyncState)
        End Function
        
        Public Function EndGetHotel_PriceCategoryGuests_preflight_(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlElement()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetHotel_ServiceTypes_preflight_", RequestNamespace:="http://schemas.microsoft.com/Message", ResponseNamespace:="http://schemas.microsoft.com/Message", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function GetHotel_ServiceTypes_preflight_(<System.Xml.Serialization.XmlAnyElementAttribute()> ByVal input() As System.Xml.XmlElement) As <System.Xml.Serialization.XmlAnyElementAttribute()> System.Xml.XmlElement()
            ' Each request the proxy sends carries this operation's own Action value, taken from
            ' the attribute above through the name given here.
            Dim results() As Object = Me.Invoke("GetHotel_ServiceTypes_preflight_", New Object() {input})
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        Public Function BeginGetHotel_ServiceTypes_preflight_(ByVal input() As System.Xml.XmlElement, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' This method and the synchronous form send the same request. They differ only in
            ' whether the caller waits.
            Return Me.BeginInvoke("GetHotel_ServiceTypes_preflight_", New Object() {input}, callback, asyncState)
        End Function
        
        Public Function EndGetHotel_ServiceTypes_preflight_(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlElement()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/SetHotel_ServiceReservation_preflight_", RequestNamespace:="http://schemas.microsoft.com/Message", ResponseNamespace:="http://schemas.microsoft.com/Message", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function SetHotel_ServiceReservation_preflight_(<System.Xml.Serialization.XmlAnyElementAttribute()> ByVal input() As System.Xml.XmlElement) As <System.Xml.Serialization.XmlAnyElementAttribute()> System.Xml.XmlElement()
            ' The proxy returns whatever elements the server puts in the reply body. Its own code
            ' does not check whether the operation took effect on the server.
            Dim results() As Object = Me.Invoke("SetHotel_ServiceReservation_preflight_", New Object() {input})
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        Public Function BeginSetHotel_ServiceReservation_preflight_(ByVal input() As System.Xml.XmlElement, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Several Begin calls on one proxy each get their own IAsyncResult, and completion
            ' order is not tied to the order the calls were started.
            Return Me.BeginInvoke("SetHotel_ServiceReservation_preflight_", New Object() {input}, callback, asyncState)
        End Function
        
        Public Function EndSetHotel_ServiceReservation_preflight_(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlElement()
            ' Errors from the request, including timeouts governed by the proxy's Timeout setting,
            ' are raised from this EndInvoke call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetHotel_Rooms_preflight_", RequestNamespace:="http://schemas.microsoft.com/Message", ResponseNamespace:="http://schemas.microsoft.com/Message", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function GetHotel_Rooms_preflight_(<System.Xml.Serialization.XmlAnyElementAttribute()> ByVal input() As System.Xml.XmlElement) As <System.Xml.Serialization.XmlAnyElementAttribute()> System.Xml.XmlElement()
            ' A Nothing result from this call and an empty array are distinct values. Callers
            ' should handle both.
            Dim results() As Object = Me.Invoke("GetHotel_Rooms_preflight_", New Object() {input})
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        Public Function BeginGetHotel_Rooms_preflight_(ByVal input() As System.Xml.XmlElement, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The operation name passed here must match the synchronous method's name exactly,
            ' including its trailing underscore.
            Return Me.BeginInvoke("GetHotel_Rooms_preflight_", New Object() {input}, callback, asyncState)
        End Function
        
        Public Function EndGetHotel_Rooms_preflight_(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlElement()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetHotel_SpecifiedPrice_preflight_", RequestNamespace:="http://schemas.microsoft.com/Message", ResponseNamespace:="http://schemas.microsoft.com/Message", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function GetHotel_SpecifiedPrice_preflight_(<System.Xml.Serialization.XmlAnyElementAttribute()> ByVal input() As System.Xml.XmlElement) As <System.Xml.Serialization.XmlAnyElementAttribute()> System.Xml.XmlElement()
            ' The result array's contents are decided entirely by the server's response body. The
            ' proxy neither filters nor reorders them.
            Dim results() As Object = Me.Invoke("GetHotel_SpecifiedPrice_preflight_", New Object() {input})
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        Public Function BeginGetHotel_SpecifiedPrice_preflight_(ByVal input() As System.Xml.XmlElement, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' asyncState may be any object, or Nothing. It is stored only for the caller to read
            ' back later.
            Return Me.BeginInvoke("GetHotel_SpecifiedPrice_preflight_", New Object() {input}, callback, asyncState)
        End Function
        
        Public Function EndGetHotel_SpecifiedPrice_preflight_(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlElement()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetHotel_GraphicalViewRoomsData_preflight_", RequestNamespace:="http://schemas.microsoft.com/Message", ResponseNamespace:="http://schemas.microsoft.com/Message", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function GetHotel_GraphicalViewRoomsData_preflight_(<System.Xml.Serialization.XmlAnyElementAttribute()> ByVal input() As System.Xml.XmlElement) As <System.Xml.Serialization.XmlAnyElementAttribute()> System.Xml.XmlElement()
            ' The same single-parameter wrapping applies here as in every other Invoke call in the
            ' class.
            Dim results() As Object = Me.Invoke("GetHotel_GraphicalViewRoomsData_preflight_", New Object() {input})
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        Public Function BeginGetHotel_GraphicalViewRoomsData_preflight_(ByVal input() As System.Xml.XmlElement, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetHotel_GraphicalViewRoomsData_preflight_", New Object() {input}, callback, asyncState)
        End Function
        
        Public Function EndGetHotel_GraphicalViewRoomsData_preflight_(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlElement()
            ' Calling this with an IAsyncResult from a different proxy instance does not fit the
            ' pairing that EndInvoke relies on. Keep each Begin and End on the same instance.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetHotel_GuestHotelAccounts_preflight_", RequestNamespace:="http://schemas.microsoft.com/Message", ResponseNamespace:="http://schemas.microsoft.com/Message", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function GetHotel_GuestHotelAccounts_preflight_(<System.Xml.Serialization.XmlAnyElementAttribute()> ByVal input() As System.Xml.XmlElement) As <System.Xml.Serialization.XmlAnyElementAttribute()> System.Xml.XmlElement()
            ' Because the response type is an XmlElement array, callers navigate the result with
            ' the XML DOM, for example through each element's child nodes and attributes.
            Dim results() As Object = Me.Invoke("GetHotel_GuestHotelAccounts_preflight_", New Object() {input})
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        Public Function BeginGetHotel_GuestHotelAccounts_preflight_(ByVal input() As System.Xml.XmlElement, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' BeginInvoke returns right away, so this method's cost to the caller is only the time
            ' to queue the request.
            Return Me.BeginInvoke("GetHotel_GuestHotelAccounts_preflight_", New Object() {input}, callback, asyncState)
        End Function
        
        Public Function EndGetHotel_GuestHotelAccounts_preflight_(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlElement()
            ' The array from EndInvoke holds one slot here, since no ByRef values exist.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetBusinessPartners_preflight_", RequestNamespace:="http://schemas.microsoft.com/Message", ResponseNamespace:="http://schemas.microsoft.com/Message", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function GetBusinessPartners_preflight_(<System.Xml.Serialization.XmlAnyElementAttribute()> ByVal input() As System.Xml.XmlElement) As <System.Xml.Serialization.XmlAnyElementAttribute()> System.Xml.XmlElement()
            ' The same reflection rule applies as for the other operations: the string must equal
            ' this method's name for Invoke to find the attributes above.
            Dim results() As Object = Me.Invoke("GetBusinessPartners_preflight_", New Object() {input})
            ' As in the other operations, a wrong element type in slot 0 makes this cast throw,
            ' and Nothing passes through unchanged.
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
    End Class
    
End Namespace
