' A SOAP client built on the framework's SoapHttpClientProtocol for a remote service whose
' operations are grouped into accounting, attendance, payroll and stock calls. Each operation has
' a blocking method that passes its arguments to Invoke under the operation's name and casts the
' first returned element to the declared result type; most also have a Begin/End pair that does
' the same through BeginInvoke and EndInvoke. Every outgoing request passes through GetWebRequest,
' which attaches the current UserData as a userData header. Every response passes through
' GetWebResponse, which replaces UserData with the server's userData header when that header is
' non-empty, so the value the server last returned is what the next request on the same instance
' sends.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace OBERON_WebService

    <System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(WebServiceBaseEngine)), _
     System.Web.Services.WebServiceBindingAttribute(Name:="BasicHttpBinding_IOBERONService", [Namespace]:="http://tempuri.org/"), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Partial Public Class OBERONService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Backing field shared by the request and response hooks. It is Nothing until a caller
        ''' sets UserData or a response supplies a non-empty userData header.
        ''' </summary>
        Private prp_UserData As String

        ''' <summary>
        ''' u_Timeout goes to the inherited Timeout property, which the web client protocol reads in
        ''' milliseconds, so passing 30000 lets each call wait up to 30 seconds before it fails.
        ''' </summary>
        Public Sub New(ByVal u_Timeout As Integer)
            ' The base constructor sets up the protocol's default settings, and Url and Timeout
            ' below then overwrite them.
            MyBase.New()

            ' The endpoint is fixed at construction; assign Url afterwards to point an instance at
            ' a different server.
            Url = "http://203.0.113.47:21003/data"
            Timeout = u_Timeout
        End Sub

        ''' <summary>
        ''' Lets callers seed the header before the first call and read back what the server
        ''' returned afterwards; reading it between calls gives the value the next request will
        ''' send.
        ''' </summary>
        Public Property UserData As String
            Get
                Return prp_UserData
            End Get
            Set(ByVal value As String)
                prp_UserData = value
            End Set
        End Property


        ''' <summary>
        ''' The base protocol calls this once for every outgoing call, blocking or Begin-style, and
        ''' the request returned here is the one actually sent, so this is where the header has to
        ''' be added.
        ''' </summary>
        Protected Overrides Function GetWebRequest(ByVal uri As Uri) As Net.WebRequest
            Try
                ' The base builds the request from Url, Timeout and the other protocol settings,
                ' and the header is added on top of those.
                Dim request As Net.WebRequest = MyBase.GetWebRequest(uri)
                ' Every call sends whatever prp_UserData holds at the moment its request is built.
                ' Concurrent Begin calls on one instance all read this same field.
                request.Headers.Add("userData", prp_UserData)
                Return request
            Catch ex As Exception
                Return Nothing
            End Try
        End Function

        ''' <summary>
        ''' Tells the debugger to step over this override while a call is being traced.
        ''' </summary>
        <DebuggerStepThrough()> _
        Protected Overrides Function GetWebResponse(ByVal request As System.Net.WebRequest) As System.Net.WebResponse
            Try

                ' The base call performs the HTTP exchange. If it throws, the exception propagates
                ' and prp_UserData keeps its old value.
                Dim response As System.Net.WebResponse = MyBase.GetWebResponse(request)
                ' Looks the header up by name; an absent header gives Nothing.
                Dim headerUserData As String = response.Headers("userData")
                ' VB string comparison treats Nothing as equal to String.Empty, so an absent
                ' header and an empty header both leave the stored value alone. For example, a
                ' response carrying abc stores abc, and a later response with no header keeps abc
                ' for the next request.
                If headerUserData <> String.Empty Then
                    ' When several Begin calls are in flight, whichever response is processed last
                    ' decides the stored value.
                    prp_UserData = headerUserData
                End If
                Return response
            Catch ex As Exception
                Throw
            End Try
        End Function

#Region "Accounting"

        ''' <summary>
        ''' With the literal, Wrapped style, the request body is one element named after the
        ''' operation with one child per parameter. The response element is read back into the
        ''' declared return type, which is nullable and may therefore come back as Nothing.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetAccounting_BankAccountsBalance", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetAccounting_BankAccountsBalance() As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> ResultValueOfArrayOfAccounting_BankAccountsBalanceWzKyX03Q
            ' New Object(-1) {} is a zero-length array, because a VB array bound gives the highest
            ' index and -1 means no elements, so the request carries no parameters.
            Dim results() As Object = Me.Invoke("GetAccounting_BankAccountsBalance", New Object(-1) {})
            ' Invoke returns the return value first, followed by any out values, so results(0) is
            ' the deserialized response.
            Return CType(results(0), ResultValueOfArrayOfAccounting_BankAccountsBalanceWzKyX03Q)
        End Function

        ''' <summary>
        ''' Starts the same call without blocking. callback runs when the call completes, and
        ''' asyncState comes back on the IAsyncResult as its AsyncState.
        ''' </summary>
        Public Function BeginGetAccounting_BankAccountsBalance(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAccounting_BankAccountsBalance", New Object(-1) {}, callback, asyncState)
        End Function

        ''' <summary>
        ''' Must receive the IAsyncResult returned by the matching Begin call. It waits until that
        ''' call finishes, then unpacks results(0) just as the blocking form does.
        ''' </summary>
        Public Function EndGetAccounting_BankAccountsBalance(ByVal asyncResult As System.IAsyncResult) As ResultValueOfArrayOfAccounting_BankAccountsBalanceWzKyX03Q
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' CType only converts the type; a nil response element arrives as Nothing and is
            ' returned as Nothing, so callers must check it before use.
            Return CType(results(0), ResultValueOfArrayOfAccounting_BankAccountsBalanceWzKyX03Q)
        End Function

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetAccounting_AccountCashRegistersBalance", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetAccounting_AccountCashRegistersBalance() As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> ResultValueOfArrayOfAccounting_AccountCashRegistersBalanceWzKyX03Q
            ' Invoke finds the method with this exact name and reads its SoapDocumentMethod
            ' attribute to build the message, so the string must match the method's own name.
            Dim results() As Object = Me.Invoke("GetAccounting_AccountCashRegistersBalance", New Object(-1) {})
            Return CType(results(0), ResultValueOfArrayOfAccounting_AccountCashRegistersBalanceWzKyX03Q)
        End Function

        Public Function BeginGetAccounting_AccountCashRegistersBalance(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The IAsyncResult returned here is the only handle
            ' EndGetAccounting_AccountCashRegistersBalance accepts; without it the result cannot
            ' be collected.
            Return Me.BeginInvoke("GetAccounting_AccountCashRegistersBalance", New Object(-1) {}, callback, asyncState)
        End Function

        Public Function EndGetAccounting_AccountCashRegistersBalance(ByVal asyncResult As System.IAsyncResult) As ResultValueOfArrayOfAccounting_AccountCashRegistersBalanceWzKyX03Q
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), ResultValueOfArrayOfAccounting_AccountCashRegistersBalanceWzKyX03Q)
        End Function

        ''' <summary>
        ''' filters is declared nullable, so passing Nothing sends an element marked as nil instead
        ''' of leaving the element out.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetAccounting_InvoicesIssued", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetAccounting_InvoicesIssued(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> ByVal filters As BookFilters) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> ResultValueOfArrayOfAccounting_InvoiceHeaderWzKyX03Q
            ' Invoke maps the array to the method's parameters by position, so this single entry
            ' becomes the filters element.
            Dim results() As Object = Me.Invoke("GetAccounting_InvoicesIssued", New Object() {filters})
            Return CType(results(0), ResultValueOfArrayOfAccounting_InvoiceHeaderWzKyX03Q)
        End Function

        ''' <summary>
        ''' Only the operation's own parameters go into the array; callback and asyncState are
        ''' handed to BeginInvoke separately and are never serialized.
        ''' </summary>
        Public Function BeginGetAccounting_InvoicesIssued(ByVal filters As BookFilters, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAccounting_InvoicesIssued", New Object() {filters}, callback, asyncState)
        End Function

        Public Function EndGetAccounting_InvoicesIssued(ByVal asyncResult As System.IAsyncResult) As ResultValueOfArrayOfAccounting_InvoiceHeaderWzKyX03Q
            ' If the server answered with a SOAP fault, the exception surfaces here in the End
            ' call rather than in the Begin call, so error handling belongs around this method.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), ResultValueOfArrayOfAccounting_InvoiceHeaderWzKyX03Q)
        End Function

        ''' <summary>
        ''' Builds the same request shape as the issued-invoice call and returns the same result
        ''' type; only the operation name sent to Invoke differs.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetAccounting_InvoicesReceived", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetAccounting_InvoicesReceived(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> ByVal filters As BookFilters) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> ResultValueOfArrayOfAccounting_InvoiceHeaderWzKyX03Q
            Dim results() As Object = Me.Invoke("GetAccounting_InvoicesReceived", New Object() {filters})
            Return CType(results(0), ResultValueOfArrayOfAccounting_InvoiceHeaderWzKyX03Q)
        End Function

        Public Function BeginGetAccounting_InvoicesReceived(ByVal filters As BookFilters, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAccounting_InvoicesReceived", New Object() {filters}, callback, asyncState)
        End Function

        Public Function EndGetAccounting_InvoicesReceived(ByVal asyncResult As System.IAsyncResult) As ResultValueOfArrayOfAccounting_InvoiceHeaderWzKyX03Q
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), ResultValueOfArrayOfAccounting_InvoiceHeaderWzKyX03Q)
        End Function

#End Region

#Region "Attendance"

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/AttendanceTerminal_TimeSheetType_List", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function AttendanceTerminal_TimeSheetType_List(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> ByVal TimeSheetTypeArg As Attendance_TimeSheetTypeArg) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> ResultValueOfArrayOfAttendance_TimeSheetTypeWzKyX03Q
            ' Sends the same argument type and receives the same result type as
            ' GetAttendance_TimeSheetTypes, so the operation name alone decides which server
            ' operation runs.
            Dim results() As Object = Me.Invoke("AttendanceTerminal_TimeSheetType_List", New Object() {TimeSheetTypeArg})
            Return CType(results(0), ResultValueOfArrayOfAttendance_TimeSheetTypeWzKyX03Q)
        End Function

        ''' <summary>
        ''' The callback runs on a thread the protocol chooses, so code inside it that touches
        ''' shared state has to handle its own synchronization.
        ''' </summary>
        Public Function BeginAttendanceTerminal_TimeSheetType_List(ByVal TimeSheetTypeArg As Attendance_TimeSheetTypeArg, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("AttendanceTerminal_TimeSheetType_List", New Object() {TimeSheetTypeArg}, callback, asyncState)
        End Function

        Public Function EndAttendanceTerminal_TimeSheetType_List(ByVal asyncResult As System.IAsyncResult) As ResultValueOfArrayOfAttendance_TimeSheetTypeWzKyX03Q
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), ResultValueOfArrayOfAttendance_TimeSheetTypeWzKyX03Q)
        End Function

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetAttendance_TimeSheetTypes", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetAttendance_TimeSheetTypes(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> ByVal TimeSheetTypeArg As Attendance_TimeSheetTypeArg) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> ResultValueOfArrayOfAttendance_TimeSheetTypeWzKyX03Q
            ' A typo in this string would fail at the Invoke lookup, not at compile time, because
            ' the operation is named only by text.
            Dim results() As Object = Me.Invoke("GetAttendance_TimeSheetTypes", New Object() {TimeSheetTypeArg})
            Return CType(results(0), ResultValueOfArrayOfAttendance_TimeSheetTypeWzKyX03Q)
        End Function

        Public Function BeginGetAttendance_TimeSheetTypes(ByVal TimeSheetTypeArg As Attendance_TimeSheetTypeArg, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAttendance_TimeSheetTypes", New Object() {TimeSheetTypeArg}, callback, asyncState)
        End Function

        Public Function EndGetAttendance_TimeSheetTypes(ByVal asyncResult As System.IAsyncResult) As ResultValueOfArrayOfAttendance_TimeSheetTypeWzKyX03Q
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), ResultValueOfArrayOfAttendance_TimeSheetTypeWzKyX03Q)
        End Function

        ''' <summary>
        ''' The whole TimeSheetsArg object is serialized into the request as one element named after
        ''' the parameter.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/SetAttendance_TimeSheets", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function SetAttendance_TimeSheets(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> ByVal TimeSheetsArg As Attendance_TimeSheetsArg) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> ResultValueOfArrayOflonguHEDJ7Dj
            ' The result is taken from results(0) exactly as for the read-only calls, even though
            ' this operation sends data to the server.
            Dim results() As Object = Me.Invoke("SetAttendance_TimeSheets", New Object() {TimeSheetsArg})
            Return CType(results(0), ResultValueOfArrayOflonguHEDJ7Dj)
        End Function

        Public Function BeginSetAttendance_TimeSheets(ByVal TimeSheetsArg As Attendance_TimeSheetsArg, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SetAttendance_TimeSheets", New Object() {TimeSheetsArg}, callback, asyncState)
        End Function

        Public Function EndSetAttendance_TimeSheets(ByVal asyncResult As System.IAsyncResult) As ResultValueOfArrayOflonguHEDJ7Dj
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), ResultValueOfArrayOflonguHEDJ7Dj)
        End Function

#End Region

#Region "Payroll"

        ''' <summary>
        ''' With the Wrapped style, each parameter's name becomes the element name in the request,
        ''' so renaming EmployeeArgs would change the XML the server receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetPayroll_Employee", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetPayroll_Employee(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> ByVal EmployeeArgs As EmployeeArg) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> ResultValueOfEmployeeWzKyX03Q
            Dim results() As Object = Me.Invoke("GetPayroll_Employee", New Object() {EmployeeArgs})
            Return CType(results(0), ResultValueOfEmployeeWzKyX03Q)
        End Function

        ''' <summary>
        ''' Passing something that identifies the request, such as an employee key, as asyncState
        ''' lets the callback tell which call finished by reading asyncResult.AsyncState.
        ''' </summary>
        Public Function BeginGetPayroll_Employee(ByVal EmployeeArgs As EmployeeArg, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetPayroll_Employee", New Object() {EmployeeArgs}, callback, asyncState)
        End Function

        Public Function EndGetPayroll_Employee(ByVal asyncResult As System.IAsyncResult) As ResultValueOfEmployeeWzKyX03Q
            ' Calling End a second time with the same IAsyncResult does not repeat the request;
            ' one Begin call pairs with one End call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), ResultValueOfEmployeeWzKyX03Q)
        End Function

#End Region

#Region "Stock"

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/SetStock_StockCard", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function SetStock_StockCard(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> ByVal StockCardsArgs As SetStock_StockCardArg) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> ResultValueOfRecordBaseInfoWzKyX03Q
            ' The argument travels as a single element; whatever record data the server returns
            ' comes back through results(0).
            Dim results() As Object = Me.Invoke("SetStock_StockCard", New Object() {StockCardsArgs})
            Return CType(results(0), ResultValueOfRecordBaseInfoWzKyX03Q)
        End Function

        Public Function BeginSetStock_StockCard(ByVal StockCardsArgs As SetStock_StockCardArg, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SetStock_StockCard", New Object() {StockCardsArgs}, callback, asyncState)
        End Function

        Public Function EndSetStock_StockCard(ByVal asyncResult As System.IAsyncResult) As ResultValueOfRecordBaseInfoWzKyX03Q
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), ResultValueOfRecordBaseInfoWzKyX03Q)
        End Function

        ''' <summary>
        ''' filters and listArgs become two sibling elements inside the request wrapper, in the
        ''' order they appear in the signature.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetStock_StockCards", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetStock_StockCards(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> ByVal filters As BookFilters, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> ByVal listArgs As StockCardListArg) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> ResultValueOfStockCardDataWzKyX03Q
            ' The array must list filters before listArgs, because Invoke pairs entries with
            ' parameters by position.
            Dim results() As Object = Me.Invoke("GetStock_StockCards", New Object() {filters, listArgs})
            Return CType(results(0), ResultValueOfStockCardDataWzKyX03Q)
        End Function

        ''' <summary>
        ''' BeginInvoke serializes against the blocking method with the same operation name, so the
        ''' nullable attributes that apply are the ones on GetStock_StockCards, not on this method.
        ''' </summary>
        Public Function BeginGetStock_StockCards(ByVal filters As BookFilters, ByVal listArgs As StockCardListArg, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetStock_StockCards", New Object() {filters, listArgs}, callback, asyncState)
        End Function

        Public Function EndGetStock_StockCards(ByVal asyncResult As System.IAsyncResult) As ResultValueOfStockCardDataWzKyX03Q
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), ResultValueOfStockCardDataWzKyX03Q)
        End Function

        ''' <summary>
        ''' Each Specified flag is marked XmlIgnore, so it is never sent itself; it tells the
        ''' serializer whether to write the value parameter just before it. For example,
        ''' IDNumStockCard 42 with IDNumStockCardSpecified False sends no stock-card ID, while True
        ''' sends 42.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetStock_StockCardFileRepository", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetStock_StockCardFileRepository(ByVal IDNumStockCard As Long, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal IDNumStockCardSpecified As Boolean, ByVal GetDocumentTypes As StockCardFileRepositoryenm_GetDocumentTypes, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal GetDocumentTypesSpecified As Boolean, ByVal SkipBinaryData As Boolean, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal SkipBinaryDataSpecified As Boolean) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> ResultValueOfArrayOfStockCardFileRepositoryWzKyX03Q
            ' The flags have to stay in the array next to their values, because the array is
            ' matched to the full parameter list, ignored flags included.
            Dim results() As Object = Me.Invoke("GetStock_StockCardFileRepository", New Object() {IDNumStockCard, IDNumStockCardSpecified, GetDocumentTypes, GetDocumentTypesSpecified, SkipBinaryData, SkipBinaryDataSpecified})
            Return CType(results(0), ResultValueOfArrayOfStockCardFileRepositoryWzKyX03Q)
        End Function

        ''' <summary>
        ''' These Boolean flags carry no XmlIgnore here, yet they are still not sent as elements,
        ''' since the attributes on GetStock_StockCardFileRepository govern this call too.
        ''' </summary>
        Public Function BeginGetStock_StockCardFileRepository(ByVal IDNumStockCard As Long, ByVal IDNumStockCardSpecified As Boolean, ByVal GetDocumentTypes As StockCardFileRepositoryenm_GetDocumentTypes, ByVal GetDocumentTypesSpecified As Boolean, ByVal SkipBinaryData As Boolean, ByVal SkipBinaryDataSpecified As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetStock_StockCardFileRepository", New Object() {IDNumStockCard, IDNumStockCardSpecified, GetDocumentTypes, GetDocumentTypesSpecified, SkipBinaryData, SkipBinaryDataSpecified}, callback, asyncState)
        End Function

        Public Function EndGetStock_StockCardFileRepository(ByVal asyncResult As System.IAsyncResult) As ResultValueOfArrayOfStockCardFileRepositoryWzKyX03Q
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), ResultValueOfArrayOfStockCardFileRepositoryWzKyX03Q)
        End Function

        ''' <summary>
        ''' Both ID pairs follow the same rule; leaving IDNumBusinessPartnerSpecified False omits
        ''' the partner ID, so the request carries only the stock-card ID.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetStock_StockCardCustomerPrices", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetStock_StockCardCustomerPrices(ByVal IDNumStockCard As Long, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal IDNumStockCardSpecified As Boolean, ByVal IDNumBusinessPartner As Long, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal IDNumBusinessPartnerSpecified As Boolean) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> ResultValueOfArrayOfStockCardCustomerPriceWzKyX03Q
            ' Four entries are needed for this two-value operation, because each flag occupies its
            ' own position in the array.
            Dim results() As Object = Me.Invoke("GetStock_StockCardCustomerPrices", New Object() {IDNumStockCard, IDNumStockCardSpecified, IDNumBusinessPartner, IDNumBusinessPartnerSpecified})
            Return CType(results(0), ResultValueOfArrayOfStockCardCustomerPriceWzKyX03Q)
        End Function

        Public Function BeginGetStock_StockCardCustomerPrices(ByVal IDNumStockCard As Long, ByVal IDNumStockCardSpecified As Boolean, ByVal IDNumBusinessPartner As Long, ByVal IDNumBusinessPartnerSpecified As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetStock_StockCardCustomerPrices", New Object() {IDNumStockCard, IDNumStockCardSpecified, IDNumBusinessPartner, IDNumBusinessPartnerSpecified}, callback, asyncState)
        End Function

        Public Function EndGetStock_StockCardCustomerPrices(ByVal asyncResult As System.IAsyncResult) As ResultValueOfArrayOfStockCardCustomerPriceWzKyX03Q
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), ResultValueOfArrayOfStockCardCustomerPriceWzKyX03Q)
        End Function

        ''' <summary>
        ''' The single selection argument travels as one nullable element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/SetStock_StockCardsSelection", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function SetStock_StockCardsSelection(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> ByVal StockCardsSelectionArg As StockCardsSelectionArg) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> ResultValueOfint
            Dim results() As Object = Me.Invoke("SetStock_StockCardsSelection", New Object() {StockCardsSelectionArg})
            Return CType(results(0), ResultValueOfint)
        End Function

        Public Function BeginSetStock_StockCardsSelection(ByVal StockCardsSelectionArg As StockCardsSelectionArg, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SetStock_StockCardsSelection", New Object() {StockCardsSelectionArg}, callback, asyncState)
        End Function

        Public Function EndSetStock_StockCardsSelection(ByVal asyncResult As System.IAsyncResult) As ResultValueOfint
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), ResultValueOfint)
        End Function

        ''' <summary>
        ''' The find argument travels as one nullable element, and the response is unpacked from
        ''' results(0) into the find-data type.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetStock_StockCardFind", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetStock_StockCardFind(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> ByVal stockCardFindArg As StockCardFindArg) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> ResultValueOfStockCardFindDataWzKyX03Q
            Dim results() As Object = Me.Invoke("GetStock_StockCardFind", New Object() {stockCardFindArg})
            Return CType(results(0), ResultValueOfStockCardFindDataWzKyX03Q)
        End Function

        Public Function BeginGetStock_StockCardFind(ByVal stockCardFindArg As StockCardFindArg, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetStock_StockCardFind", New Object() {stockCardFindArg}, callback, asyncState)
        End Function

        Public Function EndGetStock_StockCardFind(ByVal asyncResult As System.IAsyncResult) As ResultValueOfStockCardFindDataWzKyX03Q
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), ResultValueOfStockCardFindDataWzKyX03Q)
        End Function

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/GetStock_StockCardsInventory", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetStock_StockCardsInventory(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> ByVal filters As BookFilters, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> ByVal listArgs As StockCardInventoryListArg) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> ResultValueOfStockCardInventoryDataWzKyX03Q
            ' Same two-argument layout as GetStock_StockCards, with filters first; only the
            ' list-argument type and the operation name differ.
            Dim results() As Object = Me.Invoke("GetStock_StockCardsInventory", New Object() {filters, listArgs})
            Return CType(results(0), ResultValueOfStockCardInventoryDataWzKyX03Q)
        End Function

        Public Function BeginGetStock_StockCardsInventory(ByVal filters As BookFilters, ByVal listArgs As StockCardInventoryListArg, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetStock_StockCardsInventory", New Object() {filters, listArgs}, callback, asyncState)
        End Function

        Public Function EndGetStock_StockCardsInventory(ByVal asyncResult As System.IAsyncResult) As ResultValueOfStockCardInventoryDataWzKyX03Q
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), ResultValueOfStockCardInventoryDataWzKyX03Q)
        End Function

        ''' <summary>
        ''' StockName and StockCardInventoryItem are nullable elements, while u_IDNumUser is written
        ''' only when u_IDNumUserSpecified is True. For example, a user ID of 7 with the flag False
        ''' reaches the server with no user ID at all.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/SetStock_StockCardsInventory", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function SetStock_StockCardsInventory(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> ByVal StockName As String, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> ByVal StockCardInventoryItem As StockCardInventoryItem, ByVal u_IDNumUser As Long, <System.Xml.Serialization.XmlIgnoreAttribute()> ByVal u_IDNumUserSpecified As Boolean) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> ResultValueOfstring
            Dim results() As Object = Me.Invoke("SetStock_StockCardsInventory", New Object() {StockName, StockCardInventoryItem, u_IDNumUser, u_IDNumUserSpecified})
            Return CType(results(0), ResultValueOfstring)
        End Function

        ''' <summary>
        ''' u_IDNumUserSpecified must be passed here as well, in the same position as in the
        ''' blocking call.
        ''' </summary>
        Public Function BeginSetStock_StockCardsInventory(ByVal StockName As String, ByVal StockCardInventoryItem As StockCardInventoryItem, ByVal u_IDNumUser As Long, ByVal u_IDNumUserSpecified As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SetStock_StockCardsInventory", New Object() {StockName, StockCardInventoryItem, u_IDNumUser, u_IDNumUserSpecified}, callback, asyncState)
        End Function

        Public Function EndSetStock_StockCardsInventory(ByVal asyncResult As System.IAsyncResult) As ResultValueOfstring
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), ResultValueOfstring)
        End Function

        ''' <summary>
        ''' One request carries every item held in BatchUpdateArg, so the call blocks for the whole
        ''' batch, up to the Timeout given to the constructor.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/IOBERONService/SetStock_StockCardsInventoryBatch", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function SetStock_StockCardsInventoryBatch(<System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> ByVal BatchUpdateArg As StockCardInventoryListBatchArg) As <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> ResultValueOfstring
            ' The batch argument is the only entry in the array, so the wrapper holds a single
            ' child element.
            Dim results() As Object = Me.Invoke("SetStock_StockCardsInventoryBatch", New Object() {BatchUpdateArg})
            Return CType(results(0), ResultValueOfstring)
        End Function

#End Region

    End Class

End Namespace
