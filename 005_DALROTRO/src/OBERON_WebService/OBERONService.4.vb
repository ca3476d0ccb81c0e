' Client-side SOAP proxy methods that call remote operations over HTTP through the inherited
' SoapHttpClientProtocol, each offered three ways: a blocking call, a Begin call that starts the
' request and returns an IAsyncResult, and an End call that collects the reply. Only the blocking
' method carries the SOAP attribute. Invoke and BeginInvoke look that method up by the string name
' they are given, so all three members of a set depend on that one attribute and that one name.
' The first group (login, session check, logged-on users, privileges, logout) sends wrapped, typed
' parameters and gets typed result objects back. The remaining groups pass raw XmlElement arrays
' through untouched in bare style under another request namespace. All calls share the proxy
' instance's inherited connection settings, every End call must get the IAsyncResult from its own
' Begin call, and results arrive as an Object array narrowed with CType, which throws
' InvalidCastException on a mismatch.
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
        ''' The action string is sent as the SOAPAction header and is what the server dispatches on.
        ''' Wrapped style puts loginData inside a LoginUserEx element in the request namespace and
        ''' reads the reply from a LoginUserExResponse element. Renaming the method without changing
        ''' the Invoke and BeginInvoke strings breaks all three LoginUserEx members.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/LoginUserEx", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LoginUserEx(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal loginData As LoginDataParameters) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ResultValueOfstring
            ' Because of IsNullable, a Nothing loginData is still written as a nil element instead
            ' of being left out. Invoke blocks until the HTTP reply has been deserialized. A SOAP
            ' fault surfaces as a SoapException rather than as a result.
            Dim results() As Object = Me.Invoke("LoginUserEx", New Object() {loginData})
            ' Index 0 of the results array holds the return value. A nil result element in the
            ' reply deserializes to Nothing, so callers must test for Nothing before reading
            ' members of the result.
            Return CType(results(0),ResultValueOfstring)
        End Function
        
        ''' <summary>
        ''' Starts the same LoginUserEx request without waiting for it. The name passed to
        ''' BeginInvoke must match the synchronous method, because that method's attributes define
        ''' the message. The callback runs when the reply arrives, and asyncState is handed back
        ''' through the returned IAsyncResult.
        ''' </summary>
        Public Function BeginLoginUserEx(ByVal loginData As LoginDataParameters, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("LoginUserEx", New Object() {loginData}, callback, asyncState)
        End Function
        
        Public Function EndLoginUserEx(ByVal asyncResult As System.IAsyncResult) As ResultValueOfstring
            ' EndInvoke blocks if the call is still running and rethrows any fault or transport
            ' error raised during the request. Failures therefore show up here, not in
            ' BeginLoginUserEx.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ResultValueOfstring)
        End Function
        
        ''' <summary>
        ''' IsLogin is a Sub, so the reply's value comes back through two ByRef parameters instead
        ''' of a return value. XmlIgnore keeps IsLoginResultSpecified out of the outgoing message;
        ''' it only receives data.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/IsLogin", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub IsLogin(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal GUID As String, ByRef IsLoginResult As Boolean, <System.Xml.Serialization.XmlIgnoreAttribute()> ByRef IsLoginResultSpecified As Boolean)
            ' Only GUID is sent, because the ByRef arguments are not part of the request. A
            ' Nothing GUID goes out as a nil element.
            Dim results() As Object = Me.Invoke("IsLogin", New Object() {GUID})
            ' For a Sub, the results array holds the ByRef values in declaration order. Index 0 is
            ' the boolean from the reply, and index 1 says whether that element was present at
            ' all.
            IsLoginResult = CType(results(0),Boolean)
            ' When the reply omits the boolean, the pair comes back as (False, False). When the
            ' reply carries an explicit false, it comes back as (False, True). A False
            ' IsLoginResult is only meaningful when this flag is True.
            IsLoginResultSpecified = CType(results(1),Boolean)
        End Sub
        
        ''' <summary>
        ''' Has no ByRef parameters because the values only exist once the reply is in; EndIsLogin
        ''' delivers them.
        ''' </summary>
        Public Function BeginIsLogin(ByVal GUID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("IsLogin", New Object() {GUID}, callback, asyncState)
        End Function
        
        Public Sub EndIsLogin(ByVal asyncResult As System.IAsyncResult, ByRef IsLoginResult As Boolean, ByRef IsLoginResultSpecified As Boolean)
            ' Must be given the IAsyncResult returned by BeginIsLogin. EndInvoke returns whatever
            ' results belong to that handle, and the two casts below assume the IsLogin layout.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same two-slot layout as the blocking call: the value at index 0, the presence flag
            ' at index 1.
            IsLoginResult = CType(results(0),Boolean)
            IsLoginResultSpecified = CType(results(1),Boolean)
        End Sub
        
        ''' <summary>
        ''' Takes no arguments, so the wrapped request body is just an empty GetUsersLoggedOn
        ''' element with the request namespace.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetUsersLoggedOn", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUsersLoggedOn() As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ResultValueOfArrayOfLoggedUserInfoWzKyX03Q
            ' New Object(-1) {} has upper bound -1, which makes it a zero-length array, matching
            ' an operation with no parameters.
            Dim results() As Object = Me.Invoke("GetUsersLoggedOn", New Object(-1) {})
            ' If the reply's result element is nil, this returns Nothing rather than a result
            ' object holding an empty list.
            Return CType(results(0),ResultValueOfArrayOfLoggedUserInfoWzKyX03Q)
        End Function
        
        ''' <summary>
        ''' Also passes a zero-length parameter array; only the callback and asyncState differ from
        ''' call to call.
        ''' </summary>
        Public Function BeginGetUsersLoggedOn(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetUsersLoggedOn", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the same typed result as GetUsersLoggedOn once the asynchronous call completes.
        ''' Errors from the request are thrown here.
        ''' </summary>
        Public Function EndGetUsersLoggedOn(ByVal asyncResult As System.IAsyncResult) As ResultValueOfArrayOfLoggedUserInfoWzKyX03Q
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ResultValueOfArrayOfLoggedUserInfoWzKyX03Q)
        End Function
        
        ''' <summary>
        ''' Same empty-request shape as GetUsersLoggedOn, but with its own action and a different
        ''' result type. The two lists come from separate server operations.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetUsersLoggedOnWebService", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUsersLoggedOnWebService() As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ResultValueOfArrayOfLoggedWebServiceUserInfoWzKyX03Q
            ' Zero-length parameter array again. The CType below only narrows the Object at index
            ' 0 to the declared result type.
            Dim results() As Object = Me.Invoke("GetUsersLoggedOnWebService", New Object(-1) {})
            Return CType(results(0),ResultValueOfArrayOfLoggedWebServiceUserInfoWzKyX03Q)
        End Function
        
        Public Function BeginGetUsersLoggedOnWebService(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetUsersLoggedOnWebService", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetUsersLoggedOnWebService(ByVal asyncResult As System.IAsyncResult) As ResultValueOfArrayOfLoggedWebServiceUserInfoWzKyX03Q
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ResultValueOfArrayOfLoggedWebServiceUserInfoWzKyX03Q)
        End Function
        
        ''' <summary>
        ''' username is sent as the only child of the wrapper element. With IsNullable, a Nothing
        ''' username is still sent as nil, and the proxy applies no check of its own before sending.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetUserPrivileges", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUserPrivileges(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal username As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ResultValueOfPrivilegesInfoWzKyX03Q
            ' Invoke returns only after the whole response has been deserialized into the
            ' privileges result type.
            Dim results() As Object = Me.Invoke("GetUserPrivileges", New Object() {username})
            Return CType(results(0),ResultValueOfPrivilegesInfoWzKyX03Q)
        End Function
        
        ''' <summary>
        ''' The username reference is stored in the parameter array when BeginInvoke is called, so
        ''' reassigning the caller's variable afterwards does not change the request.
        ''' </summary>
        Public Function BeginGetUserPrivileges(ByVal username As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetUserPrivileges", New Object() {username}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Casts index 0 exactly as the blocking GetUserPrivileges does. A fault raised during the
        ''' asynchronous request is rethrown by EndInvoke before the cast.
        ''' </summary>
        Public Function EndGetUserPrivileges(ByVal asyncResult As System.IAsyncResult) As ResultValueOfPrivilegesInfoWzKyX03Q
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ResultValueOfPrivilegesInfoWzKyX03Q)
        End Function
        
        ''' <summary>
        ''' Sends the GUID string and returns the same result type as LoginUserEx, so one reply
        ''' handler can serve both operations.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/Logout", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Logout(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal GUID As String) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ResultValueOfstring
            ' A Nothing GUID is sent as nil rather than being rejected locally.
            Dim results() As Object = Me.Invoke("Logout", New Object() {GUID})
            Return CType(results(0),ResultValueOfstring)
        End Function
        
        ''' <summary>
        ''' Begin half of Logout; the result is collected with EndLogout using the returned
        ''' IAsyncResult.
        ''' </summary>
        Public Function BeginLogout(ByVal GUID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Logout", New Object() {GUID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Casts index 0 to the shared string-result type, the same as EndLoginUserEx.
        ''' </summary>
        Public Function EndLogout(ByVal asyncResult As System.IAsyncResult) As ResultValueOfstring
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),ResultValueOfstring)
        End Function
        
        ''' <summary>
        ''' From here on every operation uses Bare style with the Message namespace. No wrapper
        ''' element is added, so the caller must build the complete request element, with its name
        ''' and namespace, inside input. The action string must be kept exactly as written, trailing
        ''' underscore included, because the server dispatches on it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetAccounting_BankAccountsBalance_preflight_", RequestNamespace:="http://schemas.microsoft.com/Message", ResponseNamespace:="http://schemas.microsoft.com/Message", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function GetAccounting_BankAccountsBalance_preflight_(<System.Xml.Serialization.XmlAnyElementAttribute()> ByVal input() As System.Xml.XmlElement) As <System.Xml.Serialization.XmlAnyElementAttribute()> System.Xml.XmlElement()
            ' XmlAnyElement means no typed serialization happens. The elements in input are
            ' written into the SOAP body as they are, in array order.
            Dim results() As Object = Me.Invoke("GetAccounting_BankAccountsBalance_preflight_", New Object() {input})
            ' The reply body's elements come back unparsed as an XmlElement array. Reading fields
            ' out of them is left to the caller.
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' The asynchronous form takes the same raw element array, and the callback sees the reply
        ''' only after EndGetAccounting_BankAccountsBalance_preflight_ is called.
        ''' </summary>
        Public Function BeginGetAccounting_BankAccountsBalance_preflight_(ByVal input() As System.Xml.XmlElement, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAccounting_BankAccountsBalance_preflight_", New Object() {input}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Any fault from the raw request is rethrown here before the cast to XmlElement().
        ''' </summary>
        Public Function EndGetAccounting_BankAccountsBalance_preflight_(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlElement()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Bare, raw-XML operation like the bank-accounts one. Only the action string and the
        ''' method name differ, and both must stay identical to each other for Invoke to find this
        ''' attribute.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetAccounting_AccountCashRegistersBalance_preflight_", RequestNamespace:="http://schemas.microsoft.com/Message", ResponseNamespace:="http://schemas.microsoft.com/Message", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function GetAccounting_AccountCashRegistersBalance_preflight_(<System.Xml.Serialization.XmlAnyElementAttribute()> ByVal input() As System.Xml.XmlElement) As <System.Xml.Serialization.XmlAnyElementAttribute()> System.Xml.XmlElement()
            ' input is wrapped in a one-element Object array. The whole XmlElement array is a
            ' single parameter, not one parameter per element.
            Dim results() As Object = Me.Invoke("GetAccounting_AccountCashRegistersBalance_preflight_", New Object() {input})
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Uses the same name string as the blocking method so BeginInvoke reuses its attribute.
        ''' </summary>
        Public Function BeginGetAccounting_AccountCashRegistersBalance_preflight_(ByVal input() As System.Xml.XmlElement, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAccounting_AccountCashRegistersBalance_preflight_", New Object() {input}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the raw reply elements once the asynchronous request finishes.
        ''' </summary>
        Public Function EndGetAccounting_AccountCashRegistersBalance_preflight_(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlElement()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Raw-XML operation. The request element inside input has to be in the Message namespace,
        ''' since Bare style adds none.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetAccounting_InvoicesIssued_preflight_", RequestNamespace:="http://schemas.microsoft.com/Message", ResponseNamespace:="http://schemas.microsoft.com/Message", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function GetAccounting_InvoicesIssued_preflight_(<System.Xml.Serialization.XmlAnyElementAttribute()> ByVal input() As System.Xml.XmlElement) As <System.Xml.Serialization.XmlAnyElementAttribute()> System.Xml.XmlElement()
            ' Elements are sent in the order they appear in input.
            Dim results() As Object = Me.Invoke("GetAccounting_InvoicesIssued_preflight_", New Object() {input})
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        Public Function BeginGetAccounting_InvoicesIssued_preflight_(ByVal input() As System.Xml.XmlElement, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAccounting_InvoicesIssued_preflight_", New Object() {input}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' EndInvoke blocks until completion if called before the callback fires.
        ''' </summary>
        Public Function EndGetAccounting_InvoicesIssued_preflight_(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlElement()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Same bare pattern. A malformed request element is not caught here; the server's fault
        ''' surfaces as a SoapException from Invoke.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetAccounting_InvoicesReceived_preflight_", RequestNamespace:="http://schemas.microsoft.com/Message", ResponseNamespace:="http://schemas.microsoft.com/Message", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function GetAccounting_InvoicesReceived_preflight_(<System.Xml.Serialization.XmlAnyElementAttribute()> ByVal input() As System.Xml.XmlElement) As <System.Xml.Serialization.XmlAnyElementAttribute()> System.Xml.XmlElement()
            ' The reply elements are returned without any validation against a schema.
            Dim results() As Object = Me.Invoke("GetAccounting_InvoicesReceived_preflight_", New Object() {input})
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        Public Function BeginGetAccounting_InvoicesReceived_preflight_(ByVal input() As System.Xml.XmlElement, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAccounting_InvoicesReceived_preflight_", New Object() {input}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Casts index 0 to XmlElement(), the only slot in a bare raw-XML reply.
        ''' </summary>
        Public Function EndGetAccounting_InvoicesReceived_preflight_(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlElement()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Raw-XML operation for the attendance-terminal list. The SOAPAction header carries this
        ''' exact string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/AttendanceTerminal_TimeSheetType_List_preflight_", RequestNamespace:="http://schemas.microsoft.com/Message", ResponseNamespace:="http://schemas.microsoft.com/Message", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function AttendanceTerminal_TimeSheetType_List_preflight_(<System.Xml.Serialization.XmlAnyElementAttribute()> ByVal input() As System.Xml.XmlElement) As <System.Xml.Serialization.XmlAnyElementAttribute()> System.Xml.XmlElement()
            ' Single parameter slot holding the whole element array.
            Dim results() As Object = Me.Invoke("AttendanceTerminal_TimeSheetType_List_preflight_", New Object() {input})
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        Public Function BeginAttendanceTerminal_TimeSheetType_List_preflight_(ByVal input() As System.Xml.XmlElement, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("AttendanceTerminal_TimeSheetType_List_preflight_", New Object() {input}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must receive the handle from BeginAttendanceTerminal_TimeSheetType_List_preflight_,
        ''' because EndInvoke returns that handle's results.
        ''' </summary>
        Public Function EndAttendanceTerminal_TimeSheetType_List_preflight_(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlElement()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Another bare operation; its request and reply shapes are set by the XML the caller
        ''' supplies and the server returns.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetAttendance_TimeSheetTypes_preflight_", RequestNamespace:="http://schemas.microsoft.com/Message", ResponseNamespace:="http://schemas.microsoft.com/Message", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function GetAttendance_TimeSheetTypes_preflight_(<System.Xml.Serialization.XmlAnyElementAttribute()> ByVal input() As System.Xml.XmlElement) As <System.Xml.Serialization.XmlAnyElementAttribute()> System.Xml.XmlElement()
            ' Blocking call; the thread waits for the full HTTP round trip.
            Dim results() As Object = Me.Invoke("GetAttendance_TimeSheetTypes_preflight_", New Object() {input})
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        Public Function BeginGetAttendance_TimeSheetTypes_preflight_(ByVal input() As System.Xml.XmlElement, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAttendance_TimeSheetTypes_preflight_", New Object() {input}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the reply elements for the matching Begin call.
        ''' </summary>
        Public Function EndGetAttendance_TimeSheetTypes_preflight_(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlElement()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' A Set operation that still uses the same raw in-and-out shape: whatever the server sends
        ''' back is returned as elements, and nothing here interprets it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/SetAttendance_TimeSheets_preflight_", RequestNamespace:="http://schemas.microsoft.com/Message", ResponseNamespace:="http://schemas.microsoft.com/Message", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function SetAttendance_TimeSheets_preflight_(<System.Xml.Serialization.XmlAnyElementAttribute()> ByVal input() As System.Xml.XmlElement) As <System.Xml.Serialization.XmlAnyElementAttribute()> System.Xml.XmlElement()
            ' The data to store travels entirely inside the input elements.
            Dim results() As Object = Me.Invoke("SetAttendance_TimeSheets_preflight_", New Object() {input})
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        Public Function BeginSetAttendance_TimeSheets_preflight_(ByVal input() As System.Xml.XmlElement, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SetAttendance_TimeSheets_preflight_", New Object() {input}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Errors raised while the server processes the request come back as exceptions from
        ''' EndInvoke here.
        ''' </summary>
        Public Function EndSetAttendance_TimeSheets_preflight_(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlElement()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Bare raw-XML operation; the proxy does not inspect the elements in either direction.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetPayroll_Employee_preflight_", RequestNamespace:="http://schemas.microsoft.com/Message", ResponseNamespace:="http://schemas.microsoft.com/Message", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function GetPayroll_Employee_preflight_(<System.Xml.Serialization.XmlAnyElementAttribute()> ByVal input() As System.Xml.XmlElement) As <System.Xml.Serialization.XmlAnyElementAttribute()> System.Xml.XmlElement()
            ' Wraps input as the single parameter, as every raw operation in this class does.
            Dim results() As Object = Me.Invoke("GetPayroll_Employee_preflight_", New Object() {input})
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        Public Function BeginGetPayroll_Employee_preflight_(ByVal input() As System.Xml.XmlElement, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetPayroll_Employee_preflight_", New Object() {input}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Casts index 0 to the raw element array.
        ''' </summary>
        Public Function EndGetPayroll_Employee_preflight_(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlElement()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Set operation on stock cards with the same raw-element contract as the other bare
        ''' methods.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/SetStock_StockCard_preflight_", RequestNamespace:="http://schemas.microsoft.com/Message", ResponseNamespace:="http://schemas.microsoft.com/Message", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function SetStock_StockCard_preflight_(<System.Xml.Serialization.XmlAnyElementAttribute()> ByVal input() As System.Xml.XmlElement) As <System.Xml.Serialization.XmlAnyElementAttribute()> System.Xml.XmlElement()
            ' The request body is exactly the supplied elements, with no added wrapper.
            Dim results() As Object = Me.Invoke("SetStock_StockCard_preflight_", New Object() {input})
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        Public Function BeginSetStock_StockCard_preflight_(ByVal input() As System.Xml.XmlElement, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SetStock_StockCard_preflight_", New Object() {input}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the asynchronous call and returns the server's raw reply elements.
        ''' </summary>
        Public Function EndSetStock_StockCard_preflight_(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlElement()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Bare raw-XML operation. The name here, the Invoke strings and the Begin and End strings
        ''' must all match.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetStock_StockCards_preflight_", RequestNamespace:="http://schemas.microsoft.com/Message", ResponseNamespace:="http://schemas.microsoft.com/Message", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function GetStock_StockCards_preflight_(<System.Xml.Serialization.XmlAnyElementAttribute()> ByVal input() As System.Xml.XmlElement) As <System.Xml.Serialization.XmlAnyElementAttribute()> System.Xml.XmlElement()
            ' Blocking call; a fault in the reply throws instead of returning elements.
            Dim results() As Object = Me.Invoke("GetStock_StockCards_preflight_", New Object() {input})
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        Public Function BeginGetStock_StockCards_preflight_(ByVal input() As System.Xml.XmlElement, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetStock_StockCards_preflight_", New Object() {input}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Uses the IAsyncResult from the matching Begin call.
        ''' </summary>
        Public Function EndGetStock_StockCards_preflight_(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlElement()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Raw-XML operation; any content in the reply is carried inside the returned elements and
        ''' must be decoded by the caller.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetStock_StockCardFileRepository_preflight_", RequestNamespace:="http://schemas.microsoft.com/Message", ResponseNamespace:="http://schemas.microsoft.com/Message", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function GetStock_StockCardFileRepository_preflight_(<System.Xml.Serialization.XmlAnyElementAttribute()> ByVal input() As System.Xml.XmlElement) As <System.Xml.Serialization.XmlAnyElementAttribute()> System.Xml.XmlElement()
            ' Elements are forwarded unchanged into the SOAP body.
            Dim results() As Object = Me.Invoke("GetStock_StockCardFileRepository_preflight_", New Object() {input})
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        Public Function BeginGetStock_StockCardFileRepository_preflight_(ByVal input() As System.Xml.XmlElement, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetStock_StockCardFileRepository_preflight_", New Object() {input}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the raw reply once complete; rethrows request errors.
        ''' </summary>
        Public Function EndGetStock_StockCardFileRepository_preflight_(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlElement()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Same bare contract: the caller builds the request element and parses the reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetStock_StockCardCustomerPrices_preflight_", RequestNamespace:="http://schemas.microsoft.com/Message", ResponseNamespace:="http://schemas.microsoft.com/Message", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function GetStock_StockCardCustomerPrices_preflight_(<System.Xml.Serialization.XmlAnyElementAttribute()> ByVal input() As System.Xml.XmlElement) As <System.Xml.Serialization.XmlAnyElementAttribute()> System.Xml.XmlElement()
            ' Single-slot parameter array containing the element array.
            Dim results() As Object = Me.Invoke("GetStock_StockCardCustomerPrices_preflight_", New Object() {input})
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        Public Function BeginGetStock_StockCardCustomerPrices_preflight_(ByVal input() As System.Xml.XmlElement, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetStock_StockCardCustomerPrices_preflight_", New Object() {input}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Casts the only result slot to XmlElement().
        ''' </summary>
        Public Function EndGetStock_StockCardCustomerPrices_preflight_(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlElement()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Set operation using raw elements. Nothing in the proxy checks what the input contains
        ''' before it is sent.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/SetStock_StockCardsSelection_preflight_", RequestNamespace:="http://schemas.microsoft.com/Message", ResponseNamespace:="http://schemas.microsoft.com/Message", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function SetStock_StockCardsSelection_preflight_(<System.Xml.Serialization.XmlAnyElementAttribute()> ByVal input() As System.Xml.XmlElement) As <System.Xml.Serialization.XmlAnyElementAttribute()> System.Xml.XmlElement()
            ' The body is sent as supplied, in array order.
            Dim results() As Object = Me.Invoke("SetStock_StockCardsSelection_preflight_", New Object() {input})
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        Public Function BeginSetStock_StockCardsSelection_preflight_(ByVal input() As System.Xml.XmlElement, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SetStock_StockCardsSelection_preflight_", New Object() {input}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Delivers the server's raw reply for the matching Begin call.
        ''' </summary>
        Public Function EndSetStock_StockCardsSelection_preflight_(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlElement()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Last bare raw-XML operation. Its action string and method name follow the same pairing
        ''' rule as the others.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetStock_StockCardFind_preflight_", RequestNamespace:="http://schemas.microsoft.com/Message", ResponseNamespace:="http://schemas.microsoft.com/Message", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function GetStock_StockCardFind_preflight_(<System.Xml.Serialization.XmlAnyElementAttribute()> ByVal input() As System.Xml.XmlElement) As <System.Xml.Serialization.XmlAnyElementAttribute()> System.Xml.XmlElement()
            ' Blocks until the reply is deserialized into raw elements.
            Dim results() As Object = Me.Invoke("GetStock_StockCardFind_preflight_", New Object() {input})
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        Public Function BeginGetStock_StockCardFind_preflight_(ByVal input() As System.Xml.XmlElement, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetStock_StockCardFind_preflight_", New Object() {input}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the asynchronous call started by BeginGetStock_StockCardFind_preflight_ and
        ''' returns its raw reply elements.
        ''' </summary>
        Public Function EndGetStock_StockCardFind_preflight_(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlElement()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlElement())
        End Function
    End Class
End Namespace
