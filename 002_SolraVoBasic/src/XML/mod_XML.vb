Option Explicit On
Option Strict On

Imports System.Xml
Imports SolraVo.Basic.Exceptions.mod_Exceptions

Imports SolraVo.Basic.DateAndTime.mod_DateAndTime
Imports SolraVo.Basic.Strings.mod_Strings


Namespace XML
Public Module mod_XML

   ' konštanty pre definovanie názvov základných uzlov a atribútov
   Public Const CONST_XML_RootNodeName As String = "OBERON"
   Public Const CONST_XML_SectionName_Settings As String = "Settings"
   Public Const CONST_XML_SectionName_Header As String = "Header"
   Public Const CONST_XML_SectionName_Data As String = "Data"

   ' konštanty pre uchovanie celkovej aktuálnej verzie programu
   Public Const APP_NAME As String = "Skladová evidencia"
   Public Const APP_VERSION As Integer = 128 ' číslo DB
   Public Const APP_VERSION_DATE As String = "November/2014"
   Public Const APP_VERSION_CDATE As String = "11.11.2014"

   ' <summary>
   ' VYMENA DAT MEDZI OBERONOM A NADRADENYM PROGRAMOM
   ' </summary>
   Public Enum enm_ModulBook
      None = 0
      InvoicesIssued = 11
      InvoicesReceived = 12
      StockReleaseNote = 16
      StockReceiveNote = 17
      StockOrdersIssued = 21
      StockOrdersReceived = 22
      BusinessPartners = 26
      Payroll = 41
      AccDoubleAccountingBook = 51
      AccSingleAccountingBook = 52
      StockCards = 60
      StockCardsInventory = 61
      ExtendedSalePricing = 65
      BankStatementRules = 71
      StockCard_TreeCategories = 72
      Assets = 81
      AssetsSmall = 82
      NonStockItems = 91
   End Enum

   ' <summary>
   ' zoznam enumov používaných pri práci s XML
   ' </summary>
   Public Enum enm_XmlCommunication_FileType
      Not_Set = 0
      OBERON_Document = 101
   End Enum

   Public Function OBERONXmlDocument_Create(ByVal u_InputOutput_FileType As enm_XmlCommunication_FileType,
                                            ByVal u_OBERON_Header_CompanyName As String,
                                            ByVal u_OBERON_Header_UserName As String,
                                            ByVal u_OBERON_Header_Description As String,
                                            ByRef urf_XmlDocument As XmlDocument) As ZalvonoException
      ' <DES>
      ' Vytvori defaultny dokument vrtane hlavicky
      ' </DES>
      ' <RET>&H0 = ok</RET>
      ' <RET>0 = ok</RET>

      On Error Resume Next

      OBERONXmlDocument_Create = GetDefault()
      Dim tmpXmlDocument As XmlDocument
      Dim tmpXmlDeclaration As XmlDeclaration
      Dim tmpClass_Exceptions As ZalvonoException

      Dim tmpXmlElement As XmlElement
      Err.Clear()
      tmpXmlDocument = New XmlDocument()
      If Err.Number <> 0 Then
         OBERONXmlDocument_Create = [Get]("Nastala chyba pri vytvorení objektu XML dokumentu." & vbCrLf & vbCrLf & Err.Description, 0)
         Exit Function
      End If

      Err.Clear()
      tmpXmlDeclaration = tmpXmlDocument.CreateXmlDeclaration("1.0", "utf-8", Nothing)
      tmpXmlDocument.InsertBefore(tmpXmlDeclaration, tmpXmlDocument.DocumentElement)
      If Err.Number <> 0 Then
         OBERONXmlDocument_Create = [Get]("Nastala chyba pri vytvorení objektu XML dokumentu." & vbCrLf & vbCrLf & Err.Description, 0)
         Exit Function
      End If

      Err.Clear()
      tmpXmlElement = tmpXmlDocument.CreateElement(CONST_XML_RootNodeName)
      If Err.Number <> 0 Then
         OBERONXmlDocument_Create = [Get]("Nastala chyba pri vytvorení základného uzla (root node) štruktúry XML." & vbCrLf & vbCrLf & Err.Description, 0)
         Exit Function
      End If

      tmpClass_Exceptions = OBERON_Header_SET(tmpXmlElement, u_InputOutput_FileType, u_OBERON_Header_CompanyName, u_OBERON_Header_UserName, u_OBERON_Header_Description)
      If Not tmpClass_Exceptions.Result Then
         OBERONXmlDocument_Create = [Get]("Nastala chyba pri vytvorení základnej hlavičky exportu XML dokumentu.", 0)
         Exit Function
      End If

      Err.Clear()
      tmpXmlDocument.AppendChild(tmpXmlElement)
      If Err.Number <> 0 Then
         OBERONXmlDocument_Create = [Get]("Nastala chyba pri vytvorení uzla 'XML_OBERON_Header' štruktúry XML." & vbCrLf & vbCrLf & Err.Description, 0)
         Exit Function
      End If

      urf_XmlDocument = tmpXmlDocument
      OBERONXmlDocument_Create.Result = True
   End Function

   Public Function OBERON_Header_SET(ByRef u_XmlElement As XmlElement,
                                     ByVal u_InputOutput_FileType As enm_XmlCommunication_FileType,
                                     ByVal u_CompanyName As String,
                                     ByVal u_User As String,
                                     ByVal u_Description As String) As ZalvonoException
      ' <DES>
      ' nastavi obsah pre novo vytvoreny Dokument
      ' Nastavenia: Typ exportu, Obsah dokumentu, Vyrobna spoločnost, Export pouzivatel, Export datum/cas
      ' </DES>
      ' <RET>&H0 = ok</RET>
      ' <RET>0 = ok</RET>

      Dim errDefaultText As String = "Chyba pri vytvorení základnej hlavičky súboru xml - "
      On Error Resume Next

      OBERON_Header_SET = GetDefault()

      Dim tmpXmlElementHeader As XmlElement
      Dim tmpXmlElement As XmlElement
      Dim tmpValue As String

      If u_XmlElement Is Nothing Then
         OBERON_Header_SET = [Get](errDefaultText & "Nebol zadaný XML element do ktorého bude vytvorená štruktúra hlavičky exportu.", 0)
         Exit Function
      End If

      Err.Clear()
      tmpXmlElementHeader = u_XmlElement.OwnerDocument.CreateElement(CONST_XML_SectionName_Header)
      If InStr(Err.Description, ". namespace URI cannot be") > 0 Then Err.Clear()
      If Err.Number <> 0 Then
         OBERON_Header_SET = [Get](errDefaultText & Err.Description, 0)
         Exit Function
      End If

      If u_InputOutput_FileType = enm_XmlCommunication_FileType.Not_Set Then
         OBERON_Header_SET = [Get](errDefaultText & "Nebol zadaný typ súboru XML.", 0)
         Exit Function
      End If


      tmpXmlElement = u_XmlElement.OwnerDocument.CreateElement("DocumentType")
      tmpXmlElement.InnerText = CInt(u_InputOutput_FileType).ToString
      tmpXmlElementHeader.AppendChild(tmpXmlElement)

      tmpXmlElement = u_XmlElement.OwnerDocument.CreateElement("DocumentTypeText")
      tmpXmlElement.InnerText = "Objednávka (PDA)"
      tmpXmlElementHeader.AppendChild(tmpXmlElement)

      tmpXmlElement = u_XmlElement.OwnerDocument.CreateElement("DocumentDateTime")
      tmpXmlElement.InnerText = Convert_DateTime_ToString(Date.Now)
      tmpXmlElementHeader.AppendChild(tmpXmlElement)

      tmpXmlElement = u_XmlElement.OwnerDocument.CreateElement("CompanyName")
      tmpXmlElement.InnerText = Convert_Text_ToXml(u_CompanyName, False)
      tmpXmlElementHeader.AppendChild(tmpXmlElement)

      tmpXmlElement = u_XmlElement.OwnerDocument.CreateElement("User")
      tmpXmlElement.InnerText = Convert_Text_ToXml(u_User, False)
      tmpXmlElementHeader.AppendChild(tmpXmlElement)

      tmpValue = ""
      tmpValue = APP_VERSION_DATE

      tmpXmlElement = u_XmlElement.OwnerDocument.CreateElement("OBERONVersion")
      tmpXmlElement.InnerText = tmpValue
      tmpXmlElementHeader.AppendChild(tmpXmlElement)

      tmpXmlElement = u_XmlElement.OwnerDocument.CreateElement("OBERONVersionDB")
      tmpXmlElement.InnerText = CStr(APP_VERSION)
      tmpXmlElementHeader.AppendChild(tmpXmlElement)

      tmpXmlElement = u_XmlElement.OwnerDocument.CreateElement("Description")
      tmpXmlElement.InnerText = Convert_Text_ToXml(u_Description, False)
      tmpXmlElementHeader.AppendChild(tmpXmlElement)

      u_XmlElement.AppendChild(tmpXmlElementHeader)

      OBERON_Header_SET.Result = True
      tmpXmlElementHeader = Nothing
      tmpXmlElement = Nothing
      Exit Function
   End Function

   Public Function Convert_Text_FromXml(ByVal u_Value As String) As String
      '---------------------------------------------------------------------------------------
      ' Name          : Convert_Text_FromXml
      ' Arguments     : u_Value ... hodnota ktorá sa z formátu XML konvertuje na výsledný text
      ' Description   : funkcia vráti konvertovaný text, ktorý sa typicky načítava z xml
      '               : príklad '&amp;' sa prevedie na znak '&'
      ' Return-Value  : String
      ' Remarks       : -
      '---------------------------------------------------------------------------------------
      Convert_Text_FromXml = String.Empty
      On Error Resume Next

      If (String.IsNullOrEmpty(u_Value)) Then
         Exit Function
      End If

      Convert_Text_FromXml = u_Value

      'nahrad charaktery
      '---------------------------------------------------------------------------------------
      With Convert_Text_FromXml
         .Replace("&cr;", vbCr)  'nahrad chr(13)
         .Replace("&lf;", vbLf)  'nahrad chr(10)
         .Replace("&amp;", "&")
         .Replace("&#39;", "'")
         .Replace("&lt;", "<")
         .Replace("&gt;", ">")
         .Replace("&quot;", """")
      End With
      '---------------------------------------------------------------------------------------

   End Function

   Public Function Convert_Text_ToXml(ByVal u_Value As String,
                                      ByVal u_isAttribute As Boolean) As String
      '---------------------------------------------------------------------------------------
      ' Name          : Convert_Text_ToXml
      ' Arguments     : u_Value      ... hodnota textového reťazca
      '               : u_isAttribute.. ak hodnota je príznak rovná True, že sa tvorí XML Attribute
      ' Description   : funkcia vráti konvertovaný text, v ktorom prebehne konverzia
      '               : znakov ktoré by vytvárali chybu pri tvorbe XML struktúry
      '               : napr.
      '               Chyba pri tvorbe xml nastáva ak je hodnota riadenia CR, resp. znaku "chr(13)" na konci
      '               Do konverzia sa vloží znak "&lf;", ktorý nespôsobí chybu pri veľkom prepísaní
      ' Return-Value  : String
      ' Remarks       : pri posúvaní zmeny skontrolujte všetky volania pre Exporty
      '               : a vnorené konverzie ak nejaká hviezdička prebije inú
      '               : napr. &#39; &amp; a pod
      '---------------------------------------------------------------------------------------
      Convert_Text_ToXml = String.Empty
      On Error Resume Next

      If (String.IsNullOrEmpty(u_Value)) Then
         Exit Function
      End If

      Convert_Text_ToXml = u_Value

      If (u_isAttribute = True) Then
         'Nahradi prevody pre attributes
         '---------------------------------------------------------------------------------------
         With Convert_Text_ToXml
            .Replace(vbCr, "&cr;")  'nahrad chr(13)
            .Replace(vbLf, "&lf;")  'nahrad chr(10)
         End With
      End If

      'nahradi ostatne
      '---------------------------------------------------------------------------------------
      With Convert_Text_ToXml
         .Replace("&", "&amp;")
         .Replace("'", "&#39;")
         .Replace("<", "&lt;")
         .Replace(">", "&gt;")
         .Replace("""", "&quot;")
      End With
      '---------------------------------------------------------------------------------------

   End Function

End Module
End Namespace
