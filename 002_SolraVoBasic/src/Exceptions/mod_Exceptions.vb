' Wraps errors into ZalvonoException result objects, each carrying a success flag, warning flag,
' number, description, tag, data and an optional chain of inner ZalvonoExceptions. The module
' functions build these objects: GetOK and GetDefault for non-error results, and the Get overloads
' from the current Err state, a .NET Exception or an existing ZalvonoException, nesting the cause
' as InnerException. ToString, GetFullDescription and BaseException walk that inner chain. The
' Throw overloads go the other way, folding descriptions into one string and raising it through
' Err.Raise. The private z_GetBaseException overloads find the innermost link of either kind of
' chain.
Option Explicit On

Imports System.ComponentModel
Imports System.Text
Imports System.Xml

Namespace Exceptions
    Public Module mod_Exceptions

#Region "ZalvonoException Class"

        ''' <summary>
        ''' The debugger steps over the members of this class instead of entering them.
        ''' </summary>
        <DebuggerStepThrough()> _
        Public Class ZalvonoException

#Region "Enumerations"

            ''' <summary>
            ''' Default and Standard are both left out of ToString output. Validation makes the Get
            ''' overload that takes a ZalvonoException inner return that inner unchanged, and
            ''' NoMsgBox is only printed by ToString here.
            ''' </summary>
            Public Enum enm_ExceptionTypes
                [Default] = 0
                Standard = 1
                Validation = 2
                NoMsgBox = 3
            End Enum

#End Region

#Region "Properties"

            ''' <summary>
            ''' True marks success: GetOK builds it True, while GetDefault and every Get overload
            ''' build it False.
            ''' </summary>
            Protected prp_Result As Boolean = False
            Public Property Result() As Boolean
                Get
                    Return prp_Result
                End Get
                Set(ByVal value As Boolean)
                    prp_Result = value
                End Set
            End Property

            Protected prp_IsWarning As Boolean = False
            Public Property IsWarning() As Boolean
                Get
                    Return prp_IsWarning
                End Get
                Set(ByVal value As Boolean)
                    prp_IsWarning = value
                End Set
            End Property

            ''' <summary>
            ''' The parameterless constructor leaves this at 0, while the parameterized constructor
            ''' defaults it to 1 when omitted.
            ''' </summary>
            Protected prp_ErrNumber As Integer = 0
            Public Property ErrNumber() As Integer
                Get
                    Return prp_ErrNumber
                End Get
                Set(ByVal value As Integer)
                    prp_ErrNumber = value
                End Set
            End Property

            Protected prp_Description As String = Nothing
            Public Property Description() As String
                Get
                    Return prp_Description
                End Get
                Set(ByVal value As String)
                    On Error Resume Next
                    prp_Description = value
                End Set
            End Property

            Protected prp_Tag As Object = Nothing
            Public Property Tag() As Object
                Get
                    Return prp_Tag
                End Get
                Set(ByVal value As Object)
                    prp_Tag = value
                End Set
            End Property

            Protected prp_ExceptionData As String = Nothing
            Public Property ExceptionData() As String
                Get
                    Return prp_ExceptionData
                End Get
                Set(ByVal Value As String)
                    prp_ExceptionData = Value
                End Set
            End Property

            ''' <summary>
            ''' Standard is the value kept by the parameterless constructor. The parameterized
            ''' constructor sets it explicitly.
            ''' </summary>
            Protected prp_ExceptionType As enm_ExceptionTypes = enm_ExceptionTypes.Standard
            Public Property ExceptionType() As enm_ExceptionTypes
                Get
                    Return prp_ExceptionType
                End Get
                Set(ByVal value As enm_ExceptionTypes)
                    On Error Resume Next
                    prp_ExceptionType = value
                End Set
            End Property

            ''' <summary>
            ''' Only the constructor can set this. The Get overloads always pass an empty string.
            ''' </summary>
            Private lc_CallStack As String = Nothing
            Public ReadOnly Property CallStack() As String
                Get
                    Return lc_CallStack
                End Get
            End Property

            ''' <summary>
            ''' Only the constructor can set this, so a chain cannot be relinked after creation.
            ''' </summary>
            Private lc_InnerException As ZalvonoException = Nothing
            Public ReadOnly Property InnerException() As ZalvonoException
                Get
                    Return lc_InnerException
                End Get
            End Property

            ''' <summary>
            ''' Returns the last link reached by following InnerException from this object's inner,
            ''' never Me itself. An object with no inner therefore has Nothing here, not itself.
            ''' </summary>
            Public ReadOnly Property BaseException() As ZalvonoException
                Get
                    On Error Resume Next
                    If lc_InnerException Is Nothing Then
                        Return Nothing
                    Else
                        ' get the most inside inner exception
                        Return z_GetBaseException(lc_InnerException)
                    End If
                End Get
            End Property

#End Region

#Region "Constructors"

            ''' <summary>
            ''' Leaves every field at its initializer: Result False, ErrNumber 0, type Standard, and
            ''' all references Nothing.
            ''' </summary>
            Public Sub New()
            End Sub

            ''' <summary>
            ''' Copies every argument straight into its backing field with no checks. CallStack and
            ''' InnerException can only be filled here.
            ''' </summary>
            Public Sub New(ByVal u_Result As Boolean, _
                Optional ByVal u_IsWarning As Boolean = False, _
                Optional ByVal u_ErrNumber As Integer = 1, _
                Optional ByVal u_Description As String = Nothing, _
                Optional ByVal u_Tag As Object = Nothing, _
                Optional ByVal u_ExceptionData As String = Nothing, _
                Optional ByVal u_ExceptionType As enm_ExceptionTypes = enm_ExceptionTypes.Standard, _
                Optional ByVal u_CallStack As String = Nothing, _
                Optional ByVal u_InnerException As ZalvonoException = Nothing)
                On Error Resume Next
                Me.prp_Result = u_Result
                Me.prp_IsWarning = u_IsWarning
                Me.prp_ErrNumber = u_ErrNumber
                Me.prp_Description = u_Description
                Me.prp_Tag = u_Tag
                Me.prp_ExceptionData = u_ExceptionData
                Me.prp_ExceptionType = u_ExceptionType
                Me.lc_CallStack = u_CallStack
                Me.lc_InnerException = u_InnerException
            End Sub

#End Region

#Region "Public Methods"

            ''' <summary>
            ''' Marks the object as a warning and replaces its description. An ErrNumber of 0 keeps
            ''' the existing number, so GetOK with only a text keeps number 0.
            ''' </summary>
            Public Sub SetWarning(ByVal u_Description As String, Optional ByVal u_ErrNumber As Integer = 0)
                ' nastavi mu priznak varovania
                On Error Resume Next
                With Me
                    .IsWarning = True
                    .Description = u_Description
                    If u_ErrNumber <> 0 Then
                        .ErrNumber = u_ErrNumber
                    End If
                End With
            End Sub

            ''' <summary>
            ''' The Obsolete attribute is marked as an error, so any call to this method fails to
            ''' compile. The output is an XML document with a comment node and an Exception root
            ''' holding Main, Base and InnersList elements.
            ''' </summary>
            <Obsolete("Nepoužívať, nedokončené dá sa ľahko dorobiť ak bude treba... (prestalo sa udržiavcať pretože sa nepoužívalo)", True)> _
            Public Function ToXml() As XmlDocument
                ' previod ZalvonoException -> Xml document
                On Error Resume Next

                Dim ce As XmlComment
                Dim ne As XmlElement, nbase As XmlElement, ninners As XmlElement

                Dim xd As XmlDocument = New XmlDocument

                ce = xd.CreateComment(" Exception info ")
                xd.AppendChild(ce)

                ' root element : Exception
                ne = xd.CreateElement("Exception")
                xd.AppendChild(ne)

                Dim nmain As XmlElement = Nothing

                nmain = xd.CreateElement("Main")
                ne.AppendChild(nmain)

                ' ErrNumber is written only when positive, while Description is always written,
                ' even as an empty attribute.
                If prp_ErrNumber > 0 Then
                    nmain.SetAttribute("ErrNumber", CStr(prp_ErrNumber))
                End If
                If prp_Description <> String.Empty Then
                    nmain.SetAttribute("Description", prp_Description)
                Else
                    nmain.SetAttribute("Description", "") ' prazdny popis
                End If
                If prp_Tag IsNot Nothing Then
                    nmain.SetAttribute("Tag", prp_Tag.ToString)
                End If
                If prp_ExceptionData <> String.Empty Then
                    nmain.AppendChild(xd.CreateCDataSection(prp_ExceptionData))
                End If
                ' ExceptionData and CallStack become separate, unlabelled CDATA sections, in that
                ' order.
                If Me.CallStack <> String.Empty Then
                    nmain.AppendChild(xd.CreateCDataSection(Me.CallStack))
                End If

                nbase = Nothing
                nbase = xd.CreateElement("Base")
                ne.AppendChild(nbase)

                ' Base stays an empty element when there is no inner exception.
                If Me.InnerException IsNot Nothing Then
                    With Me.BaseException
                        If .ErrNumber > 0 Then
                            nbase.SetAttribute("ErrNumber", CStr(.ErrNumber))
                        End If
                        If .Description <> String.Empty Then
                            nbase.SetAttribute("Description", .Description)
                        Else
                            nbase.SetAttribute("Description", "") ' prazdny popis
                        End If
                        If .Tag IsNot Nothing Then
                            nbase.SetAttribute("Tag", .Tag.ToString)
                        End If
                        If .ExceptionData <> String.Empty Then
                            nbase.AppendChild(xd.CreateCDataSection(.ExceptionData))
                        End If
                        If .CallStack <> String.Empty Then
                            nbase.AppendChild(xd.CreateCDataSection(.CallStack))
                        End If
                    End With
                End If

                ninners = Nothing
                ninners = xd.CreateElement("InnersList")
                ne.AppendChild(ninners)

                ' Takes chain A→B→C as an example. Level_1 is A and Level_2 is B, then the loop
                ' stops on reaching C because C has no inner. The base therefore appears only
                ' under Base, and the whole list is skipped when the inner is itself the base.
                If Me.InnerException IsNot Nothing Then
                    If Me.InnerException IsNot Me.BaseException Then
                        Dim break As Boolean = False
                        Dim exi As ZalvonoException = Me.InnerException
                        Dim innerLevel As Integer = 1
                        While break = False
                            Dim n2 As XmlElement = xd.CreateElement("Level_" & innerLevel)
                            ninners.AppendChild(n2)
                            ' nastavenie atributov
                            If exi.ErrNumber > 0 Then
                                n2.SetAttribute("ErrNumber", CStr(exi.ErrNumber))
                            End If
                            If exi.Description <> String.Empty Then
                                n2.SetAttribute("Description", exi.Description)
                            Else
                                n2.SetAttribute("Description", "") ' prazdny popis
                            End If
                            If exi.Tag IsNot Nothing Then
                                n2.SetAttribute("Tag", exi.Tag.ToString)
                            End If
                            If exi.ExceptionData <> String.Empty Then
                                n2.AppendChild(xd.CreateCDataSection(exi.ExceptionData))
                            End If

                            ' The stop test looks one step ahead, which is why the base is
                            ' excluded from the levels.
                            exi = exi.InnerException
                            If exi.InnerException Is Nothing Then
                                break = True
                            End If
                            innerLevel = innerLevel + 1
                        End While
                    End If
                End If

                Return xd
            End Function

            ''' <summary>
            ''' Builds one line of "; "-separated parts, each part present only when set, followed
            ''' by the full description chain. An example result is "FALSE; 5; Warning; Validation;
            ''' data; " followed by the descriptions.
            ''' </summary>
            Public Overrides Function ToString() As String
                ' vystup vo forme stringu (celeho strack tree inner exceptionov, s odstranenim duplicit toho isteho hlasenia pri inners exceptions ...
                On Error Resume Next
                Dim sb As StringBuilder = New StringBuilder
                With sb
                    ' result
                    .Append(UCase(CStr(Me.Result())) & "; ")
                    ' number
                    If Me.ErrNumber <> 0 Then
                        .Append(Me.ErrNumber & "; ")
                    End If
                    ' warning
                    If Me.IsWarning = True Then
                        .Append("Warning; ")
                    End If
                    ' type
                    If Me.ExceptionType <> enm_ExceptionTypes.Default And Me.ExceptionType <> enm_ExceptionTypes.Standard Then
                        .Append(Me.ExceptionType.ToString & "; ")
                    End If
                    ' tag
                    If Me.Tag IsNot Nothing Then
                        .Append(Me.Tag.ToString & "; ")
                    End If
                    ' data
                    If Me.ExceptionData <> String.Empty Then
                        .Append(Me.ExceptionData & "; ")
                    End If
                    ' description (full)
                    .Append(Me.GetFullDescription & vbNewLine)
                End With
                Return sb.ToString()
            End Function

            ''' <summary>
            ''' Starts with this object's description, even when it is Nothing, which adds only a
            ''' newline. It then walks InnerException links, adding each description on its own
            ''' line. The walk stops at the first link that is Nothing or has an empty description,
            ''' so deeper links after an empty one are never shown.
            ''' </summary>
            Public Function GetFullDescription() As String
                ' vrati uplny popis vratane inner exceptions
                ' toto sluzi na ziskanie uplneho popisu zo vsetkymi inner exceptions
                ' metoda hlidat duplicity hlaseni - vo vsetkych levelloch
                On Error Resume Next
                Dim conti As ZalvonoException
                Dim sb As StringBuilder = New StringBuilder()
                sb.Append(Me.prp_Description & vbNewLine)
                conti = Me.lc_InnerException
                While (1 = 1)
                    If conti Is Nothing Then
                        Exit While
                    ElseIf conti.Description = String.Empty Then
                        Exit While
                    Else
                        ' The duplicate test is a substring search over all text gathered so far.
                        ' For example, an inner "failed" is dropped under an outer "Save failed",
                        ' because "failed" already occurs in it.
                        If sb.ToString.IndexOf(conti.Description) = -1 Then
                            sb.Append(conti.Description & vbNewLine)
                        End If
                    End If
                    conti = conti.InnerException
                End While
                Return sb.ToString
            End Function

#End Region

        End Class

#End Region

        ''' <summary>
        ''' Gives a neutral object: Result False, number 0 and type Default. ToString therefore
        ''' prints only "FALSE; " and the description.
        ''' </summary>
        Public Function GetDefault() As ZalvonoException
            On Error Resume Next
            Return New ZalvonoException(False, False, 0, , , , ZalvonoException.enm_ExceptionTypes.Default)
        End Function

        ''' <summary>
        ''' Gives a success result with number 0 and type Standard. It becomes a warning only when a
        ''' warning text is given.
        ''' </summary>
        Public Function GetOK(Optional ByVal u_Warning_Description As String = Nothing, _
            Optional ByVal u_Warning_ErrNumber As Integer = 0) As ZalvonoException
            On Error Resume Next
            Dim zalvono As ZalvonoException = New ZalvonoException(True, False, 0, , , , ZalvonoException.enm_ExceptionTypes.Standard)
            ' VB string comparison treats Nothing as equal to String.Empty, so both skip
            ' SetWarning.
            If (u_Warning_Description <> String.Empty) Then
                zalvono.SetWarning(u_Warning_Description, u_Warning_ErrNumber)
            End If
            Return zalvono
        End Function
        ''' <summary>
        ''' Builds a failure with the given text and number. If a VB error is pending, that error
        ''' becomes the inner exception, holding its number and message.
        ''' </summary>
        Public Function [Get](ByVal u_Description As String, Optional ByVal u_ErrNumber As Integer = 0) As ZalvonoException
            ' Err is read before On Error Resume Next because executing that statement resets the
            ' Err object, which would lose the pending error.
            Dim lc_VbErrNumber As Integer = Err.Number
            Dim lc_exxCurrent As Exception = Err.GetException()
            On Error Resume Next
            Dim exInner As ZalvonoException = Nothing
            If lc_VbErrNumber <> 0 Then
                Dim cs As String = ""
                exInner = New ZalvonoException(False, , lc_VbErrNumber, lc_exxCurrent.Message, , , ZalvonoException.enm_ExceptionTypes.Standard, cs)
            End If
            Dim cs2 As String = ""
            ' Takes u_ErrNumber 0 and a pending Err 53 as an example. The result has number 0, and
            ' its inner has number 53 with the original message.
            Return New ZalvonoException(False, , u_ErrNumber, u_Description, , , ZalvonoException.enm_ExceptionTypes.Standard, cs2, exInner)
        End Function
        ''' <summary>
        ''' Works the same as the overload above, but the outer object gets the given type. The
        ''' inner built from Err is always Standard.
        ''' </summary>
        Public Function [Get](ByVal u_Description As String, ByVal u_ExceptionType As ZalvonoException.enm_ExceptionTypes, Optional ByVal u_ErrNumber As Integer = 0) As ZalvonoException
            Dim lc_VbErrNumber As Integer = Err.Number
            Dim lc_exxCurrent As Exception = Err.GetException()

            On Error Resume Next
            Dim exInner As ZalvonoException = Nothing

            If lc_VbErrNumber <> 0 Then
                Dim cs As String = ""
                exInner = New ZalvonoException(False, , lc_VbErrNumber, lc_exxCurrent.Message, , , ZalvonoException.enm_ExceptionTypes.Standard, cs)
            End If

            Return New ZalvonoException(False, , u_ErrNumber, u_Description, , , u_ExceptionType, "", exInner)
        End Function

        ''' <summary>
        ''' Wraps an existing ZalvonoException under a new description. A Nothing inner just gives a
        ''' single-level failure.
        ''' </summary>
        Public Function [Get](ByVal u_Description As String, ByVal u_InnerException As ZalvonoException, _
            Optional ByVal u_ErrNumber As Integer = 0, _
            Optional ByVal u_ExceptionType As ZalvonoException.enm_ExceptionTypes = ZalvonoException.enm_ExceptionTypes.Standard) _
            As ZalvonoException
            ' vytvorenie obaleneho objektu
            On Error Resume Next
            If u_InnerException IsNot Nothing Then
                ' A Validation inner is passed back as the same instance. The caller's
                ' description, number and type are dropped, so a validation result reaches the top
                ' unwrapped.
                If u_InnerException.ExceptionType = ZalvonoException.enm_ExceptionTypes.Validation Then
                    ' toto by malo napr znamenat vratenie zalvono hlasenia od formulara pri validacii vstupnych poloziek na formulari
                    Return u_InnerException
                End If
            End If

            Return New ZalvonoException(False, , u_ErrNumber, u_Description, , , u_ExceptionType, "", u_InnerException)

        End Function
        ''' <summary>
        ''' Converts the .NET exception with Get(Exception), then wraps it with the overload above.
        ''' Get(Exception) always produces a Standard type, so the Validation shortcut never applies
        ''' on this path.
        ''' </summary>
        Public Function [Get](ByVal u_Description As String, ByVal u_InnerException As Exception, _
            Optional ByVal u_ErrNumber As Integer = 0, _
            Optional ByVal u_ExceptionType As ZalvonoException.enm_ExceptionTypes = ZalvonoException.enm_ExceptionTypes.Standard) _
            As ZalvonoException
            ' vytvorenie obaleneho objektu
            On Error Resume Next
            ' The argument's static type is Exception, so this call resolves to Get(Exception),
            ' not the pass-through overload.
            Dim ciem As ZalvonoException = [Get](u_InnerException)
            Return [Get](u_Description, ciem, u_ErrNumber, u_ExceptionType)
        End Function

        ''' <summary>
        ''' Returns the same instance rather than a copy, so changes made through the result affect
        ''' the caller's object.
        ''' </summary>
        Public Function [Get](ByVal u_ZalvonoException As ZalvonoException) As ZalvonoException
            ' ziskanie novej verzie vyhodenia cez ZalvonoException
            On Error Resume Next
            Return u_ZalvonoException
        End Function

        ''' <summary>
        ''' Converts a .NET exception into a two-level ZalvonoException at most. The outer level
        ''' takes the message, and the inner level takes only the innermost .NET exception's
        ''' message; middle levels are skipped.
        ''' </summary>
        Public Function [Get](ByVal u_Exception As Exception) As ZalvonoException

            ' Captured before On Error resets Err. It is the pending VB error number unless a
            ' Win32Exception supplies its native code.
            Dim errn As Integer = Err.Number

            ' vytvorenie obaleneho objektu
            On Error Resume Next

            If u_Exception IsNot Nothing Then
                If TypeOf u_Exception Is Win32Exception Then
                    ' ziskanie nativneho windows cisla chyby
                    Dim win32 As Win32Exception = CType(u_Exception, Win32Exception)
                    errn = win32.NativeErrorCode
                End If
            End If

            Dim inner As ZalvonoException = Nothing
            ' The inner gets number 0 and the default Standard type. Its message comes from the
            ' deepest .NET exception, found by z_GetBaseException.
            If Not u_Exception.InnerException Is Nothing Then
                ' ziskanie posledneho innera, toto riesenie je kvoli tomu ze su tu vsade len jednoduche
                ' exceptions (chyby) a nie ZalvonoException
                Dim bins As Exception = z_GetBaseException(u_Exception.InnerException)
                ' Only the Message text survives; the .NET exception object itself is not kept.
                inner = New ZalvonoException(False, , 0, bins.Message, , , , "", Nothing)
            End If

            Return New ZalvonoException(False, , errn, u_Exception.Message, , , ZalvonoException.enm_ExceptionTypes.Standard, "", inner)
        End Function

        ''' <summary>
        ''' Raises a VB error carrying the given text as its description.
        ''' </summary>
        Public Sub [Throw](ByVal u_Description As String, _
            Optional ByVal u_ErrNumber As Integer = 0)
            ' vyhodenie chyby
            Dim llds As String = "Kód: " & CStr(u_ErrNumber) & vbNewLine & "Popis: " & u_Description
            ' Nothing for an Integer is 0, so an omitted or zero number is raised as 1, since
            ' Err.Raise needs a nonzero number.
            If u_ErrNumber = Nothing Then
                u_ErrNumber = 1
            End If
            Err.Raise(u_ErrNumber, , u_Description)
        End Sub

        ''' <summary>
        ''' Folds the wrapped object's text into the raised description. Input "Save failed" with an
        ''' inner of "Disk full" and base "Access denied" is raised as all three, separated by blank
        ''' lines.
        ''' </summary>
        Public Sub [Throw](ByVal u_Description As String, ByVal u_ZalvonoException As ZalvonoException, _
            Optional ByVal u_ErrNumber As Integer = 0)
            ' vyhodenie chyby
            If u_ZalvonoException IsNot Nothing Then

                u_Description &= vbNewLine & vbNewLine & u_ZalvonoException.Description

                ' The base text is added only when it differs from the wrapper's own description,
                ' ignoring case, so the same message is not printed twice. Middle links of the
                ' chain are not included.
                If u_ZalvonoException.BaseException IsNot Nothing AndAlso _
                    StrComp(u_ZalvonoException.BaseException.Description, u_ZalvonoException.Description, CompareMethod.Text) <> 0 Then
                    u_Description &= vbNewLine & vbNewLine & u_ZalvonoException.BaseException.Description
                End If
            End If

            Dim llds As String = "Kód: " & CStr(u_ErrNumber) & vbNewLine & "Popis: " & u_Description
            If u_ErrNumber = Nothing Then
                u_ErrNumber = 1
            End If
            Err.Raise(u_ErrNumber, , u_Description)
        End Sub

        ''' <summary>
        ''' Raises the enum value as the error number. The text is the fixed message for that code,
        ''' with any extra text added on a new line below it.
        ''' </summary>
        Public Sub [Throw](ByVal u_ErrNumber As enm_ErrNumbers, _
            Optional ByVal u_AdditionalDescription As String = Nothing)
            ' Codes without a case give an empty message, leaving only the additional text after a
            ' leading newline.
            Dim lc_exdesc As String = z_GetErrNumberDescription(u_ErrNumber)
            If u_AdditionalDescription <> String.Empty Then
                lc_exdesc &= vbNewLine & u_AdditionalDescription
            End If
            Err.Raise(CInt(u_ErrNumber), , lc_exdesc)
        End Sub

        ''' <summary>
        ''' Recursively follows InnerException to the deepest .NET exception. An exception with no
        ''' inner returns itself.
        ''' </summary>
        Public Function GetBaseException(ByVal ex As Exception) As Exception
            ' najde najspodnejsiu vynimku v stacku
            If ex.InnerException IsNot Nothing Then
                Return GetBaseException(ex.InnerException)
            Else
                Return ex
            End If
        End Function

        ''' <summary>
        ''' Private twin of GetBaseException, used by Get(Exception) to find the deepest .NET
        ''' message.
        ''' </summary>
        Private Function z_GetBaseException(ByVal u_Exception As Exception) As Exception
            ' najde najspodnejsiu vynimku v stacku
            If u_Exception.InnerException IsNot Nothing Then
                Return z_GetBaseException(u_Exception.InnerException)
            Else
                Return u_Exception
            End If
        End Function

        ''' <summary>
        ''' Same recursion over the ZalvonoException chain. BaseException calls it only on a
        ''' non-Nothing inner.
        ''' </summary>
        Private Function z_GetBaseException(ByVal u_ZalvonoExceptions As ZalvonoException) As ZalvonoException
            ' najde najspodnejsiu vynimku v stacku
            If u_ZalvonoExceptions.InnerException IsNot Nothing Then
                Return z_GetBaseException(u_ZalvonoExceptions.InnerException)
            Else
                Return u_ZalvonoExceptions
            End If
        End Function

        ''' <summary>
        ''' Maps each listed code to a fixed Slovak user message.
        ''' </summary>
        Private Function z_GetErrNumberDescription(ByVal u_ErrNumber As enm_ErrNumbers) As String
            On Error Resume Next
            Select Case u_ErrNumber
                Case enm_ErrNumbers.ActionCanceledByUser
                    Return "Akcia bola zrušená užívateľom."
                Case enm_ErrNumbers.FormConstructorError
                    Return "Chyba pri inicializácii okna, formulár nebude možné zobraziť."
                Case enm_ErrNumbers.InputValueIsEmpty
                    Return "Zadaná vstupná hodnota nie je zadaná."
                Case enm_ErrNumbers.Licence
                    Return "Nedostatočné licenčné oprávnenie."
                Case enm_ErrNumbers.NeedHandleEvent
                    Return "Povinné spracovanie udalosti nebolo vykonané."
                Case enm_ErrNumbers.NotFound
                    Return "Hodnota nebola nájdená."
                Case enm_ErrNumbers.NotImplemented
                    Return "Funkcionalita nie je implementovaná."
                Case enm_ErrNumbers.NotSupported
                    Return "Funkcionalita nie je podporovaná."
                Case enm_ErrNumbers.Other
                    Return "Iná chyba (popis pre túto chybu nie je k dispozícii)."
                Case enm_ErrNumbers.TimeOut
                    Return "Časový limit operácie vypršal."
                Case enm_ErrNumbers.ValueOutOfRange
                    Return "Hodnota je mimo rozsah korektných hodnôt."
                Case enm_ErrNumbers.UserPrivilegeInsufficient
                    Return "Nedostatočné práva užívateľa."
                ' Unlisted codes return an empty string rather than failing.
                Case Else
                    Return ""
            End Select
        End Function

    End Module
End Namespace
