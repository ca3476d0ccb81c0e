Option Explicit On
Option Strict On

Imports System.Xml
Imports SolraVo.Basic.Exceptions.mod_Exceptions


Namespace XML
Public Class cls_DataRecordExportParams

   Public ParentElement As XmlElement
   Public XMLElementParser As XMLElementParser

   Public Sub New(ByVal u_ParentElement As XmlElement)
      '---------------------------------------------------------------------------------------
      ' Name          : Sub New
      ' Arguments     : u_ParentElement (argument popisuje tvorca tejto class "cls_DataRecordExportParams"
      '               : u_ParentElement by mal obsahovat element, ktory bude slÚzit ako Parent Node pre 
      '               : pre export zaznamov
      '
      ' Description   : inicializacia parametrov pre export objektu xml. Nastavenie export tag "ParentElement"
      '               :
      ' Return-Value  :
      ' Remarks       :
      '---------------------------------------------------------------------------------------
      On Error Resume Next

      ParentElement = u_ParentElement
   End Sub

   Public Sub New(ByVal u_XMLElementParser As XMLElementParser)
      '---------------------------------------------------------------------------------------
      ' Name          : Sub New
      ' Arguments     : u_XMLElementParser (argument popisuje tvorca tejto class "cls_DataRecordExportParams"
      '               : u_XMLElementParser by mal obsahovat aktivny objekt "XMLElementParser"
      '
      ' Description   : inicializacia parametrov pre export objektu xml. Nastavenie export tag "ParentElement"
      '               :
      ' Return-Value  :
      ' Remarks       :
      '---------------------------------------------------------------------------------------
      On Error Resume Next

      XMLElementParser = u_XMLElementParser
      ParentElement = u_XMLElementParser.Parent_Element
   End Sub

End Class
End Namespace
