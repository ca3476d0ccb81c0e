' Tells whether a string looks like HTML, meaning some "<" appears before a later ">".
Option Explicit On
Option Strict On


Imports SolraVo.Basic.Exceptions.mod_Exceptions


Namespace Strings
Public Module mod_Strings

   Public Function IsHTMLText(ByVal u_Test_String As String) As Boolean
      On Error Resume Next

      Dim i As Integer
      Dim result As Boolean
      Dim currCharacter As String
      Dim tagStarted As Boolean

      tagStarted = False

      For i = 1 To Len(u_Test_String)
         currCharacter = Mid(u_Test_String, i, 1)
         ' tagStarted is never reset, so "1 < 2 > 0" returns True while "a > b < c" returns False.
         If (currCharacter = "<") Then tagStarted = True
         If (currCharacter = ">") Then
            If (tagStarted = True) Then
               result = True
               IsHTMLText = result
               Exit Function
            End If
         End If

      Next

      ' Reached when no ">" follows a "<", including an empty string, so result keeps its default
      ' False.
      IsHTMLText = result
   End Function

End Module
End Namespace
