' Provides a SOAP client for a remote service, together with the XML-serializable data classes
' exchanged with it. OBERONService inherits SoapHttpClientProtocol, so each operation is exposed
' three ways: a blocking method that goes through Invoke, and a Begin/End pair that goes through
' BeginInvoke and EndInvoke, where the End method takes the IAsyncResult returned by its Begin
' method. The six operations shown send and receive arrays of raw XmlElement, so their payloads
' pass through without being mapped to typed classes. The remaining classes are property bags read
' and written by XmlSerializer. Their value-type members carry companion Specified flags that
' decide whether an element appears in the XML at all, and their nullable string and array members
' write Nothing as an explicit nil element.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace OBERON_WebService
    
    Partial Public Class OBERONService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' The SOAP action string identifies this operation to the server, and the request and
        ''' response namespaces qualify the body. Literal use with Bare parameter style writes the
        ''' XmlElement array directly as the body content, with no wrapper element named after the
        ''' method. Changing any of these values changes what the server receives for this call.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/LoginUserEx_preflight_", RequestNamespace:="http://schemas.microsoft.com/Message", ResponseNamespace:="http://schemas.microsoft.com/Message", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function LoginUserEx_preflight_(<System.Xml.Serialization.XmlAnyElementAttribute()> ByVal input() As System.Xml.XmlElement) As <System.Xml.Serialization.XmlAnyElementAttribute()> System.Xml.XmlElement()
            ' Invoke serializes the single argument from the Object array, sends the request and
            ' blocks until the response is parsed. A SOAP fault returned by the server surfaces
            ' here as an exception, not as a return value. The name string must match this
            ' method's name, because the protocol finds the attribute metadata above by that name.
            Dim results() As Object = Me.Invoke("LoginUserEx_preflight_", New Object() {input})
            ' The response body comes back as item 0 of the results array. CType raises
            ' InvalidCastException if that item holds another type, and returns Nothing if the
            ' item is Nothing.
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking. If a callback is given, it runs when the call
        ''' completes, and asyncState is handed back through the returned IAsyncResult. The name
        ''' passed to BeginInvoke ties this call to the attribute on LoginUserEx_preflight_, so the
        ''' wire format matches the blocking call.
        ''' </summary>
        Public Function BeginLoginUserEx_preflight_(ByVal input() As System.Xml.XmlElement, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("LoginUserEx_preflight_", New Object() {input}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Expects the IAsyncResult from BeginLoginUserEx_preflight_. EndInvoke waits if the call
        ''' has not finished, and rethrows any failure that occurred during it, including a SOAP
        ''' fault.
        ''' </summary>
        Public Function EndLoginUserEx_preflight_(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlElement()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The result is unpacked exactly as in the blocking method, so both paths return the
            ' same shape for the same response.
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Same contract as the login operation (literal, bare, any-element body in and out),
        ''' differing only in the SOAP action and the method name used for lookup.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/IsLogin_preflight_", RequestNamespace:="http://schemas.microsoft.com/Message", ResponseNamespace:="http://schemas.microsoft.com/Message", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function IsLogin_preflight_(<System.Xml.Serialization.XmlAnyElementAttribute()> ByVal input() As System.Xml.XmlElement) As <System.Xml.Serialization.XmlAnyElementAttribute()> System.Xml.XmlElement()
            ' The argument array has one item because the method declares one parameter. Its count
            ' and order must match the declared parameters for serialization to succeed.
            Dim results() As Object = Me.Invoke("IsLogin_preflight_", New Object() {input})
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Asynchronous counterpart of IsLogin_preflight_. The callback may run on a different
        ''' thread from the caller, so any state it touches must tolerate that.
        ''' </summary>
        Public Function BeginIsLogin_preflight_(ByVal input() As System.Xml.XmlElement, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("IsLogin_preflight_", New Object() {input}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Pairs with BeginIsLogin_preflight_. Pass it the IAsyncResult that call returned, so that
        ''' the response unpacked here belongs to this operation.
        ''' </summary>
        Public Function EndIsLogin_preflight_(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlElement()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' The XmlAnyElement attribute on the return value gathers the response body elements into
        ''' the returned array as XmlElement nodes, without matching them to any typed class.
        ''' Callers must read the XML themselves.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetUsersLoggedOn_preflight_", RequestNamespace:="http://schemas.microsoft.com/Message", ResponseNamespace:="http://schemas.microsoft.com/Message", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function GetUsersLoggedOn_preflight_(<System.Xml.Serialization.XmlAnyElementAttribute()> ByVal input() As System.Xml.XmlElement) As <System.Xml.Serialization.XmlAnyElementAttribute()> System.Xml.XmlElement()
            ' Only the operation name differs from the other blocking methods. A typo here would
            ' not be caught at compile time and would fail only when the call is made.
            Dim results() As Object = Me.Invoke("GetUsersLoggedOn_preflight_", New Object() {input})
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Non-blocking form of GetUsersLoggedOn_preflight_, built on the same name lookup.
        ''' </summary>
        Public Function BeginGetUsersLoggedOn_preflight_(ByVal input() As System.Xml.XmlElement, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetUsersLoggedOn_preflight_", New Object() {input}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes BeginGetUsersLoggedOn_preflight_ and returns the raw response elements.
        ''' </summary>
        Public Function EndGetUsersLoggedOn_preflight_(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlElement()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Same wire contract as the other operations, with its own SOAP action. The request
        ''' elements are sent untouched, so the caller is responsible for building XML the server
        ''' accepts.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetUsersLoggedOnWebService_preflight_", RequestNamespace:="http://schemas.microsoft.com/Message", ResponseNamespace:="http://schemas.microsoft.com/Message", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function GetUsersLoggedOnWebService_preflight_(<System.Xml.Serialization.XmlAnyElementAttribute()> ByVal input() As System.Xml.XmlElement) As <System.Xml.Serialization.XmlAnyElementAttribute()> System.Xml.XmlElement()
            ' Blocks the calling thread for the full round trip. The Begin/End pair below avoids
            ' that.
            Dim results() As Object = Me.Invoke("GetUsersLoggedOnWebService_preflight_", New Object() {input})
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Starts GetUsersLoggedOnWebService_preflight_ asynchronously. Nothing is returned until
        ''' the matching End method is called.
        ''' </summary>
        Public Function BeginGetUsersLoggedOnWebService_preflight_(ByVal input() As System.Xml.XmlElement, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetUsersLoggedOnWebService_preflight_", New Object() {input}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the response elements for the call started by
        ''' BeginGetUsersLoggedOnWebService_preflight_, or rethrows its failure.
        ''' </summary>
        Public Function EndGetUsersLoggedOnWebService_preflight_(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlElement()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Raw-XML operation for the privileges request. The typed PrivilegesInfo class further
        ''' down is not used by this method, which only moves XmlElement arrays.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetUserPrivileges_preflight_", RequestNamespace:="http://schemas.microsoft.com/Message", ResponseNamespace:="http://schemas.microsoft.com/Message", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function GetUserPrivileges_preflight_(<System.Xml.Serialization.XmlAnyElementAttribute()> ByVal input() As System.Xml.XmlElement) As <System.Xml.Serialization.XmlAnyElementAttribute()> System.Xml.XmlElement()
            ' Sends the request and waits. Network errors and SOAP faults propagate to the caller
            ' as exceptions.
            Dim results() As Object = Me.Invoke("GetUserPrivileges_preflight_", New Object() {input})
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Asynchronous start of GetUserPrivileges_preflight_. asyncState is not sent to the
        ''' server; it is only carried in the IAsyncResult for the caller's use.
        ''' </summary>
        Public Function BeginGetUserPrivileges_preflight_(ByVal input() As System.Xml.XmlElement, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetUserPrivileges_preflight_", New Object() {input}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Finishes the privileges call and casts the first result item to an XmlElement array.
        ''' </summary>
        Public Function EndGetUserPrivileges_preflight_(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlElement()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Last of the raw-XML operations, with the same literal, bare body layout as the rest.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/Logout_preflight_", RequestNamespace:="http://schemas.microsoft.com/Message", ResponseNamespace:="http://schemas.microsoft.com/Message", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
        Public Function Logout_preflight_(<System.Xml.Serialization.XmlAnyElementAttribute()> ByVal input() As System.Xml.XmlElement) As <System.Xml.Serialization.XmlAnyElementAttribute()> System.Xml.XmlElement()
            ' Runs the Logout_preflight_ operation synchronously and returns whatever elements the
            ' response body holds.
            Dim results() As Object = Me.Invoke("Logout_preflight_", New Object() {input})
            Return CType(results(0),System.Xml.XmlElement())
        End Function
        
        ''' <summary>
        ''' Begins Logout_preflight_ without blocking. Completion is observed through the callback
        ''' or the returned IAsyncResult.
        ''' </summary>
        Public Function BeginLogout_preflight_(ByVal input() As System.Xml.XmlElement, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("Logout_preflight_", New Object() {input}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the asynchronous Logout_preflight_ call. Give it only the IAsyncResult
        ''' produced by BeginLogout_preflight_.
        ''' </summary>
        Public Function EndLogout_preflight_(ByVal asyncResult As System.IAsyncResult) As System.Xml.XmlElement()
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Xml.XmlElement())
        End Function
    End Class
    
    ''' <summary>
    ''' Response envelope pairing an array of bank account balance rows with description, errNumber
    ''' and result fields. DebuggerStepThrough makes the debugger step over these accessors.
    ''' DesignerCategory("code") makes the IDE open the class as code. XmlType places the serialized
    ''' type in the given schema namespace, which must match the server's for elements to bind on
    ''' deserialization.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class ResultValueOfArrayOfAccounting_BankAccountsBalanceWzKyX03Q
        
        ''' <summary>
        ''' Holds Nothing until set or filled by deserialization. A missing data element and one
        ''' written as nil both leave it Nothing, while an empty wrapper element gives an array of
        ''' length zero.
        ''' </summary>
        Private dataField() As Accounting_BankAccountsBalance
        
        Private descriptionField As String
        
        ''' <summary>
        ''' Defaults to 0, which on its own cannot tell a reported zero apart from a missing
        ''' element. errNumberFieldSpecified makes that distinction.
        ''' </summary>
        Private errNumberField As Integer
        
        ''' <summary>
        ''' False by default, so a freshly built object omits errNumber when serialized.
        ''' XmlSerializer sets it to True when it reads an errNumber element.
        ''' </summary>
        Private errNumberFieldSpecified As Boolean
        
        Private resultField As Boolean
        
        Private resultFieldSpecified As Boolean
        
        ''' <summary>
        ''' With IsNullable set, a Nothing array is written as the wrapper element marked xsi:nil
        ''' instead of being left out. An array with items is written as the wrapper holding one
        ''' child element per item.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true)>  _
        Public Property data() As Accounting_BankAccountsBalance()
            Get
                Return Me.dataField
            End Get
            Set
                Me.dataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nullable string: Nothing is written as an explicit nil element rather than omitted, and
        ''' an empty string is written as an empty element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Example: a response without an errNumber element leaves errNumber at 0 and
        ''' errNumberSpecified False, while one containing 0 gives errNumber 0 and
        ''' errNumberSpecified True. Check the flag before trusting a zero.
        ''' </summary>
        Public Property errNumber() As Integer
            Get
                Return Me.errNumberField
            End Get
            Set
                Me.errNumberField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. XmlSerializer reads it only to decide
        ''' whether to write errNumber, and sets it when errNumber is read.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property errNumberSpecified() As Boolean
            Get
                Return Me.errNumberFieldSpecified
            End Get
            Set
                Me.errNumberFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Boolean results default to False, so an absent result element and an explicit False read
        ''' the same here. resultSpecified separates the two.
        ''' </summary>
        Public Property result() As Boolean
            Get
                Return Me.resultField
            End Get
            Set
                Me.resultField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Set this to True before serializing an object built in code, or result is left out of
        ''' the XML even when it is True.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property resultSpecified() As Boolean
            Get
                Return Me.resultFieldSpecified
            End Get
            Set
                Me.resultFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One account row: three Decimal amounts with Specified flags, plus descriptive and period
    ''' fields held as strings. Nothing in the class derives one amount from another; each value is
    ''' exactly what was read or assigned.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class Accounting_BankAccountsBalance
        
        ''' <summary>
        ''' Decimal keeps the value exact in base ten, so amounts read from XML are not rounded the
        ''' way a Double would round them.
        ''' </summary>
        Private balanceField As Decimal
        
        Private balanceFieldSpecified As Boolean
        
        ''' <summary>
        ''' Period bounds are kept as text, not Date, so the client does no date parsing or
        ''' time-zone conversion. Their format is whatever the other side writes.
        ''' </summary>
        Private calculateDateFromField As String
        
        Private calculateDateToField As String
        
        Private calculateDescriptionField As String
        
        Private captionField As String
        
        Private creditField As Decimal
        
        Private creditFieldSpecified As Boolean
        
        Private debetField As Decimal
        
        Private debetFieldSpecified As Boolean
        
        ''' <summary>
        ''' Stored as received. The class does no format or checksum validation on it.
        ''' </summary>
        Private iBANField As String
        
        Private nameField As String
        
        Private noticeField As String
        
        Private numberField As String
        
        ''' <summary>
        ''' Example: a row carrying Credit 150.00 and Debet 40.00 but no Balance element yields
        ''' Credit 150, Debet 40, Balance 0 with BalanceSpecified False. Balance is not computed as
        ''' 110 from the other two.
        ''' </summary>
        Public Property Balance() As Decimal
            Get
                Return Me.balanceField
            End Get
            Set
                Me.balanceField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written only when True. When building a row to send, set it together with Balance, or
        ''' the amount is dropped silently.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property BalanceSpecified() As Boolean
            Get
                Return Me.balanceFieldSpecified
            End Get
            Set
                Me.balanceFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' A Nothing value is sent as a nil element rather than being omitted, which the receiver
        ''' may treat differently from an empty string.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property CalculateDateFrom() As String
            Get
                Return Me.calculateDateFromField
            End Get
            Set
                Me.calculateDateFromField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property CalculateDateTo() As String
            Get
                Return Me.calculateDateToField
            End Get
            Set
                Me.calculateDateToField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property CalculateDescription() As String
            Get
                Return Me.calculateDescriptionField
            End Get
            Set
                Me.calculateDescriptionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Caption() As String
            Get
                Return Me.captionField
            End Get
            Set
                Me.captionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Serialized only when CreditSpecified is True. When that flag is False, the 0 read back
        ''' here is a default, not a reported amount.
        ''' </summary>
        Public Property Credit() As Decimal
            Get
                Return Me.creditField
            End Get
            Set
                Me.creditField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CreditSpecified() As Boolean
            Get
                Return Me.creditFieldSpecified
            End Get
            Set
                Me.creditFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same Specified pairing as Credit, through DebetSpecified.
        ''' </summary>
        Public Property Debet() As Decimal
            Get
                Return Me.debetField
            End Get
            Set
                Me.debetField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DebetSpecified() As Boolean
            Get
                Return Me.debetFieldSpecified
            End Get
            Set
                Me.debetFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nullable like the other text fields here. The value is carried through unchanged in both
        ''' directions.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property IBAN() As String
            Get
                Return Me.iBANField
            End Get
            Set
                Me.iBANField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Notice() As String
            Get
                Return Me.noticeField
            End Get
            Set
                Me.noticeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Number() As String
            Get
                Return Me.numberField
            End Get
            Set
                Me.numberField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Privilege data with one text field and one Decimal limit. It is the payload type of
    ''' ResultValueOfPrivilegesInfoWzKyX03Q.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class PrivilegesInfo
        
        Private branchNameField As String
        
        Private discountMaxField As Decimal
        
        Private discountMaxFieldSpecified As Boolean
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property BranchName() As String
            Get
                Return Me.branchNameField
            End Get
            Set
                Me.branchNameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' When DiscountMaxSpecified is False, the 0 returned here means the element was absent,
        ''' not that the limit is zero.
        ''' </summary>
        Public Property DiscountMax() As Decimal
            Get
                Return Me.discountMaxField
            End Get
            Set
                Me.discountMaxField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Must be True for DiscountMax to be written at all. Deserialization sets it only when the
        ''' element is present.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DiscountMaxSpecified() As Boolean
            Get
                Return Me.discountMaxFieldSpecified
            End Get
            Set
                Me.discountMaxFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Same envelope layout as the array results, but data holds a single PrivilegesInfo, written
    ''' as an element rather than an array wrapper.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class ResultValueOfPrivilegesInfoWzKyX03Q
        
        ''' <summary>
        ''' Ends up Nothing when the response carries data as nil or leaves it out, so callers must
        ''' check before reading BranchName or DiscountMax.
        ''' </summary>
        Private dataField As PrivilegesInfo
        
        Private descriptionField As String
        
        Private errNumberField As Integer
        
        Private errNumberFieldSpecified As Boolean
        
        Private resultField As Boolean
        
        Private resultFieldSpecified As Boolean
        
        ''' <summary>
        ''' XmlElement with IsNullable writes a Nothing data value as a nil element, not as an empty
        ''' PrivilegesInfo.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property data() As PrivilegesInfo
            Get
                Return Me.dataField
            End Get
            Set
                Me.dataField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Carries the error code from the envelope. Whether it was actually present is reported by
        ''' errNumberSpecified.
        ''' </summary>
        Public Property errNumber() As Integer
            Get
                Return Me.errNumberField
            End Get
            Set
                Me.errNumberField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property errNumberSpecified() As Boolean
            Get
                Return Me.errNumberFieldSpecified
            End Get
            Set
                Me.errNumberFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Paired with resultSpecified in the same way as in the other envelope classes. A False
        ''' here with resultSpecified False means no value was read.
        ''' </summary>
        Public Property result() As Boolean
            Get
                Return Me.resultField
            End Get
            Set
                Me.resultField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property resultSpecified() As Boolean
            Get
                Return Me.resultFieldSpecified
            End Get
            Set
                Me.resultFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Session entry whose activity time is a typed Date, unlike LoggedUserInfo, which keeps its
    ''' login time as text.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class LoggedWebServiceUserInfo
        
        ''' <summary>
        ''' XmlSerializer parses this from the XML date-time text when the element is present. When
        ''' it is absent, the field keeps the default Date value.
        ''' </summary>
        Private dateTimeLastActivityField As Date
        
        Private dateTimeLastActivityFieldSpecified As Boolean
        
        Private loginTagField As String
        
        Private nameField As String
        
        ''' <summary>
        ''' Check DateTimeLastActivitySpecified before using this value, because an absent element
        ''' leaves the default Date value here.
        ''' </summary>
        Public Property DateTimeLastActivity() As Date
            Get
                Return Me.dateTimeLastActivityField
            End Get
            Set
                Me.dateTimeLastActivityField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Controls whether DateTimeLastActivity is written. It is False unless set in code or by
        ''' reading the element.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DateTimeLastActivitySpecified() As Boolean
            Get
                Return Me.dateTimeLastActivityFieldSpecified
            End Get
            Set
                Me.dateTimeLastActivityFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nullable text, so a Nothing tag is sent as a nil element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property LoginTag() As String
            Get
                Return Me.loginTagField
            End Get
            Set
                Me.loginTagField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Envelope whose data is an array of LoggedWebServiceUserInfo. Its Specified and nullable
    ''' behaviour matches the other array results.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ResultValueOfArrayOfLoggedWebServiceUserInfoWzKyX03Q
        
        Private dataField() As LoggedWebServiceUserInfo
        
        Private descriptionField As String
        
        Private errNumberField As Integer
        
        Private errNumberFieldSpecified As Boolean
        
        Private resultField As Boolean
        
        Private resultFieldSpecified As Boolean
        
        ''' <summary>
        ''' A nil wrapper gives Nothing, and an empty wrapper gives a zero-length array. Code
        ''' iterating data should handle both.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true)>  _
        Public Property data() As LoggedWebServiceUserInfo()
            Get
                Return Me.dataField
            End Get
            Set
                Me.dataField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The value 0 is also the default, so rely on errNumberSpecified to know whether the
        ''' server sent it.
        ''' </summary>
        Public Property errNumber() As Integer
            Get
                Return Me.errNumberField
            End Get
            Set
                Me.errNumberField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property errNumberSpecified() As Boolean
            Get
                Return Me.errNumberFieldSpecified
            End Get
            Set
                Me.errNumberFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Read together with resultSpecified. An unset False and a transmitted False are otherwise
        ''' indistinguishable.
        ''' </summary>
        Public Property result() As Boolean
            Get
                Return Me.resultField
            End Get
            Set
                Me.resultField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property resultSpecified() As Boolean
            Get
                Return Me.resultFieldSpecified
            End Get
            Set
                Me.resultFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Every member is a string, so none needs a Specified flag: absence and nil both read back as
    ''' Nothing.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class LoggedUserInfo
        
        Private applicationField As String
        
        Private computerField As String
        
        ''' <summary>
        ''' The login moment is kept as text. Sorting or comparing entries by it compares strings,
        ''' not times.
        ''' </summary>
        Private dateLogInField As String
        
        Private nameField As String
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Application() As String
            Get
                Return Me.applicationField
            End Get
            Set
                Me.applicationField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Computer() As String
            Get
                Return Me.computerField
            End Get
            Set
                Me.computerField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property DateLogIn() As String
            Get
                Return Me.dateLogInField
            End Get
            Set
                Me.dateLogInField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Array envelope for LoggedUserInfo rows, with the same description, errNumber and result
    ''' handling as the other envelopes.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON")>  _
    Public Class ResultValueOfArrayOfLoggedUserInfoWzKyX03Q
        
        Private dataField() As LoggedUserInfo
        
        Private descriptionField As String
        
        Private errNumberField As Integer
        
        Private errNumberFieldSpecified As Boolean
        
        Private resultField As Boolean
        
        Private resultFieldSpecified As Boolean
        
        ''' <summary>
        ''' Nothing is written as a nil wrapper element. Each LoggedUserInfo is written as one child
        ''' element inside the wrapper.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true)>  _
        Public Property data() As LoggedUserInfo()
            Get
                Return Me.dataField
            End Get
            Set
                Me.dataField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written only when errNumberSpecified is True, and defaults to 0 otherwise.
        ''' </summary>
        Public Property errNumber() As Integer
            Get
                Return Me.errNumberField
            End Get
            Set
                Me.errNumberField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property errNumberSpecified() As Boolean
            Get
                Return Me.errNumberFieldSpecified
            End Get
            Set
                Me.errNumberFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written only when resultSpecified is True.
        ''' </summary>
        Public Property result() As Boolean
            Get
                Return Me.resultField
            End Get
            Set
                Me.resultField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property resultSpecified() As Boolean
            Get
                Return Me.resultFieldSpecified
            End Get
            Set
                Me.resultFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Request data with three nullable strings. The properties only store and return values; no
    ''' hashing, trimming or checking happens here.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class LoginDataParameters
        
        Private loginTagField As String
        
        Private passwordField As String
        
        Private userNameField As String
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property LoginTag() As String
            Get
                Return Me.loginTagField
            End Get
            Set
                Me.loginTagField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Held as a plain String and written as element text when serialized.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Password() As String
            Get
                Return Me.passwordField
            End Get
            Set
                Me.passwordField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property UserName() As String
            Get
                Return Me.userNameField
            End Get
            Set
                Me.userNameField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Version description made up of four strings. No parsing or comparison of versions is done
    ''' here, so any ordering logic must parse the text itself.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class VersionInfo
        
        Private interfaceDateChangeField As String
        
        Private interfaceVersionField As String
        
        Private oBERONVersionField As String
        
        Private oBERONVersionDateField As String
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property InterfaceDateChange() As String
            Get
                Return Me.interfaceDateChangeField
            End Get
            Set
                Me.interfaceDateChangeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property InterfaceVersion() As String
            Get
                Return Me.interfaceVersionField
            End Get
            Set
                Me.interfaceVersionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property OBERONVersion() As String
            Get
                Return Me.oBERONVersionField
            End Get
            Set
                Me.oBERONVersionField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property OBERONVersionDate() As String
            Get
                Return Me.oBERONVersionDateField
            End Get
            Set
                Me.oBERONVersionDateField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Branch record that nests an AddressInfo. Its single Boolean member is guarded by
    ''' SendDocumentsSpecified.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class CompanyBranch
        
        ''' <summary>
        ''' Serialized as a nested element built from AddressInfo's own properties. A Nothing value
        ''' gives a nil element.
        ''' </summary>
        Private addressField As AddressInfo
        
        Private branchNameField As String
        
        Private emailField As String
        
        Private numberField As String
        
        Private phoneNoField As String
        
        Private sendDocumentsField As Boolean
        
        Private sendDocumentsFieldSpecified As Boolean
        
        ''' <summary>
        ''' Replacing Address swaps the reference. Changes made later through the old AddressInfo
        ''' instance no longer affect this branch.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Address() As AddressInfo
            Get
                Return Me.addressField
            End Get
            Set
                Me.addressField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property BranchName() As String
            Get
                Return Me.branchNameField
            End Get
            Set
                Me.branchNameField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Email() As String
            Get
                Return Me.emailField
            End Get
            Set
                Me.emailField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Number() As String
            Get
                Return Me.numberField
            End Get
            Set
                Me.numberField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property PhoneNo() As String
            Get
                Return Me.phoneNoField
            End Get
            Set
                Me.phoneNoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Example: leaving SendDocuments False with SendDocumentsSpecified False omits the
        ''' element, so the receiver gets no value rather than an explicit false. Setting the flag
        ''' to True sends false explicitly.
        ''' </summary>
        Public Property SendDocuments() As Boolean
            Get
                Return Me.sendDocumentsField
            End Get
            Set
                Me.sendDocumentsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Ignored by XmlSerializer as data. It only gates whether SendDocuments is written, and
        ''' records whether it was read.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property SendDocumentsSpecified() As Boolean
            Get
                Return Me.sendDocumentsFieldSpecified
            End Get
            Set
                Me.sendDocumentsFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Three nullable text parts of an address. Nothing combines or formats them.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class AddressInfo
        
        Private cityField As String
        
        Private postalCodeField As String
        
        Private streetField As String
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property City() As String
            Get
                Return Me.cityField
            End Get
            Set
                Me.cityField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property PostalCode() As String
            Get
                Return Me.postalCodeField
            End Get
            Set
                Me.postalCodeField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Street() As String
            Get
                Return Me.streetField
            End Get
            Set
                Me.streetField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Array envelope for CompanyBranch rows. Each row may in turn carry a nested AddressInfo, or
    ''' Nothing.
    ''' </summary>
    <System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class ResultValueOfArrayOfCompanyBranchWzKyX03Q
        
        Private dataField() As CompanyBranch
        
        Private descriptionField As String
        
        Private errNumberField As Integer
        
        Private errNumberFieldSpecified As Boolean
        
        Private resultField As Boolean
        
        Private resultFieldSpecified As Boolean
        
        ''' <summary>
        ''' A zero-length array and Nothing serialize differently: an empty wrapper element versus a
        ''' nil wrapper element.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true)>  _
        Public Property data() As CompanyBranch()
            Get
                Return Me.dataField
            End Get
            Set
                Me.dataField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Follows the same Specified rule as the other envelopes' error numbers.
        ''' </summary>
        Public Property errNumber() As Integer
            Get
                Return Me.errNumberField
            End Get
            Set
                Me.errNumberField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property errNumberSpecified() As Boolean
            Get
                Return Me.errNumberFieldSpecified
            End Get
            Set
                Me.errNumberFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Meaningful only when resultSpecified is True. Otherwise it holds the Boolean default.
        ''' </summary>
        Public Property result() As Boolean
            Get
                Return Me.resultField
            End Get
            Set
                Me.resultField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property resultSpecified() As Boolean
            Get
                Return Me.resultFieldSpecified
            End Get
            Set
                Me.resultFieldSpecified = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Classification node identified by a Long number, with a second Long pointing to a parent
    ''' node. The class does not check that the parent number refers to an existing node.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/Zalvono.OBERON.Services.OBERON"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class DocumentClassification
        
        ''' <summary>
        ''' Holds a member of the enum type Document_Classificationenm_Flag. XmlSerializer writes it
        ''' as that member's XML name, and only when FlagSpecified is True.
        ''' </summary>
        Private flagField As Document_Classificationenm_Flag
        
        Private flagFieldSpecified As Boolean
        
        Private iDNumField As Long
        
        Private iDNumFieldSpecified As Boolean
        
        Private iDNumParentField As Long
        
        Private iDNumParentFieldSpecified As Boolean
        
        Private nameField As String
        
        Private noticeField As String
        
        ''' <summary>
        ''' An XML value that matches no member of the enum causes deserialization to fail rather
        ''' than being stored.
        ''' </summary>
        Public Property Flag() As Document_Classificationenm_Flag
            Get
                Return Me.flagField
            End Get
            Set
                Me.flagField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FlagSpecified() As Boolean
            Get
                Return Me.flagFieldSpecified
            End Get
            Set
                Me.flagFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Long defaults to 0. IDNumSpecified tells whether the number was actually present.
        ''' </summary>
        Public Property IDNum() As Long
            Get
                Return Me.iDNumField
            End Get
            Set
                Me.iDNumField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Set it to True with IDNum when sending, or the identifier is left out of the XML.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property IDNumSpecified() As Boolean
            Get
                Return Me.iDNumFieldSpecified
            End Get
            Set
                Me.iDNumFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Example: a root node read without an IDNumParent element has IDNumParent 0 and
        ''' IDNumParentSpecified False, while an element containing 0 gives the same number with the
        ''' flag True.
        ''' </summary>
        Public Property IDNumParent() As Long
            Get
                Return Me.iDNumParentField
            End Get
            Set
                Me.iDNumParentField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Gates serialization of IDNumParent, and is set by XmlSerializer when that element is
        ''' read.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property IDNumParentSpecified() As Boolean
            Get
                Return Me.iDNumParentFieldSpecified
            End Get
            Set
                Me.iDNumParentFieldSpecified = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nullable text, sent as a nil element when Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Notice() As String
            Get
                Return Me.noticeField
            End Get
            Set
                Me.noticeField = value
            End Set
        End Property
    End Class
    
End Namespace
