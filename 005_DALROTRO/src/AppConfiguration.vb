' Holds the application's runtime settings in memory and stores them in an XML settings file in
' the folder the executable was started from. One instance owns nested objects for web-service and
' order-display options, company details, the cash register and stock records. The constructor
' creates these objects, and Load and Save fill and write them through the Communication and
' Company properties. Load reads the file element by element over the values the constructor set,
' and Save rewrites the whole file from current values. Both also handle three key-code variables
' that this class reads and assigns but does not declare.
Option Strict On
Option Explicit On

Imports SolraVo.Basic.Exceptions.mod_Exceptions

''' <summary>
''' Implements IDisposable, but the Dispose methods below only set a flag; no member of this class
''' is released by them.
''' </summary>
Public Class AppConfiguration
    Implements IDisposable

#Region "Priprava, vystupna cesta"
    ''' <summary>Vrati cestu k adresaru z ktoreho bola pustena aplikacia.</summary>
    Public Shared ReadOnly Property GetPath() As String
        Get
            ' CodeBase is a URI string for the assembly's location, not a file path, so it has to
            ' pass through Uri before the path functions can use it.
            Dim resultSTR As String = Reflection.Assembly.GetExecutingAssembly().GetName().CodeBase
            ' LocalPath turns the URI into a local path and GetDirectoryName drops the file name,
            ' so an executable at C:\App\Prog.exe gives C:\App with no trailing separator; Load
            ' and Save therefore add the backslash themselves.
            resultSTR = IO.Path.GetDirectoryName(New Uri(resultSTR).LocalPath)
            Return resultSTR
        End Get
    End Property
#End Region

#Region "login Web Services"
    ''' <summary>
    ''' Created by the constructor and exposed by the read-only property below, so callers can
    ''' change this object's fields but cannot swap in another instance.
    ''' </summary>
    Private prp_Communication As cls_Communication = Nothing
    ''' <summary>Where get XML data to communication.</summary>
    Public ReadOnly Property Communication() As cls_Communication
        Get
            Return prp_Communication
        End Get
    End Property
    ''' <summary>
    ''' Web-service login, price level, input options and order-list display options. Load fills it
    ''' from elements under WebService, and Save writes the same names back.
    ''' </summary>
    Public Class cls_Communication
        ''' <summary>
        ''' Raised by the Webservice_URL setter, including when Load assigns the URL while reading
        ''' the file.
        ''' </summary>
        Public Event ev_WebServiceURL_Changed()

        Private prp_Webservice_URL As String
        ' URL for web services,
        Public Property Webservice_URL() As String
            Get
                Return prp_Webservice_URL
            End Get
            Set(value As String)
                prp_Webservice_URL = value
                ' Raised on every assignment, even when the new value equals the old one. It fires
                ' after the field is stored, so a handler that reads Webservice_URL sees the new
                ' value.
                RaiseEvent ev_WebServiceURL_Changed()
            End Set
        End Property
        Private prp_Webservice_LoginName As String
        ' User login name,
        Public Property Webservice_LoginName() As String
            Get
                Return prp_Webservice_LoginName
            End Get
            Set(value As String)
                prp_Webservice_LoginName = value
            End Set
        End Property
        Private prp_Webservice_LoginPassword As String
        ' User password,
        Public Property Webservice_LoginPassword() As String
            Get
                Return prp_Webservice_LoginPassword
            End Get
            Set(value As String)
                prp_Webservice_LoginPassword = value
            End Set
        End Property
        ''' <summary>
        ''' Copied as text to and from the Stock element; it has no link to the StockList records
        ''' further down.
        ''' </summary>
        Private prp_Webservice_Stock As String
        ' Stock name for download,
        Public Property Webservice_Stock() As String
            Get
                Return prp_Webservice_Stock
            End Get
            Set(value As String)
                prp_Webservice_Stock = value
            End Set
        End Property
        ''' <summary>
        ''' Kept as text, not Boolean; Load and Save copy the element's inner XML unchanged.
        ''' </summary>
        Private prp_Webservice_XMLCommunication As String
        ' True/False Information about XML type data,
        Public Property Webservice_XMLCommunication() As String
            Get
                Return prp_Webservice_XMLCommunication
            End Get
            Set(value As String)
                prp_Webservice_XMLCommunication = value
            End Set
        End Property
        ''' <summary>
        ''' Copied as text to and from the CompanyBranch element inside WebService, not inside
        ''' CompanySettings.
        ''' </summary>
        Private prp_CompanyBranch As String
        Public Property CompanyBranch() As String
            Get
                Return prp_CompanyBranch
            End Get
            Set(value As String)
                prp_CompanyBranch = value
            End Set
        End Property
        ''' <summary>
        ''' Load accepts only "1" through "4" from the file and maps anything else to 1. Before Load
        ''' it is 0.
        ''' </summary>
        Private prp_Price_Level As Int32
        Public Property Price_Level() As Int32
            Get
                Return prp_Price_Level
            End Get
            Set(value As Int32)
                prp_Price_Level = value
            End Set
        End Property
        ''' <summary>
        ''' Load changes it only for "0" or "1". Any other text keeps the previous value, which is
        ''' False after construction.
        ''' </summary>
        Private prp_EnterAmountManually As Boolean
        ' True or false,
        Public Property EnterAmountManually() As Boolean
            Get
                Return prp_EnterAmountManually
            End Get
            Set(value As Boolean)
                prp_EnterAmountManually = value
            End Set
        End Property
        ''' <summary>
        ''' Defaults to True, and Load switches it off only for an exact "0" in the Keyboard
        ''' element.
        ''' </summary>
        Private prp_Keyboard_Show As Boolean = True
        ' True or false,
        Public Property Keyboard_show() As Boolean
            Get
                Return prp_Keyboard_Show
            End Get
            Set(value As Boolean)
                prp_Keyboard_Show = value
            End Set
        End Property

        ''' <summary>
        ''' Backing value that the getter overwrites on every read, so a number stored by the setter
        ''' is not what the next read returns.
        ''' </summary>
        Private prp_OrdersShowDate As Int32
        ''' <summary>Obdobie zobrazovania objednavok.</summary>
        Public Property OrdersShowDate() As Int32
            Get
                ' Maps the display text to a number of days by exact string match: "Všetky" gives
                ' -1, "5 mesiacov" 155, "1 mesiac" 31, "7 dní" 7 and "1 deň" 1. A text with an
                ' extra space, for example, matches none of these.
                Dim result As Int32 = 0
                If Me.OrdersShowText = "Všetky" Then
                    result = -1
                    prp_OrdersShowDate = result
                    Return prp_OrdersShowDate
                ElseIf Me.OrdersShowText = "5 mesiacov" Then
                    result = 155
                    prp_OrdersShowDate = result
                    Return prp_OrdersShowDate
                ElseIf Me.OrdersShowText = "1 mesiac" Then
                    result = 31
                    prp_OrdersShowDate = result
                    Return prp_OrdersShowDate
                ElseIf Me.OrdersShowText = "7 dní" Then
                    result = 7
                    prp_OrdersShowDate = result
                    Return prp_OrdersShowDate
                ElseIf Me.OrdersShowText = "1 deň" Then
                    result = 1
                    prp_OrdersShowDate = result
                    Return prp_OrdersShowDate
                Else
                    ' Any other text, including Nothing before Load sets OrdersShowText, yields
                    ' 31, the same as "1 mesiac".
                    result = 31
                    prp_OrdersShowDate = result
                    Return prp_OrdersShowDate
                End If
            End Get
            Set(value As Int32)
                ' The stored number lasts only until the next read, because the getter recomputes
                ' it from OrdersShowText.
                prp_OrdersShowDate = value
            End Set
        End Property

        ''' <summary>
        ''' Load copies it unchanged from the OrdersShowText element. It is the only input the
        ''' OrdersShowDate getter uses.
        ''' </summary>
        Private prp_OrdersShowText As String
        ''' <summary>String napr. 5 mesiacov, 1 mesiac, 7 dní, 1 deň.</summary>
        Public Property OrdersShowText() As String
            Get
                Return prp_OrdersShowText
            End Get
            Set(value As String)
                prp_OrdersShowText = value
            End Set
        End Property

        ''' <summary>
        ''' Stored in the file as "1" or "0" under ShowCompletedOrders; Load changes it only for
        ''' those two texts.
        ''' </summary>
        Private prp_ShowCompletedOrders As Boolean
        ''' <summary>Indikator zobrazovania uzavretych objednavok.</summary>
        Public Property ShowCompletedOrders() As Boolean
            Get
                Return prp_ShowCompletedOrders
            End Get
            Set(value As Boolean)
                prp_ShowCompletedOrders = value
            End Set
        End Property

        ''' <summary>
        ''' Stored in the file as "1" or "0" under ShowCashRegisterCode, using the same rule as
        ''' ShowCompletedOrders.
        ''' </summary>
        Private prp_ShowCRCode As Boolean
        ''' <summary>Indikator zobrazovania endkodu prepisu v objednavkach.</summary>
        Public Property ShowCRCode() As Boolean
            Get
                Return prp_ShowCRCode
            End Get
            Set(value As Boolean)
                prp_ShowCRCode = value
            End Set
        End Property

        ''' <summary>
        ''' Not read or written by Load or Save, so it holds a value only for the lifetime of this
        ''' instance.
        ''' </summary>
        Private prp_LastSearchString As String
        ' which has been searched for last time
        Public Property LastSearchString() As String
            Get
                Return prp_LastSearchString
            End Get
            Set(value As String)
                prp_LastSearchString = value
            End Set
        End Property
    End Class
#End Region

#Region "Company settings"

    ''' <summary>
    ''' Created by the constructor and exposed read-only. Load fills its fields from the Company*
    ''' elements and from MovementDocumentType_ReleaseNote.
    ''' </summary>
    Private prp_Company As cls_Company = Nothing
    ''' <summary>Company info settings.</summary>
    Public ReadOnly Property Company() As cls_Company
        Get
            Return prp_Company
        End Get
    End Property
    ''' <summary>
    ''' Company identity fields. Every string starts as String.Empty, so a fresh instance has no
    ''' Nothing values in its string fields.
    ''' </summary>
    Public Class cls_Company
        Private prp_Name As String = String.Empty
        Private prp_Street As String = String.Empty
        Private prp_PostalCode As String = String.Empty
        Private prp_City As String = String.Empty
        Private prp_Region As String = String.Empty
        Private prp_PhoneNumber As String = String.Empty
        Private prp_Email As String = String.Empty
        Private prp_Fax As String = String.Empty
        Private prp_Web As String = String.Empty
        Private prp_IdentificationNumber As String = String.Empty
        Private prp_IdentificationNumber_Tax As String = String.Empty
        Private prp_IdentificationNumber_VAT As String = String.Empty
        ''' <summary>
        ''' Signed byte, so a value read from the file must fit -128 to 127. It defaults to 0.
        ''' </summary>
        Private prp_PriceRounding_WithVAT As SByte
        ''' <summary>
        ''' Read from and written to the MovementDocumentType_ReleaseNote element, which Save places
        ''' last inside CompanySettings.
        ''' </summary>
        Private prp_MovementDocument_Type_Name As String = String.Empty

        Public Property Name() As String
            Get
                Return prp_Name
            End Get
            Set(value As String)
                prp_Name = value
            End Set
        End Property
        Public Property Street() As String
            Get
                Return prp_Street
            End Get
            Set(value As String)
                prp_Street = value
            End Set
        End Property
        Public Property PostalCode() As String
            Get
                Return prp_PostalCode
            End Get
            Set(value As String)
                prp_PostalCode = value
            End Set
        End Property
        Public Property City() As String
            Get
                Return prp_City
            End Get
            Set(value As String)
                prp_City = value
            End Set
        End Property
        Public Property Region() As String
            Get
                Return prp_Region
            End Get
            Set(value As String)
                prp_Region = value
            End Set
        End Property
        Public Property PhoneNumber() As String
            Get
                Return prp_PhoneNumber
            End Get
            Set(value As String)
                prp_PhoneNumber = value
            End Set
        End Property
        Public Property Email() As String
            Get
                Return prp_Email
            End Get
            Set(value As String)
                prp_Email = value
            End Set
        End Property
        Public Property Fax() As String
            Get
                Return prp_Fax
            End Get
            Set(value As String)
                prp_Fax = value
            End Set
        End Property
        Public Property Web() As String
            Get
                Return prp_Web
            End Get
            Set(value As String)
                prp_Web = value
            End Set
        End Property
        Public Property IdentificationNumber() As String
            Get
                Return prp_IdentificationNumber
            End Get
            Set(value As String)
                prp_IdentificationNumber = value
            End Set
        End Property
        Public Property IdentificationNumber_Tax() As String
            Get
                Return prp_IdentificationNumber_Tax
            End Get
            Set(value As String)
                prp_IdentificationNumber_Tax = value
            End Set
        End Property
        Public Property IdentificationNumber_VAT() As String
            Get
                Return prp_IdentificationNumber_VAT
            End Get
            Set(value As String)
                prp_IdentificationNumber_VAT = value
            End Set
        End Property
        Public Property PriceRounding_WithVAT() As SByte
            Get
                Return prp_PriceRounding_WithVAT
            End Get
            Set(value As SByte)
                prp_PriceRounding_WithVAT = value
            End Set
        End Property

        Public Property MovementDocument_Type_Name() As String
            Get
                Return prp_MovementDocument_Type_Name
            End Get
            Set(value As String)
                prp_MovementDocument_Type_Name = value
            End Set
        End Property


    End Class

    ''' <summary>
    ''' Created by the constructor. Neither Load nor Save touches it, so its Name stays empty unless
    ''' other code sets it.
    ''' </summary>
    Private prp_CashRegister As cls_CashRegister = Nothing
    ''' <summary>Pokladnica nastavenie, nazov pokladnice.</summary>
    Public ReadOnly Property CashRegister() As cls_CashRegister
        Get
            Return prp_CashRegister
        End Get
    End Property
    ''' <summary>
    ''' Holds only a name, which starts empty and is not stored in the settings file.
    ''' </summary>
    Public Class cls_CashRegister
        Private prp_Name As String

        ''' <summary>
        ''' Gives a fresh instance an empty name rather than Nothing.
        ''' </summary>
        Public Sub New()
            prp_Name = String.Empty
        End Sub
        ''' <summary>Cislo registracnej pokladnice.</summary>
        Public Property Name() As String
            Get
                Return prp_Name
            End Get
            Set(value As String)
                prp_Name = value
            End Set
        End Property
    End Class

#End Region

    ''' <summary>
    ''' Exposed read-only: the instance stays the same, but its StockList can be replaced through
    ''' the list setter.
    ''' </summary>
    Private prp_OBERON_Stocks As cls_OBERON_Stocks = Nothing
    ''' <summary>Vsetky Dostupne Obchody verejne.</summary>
    Public ReadOnly Property OBERON_Stocks() As cls_OBERON_Stocks
        Get
            Return prp_OBERON_Stocks
        End Get
    End Property
    ''' <summary>
    ''' Wraps a list of stock records. Neither Load nor Save touches it, so its content comes only
    ''' from callers.
    ''' </summary>
    Public Class cls_OBERON_Stocks
        ''' <summary>
        ''' Starts as an empty list, so callers can add records without creating one first. The
        ''' setter can still replace it with any list or with Nothing.
        ''' </summary>
        Private prp_StockList As List(Of cls_OBERON_Stock) = New List(Of cls_OBERON_Stock)
        ''' <summary>
        ''' Name and ID of one stock, both kept as text and both empty until set.
        ''' </summary>
        Public Class cls_OBERON_Stock
            Private prp_Name As String = String.Empty
            Private prp_IDNum As String = String.Empty

            ''' <summary>Nazov Obchodu.</summary>
            Public Property Name() As String
                Get
                    Return prp_Name
                End Get
                Set(value As String)
                    prp_Name = value
                End Set
            End Property
            ''' <summary>ID cislo obchodu.</summary>
            Public Property IDNum() As String
                Get
                    Return prp_IDNum
                End Get
                Set(value As String)
                    prp_IDNum = value
                End Set
            End Property
        End Class
        ''' <summary>Vsetky obchody, ktore su dostupne na zober tovar. Ziskane z Web Service server.</summary>
        Public Property StockList() As List(Of cls_OBERON_Stock)
            Get
                Return prp_StockList
            End Get
            Set(value As List(Of cls_OBERON_Stock))
                prp_StockList = value
            End Set
        End Property
    End Class
    ''' <summary>
    ''' Separate from StockList: the constructor gives it a new empty record that is not an element
    ''' of the list, and Load and Save leave it alone.
    ''' </summary>
    Private prp_OBERON_Stock As cls_OBERON_Stocks.cls_OBERON_Stock = Nothing
    ''' <summary>Vyber z medzi nacitanych obchodov, ten ktory je dostupny z Web Services Server.</summary>
    Public ReadOnly Property OBERON_Stock() As cls_OBERON_Stocks.cls_OBERON_Stock
        Get
            Return prp_OBERON_Stock
        End Get
    End Property

    ''' <summary>
    ''' Creates every nested object, so the read-only properties return usable instances and Load
    ''' can assign fields through Communication and Company without creating them.
    ''' </summary>
    Public Sub New()
        ' With Resume Next, a creation that raised an error would be skipped and that one property
        ' would stay Nothing, while the later objects are still created.
        On Error Resume Next
        prp_Communication = New cls_Communication
        prp_Company = New cls_Company
        prp_CashRegister = New cls_CashRegister
        prp_OBERON_Stocks = New cls_OBERON_Stocks
        prp_OBERON_Stock = New cls_OBERON_Stocks.cls_OBERON_Stock
    End Sub

    ''' <summary>
    ''' Starts from the result of GetDefault. When the settings file exists, it streams through the
    ''' file and copies each recognised element into the nested objects or the key-code variables.
    ''' Elements missing from the file leave the current values, so the constructor defaults apply
    ''' on first run. Container elements such as Data, WebService, CompanySettings and KeyBindings
    ''' match no name and are entered by the next Read.
    ''' </summary>
    Public Function Load() As ZalvonoException
        ' A statement that raises an error is skipped and execution continues with the next one.
        ' For example, non-numeric text in PriceRounding_WithVAT leaves that setting unchanged,
        ' and the rest of the file is still read.
        On Error Resume Next
        Dim result As ZalvonoException = GetDefault()


        ' GetPath has no trailing separator, so the backslash is added here. With no file, nothing
        ' is read and the current values remain.
        If System.IO.File.Exists(GetPath & "\ELMELIASale_Settings.xml") Then
            ' The reader holds the file open until the Close call after the loop.
            Dim updatesDoc As Xml.XmlReader = New Xml.XmlTextReader(GetPath & "\ELMELIASale_Settings.xml")
            ' Setting XmlResolver to Nothing stops the reader from resolving external resources,
            ' such as DTDs or entities, that the file refers to.
            DirectCast(updatesDoc, Xml.XmlTextReader).XmlResolver = Nothing
            ' Read visits every node in document order, including whitespace, comments and end
            ' tags; only Element nodes are examined below.
            While updatesDoc.Read()
                Select Case updatesDoc.NodeType
                    Case Xml.XmlNodeType.Element
                        ' The If blocks are independent, not an ElseIf chain, and each
                        ' ReadInnerXml moves the reader past the element's end tag. The later
                        ' checks in the same pass then test that following node. In the indented
                        ' file Save writes, that node is whitespace, whose name is empty.
                        If updatesDoc.Name = "Price" Then
                            Dim templatePrice As String = Nothing
                            templatePrice = updatesDoc.ReadInnerXml().ToString()

                            ' Exact text match: "2" gives level 2, while " 2", "5" or an empty
                            ' element all reach the Else branch and give 1.
                            If templatePrice = "1" Then
                                Me.Communication.Price_Level = 1
                            ElseIf templatePrice = "2" Then
                                Me.Communication.Price_Level = 2
                            ElseIf templatePrice = "3" Then
                                Me.Communication.Price_Level = 3
                            ElseIf templatePrice = "4" Then
                                Me.Communication.Price_Level = 4
                            Else
                                Me.Communication.Price_Level = 1
                            End If
                        End If
                        ' Only "0" or "1" changes EnterAmountManually; any other text keeps the
                        ' previous value.
                        If updatesDoc.Name = "AmountMethod" Then
                            Dim templateAmountM As String = ""
                            templateAmountM = updatesDoc.ReadInnerXml().ToString()
                            If templateAmountM = "0" Then
                                Me.Communication.EnterAmountManually = False
                            ElseIf templateAmountM = "1" Then
                                Me.Communication.EnterAmountManually = True
                            End If
                        End If
                        If updatesDoc.Name = "Keyboard" Then
                            ' Parameter showing or not showing keyboard in order template.
                            Dim pTemplate As String = ""
                            pTemplate = updatesDoc.ReadInnerXml().ToString()
                            ' Only an exact "0" hides the keyboard; "1", an empty element or any
                            ' other text shows it.
                            If pTemplate = "0" Then
                                Me.Communication.Keyboard_show = False
                            ElseIf pTemplate = "1" Then
                                Me.Communication.Keyboard_show = True
                            Else
                                Me.Communication.Keyboard_show = True
                            End If
                        End If
                        ' Matches only the login-name element. The company name uses the separate
                        ' CompanyName element, so the two names cannot be confused.
                        If updatesDoc.Name = "Name" Then
                            Me.Communication.Webservice_LoginName = updatesDoc.ReadInnerXml().ToString()
                        End If
                        If updatesDoc.Name = "PW" Then
                            Me.Communication.Webservice_LoginPassword = updatesDoc.ReadInnerXml().ToString()
                        End If
                        ' Assigning the URL raises ev_WebServiceURL_Changed while Load is still in
                        ' the middle of reading the file.
                        If updatesDoc.Name = "URL" Then
                            Me.Communication.Webservice_URL = updatesDoc.ReadInnerXml().ToString()
                        End If
                        If updatesDoc.Name = "XMLCommunication" Then
                            Me.Communication.Webservice_XMLCommunication = updatesDoc.ReadInnerXml().ToString()
                        End If
                        If updatesDoc.Name = "CompanyBranch" Then
                            Me.Communication.CompanyBranch = updatesDoc.ReadInnerXml.ToString
                        End If
                        ' OrdersShowDate is derived from this text on each read, so the file does
                        ' not store a day count.
                        If updatesDoc.Name = "OrdersShowText" Then
                            Me.Communication.OrdersShowText = updatesDoc.ReadInnerXml.ToString
                        End If
                        ' As with AmountMethod, text other than "0" or "1" keeps the current
                        ' value.
                        If updatesDoc.Name = "ShowCompletedOrders" Then
                            Dim strVal As String = ""
                            strVal = updatesDoc.ReadInnerXml.ToString
                            If strVal = "0" Then
                                Me.Communication.ShowCompletedOrders = False
                            ElseIf strVal = "1" Then
                                Me.Communication.ShowCompletedOrders = True
                            End If
                        End If
                        If updatesDoc.Name = "ShowCashRegisterCode" Then
                            Dim strVal As String = ""
                            strVal = updatesDoc.ReadInnerXml.ToString
                            If strVal = "0" Then
                                Me.Communication.ShowCRCode = False
                            ElseIf strVal = "1" Then
                                Me.Communication.ShowCRCode = True
                            End If
                        End If
                        If updatesDoc.Name = "Stock" Then
                            Me.Communication.Webservice_Stock = updatesDoc.ReadInnerXml().ToString()
                        End If
                        ' Load finds this element by name wherever it appears; Save writes it at
                        ' the end of CompanySettings.
                        If updatesDoc.Name = "MovementDocumentType_ReleaseNote" Then ' Dokument Prevodky.
                            Me.Company.MovementDocument_Type_Name = updatesDoc.ReadInnerXml().ToString()
                        End If
                        If updatesDoc.Name = "CompanyName" Then
                            Me.Company.Name = updatesDoc.ReadInnerXml().ToString()
                        End If
                        If updatesDoc.Name = "CompanyCity" Then
                            Me.Company.City = updatesDoc.ReadInnerXml().ToString()
                        End If
                        If updatesDoc.Name = "CompanyStreet" Then
                            Me.Company.Street = updatesDoc.ReadInnerXml().ToString()
                        End If
                        If updatesDoc.Name = "CompanyPSC" Then
                            Me.Company.PostalCode = updatesDoc.ReadInnerXml().ToString()
                        End If
                        If updatesDoc.Name = "CompanyRegion" Then
                            Me.Company.Region = updatesDoc.ReadInnerXml().ToString()
                        End If
                        If updatesDoc.Name = "CompanyICO" Then
                            Me.Company.IdentificationNumber = updatesDoc.ReadInnerXml().ToString()
                        End If
                        If updatesDoc.Name = "CompanyDIC" Then
                            Me.Company.IdentificationNumber_Tax = updatesDoc.ReadInnerXml().ToString()
                        End If
                        If updatesDoc.Name = "CompanyICDPH" Then
                            Me.Company.IdentificationNumber_VAT = updatesDoc.ReadInnerXml().ToString()
                        End If
                        If updatesDoc.Name = "PriceRounding_WithVAT" Then
                            ' CType from String to SByte parses the text as a number. Text that is
                            ' not numeric, or that falls outside -128 to 127, raises an error, so
                            ' the statement is skipped and the previous value stays.
                            Me.Company.PriceRounding_WithVAT = CType(updatesDoc.ReadInnerXml().ToString(), System.SByte)
                        End If
                        ' typ klasicky 
                        Dim strValue As String = String.Empty
                        ' Klavesnica.
                        If updatesDoc.Name = "KeyCode_Enter" Then
                            strValue = String.Empty
                            strValue = updatesDoc.ReadInnerXml.ToString
                            ' An empty element leaves the key code unchanged instead of converting
                            ' empty text. A non-numeric value fails the Int32 conversion and that
                            ' assignment is skipped.
                            If strValue <> String.Empty Then
                                ' Writes straight into a variable this class does not declare, so
                                ' the new key code applies wherever that variable is read, not
                                ' only through this object.
                                APP_KEYCODE_ENTER = CType(strValue, System.Int32)
                            End If
                        End If
                        If updatesDoc.Name = "KeyCode_ESC" Then
                            strValue = String.Empty
                            strValue = updatesDoc.ReadInnerXml.ToString
                            If strValue <> String.Empty Then
                                APP_KEYCODE_ESC = CType(strValue, System.Int32)
                            End If
                        End If
                        If updatesDoc.Name = "KeyCode_CallUp" Then
                            strValue = String.Empty
                            strValue = updatesDoc.ReadInnerXml.ToString
                            If strValue <> String.Empty Then
                                APP_KEYCODE_CALLUP = CType(strValue, System.Int32)
                            End If
                        End If
                End Select
            End While
            ' Closing releases the file handle, so Save can later delete and recreate the same
            ' file.
            updatesDoc.Close()
        End If
        ' Set no matter what was read; errors skipped by Resume Next do not change it.
        result.Result = True
        Return result
    End Function

    ''' <summary>
    ''' Writes every file-backed setting, replacing any existing file. The element names match those
    ''' Load tests for, and Data holds WebService, CompanySettings and KeyBindings in that order.
    ''' </summary>
    Public Function Save() As ZalvonoException
        ' A statement that raises an error is skipped, and writing continues with the next
        ' statement.
        On Error Resume Next
        Dim result As ZalvonoException = GetDefault()


        ' Both branches write the same document; the Else branch only deletes the old file first.
        ' Any change to the file layout has to be made in both branches.
        If Not System.IO.File.Exists(GetPath & "\ELMELIASale_Settings.xml") Then
            Dim xmlWriteSettings As New Xml.XmlWriterSettings()
            ' Indentation puts whitespace nodes between elements. Load's reader visits them but
            ' ignores them, because they are not Element nodes.
            xmlWriteSettings.Indent = True
            ' The writer keeps the file open until the Close call at the end of this block, which
            ' flushes the output.
            Dim updatesDoc As Xml.XmlWriter = Xml.XmlWriter.Create(GetPath & "\ELMELIASale_Settings.xml", xmlWriteSettings)
            With updatesDoc
                .WriteStartDocument()
                .WriteComment("XML Communication Settings.")

                ' Root element. Load finds elements only by name, so the nesting does not affect
                ' reading, but each start element here is closed in the same order it was opened.
                .WriteStartElement("Data")
                ' webovej sluzby
                .WriteComment("Údaje webovej služby.")
                ' Groups the Communication values. Its matching WriteEndElement comes right after
                ' the Stock element.
                .WriteStartElement("WebService")
                .WriteStartElement("Price")
                ' Written as the integer. A level of 0 before any Load is therefore saved as "0",
                ' which Load reads back as 1.
                .WriteString(Me.Communication.Price_Level.ToString())
                .WriteEndElement()
                ' Written as "1" or "0", the only two values Load recognises for this element.
                .WriteStartElement("AmountMethod")
                If Me.Communication.EnterAmountManually = True Then
                    .WriteString("1")
                ElseIf Me.Communication.EnterAmountManually = False Then
                    .WriteString("0")
                End If
                .WriteEndElement()
                .WriteStartElement("Keyboard")
                If Me.Communication.Keyboard_show = True Then
                    .WriteString("1")
                ElseIf Me.Communication.Keyboard_show = False Then
                    .WriteString("0")
                Else
                    .WriteString("1")
                End If
                .WriteEndElement()
                .WriteStartElement("URL")
                If Me.Communication.Webservice_URL IsNot String.Empty Then
                    .WriteString(Me.Communication.Webservice_URL.ToString())
                End If
                .WriteEndElement()
                .WriteStartElement("Name")
                .WriteString(Me.Communication.Webservice_LoginName.ToString())
                .WriteEndElement()
                .WriteStartElement("PW")
                .WriteString(Me.Communication.Webservice_LoginPassword.ToString())
                .WriteEndElement()
                .WriteStartElement("XMLCommunication")
                .WriteString(Me.Communication.Webservice_XMLCommunication.ToString())
                .WriteEndElement()
                .WriteStartElement("CompanyBranch")
                .WriteString(Me.Communication.CompanyBranch.ToString())
                .WriteEndElement()
                .WriteStartElement("OrdersShowText")
                .WriteString(Me.Communication.OrdersShowText.ToString())
                .WriteEndElement()
                .WriteStartElement("ShowCompletedOrders")
                ' Boolean flags are stored as "1" or "0" to match the exact comparisons in Load.
                If Me.Communication.ShowCompletedOrders Then
                    .WriteString("1")
                Else
                    .WriteString("0")
                End If
                .WriteEndElement()
                .WriteStartElement("ShowCashRegisterCode")
                If Me.Communication.ShowCRCode Then
                    .WriteString("1")
                Else
                    .WriteString("0")
                End If
                .WriteEndElement()
                .WriteStartElement("Stock")
                .WriteString(Me.Communication.Webservice_Stock.ToString())
                .WriteEndElement()
                ' Closes WebService, so the next comment and CompanySettings become its siblings
                ' under Data.
                .WriteEndElement()

                .WriteComment("Údaje o firme.")
                ' Groups the company fields. These element names must stay the same as the names
                ' Load tests, for example CompanyPSC for PostalCode.
                .WriteStartElement("CompanySettings")
                .WriteStartElement("CompanyName")
                .WriteString(Me.Company.Name.ToString())
                .WriteEndElement()
                .WriteStartElement("CompanyStreet")
                .WriteString(Me.Company.Street.ToString())
                .WriteEndElement()
                .WriteStartElement("CompanyCity")
                .WriteString(Me.Company.City.ToString())
                .WriteEndElement()
                .WriteStartElement("CompanyPSC")
                .WriteString(Me.Company.PostalCode.ToString())
                .WriteEndElement()
                .WriteStartElement("CompanyRegion")
                .WriteString(Me.Company.Region.ToString())
                .WriteEndElement()
                .WriteStartElement("CompanyICO")
                .WriteString(Me.Company.IdentificationNumber.ToString())
                .WriteEndElement()
                .WriteStartElement("CompanyDIC")
                .WriteString(Me.Company.IdentificationNumber_Tax.ToString())
                .WriteEndElement()
                .WriteStartElement("CompanyICDPH")
                .WriteString(Me.Company.IdentificationNumber_VAT.ToString())
                .WriteEndElement()
                .WriteStartElement("PriceRounding_WithVAT")
                ' SByte.ToString writes plain digits such as "-2" or "5", which the CType in Load
                ' parses back.
                .WriteString(Me.Company.PriceRounding_WithVAT.ToString())
                .WriteEndElement()
                .WriteStartElement("MovementDocumentType_ReleaseNote")
                .WriteString(Me.Company.MovementDocument_Type_Name.ToString())
                .WriteEndElement()
                .WriteEndElement()

                .WriteComment("Key bindings settings.")
                ' Key codes come from the same variables Load assigns, so a value read from the
                ' file is written back unchanged by a later Save.
                .WriteStartElement("KeyBindings")
                .WriteStartElement("KeyCode_Enter")
                .WriteString(APP_KEYCODE_ENTER.ToString)
                .WriteEndElement()
                .WriteStartElement("KeyCode_ESC")
                .WriteString(APP_KEYCODE_ESC.ToString)
                .WriteEndElement()
                .WriteStartElement("KeyCode_CallUp")
                .WriteString(APP_KEYCODE_CALLUP.ToString)
                .WriteEndElement()
                .WriteEndElement()


                ' Data has no explicit end call; WriteEndDocument closes any element still open,
                ' which here is Data.
                .WriteEndDocument()
                ' Close flushes the buffered output and releases the file, so a later Load or Save
                ' can open it.
                .Close()
            End With
        Else
            ' The existing file is removed first; Create then writes a new file at the same path.
            IO.File.Delete(GetPath & "\ELMELIASale_Settings.xml")
            Dim xmlWriteSettings As New Xml.XmlWriterSettings()
            xmlWriteSettings.Indent = True
            Dim updatesDoc As Xml.XmlWriter = Xml.XmlWriter.Create(GetPath & "\ELMELIASale_Settings.xml", xmlWriteSettings)
            With updatesDoc
                .WriteStartDocument()
                .WriteComment("XML Communication Settings.")

                .WriteStartElement("Data")
                ' webovej sluzby
                .WriteComment("Údaje webovej služby.")
                .WriteStartElement("WebService")
                .WriteStartElement("Price")
                .WriteString(Me.Communication.Price_Level.ToString())
                .WriteEndElement()
                .WriteStartElement("AmountMethod")
                If Me.Communication.EnterAmountManually = True Then
                    .WriteString("1")
                ElseIf Me.Communication.EnterAmountManually = False Then
                    .WriteString("0")
                End If
                .WriteEndElement()
                .WriteStartElement("Keyboard")
                If Me.Communication.Keyboard_show = True Then
                    .WriteString("1")
                ElseIf Me.Communication.Keyboard_show = False Then
                    .WriteString("0")
                Else
                    .WriteString("1")
                End If
                .WriteEndElement()
                .WriteStartElement("URL")
                If Me.Communication.Webservice_URL IsNot String.Empty Then
                    .WriteString(Me.Communication.Webservice_URL.ToString())
                End If
                .WriteEndElement()
                .WriteStartElement("Name")
                .WriteString(Me.Communication.Webservice_LoginName.ToString())
                .WriteEndElement()
                .WriteStartElement("PW")
                .WriteString(Me.Communication.Webservice_LoginPassword.ToString())
                .WriteEndElement()
                .WriteStartElement("XMLCommunication")
                .WriteString(Me.Communication.Webservice_XMLCommunication.ToString())
                .WriteEndElement()
                .WriteStartElement("CompanyBranch")
                .WriteString(Me.Communication.CompanyBranch.ToString())
                .WriteEndElement()
                .WriteStartElement("OrdersShowText")
                .WriteString(Me.Communication.OrdersShowText.ToString())
                .WriteEndElement()
                .WriteStartElement("ShowCompletedOrders")
                If Me.Communication.ShowCompletedOrders Then
                    .WriteString("1")
                Else
                    .WriteString("0")
                End If
                .WriteEndElement()
                .WriteStartElement("ShowCashRegisterCode")
                If Me.Communication.ShowCRCode Then
                    .WriteString("1")
                Else
                    .WriteString("0")
                End If
                .WriteEndElement()
                .WriteStartElement("Stock")
                .WriteString(Me.Communication.Webservice_Stock.ToString())
                .WriteEndElement()
                .WriteEndElement()

                .WriteComment("Údaje o firme.")
                .WriteStartElement("CompanySettings")
                .WriteStartElement("CompanyName")
                .WriteString(Me.Company.Name.ToString())
                .WriteEndElement()
                .WriteStartElement("CompanyStreet")
                .WriteString(Me.Company.Street.ToString())
                .WriteEndElement()
                .WriteStartElement("CompanyCity")
                .WriteString(Me.Company.City.ToString())
                .WriteEndElement()
                .WriteStartElement("CompanyPSC")
                .WriteString(Me.Company.PostalCode.ToString())
                .WriteEndElement()
                .WriteStartElement("CompanyRegion")
                .WriteString(Me.Company.Region.ToString())
                .WriteEndElement()
                .WriteStartElement("CompanyICO")
                .WriteString(Me.Company.IdentificationNumber.ToString())
                .WriteEndElement()
                .WriteStartElement("CompanyDIC")
                .WriteString(Me.Company.IdentificationNumber_Tax.ToString())
                .WriteEndElement()
                .WriteStartElement("CompanyICDPH")
                .WriteString(Me.Company.IdentificationNumber_VAT.ToString())
                .WriteEndElement()
                .WriteStartElement("PriceRounding_WithVAT")
                .WriteString(Me.Company.PriceRounding_WithVAT.ToString())
                .WriteEndElement()
                .WriteStartElement("MovementDocumentType_ReleaseNote")
                .WriteString(Me.Company.MovementDocument_Type_Name.ToString())
                .WriteEndElement()
                .WriteEndElement()

                .WriteComment("Key bindings settings.")
                .WriteStartElement("KeyBindings")
                .WriteStartElement("KeyCode_Enter")
                .WriteString(APP_KEYCODE_ENTER.ToString)
                .WriteEndElement()
                .WriteStartElement("KeyCode_ESC")
                .WriteString(APP_KEYCODE_ESC.ToString)
                .WriteEndElement()
                .WriteStartElement("KeyCode_CallUp")
                .WriteString(APP_KEYCODE_CALLUP.ToString)
                .WriteEndElement()
                .WriteEndElement()

                .WriteEndDocument()
                .Close()
            End With
        End If
        ' Same rule as in Load: Result is set to True on the object from GetDefault, and errors
        ' skipped along the way do not change it.
        result.Result = True
        Return result
    End Function

#Region " IDisposable Support "
    ' Detect redundant calls
    Private disposedValue As Boolean = False
    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' The flag guards against running cleanup twice. The disposing branch contains no
        ' statements, so a call only sets the flag.
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        ' Set on every call, so each later call finds the instance already marked as disposed.
        Me.disposedValue = True
    End Sub
#Region " IDisposable Support "
    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Dispose(True)
        ' SuppressFinalize tells the runtime not to run a finalizer for this instance; the class
        ' declares none, so this only follows the standard dispose pattern.
        GC.SuppressFinalize(Me)
    End Sub
#End Region

#End Region

End Class
