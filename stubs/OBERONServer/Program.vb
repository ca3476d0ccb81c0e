' Stand-in for the OBERON ERP server: a console program that answers the app's SOAP calls on 127.0.0.1.
' It maps each call exactly as the app's proxy (DALROTRO.OBERON_WebService.OBERONService) does: SOAP 1.1,
' document/literal, wrapped, wrapper namespace http://tempuri.org/, the proxy's own generated types.
' The work itself is done by OBERONStandIn (Service.vb) on the data loaded from data.xml beside the exe.
'
' Start: mono OBERONServer.exe PORT   -> listens on http://127.0.0.1:PORT/ and answers POSTs to /data.
Imports System.IO
Imports System.Net
Imports System.Reflection
Imports System.Text
Imports System.Threading
Imports System.Xml
Imports System.Xml.Serialization
Imports DALROTRO.OBERON_WebService

Public Module Program

    Private Const SoapNamespace As String = "http://schemas.xmlsoap.org/soap/envelope/"
    Private Const WrapperNamespace As String = "http://tempuri.org/"
    Private Const NotLoggedIn As String = "Používateľ nie je prihlásený." & vbCrLf

    ' Calls that need no session.
    Private ReadOnly lc_NoSession As String() = {"GetVersion", "LoginUser"}

    Private ReadOnly lc_Lock As New Object
    Private ReadOnly lc_Methods As New Dictionary(Of String, SoapMethod)
    Private lc_Service As OBERONStandIn

    ' One proxy method: its parameters and the serializers for its request and response wrappers.
    Private Class SoapMethod
        Public Method As MethodInfo
        Public Request As XmlSerializer
        Public Response As XmlSerializer
    End Class

    Public Function Main(ByVal args As String()) As Integer
        Dim port As Integer
        If args.Length < 1 OrElse Not Integer.TryParse(args(0), port) Then
            Console.Error.WriteLine("usage: mono OBERONServer.exe PORT")
            Return 2
        End If

        lc_Service = New OBERONStandIn(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data.xml"))
        ' Build the serializers of every call served now, so that no first call is slow.
        For Each served As MethodInfo In GetType(OBERONStandIn).GetMethods(BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.DeclaredOnly)
            GetSoapMethod(served.Name)
        Next

        Dim listener As New HttpListener()
        listener.Prefixes.Add("http://127.0.0.1:" & port & "/")
        listener.Start()
        Console.WriteLine("OBERON server stand-in listening on http://127.0.0.1:" & port & "/data")
        Console.Out.Flush()

        Do
            Dim context As HttpListenerContext = listener.GetContext()
            ThreadPool.QueueUserWorkItem(AddressOf HandleRequest, context)
        Loop
    End Function

    Private Sub HandleRequest(ByVal state As Object)
        Dim context As HttpListenerContext = DirectCast(state, HttpListenerContext)
        Try
            If context.Request.HttpMethod <> "POST" OrElse context.Request.Url.AbsolutePath.TrimEnd("/"c) <> "/data" Then
                context.Response.StatusCode = 404
                context.Response.Close()
                Return
            End If

            Dim body As String
            Using reader As New StreamReader(context.Request.InputStream, Encoding.UTF8)
                body = reader.ReadToEnd()
            End Using

            Dim methodName As String = MethodNameOf(context.Request.Headers("SOAPAction"))
            Dim token As String = context.Request.Headers("userData")
            Dim newToken As String = Nothing
            Dim answer As Byte()
            Try
                answer = Dispatch(methodName, body, token, newToken)
                context.Response.StatusCode = 200
            Catch ex As Exception
                Dim inner As Exception = If(TypeOf ex Is TargetInvocationException AndAlso ex.InnerException IsNot Nothing, ex.InnerException, ex)
                Console.Error.WriteLine("OBERON server stand-in: " & methodName & ": " & inner.Message)
                answer = Fault(inner.Message)
                context.Response.StatusCode = 500
            End Try

            If newToken IsNot Nothing Then context.Response.Headers.Add("userData", newToken)
            context.Response.ContentType = "text/xml; charset=utf-8"
            context.Response.ContentLength64 = answer.Length
            context.Response.OutputStream.Write(answer, 0, answer.Length)
            context.Response.Close()
        Catch ex As Exception
            Console.Error.WriteLine("OBERON server stand-in: " & ex.Message)
            Try
                context.Response.Abort()
            Catch
            End Try
        End Try
    End Sub

    ' SOAPAction "http://tempuri.org/IOBERONService/GetVersion" -> GetVersion
    Private Function MethodNameOf(ByVal soapAction As String) As String
        If String.IsNullOrEmpty(soapAction) Then Return String.Empty
        soapAction = soapAction.Trim().Trim(""""c)
        Return soapAction.Substring(soapAction.LastIndexOf("/"c) + 1)
    End Function

    ' Reads the request wrapper into the proxy method's parameter values, runs the call and writes the response envelope.
    Private Function Dispatch(ByVal methodName As String, ByVal body As String, ByVal token As String, ByRef newToken As String) As Byte()
        Dim method As SoapMethod = GetSoapMethod(methodName)
        Dim target As MethodInfo = GetType(OBERONStandIn).GetMethod(methodName)
        If method Is Nothing OrElse target Is Nothing Then Throw New NotSupportedException("The OBERON server stand-in does not serve '" & methodName & "'.")

        Dim values As Object()
        Using reader As XmlReader = XmlReader.Create(New StringReader(body))
            Do While reader.Read()
                If reader.NodeType = XmlNodeType.Element AndAlso reader.LocalName = "Body" AndAlso reader.NamespaceURI = SoapNamespace Then Exit Do
            Loop
            If reader.EOF Then Throw New InvalidOperationException("The request has no soap:Body.")
            reader.Read()
            reader.MoveToContent()
            values = DirectCast(method.Request.Deserialize(reader), Object())
        End Using

        Dim result As Object
        SyncLock lc_Lock
            If Array.IndexOf(lc_NoSession, methodName) < 0 AndAlso Not lc_Service.IsLoggedIn(token) Then
                result = Failure(method.Method.ReturnType, NotLoggedIn)
            Else
                lc_Service.CallerToken = token
                result = target.Invoke(lc_Service, values)
                If methodName = "LoginUser" AndAlso DirectCast(result, ResultValueOfstring).result Then newToken = DirectCast(result, ResultValueOfstring).data
            End If
            MarkSpecified(result)
            Return Envelope(Sub(writer) method.Response.Serialize(writer, New Object() {result}))
        End SyncLock
    End Function

    ' Builds the serializers as SoapHttpClientProtocol does: one XmlReflectionMember per parameter (its XmlElement/XmlIgnore
    ' attributes included), the wrapper element named after the method, the response wrapper MethodResponse/MethodResult.
    Private Function GetSoapMethod(ByVal methodName As String) As SoapMethod
        SyncLock lc_Methods
            Dim found As SoapMethod = Nothing
            If lc_Methods.TryGetValue(methodName, found) Then Return found

            Dim method As MethodInfo = GetType(OBERONService).GetMethod(methodName, BindingFlags.Public Or BindingFlags.Instance)
            If method Is Nothing OrElse method.GetCustomAttributes(GetType(System.Web.Services.Protocols.SoapDocumentMethodAttribute), False).Length = 0 Then Return Nothing

            Dim requestMembers As New List(Of XmlReflectionMember)
            For Each parameter As ParameterInfo In method.GetParameters()
                Dim member As New XmlReflectionMember()
                member.MemberName = parameter.Name
                member.MemberType = If(parameter.ParameterType.IsByRef, parameter.ParameterType.GetElementType(), parameter.ParameterType)
                member.XmlAttributes = New XmlAttributes(parameter)
                requestMembers.Add(member)
            Next

            Dim resultMember As New XmlReflectionMember()
            resultMember.MemberName = methodName & "Result"
            resultMember.MemberType = method.ReturnType
            resultMember.XmlAttributes = New XmlAttributes(method.ReturnTypeCustomAttributes)
            resultMember.IsReturnValue = True

            Dim importer As New XmlReflectionImporter()
            importer.IncludeTypes(GetType(OBERONService))
            Dim requestMapping As XmlMembersMapping = importer.ImportMembersMapping(methodName, WrapperNamespace, requestMembers.ToArray(), True)
            Dim responseMapping As XmlMembersMapping = importer.ImportMembersMapping(methodName & "Response", WrapperNamespace, New XmlReflectionMember() {resultMember}, True)
            Dim serializers As XmlSerializer() = XmlSerializer.FromMappings(New XmlMapping() {requestMapping, responseMapping})

            found = New SoapMethod With {.Method = method, .Request = serializers(0), .Response = serializers(1)}
            lc_Methods(methodName) = found
            Return found
        End SyncLock
    End Function

    ' A result of the call's type (ResultValueOf...) that says the call failed.
    Private Function Failure(ByVal resultType As Type, ByVal description As String) As Object
        Dim result As Object = Activator.CreateInstance(resultType)
        resultType.GetProperty("result").SetValue(result, False, Nothing)
        resultType.GetProperty("description").SetValue(result, description, Nothing)
        Return result
    End Function

    ' The server sends every member (as a WCF data contract does): set each xxxSpecified flag of the result tree.
    Private Sub MarkSpecified(ByVal value As Object)
        If value Is Nothing Then Return
        If TypeOf value Is Array Then
            For Each element As Object In DirectCast(value, Array)
                MarkSpecified(element)
            Next
            Return
        End If
        Dim valueType As Type = value.GetType()
        If valueType.Assembly IsNot GetType(OBERONService).Assembly OrElse valueType.IsEnum Then Return
        For Each prop As PropertyInfo In valueType.GetProperties()
            If prop.GetIndexParameters().Length > 0 Then Continue For
            If prop.Name.EndsWith("Specified") AndAlso prop.PropertyType Is GetType(Boolean) AndAlso prop.CanWrite Then
                prop.SetValue(value, True, Nothing)
            ElseIf Not prop.PropertyType.IsValueType AndAlso prop.PropertyType IsNot GetType(String) Then
                MarkSpecified(prop.GetValue(value, Nothing))
            End If
        Next
    End Sub

    Private Function Envelope(ByVal writeBody As Action(Of XmlWriter)) As Byte()
        Dim settings As New XmlWriterSettings()
        settings.Encoding = New UTF8Encoding(False)
        ' CR LF inside texts (e.g. the not-logged-in description) must reach the client unchanged.
        settings.NewLineHandling = NewLineHandling.Entitize
        Using stream As New MemoryStream()
            Using writer As XmlWriter = XmlWriter.Create(stream, settings)
                writer.WriteStartDocument()
                writer.WriteStartElement("soap", "Envelope", SoapNamespace)
                writer.WriteAttributeString("xmlns", "xsi", Nothing, "http://www.w3.org/2001/XMLSchema-instance")
                writer.WriteAttributeString("xmlns", "xsd", Nothing, "http://www.w3.org/2001/XMLSchema")
                writer.WriteStartElement("Body", SoapNamespace)
                writeBody(writer)
                writer.WriteEndElement()
                writer.WriteEndElement()
                writer.WriteEndDocument()
            End Using
            Return stream.ToArray()
        End Using
    End Function

    Private Function Fault(ByVal message As String) As Byte()
        Return Envelope(Sub(writer)
                            writer.WriteStartElement("Fault", SoapNamespace)
                            writer.WriteElementString("faultcode", String.Empty, "soap:Server")
                            writer.WriteElementString("faultstring", String.Empty, message)
                            writer.WriteEndElement()
                        End Sub)
    End Function

End Module

