' Keeps one XmlDocument and one current parent element, and reads or writes element text and
' attribute values by XPath paths resolved against that parent, converting typed values to and
' from strings on the way. Public methods do not throw; they return a
' mod_Exceptions.ZalvonoException result and also record problems in an internal log that is
' counted and can be printed as text. A caller first gets a document in place with a constructor,
' Initialize or Initialize_New, can narrow the scope with Set_ParentElement or CreateElement, then
' calls the Get_/Set_ methods, and finally calls Save or ToString. Writes to missing elements
' build the missing path when Settings.NotExistingElement_Create is on, which is the default. The
' nested cls_Settings flags control upper-casing, text conversion, CDATA output and element
' creation for every write.
Imports System.Xml
Imports System.IO
Imports System.Text

Imports SolraVo.Basic.Exceptions
Imports SolraVo.Basic.Console_Sub
Imports SolraVo.Basic.Files
Imports SolraVo.Basic.DateAndTime
Imports SolraVo.Basic.Numerics

Namespace XML
''' <summary>
''' Owns no unmanaged resources; Dispose only drops the references to the log, the document and the
''' parent element.
''' </summary>
Public Class XMLElementParser
    Implements IDisposable


    ''' <summary>
    ''' Info entries are never written by the parser itself, only through the public LogItem_Add;
    ''' z_Log_ToString prints an Info entry only when the entry right after it has the requested
    ''' type, so Info works as a heading for the next error or warning.
    ''' </summary>
    Public Enum enm_LogType
        [Info]
        Warning
        [Error]
    End Enum

    ''' <summary>
    ''' Insert_Description treats After as "first child inside the element"; Default and Before both
    ''' put the comment in front of the element inside its parent node.
    ''' </summary>
    Public Enum enm_InsertionPlace
        [Default]
        Before
        After
    End Enum

    ''' <summary>
    ''' Item_NotFound is set as ErrNumber by Get_NodeList when a required path matches no element;
    ''' the other failure paths leave the number at its default.
    ''' </summary>
    Public Enum enm_Error_Numbers
        [Unspecified]
        Item_NotFound
    End Enum

    ''' <summary>
    ''' One log entry; NodeName always starts with the parent element name and a slash, so it is
    ''' never empty.
    ''' </summary>
    Private Structure stc_LogItem
        Public LogType As enm_LogType
        Public Text As String
        Public NodeName As String
    End Structure


#Region " Variables "

    ''' <summary>
    ''' Entries stay in the order they were added; ErrorsClear empties the list and Dispose sets it
    ''' to Nothing.
    ''' </summary>
    Private lc_LogItems As List(Of stc_LogItem)    'Collection for logging messages

    ''' <summary>
    ''' Set by the constructors and Initialize methods, or adopted from a parent element's
    ''' OwnerDocument when still Nothing.
    ''' </summary>
    Private lc_XMLDocument As XmlDocument = Nothing         'XML document.
    ''' <summary>
    ''' Scope for relative XPath lookups, reads and writes; CreateElement and the XPath overload of
    ''' Set_ParentElement move it, and a failed XPath lookup can leave it Nothing.
    ''' </summary>
    Private lc_ParentElement As XmlElement = Nothing         'Parent element
    ''' <summary>
    ''' Used only as the prefix of logged node names; holds the element name or, after the XPath
    ''' overload of Set_ParentElement, the path text that was passed.
    ''' </summary>
    Private lc_ParentElementName As String = String.Empty   'Name of the parent element
    Private lc_XPath As String = String.Empty
    ''' <summary>
    ''' Raised only for Error entries in z_LogItem_Add and reset only by ErrorsClear.
    ''' </summary>
    Private lc_ErrorCount As Integer = 0 'Number of errors
    ''' <summary>
    ''' Raised only for Warning entries; Info entries change neither counter.
    ''' </summary>
    Private lc_WarningCount As Integer = 0     'Number of warnings

    ''' <summary>
    ''' Created in z_New, so every constructor leaves a settings object with the default flags.
    ''' </summary>
    Private prp_Settings As cls_Settings

    ''' <summary>
    ''' Set by Dispose(Boolean) so that a second Dispose call does nothing more.
    ''' </summary>
    Private disposedValue As Boolean = False        ' To detect redundant calls

#End Region

#Region " Properties "

    ''' <summary>
    ''' Vrati True ak je nastavena XML struktura v objekte.
    ''' </summary>
    Public ReadOnly Property isInitialized() As Boolean
        Get
            ' Because And evaluates both sides, the result is True when either the document or the
            ' parent element is set; a parser built from an element alone reports itself
            ' initialized.
            Return Not (Me.XML_Document Is Nothing And Me.Parent_Element Is Nothing)
        End Get
    End Property

    ''' <summary>
    ''' Returns the live settings object, so changes made through it affect every later read and
    ''' write of this parser.
    ''' </summary>
    Public ReadOnly Property Settings() As cls_Settings
        Get
            Return prp_Settings
        End Get
    End Property


    ''' <summary>
    ''' Number of Error entries logged since construction or the last ErrorsClear.
    ''' </summary>
    Public ReadOnly Property Error_Count() As Integer
        Get
            Return lc_ErrorCount
        End Get
    End Property


    ''' <summary>
    ''' Number of Warning entries logged since construction or the last ErrorsClear.
    ''' </summary>
    Public ReadOnly Property Warning_Count() As Integer
        Get
            Return lc_WarningCount
        End Get
    End Property

    ''' <summary>
    ''' The element that relative paths are resolved against; Nothing means lookups start at the
    ''' document.
    ''' </summary>
    Public ReadOnly Property Parent_Element() As XmlElement
        Get
            Return lc_ParentElement
        End Get
    End Property

    ''' <summary>
    ''' The document that Save, ToString and element creation work on.
    ''' </summary>
    Public ReadOnly Property XML_Document() As XmlDocument
        Get
            Return lc_XMLDocument
        End Get
    End Property

#End Region


#Region " Constructor "

    ''' <summary>
    ''' Leaves document and parent Nothing; Initialize or Initialize_New must run before any read or
    ''' write.
    ''' </summary>
    Public Sub New()

        MyBase.New()
        ' prida kod pre inicializaci triedy instancia
        Me.z_New()
    End Sub

    ''' <summary>
    ''' The document is assigned before Set_ParentElement runs, so that method keeps it instead of
    ''' replacing it with the element's OwnerDocument.
    ''' </summary>
    Public Sub New(ByRef u_XMLDocument As XmlDocument, ByVal u_ParentXmlElement As XmlElement)

        MyBase.New()

        ' prida kod pre inicializaci triedy instancia
        Me.z_New()
        lc_XMLDocument = u_XMLDocument
        Me.Set_ParentElement(u_ParentXmlElement)
    End Sub


    ''' <summary>
    ''' The document must be stored first, since the XPath overload of Set_ParentElement fails when
    ''' both document and parent are Nothing; with no parent yet the path is searched in the whole
    ''' document.
    ''' </summary>
    Public Sub New(ByRef u_XMLDocument As XmlDocument, ByVal u_ParentXmlElementXPath As String)

        MyBase.New()

        ' prida kod pre inicializaci triedy instancia
        Me.z_New()
        lc_XMLDocument = u_XMLDocument
        Me.Set_ParentElement(u_ParentXmlElementXPath)
    End Sub


    ''' <summary>
    ''' Only the document is stored; lookups then run against the whole document until a parent
    ''' element is set.
    ''' </summary>
    Public Sub New(ByRef u_XMLDocument As XmlDocument)

        MyBase.New()

        ' prida kod pre inicializaci triedy instancia
        Me.z_New()
        lc_XMLDocument = u_XMLDocument
    End Sub

    ''' <summary>
    ''' The document is taken from the element's OwnerDocument inside Set_ParentElement.
    ''' </summary>
    Public Sub New(ByVal u_ParentXmlElement As XmlElement)

        MyBase.New()

        ' prida kod pre inicializaci triedy instancia
        Me.z_New()
        Me.Set_ParentElement(u_ParentXmlElement)
    End Sub

    ''' <summary>
    ''' Runs first in every constructor so the log list and settings exist before Set_ParentElement
    ''' may log into them.
    ''' </summary>
    Private Sub z_New()
        On Error Resume Next
        lc_LogItems = New List(Of stc_LogItem)
        prp_Settings = New cls_Settings
    End Sub

#End Region


#Region " Public Operations "

    ''' <summary>
    ''' Replaces any current document with a new one holding an XML declaration and one root element
    ''' named u_RootElementName, and makes that root the parent element; an empty or blank name
    ''' returns a failure before anything is replaced.
    ''' </summary>
    Public Function Initialize_New(ByVal u_RootElementName As String, Optional ByVal u_ReinitializeNamespace As Boolean = False) As mod_Exceptions.ZalvonoException
        'Inicializácia dokumentu XML ktorý nemá definovaný obsah

        On Error Resume Next
        ' Starts as the default result, whose Result stays False until the last step succeeds.
        Dim objResult As mod_Exceptions.ZalvonoException = mod_Exceptions.GetDefault
        'DEFINICIA deklaracie
        Dim u_XMLDeclaration As XmlDeclaration

        ' Stored before validation so that log prefixes use the requested root name.
        lc_ParentElementName = u_RootElementName

        ' A name of only spaces, such as "   ", fails here because its trimmed length is zero.
        If String.IsNullOrEmpty(lc_ParentElementName) OrElse lc_ParentElementName.Trim.Length = 0 Then
            objResult = mod_Exceptions.Get("Názov koreňového elementu (root node) nie je zadaný.", 0)


            Return objResult
        End If

        ' Err is cleared before each guarded step so that Err.Number reflects only that step under
        ' On Error Resume Next.
        Err.Clear()
        lc_XMLDocument = New XmlDocument
        If Err.Number <> 0 Then
            objResult = mod_Exceptions.Get("Nastala chyba pri vytvorení objektu XML dokumentu." & vbNewLine & vbNewLine & Err.Description, 0)
            Return objResult
        End If


        Err.Clear()
        ' The declaration is written as version 1.0 with utf-8 encoding and no standalone
        ' attribute.
        u_XMLDeclaration = lc_XMLDocument.CreateXmlDeclaration("1.0", "utf-8", Nothing)
        ' On a new document DocumentElement is Nothing, and InsertBefore with a Nothing reference
        ' appends, so the declaration becomes the first child and the root added later follows it.
        lc_XMLDocument.InsertBefore(u_XMLDeclaration, lc_XMLDocument.DocumentElement)

        If Err.Number <> 0 Then
            objResult = mod_Exceptions.Get("Nastala chyba pri vytvorení objektu XML dokumentu." & vbNewLine & vbNewLine & Err.Description, 0)
            Return objResult
        End If


        Err.Clear()
        ' An invalid element name, such as one containing a space, makes CreateElement raise; the
        ' error is caught through Err and returned.
        lc_ParentElement = lc_XMLDocument.CreateElement(lc_ParentElementName)
        If Err.Number <> 0 Then
            objResult = mod_Exceptions.Get("Nastala chyba pri vytvorení základného uzla (root node) štruktúry XML." & vbNewLine & vbNewLine & Err.Description, 0)
            Return objResult
        End If
        ' The root is made the parent directly, without Set_ParentElement, so lc_ParentElementName
        ' keeps the name given by the caller.
        lc_XMLDocument.AppendChild(lc_ParentElement)

        objResult.Result = True

        Return objResult
    End Function


    ''' <summary>
    ''' Loads a whole document from text and, on success, makes its first top-level element the
    ''' parent; on a load error the document is set to Nothing and the failure is returned.
    ''' </summary>
    Public Function Initialize(ByVal u_XMLText As String, Optional ByVal u_SetRootElementAsParent As Boolean = True) As mod_Exceptions.ZalvonoException
        On Error Resume Next
        Dim objResult As mod_Exceptions.ZalvonoException = mod_Exceptions.GetDefault
        ' The document is replaced before validation, so even rejected input drops the previously
        ' held document.
        lc_XMLDocument = New XmlDocument

        ' Input is rejected when it is null, empty, only whitespace, or when
        ' mod_Strings.IsHTMLText returns False for it.
        If String.IsNullOrEmpty(u_XMLText) OrElse u_XMLText.Trim.Length = 0 Or SolraVo.Basic.Strings.mod_Strings.IsHTMLText(u_XMLText) = False Then
            objResult = mod_Exceptions.Get("Chyba pri inicializácii, dáta pre dokument xml sú prázdne.", 0)

        Else
            Err.Clear()
            ' LoadXml raises XmlException on malformed text; On Error Resume Next turns that into
            ' a nonzero Err.Number checked below.
            lc_XMLDocument.LoadXml(u_XMLText)

            If Err.Number <> 0 Then
                objResult = mod_Exceptions.Get("Chyba pri načítaní dokumentu XML. " & Err.Description, 0)
                ' The half-loaded document is dropped so the parser does not keep a document whose
                ' load failed.
                lc_XMLDocument = Nothing
                Return objResult
            End If

            ' Root_Element_Get skips the declaration, comments and processing instructions;
            ' Set_ParentElement then keeps the loaded document and records the root's name for
            ' logging.
            Me.Set_ParentElement(Me.Root_Element_Get)

            objResult.Result = True
        End If

        Return objResult
    End Function


    ''' <summary>
    ''' Nastavi default element v ktorom bude objekt pracovat
    ''' </summary>
    ''' <param name="u_ParentXmlElement">Otcovsky element objektu typu XmlElement.</param>
    ''' <returns>Objekt typu ZalvonoException.</returns>
    ''' <remarks> Na nastavenie defaultneho elementu by mal byt uz inicializovany objekt
    ''' dokumentu XML. Musi sa jednat o objekt element ktory patri pod tento dokument.
    ''' </remarks>
    Public Function Set_ParentElement(ByRef u_ParentXmlElement As XmlElement) As mod_Exceptions.ZalvonoException
        ' Assigns the element even when it is Nothing, which clears the current scope; that case
        ' is logged as an error with an empty node name.
        On Error Resume Next
        Dim objResult As mod_Exceptions.ZalvonoException = mod_Exceptions.GetDefault

        ' The element is stored before the null check, so a Nothing argument always removes the
        ' previous parent.
        lc_ParentElement = u_ParentXmlElement

        If lc_ParentElement Is Nothing Then
            objResult.Description = "Otcovský XML element nie je zadaný."
            Me.z_LogItem_Add("", objResult.Description, True)
        Else

            ' A document already held is kept, even when the new element belongs to another
            ' document; only a missing document is taken from the element.
            If lc_XMLDocument Is Nothing Then
                lc_XMLDocument = lc_ParentElement.OwnerDocument
            End If

            ' Used as the prefix for later log entries, for example "Order" gives node names like
            ' "Order/Price".
            lc_ParentElementName = lc_ParentElement.Name
            objResult.Result = True
        End If

        Return objResult
    End Function


    ''' <summary>
    ''' Nastavi default element v ktorom bude objekt pracovat.
    ''' </summary>
    ''' <param name="u_ParentXmlElement">Cesta XPath k otcovskem elementu, s ktorým má objekt pracovať.</param>
    ''' <returns>Objekt typu ZalvonoException.</returns>
    ''' <remarks>Na nastavenie defaultneho elementu by mal byt uz inicializovany objekt
    ''' dokumentu XML.</remarks>
    Public Function Set_ParentElement(ByRef u_ParentXmlElement As String) As mod_Exceptions.ZalvonoException
        ' The path is resolved by z_Get_XML_Element: relative to the current parent unless it
        ' starts with "//" or no parent is set, so successive relative calls descend, e.g. "Items"
        ' then "Item" ends at Items/Item.
        On Error Resume Next
        Dim u_Element As XmlElement
        Dim objResult As mod_Exceptions.ZalvonoException
        Dim objError As mod_Exceptions.ZalvonoException = mod_Exceptions.GetDefault


        ' At least one of document or parent is needed as a search start; with neither there is
        ' nothing to search.
        If lc_XMLDocument Is Nothing And lc_ParentElement Is Nothing Then
            objError.Description = "Nie je nastavený objekt XML dokumentu ani objekt nadradeného XML elementu."
            Me.z_LogItem_Add("XML dokument", objError.Description, True)
            Return objError
        End If

        ' A null or empty path is refused before any Substring call below, which would otherwise
        ' fail on a zero length.
        If String.IsNullOrEmpty(u_ParentXmlElement) Then
            objError.Description = "Nie je zadaný názov cesty otcovského elementu v parametri 'u_ParentXmlElement', s ktorým má objekt pracovať."
            Me.z_LogItem_Add("XML dokument", objError.Description, True)
            Return objError
        End If


        ' A trailing slash is dropped, e.g. "Root/Items/" becomes "Root/Items", because an XPath
        ' ending in "/" is not a valid expression.
        If u_ParentXmlElement.Substring(u_ParentXmlElement.Length - 1) = "/" Then
            u_ParentXmlElement = u_ParentXmlElement.Substring(0, u_ParentXmlElement.Length - 1)
        End If

        ' When only a parent is held, its OwnerDocument becomes the document so that "//" paths
        ' can be searched.
        If lc_XMLDocument Is Nothing And Not lc_ParentElement Is Nothing Then
            lc_XMLDocument = lc_ParentElement.OwnerDocument
        End If

        ' Resolves into a local and assigns it to the field afterwards when no document is
        ' available.
        If lc_XMLDocument Is Nothing Then
            u_Element = Nothing
            objResult = Me.z_Get_XML_Element(u_ParentXmlElement, u_Element)
            lc_ParentElement = u_Element


        Else

            ' lc_ParentElement is passed ByRef, so the search runs relative to the old parent and
            ' its result overwrites the field; if nothing matches, the parent becomes Nothing and
            ' the previous scope is lost.
            objResult = Me.z_Get_XML_Element(u_ParentXmlElement, lc_ParentElement)
        End If

        ' Result False here means the XPath evaluation itself raised, such as an invalid
        ' expression or a match that is not an element.
        If Not objResult.Result Then
            objError.Description = objResult.GetFullDescription
            Me.z_LogItem_Add(u_ParentXmlElement, objError.Description, True)
            Return objError
        End If


        ' Reached when the search worked but matched nothing; the parent field is now Nothing
        ' after the ByRef assignment above.
        If lc_ParentElement Is Nothing Then
            objError.Description = "XML element '" & u_ParentXmlElement & "' nebol nájdený."
            Me.z_LogItem_Add(u_ParentXmlElement, "XML element nebol nájdený.", True)

        Else
            ' The path text, not the element's own name, becomes the log prefix, e.g. "Items/Item"
            ' gives node names like "Items/Item/Price".
            lc_ParentElementName = u_ParentXmlElement
            objError.Result = True
        End If


        Return objError

    End Function

    ''' <summary>
    ''' Vlozi deklaraciu dokumentu xml pred prvy uzol dokumentu.
    ''' </summary>
    ''' <returns>Objekt typu ZalvonoException.</returns>
    Public Function Set_DocumentDefinition(Optional ByVal u_Version As String = "1.0",
                                           Optional ByVal u_Encoding As String = "utf-8",
                                           Optional ByVal u_StandAlone As Boolean = True) As mod_Exceptions.ZalvonoException
        ' Inserts an XML declaration with the given version and encoding in front of the
        ' document's first child; the standalone value passed to CreateXmlDeclaration is an empty
        ' string.
        On Error Resume Next
        Dim objDeclaration As XmlDeclaration
        Dim objAktRootElement As XmlElement
        Dim objError As mod_Exceptions.ZalvonoException = mod_Exceptions.GetDefault


        ' A parent element alone is not enough here, because the declaration is created and
        ' inserted through the document.
        If lc_XMLDocument Is Nothing Then
            objError.Description = "Nie je nastavený objekt XML dokumentu ani objekt nadradeného XML elementu."
            Me.z_LogItem_Add("Funkcia 'Set_DocumentDefinition'.", objError.Description, True)
            Return objError
        End If

        Err.Clear()
        ' CreateXmlDeclaration raises for a version other than "1.0"; that failure is caught
        ' through Err and returned with its description.
        objDeclaration = lc_XMLDocument.CreateXmlDeclaration(u_Version, u_Encoding, "")


        If objDeclaration Is Nothing OrElse Err.Number <> 0 Then
            objError.Description = "Chyba pri vytvorení deklarácie dokumentu XML. " & Err.Description
            Me.z_LogItem_Add("Funkcia 'Set_DocumentDefinition'.", objError.Description, True)
        Else
            ' On an empty document FirstChild is Nothing, and InsertBefore then appends the
            ' declaration as the only child.
            objAktRootElement = lc_XMLDocument.FirstChild

            Err.Clear()
            ' Any exception from the insertion is reported through Err and the log instead of
            ' being thrown.
            lc_XMLDocument.InsertBefore(objDeclaration, objAktRootElement)

            If Err.Number <> 0 Then
                objError.Description = "Chyba pri vložení deklarácie dokumentu XML. " & Err.Description
                Me.z_LogItem_Add("Funkcia 'Set_DocumentDefinition'.", objError.Description, True)
            Else
                objError.Result = True
            End If
        End If

        Return objError
    End Function


    ''' <summary>
    ''' Ziska objekt listu uzlov XmlNode na zadanej ceste objektu alebo v cele dokumente.
    ''' </summary>
    ''' <param name="u_NodePath">Cesta XPath uzla v cele dokumente alebo v ramci xml elementu nastaveneho ako defaultny.</param>
    ''' <param name="urf_NodeList">Referencia objektu XmlNodeList ktory obsahuje najdene objekty uzlov</param>
    ''' <param name="u_Required">Ak nie je najdeny ani jeden uzol je required = true vrati chybu inak len warning v objekte vystupu ZalvonoException.</param>
    ''' <returns>Vrati objekt typy ExaxeptionError.</returns>
    ''' <remarks>
    ''' Ak nie je aktualne nastaveny otcovsky xml element (Parent_Element) bude metoda vyhladavat uzol v rootovom elemente.
    ''' Metoda teda preberie cestu otcovskeho elementu v pripade ze je nastaveny.
    ''' </remarks>
    Public Function Get_NodeList(ByVal u_NodePath As String,
                                 ByRef urf_NodeList As XmlNodeList,
                                 Optional ByVal u_Required As Boolean = False) As mod_Exceptions.ZalvonoException
        ' Returns every node matching the path, relative to the parent element when one is set; an
        ' empty list is still a success, and the required flag decides whether a missing match is
        ' an error or goes unreported.
        On Error Resume Next
        Dim objResult As mod_Exceptions.ZalvonoException = mod_Exceptions.GetDefault
        Dim objError As mod_Exceptions.ZalvonoException

        ' Either a document or a parent element must exist to start the search.
        If lc_XMLDocument Is Nothing And lc_ParentElement Is Nothing Then
            objResult.Description = "Nie je nastavený objekt XML dokumentu ani objekt nadradeného XML elementu."
            Me.z_LogItem_Add(u_NodePath, objResult.Description, True)
            Return objResult
        End If

        ' An empty path is refused before the Substring call below, which would fail on zero
        ' length.
        If String.IsNullOrEmpty(u_NodePath) Then
            objResult.Description = "Nie je zadaný názov cesty otcovského elementu v parametri 'u_NodePath', s ktorým má objekt pracovať."
            Me.z_LogItem_Add(u_NodePath, objResult.Description, True)
            Return objResult
        End If


        ' Drops one trailing slash, e.g. "Items/Item/" becomes "Items/Item", so the expression
        ' stays valid.
        If u_NodePath.Substring(u_NodePath.Length - 1) = "/" Then
            u_NodePath = u_NodePath.Substring(0, u_NodePath.Length - 1)
        End If

        ' Existence is checked only for required lists; optional ones go straight to the node list
        ' query.
        If u_Required = True Then
            Dim u_Element As XmlElement = Nothing
            ' Appending "[1]" selects only the first match, so a single-element lookup confirms
            ' that at least one exists; "Items/Item" becomes "Items/Item[1]".
            objError = Me.z_Get_XML_Element(u_NodePath & "[1]", u_Element)

            ' Both an evaluation error and a missing element end here with ErrNumber Item_NotFound
            ' and an Error log entry.
            If objError.Result = False OrElse u_Element Is Nothing Then
                objResult.Description = "Zadaný elemtnt '" & u_NodePath & "' nebol nájdený."
                objResult.ErrNumber = enm_Error_Numbers.Item_NotFound
                Me.z_LogItem_Add(u_NodePath, objResult.Description, True)
                Return objResult
            End If
        End If

        ' On an exception the ByRef list is left as the caller passed it.
        objError = Me.z_Get_XML_NodeList(u_NodePath, urf_NodeList)

        ' A failed query is fatal only for required lists; otherwise the result is marked as a
        ' warning and still reports success.
        If objError.Result = False Then
            If u_Required Then
                objResult = mod_Exceptions.Get(objError)
                Return objResult
            Else
                ' No log entry is written for this warning; only the result object carries it.
                objResult.IsWarning = True
            End If
        End If

        ' Success is reported even when the list is empty.
        objResult.Result = True

        Return objResult
    End Function


    ''' <summary>
    ''' Do zadaneho uzla dokumentu ku ktorému nastaví komentár.
    ''' </summary>
    ''' <param name="u_DescriptionText">Text objektu komentar.</param>
    ''' <param name="u_XMLElement">Objekt XML elementu ku ktorému ma byt vytvoreny objekt typu komentar pred nim.proc uzol (XmlComment).</param>
    ''' <param name="u_InsertionPlace">Parameter urcujuci miesto vlozenia komantara. Moze sa vlozit buď pred zadany uzol alebo ako prvy v ramci podradenych uzlov.</param>
    ''' <returns>Objekt typy ZalvonoException.</returns>
    ''' <remarks>
    ''' Ak sa vklada komentar do uzla, ktory je v dokumente v elemente root-u, treba objekt uzla ziskat metodou Root_Element_Get().
    ''' </remarks>
    Public Function Insert_Description(ByVal u_DescriptionText As String,
                    Optional ByVal u_XMLElement As XmlElement = Nothing,
                    Optional ByVal u_InsertionPlace As enm_InsertionPlace = enm_InsertionPlace.Default) As mod_Exceptions.ZalvonoException

        ' Uses Try/Catch instead of On Error, so any exception, including a null element with no
        ' parent set, ends up in the returned result.
        Dim objResult As mod_Exceptions.ZalvonoException = mod_Exceptions.GetDefault

        ' Exceptions raised anywhere in the insertion are caught below and turned into the result.
        Try

            ' Without an explicit element the comment is placed relative to the current parent
            ' element.
            If u_XMLElement Is Nothing Then u_XMLElement = Me.Parent_Element

            ' The comment is created from the element's own OwnerDocument, so elements from a
            ' document other than lc_XMLDocument still work.
            Dim loc_NewComment As System.Xml.XmlComment = u_XMLElement.OwnerDocument.CreateComment(u_DescriptionText)

            ' After places the comment inside the element as its first child, ahead of any
            ' existing content.
            If u_InsertionPlace = enm_InsertionPlace.After Then
                ' An element with no children gets the comment through AppendChild, which gives
                ' the same first position.
                If u_XMLElement.ChildNodes.Count > 0 Then
                    u_XMLElement.InsertBefore(loc_NewComment, u_XMLElement.FirstChild)
                Else
                    u_XMLElement.AppendChild(loc_NewComment)
                End If
            Else
                ' For the root element ParentNode is the document, so the comment is placed at
                ' document level in front of the root.
                u_XMLElement.ParentNode.InsertBefore(loc_NewComment, u_XMLElement)
            End If

            objResult.Result = True

        Catch ex As Exception
            ' The exception is wrapped into a result with Result False.
            objResult = mod_Exceptions.Get(ex)

        End Try

        Return objResult
    End Function

    ''' <summary>
    ''' Returns Error entries as lines, each preceded by an Info heading when one stands right
    ''' before it.
    ''' </summary>
    Public Function Errors_ToString() As String
        On Error Resume Next

        Return Me.z_Log_ToString(enm_LogType.Error)
    End Function


    ''' <summary>
    ''' Same format as Errors_ToString, but for Warning entries.
    ''' </summary>
    Public Function Warnings_ToString() As String
        On Error Resume Next

        Return Me.z_Log_ToString(enm_LogType.Warning)
    End Function

    ''' <summary>
    ''' Resets only the log; the document and the parent element are untouched.
    ''' </summary>
    Public Sub ErrorsClear()
        On Error Resume Next
        lc_LogItems.Clear()
        lc_ErrorCount = 0
        lc_WarningCount = 0
    End Sub

    ''' <summary>
    ''' Lets callers add entries of any type, including Info headings that group later messages in
    ''' the printed log.
    ''' </summary>
    Public Function LogItem_Add(ByVal u_NodeName As String, ByVal u_Description As String, ByVal u_LogType As enm_LogType) As Boolean
        On Error Resume Next

        Return Me.z_LogItem_Add(u_NodeName, u_Description, u_LogType)
    End Function

    ''' <summary>
    ''' True maps to an Error entry and False to a Warning entry, the same mapping the parser uses
    ''' internally.
    ''' </summary>
    Public Function LogItem_Add(ByVal u_NodeName As String, ByVal u_Description As String, Optional ByVal u_Required As Boolean = False) As Boolean
        On Error Resume Next

        Return Me.z_LogItem_Add(u_NodeName, u_Description, u_Required)
    End Function


    ''' <summary>
    ''' Returns the first top-level node of the document that is an XmlElement, skipping the
    ''' declaration and comments; Nothing when there is no document or no element.
    ''' </summary>
    Public Function Root_Element_Get() As XmlElement
        On Error Resume Next
        Dim xdcNode As XmlNode
        Dim objResult As XmlElement = Nothing
        Dim objNode As System.Collections.IEnumerator

        ' A missing or empty document returns Nothing without touching the enumerator.
        If lc_XMLDocument Is Nothing OrElse lc_XMLDocument.ChildNodes.Count = 0 Then
            Return objResult
        End If

        ' Walks the document's direct children in document order.
        objNode = lc_XMLDocument.ChildNodes.GetEnumerator

        Do While objNode.MoveNext
            xdcNode = objNode.Current

            ' The declaration, comments and processing instructions before the root are skipped by
            ' this type test.
            If TypeOf xdcNode Is XmlElement Then
                objResult = xdcNode
                Exit Do
            End If
        Loop

        ' Disposes the enumerator when it supports it, as For Each would.
        If TypeOf objNode Is IDisposable Then
            TryCast(objNode, IDisposable).Dispose()
        End If

        Return objResult
    End Function


    ''' <summary>
    ''' Writes the document to a file, optionally indented, and returns the outcome; u_Encoding is
    ''' used only by the indented branch, with UTF-8 as the fallback.
    ''' </summary>
    Public Function Save(ByVal u_FilePath As String,
                                           Optional ByVal u_OverwriteIfExisting As Boolean = True,
                                           Optional ByVal u_UseFormatting As Boolean = False,
                                           Optional ByVal u_Encoding As Encoding = Nothing) As mod_Exceptions.ZalvonoException

        On Error Resume Next
        Dim objResult As mod_Exceptions.ZalvonoException = mod_Exceptions.GetDefault
        ' UTF-8 applies whenever the caller passes no encoding.
        Dim loc_Encoding As Encoding = Encoding.UTF8
        Dim objWriter As XmlTextWriter = Nothing

        If Not Me.isInitialized Then
            objResult.Description = "Objekt XML dokumentu nie je inicializovaný."
            Save = objResult
            Return objResult
        End If

        If Not u_Encoding Is Nothing Then
            loc_Encoding = u_Encoding
        End If


        ' With overwrite on, an existing file is deleted first; a failed delete skips the save and
        ' goes straight to cleanup.
        If u_OverwriteIfExisting Then
            'v pripade prepisania zmaze povodny subor
            If IO.File.Exists(u_FilePath) Then
                Err.Clear()
                ' Delete failures such as a locked file or missing rights are caught through Err.
                IO.File.Delete(u_FilePath)
                If Err.Number <> 0 Then
                    objResult = mod_Exceptions.Get(Err.GetException)
                    GoTo Exit_Save
                End If
            End If
        End If


        Err.Clear()
        ' Indented output needs an XmlTextWriter with Formatting.Indented; the plain branch lets
        ' XmlDocument.Save write the file itself.
        If u_UseFormatting Then
            ' The writer creates the file with the chosen encoding; its content is complete only
            ' after Close at the exit label.
            objWriter = New XmlTextWriter(u_FilePath, loc_Encoding)
            objWriter.Formatting = Formatting.Indented
            lc_XMLDocument.Save(objWriter)

        Else
            ' This branch takes no encoding argument, so u_Encoding has no effect here.
            lc_XMLDocument.Save(u_FilePath)
        End If


        ' The error is wrapped with a message about saving, keeping the inner exception as the
        ' cause.
        If Err.Number <> 0 Then
            objResult = mod_Exceptions.Get("Chyba pri uložení XML dokumentu.", mod_Exceptions.Get(Err.GetException), 0, mod_Exceptions.ZalvonoException.enm_ExceptionTypes.Standard)

        Else
            objResult.Result = True
        End If


' Reached both normally and from the delete failure, so the writer is closed on every path.
Exit_Save:
        If Not objWriter Is Nothing Then
            objWriter.Close()
            objWriter = Nothing
        End If

        ' Only drops the local reference; the shared encoding object is not changed.
        If Not loc_Encoding Is Nothing Then loc_Encoding = Nothing

        Return objResult
    End Function


    ''' <summary>
    ''' Serializes the whole document to a string, indented when asked; unlike the other methods it
    ''' raises through mod_Exceptions.Throw when nothing is loaded.
    ''' </summary>
    Public Overloads Function [ToString](ByVal u_UseFormatting As Boolean) As String
        On Error Resume Next
        Dim objStringWriter As StringWriter
        Dim objWriter As XmlTextWriter

        ' Both checks are needed, because isInitialized is also True when only a parent element is
        ' held.
        If Not Me.isInitialized OrElse lc_XMLDocument Is Nothing Then

            ' Raises the error for the caller; Exit Function follows for the case that the raise
            ' is resumed.
            mod_Exceptions.Throw("Objekt XML dokumentu nie je inicializovaný.", 0)
            Exit Function
        End If

        objStringWriter = Nothing

        ' The writer targets an in-memory StringWriter, so no file is touched.
        objStringWriter = New StringWriter
        objWriter = New XmlTextWriter(objStringWriter)
        If u_UseFormatting Then
            ' Without this setting the XML is written on one line with no added whitespace.
            objWriter.Formatting = Formatting.Indented
        End If
        ' WriteTo writes every node, including the declaration, in document order.
        lc_XMLDocument.WriteTo(objWriter)

        ' The function's return variable is assigned here and is returned when the function ends.
        ToString = objStringWriter.ToString
        objStringWriter.Close()
        objStringWriter = Nothing
        objWriter = Nothing
    End Function

#Region " Get Data from Node "

    ''' <summary>
    ''' Vrati hodnutu odvodenu od hodnoty atributu uzla XML dokumentu.
    ''' </summary>
    ''' <typeparam name="T">Generický typ podľam defaultnej hodnoty.Podporované typy základné trypy .NET, enum, date</typeparam>
    ''' <param name="u_NodeName">Nazov uzla v ktorom sa hladaná hodnota nachádza. Ak je uvedeny v navratovej hodnote nie je cesta k uzlu. 
    ''' Nazov uzla sa pouzije k identifikácii pri zápise chýb.</param>
    ''' <param name="u_DefaultValue">Východzia hodnota ktorá sa použije ak hladaná hodnota nebude najdena</param>
    ''' <param name="urf_NodeValue">Navratova hodnota ku ktorej je vyhladana hodnota prirucena</param>
    ''' <param name="u_Required">Specifikuje ze vyhladana hodnota je nevyhnutna, ak nie je, funkcia nevrati chybu</param>
    ''' <returns>Objekt typy ZalvonoException</returns>
    ''' <remarks>
    ''' Ak je v XMLElementParser objekte aktivna metoda Set_ParentElement, je cesta ku koncovému uzlu v pripade potreby
    ''' zjednodusena na parent/.../child. Potom v tomto pripade sa v parametri u_NodeName uvadza len child. V pripade, že 
    ''' Parent uzol nie je nastaveny, parameter u_NodeName reprezentuje celu cestu element.
    ''' </remarks>
    Public Function Get_Node_Value(Of T)(ByVal u_NodeName As String,
                    ByVal u_DefaultValue As T, ByRef urf_NodeValue As T,
                    Optional ByVal u_Required As Boolean = False) As mod_Exceptions.ZalvonoException

        On Error Resume Next
        ' urf_NodeValue is set to the default right after these declarations, so every early exit
        ' below leaves the caller with the default value.
        Dim objResult As mod_Exceptions.ZalvonoException = mod_Exceptions.GetDefault
        Dim xel_Element As XmlElement = Nothing
        Dim aktInnerText As String
        Dim aktValue As String

        'nastavenie defaultnej hodnoty
        urf_NodeValue = u_DefaultValue

        ' Reads always need a parent element; a document alone is not enough here.
        If lc_ParentElement Is Nothing Then
            objResult.Description = "Nie je zadaný XML element, parameter 'u_ParentNode'."
            Me.z_LogItem_Add(u_NodeName, objResult.Description, True)
            GoTo Exit_Get_Node_Value
        End If

        ' An empty name is an error only for required reads; optional reads log it as a warning.
        If String.IsNullOrEmpty(u_NodeName) Then
            objResult.Description = "Nie je zadaný názov elementu v ktorom má byť hodnota vyhľadaná, parameter 'u_NodeName'."
            Me.z_LogItem_Add(u_NodeName, objResult.Description, u_Required)
            GoTo Exit_Get_Node_Value
        End If

        ' The special name "_self" reads the text of the parent element itself instead of a child.
        If u_NodeName = "_self" Then
            xel_Element = lc_ParentElement
        Else
            ' Resolved like every other path: relative to the parent unless it starts with "//".
            Dim objError As mod_Exceptions.ZalvonoException = Me.z_Get_XML_Element(u_NodeName, xel_Element)

            ' An exception while evaluating the path is always logged as an error, whatever
            ' u_Required says.
            If objError.Result = False Then
                objResult.Description = objError.GetFullDescription
                Me.z_LogItem_Add(u_NodeName, objResult.Description, True)
                GoTo Exit_Get_Node_Value
            End If


            If lc_ParentElement Is Nothing Then
                objResult.Description = "XML element '" & u_NodeName & "' nebol nájdený."
                Me.z_LogItem_Add(u_NodeName, "XML element nebol nájdený.", True)
                GoTo Exit_Get_Node_Value
            End If

            ' A missing element is logged by the required flag; e.g. an optional "Price" that is
            ' absent keeps the default and becomes a warning at the exit label.
            If xel_Element Is Nothing Then
                objResult.Description = "XML element '" & u_NodeName & "' nebol nájdený."
                Me.z_LogItem_Add(u_NodeName, "XML element nebol nájdený.", u_Required)

                GoTo Exit_Get_Node_Value
            End If
        End If

        ' The text is read once; conversions below work on aktValue only.
        aktValue = ""
        ' InnerText joins the text of all descendants, so an element with child elements yields
        ' their text concatenated.
        aktInnerText = xel_Element.InnerText

        If String.IsNullOrEmpty(aktInnerText) Then
            aktInnerText = String.Empty
            aktValue = ""
        Else
            ' Applies only when the text is longer than the "<![CDATA[" marker and starts with it;
            ' the first child's inner text is then used instead of the whole text.
            If aktInnerText.Length > "<![CDATA[".Length AndAlso aktInnerText.Substring(0, "<![CDATA[".Length).IndexOf("<![CDATA[") > -1 Then
                ' Reads only the first child node, ignoring any following siblings.
                aktValue = xel_Element.ChildNodes(0).InnerText
            Else
                aktValue = xel_Element.InnerText
            End If
        End If


        ' Dispatch is by the type argument T; each branch converts the string and boxes it through
        ' CObj before casting to T.
        If GetType(T) Is GetType(Date) Then
            ' An empty optional date leaves the default in place without logging anything.
            If String.IsNullOrEmpty(aktValue) And u_Required = False Then

                GoTo Exit_Get_Node_Value
            End If

            ' Values shorter than ten characters cannot hold a full dd.mm.yyyy date and are
            ' refused.
            If String.IsNullOrEmpty(aktValue) OrElse aktValue.Length < 10 Then
                objResult.Description = "Vyčítaná hodnota neobsahuje správny formát dátumu (dd.mm.rrrr alebo dd.mm.rrrr hh.mm)."
                Me.z_LogItem_Add(u_NodeName, objResult.Description, u_Required)

                GoTo Exit_Get_Node_Value
            End If

            ' Exactly ten characters are read as a date only; longer text, such as sixteen
            ' characters with hours and minutes, goes to Convert_String_To_DateTime.
            If aktValue.Length = 10 Then
                urf_NodeValue = CType(CObj(mod_DateAndTime.Convert_String_To_Date(aktValue)), T)
            ElseIf aktValue.Length > 10 Then
                urf_NodeValue = CType(CObj(mod_DateAndTime.Convert_String_To_DateTime(aktValue)), T)
            Else
                objResult.Description = "Vyčítaná hodnota neobsahuje správny formát dátumu (dd.mm.rrrr alebo dd.mm.rrrr hh.mm)."
                Me.z_LogItem_Add(u_NodeName, objResult.Description, u_Required)

                GoTo Exit_Get_Node_Value
            End If

        ElseIf GetType(T) Is GetType(Boolean) Then

            ' Empty text cannot become a Boolean, so the default stays and the entry is logged by
            ' the required flag.
            If String.IsNullOrEmpty(aktValue) Then
                objResult.Description = "Vyčítaná hodnota je prázdna, nie je možné vyčítať hodnotu ano/nie."
                Me.z_LogItem_Add(u_NodeName, objResult.Description, u_Required)
                GoTo Exit_Get_Node_Value
            End If


            ' "true" and "false" in any letter case go through Boolean.Parse; anything else goes
            ' to ConvertVB6_To_Boolean.
            If aktValue.ToLower = "false" OrElse aktValue.ToLower = "true" Then
                urf_NodeValue = CType(CObj(Boolean.Parse(aktValue)), T)
            Else
                ' Non-literal values are converted by mod_Numerics.ConvertVB6_To_Boolean.
                urf_NodeValue = CType(CObj(mod_Numerics.ConvertVB6_To_Boolean(aktValue)), T)
            End If


        ElseIf GetType(T) Is GetType(Double) OrElse
            GetType(T) Is GetType(Integer) OrElse GetType(T) Is GetType(Single) OrElse
            GetType(T) Is GetType(Short) OrElse GetType(T) Is GetType(Decimal) OrElse
            GetType(T) Is GetType(Long) OrElse GetType(T) Is GetType(Byte) Then

            ' Empty text is refused for every listed number type rather than read as zero.
            If String.IsNullOrEmpty(aktValue) Then
                objResult.Description = "Vyčítaná hodnota je prázdna, nie je možné vyčítať hodnotu čísla."
                Me.z_LogItem_Add(u_NodeName, objResult.Description, u_Required)

                GoTo Exit_Get_Node_Value
            End If


            ' Every listed number type shares one conversion through mod_Numerics.Val, and the
            ' boxed result is cast to T.
            urf_NodeValue = CType(CObj(mod_Numerics.Val(aktValue)), T)

        ElseIf GetType(T).IsEnum Then
            If String.IsNullOrEmpty(aktValue) Then
                objResult.Description = "Vyčítaná hodnota je prázdna, nie je možné vyčítať hodnotu zoznamu (enum)."
                Me.z_LogItem_Add(u_NodeName, objResult.Description, u_Required)

                GoTo Exit_Get_Node_Value
            End If

            ' The text is read as an Integer through mod_Numerics.Val(Of Integer) and cast to the
            ' enum, so the value is expected as a number, not a member name.
            urf_NodeValue = CType(CObj(mod_Numerics.Val(Of Integer)(aktValue)), T)
        Else
            ' Every other type, strings included, passes through mod_XML.Convert_Text_FromXml
            ' unless Disable_Convert_XML_Text is set, in which case the raw text is cast to T.
            If Not Me.prp_Settings.Disable_Convert_XML_Text Then
                urf_NodeValue = CType(CObj(mod_XML.Convert_Text_FromXml(aktValue)), T)
            Else
                urf_NodeValue = CType(CObj(aktValue), T)
            End If
        End If

        ' Reached only after a conversion, so Result is True with no description.
        objResult.Result = True

' Every early exit jumps here, with the default already in urf_NodeValue.
Exit_Get_Node_Value:
        ' For optional reads any recorded problem turns into a warning with Result True; required
        ' reads keep Result False, and their problems are logged as errors.
        If Not u_Required AndAlso Not String.IsNullOrEmpty(objResult.Description) Then
            objResult.Result = True
            objResult.IsWarning = True
        End If

        Return objResult
    End Function

    ''' <summary>
    ''' Adds a comment in front of the element found by u_XPath; see z_XMLNode_Create_Comment for
    ''' where the search starts.
    ''' </summary>
    Public Function Set_Node_Comment(ByVal u_XPath As String, ByVal u_Text As String) As mod_Exceptions.ZalvonoException
        On Error Resume Next

        Return Me.z_XMLNode_Create_Comment(u_XPath, u_Text)
    End Function

    ''' <summary>
    ''' Appends a comment as the last child of the parent element, the root element, or the
    ''' document, whichever exists first.
    ''' </summary>
    Public Function Set_Node_Comment(ByVal u_Text As String) As mod_Exceptions.ZalvonoException
        On Error Resume Next

        Return Me.z_XMLNode_Create_Comment(u_Text)
    End Function


    ''' <summary>
    ''' Converts the value to text by its type and writes it as element content; strings written
    ''' through this generic path skip text conversion, unlike the String overload, which VB prefers
    ''' for String arguments.
    ''' </summary>
    Public Function Set_Node_Value(Of T)(ByVal u_NodeName As String,
                    ByVal u_Value As T, Optional ByVal u_Required As Boolean = False, Optional ByVal u_CreatCData As Boolean = False) As mod_Exceptions.ZalvonoException
        On Error Resume Next
        Dim aktValue As String = ""


        If GetType(T) Is GetType(Date) Then
            ' A date whose time part is midnight is written as a date only, in dd.MM.yyyy form;
            ' any other time keeps the time part.
            If CDate(CObj(u_Value)).ToString("HH:mm:ss") = TimeSerial(0, 0, 0) Then
                aktValue = mod_DateAndTime.Convert_Date_To_String(CDate(CObj(u_Value)), "dd.MM.yyyy")
            Else
                aktValue = mod_DateAndTime.Convert_DateTime_ToString(CDate(CObj(u_Value)))
            End If

        ElseIf GetType(T) Is GetType(Double) OrElse GetType(T) Is GetType(Integer) OrElse GetType(T) Is GetType(Single) OrElse
            GetType(T) Is GetType(Short) OrElse GetType(T) Is GetType(Byte) OrElse GetType(T) Is GetType(Decimal) OrElse GetType(T) Is GetType(Long) Then
            ' All listed number types go through Double before Convert_Number_To_String formats
            ' them.
            aktValue = mod_Numerics.Convert_Number_To_String(CDbl(CObj(u_Value)), -1, "")

        ElseIf GetType(T) Is GetType(Byte) Then
            aktValue = CStr(CObj(u_Value))

        ElseIf GetType(T) Is GetType(Boolean) Then
            ' Booleans are stored in the form returned by mod_Numerics.ConvertVB6_From_Boolean,
            ' which Get_Node_Value reads back through ConvertVB6_To_Boolean.
            aktValue = CStr(mod_Numerics.ConvertVB6_From_Boolean(CBool(CObj(u_Value))))

        Else
            ' Any other type is written with CStr, with no text conversion.
            aktValue = CStr(CObj(u_Value))
        End If

        ' The False argument turns off text conversion for every value passed through this generic
        ' overload.
        Return Me.z_Set_Node_Value(u_NodeName, aktValue, False, u_Required, u_CreatCData)

    End Function


    ''' <summary>
    ''' Nastavi hodnotu cisla XML obsahu elementu.Ak v elemente existuje objekt xmlCDataSection
    ''' </summary>
    ''' <param name="u_NodeName">Nazov uzla v ktorom sa hladaná hodnota nachádza. Ak je uvedeny v navratovej hodnote nie je cesta k uzlu. 
    ''' Nazov uzla sa pouzije k identifikácii pri zápise chýb.</param>
    ''' <param name="u_Value">Hodnota na zápis pre XML element.</param>
    ''' <param name="u_Required">Specifikuje ze vyhladana hodnota je nevyhnutna, ak nie je, funkcia nevrati chybu.</param>
    ''' <param name="u_CreateCData">Spesifikuje vlozenie hodnoty do objektu typu XmlCDataSection.</param>
    ''' <returns>Objekt typu ZalvonoException.</returns>
    ''' <remarks>
    ''' Ak je v XMLElementParser objekte aktivna metoda Set_ParentElement, je cesta ku koncovému uzlu v pripade potreby
    ''' zjednodusena na parent/.../child. Potom v tomto pripade sa v parametri u_NodeName uvadza len child. V pripade, že 
    ''' Parent uzol nie je nastaveny, parameter u_NodeName reprezentuje celu cestu element.
    ''' </remarks>
    Public Function Set_Node_Value(ByVal u_NodeName As String, ByVal u_Value As Integer,
                                   Optional ByVal u_Required As Boolean = False, Optional ByVal u_CreateCData As Boolean = False) As mod_Exceptions.ZalvonoException
        ' Integer values are formatted by Convert_Number_To_String with the same arguments as the
        ' other number overloads.
        On Error Resume Next
        Dim aktValue As String = ""

        aktValue = mod_Numerics.Convert_Number_To_String(u_Value, -1, "")

        Return Me.z_Set_Node_Value(u_NodeName, aktValue, False, u_Required, u_CreateCData)

    End Function

    ''' <summary>
    ''' Doubles use the same formatting call as the other number overloads and the generic path.
    ''' </summary>
    Public Function Set_Node_Value(ByVal u_NodeName As String, ByVal u_Value As Double,
                                   Optional ByVal u_Required As Boolean = False, Optional ByVal u_CreateCData As Boolean = False) As mod_Exceptions.ZalvonoException
        On Error Resume Next
        Dim aktValue As String = ""

        aktValue = mod_Numerics.Convert_Number_To_String(u_Value, -1, "")

        Return Me.z_Set_Node_Value(u_NodeName, aktValue, False, u_Required, u_CreateCData)

    End Function

    ''' <summary>
    ''' Singles use the same formatting call as the other number overloads.
    ''' </summary>
    Public Function Set_Node_Value(ByVal u_NodeName As String, ByVal u_Value As Single,
                                    Optional ByVal u_Required As Boolean = False, Optional ByVal u_CreateCData As Boolean = False) As mod_Exceptions.ZalvonoException
        On Error Resume Next
        Dim aktValue As String = ""

        aktValue = mod_Numerics.Convert_Number_To_String(u_Value, -1, "")

        Return Me.z_Set_Node_Value(u_NodeName, aktValue, False, u_Required, u_CreateCData)

    End Function

    ''' <summary>
    ''' Decimals use the same formatting call as the other number overloads.
    ''' </summary>
    Public Function Set_Node_Value(ByVal u_NodeName As String, ByVal u_Value As Decimal,
                                   Optional ByVal u_Required As Boolean = False, Optional ByVal u_CreateCData As Boolean = False) As mod_Exceptions.ZalvonoException
        On Error Resume Next
        Dim aktValue As String = ""

        aktValue = mod_Numerics.Convert_Number_To_String(u_Value, -1, "")

        Return Me.z_Set_Node_Value(u_NodeName, aktValue, False, u_Required, u_CreateCData)

    End Function

    Public Function Set_Node_Value(ByVal u_NodeName As String, ByVal u_Value As Byte,
                                   Optional ByVal u_Required As Boolean = False, Optional ByVal u_CreateCData As Boolean = False) As mod_Exceptions.ZalvonoException
        On Error Resume Next
        ' Bytes are written with CStr, without the number formatting call.
        Return Me.z_Set_Node_Value(u_NodeName, CStr(u_Value), False, u_Required, u_CreateCData)

    End Function

    Public Function Set_Node_Value(ByVal u_NodeName As String, ByVal u_Value As Boolean,
                                   Optional ByVal u_Required As Boolean = False, Optional ByVal u_CreateCData As Boolean = False) As mod_Exceptions.ZalvonoException
        On Error Resume Next
        Dim aktValue As String = ""

        ' Uses the same Boolean text form as the generic overload.
        aktValue = CStr(mod_Numerics.ConvertVB6_From_Boolean(u_Value))

        Return Me.z_Set_Node_Value(u_NodeName, aktValue, False, u_Required, u_CreateCData)

    End Function
    ''' <summary>
    ''' Nastavi hodnotu datumu bez casu XML obsahu elementu.Ak v elemente existuje objekt xmlCDataSection
    ''' </summary>
    ''' <param name="u_NodeName">Nazov uzla v ktorom sa hladaná hodnota nachádza. Ak je uvedeny v navratovej hodnote nie je cesta k uzlu. 
    ''' Nazov uzla sa pouzije k identifikácii pri zápise chýb.</param>
    ''' <param name="u_DateValue">Hodnota na zapis pre XML element typu datumu.</param>
    ''' <param name="u_Required">Specifikuje ze vyhladana hodnota je nevyhnutna, ak nie je, funkcia nevrati chybu.</param>
    ''' <param name="u_CreateCData">Spesifikuje vlozenie hodnoty do objektu typu XmlCDataSection.</param>
    ''' <returns>Objekt typu ZalvonoException.</returns>
    ''' <remarks>
    ''' Ak je v XMLElementParser objekte aktivna metoda Set_ParentElement, je cesta ku koncovému uzlu v pripade potreby
    ''' zjednodusena na parent/.../child. Potom v tomto pripade sa v parametri u_NodeName uvadza len child. V pripade, že 
    ''' Parent uzol nie je nastaveny, parameter u_NodeName reprezentuje celu cestu element.
    ''' </remarks>
    Public Function Set_Node_Value_Date(ByVal u_NodeName As String, ByVal u_DateValue As Date,
                                         Optional ByVal u_Required As Boolean = False, Optional ByVal u_CreateCData As Boolean = False) As mod_Exceptions.ZalvonoException
        On Error Resume Next
        Dim aktValue As String = ""

        ' Date.MinValue is written as empty text, which clears the element's content.
        If u_DateValue <> Date.MinValue Then
            aktValue = mod_DateAndTime.Convert_Date_To_String(u_DateValue, "dd.MM.yyyy")
        End If

        Return Me.z_Set_Node_Value(u_NodeName, aktValue, False, u_Required, u_CreateCData)

    End Function

    ''' <summary>
    ''' Nastavi hodnotu datumu a casu XML obsahu elementu.Ak v elemente existuje objekt xmlCDataSection
    ''' </summary>
    ''' <param name="u_NodeName">Nazov uzla v ktorom sa hladaná hodnota nachádza. Ak je uvedeny v navratovej hodnote nie je cesta k uzlu. 
    ''' Nazov uzla sa pouzije k identifikácii pri zápise chýb.</param>
    ''' <param name="u_DateValue">Hodnota na zapis pre XML element typu datumu a casu.</param>
    ''' <param name="u_Required">Specifikuje ze vyhladana hodnota je nevyhnutna, ak nie je, funkcia nevrati chybu.</param>
    ''' <param name="u_CreateCData">Spesifikuje vlozenie hodnoty do objektu typu XmlCDataSection.</param>
    ''' <returns>Objekt typu ZalvonoException.</returns>
    ''' <remarks>
    ''' Ak je v XMLElementParser objekte aktivna metoda Set_ParentElement, je cesta ku koncovému uzlu v pripade potreby
    ''' zjednodusena na parent/.../child. Potom v tomto pripade sa v parametri u_NodeName uvadza len child. V pripade, že 
    ''' Parent uzol nie je nastaveny, parameter u_NodeName reprezentuje celu cestu element.
    ''' </remarks>
    Public Function Set_Node_Value_DateTime(ByVal u_NodeName As String, ByVal u_DateValue As Date,
                                         Optional ByVal u_Required As Boolean = False, Optional ByVal u_CreateCData As Boolean = False) As mod_Exceptions.ZalvonoException
        On Error Resume Next
        Dim aktValue As String = ""


        ' Date.MinValue is written as empty text; other values always keep their time part.
        If u_DateValue <> Date.MinValue Then
            aktValue = mod_DateAndTime.Convert_DateTime_ToString(u_DateValue)
        End If

        Return Me.z_Set_Node_Value(u_NodeName, aktValue, False, u_Required, u_CreateCData)

    End Function

    ''' <summary>
    ''' Nastavi hodnotu textu XML obsahu elementu.Ak v elemente existuje objekt xmlCDataSection
    ''' </summary>
    ''' <param name="u_NodeName">Nazov uzla v ktorom sa hladaná hodnota nachádza. Ak je uvedeny v navratovej hodnote nie je cesta k uzlu. 
    ''' Nazov uzla sa pouzije k identifikácii pri zápise chýb.</param>
    ''' <param name="u_Value">Hodnota na zapis pre XML element.</param>
    ''' <param name="u_Required">Specifikuje ze vyhladana hodnota je nevyhnutna, ak nie je, funkcia nevrati chybu.</param>
    ''' <param name="u_CreateCData">Spesifikuje vlozenie hodnoty do objektu typu XmlCDataSection.</param>
    ''' <returns>Objekt typu ZalvonoException.</returns>
    ''' <remarks>
    ''' Ak je v XMLElementParser objekte aktivna metoda Set_ParentElement, je cesta ku koncovému uzlu v pripade potreby
    ''' zjednodusena na parent/.../child. Potom v tomto pripade sa v parametri u_NodeName uvadza len child. V pripade, že 
    ''' Parent uzol nie je nastaveny, parameter u_NodeName reprezentuje celu cestu element.
    ''' </remarks>
    Public Function Set_Node_Value(ByVal u_NodeName As String, ByVal u_Value As String,
                                   Optional ByVal u_Required As Boolean = False, Optional ByVal u_CreateCData As Boolean = False) As mod_Exceptions.ZalvonoException

        On Error Resume Next
        ' The Disable_Convert_XML_Text setting is passed straight as z_Set_Node_Value's conversion
        ' flag, so Convert_Text_ToXml runs only when that setting is True.
        Return Me.z_Set_Node_Value(u_NodeName, u_Value, Me.prp_Settings.Disable_Convert_XML_Text, u_Required, u_CreateCData)

    End Function

    ''' <summary>
    ''' Creates one element under the current parent, or as the document's top-level element when
    ''' there is no parent and u_OptionalyInsertAsBaseAlement is set, and by default makes it the
    ''' new parent.
    ''' </summary>
    Public Function CreateElement(ByVal u_ElementName As String,
                                  Optional ByVal u_SetParentElement As Boolean = True,
                                  Optional ByVal u_OptionalyInsertAsBaseAlement As Boolean = False) As mod_Exceptions.ZalvonoException
        On Error Resume Next
        Dim objResult As mod_Exceptions.ZalvonoException = mod_Exceptions.GetDefault
        Dim loc_XPath As String
        Dim loc_NewElement As XmlElement
        Dim loc_Error As mod_Exceptions.ZalvonoException


        loc_XPath = ""

        ' The name is checked first, so an empty name is logged even when no document exists.
        If String.IsNullOrEmpty(u_ElementName) Then
            objResult.Description = "Nie je zadaný názov elementu."
            Me.z_LogItem_Add(u_ElementName, objResult.Description, True)
            Return objResult
        End If

        ' Elements are always created through lc_XMLDocument, so a document is required even when
        ' a parent exists.
        If lc_XMLDocument Is Nothing Then
            objResult.Description = "Nie je možné vytvoriť element, objekt dokumentu XML nie je zadaný."
            Me.z_LogItem_Add(u_ElementName, objResult.Description, True)
            Return objResult
        End If
        ' Without a parent an element can only be added at document level, and only when the
        ' caller asks for that.
        If lc_ParentElement Is Nothing AndAlso Not u_OptionalyInsertAsBaseAlement Then
            objResult.Description = "Nie je možné vytvoriť element, nie je rodičovský element."
            Me.z_LogItem_Add(u_ElementName, objResult.Description, True)
            Return objResult
        End If

        Err.Clear()
        loc_XPath = u_ElementName

        ' The name is used as is; it is not split into path steps as z_XMLNode_Create does.
        loc_NewElement = lc_XMLDocument.CreateElement(loc_XPath)
        ' Top-level insertion happens only when there is no parent; otherwise the flag is ignored
        ' and the parent receives the element.
        If Me.lc_ParentElement Is Nothing AndAlso u_OptionalyInsertAsBaseAlement Then
            lc_XMLDocument.AppendChild(loc_NewElement)
        Else
            lc_ParentElement.AppendChild(loc_NewElement)
        End If


        ' Catches errors from both CreateElement (invalid name) and AppendChild, such as a second
        ' top-level element on a document that already has one.
        If Err.Number <> 0 Then
            objResult.Description = "Chyba pri vytvorení elementu. " & Err.Description
            Me.z_LogItem_Add(u_ElementName, objResult.Description, True)
            Return objResult
        End If

        ' With the default True, calls nest: CreateElement("a") then CreateElement("b") gives a/b,
        ' and later relative paths start at b.
        If u_SetParentElement Then
            ' Set_ParentElement also records the new element's name as the log prefix.
            loc_Error = Me.Set_ParentElement(loc_NewElement)
            If Not loc_Error.Result Then
                objResult.Description = "Chyba po vytvorení elementu a nastavení ho na východzí element. " & loc_Error.GetFullDescription
                Me.z_LogItem_Add(u_ElementName, objResult.Description, True)
                Return objResult
            End If
        End If

        objResult.Result = True

        Return objResult
    End Function

    ''' <summary>
    ''' Tells whether an element has the named attribute; unlike the other readers it logs every
    ''' problem as a warning and leaves u_Result False on failure.
    ''' </summary>
    Public Function Attribute_Contains(ByVal u_NodeName As String,
                        ByVal u_AttributeName As String, ByRef u_Result As Boolean) As mod_Exceptions.ZalvonoException
        On Error Resume Next
        Dim u_Element As XmlElement
        Dim objResult As mod_Exceptions.ZalvonoException = mod_Exceptions.GetDefault


        'Inicializacia v pripade chyby vystupného parametra
        u_Result = False

        ' The parent element is required even when u_NodeName is empty.
        If lc_ParentElement Is Nothing Then
            objResult.Description = "Nie je zadaný XML element, parameter 'u_ParentNode'."
            Me.z_LogItem_Add(u_NodeName, objResult.Description, False)
            Return objResult
        End If

        If String.IsNullOrEmpty(u_AttributeName) Then
            objResult.Description = "Nie je zadaný zadaný názov atribútu z ktorého má byť hodnota vyčítaná, parameter 'u_AttributeName'."
            Me.z_LogItem_Add(u_NodeName & " - " & u_AttributeName, objResult.Description, False)
            Return objResult
        End If

        ' An empty node name checks the parent element itself.
        If String.IsNullOrEmpty(u_NodeName) Then
            u_Element = lc_ParentElement
        Else
            ' Uses SelectSingleNode directly instead of z_Get_XML_Element, so the path is
            ' evaluated with the parent element as context.
            u_Element = lc_ParentElement.SelectSingleNode(u_NodeName)

            If u_Element Is Nothing Then
                objResult.Description = "XML element '" & u_NodeName & "' nebol nájdený."
                Me.z_LogItem_Add(u_NodeName, "XML element nebol nájdený.", False)
                Return objResult
            End If
        End If

        ' HasAttribute is True even when the attribute's value is empty.
        u_Result = u_Element.HasAttribute(u_AttributeName)
        objResult.Result = True

        Return objResult
    End Function

    ''' <summary>
    ''' Reads one attribute of the element at u_NodeName (or of the parent when the name is empty)
    ''' and converts it to T; a missing attribute reads as empty text.
    ''' </summary>
    Public Function Get_Attribute_Value(Of T)(ByVal u_NodeName As String, ByVal u_AttributeName As String,
                    ByVal u_DefaultValue As T, ByRef urf_NodeValue As T,
                    Optional ByVal u_Required As Boolean = False) As mod_Exceptions.ZalvonoException

        On Error Resume Next
        Dim u_Element As XmlElement = Nothing
        Dim aktValue As String
        Dim objResult As mod_Exceptions.ZalvonoException = mod_Exceptions.GetDefault


        'nastavenie defaultnej hodnoty
        urf_NodeValue = u_DefaultValue

        ' urf_NodeValue already holds the default here; a missing parent is always logged as an
        ' error.
        If lc_ParentElement Is Nothing Then
            objResult.Description = "Nie je zadaný XML element, parameter 'u_ParentNode'."
            Me.z_LogItem_Add(u_NodeName, objResult.Description, True)
            GoTo Exit_Get_Attribute_Value
        End If

        If String.IsNullOrEmpty(u_AttributeName) Then
            objResult.Description = "Nie je zadaný názov atribútu z ktorého má byť hodnota vyčítaná, parameter 'u_AttributeName'."
            Me.z_LogItem_Add(u_NodeName & " - " & u_AttributeName, objResult.Description, u_Required)
            GoTo Exit_Get_Attribute_Value
        End If

        ' An empty node name reads the attribute from the parent element itself.
        If String.IsNullOrEmpty(u_NodeName) Then
            u_Element = lc_ParentElement
        Else
            Dim objError As mod_Exceptions.ZalvonoException = Me.z_Get_XML_Element(u_NodeName, u_Element)

            If objError.Result = False Then
                objResult.Description = objError.GetFullDescription
                ' Unlike Get_Node_Value, path evaluation errors are logged by the required flag
                ' here.
                Me.z_LogItem_Add(u_NodeName, objError.GetFullDescription, u_Required)
                GoTo Exit_Get_Attribute_Value
            End If


            If u_Element Is Nothing Then
                objResult.Description = "XML element '" & u_NodeName & "' nebol nájdený."
                Me.z_LogItem_Add(u_NodeName, "XML element nebol nájdený.", u_Required)
                GoTo Exit_Get_Attribute_Value
            End If
        End If

        aktValue = ""
        ' GetAttribute returns an empty string for a missing attribute, so missing and empty
        ' values are handled alike below.
        aktValue = u_Element.GetAttribute(u_AttributeName)

        If aktValue = String.Empty Then aktValue = ""

        If GetType(T) Is GetType(Date) Then
            ' Empty or short text is refused for dates whether or not the value is required;
            ' optional reads turn that into a warning at the exit label.
            If String.IsNullOrEmpty(aktValue) OrElse aktValue.Length < 10 Then
                objResult.Description = "Vyčítaná hodnota neobsahuje správny formát dátumu (dd.mm.rrrr alebo dd.mm.rrrr hh.mm)."
                Me.z_LogItem_Add(u_NodeName, objResult.Description, u_Required)

                GoTo Exit_Get_Attribute_Value
            End If

            ' Ten characters means date only; longer text is read with its time part.
            If aktValue.Length = 10 Then
                urf_NodeValue = CType(CObj(mod_DateAndTime.Convert_String_To_Date(aktValue)), T)
            ElseIf aktValue.Length > 10 Then
                urf_NodeValue = CType(CObj(mod_DateAndTime.Convert_String_To_DateTime(aktValue)), T)
            Else
                objResult.Description = "Vyčítaná hodnota neobsahuje správny formát dátumu (dd.mm.rrrr alebo dd.mm.rrrr hh.mm)."
                Me.z_LogItem_Add(u_NodeName, objResult.Description, u_Required)

                GoTo Exit_Get_Attribute_Value
            End If
        ElseIf GetType(T) Is GetType(Boolean) Then

            If String.IsNullOrEmpty(aktValue) Then
                objResult.Description = "Vyčítaná hodnota je prázdna, nie je možné vyčítať hodnotu ano/nie."
                Me.z_LogItem_Add(u_NodeName, objResult.Description, u_Required)

                GoTo Exit_Get_Attribute_Value
            End If

            ' Unlike Get_Node_Value there is no Boolean.Parse step; every value goes to
            ' ConvertVB6_To_Boolean.
            urf_NodeValue = CType(CObj(mod_Numerics.ConvertVB6_To_Boolean(aktValue)), T)
        ElseIf GetType(T) Is GetType(Double) OrElse
            GetType(T) Is GetType(Integer) OrElse GetType(T) Is GetType(Single) OrElse
            GetType(T) Is GetType(Short) OrElse GetType(T) Is GetType(Decimal) OrElse
            GetType(T) Is GetType(Long) OrElse GetType(T) Is GetType(Byte) Then

            If String.IsNullOrEmpty(aktValue) Then
                objResult.Description = "Vyčítaná hodnota je prázdna, nie je možné vyčítať hodnotu čísla."
                Me.z_LogItem_Add(u_NodeName, objResult.Description, u_Required)

                GoTo Exit_Get_Attribute_Value
            End If

            ' The same shared mod_Numerics.Val conversion as in Get_Node_Value.
            urf_NodeValue = CType(CObj(mod_Numerics.Val(aktValue)), T)
        Else

            ' Text and other types are handled as in Get_Node_Value, using the same
            ' Disable_Convert_XML_Text flag.
            If Not Me.prp_Settings.Disable_Convert_XML_Text Then
                urf_NodeValue = CType(CObj(mod_XML.Convert_Text_FromXml(aktValue)), T)
            Else
                urf_NodeValue = CType(CObj(aktValue), T)
            End If

        End If

        objResult.Result = True

Exit_Get_Attribute_Value:
        ' Same rule as in Get_Node_Value: optional reads with a problem return Result True marked
        ' as a warning.
        If Not u_Required AndAlso Not String.IsNullOrEmpty(objResult.Description) Then
            objResult.Result = True
            objResult.IsWarning = True
        End If

        Return objResult

    End Function


    ''' <summary>
    ''' Uses the same type rules as the generic Set_Node_Value, then hands the text to
    ''' z_Set_Attribute_Value.
    ''' </summary>
    Public Function Set_Attribute_Value(Of T)(ByVal u_NodeName As String, ByVal u_AttributeName As String,
                    ByVal u_Value As T, Optional ByVal u_Required As Boolean = False) As mod_Exceptions.ZalvonoException
        On Error Resume Next
        Dim aktValue As String = ""


        If GetType(T) Is GetType(Date) Then
            ' Midnight values are written as date only, other times as date and time.
            If CDate(CObj(u_Value)).ToString("HH:mm:ss") = TimeSerial(0, 0, 0) Then
                aktValue = mod_DateAndTime.Convert_Date_To_String(CDate(CObj(u_Value)), "dd.MM.yyyy")
            Else
                aktValue = mod_DateAndTime.Convert_DateTime_ToString(CDate(CObj(u_Value)))
            End If

        ElseIf GetType(T) Is GetType(Double) OrElse GetType(T) Is GetType(Integer) OrElse GetType(T) Is GetType(Single) OrElse
            GetType(T) Is GetType(Short) OrElse GetType(T) Is GetType(Byte) OrElse GetType(T) Is GetType(Decimal) OrElse GetType(T) Is GetType(Long) Then
            ' All listed number types go through Double before formatting.
            aktValue = mod_Numerics.Convert_Number_To_String(CDbl(CObj(u_Value)), -1, "")

        ElseIf GetType(T) Is GetType(Byte) Then
            aktValue = CStr(CObj(u_Value))

        ElseIf GetType(T) Is GetType(Boolean) Then
            ' Booleans use the same text form as the node value writers.
            aktValue = CStr(mod_Numerics.ConvertVB6_From_Boolean(CBool(CObj(u_Value))))

        Else
            aktValue = CStr(CObj(u_Value))
        End If

        ' z_Set_Attribute_Value still runs Convert_Text_ToXml on non-empty text, so every
        ' overload's output is converted there.
        Return Me.z_Set_Attribute_Value(u_NodeName, u_AttributeName, aktValue, u_Required)

    End Function

    Public Function Set_Attribute_Value(ByVal u_NodeName As String, ByVal u_AttributeName As String,
                    ByVal u_Value As Integer, Optional ByVal u_Required As Boolean = False) As mod_Exceptions.ZalvonoException
        On Error Resume Next
        Dim aktValue As String = ""


        ' Integer attributes use the same number formatting as element values.
        aktValue = mod_Numerics.Convert_Number_To_String(u_Value, -1, "")

        Return Me.z_Set_Attribute_Value(u_NodeName, u_AttributeName, aktValue, u_Required)
    End Function

    Public Function Set_Attribute_Value(ByVal u_NodeName As String, ByVal u_AttributeName As String,
                    ByVal u_Value As Double, Optional ByVal u_Required As Boolean = False) As mod_Exceptions.ZalvonoException
        On Error Resume Next
        Dim aktValue As String = ""


        ' Doubles use the shared formatting call.
        aktValue = mod_Numerics.Convert_Number_To_String(u_Value, -1, "")

        Return Me.z_Set_Attribute_Value(u_NodeName, u_AttributeName, aktValue, u_Required)
    End Function

    Public Function Set_Attribute_Value(ByVal u_NodeName As String, ByVal u_AttributeName As String,
                    ByVal u_Value As Single, Optional ByVal u_Required As Boolean = False) As mod_Exceptions.ZalvonoException
        On Error Resume Next
        Dim aktValue As String = ""


        ' Singles use the shared formatting call.
        aktValue = mod_Numerics.Convert_Number_To_String(u_Value, -1, "")


        Return Me.z_Set_Attribute_Value(u_NodeName, u_AttributeName, aktValue, u_Required)
    End Function

    Public Function Set_Attribute_Value(ByVal u_NodeName As String, ByVal u_AttributeName As String,
                    ByVal u_Value As Decimal, Optional ByVal u_Required As Boolean = False) As mod_Exceptions.ZalvonoException
        On Error Resume Next
        Dim aktValue As String = ""


        ' Decimals use the shared formatting call.
        aktValue = mod_Numerics.Convert_Number_To_String(u_Value, -1, "")


        Return Me.z_Set_Attribute_Value(u_NodeName, u_AttributeName, aktValue, u_Required)
    End Function

    Public Function Set_Attribute_Value(ByVal u_NodeName As String, ByVal u_AttributeName As String,
                    ByVal u_Value As Byte, Optional ByVal u_Required As Boolean = False) As mod_Exceptions.ZalvonoException
        On Error Resume Next


        ' Bytes are written with CStr, without the number formatting call.
        Return Me.z_Set_Attribute_Value(u_NodeName, u_AttributeName, CStr(u_Value), u_Required)
    End Function

    Public Function Set_Attribute_Value(ByVal u_NodeName As String, ByVal u_AttributeName As String,
                    ByVal u_Value As Boolean, Optional ByVal u_Required As Boolean = False) As mod_Exceptions.ZalvonoException
        On Error Resume Next
        Dim aktValue As String = ""


        ' Booleans use the same text form as the node value writers.
        aktValue = CStr(mod_Numerics.ConvertVB6_From_Boolean(u_Value))


        Return Me.z_Set_Attribute_Value(u_NodeName, u_AttributeName, aktValue, u_Required)
    End Function

    Public Function Set_Attribute_Value_Date(ByVal u_NodeName As String,
                                             ByVal u_AttributeName As String,
                                             ByVal u_DateValue As Date,
                    Optional ByVal u_Required As Boolean = False) As mod_Exceptions.ZalvonoException
        On Error Resume Next
        Dim aktValue As String = ""


        ' Date.MinValue writes an empty attribute value.
        If u_DateValue <> Date.MinValue Then
            aktValue = mod_DateAndTime.Convert_Date_To_String(u_DateValue, "dd.MM.yyyy")
        End If

        Return Me.z_Set_Attribute_Value(u_NodeName, u_AttributeName, aktValue, u_Required)
    End Function

    Public Function Set_Attribute_Value_DateTime(ByVal u_NodeName As String, ByVal u_AttributeName As String,
                    ByVal u_DateValue As Date, Optional ByVal u_Required As Boolean = False) As mod_Exceptions.ZalvonoException
        On Error Resume Next
        Dim aktValue As String = ""

        ' Date.MinValue writes an empty attribute value; other values always keep their time.
        If u_DateValue <> Date.MinValue Then
            aktValue = mod_DateAndTime.Convert_DateTime_ToString(u_DateValue)
        End If


        Return Me.z_Set_Attribute_Value(u_NodeName, u_AttributeName, aktValue, u_Required)
    End Function

    Public Function Set_Attribute_Value(ByVal u_NodeName As String, ByVal u_AttributeName As String,
                    ByVal u_Value As String, Optional ByVal u_Required As Boolean = False, Optional ByVal u_CreateCData As Boolean = False) As mod_Exceptions.ZalvonoException
        On Error Resume Next

        ' The CDATA flag is accepted but not passed on, since attribute values cannot hold CDATA
        ' sections.
        Return Me.z_Set_Attribute_Value(u_NodeName, u_AttributeName, u_Value, u_Required)
    End Function


    ''' <summary>
    ''' Removes the element found by u_NodeName below the current parent; a missing element is
    ''' logged as a warning and returns Result False.
    ''' </summary>
    Public Function Remove_Node(ByVal u_NodeName As String,
                    Optional ByVal u_Required As Boolean = False) As mod_Exceptions.ZalvonoException
        On Error Resume Next
        Dim u_RemovedElement As XmlElement
        Dim aktTmpNodePath As String = ""
        Dim objResult As mod_Exceptions.ZalvonoException = mod_Exceptions.GetDefault

        ' The path is evaluated with the parent element as context.
        u_RemovedElement = lc_ParentElement.SelectSingleNode(u_NodeName)

        If u_RemovedElement Is Nothing Then
            objResult.Description = "XML element '" & u_NodeName & "' nebol nájdený."
            Me.z_LogItem_Add(u_NodeName, "XML element nebol nájdený.", False)
            Return objResult
        End If

        Err.Clear()
        ' RemoveChild is called on the parent itself, so the path must match a direct child; for a
        ' deeper match such as "a/b" the removal raises and the error is returned.
        lc_ParentElement.RemoveChild(u_RemovedElement)

        If Err.Number <> 0 Then
            objResult.Description = "Chyba pri odstránení elementu '" & u_NodeName & "'. " & Err.Description
            ' Removal errors are logged as errors only for required calls.
            Me.z_LogItem_Add(u_NodeName, objResult.Description, u_Required)
        Else
            objResult.Result = True
        End If

        Return objResult

    End Function

#End Region


#End Region


#Region " Private Operations "

    ''' <summary>
    ''' Shared writer for every Set_Node_Value overload: finds or creates the element, then replaces
    ''' its content with u_Value, as text or CDATA.
    ''' </summary>
    Private Function z_Set_Node_Value(ByVal u_NodeName As String, ByVal u_Value As String, u_ConvertTextToXML As Boolean, Optional ByVal u_Required As Boolean = False, Optional ByVal u_CreateCData As Boolean = False) As mod_Exceptions.ZalvonoException
        On Error Resume Next
        Dim u_Element As XmlElement
        Dim objError As mod_Exceptions.ZalvonoException
        Dim objResult As mod_Exceptions.ZalvonoException = mod_Exceptions.GetDefault


        ' Checked before the parent, so an empty name is logged by the required flag.
        If String.IsNullOrEmpty(u_NodeName) Then
            objResult.Description = "Nie je zadaný názov elementu, do ktorého sa má vložiť hodnota '" & u_Value & "'."
            Me.z_LogItem_Add(u_NodeName, objResult.Description, u_Required)
            Return objResult
        End If


        ' Writes always need a parent element, even for "//" paths.
        If lc_ParentElement Is Nothing Then
            objResult.Description = "Nie je zadaný XML element, parameter 'u_ParentNode'."
            Me.z_LogItem_Add(u_NodeName, objResult.Description, True)
            Return objResult
        End If


        ' Upper-casing happens before any XML conversion or CDATA wrapping, e.g. "abc" is stored
        ' as "ABC".
        If Me.Settings.ConvertTextValuesToUpper Then
            ' VB compares Nothing as an empty string here, so both null and empty values are
            ' skipped.
            If u_Value <> Nothing Then
                u_Value = u_Value.ToUpper
            End If
        End If

        u_Element = Nothing

        ' An evaluation error is not checked; it leaves u_Element Nothing, and the creation branch
        ' below takes over.
        objError = Me.z_Get_XML_Element(u_NodeName, u_Element)


        If u_Element Is Nothing Then
            'ak je nastavene vytvorenie neexistujuceho xml elementu
            If Me.prp_Settings.NotExistingElement_Create Then
                objError = Me.z_XMLNode_Create(u_NodeName)
                If Not objError.Result Then
                    objResult = mod_Exceptions.Get("XML element '" & u_NodeName & "' nebol vytvorený.", objError, 0, mod_Exceptions.ZalvonoException.enm_ExceptionTypes.Standard)

                    Me.z_LogItem_Add(u_NodeName, "XML element nebol vytvorený. " & objError.Description, u_Required)
                    Return objResult
                Else
                    ' The second lookup finds the element just built; it fails when the path
                    ' cannot be matched even after creation.
                    objError = Me.z_Get_XML_Element(u_NodeName, u_Element)
                    If u_Element Is Nothing Then
                        objResult.Description = "XML element '" & u_NodeName & "' nebol nájdený."
                        Me.z_LogItem_Add(u_NodeName, "XML element nebol nájdený.", u_Required)
                        Return objResult
                    End If
                End If
            Else
                ' With creation off, a missing element is a plain failure logged by the required
                ' flag.
                objResult.Description = "XML element '" & u_NodeName & "' nebol nájdený."
                Me.z_LogItem_Add(u_NodeName, "XML element nebol nájdený.", u_Required)
                Return objResult
            End If
        End If


        ' When the first child is a CDATA section, only its text is replaced; the section and any
        ' other children stay, regardless of u_CreateCData.
        If Me.z_Contains_CDATA(u_Element) Then
            u_Element.FirstChild.InnerText = u_Value
        Else
            ' Clearing InnerXml removes all existing children, so writing a value to an element
            ' that has child elements deletes them.
            u_Element.InnerXml = ""
            ' Or evaluates both flags; either the call argument or the Force_CData_Elements
            ' setting makes the value a CDATA section.
            If u_CreateCData Or Me.prp_Settings.Force_CData_Elements Then
                u_Element.AppendChild(lc_XMLDocument.CreateCDataSection(u_Value))
            Else
                ' Text conversion is skipped for CDATA and runs only when the caller passes True.
                If u_ConvertTextToXML Then
                    u_Value = mod_XML.Convert_Text_ToXml(u_Value, False)
                End If
                ' Setting InnerText replaces the content with a single text node.
                u_Element.InnerText = u_Value
            End If
        End If

        ' Success here means the content was replaced; errors raised under On Error Resume Next
        ' are not checked.
        objResult.Result = True

        Return objResult
    End Function


    ''' <summary>
    ''' Shared writer for every Set_Attribute_Value overload: finds the target element, creates it
    ''' if allowed, then sets or adds the attribute.
    ''' </summary>
    Private Function z_Set_Attribute_Value(ByVal u_NodeName As String, ByVal u_AttributeName As String,
                    ByVal u_Value As String, Optional ByVal u_Required As Boolean = False) As mod_Exceptions.ZalvonoException
        On Error Resume Next
        Dim u_Element As XmlAttribute
        Dim u_ParentElement As XmlElement
        Dim u_ElementAdded As Boolean = False
        Dim objError As mod_Exceptions.ZalvonoException
        Dim objResult As mod_Exceptions.ZalvonoException = mod_Exceptions.GetDefault


        ' A parent element is required for every attribute write.
        If lc_ParentElement Is Nothing Then
            objResult.Description = "Nie je zadaný XML element, parameter 'u_ParentNode'."
            Me.z_LogItem_Add(u_NodeName, objResult.Description, True)
            Return objResult
        End If

        ' An empty attribute name is logged by the required flag with "node - attribute" as the
        ' node name.
        If String.IsNullOrEmpty(u_AttributeName) Then
            objResult.Description = "Nie je zadaný názov atribútu do ktorého má byť hodnota zapísaná, parameter 'u_AttributeName'."
            Me.z_LogItem_Add(u_NodeName & " - " & u_AttributeName, objResult.Description, u_Required)
            Return objResult
        End If


        ' Upper-casing runs before the XML conversion, as in z_Set_Node_Value.
        If Me.Settings.ConvertTextValuesToUpper Then
            If u_Value <> Nothing Then
                u_Value = u_Value.ToUpper
            End If
        End If


        u_ParentElement = Nothing
        ' An empty node name writes the attribute on the parent element itself.
        If String.IsNullOrEmpty(u_NodeName) Then
            u_ParentElement = lc_ParentElement
        Else
            objError = Me.z_Get_XML_Element(u_NodeName, u_ParentElement)

            ' Path evaluation errors are always logged as errors here.
            If objError.Result = False Then
                objResult.Description = objError.GetFullDescription
                Me.z_LogItem_Add(u_NodeName, objResult.Description, True)
                Return objResult
            End If


            If lc_ParentElement Is Nothing Then
                objResult.Description = "XML element '" & u_NodeName & "' nebol nájdený."
                Me.z_LogItem_Add(u_NodeName, "XML element nebol nájdený.", True)
                Return objResult
            End If
        End If

        ' A missing target element is created only when NotExistingElement_Create is on.
        If u_ParentElement Is Nothing Then
            'ak je nastavene vytvorenie neexistujuceho xml elementu
            If Me.prp_Settings.NotExistingElement_Create Then
                ' The whole u_NodeName becomes one element name appended to the parent; it is not
                ' split into steps as in z_XMLNode_Create.
                u_ParentElement = lc_XMLDocument.CreateElement(u_NodeName)
                lc_ParentElement.AppendChild(u_ParentElement)
                u_ElementAdded = True

            Else
                objResult.Description = "XML element '" & u_NodeName & "' nebol nájdený."
                Me.z_LogItem_Add(u_NodeName, "XML element nebol nájdený.", u_Required)
                Return objResult
            End If
        End If

        ' A new element cannot have the attribute yet, so it is created directly.
        If u_ElementAdded Then
            u_Element = lc_XMLDocument.CreateAttribute(u_AttributeName)
        Else
            ' An existing attribute node is updated in place, which keeps its position among the
            ' element's attributes.
            u_Element = u_ParentElement.GetAttributeNode(u_AttributeName)
            If u_Element Is Nothing Then
                u_Element = lc_XMLDocument.CreateAttribute(u_AttributeName)
                u_ElementAdded = True
            End If
        End If

        ' Empty and null values become an empty attribute; others go through Convert_Text_ToXml
        ' with True.
        If String.IsNullOrEmpty(u_Value) OrElse u_Value.Length = 0 Then
            u_Element.Value = ""
        Else
            u_Element.Value = mod_XML.Convert_Text_ToXml(u_Value, True)
        End If
        ' A newly created attribute is attached only when NotExistingElement_Create is on; with it
        ' off, only attributes already on the element are updated.
        If u_ElementAdded And Me.prp_Settings.NotExistingElement_Create Then
            u_ParentElement.SetAttributeNode(u_Element)
        End If

        ' Reached on every path after the target is resolved.
        objResult.Result = True

        Return objResult
    End Function


    ''' <summary>
    ''' Maps the required flag to a log type: True gives Error, False gives Warning.
    ''' </summary>
    Private Function z_LogItem_Add(ByVal u_NodeName As String, ByVal u_Description As String, Optional ByVal u_Required As Boolean = False) As Boolean
        On Error Resume Next
        Dim aktErrType As enm_LogType
        Dim objResult As Boolean = False

        If u_Required = True Then
            aktErrType = enm_LogType.Error
        Else
            aktErrType = enm_LogType.Warning
        End If

        objResult = Me.z_LogItem_Add(u_NodeName, u_Description, aktErrType)

        Return objResult
    End Function


    ''' <summary>
    ''' Appends one entry and raises the matching counter; Info entries change no counter.
    ''' </summary>
    Private Function z_LogItem_Add(ByVal u_NodeName As String, ByVal u_Description As String, ByVal u_LogType As enm_LogType) As Boolean
        On Error Resume Next
        Dim aktLogItem As New stc_LogItem
        Dim objResult As Boolean = False

        aktLogItem.LogType = u_LogType

        If u_LogType = enm_LogType.Error Then
            lc_ErrorCount = lc_ErrorCount + 1
        ElseIf u_LogType = enm_LogType.Warning Then
            lc_WarningCount = lc_WarningCount + 1
        End If


        aktLogItem.Text = u_Description
        ' Builds the node name from the current parent name, e.g. parent "Order" and node "Price"
        ' give "Order/Price"; an empty node gives "Order/".
        aktLogItem.NodeName = lc_ParentElementName & "/" & u_NodeName

        lc_LogItems.Add(aktLogItem)
        objResult = True

        Return objResult
    End Function


    ''' <summary>
    ''' Builds the log text for one entry type, one line per entry, with an Info heading printed
    ''' only when it stands right before an entry of that type.
    ''' </summary>
    Private Function z_Log_ToString(ByVal u_MessageType As enm_LogType) As String
        On Error Resume Next
        Dim i As Integer
        Dim buffLogItem As stc_LogItem
        Dim loc_Message As New StringBuilder

        ' Walks the log in insertion order, so the output follows the order of the calls that
        ' logged.
        For i = 0 To lc_LogItems.Count - 1
            buffLogItem = Me.z_LogItem_Get(i)
            If buffLogItem.LogType = u_MessageType Then
                Dim tmpLogItem As stc_LogItem = Me.z_LogItem_Get(i)
                ' NodeName always holds at least the slash from z_LogItem_Add, so the " - "
                ' separator is written for every parser-made entry.
                If Not String.IsNullOrEmpty(tmpLogItem.NodeName) Then
                    loc_Message.Append(Me.z_LogItem_Get(i).NodeName & " - ")
                End If

                loc_Message.Append(Me.z_LogItem_Get(i).Text & vbNewLine)
            Else
                ' Only Info entries are considered as headings; entries of the other type are
                ' skipped.
                Dim tmpLogItem As stc_LogItem = lc_LogItems.Item(i)
                If tmpLogItem.LogType = enm_LogType.Info Then
                    ' Looks one entry ahead; e.g. [Info "Import", Error for "Order/Price"] prints
                    ' "Import" and then "Order/Price - text" in Errors_ToString, but only the
                    ' heading's text is printed.
                    If i + 1 <= lc_LogItems.Count - 1 Then
                        Dim secondLogItem As stc_LogItem = Me.z_LogItem_Get(i + 1)
                        If secondLogItem.LogType = u_MessageType Then
                            loc_Message.Append(Me.z_LogItem_Get(i).Text & vbNewLine)
                        End If
                    End If
                End If
            End If
        Next

        Return loc_Message.ToString
    End Function


    ''' <summary>
    ''' Returns the entry at the index, or a new empty entry when the index is past the end.
    ''' </summary>
    Private Function z_LogItem_Get(ByVal u_Index As Integer) As stc_LogItem
        On Error Resume Next
        Dim objResult As stc_LogItem = Nothing

        objResult = New stc_LogItem
        ' An empty entry has LogType Info and Nothing for both strings.
        If u_Index > lc_LogItems.Count - 1 Then
            Return objResult
        End If

        objResult = lc_LogItems.Item(u_Index)

        Return objResult
    End Function


    ''' <summary>
    ''' True only when the first child is a CDATA section; a text node in front of it, such as
    ''' whitespace, gives False.
    ''' </summary>
    Private Function z_Contains_CDATA(ByVal u_XMLElement As XmlElement) As Boolean
        On Error Resume Next

        ' Exit Function returns the default False for a Nothing element.
        If u_XMLElement Is Nothing Then Exit Function

        If u_XMLElement.ChildNodes.Count > 0 Then
            If u_XMLElement.FirstChild.NodeType = XmlNodeType.CDATA Then
                Return True
            End If
        End If

        Return False
    End Function


    ''' <summary>
    ''' Ziska prvý objekt typu XmlElement dohľadaný vzpocte podla u_XPath v rámci daného objektu XML dokumentu.
    ''' </summary>
    ''' <param name="u_XPath">Cesta k elementu.</param>
    ''' <param name="u_Element">Objekt objekt typu XmlElement dohľadaný v objekte XML dokumentu.</param>
    ''' <returns>Objekt typu ZalvonoException.</returns>
    ''' <remarks>
    ''' Ak nie je cesta odvodená od root elementu, element je dohľadaný v ramci podradenych elementov defaultného otcovského elementu (Parent element).
    ''' Ak nie je defaultný otcovský element nastavný vyhľadávanie elementu sa začne ako odvodené od root elementu.
    ''' </remarks>
    Private Function z_Get_XML_Element(ByVal u_XPath As String, ByRef u_Element As XmlElement) As mod_Exceptions.ZalvonoException
        ' Central lookup for single elements: "//" paths and lookups without a parent run on the
        ' document, all others relative to the parent. Not finding anything still returns Result
        ' True, marked as a warning, so callers must check u_Element for Nothing.
        Err.Clear()
        Dim objResult As mod_Exceptions.ZalvonoException = mod_Exceptions.GetDefault

        Try
            ' An absolute path with one leading slash, such as "/Root/Items", also works from the
            ' parent, since XPath resolves it from the document root.
            If lc_ParentElement Is Nothing OrElse u_XPath.StartsWith("//") Then
                ' The cast to XmlElement raises when the match is another node kind, such as an
                ' attribute or text node; the catch turns that into a failure.
                u_Element = CType(lc_XMLDocument.SelectSingleNode(u_XPath), XmlElement)
            Else
                u_Element = CType(lc_ParentElement.SelectSingleNode(u_XPath), XmlElement)
            End If

            If u_Element Is Nothing Then
                objResult.IsWarning = True
            End If


            objResult.Result = True

        Catch ex As Exception
            objResult = mod_Exceptions.Get(ex)

        End Try

        Return objResult
    End Function

    ''' <summary>
    ''' Ziska prvý objekt typu XmlElement dohľadaný vzpocte podla u_XPath v rámci daného elementu.
    ''' </summary>
    ''' <param name="u_XPath">Cesta k elementu.</param>
    ''' <param name="u_ParentElement">Nadradený element v ktorom sa hľadaný element nachádza.</param>
    ''' <param name="u_Element">Objekt objekt typu XmlElement dohľadaný v objekte XML dokumentu.</param>
    ''' <returns>Objekt typu ZalvonoException.</returns>
    Private Function z_Get_XML_Element(ByVal u_XPath As String, ByVal u_ParentElement As XmlElement, ByRef u_Element As XmlElement) As mod_Exceptions.ZalvonoException
        ' Same lookup as the other overload but against an explicit element; a Nothing element
        ' returns Result False with a description and writes no log entry.
        Err.Clear()
        Dim objResult As mod_Exceptions.ZalvonoException = mod_Exceptions.GetDefault

        If u_ParentElement Is Nothing Then
            objResult.Description = "Nadradený (otcovský) element nie je nastavený."
            Return objResult
        End If

        Try

            ' Here the path is always relative to the given element, even when it starts with
            ' "//".
            u_Element = CType(u_ParentElement.SelectSingleNode(u_XPath), XmlElement)

            If u_Element Is Nothing Then
                objResult.IsWarning = True
            End If

            objResult.Result = True
        Catch ex As Exception
            objResult = mod_Exceptions.Get(ex)

        End Try

        Return objResult
    End Function


    ''' <summary>
    ''' Like z_Get_XML_Element but returns all matches; there is no "//" special case, so with a
    ''' parent set the query uses it as context.
    ''' </summary>
    Private Function z_Get_XML_NodeList(ByVal u_XPath As String, ByRef u_NodeList As XmlNodeList) As mod_Exceptions.ZalvonoException
        Err.Clear()
        Dim objResult As mod_Exceptions.ZalvonoException = mod_Exceptions.GetDefault

        Try
            If lc_ParentElement Is Nothing Then
                u_NodeList = lc_XMLDocument.SelectNodes(u_XPath)
            Else
                u_NodeList = lc_ParentElement.SelectNodes(u_XPath)
            End If

            If u_NodeList Is Nothing Then
                objResult.IsWarning = True
            End If

            objResult.Result = True
        Catch ex As Exception
            objResult = mod_Exceptions.Get(ex)

        End Try

        Return objResult
    End Function


    ''' <summary>
    ''' Builds every missing element along a path, step by step, and reports success once the last
    ''' step exists; elements that already exist are reused.
    ''' </summary>
    Private Function z_XMLNode_Create(ByVal u_XPath As String) As mod_Exceptions.ZalvonoException
        On Error Resume Next
        Dim objResult As mod_Exceptions.ZalvonoException = mod_Exceptions.GetDefault
        Dim objError As mod_Exceptions.ZalvonoException
        Dim u_ParentElement As XmlElement
        Dim tmpElementPath As String = ""
        Dim u_Element As XmlElement
        Dim bufPath As String = u_XPath
        Dim aktPath As String

        ' "//" starts at the root element and is removed; the rest of the path is then matched
        ' from below the root.
        If Left(bufPath, 2) = "//" Then
            u_ParentElement = Me.Root_Element_Get
            bufPath = bufPath.Substring(2)
        Else
            u_ParentElement = Me.Parent_Element
            ' A single leading slash is removed, but the walk still starts at the current parent,
            ' not at the root.
            If bufPath.StartsWith("/") Then
                bufPath = bufPath.Substring(1)
            End If
        End If

        ' One trailing slash is dropped so that Split does not yield an empty last step.
        If bufPath.EndsWith("/") Then
            bufPath = bufPath.Substring(0, bufPath.Length - 1)
        End If

        Dim arrPaths As String()

        ' E.g. "Items/Item/Price" gives three steps; a path without slashes gives a single step.
        If bufPath.IndexOf("/") > -1 Then
            arrPaths = bufPath.Split("/"c)
        Else
            arrPaths = New String() {bufPath}
        End If

        u_Element = Nothing
        For Each aktPath In arrPaths

            u_Element = Nothing
            ' Each step is looked up as a child of the element reached so far; e.g. with only
            ' Items present, Item and then Price are created below it.
            objError = Me.z_Get_XML_Element(aktPath, u_ParentElement, u_Element)

            If u_Element Is Nothing Then
                ' The step text is used as the new element's name; an invalid name raises here and
                ' ends the walk with that error.
                u_Element = lc_XMLDocument.CreateElement(aktPath)
                If Err.Number <> 0 Then
                    objResult = mod_Exceptions.Get(Err.GetException)
                    GoTo Exit_XMLNode_Create
                End If

                u_ParentElement.AppendChild(u_Element)

                ' Looks the step up again to get the element now in the tree, confirming the
                ' append.
                objError = Me.z_Get_XML_Element(aktPath, u_ParentElement, u_Element)

                If u_Element Is Nothing Then
                    objResult = mod_Exceptions.Get(Err.GetException)
                    GoTo Exit_XMLNode_Create
                End If
            Else

            End If

            ' Descends one level, so the next step is searched below the element just found or
            ' created.
            u_ParentElement = u_Element
        Next

        objResult.Result = True


' Reached from both the normal end and the error exits.
Exit_XMLNode_Create:
        If u_ParentElement IsNot Nothing Then
            u_ParentElement = Nothing
        End If


        If u_Element IsNot Nothing Then
            u_Element = Nothing
        End If

        Return objResult
    End Function


    ''' <summary>
    ''' Inserts a comment in front of the element found by the path, searching from the root element
    ''' for "//" paths and from the parent otherwise.
    ''' </summary>
    Private Function z_XMLNode_Create_Comment(ByVal u_XPath As String, ByVal u_NoticeText As String) As mod_Exceptions.ZalvonoException
        On Error Resume Next
        Dim u_ParentElement As XmlElement = Nothing
        Dim u_Element As XmlElement = Nothing
        Dim u_NewComment As XmlComment = Nothing
        Dim bufPath As String = u_XPath
        Dim bufText As String = u_NoticeText
        Dim objError As mod_Exceptions.ZalvonoException
        Dim objResult As mod_Exceptions.ZalvonoException = mod_Exceptions.GetDefault


        ' A null, empty or blank path is refused with a description and no log entry.
        If String.IsNullOrEmpty(u_XPath) OrElse u_XPath.Trim.Length = 0 Then
            objResult.Description = "Nie je zadaná cesta k elementu, ktorému má byť vytorená poznámka."
        Else
            ' A blank comment text is refused in the same way.
            If String.IsNullOrEmpty(u_NoticeText) OrElse u_NoticeText.Trim.Length = 0 Then
                objResult.Description = "Nie je zadaný text poznámky."
            Else

                ' Same start rules as z_XMLNode_Create: "//" searches below the root element,
                ' other paths below the parent.
                If bufPath.Substring(0, 2) = "//" Then
                    u_ParentElement = Me.Root_Element_Get
                    bufPath = bufPath.Substring(2)
                Else
                    u_ParentElement = Me.Parent_Element
                    If bufPath.StartsWith("/") Then
                        bufPath = bufPath.Substring(1)
                    End If
                End If


                If bufPath.EndsWith("/") Then
                    bufPath = bufPath.Substring(0, bufPath.Length - 1)
                End If


                ' The explicit-parent lookup is used, so the path is evaluated with
                ' u_ParentElement as context.
                objError = Me.z_Get_XML_Element(bufPath, u_ParentElement, u_Element)

                If Not objError.Result Then
                    objResult = mod_Exceptions.Get(Err.GetException)
                Else
                    If u_Element Is Nothing Then
                        objResult.Description = "Nebol nájdený element '" & u_XPath & "', ku ktorému má byť poznámka vytvorená."
                    Else
                        ' The text goes through Convert_Text_ToXml with False before the comment
                        ' is created.
                        bufText = mod_XML.Convert_Text_ToXml(bufText, False)
                        u_NewComment = lc_XMLDocument.CreateComment(bufText)

                        Err.Clear()
                        ' InsertBefore on the start element needs u_Element to be its direct
                        ' child, so only single-step paths get a comment; deeper matches raise and
                        ' are reported.
                        u_ParentElement.InsertBefore(u_NewComment, u_Element)

                        If Err.Number <> 0 Then
                            objResult = mod_Exceptions.Get(Err.GetException)
                        Else

                        End If
                    End If
                End If
            End If

            objResult.Result = True
        End If

        If u_ParentElement IsNot Nothing Then
            u_ParentElement = Nothing
        End If

        If u_Element IsNot Nothing Then
            u_Element = Nothing
        End If


        If u_NewComment IsNot Nothing Then
            u_NewComment = Nothing
        End If

        Return objResult
    End Function


    ''' <summary>
    ''' Appends a comment as the last child of the parent element, or of the root element, or of the
    ''' document when neither element exists.
    ''' </summary>
    Private Function z_XMLNode_Create_Comment(ByVal u_NoticeText As String) As mod_Exceptions.ZalvonoException
        On Error Resume Next
        Dim u_ParentElement As XmlElement
        Dim bufText As String
        Dim u_NewComment As XmlComment = Nothing
        Dim objResult As mod_Exceptions.ZalvonoException = mod_Exceptions.GetDefault


        u_ParentElement = Nothing
        u_NewComment = Nothing

        bufText = u_NoticeText

        ' A blank text is refused with a description and no log entry.
        If String.IsNullOrEmpty(u_NoticeText) OrElse u_NoticeText.Trim.Length = 0 Then
            objResult.Description = "Nie je zadaný text poznámky."
        Else
            ' Without a parent the root element is used, which is Nothing for an empty or missing
            ' document.
            If Me.Parent_Element Is Nothing Then
                u_ParentElement = Me.Root_Element_Get
            Else
                u_ParentElement = Me.Parent_Element
            End If

            ' The text goes through Convert_Text_ToXml with False, as in the path overload.
            bufText = mod_XML.Convert_Text_ToXml(bufText, False)
            u_NewComment = lc_XMLDocument.CreateComment(bufText)

            Err.Clear()
            ' With no element at all the comment goes straight onto the document.
            If u_ParentElement Is Nothing Then
                lc_XMLDocument.AppendChild(u_NewComment)
            Else
                u_ParentElement.AppendChild(u_NewComment)
            End If


            If Err.Number <> 0 Then
                objResult = mod_Exceptions.Get(Err.GetException)
            Else

            End If
        End If

        objResult.Result = True

        If u_ParentElement IsNot Nothing Then
            u_ParentElement = Nothing
        End If

        If u_NewComment IsNot Nothing Then
            u_NewComment = Nothing
        End If


        Return objResult
    End Function

#End Region

#Region " Destructor "

    ''' <summary>
    ''' Only called from Dispose(True); afterwards the parser holds no log, document or parent and
    ''' cannot be used again.
    ''' </summary>
    Private Sub z_Dispose()
        'objektova premena lista pre typ chyb
        lc_LogItems = Nothing
        lc_ParentElement = Nothing
        lc_XMLDocument = Nothing
    End Sub


    ' IDisposable
    Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
        ' The guard keeps repeated Dispose calls from running the cleanup twice.
        If Not Me.disposedValue Then
            If disposing Then
                Call z_Dispose()
            End If
        End If
        ' Set even when disposing is False, so a later Dispose(True) skips the cleanup.
        Me.disposedValue = True
    End Sub

    ' Tento kód pridáva Visual Basic, aby bolo možné správne implementovať vzor Dispose.
    Public Overloads Sub Dispose() Implements IDisposable.Dispose
        ' Nezmeňte tento kód. Kód cistenia dajte do funkcie Dispose(ByVal disposing As Boolean).
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

#End Region

#Region " Settings "

    ''' <summary>
    ''' Behaviour switches for one parser; defaults are no upper-casing, text conversion on, element
    ''' creation on and no forced CDATA.
    ''' </summary>
    Public Class cls_Settings

        Private prp_ConvertTextValuesToUpper As Boolean = False
        Private prp_Disable_Convert_XML_Text As Boolean = False
        Private prp_NotExistingElement_Create As Boolean = True
        Private prp_Force_CData_Elements As Boolean = False
        ''' <summary>
        ''' Backs the read-only Namespace_UseOnlyForRootElement; no setter changes it from True.
        ''' </summary>
        Private prp_UseOnlyForRootElement As Boolean = True

        ''' <summary>
        ''' When True, both the element and the attribute writers upper-case non-empty text before
        ''' writing it.
        ''' </summary>
        Public Property ConvertTextValuesToUpper() As Boolean
            Get
                Return prp_ConvertTextValuesToUpper
            End Get
            Set(ByVal Value As Boolean)
                prp_ConvertTextValuesToUpper = Value
            End Set
        End Property

        ''' <summary>
        ''' Readers skip Convert_Text_FromXml when this is True; the String Set_Node_Value overload
        ''' passes this value as its conversion flag.
        ''' </summary>
        Public Property Disable_Convert_XML_Text() As Boolean
            Get
                Return prp_Disable_Convert_XML_Text
            End Get
            Set(ByVal Value As Boolean)
                prp_Disable_Convert_XML_Text = Value
            End Set
        End Property


        ''' <summary>
        ''' Nastavuje vytvorenie xml uzla, ktory neexistuje
        ''' v objekte preberanych/exportovanych dat
        ''' True - je to povolene, existencia nezname uzlu sa nevyhodnocuje ako chyba
        ''' False - nie je to povolene, existencia nezname uzlu sa vyhodnocuje ako chyba
        ''' </summary>
        Public Property NotExistingElement_Create() As Boolean
            Get
                ' Read by z_Set_Node_Value, which builds the whole path, and by
                ' z_Set_Attribute_Value, which creates one child element and attaches new
                ' attributes.
                Return prp_NotExistingElement_Create
            End Get
            Set(ByVal value As Boolean)
                prp_NotExistingElement_Create = value
            End Set
        End Property

        ''' <summary>
        ''' When True, every element value written by z_Set_Node_Value becomes a CDATA section,
        ''' unless the element already starts with one, which is then reused.
        ''' </summary>
        Public Property Force_CData_Elements() As Boolean
            Get
                Return prp_Force_CData_Elements
            End Get
            Set(ByVal value As Boolean)
                prp_Force_CData_Elements = value
            End Set
        End Property

        ''' <summary>
        ''' Read-only and always True, since nothing in this class sets its field.
        ''' </summary>
        Public ReadOnly Property Namespace_UseOnlyForRootElement() As Boolean
            Get
                Return prp_UseOnlyForRootElement
            End Get

        End Property

    End Class

#End Region

End Class
End Namespace
