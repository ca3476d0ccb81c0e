' Exposes a remote SOAP service as typed Visual Basic calls by building on SoapHttpClientProtocol,
' which holds the endpoint, credentials, timeout and transport that every method here shares. Each
' remote operation appears as a trio: a blocking method carrying SoapDocumentMethodAttribute, a
' Begin method that starts the same call without waiting, and an End method that collects its
' outcome. All three pass an operation name and an Object array of arguments to the base class.
' The base class serializes them into a document/literal envelope, posts it, and deserializes the
' reply into an Object array whose first slot holds the return value. A Begin call is finished by
' the matching End call, using the IAsyncResult that Begin returned.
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
        ''' The action URI becomes the SOAPAction header. Wrapped style puts the parameters inside
        ''' one element named after the operation, in the request namespace. Literal use means the
        ''' XML follows the schema types directly, with no SOAP encoding. Invoke finds this
        ''' attribute by reflection on the method whose name it is given, so the attribute and the
        ''' string passed to Invoke must stay in step.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetBusinessPartners", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetBusinessPartners(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal filters As BookFilters) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ResultValueOfArrayOfBusinessPartnerWzKyX03Q
            ' With IsNullable set, a filters value of Nothing is still sent, as an element marked
            ' xsi:nil, rather than being dropped. The base class maps array slots to the declared
            ' parameters by position, so the array order must match the parameter list.
            Dim results() As Object = Me.Invoke("GetBusinessPartners", New Object() {filters})
            ' Slot 0 holds the deserialized return element. A nil reply becomes Nothing, so
            ' callers must check for it before reading the wrapper. A SOAP fault never reaches
            ' this line, because Invoke raises it as a SoapException first.
            Return CType(results(0),ResultValueOfArrayOfBusinessPartnerWzKyX03Q)
        End Function
        
        ''' <summary>
        ''' Starts the same GetBusinessPartners request without blocking the caller. The base class
        ''' looks up serialization details under the name GetBusinessPartners, so this method relies
        ''' on the attributed synchronous method above instead of carrying its own attribute. When
        ''' the reply arrives, callback runs with an IAsyncResult whose AsyncState is the asyncState
        ''' object passed here.
        ''' </summary>
        Public Function BeginGetBusinessPartners(ByVal filters As BookFilters, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetBusinessPartners", New Object() {filters}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Expects the IAsyncResult returned by BeginGetBusinessPartners. EndInvoke blocks until
        ''' the reply is in if it has not arrived yet. It also rethrows any fault or transport error
        ''' from the call, so exceptions surface here and not in Begin.
        ''' </summary>
        Public Function EndGetBusinessPartners(ByVal asyncResult As System.IAsyncResult) As ResultValueOfArrayOfBusinessPartnerWzKyX03Q
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ResultValueOfArrayOfBusinessPartnerWzKyX03Q)
        End Function
        
        ''' <summary>
        ''' XmlIgnore keeps idSpecified out of the message as an element of its own. The serializer
        ''' treats it as the presence flag for id, so id is written only when idSpecified is True.
        ''' For example, GetBusinessPartnerBranches(42, False) sends no id element at all, and the
        ''' service sees the value as absent.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetBusinessPartnerBranches", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetBusinessPartnerBranches(ByVal id As Long, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal idSpecified As Boolean) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ResultValueOfArrayOfBusinessPartnerBranchWzKyX03Q
            ' Both the value and its flag go into the argument array in declared order. The base
            ' class consumes idSpecified as the flag for id, not as a separate value.
            Dim results() As Object = Me.Invoke("GetBusinessPartnerBranches", New Object() {id, idSpecified})
            Return CType(results(0),ResultValueOfArrayOfBusinessPartnerBranchWzKyX03Q)
        End Function
        
        ''' <summary>
        ''' Takes the same id and idSpecified pair as the blocking call, so forgetting to pass True
        ''' for idSpecified silently leaves id out of the asynchronous request too.
        ''' </summary>
        Public Function BeginGetBusinessPartnerBranches(ByVal id As Long, ByVal idSpecified As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetBusinessPartnerBranches", New Object() {id, idSpecified}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The reply is typed as a result wrapper around an array of branches. A nil reply yields
        ''' Nothing rather than an empty wrapper.
        ''' </summary>
        Public Function EndGetBusinessPartnerBranches(ByVal asyncResult As System.IAsyncResult) As ResultValueOfArrayOfBusinessPartnerBranchWzKyX03Q
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ResultValueOfArrayOfBusinessPartnerBranchWzKyX03Q)
        End Function
        
        ''' <summary>
        ''' Nothing for ico is sent as an xsi:nil element. No check is made on ico here, so any
        ''' string is forwarded unchanged to the service.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetBusinessPartnerCreditLimit", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetBusinessPartnerCreditLimit(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal ico As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ResultValueOfBusinessPartnerCreditLimitWzKyX03Q
            Dim results() As Object = Me.Invoke("GetBusinessPartnerCreditLimit", New Object() {ico})
            Return CType(results(0),ResultValueOfBusinessPartnerCreditLimitWzKyX03Q)
        End Function
        
        ''' <summary>
        ''' Packs ico exactly as the blocking call does. The returned IAsyncResult is the only
        ''' handle for collecting this reply through EndGetBusinessPartnerCreditLimit.
        ''' </summary>
        Public Function BeginGetBusinessPartnerCreditLimit(ByVal ico As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetBusinessPartnerCreditLimit", New Object() {ico}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Like the blocking form, this returns Nothing when the service sends a nil result
        ''' element.
        ''' </summary>
        Public Function EndGetBusinessPartnerCreditLimit(ByVal asyncResult As System.IAsyncResult) As ResultValueOfBusinessPartnerCreditLimitWzKyX03Q
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ResultValueOfBusinessPartnerCreditLimitWzKyX03Q)
        End Function
        
        ''' <summary>
        ''' The argument is sent as a single nullable element. Its element name comes from the
        ''' parameter name WarrantyServiceInfoArg, so renaming that parameter changes the XML the
        ''' service receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetWarrantyService_Info", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetWarrantyService_Info(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal WarrantyServiceInfoArg As WarrantyService_InfoArg) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ResultValueOfWarrantyServiceWzKyX03Q
            ' The argument object is serialized in full when the request is built, so changes made
            ' to it after this call returns do not affect the request already sent.
            Dim results() As Object = Me.Invoke("GetWarrantyService_Info", New Object() {WarrantyServiceInfoArg})
            Return CType(results(0),ResultValueOfWarrantyServiceWzKyX03Q)
        End Function
        
        ''' <summary>
        ''' Carries the same single argument slot as the blocking call. Fields set on the argument
        ''' object before this call are the ones serialized.
        ''' </summary>
        Public Function BeginGetWarrantyService_Info(ByVal WarrantyServiceInfoArg As WarrantyService_InfoArg, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetWarrantyService_Info", New Object() {WarrantyServiceInfoArg}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Gives the warranty result wrapper, or Nothing on a nil reply. Faults raised during the
        ''' call are rethrown here.
        ''' </summary>
        Public Function EndGetWarrantyService_Info(ByVal asyncResult As System.IAsyncResult) As ResultValueOfWarrantyServiceWzKyX03Q
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ResultValueOfWarrantyServiceWzKyX03Q)
        End Function
        
        ''' <summary>
        ''' This operation takes no arguments, so the request wrapper element is empty apart from
        ''' its namespace.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetCountryList", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCountryList() As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ResultValueOfArrayOfCountryWzKyX03Q
            ' New Object(-1) {} is a zero-length array, because an upper bound of -1 means no
            ' slots. Invoke still needs an array instance with one slot per declared parameter,
            ' and this method declares none.
            Dim results() As Object = Me.Invoke("GetCountryList", New Object(-1) {})
            Return CType(results(0),ResultValueOfArrayOfCountryWzKyX03Q)
        End Function
        
        ''' <summary>
        ''' Uses the same empty argument array as the blocking call. Only callback and asyncState
        ''' differ between calls.
        ''' </summary>
        Public Function BeginGetCountryList(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetCountryList", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Yields the country list wrapper. Any exception from the call is rethrown at this point.
        ''' </summary>
        Public Function EndGetCountryList(ByVal asyncResult As System.IAsyncResult) As ResultValueOfArrayOfCountryWzKyX03Q
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ResultValueOfArrayOfCountryWzKyX03Q)
        End Function
        
        ''' <summary>
        ''' XmlArray with IsNullable lets a Nothing deviceTypes array go out as a nil wrapper
        ''' element. XmlArrayItem places each item in the data-contract namespace and forbids nil
        ''' items. An empty array is written as an empty wrapper element, which differs on the wire
        ''' from Nothing.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetDevices", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDevices(<System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true), System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON", IsNullable:=false)> ByVal deviceTypes() As enm_DeviceTypes) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ResultValueOfArrayOfDeviceWzKyX03Q
            ' The whole enum array travels as one argument slot. Each enm_DeviceTypes value is
            ' written as its XML enumeration name, not its numeric value.
            Dim results() As Object = Me.Invoke("GetDevices", New Object() {deviceTypes})
            Return CType(results(0),ResultValueOfArrayOfDeviceWzKyX03Q)
        End Function
        
        ''' <summary>
        ''' Sends the enum array the same way as the blocking call, in one slot.
        ''' </summary>
        Public Function BeginGetDevices(ByVal deviceTypes() As enm_DeviceTypes, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetDevices", New Object() {deviceTypes}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Gives the device list wrapper, or Nothing for a nil reply.
        ''' </summary>
        Public Function EndGetDevices(ByVal asyncResult As System.IAsyncResult) As ResultValueOfArrayOfDeviceWzKyX03Q
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ResultValueOfArrayOfDeviceWzKyX03Q)
        End Function
        
        ''' <summary>
        ''' book follows the same flag rule as id: with bookSpecified False, the enum is omitted
        ''' whatever its value. StockOrStockGroupName is an independent nullable string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetFilterSettings", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFilterSettings(ByVal book As enm_BookTypes, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal bookSpecified As Boolean, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal StockOrStockGroupName As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ResultValueOfBookFilterSettingsWzKyX03Q
            ' Keeps the order book, bookSpecified, StockOrStockGroupName. The base class reads the
            ' flag from the second slot.
            Dim results() As Object = Me.Invoke("GetFilterSettings", New Object() {book, bookSpecified, StockOrStockGroupName})
            Return CType(results(0),ResultValueOfBookFilterSettingsWzKyX03Q)
        End Function
        
        ''' <summary>
        ''' Takes the same presence flag as the blocking call. Passing False sends the request with
        ''' no book element.
        ''' </summary>
        Public Function BeginGetFilterSettings(ByVal book As enm_BookTypes, ByVal bookSpecified As Boolean, ByVal StockOrStockGroupName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetFilterSettings", New Object() {book, bookSpecified, StockOrStockGroupName}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Gives the filter settings wrapper, or Nothing for a nil reply.
        ''' </summary>
        Public Function EndGetFilterSettings(ByVal asyncResult As System.IAsyncResult) As ResultValueOfBookFilterSettingsWzKyX03Q
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ResultValueOfBookFilterSettingsWzKyX03Q)
        End Function
        
        ''' <summary>
        ''' Sends an empty wrapper, like GetCountryList. The reply type is specific to company info,
        ''' so callers need no further conversion.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetCompanyInfo", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCompanyInfo() As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ResultValueOfCompanyInfoWzKyX03Q
            ' A zero-length array matches the empty parameter list of this method.
            Dim results() As Object = Me.Invoke("GetCompanyInfo", New Object(-1) {})
            Return CType(results(0),ResultValueOfCompanyInfoWzKyX03Q)
        End Function
        
        Public Function BeginGetCompanyInfo(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetCompanyInfo", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Exceptions from the company info call surface here, not in BeginGetCompanyInfo.
        ''' </summary>
        Public Function EndGetCompanyInfo(ByVal asyncResult As System.IAsyncResult) As ResultValueOfCompanyInfoWzKyX03Q
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ResultValueOfCompanyInfoWzKyX03Q)
        End Function
        
        ''' <summary>
        ''' Another argument-free operation. Only the operation name and the reply type separate it
        ''' from GetCompanyInfo, so the names in the attribute and in Invoke must both be right.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetCompanySettings", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCompanySettings() As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ResultValueOfCompanySettingsWzKyX03Q
            Dim results() As Object = Me.Invoke("GetCompanySettings", New Object(-1) {})
            Return CType(results(0),ResultValueOfCompanySettingsWzKyX03Q)
        End Function
        
        Public Function BeginGetCompanySettings(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetCompanySettings", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns Nothing when the service answers with a nil settings element.
        ''' </summary>
        Public Function EndGetCompanySettings(ByVal asyncResult As System.IAsyncResult) As ResultValueOfCompanySettingsWzKyX03Q
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ResultValueOfCompanySettingsWzKyX03Q)
        End Function
        
        ''' <summary>
        ''' The reply wraps an array of menu items. No user or context argument is sent, so any
        ''' selection the service makes depends only on the connection state held by the base class.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetAvailableMenuItems", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAvailableMenuItems() As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ResultValueOfArrayOfMenuItemWzKyX03Q
            Dim results() As Object = Me.Invoke("GetAvailableMenuItems", New Object(-1) {})
            Return CType(results(0),ResultValueOfArrayOfMenuItemWzKyX03Q)
        End Function
        
        Public Function BeginGetAvailableMenuItems(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAvailableMenuItems", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Gives the menu item wrapper. Any fault from the call is rethrown here.
        ''' </summary>
        Public Function EndGetAvailableMenuItems(ByVal asyncResult As System.IAsyncResult) As ResultValueOfArrayOfMenuItemWzKyX03Q
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ResultValueOfArrayOfMenuItemWzKyX03Q)
        End Function
        
        ''' <summary>
        ''' Takes no arguments and returns a wrapper around an array of settings entries.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetXMLCommunicationSettings", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetXMLCommunicationSettings() As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ResultValueOfArrayOfXMLCommunicationSettingsWzKyX03Q
            Dim results() As Object = Me.Invoke("GetXMLCommunicationSettings", New Object(-1) {})
            Return CType(results(0),ResultValueOfArrayOfXMLCommunicationSettingsWzKyX03Q)
        End Function
        
        Public Function BeginGetXMLCommunicationSettings(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetXMLCommunicationSettings", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns Nothing for a nil reply, as the blocking form does.
        ''' </summary>
        Public Function EndGetXMLCommunicationSettings(ByVal asyncResult As System.IAsyncResult) As ResultValueOfArrayOfXMLCommunicationSettingsWzKyX03Q
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ResultValueOfArrayOfXMLCommunicationSettingsWzKyX03Q)
        End Function
        
        ''' <summary>
        ''' Year and YearSpecified follow the presence-flag rule. A call with YearSpecified False
        ''' sends no Year element, whatever number Year holds.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetDocumentClassifications", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDocumentClassifications(ByVal Year As Integer, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal YearSpecified As Boolean) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ResultValueOfArrayOfDocumentClassificationWzKyX03Q
            ' The Integer and its flag are boxed into the argument array in declared order.
            Dim results() As Object = Me.Invoke("GetDocumentClassifications", New Object() {Year, YearSpecified})
            Return CType(results(0),ResultValueOfArrayOfDocumentClassificationWzKyX03Q)
        End Function
        
        ''' <summary>
        ''' Carries the same flag as the blocking call, so the Year element is present only when
        ''' YearSpecified is True.
        ''' </summary>
        Public Function BeginGetDocumentClassifications(ByVal Year As Integer, ByVal YearSpecified As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetDocumentClassifications", New Object() {Year, YearSpecified}, callback, asyncState)
        End Function
        
        Public Function EndGetDocumentClassifications(ByVal asyncResult As System.IAsyncResult) As ResultValueOfArrayOfDocumentClassificationWzKyX03Q
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ResultValueOfArrayOfDocumentClassificationWzKyX03Q)
        End Function
        
        ''' <summary>
        ''' Takes no arguments. The reply wraps an array of company branches, which is separate from
        ''' the business partner branches returned by GetBusinessPartnerBranches.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetCompanyBranches", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCompanyBranches() As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ResultValueOfArrayOfCompanyBranchWzKyX03Q
            Dim results() As Object = Me.Invoke("GetCompanyBranches", New Object(-1) {})
            Return CType(results(0),ResultValueOfArrayOfCompanyBranchWzKyX03Q)
        End Function
        
        Public Function BeginGetCompanyBranches(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetCompanyBranches", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Any fault from the call is rethrown here. A nil reply gives Nothing.
        ''' </summary>
        Public Function EndGetCompanyBranches(ByVal asyncResult As System.IAsyncResult) As ResultValueOfArrayOfCompanyBranchWzKyX03Q
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ResultValueOfArrayOfCompanyBranchWzKyX03Q)
        End Function
        
        ''' <summary>
        ''' The return element is base64Binary. The service's bytes arrive as base64 text, and the
        ''' serializer decodes them back into a Byte array.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/Ping", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Ping() As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            Dim results() As Object = Me.Invoke("Ping", New Object(-1) {})
            ' results(0) is already a Byte array. CType only changes its static type.
            Return CType(results(0),Byte())
        End Function
        
        Public Function BeginPing(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Ping", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Several operations here return Byte(). This cast alone therefore cannot tell whether
        ''' asyncResult came from BeginPing or from another Byte-returning Begin method, so each
        ''' Begin must stay paired with its own End.
        ''' </summary>
        Public Function EndPing(ByVal asyncResult As System.IAsyncResult) As Byte()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Byte())
        End Function
        
        ''' <summary>
        ''' Unlike most operations here, the reply is a VersionInfo object directly, not a result
        ''' wrapper. A nil element gives Nothing.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetVersion", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetVersion() As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> VersionInfo
            Dim results() As Object = Me.Invoke("GetVersion", New Object(-1) {})
            Return CType(results(0),VersionInfo)
        End Function
        
        Public Function BeginGetVersion(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetVersion", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Gives VersionInfo, or Nothing for a nil reply. Exceptions from the call surface here.
        ''' </summary>
        Public Function EndGetVersion(ByVal asyncResult As System.IAsyncResult) As VersionInfo
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),VersionInfo)
        End Function
        
        ''' <summary>
        ''' All three arguments are nullable strings, sent as nil when Nothing. The reply is a plain
        ''' string, not a parsed document, so any XML in it must be parsed by the caller.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetXMLData", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetXMLData(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal command As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal arg As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal userData As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> String
            Dim results() As Object = Me.Invoke("GetXMLData", New Object() {command, arg, userData})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetXMLData(ByVal command As String, ByVal arg As String, ByVal userData As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetXMLData", New Object() {command, arg, userData}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the reply text unchanged, or Nothing for a nil element.
        ''' </summary>
        Public Function EndGetXMLData(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sends four nullable strings in this order. guid and language are passed as plain strings
        ''' with no format check here. The reply is base64-decoded bytes.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetOberonWeb", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetOberonWeb(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal command As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal arg As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal guid As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal language As String) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            Dim results() As Object = Me.Invoke("GetOberonWeb", New Object() {command, arg, guid, language})
            Return CType(results(0),Byte())
        End Function
        
        Public Function BeginGetOberonWeb(ByVal command As String, ByVal arg As String, ByVal guid As String, ByVal language As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetOberonWeb", New Object() {command, arg, guid, language}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Several operations return Byte(), so this cast does not confirm that asyncResult came
        ''' from BeginGetOberonWeb.
        ''' </summary>
        Public Function EndGetOberonWeb(ByVal asyncResult As System.IAsyncResult) As Byte()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Byte())
        End Function
        
        ''' <summary>
        ''' directory and fileName are forwarded exactly as given. No path joining or validation
        ''' happens on the client side.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetOberonWebResourceFile", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetOberonWebResourceFile(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal directory As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal fileName As String) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            Dim results() As Object = Me.Invoke("GetOberonWebResourceFile", New Object() {directory, fileName})
            Return CType(results(0),Byte())
        End Function
        
        Public Function BeginGetOberonWebResourceFile(ByVal directory As String, ByVal fileName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetOberonWebResourceFile", New Object() {directory, fileName}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the decoded file bytes. This shares the Byte() pairing caveat with the other
        ''' byte-returning End methods.
        ''' </summary>
        Public Function EndGetOberonWebResourceFile(ByVal asyncResult As System.IAsyncResult) As Byte()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Byte())
        End Function
        
        ''' <summary>
        ''' templateName is sent unchanged as a nullable string. The template content comes back as
        ''' decoded bytes.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetOberonWebTemplateFile", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetOberonWebTemplateFile(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal templateName As String) As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            Dim results() As Object = Me.Invoke("GetOberonWebTemplateFile", New Object() {templateName})
            Return CType(results(0),Byte())
        End Function
        
        Public Function BeginGetOberonWebTemplateFile(ByVal templateName As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetOberonWebTemplateFile", New Object() {templateName}, callback, asyncState)
        End Function
        
        Public Function EndGetOberonWebTemplateFile(ByVal asyncResult As System.IAsyncResult) As Byte()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Byte())
        End Function
        
        ''' <summary>
        ''' Takes no arguments and returns the service's bytes decoded from base64.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/LoginShowDialog", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LoginShowDialog() As <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> Byte()
            Dim results() As Object = Me.Invoke("LoginShowDialog", New Object(-1) {})
            Return CType(results(0),Byte())
        End Function
        
        Public Function BeginLoginShowDialog(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("LoginShowDialog", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndLoginShowDialog(ByVal asyncResult As System.IAsyncResult) As Byte()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Byte())
        End Function
        
        ''' <summary>
        ''' username goes out as a nullable string. The reply is a string result wrapper, or Nothing
        ''' for a nil element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetLoginSalt", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetLoginSalt(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal username As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ResultValueOfstring
            Dim results() As Object = Me.Invoke("GetLoginSalt", New Object() {username})
            Return CType(results(0),ResultValueOfstring)
        End Function
        
        Public Function BeginGetLoginSalt(ByVal username As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetLoginSalt", New Object() {username}, callback, asyncState)
        End Function
        
        Public Function EndGetLoginSalt(ByVal asyncResult As System.IAsyncResult) As ResultValueOfstring
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ResultValueOfstring)
        End Function
        
        ''' <summary>
        ''' password is placed in the request exactly as passed. This method does no hashing or
        ''' encoding, so any transformation must be done by the caller.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/LoginUser", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LoginUser(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal username As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal password As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ResultValueOfstring
            ' The positional order username, then password, must match the declared parameters, or
            ' the two values would be sent under each other's element names.
            Dim results() As Object = Me.Invoke("LoginUser", New Object() {username, password})
            Return CType(results(0),ResultValueOfstring)
        End Function
        
        ''' <summary>
        ''' Takes the same two strings as the blocking call, in the same order.
        ''' </summary>
        Public Function BeginLoginUser(ByVal username As String, ByVal password As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("LoginUser", New Object() {username, password}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Gives the string result wrapper. Any fault from the login call is rethrown here.
        ''' </summary>
        Public Function EndLoginUser(ByVal asyncResult As System.IAsyncResult) As ResultValueOfstring
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ResultValueOfstring)
        End Function
        
    End Class
    
End Namespace
