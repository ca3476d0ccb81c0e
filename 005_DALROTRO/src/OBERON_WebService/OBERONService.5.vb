' Sends raw XML fragments to remote SOAP operations over HTTP and returns the raw XML the server
' replies with, using the request machinery inherited from SoapHttpClientProtocol. Each operation
' appears as a trio: a blocking method that calls Invoke, a Begin method that starts the same
' request through BeginInvoke and returns an IAsyncResult, and an End method that hands that
' IAsyncResult to EndInvoke to collect the reply. Only the blocking method carries the SOAP
' attribute, and the Begin and End methods reach it through the operation name string they pass to
' the base class, so that string must stay equal to the blocking method's name. Requests and
' replies are untyped XmlElement arrays, so the caller builds the request XML and reads the reply
' XML. All calls on one instance share its inherited settings, such as the endpoint URL,
' credentials and timeout.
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
        ''' The first argument is sent as the SOAPAction header and tells the server which operation
        ''' to run. Literal use writes the XML exactly as given, with no SOAP encoding. Bare style
        ''' places the input elements directly in the SOAP body instead of wrapping them in an
        ''' element named after the method. Every operation here uses the same request and response
        ''' namespace.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetStock_StockCardsInventory_preflight_", RequestNamespace:="http://schemas.microsoft.com/Message", ResponseNamespace:="http://schemas.microsoft.com/Message", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function GetStock_StockCardsInventory_preflight_(<System.Xml.Serialization.XmlAnyElementAttribute()> ByVal input() As System.Xml.XmlElement) As <System.Xml.Serialization.XmlAnyElementAttribute()> System.Xml.XmlElement()
            ' Invoke serializes the array, posts it, and waits up to the inherited Timeout for the
            ' reply. It finds this method's attribute by looking up the name string, so the
            ' literal must match the method name exactly, including the trailing underscore. A
            ' SOAP fault in the reply surfaces as a SoapException, and a transport failure
            ' surfaces as a WebException.
            Dim results() As Object = Me.Invoke("GetStock_StockCardsInventory_preflight_", New Object() {input})
            ' Invoke returns the return value at index 0, followed by any out parameters; there
            ' are none here. Because the return type is marked XmlAnyElement, every element in the
            ' reply body is gathered into this array, so a reply with three child elements yields
            ' an array of length 3. CType leaves Nothing as Nothing.
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Begin starts the same request without blocking the caller. The callback runs once the
        ''' reply or an error arrives, and asyncState comes back unchanged through
        ''' IAsyncResult.AsyncState, so the callback can tell which request finished. This method
        ''' has no SOAP attribute of its own; the name string routes it to the attributed blocking
        ''' method above.
        ''' </summary>
        Public Function BeginGetStock_StockCardsInventory_preflight_(ByVal input() As System.Xml.XmlElement, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' BeginInvoke returns at once. Faults and transport errors are not thrown here; they
            ' are held until the matching End call.
            Return Me.BeginInvoke("GetStock_StockCardsInventory_preflight_", New Object() {input}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The argument must be the IAsyncResult that BeginGetStock_StockCardsInventory_preflight_
        ''' returned. End can be called from the callback or from any later point; if the request is
        ''' still running, it blocks until the request completes.
        ''' </summary>
        Public Function EndGetStock_StockCardsInventory_preflight_(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlElement()
            ' EndInvoke rethrows any SoapException or WebException captured during the
            ' asynchronous request. Its result array has the same layout as the one Invoke
            ' returns, so the same index 0 cast follows.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' This operation differs from the Get operation above only in its name and SOAPAction. The
        ''' proxy passes along whatever XML the caller supplies, so any validation or change of
        ''' stored data happens on the server, not in this class.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/SetStock_StockCardsInventory_preflight_", RequestNamespace:="http://schemas.microsoft.com/Message", ResponseNamespace:="http://schemas.microsoft.com/Message", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function SetStock_StockCardsInventory_preflight_(<System.Xml.Serialization.XmlAnyElementAttribute()> ByVal input() As System.Xml.XmlElement) As <System.Xml.Serialization.XmlAnyElementAttribute()> System.Xml.XmlElement()
            ' Passing two elements puts both side by side as direct children of the SOAP body, in
            ' array order, because the style is bare. An empty array sends a body with no
            ' elements.
            Dim results() As Object = Me.Invoke("SetStock_StockCardsInventory_preflight_", New Object() {input})
            ' The returned elements still belong to the XmlDocument that the serializer created.
            ' Callers that need to combine them with nodes from their own document must use
            ' ImportNode first.
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Uses the same operation name as the blocking Set method, so renaming that method also
        ''' requires changing this string and the one in Invoke.
        ''' </summary>
        Public Function BeginSetStock_StockCardsInventory_preflight_(ByVal input() As System.Xml.XmlElement, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SetStock_StockCardsInventory_preflight_", New Object() {input}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Pair this only with the IAsyncResult from BeginSetStock_StockCardsInventory_preflight_.
        ''' An IAsyncResult from a different Begin method belongs to a different operation and
        ''' reply.
        ''' </summary>
        Public Function EndSetStock_StockCardsInventory_preflight_(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlElement()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' This batch operation has the same parameter shape as the single-item Set operation: one
        ''' untyped element array. Any difference in how items are grouped exists only in the XML
        ''' the caller builds, because the proxy adds no wrapping or item count of its own.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/SetStock_StockCardsInventoryBatch_preflight_", RequestNamespace:="http://schemas.microsoft.com/Message", ResponseNamespace:="http://schemas.microsoft.com/Message", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function SetStock_StockCardsInventoryBatch_preflight_(<System.Xml.Serialization.XmlAnyElementAttribute()> ByVal input() As System.Xml.XmlElement) As <System.Xml.Serialization.XmlAnyElementAttribute()> System.Xml.XmlElement()
            ' The whole array goes in one HTTP request, so a large batch is bounded by the
            ' inherited Timeout for this single round trip.
            Dim results() As Object = Me.Invoke("SetStock_StockCardsInventoryBatch_preflight_", New Object() {input})
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Starting the batch asynchronously keeps the calling thread free during what can be the
        ''' largest request in this class. Errors still surface only at the End call.
        ''' </summary>
        Public Function BeginSetStock_StockCardsInventoryBatch_preflight_(ByVal input() As System.Xml.XmlElement, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SetStock_StockCardsInventoryBatch_preflight_", New Object() {input}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the batch reply has fully arrived and been deserialized when the request is
        ''' still running.
        ''' </summary>
        Public Function EndSetStock_StockCardsInventoryBatch_preflight_(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlElement()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Sends the caller's XML under this operation's SOAPAction. The reply elements reach the
        ''' caller unchanged, so any schema they follow is defined by the server, not here.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetStock_ReleaseNotes_preflight_", RequestNamespace:="http://schemas.microsoft.com/Message", ResponseNamespace:="http://schemas.microsoft.com/Message", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function GetStock_ReleaseNotes_preflight_(<System.Xml.Serialization.XmlAnyElementAttribute()> ByVal input() As System.Xml.XmlElement) As <System.Xml.Serialization.XmlAnyElementAttribute()> System.Xml.XmlElement()
            ' Synchronous call that waits for the reply on the current thread. On a UI thread, the
            ' Begin/End pair below avoids freezing the interface.
            Dim results() As Object = Me.Invoke("GetStock_ReleaseNotes_preflight_", New Object() {input})
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Returns an IAsyncResult whose AsyncWaitHandle can also be waited on, as an alternative
        ''' to passing a callback.
        ''' </summary>
        Public Function BeginGetStock_ReleaseNotes_preflight_(ByVal input() As System.Xml.XmlElement, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetStock_ReleaseNotes_preflight_", New Object() {input}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Delegates to EndInvoke, which matches the IAsyncResult to the pending request started by
        ''' BeginGetStock_ReleaseNotes_preflight_.
        ''' </summary>
        Public Function EndGetStock_ReleaseNotes_preflight_(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlElement()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Same binding as the other operations: literal, bare, and the shared namespace. Only the
        ''' operation name and SOAPAction select different server behaviour.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetStock_ReleaseNoteInfo_preflight_", RequestNamespace:="http://schemas.microsoft.com/Message", ResponseNamespace:="http://schemas.microsoft.com/Message", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function GetStock_ReleaseNoteInfo_preflight_(<System.Xml.Serialization.XmlAnyElementAttribute()> ByVal input() As System.Xml.XmlElement) As <System.Xml.Serialization.XmlAnyElementAttribute()> System.Xml.XmlElement()
            ' The name string here also keys the lookup of this method's serialization metadata,
            ' so it must track the method name.
            Dim results() As Object = Me.Invoke("GetStock_ReleaseNoteInfo_preflight_", New Object() {input})
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' asyncState is carried through untouched and is never inspected by the proxy; it may be
        ''' Nothing.
        ''' </summary>
        Public Function BeginGetStock_ReleaseNoteInfo_preflight_(ByVal input() As System.Xml.XmlElement, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetStock_ReleaseNoteInfo_preflight_", New Object() {input}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Unwraps the completed request; the cast below relies on index 0 holding the
        ''' XmlAnyElement return array.
        ''' </summary>
        Public Function EndGetStock_ReleaseNoteInfo_preflight_(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlElement()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' The caller provides the XML in the input array, and this method sends it without
        ''' checking it. Malformed or unexpected content is reported by the server as a fault, which
        ''' reaches the caller as a SoapException.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/SetStock_ReleaseNoteFromXML_preflight_", RequestNamespace:="http://schemas.microsoft.com/Message", ResponseNamespace:="http://schemas.microsoft.com/Message", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function SetStock_ReleaseNoteFromXML_preflight_(<System.Xml.Serialization.XmlAnyElementAttribute()> ByVal input() As System.Xml.XmlElement) As <System.Xml.Serialization.XmlAnyElementAttribute()> System.Xml.XmlElement()
            ' Any XmlElement can be passed, whichever XmlDocument owns it; the serializer writes
            ' its markup into the request stream.
            Dim results() As Object = Me.Invoke("SetStock_ReleaseNoteFromXML_preflight_", New Object() {input})
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Asynchronous start of the same operation; the input array is read when the request is
        ''' serialized, so changing it before End is called can race with sending.
        ''' </summary>
        Public Function BeginSetStock_ReleaseNoteFromXML_preflight_(ByVal input() As System.Xml.XmlElement, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SetStock_ReleaseNoteFromXML_preflight_", New Object() {input}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Call exactly once per Begin call, so the request's resources are released and any
        ''' captured error is observed.
        ''' </summary>
        Public Function EndSetStock_ReleaseNoteFromXML_preflight_(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlElement()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Single-item read that pairs with the plural GetStock_ReleaseNotes_preflight_ above at
        ''' the proxy level only; both send and return untyped element arrays.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetStock_ReleaseNote_preflight_", RequestNamespace:="http://schemas.microsoft.com/Message", ResponseNamespace:="http://schemas.microsoft.com/Message", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function GetStock_ReleaseNote_preflight_(<System.Xml.Serialization.XmlAnyElementAttribute()> ByVal input() As System.Xml.XmlElement) As <System.Xml.Serialization.XmlAnyElementAttribute()> System.Xml.XmlElement()
            ' Blocks until the reply arrives; the HTTP status and SOAP fault handling are done by
            ' the base class before this line returns.
            Dim results() As Object = Me.Invoke("GetStock_ReleaseNote_preflight_", New Object() {input})
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Same routing as the other Begin methods: the string selects the attributed
        ''' GetStock_ReleaseNote_preflight_ method.
        ''' </summary>
        Public Function BeginGetStock_ReleaseNote_preflight_(ByVal input() As System.Xml.XmlElement, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetStock_ReleaseNote_preflight_", New Object() {input}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the elements of the reply body, or throws whatever the asynchronous request
        ''' captured.
        ''' </summary>
        Public Function EndGetStock_ReleaseNote_preflight_(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlElement()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Write counterpart to GetStock_ReleaseNote_preflight_, differing only in name and
        ''' SOAPAction. Both send through the same instance settings, such as URL and credentials.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/SetStock_ReleaseNote_preflight_", RequestNamespace:="http://schemas.microsoft.com/Message", ResponseNamespace:="http://schemas.microsoft.com/Message", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function SetStock_ReleaseNote_preflight_(<System.Xml.Serialization.XmlAnyElementAttribute()> ByVal input() As System.Xml.XmlElement) As <System.Xml.Serialization.XmlAnyElementAttribute()> System.Xml.XmlElement()
            ' Each call opens its own HTTP request; nothing is cached between calls, so repeating
            ' a Set call sends it to the server again.
            Dim results() As Object = Me.Invoke("SetStock_ReleaseNote_preflight_", New Object() {input})
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Non-blocking start; the returned IAsyncResult must reach
        ''' EndSetStock_ReleaseNote_preflight_ to obtain the result.
        ''' </summary>
        Public Function BeginSetStock_ReleaseNote_preflight_(ByVal input() As System.Xml.XmlElement, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SetStock_ReleaseNote_preflight_", New Object() {input}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' If the server replied with a fault, the SoapException is thrown here rather than in the
        ''' callback's caller.
        ''' </summary>
        Public Function EndSetStock_ReleaseNote_preflight_(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlElement()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Read operation sent with the same literal, bare binding. The proxy adds no parameters,
        ''' so any filter must be written into the input elements.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetStock_StocksBalance_preflight_", RequestNamespace:="http://schemas.microsoft.com/Message", ResponseNamespace:="http://schemas.microsoft.com/Message", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function GetStock_StocksBalance_preflight_(<System.Xml.Serialization.XmlAnyElementAttribute()> ByVal input() As System.Xml.XmlElement) As <System.Xml.Serialization.XmlAnyElementAttribute()> System.Xml.XmlElement()
            ' Passes the array as the sole argument. The one-element object array matches the
            ' single parameter of the attributed method, so adding a parameter would require
            ' changing this list too.
            Dim results() As Object = Me.Invoke("GetStock_StocksBalance_preflight_", New Object() {input})
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Begin method for the balance query; it shares the operation name string with the
        ''' blocking method above.
        ''' </summary>
        Public Function BeginGetStock_StocksBalance_preflight_(ByVal input() As System.Xml.XmlElement, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetStock_StocksBalance_preflight_", New Object() {input}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The reply layout matches the synchronous call, so code that reads the elements can be
        ''' shared by both paths.
        ''' </summary>
        Public Function EndGetStock_StocksBalance_preflight_(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlElement()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Same binding pattern. The result is a plain element array, and any ordering it has is
        ''' the order of elements in the reply body.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetStock_StocksValueHistory_preflight_", RequestNamespace:="http://schemas.microsoft.com/Message", ResponseNamespace:="http://schemas.microsoft.com/Message", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function GetStock_StocksValueHistory_preflight_(<System.Xml.Serialization.XmlAnyElementAttribute()> ByVal input() As System.Xml.XmlElement) As <System.Xml.Serialization.XmlAnyElementAttribute()> System.Xml.XmlElement()
            ' The deserializer keeps element order, so the array preserves the order the server
            ' wrote.
            Dim results() As Object = Me.Invoke("GetStock_StocksValueHistory_preflight_", New Object() {input})
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Starts the history request asynchronously; completion is signalled through the callback
        ''' and the IAsyncResult.
        ''' </summary>
        Public Function BeginGetStock_StocksValueHistory_preflight_(ByVal input() As System.Xml.XmlElement, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetStock_StocksValueHistory_preflight_", New Object() {input}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the request begun by BeginGetStock_StocksValueHistory_preflight_ and returns
        ''' its reply elements.
        ''' </summary>
        Public Function EndGetStock_StocksValueHistory_preflight_(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlElement()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Same literal, bare binding with the shared namespaces; only the operation name differs.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetStock_Stocks_preflight_", RequestNamespace:="http://schemas.microsoft.com/Message", ResponseNamespace:="http://schemas.microsoft.com/Message", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function GetStock_Stocks_preflight_(<System.Xml.Serialization.XmlAnyElementAttribute()> ByVal input() As System.Xml.XmlElement) As <System.Xml.Serialization.XmlAnyElementAttribute()> System.Xml.XmlElement()
            ' Sends the caller's elements and waits; an empty reply body gives an array with no
            ' elements to read.
            Dim results() As Object = Me.Invoke("GetStock_Stocks_preflight_", New Object() {input})
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Uses the same name string as the blocking GetStock_Stocks_preflight_, which supplies the
        ''' SOAP binding for this request.
        ''' </summary>
        Public Function BeginGetStock_Stocks_preflight_(ByVal input() As System.Xml.XmlElement, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetStock_Stocks_preflight_", New Object() {input}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must receive the IAsyncResult from BeginGetStock_Stocks_preflight_.
        ''' </summary>
        Public Function EndGetStock_Stocks_preflight_(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlElement()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Same untyped element-array contract as the other operations; the proxy does not
        ''' interpret which kind of item the reply describes.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetStock_StockOrStockGroups_preflight_", RequestNamespace:="http://schemas.microsoft.com/Message", ResponseNamespace:="http://schemas.microsoft.com/Message", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function GetStock_StockOrStockGroups_preflight_(<System.Xml.Serialization.XmlAnyElementAttribute()> ByVal input() As System.Xml.XmlElement) As <System.Xml.Serialization.XmlAnyElementAttribute()> System.Xml.XmlElement()
            ' The name string must match this method's name for Invoke to find its attribute.
            Dim results() As Object = Me.Invoke("GetStock_StockOrStockGroups_preflight_", New Object() {input})
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Asynchronous variant of the same request; the callback runs when the request completes.
        ''' </summary>
        Public Function BeginGetStock_StockOrStockGroups_preflight_(ByVal input() As System.Xml.XmlElement, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetStock_StockOrStockGroups_preflight_", New Object() {input}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Rethrows any captured error and then returns the reply elements.
        ''' </summary>
        Public Function EndGetStock_StockOrStockGroups_preflight_(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlElement()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' This operation uses the same namespace and binding as the stock operations, so one
        ''' instance and one endpoint URL serve both groups.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetFoodMenuList_preflight_", RequestNamespace:="http://schemas.microsoft.com/Message", ResponseNamespace:="http://schemas.microsoft.com/Message", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function GetFoodMenuList_preflight_(<System.Xml.Serialization.XmlAnyElementAttribute()> ByVal input() As System.Xml.XmlElement) As <System.Xml.Serialization.XmlAnyElementAttribute()> System.Xml.XmlElement()
            ' Synchronous call; returns the reply elements once the whole response has been read.
            Dim results() As Object = Me.Invoke("GetFoodMenuList_preflight_", New Object() {input})
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Begin method routed through the GetFoodMenuList_preflight_ name string.
        ''' </summary>
        Public Function BeginGetFoodMenuList_preflight_(ByVal input() As System.Xml.XmlElement, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetFoodMenuList_preflight_", New Object() {input}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Pairs only with BeginGetFoodMenuList_preflight_.
        ''' </summary>
        Public Function EndGetFoodMenuList_preflight_(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlElement()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Same binding pattern; the request content is left entirely to the caller.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetFoodMenuGroupList_preflight_", RequestNamespace:="http://schemas.microsoft.com/Message", ResponseNamespace:="http://schemas.microsoft.com/Message", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function GetFoodMenuGroupList_preflight_(<System.Xml.Serialization.XmlAnyElementAttribute()> ByVal input() As System.Xml.XmlElement) As <System.Xml.Serialization.XmlAnyElementAttribute()> System.Xml.XmlElement()
            ' Blocking call keyed by the method name string.
            Dim results() As Object = Me.Invoke("GetFoodMenuGroupList_preflight_", New Object() {input})
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Non-blocking start of the group-list request.
        ''' </summary>
        Public Function BeginGetFoodMenuGroupList_preflight_(ByVal input() As System.Xml.XmlElement, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetFoodMenuGroupList_preflight_", New Object() {input}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the group-list reply, or throws the error captured during the request.
        ''' </summary>
        Public Function EndGetFoodMenuGroupList_preflight_(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlElement()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Single-item counterpart of the list operations above, with the same untyped input and
        ''' output.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetFoodMenu_preflight_", RequestNamespace:="http://schemas.microsoft.com/Message", ResponseNamespace:="http://schemas.microsoft.com/Message", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function GetFoodMenu_preflight_(<System.Xml.Serialization.XmlAnyElementAttribute()> ByVal input() As System.Xml.XmlElement) As <System.Xml.Serialization.XmlAnyElementAttribute()> System.Xml.XmlElement()
            ' Waits for the reply on the calling thread.
            Dim results() As Object = Me.Invoke("GetFoodMenu_preflight_", New Object() {input})
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Asynchronous start; asyncState is returned through the IAsyncResult.
        ''' </summary>
        Public Function BeginGetFoodMenu_preflight_(ByVal input() As System.Xml.XmlElement, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetFoodMenu_preflight_", New Object() {input}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Collects the reply for a request started by BeginGetFoodMenu_preflight_.
        ''' </summary>
        Public Function EndGetFoodMenu_preflight_(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlElement()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Same literal, bare binding as the other operations; only the operation name and
        ''' SOAPAction select this operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetStock_OrderReceivedInfo_preflight_", RequestNamespace:="http://schemas.microsoft.com/Message", ResponseNamespace:="http://schemas.microsoft.com/Message", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function GetStock_OrderReceivedInfo_preflight_(<System.Xml.Serialization.XmlAnyElementAttribute()> ByVal input() As System.Xml.XmlElement) As <System.Xml.Serialization.XmlAnyElementAttribute()> System.Xml.XmlElement()
            ' Blocking call; a SOAP fault in the reply becomes a SoapException here.
            Dim results() As Object = Me.Invoke("GetStock_OrderReceivedInfo_preflight_", New Object() {input})
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Starts the request without blocking; errors are deferred to the End call.
        ''' </summary>
        Public Function BeginGetStock_OrderReceivedInfo_preflight_(ByVal input() As System.Xml.XmlElement, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetStock_OrderReceivedInfo_preflight_", New Object() {input}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the request begun by BeginGetStock_OrderReceivedInfo_preflight_.
        ''' </summary>
        Public Function EndGetStock_OrderReceivedInfo_preflight_(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlElement()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Plural read that differs from GetStock_OrderReceivedInfo_preflight_ only in name and
        ''' SOAPAction at the proxy level.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetStock_OrdersReceived_preflight_", RequestNamespace:="http://schemas.microsoft.com/Message", ResponseNamespace:="http://schemas.microsoft.com/Message", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function GetStock_OrdersReceived_preflight_(<System.Xml.Serialization.XmlAnyElementAttribute()> ByVal input() As System.Xml.XmlElement) As <System.Xml.Serialization.XmlAnyElementAttribute()> System.Xml.XmlElement()
            ' Sends the elements and waits up to the inherited Timeout.
            Dim results() As Object = Me.Invoke("GetStock_OrdersReceived_preflight_", New Object() {input})
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Begin method for the same operation, routed by name.
        ''' </summary>
        Public Function BeginGetStock_OrdersReceived_preflight_(ByVal input() As System.Xml.XmlElement, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetStock_OrdersReceived_preflight_", New Object() {input}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the reply elements of the matching asynchronous request.
        ''' </summary>
        Public Function EndGetStock_OrdersReceived_preflight_(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlElement()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Write operation that sends caller-built XML unchanged, so the caller must produce
        ''' whatever structure the server expects.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/SetStock_OrderReceivedFromXML_preflight_", RequestNamespace:="http://schemas.microsoft.com/Message", ResponseNamespace:="http://schemas.microsoft.com/Message", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function SetStock_OrderReceivedFromXML_preflight_(<System.Xml.Serialization.XmlAnyElementAttribute()> ByVal input() As System.Xml.XmlElement) As <System.Xml.Serialization.XmlAnyElementAttribute()> System.Xml.XmlElement()
            ' Synchronous send; the caller receives the server's reply elements or an exception.
            Dim results() As Object = Me.Invoke("SetStock_OrderReceivedFromXML_preflight_", New Object() {input})
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Asynchronous start of the same write.
        ''' </summary>
        Public Function BeginSetStock_OrderReceivedFromXML_preflight_(ByVal input() As System.Xml.XmlElement, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SetStock_OrderReceivedFromXML_preflight_", New Object() {input}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must be called with the IAsyncResult from BeginSetStock_OrderReceivedFromXML_preflight_.
        ''' </summary>
        Public Function EndSetStock_OrderReceivedFromXML_preflight_(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlElement()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Same binding and namespaces; only the operation name and SOAPAction distinguish it from
        ''' the order-received write above.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/SetStock_ReceiveNoteFromXML_preflight_", RequestNamespace:="http://schemas.microsoft.com/Message", ResponseNamespace:="http://schemas.microsoft.com/Message", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function SetStock_ReceiveNoteFromXML_preflight_(<System.Xml.Serialization.XmlAnyElementAttribute()> ByVal input() As System.Xml.XmlElement) As <System.Xml.Serialization.XmlAnyElementAttribute()> System.Xml.XmlElement()
            ' Invoke looks up this method's metadata through the name string, then posts the
            ' request.
            Dim results() As Object = Me.Invoke("SetStock_ReceiveNoteFromXML_preflight_", New Object() {input})
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Non-blocking start of the receive-note write.
        ''' </summary>
        Public Function BeginSetStock_ReceiveNoteFromXML_preflight_(ByVal input() As System.Xml.XmlElement, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SetStock_ReceiveNoteFromXML_preflight_", New Object() {input}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Rethrows any captured fault or transport error, then returns the reply.
        ''' </summary>
        Public Function EndSetStock_ReceiveNoteFromXML_preflight_(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlElement()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Read operation with the same untyped element-array contract; any tree structure exists
        ''' only inside the returned XML.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetStock_StockCards_TreeCategory_preflight_", RequestNamespace:="http://schemas.microsoft.com/Message", ResponseNamespace:="http://schemas.microsoft.com/Message", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function GetStock_StockCards_TreeCategory_preflight_(<System.Xml.Serialization.XmlAnyElementAttribute()> ByVal input() As System.Xml.XmlElement) As <System.Xml.Serialization.XmlAnyElementAttribute()> System.Xml.XmlElement()
            ' Blocking call; the reply elements are returned in document order.
            Dim results() As Object = Me.Invoke("GetStock_StockCards_TreeCategory_preflight_", New Object() {input})
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Starts the request asynchronously and routes it through the
        ''' GetStock_StockCards_TreeCategory_preflight_ name string; the reply is collected by
        ''' passing the returned IAsyncResult to EndInvoke.
        ''' </summary>
        Public Function BeginGetStock_StockCards_TreeCategory_preflight_(ByVal input() As System.Xml.XmlElement, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetStock_StockCards_TreeCategory_preflight_", New Object() {input}, callback, asyncState)
        End Function
        
    End Class
    
End Namespace
