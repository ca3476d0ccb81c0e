' Client-side SOAP proxy methods that send an array of raw XML elements to remote operations named
' with a _preflight_ suffix and return the XML elements in the reply. Each operation can be
' reached through a blocking method that hands the operation name and input to Invoke, or through
' a Begin method that starts the same exchange with BeginInvoke and an End method that collects it
' with EndInvoke. The operation name string connects these methods: Invoke and BeginInvoke look up
' serialization metadata by that name, so the string must match a method on this class that
' carries the SoapDocumentMethod attribute. All calls share the protocol state inherited from
' SoapHttpClientProtocol, such as Url, Timeout and Credentials, which must be set before any call.
Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace OBERON_WebService
    
    Partial Public Class OBERONService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Starts the GetBusinessPartners_preflight_ exchange without blocking. The returned
        ''' IAsyncResult is the only handle to the response, so the caller must keep it and pass it
        ''' to EndGetBusinessPartners_preflight_ on this same instance.
        ''' </summary>
        Public Function BeginGetBusinessPartners_preflight_(ByVal input() As System.Xml.XmlElement, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The input array is wrapped as the sole entry of the parameter array because the
            ' operation declares one parameter. The callback fires when the response arrives,
            ' possibly on a worker thread. asyncState is returned untouched through
            ' IAsyncResult.AsyncState so the callback can tell calls apart.
            Return Me.BeginInvoke("GetBusinessPartners_preflight_", New Object() {input}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes a call started by BeginGetBusinessPartners_preflight_. If the exchange is
        ''' still running, this blocks until it finishes. A SOAP fault or transport error from the
        ''' call surfaces here, not in the Begin method.
        ''' </summary>
        Public Function EndGetBusinessPartners_preflight_(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlElement()
            ' EndInvoke returns the return value followed by any out parameters. This operation
            ' has no out parameters, so the array has a single slot.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Slot 0 holds the deserialized response elements. The cast only retypes the
            ' reference, so an empty slot comes back as Nothing, and callers should check before
            ' indexing.
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' The first argument is sent as the SOAPAction header. Literal use with the Bare parameter
        ''' style writes the input elements directly into the SOAP body with no wrapper element
        ''' named after the method. The caller must therefore build exactly the body elements the
        ''' service expects.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetBusinessPartnerBranches_preflight_", RequestNamespace:="http://schemas.microsoft.com/Message", ResponseNamespace:="http://schemas.microsoft.com/Message", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function GetBusinessPartnerBranches_preflight_(<System.Xml.Serialization.XmlAnyElementAttribute()> ByVal input() As System.Xml.XmlElement) As <System.Xml.Serialization.XmlAnyElementAttribute()> System.Xml.XmlElement()
            ' Invoke blocks the calling thread until the response is read or the inherited Timeout
            ' elapses. It throws SoapException when the service replies with a fault and
            ' WebException on HTTP failure or timeout, so callers that must stay responsive should
            ' use the Begin and End pair.
            Dim results() As Object = Me.Invoke("GetBusinessPartnerBranches_preflight_", New Object() {input})
            ' XmlAnyElement on the return type collects whatever elements appear in the response
            ' body without a schema. The caller must inspect element names to interpret the
            ' result.
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Asynchronous form of GetBusinessPartnerBranches_preflight_. It passes the same operation
        ''' name, so it reuses that method's SOAPAction and Bare literal formatting.
        ''' </summary>
        Public Function BeginGetBusinessPartnerBranches_preflight_(ByVal input() As System.Xml.XmlElement, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Passing Nothing as the callback is permitted. The caller then waits on the
            ' IAsyncResult's AsyncWaitHandle or calls the End method directly, which blocks until
            ' completion.
            Return Me.BeginInvoke("GetBusinessPartnerBranches_preflight_", New Object() {input}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Following the Begin and End pattern, call this once for each Begin call and pass that
        ''' call's IAsyncResult. The response elements for the branch lookup can only be retrieved
        ''' here.
        ''' </summary>
        Public Function EndGetBusinessPartnerBranches_preflight_(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlElement()
            ' Any exception recorded while the asynchronous exchange ran, including a fault reply
            ' or a cancelled request, is rethrown from this line.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Uses the same single-slot extraction as the synchronous method, so both paths
            ' produce the same array for the same response.
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Every operation here repeats the same namespaces and binding settings and differs only
        ''' in the SOAPAction. That action must stay identical to the one the service contract
        ''' declares for this operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetBusinessPartnerCreditLimit_preflight_", RequestNamespace:="http://schemas.microsoft.com/Message", ResponseNamespace:="http://schemas.microsoft.com/Message", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function GetBusinessPartnerCreditLimit_preflight_(<System.Xml.Serialization.XmlAnyElementAttribute()> ByVal input() As System.Xml.XmlElement) As <System.Xml.Serialization.XmlAnyElementAttribute()> System.Xml.XmlElement()
            ' The parameter array must contain exactly one entry to match the one declared
            ' parameter. The input array itself may hold any number of elements, and each becomes
            ' a child of the SOAP body.
            Dim results() As Object = Me.Invoke("GetBusinessPartnerCreditLimit_preflight_", New Object() {input})
            ' A reply whose body holds two elements yields a two-element array here, in document
            ' order.
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Returns immediately after the request is queued. Send errors appear only when
        ''' EndGetBusinessPartnerCreditLimit_preflight_ is called.
        ''' </summary>
        Public Function BeginGetBusinessPartnerCreditLimit_preflight_(ByVal input() As System.Xml.XmlElement, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetBusinessPartnerCreditLimit_preflight_", New Object() {input}, callback, asyncState)
        End Function
        
        Public Function EndGetBusinessPartnerCreditLimit_preflight_(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlElement()
            ' Blocks here if the credit limit exchange is still in progress when the End method is
            ' called.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' The operation name, including its trailing underscore, is used verbatim as the Invoke
        ''' lookup key. Renaming the method without changing the string passed to Invoke makes the
        ''' lookup fail at run time.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetWarrantyService_Info_preflight_", RequestNamespace:="http://schemas.microsoft.com/Message", ResponseNamespace:="http://schemas.microsoft.com/Message", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function GetWarrantyService_Info_preflight_(<System.Xml.Serialization.XmlAnyElementAttribute()> ByVal input() As System.Xml.XmlElement) As <System.Xml.Serialization.XmlAnyElementAttribute()> System.Xml.XmlElement()
            ' Serialization of the input elements happens inside Invoke before anything is sent. A
            ' failure while writing the body therefore surfaces as an exception from this call.
            Dim results() As Object = Me.Invoke("GetWarrantyService_Info_preflight_", New Object() {input})
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Shares the inherited connection settings with every other call on this instance.
        ''' Changing Url or Timeout while a call is pending can affect calls started afterwards.
        ''' </summary>
        Public Function BeginGetWarrantyService_Info_preflight_(ByVal input() As System.Xml.XmlElement, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetWarrantyService_Info_preflight_", New Object() {input}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Ends the warranty info exchange. The caller must not reuse the IAsyncResult after this
        ''' returns, because the call is complete.
        ''' </summary>
        Public Function EndGetWarrantyService_Info_preflight_(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlElement()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The cast succeeds because slot 0 was deserialized using the XmlElement array return
            ' type declared on the synchronous method.
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Uses the same literal, bare binding as the other operations. Only the SOAPAction text
        ''' names GetCountryList_preflight_.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetCountryList_preflight_", RequestNamespace:="http://schemas.microsoft.com/Message", ResponseNamespace:="http://schemas.microsoft.com/Message", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function GetCountryList_preflight_(<System.Xml.Serialization.XmlAnyElementAttribute()> ByVal input() As System.Xml.XmlElement) As <System.Xml.Serialization.XmlAnyElementAttribute()> System.Xml.XmlElement()
            ' When input is an empty array, the request body carries no elements. What the service
            ' returns in that case is decided by the service.
            Dim results() As Object = Me.Invoke("GetCountryList_preflight_", New Object() {input})
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' The asyncState object travels with the call and can carry context, such as the
        ''' requesting form, to the callback.
        ''' </summary>
        Public Function BeginGetCountryList_preflight_(ByVal input() As System.Xml.XmlElement, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetCountryList_preflight_", New Object() {input}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Can be called from inside the callback passed to BeginGetCountryList_preflight_. By then
        ''' the exchange is complete, so the call does not block.
        ''' </summary>
        Public Function EndGetCountryList_preflight_(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlElement()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' The action URI and the message namespace are opaque identifiers compared as text, not
        ''' addresses that are fetched.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetDevices_preflight_", RequestNamespace:="http://schemas.microsoft.com/Message", ResponseNamespace:="http://schemas.microsoft.com/Message", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function GetDevices_preflight_(<System.Xml.Serialization.XmlAnyElementAttribute()> ByVal input() As System.Xml.XmlElement) As <System.Xml.Serialization.XmlAnyElementAttribute()> System.Xml.XmlElement()
            ' The response is read and deserialized before Invoke returns, so the whole reply is
            ' held in memory as XmlElement objects.
            Dim results() As Object = Me.Invoke("GetDevices_preflight_", New Object() {input})
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' The request starts from this call, but its outcome is known only through the
        ''' IAsyncResult, either when its IsCompleted turns true or when its callback fires.
        ''' </summary>
        Public Function BeginGetDevices_preflight_(ByVal input() As System.Xml.XmlElement, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetDevices_preflight_", New Object() {input}, callback, asyncState)
        End Function
        
        Public Function EndGetDevices_preflight_(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlElement()
            ' This instance can have several Begin calls pending at once. Each End call must
            ' receive its own IAsyncResult so that the matching response is returned.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Document style with Bare parameters means the body holds only the caller's elements. Any
        ''' operation-specific root element must be supplied by the caller inside input.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetFilterSettings_preflight_", RequestNamespace:="http://schemas.microsoft.com/Message", ResponseNamespace:="http://schemas.microsoft.com/Message", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function GetFilterSettings_preflight_(<System.Xml.Serialization.XmlAnyElementAttribute()> ByVal input() As System.Xml.XmlElement) As <System.Xml.Serialization.XmlAnyElementAttribute()> System.Xml.XmlElement()
            ' Exceptions are not caught here, so fault details reach the caller unchanged, for
            ' example SoapException.Detail for a fault reply.
            Dim results() As Object = Me.Invoke("GetFilterSettings_preflight_", New Object() {input})
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Mirrors GetFilterSettings_preflight_. Both paths send the same SOAP message for the same
        ''' input.
        ''' </summary>
        Public Function BeginGetFilterSettings_preflight_(ByVal input() As System.Xml.XmlElement, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetFilterSettings_preflight_", New Object() {input}, callback, asyncState)
        End Function
        
        Public Function EndGetFilterSettings_preflight_(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlElement()
            ' Waits for the filter settings exchange to complete if it has not already finished.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Each method in this group follows the same three-part shape, so a new operation needs an
        ''' attributed synchronous method plus matching name strings in its Begin and End methods.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetCompanyInfo_preflight_", RequestNamespace:="http://schemas.microsoft.com/Message", ResponseNamespace:="http://schemas.microsoft.com/Message", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function GetCompanyInfo_preflight_(<System.Xml.Serialization.XmlAnyElementAttribute()> ByVal input() As System.Xml.XmlElement) As <System.Xml.Serialization.XmlAnyElementAttribute()> System.Xml.XmlElement()
            ' The string passed to Invoke must equal the method's own name. Invoke uses it to find
            ' this method's SOAPAction and serialization settings.
            Dim results() As Object = Me.Invoke("GetCompanyInfo_preflight_", New Object() {input})
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Begin and End methods carry no attribute of their own. They rely on the metadata of the
        ''' synchronous method named in the string.
        ''' </summary>
        Public Function BeginGetCompanyInfo_preflight_(ByVal input() As System.Xml.XmlElement, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetCompanyInfo_preflight_", New Object() {input}, callback, asyncState)
        End Function
        
        Public Function EndGetCompanyInfo_preflight_(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlElement()
            ' Returns the results array for the completed company info call, with the response
            ' elements in slot 0.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' As with every operation here, request and response use the same namespace setting.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetCompanySettings_preflight_", RequestNamespace:="http://schemas.microsoft.com/Message", ResponseNamespace:="http://schemas.microsoft.com/Message", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function GetCompanySettings_preflight_(<System.Xml.Serialization.XmlAnyElementAttribute()> ByVal input() As System.Xml.XmlElement) As <System.Xml.Serialization.XmlAnyElementAttribute()> System.Xml.XmlElement()
            ' The calling thread is held for the full network round trip. Calling this from a user
            ' interface thread freezes that thread until the reply or timeout arrives.
            Dim results() As Object = Me.Invoke("GetCompanySettings_preflight_", New Object() {input})
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' A callback passed here runs when the reply is ready. It should call
        ''' EndGetCompanySettings_preflight_ to release the call and observe any error.
        ''' </summary>
        Public Function BeginGetCompanySettings_preflight_(ByVal input() As System.Xml.XmlElement, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetCompanySettings_preflight_", New Object() {input}, callback, asyncState)
        End Function
        
        Public Function EndGetCompanySettings_preflight_(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlElement()
            ' Rethrows a timeout or connection failure that happened while the company settings
            ' request was pending.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' The SOAPAction header and the Invoke lookup key both derive from the name
        ''' GetAvailableMenuItems_preflight_ and must be changed together with the method name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetAvailableMenuItems_preflight_", RequestNamespace:="http://schemas.microsoft.com/Message", ResponseNamespace:="http://schemas.microsoft.com/Message", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function GetAvailableMenuItems_preflight_(<System.Xml.Serialization.XmlAnyElementAttribute()> ByVal input() As System.Xml.XmlElement) As <System.Xml.Serialization.XmlAnyElementAttribute()> System.Xml.XmlElement()
            ' Each call opens its own HTTP request using the instance's current settings. No
            ' response data is cached between calls.
            Dim results() As Object = Me.Invoke("GetAvailableMenuItems_preflight_", New Object() {input})
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Begins the menu items exchange. Only the End method with this IAsyncResult gives access
        ''' to the returned elements.
        ''' </summary>
        Public Function BeginGetAvailableMenuItems_preflight_(ByVal input() As System.Xml.XmlElement, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAvailableMenuItems_preflight_", New Object() {input}, callback, asyncState)
        End Function
        
        Public Function EndGetAvailableMenuItems_preflight_(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlElement()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The returned array comes straight from deserialization. The caller owns it and can
            ' modify it without affecting later calls.
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Uses the same binding pattern. The operation is distinguished only by its action URI and
        ''' the method name passed to Invoke.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetXMLCommunicationSettings_preflight_", RequestNamespace:="http://schemas.microsoft.com/Message", ResponseNamespace:="http://schemas.microsoft.com/Message", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function GetXMLCommunicationSettings_preflight_(<System.Xml.Serialization.XmlAnyElementAttribute()> ByVal input() As System.Xml.XmlElement) As <System.Xml.Serialization.XmlAnyElementAttribute()> System.Xml.XmlElement()
            ' Any number of XmlElement objects in input are written in array order, so element
            ' order in the request body follows array order.
            Dim results() As Object = Me.Invoke("GetXMLCommunicationSettings_preflight_", New Object() {input})
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' If the callback throws, the exception occurs on the thread running the callback, not in
        ''' the code that called this method.
        ''' </summary>
        Public Function BeginGetXMLCommunicationSettings_preflight_(ByVal input() As System.Xml.XmlElement, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetXMLCommunicationSettings_preflight_", New Object() {input}, callback, asyncState)
        End Function
        
        Public Function EndGetXMLCommunicationSettings_preflight_(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlElement()
            ' Completes the communication settings call and returns the raw results array for the
            ' cast below.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' The request body is literal XML, so element names and namespaces inside input must match
        ''' the service's own schema for document classifications.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetDocumentClassifications_preflight_", RequestNamespace:="http://schemas.microsoft.com/Message", ResponseNamespace:="http://schemas.microsoft.com/Message", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function GetDocumentClassifications_preflight_(<System.Xml.Serialization.XmlAnyElementAttribute()> ByVal input() As System.Xml.XmlElement) As <System.Xml.Serialization.XmlAnyElementAttribute()> System.Xml.XmlElement()
            ' Synchronous call. Failures appear as exceptions from this line, and no partial
            ' result is returned.
            Dim results() As Object = Me.Invoke("GetDocumentClassifications_preflight_", New Object() {input})
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' The operation name here must stay in step with the synchronous method's name. A mismatch
        ''' causes BeginInvoke to fail because it cannot find the metadata.
        ''' </summary>
        Public Function BeginGetDocumentClassifications_preflight_(ByVal input() As System.Xml.XmlElement, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetDocumentClassifications_preflight_", New Object() {input}, callback, asyncState)
        End Function
        
        Public Function EndGetDocumentClassifications_preflight_(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlElement()
            ' When the Begin call has not finished, this waits for it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' The SOAPAction identifies the company branches operation to the service. The body format
        ''' is the same bare literal form as the other operations.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetCompanyBranches_preflight_", RequestNamespace:="http://schemas.microsoft.com/Message", ResponseNamespace:="http://schemas.microsoft.com/Message", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function GetCompanyBranches_preflight_(<System.Xml.Serialization.XmlAnyElementAttribute()> ByVal input() As System.Xml.XmlElement) As <System.Xml.Serialization.XmlAnyElementAttribute()> System.Xml.XmlElement()
            ' The result is whatever elements the service sends for the given input. No filtering
            ' or validation happens on the client side.
            Dim results() As Object = Me.Invoke("GetCompanyBranches_preflight_", New Object() {input})
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Starts the branch lookup without blocking.
        ''' </summary>
        Public Function BeginGetCompanyBranches_preflight_(ByVal input() As System.Xml.XmlElement, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetCompanyBranches_preflight_", New Object() {input}, callback, asyncState)
        End Function
        
        Public Function EndGetCompanyBranches_preflight_(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlElement()
            ' Returns the one-slot results array for the finished branch lookup.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Even a simple Ping operation uses the same raw XML element interface, so the caller must
        ''' build its request elements explicitly.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/Ping_preflight_", RequestNamespace:="http://schemas.microsoft.com/Message", ResponseNamespace:="http://schemas.microsoft.com/Message", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function Ping_preflight_(<System.Xml.Serialization.XmlAnyElementAttribute()> ByVal input() As System.Xml.XmlElement) As <System.Xml.Serialization.XmlAnyElementAttribute()> System.Xml.XmlElement()
            ' A successful return shows that an HTTP request reached the endpoint and a SOAP reply
            ' was parsed. An unreachable endpoint throws WebException instead.
            Dim results() As Object = Me.Invoke("Ping_preflight_", New Object() {input})
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Useful for checking the endpoint without blocking, with the outcome read through
        ''' EndPing_preflight_.
        ''' </summary>
        Public Function BeginPing_preflight_(ByVal input() As System.Xml.XmlElement, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Ping_preflight_", New Object() {input}, callback, asyncState)
        End Function
        
        Public Function EndPing_preflight_(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlElement()
            ' A failed ping surfaces here as the exception captured during the asynchronous
            ' exchange.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Bound to the GetVersion_preflight_ action with the same literal, bare, namespace
        ''' settings.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetVersion_preflight_", RequestNamespace:="http://schemas.microsoft.com/Message", ResponseNamespace:="http://schemas.microsoft.com/Message", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function GetVersion_preflight_(<System.Xml.Serialization.XmlAnyElementAttribute()> ByVal input() As System.Xml.XmlElement) As <System.Xml.Serialization.XmlAnyElementAttribute()> System.Xml.XmlElement()
            ' Any version information comes back inside the XML elements and must be read from
            ' them by the caller.
            Dim results() As Object = Me.Invoke("GetVersion_preflight_", New Object() {input})
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Begins the version query.
        ''' </summary>
        Public Function BeginGetVersion_preflight_(ByVal input() As System.Xml.XmlElement, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetVersion_preflight_", New Object() {input}, callback, asyncState)
        End Function
        
        Public Function EndGetVersion_preflight_(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlElement()
            ' Collects the version query results once the exchange has completed.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Uses the same element-array interface for the XML data operation. Request and response
        ''' shapes are defined by the service, not by this proxy.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetXMLData_preflight_", RequestNamespace:="http://schemas.microsoft.com/Message", ResponseNamespace:="http://schemas.microsoft.com/Message", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function GetXMLData_preflight_(<System.Xml.Serialization.XmlAnyElementAttribute()> ByVal input() As System.Xml.XmlElement) As <System.Xml.Serialization.XmlAnyElementAttribute()> System.Xml.XmlElement()
            ' Large replies are fully deserialized into XmlElement objects before this returns, so
            ' memory use grows with the response size.
            Dim results() As Object = Me.Invoke("GetXMLData_preflight_", New Object() {input})
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Starts the XML data request. The callback is invoked once, when the exchange ends,
        ''' whether it succeeded or failed.
        ''' </summary>
        Public Function BeginGetXMLData_preflight_(ByVal input() As System.Xml.XmlElement, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetXMLData_preflight_", New Object() {input}, callback, asyncState)
        End Function
        
        Public Function EndGetXMLData_preflight_(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlElement()
            ' Any deserialization error on a malformed reply surfaces here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Ties the method to the GetOberonWeb_preflight_ action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetOberonWeb_preflight_", RequestNamespace:="http://schemas.microsoft.com/Message", ResponseNamespace:="http://schemas.microsoft.com/Message", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function GetOberonWeb_preflight_(<System.Xml.Serialization.XmlAnyElementAttribute()> ByVal input() As System.Xml.XmlElement) As <System.Xml.Serialization.XmlAnyElementAttribute()> System.Xml.XmlElement()
            ' Blocking call. The inherited Timeout bounds how long the caller waits for this
            ' operation.
            Dim results() As Object = Me.Invoke("GetOberonWeb_preflight_", New Object() {input})
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Starts the request. The returned IAsyncResult must reach EndGetOberonWeb_preflight_ for
        ''' the reply to be read.
        ''' </summary>
        Public Function BeginGetOberonWeb_preflight_(ByVal input() As System.Xml.XmlElement, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetOberonWeb_preflight_", New Object() {input}, callback, asyncState)
        End Function
        
        Public Function EndGetOberonWeb_preflight_(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlElement()
            ' Waits for and retrieves the results of the started call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' The template file operation uses the same element interface, so any file content
        ''' returned arrives as XML inside the response elements.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetOberonWebTemplateFile_preflight_", RequestNamespace:="http://schemas.microsoft.com/Message", ResponseNamespace:="http://schemas.microsoft.com/Message", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function GetOberonWebTemplateFile_preflight_(<System.Xml.Serialization.XmlAnyElementAttribute()> ByVal input() As System.Xml.XmlElement) As <System.Xml.Serialization.XmlAnyElementAttribute()> System.Xml.XmlElement()
            ' One element array goes out and one comes back. There is no streaming, so the full
            ' reply is parsed in one step.
            Dim results() As Object = Me.Invoke("GetOberonWebTemplateFile_preflight_", New Object() {input})
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Begins the template file request without blocking the caller.
        ''' </summary>
        Public Function BeginGetOberonWebTemplateFile_preflight_(ByVal input() As System.Xml.XmlElement, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetOberonWebTemplateFile_preflight_", New Object() {input}, callback, asyncState)
        End Function
        
        Public Function EndGetOberonWebTemplateFile_preflight_(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlElement()
            ' Completes the template file call and retrieves its results array.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Despite the operation name, this method only exchanges XML with the service. It shows
        ''' nothing on the client.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/LoginShowDialog_preflight_", RequestNamespace:="http://schemas.microsoft.com/Message", ResponseNamespace:="http://schemas.microsoft.com/Message", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function LoginShowDialog_preflight_(<System.Xml.Serialization.XmlAnyElementAttribute()> ByVal input() As System.Xml.XmlElement) As <System.Xml.Serialization.XmlAnyElementAttribute()> System.Xml.XmlElement()
            ' Sends the caller's elements under the LoginShowDialog_preflight_ action and blocks
            ' until the reply arrives.
            Dim results() As Object = Me.Invoke("LoginShowDialog_preflight_", New Object() {input})
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Starts the LoginShowDialog_preflight_ exchange.
        ''' </summary>
        Public Function BeginLoginShowDialog_preflight_(ByVal input() As System.Xml.XmlElement, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("LoginShowDialog_preflight_", New Object() {input}, callback, asyncState)
        End Function
        
        Public Function EndLoginShowDialog_preflight_(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlElement()
            ' Retrieves the reply for the exchange started by BeginLoginShowDialog_preflight_.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Bound to the GetLoginSalt_preflight_ action. The method does no processing of its own on
        ''' the returned elements.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetLoginSalt_preflight_", RequestNamespace:="http://schemas.microsoft.com/Message", ResponseNamespace:="http://schemas.microsoft.com/Message", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function GetLoginSalt_preflight_(<System.Xml.Serialization.XmlAnyElementAttribute()> ByVal input() As System.Xml.XmlElement) As <System.Xml.Serialization.XmlAnyElementAttribute()> System.Xml.XmlElement()
            ' Returns whatever elements the service sends. Interpreting them is left to the
            ' caller.
            Dim results() As Object = Me.Invoke("GetLoginSalt_preflight_", New Object() {input})
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Starts the GetLoginSalt_preflight_ exchange without blocking.
        ''' </summary>
        Public Function BeginGetLoginSalt_preflight_(ByVal input() As System.Xml.XmlElement, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetLoginSalt_preflight_", New Object() {input}, callback, asyncState)
        End Function
        
        Public Function EndGetLoginSalt_preflight_(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlElement()
            ' Waits for the exchange started by BeginGetLoginSalt_preflight_ and returns its
            ' results.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Bound to the LoginUser_preflight_ action. The request body is whatever the caller places
        ''' in input, sent without any change by this proxy.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/LoginUser_preflight_", RequestNamespace:="http://schemas.microsoft.com/Message", ResponseNamespace:="http://schemas.microsoft.com/Message", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function LoginUser_preflight_(<System.Xml.Serialization.XmlAnyElementAttribute()> ByVal input() As System.Xml.XmlElement) As <System.Xml.Serialization.XmlAnyElementAttribute()> System.Xml.XmlElement()
            ' Credentials and other settings inherited from the protocol base apply to this HTTP
            ' request as they do to every other call on the instance.
            Dim results() As Object = Me.Invoke("LoginUser_preflight_", New Object() {input})
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Starts the LoginUser_preflight_ exchange. Its result and any error are available only
        ''' through EndLoginUser_preflight_.
        ''' </summary>
        Public Function BeginLoginUser_preflight_(ByVal input() As System.Xml.XmlElement, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("LoginUser_preflight_", New Object() {input}, callback, asyncState)
        End Function
        
        Public Function EndLoginUser_preflight_(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlElement()
            ' Blocks until the LoginUser_preflight_ exchange completes, then returns its one-slot
            ' results array.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Cast the same way as every other End method, so a missing response body yields
            ' Nothing rather than an empty array.
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
    End Class
    
End Namespace
