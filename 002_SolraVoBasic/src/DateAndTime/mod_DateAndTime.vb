' Groups date and time helpers with Slovak output: comparisons and date/time part checks,
' conversions between Date values and text in dd.MM.yyyy and HH:mm:ss layouts, fixed Slovak month
' and day names, named calendar periods returned as a Low/High pair, and formatting of elapsed
' time. Most functions begin with On Error Resume Next, so a runtime error skips to the next
' statement instead of reaching the caller. A Date equal to Nothing, the default 1/1/0001
' 00:00:00, is treated as "no value" and usually yields Nothing. Several members delegate to a
' sibling: the one-argument overloads of Convert_String_To_DateTime, GetDayName and
' FormatTimeSpent call the fuller overload, and the auto modes of Convert_DateTime_ToString rely
' on ContainsTime. Period functions return the stc_DateTimePeriodValues structure declared at the
' end.
Option Compare Binary
Option Explicit On
Option Infer On
Imports System.Globalization
Imports SolraVo.Basic.Exceptions
Imports SolraVo.Basic.Numerics
Imports System.Text

Namespace DateAndTime
    ''' <summary>
    ''' HideModuleName lets callers use these members without qualifying them with the module name.
    ''' </summary>
    <HideModuleName()>
    Public Module mod_DateAndTime

        ''' <summary>
        ''' Porovná 2 dátumy či sa rovnajú.
        ''' </summary>
        Public Function EqualsDates(ByVal u_DateTime1 As Date, ByVal u_DateTime2 As Date) As Boolean
            ' Under Resume Next, a failing conversion below does not raise, and the function
            ' returns its current value, False.
            On Error Resume Next
            ' Nothing for a Date is 1/1/0001 00:00:00, so two default dates compare equal and a
            ' default against a real date compares unequal, before any time part is dropped.
            If u_DateTime1 = Nothing And u_DateTime2 = Nothing Then
                Return True
            ElseIf u_DateTime1 <> Nothing And u_DateTime2 = Nothing Then
                Return False
            ElseIf u_DateTime1 = Nothing And u_DateTime2 <> Nothing Then
                Return False
            End If

            ' Both sides are cut to midnight, so only the calendar day counts: two values on the
            ' same day at 08:00 and at 17:30 are equal, while the same clock time on consecutive
            ' days is not.
            Return Date.Equals(Convert_DateTime_ToDate(u_DateTime1), Convert_DateTime_ToDate(u_DateTime2))
        End Function

        ''' <summary>
        ''' Overí ci dátum a čas (DateTime) obsahuje aj čas.
        ''' </summary>
        Public Function ContainsTime(ByVal u_Date As Date) As Boolean
            On Error Resume Next
            ' False remains the result when no time part is set and also when an error is
            ' swallowed.
            ContainsTime = False

            ' Both branches apply the same test, so the result depends only on whether hour,
            ' minute, second or millisecond is non-zero. Ticks below one millisecond are not seen.
            If (u_Date.Year = 1 And u_Date.Month = 1 And u_Date.Day = 1) Then
                If (u_Date.Hour <> 0 Or u_Date.Minute <> 0 Or u_Date.Second <> 0 Or u_Date.Millisecond <> 0) Then
                    Return True
                Else
                    Return False
                End If
            Else
                ' For example, 14:00:00.000 gives True, while exactly midnight falls through and
                ' keeps the preset False.
                If (u_Date.Hour <> 0 Or u_Date.Minute <> 0 Or u_Date.Second <> 0 Or u_Date.Millisecond <> 0) Then
                    Return True
                Else
                End If
            End If
        End Function

        ''' <summary>
        ''' Overí ci dátum a čas (DateTime) obsahuje aj dátum.
        ''' </summary>
        Public Function ContainsDate(ByVal u_Date As Date) As Boolean
            On Error Resume Next
            ContainsDate = False

            ' A value has a date unless its date part is 1/1/0001, the day that TimeSerial and
            ' Nothing carry, so TimeSerial(8, 30, 0) gives False.
            If (u_Date.Year = 1 And u_Date.Month = 1 And u_Date.Day = 1) Then
                Return False
            End If

            Return True
        End Function

        ''' <summary>
        ''' Zmeni typ z Date &amp; Time na Date iba.
        ''' </summary>
        Public Function Convert_DateTime_ToDate(ByVal u_DateAndTime As Date) As Date
            ' A new Date built from year, month and day drops the whole time part, milliseconds
            ' included.
            Convert_DateTime_ToDate = New Date(u_DateAndTime.Year, u_DateAndTime.Month, u_DateAndTime.Day)
        End Function

        ''' <summary>
        ''' Zmeni typ z Date &amp; Time na Time iba.
        ''' </summary>
        Public Function Convert_DateTime_ToTime(ByVal u_DateAndTime As Date) As Date
            ' The time is printed as HH:mm:ss and parsed back by CDate under the current culture,
            ' giving that clock time on 1/1/0001. Milliseconds and the original date are lost.
            Return CDate(u_DateAndTime.ToString("HH:mm:ss"))
        End Function

        ''' <summary>
        ''' Joins the calendar day of u_Date with the hour, minute and second of u_Time. For
        ''' example, a day plus 14:30:15.750 gives 14:30:15 on that day, and any time of u_Date and
        ''' the milliseconds of u_Time are discarded.
        ''' </summary>
        Public Function Convert_DateAndTime_ToDateTime(ByVal u_Date As Date, ByVal u_Time As Date) As Date
            Convert_DateAndTime_ToDateTime = New Date(u_Date.Year, u_Date.Month, u_Date.Day, u_Time.Hour, u_Time.Minute, u_Time.Second)
        End Function

        ''' <summary>
        ''' Parses "H:m" or "H:m:s" text into a time on 1/1/0001. Empty text, any other number of
        ''' colon-separated parts, or an error while building the value gives Nothing.
        ''' </summary>
        Public Function Convert_String_To_Time(ByVal u_Value As String) As Date
            On Error Resume Next
            Dim elements() As String = Nothing
            Dim dateValue As Date

            ' In Visual Basic, comparing a String to Nothing with = is true for both null and "",
            ' so both leave here.
            If (u_Value = Nothing) Then Return Nothing
            elements = u_Value.Split(":"c)
            If (elements Is Nothing) Then Return Nothing
            If (elements.Length = 2) Then
                ' The error state is cleared just before the conversion, so the check further down
                ' reacts only to an error raised while building the time.
                Err.Clear()
                ' Two parts are hours and minutes, and Nothing gives zero seconds, so "8:30"
                ' becomes 08:30:00.
                dateValue = TimeSerial(Val(Of Integer)(elements(0)), Val(Of Integer)(elements(1)), Nothing)
            Else
                If (elements.Length = 3) Then
                    Err.Clear()
                    ' The seconds part goes through CInt(Val(...)), which rounds a fractional
                    ' value such as "45.6" to 46.
                    dateValue = TimeSerial(Val(Of Integer)(elements(0)), Val(Of Integer)(elements(1)), CInt(Val(elements(2))))
                Else
                    Return Nothing
                End If
            End If

            ' After a failure, dateValue still holds its default, and Nothing is returned
            ' explicitly instead.
            If (Err.Number <> 0) Then
                Convert_String_To_Time = Nothing
                Exit Function
            End If

            Convert_String_To_Time = dateValue
        End Function

        ''' <summary>
        ''' Metoda konvertuje čas na string vo formáte HH:mm:ss.
        ''' </summary>
        Public Function Convert_Time_To_String(ByVal u_Value As Date) As String
            On Error Resume Next
            ' Nothing equals 1/1/0001 00:00:00, so a midnight time such as TimeSerial(0, 0, 0)
            ' returns Nothing rather than "00:00:00".
            If (u_Value = Nothing) Then Return Nothing
            ' Only the clock part is printed, and the date of u_Value is ignored.
            Convert_Time_To_String = Microsoft.VisualBasic.Format(u_Value, "HH:mm:ss")
        End Function

        ''' <summary>
        ''' Metoda konvertuje string vo formáte "dd.MM.yyyy" na dátum.
        ''' </summary>
        Public Function Convert_String_To_Date(ByVal u_Value As String) As Date
            On Error Resume Next
            ' Null and empty text both return Nothing here.
            If (u_Value = Nothing) Then Return Nothing

            Dim elements() As String = Nothing
            Dim dateValue As Date

            ' The text must have exactly three dot-separated parts, day.month.year. A trailing dot
            ' or a different separator changes the count and yields Nothing.
            elements = u_Value.Split("."c)
            If (elements Is Nothing) Then Return Nothing
            If (elements.Length = 3) Then
                Err.Clear()
                ' DateSerial takes year, month, day, so the parts are passed in the reverse of
                ' their order in the text.
                dateValue = DateSerial(Val(Of Integer)(elements(2)), Val(Of Integer)(elements(1)), Val(Of Integer)(elements(0)))
                ' DateSerial rolls invalid values over, for example day 31 of month 2 into March.
                ' Comparing the result's day and month with the text rejects such input, so
                ' "31.02.yyyy" returns Nothing while "28.02.yyyy" passes. The year is not
                ' compared, so DateSerial's own handling of the year stands.
                If (dateValue.Day <> Val(Of Integer)(elements(0)) OrElse dateValue.Month <> Val(Of Integer)(elements(1))) Then Return Nothing
            Else
                Return Nothing
            End If

            If (Err.Number <> 0) Then
                Convert_String_To_Date = Nothing
                Exit Function
            End If

            Convert_String_To_Date = dateValue
        End Function

        ''' <summary>
        ''' Metoda konvertuje dátum na string vo formáte "dd.MM.yyyy" alebo podľa zadaného formatu.
        ''' </summary>
        Public Function Convert_Date_To_String(ByVal u_Value As Date, Optional ByVal u_Format As String = "dd.MM.yyyy") As String
            On Error Resume Next
            ' The default Date is returned as Nothing instead of being printed as 01.01.0001.
            If (u_Value = Nothing) Then Return Nothing

            Dim formatString As String = "dd.MM.yyyy"
            ' A null, empty or whitespace-only format falls back to dd.MM.yyyy, so callers can
            ' pass "" to mean the default.
            If (Not String.IsNullOrEmpty(u_Format) AndAlso u_Format.Trim().Length > 0) Then formatString = u_Format

            Return Microsoft.VisualBasic.Format(u_Value, formatString)
        End Function

        ''' <summary>
        ''' Metoda vráti textovú reprezentáciu dátumového intervalu.
        ''' </summary>
        Public Function Convert_DateInterval_ToUserText(ByVal u_DateFrom As Date, ByVal u_DateTo As Date, _
                                            Optional ByVal u_Separator As String = " - ", Optional u_ShortYear As Boolean = True) As String
            On Error Resume Next
            ' Either bound being the default Date gives Nothing.
            If (u_DateFrom = Nothing OrElse u_DateTo = Nothing) Then Return Nothing

            Dim form As String
            Dim yearForm As String

            ' u_ShortYear picks a two-digit or four-digit year for the printed bounds.
            If (u_ShortYear) Then
                yearForm = "yy"
            Else
                yearForm = "yyyy"
            End If

            form = "{0}{1}{2}"
            ' When both bounds share a year, the year is printed only on the end date, as in
            ' "01.03 - 15.04.24" with the defaults. Otherwise each bound carries its year, as in
            ' "20.12.23 - 05.01.24".
            If (u_DateFrom.Year = u_DateTo.Year) Then
                form = String.Format(form, Microsoft.VisualBasic.Format(u_DateFrom, "dd.MM"), u_Separator, Microsoft.VisualBasic.Format(u_DateTo, "dd.MM." & yearForm))
                Convert_DateInterval_ToUserText = form
                Exit Function
            End If

            form = String.Format(form, Microsoft.VisualBasic.Format(u_DateFrom, "dd.MM." & yearForm), u_Separator, Microsoft.VisualBasic.Format(u_DateTo, "dd.MM." & yearForm))
            Convert_DateInterval_ToUserText = form
        End Function

        ''' <summary>
        ''' Převádí date time na string ve formátu Date Time.
        ''' </summary>
        Public Function Convert_DateTime_ToString(ByVal u_Value As Date) As String
            On Error Resume Next
            If (u_Value = Nothing) Then Return Nothing
            Convert_DateTime_ToString = u_Value.ToString("dd.MM.yyyy HH:mm:ss")
        End Function

        ''' <summary>
        ''' Převádí date time na string ve formátu Date Time.
        ''' </summary>
        Public Function Convert_DateTime_ToString(ByVal u_Value As Date, ByVal u_InsertTimeMode As enm_InsertTimeMode) As String
            On Error Resume Next
            If (u_Value = Nothing) Then Return Nothing

            Dim result As String = String.Empty

            ' The auto modes print the time only when ContainsTime finds a non-zero part. In
            ' AutoWithoutSeconds, 14:05:09 gives "dd.MM.yyyy 14:05", and an exact midnight gives
            ' "dd.MM.yyyy" alone.
            Select Case u_InsertTimeMode
                Case enm_InsertTimeMode.AlwaysWithSeconds
                    result = u_Value.ToString("dd.MM.yyyy HH:mm:ss")
                Case enm_InsertTimeMode.AlwaysWithoutSeconds
                    result = u_Value.ToString("dd.MM.yyyy HH:mm")
                Case enm_InsertTimeMode.AutoWithSeconds
                    If (ContainsTime(u_Value)) Then
                        result = u_Value.ToString("dd.MM.yyyy HH:mm:ss")
                    Else
                        result = u_Value.ToString("dd.MM.yyyy")
                    End If
                Case enm_InsertTimeMode.AutoWithoutSeconds
                    If (ContainsTime(u_Value)) Then
                        result = u_Value.ToString("dd.MM.yyyy HH:mm")
                    Else
                        result = u_Value.ToString("dd.MM.yyyy")
                    End If
                ' An undefined mode value first gets the full date-and-time pattern, and then
                ' [Throw] is called with an error message.
                Case Else
                    result = u_Value.ToString("dd.MM.yyyy HH:mm:ss")
                    [Throw]("Chybný parameter 'u_InsertTimeMode' funkcie 'Convert_DateTime_ToString'.", 0)
            End Select

            Convert_DateTime_ToString = result
        End Function

        ''' <summary>
        ''' Konvertuje date time zo stringu na date time.
        ''' </summary>
        Public Function Convert_String_To_DateTime(ByVal u_Value As String) As Date
            On Error Resume Next
            Dim result As Date = New Date()
            ' Delegates with the fixed pattern dd.MM.yyyy HH:mm:ss, so text without seconds or
            ' without a time does not match.
            result = Convert_String_To_DateTime(u_Value, "dd.MM.yyyy HH:mm:ss")
            Convert_String_To_DateTime = result
        End Function

        ''' <summary>
        ''' Konvertuje date time zo stringu na date time.
        ''' </summary>
        Public Function Convert_String_To_DateTime(ByVal u_Value As String, ByVal u_Format As String) As Date
            On Error Resume Next
            If (u_Value = Nothing) Then Return Nothing
            If (u_Format = Nothing OrElse u_Format.Length = 0) Then Return Nothing

            ' ParseExact uses the invariant culture, so the pattern's separators do not depend on
            ' machine settings. AllowInnerWhite tolerates extra spaces inside the text, and
            ' AssumeLocal marks the result as local time. A mismatch throws, Resume Next skips the
            ' assignment, and result stays at the default Date.
            Dim result As Date = Date.ParseExact(u_Value, u_Format, System.Globalization.CultureInfo.InvariantCulture, DateTimeStyles.AllowInnerWhite Or DateTimeStyles.AssumeLocal)
            ' A successful parse is returned here. A failed parse, or text that parses exactly to
            ' 1/1/0001 00:00:00, falls through to the error below.
            If (result <> Nothing) Then _
                Return result

            ' [Throw] is called with a format-mismatch message, and then Nothing is set as the
            ' result.
            [Throw]("Hodnota nezodpovadá zadanému formátu.", 0)
            Convert_String_To_DateTime = Nothing
        End Function


#Region "============================== GetName - metody :: funkce vrací názvy dnů a měsíců ==============================="

        Public Function GetMonthName(ByVal u_Month As Integer, Optional ByVal u_CultureInfo As CultureInfo = Nothing) As String
            ' For an Integer, Nothing is 0, so 0 and values above 12 throw
            ' ArgumentOutOfRangeException. These checks sit before Resume Next, so the exception
            ' reaches the caller. A negative month passes them, matches no case and returns
            ' Nothing.
            If (u_Month = Nothing) Then Throw New ArgumentOutOfRangeException()
            If (u_Month > 12) Then Throw New ArgumentOutOfRangeException()

            On Error Resume Next
            Select Case u_Month
                Case 1 : Return "Január"
                Case 2 : Return "Február"
                Case 3 : Return "Marec"
                Case 4 : Return "Apríl"
                Case 5 : Return "Máj"
                Case 6 : Return "Jún"
                Case 7 : Return "Júl"
                Case 8 : Return "August"
                Case 9 : Return "September"
                Case 10 : Return "Október"
                Case 11 : Return "November"
                Case 12 : Return "December"
            End Select
        End Function

        ''' <summary>
        ''' 1 is Monday through 6 Saturday, and both 0 and 7 mean Sunday. This accepts the DayOfWeek
        ''' numbering, where Sunday is 0, as well as a Monday-first 1 to 7 numbering.
        ''' </summary>
        Public Function GetDayName(ByVal u_Day As Integer, Optional ByVal u_DayNameType As enm_DayNameTypes = enm_DayNameTypes.Full, Optional ByVal u_CulturInfo As CultureInfo = Nothing) As String
            ' The range checks run before Resume Next, so values below 0 or above 7 throw to the
            ' caller.
            If (u_Day < 0) Then Throw New ArgumentOutOfRangeException()
            If (u_Day > 7) Then Throw New ArgumentOutOfRangeException()

            On Error Resume Next
            Dim culturInfo As CultureInfo = My.Resources.Culture
            If (u_CulturInfo IsNot Nothing) Then culturInfo = u_CulturInfo

            ' Any value other than Full, an undefined one included, selects the two-letter
            ' abbreviations.
            If (u_DayNameType = enm_DayNameTypes.Full) Then
                Select Case u_Day
                    Case 1 : Return "Pondelok"
                    Case 2 : Return "Utorok"
                    Case 3 : Return "Streda"
                    Case 4 : Return "Štvrtok"
                    Case 5 : Return "Piatok"
                    Case 6 : Return "Sobota"
                    Case 0, 7 : Return "Nedeľa"
                End Select
            Else
                Select Case u_Day
                    Case 1 : Return "Po"
                    Case 2 : Return "Ut"
                    Case 3 : Return "St"
                    Case 4 : Return "Št"
                    Case 5 : Return "Pi"
                    Case 6 : Return "So"
                    Case 0, 7 : Return "Ne"
                End Select
            End If
        End Function

        Public Function GetDayName(ByVal u_Date As Date, Optional ByVal u_DayNameType As enm_DayNameTypes = enm_DayNameTypes.Full) As String
            On Error Resume Next
            ' DayOfWeek runs from 0 for Sunday to 6 for Saturday, which the Integer overload
            ' covers, so a Wednesday gives 3, that is "Streda" or "St".
            GetDayName = GetDayName(CInt(u_Date.DayOfWeek), u_DayNameType)
        End Function

#End Region


        ''' <summary>
        ''' Returns a Low/High pair relative to the current clock, with Low at 00:00:00 and High at
        ''' 23:59:59 of the closing day, so fractions of a second after 23:59:59 fall outside.
        ''' u_Year matters only for the quarter cases, and 0 or a negative year means the current
        ''' year.
        ''' </summary>
        Public Function GetDateTimePeriod(ByVal u_PeriodType As enm_DateTimePeriodTypes, Optional ByVal u_Year As Integer = Nothing) As stc_DateTimePeriodValues
            On Error Resume Next
            Dim dtmLow, dtmHigh As Date
            ' diy holds the year for the quarter cases. [dim], dir and dis are reused as scratch
            ' day counts and mean different things in different cases.
            Dim diy, [dim], dir, dis As Integer
            If (u_Year > 0) Then
                diy = u_Year
            Else
                diy = Now.Year
            End If

            ' A period value not listed here matches no case and returns a default structure whose
            ' IsEmpty is True.
            Select Case u_PeriodType
                Case enm_DateTimePeriodTypes.Today
                    dtmLow = New Date(Now.Year, Now.Month, Now.Day, 0, 0, 0)
                    dtmHigh = New Date(Now.Year, Now.Month, Now.Day, 23, 59, 59)
                    GetDateTimePeriod = New stc_DateTimePeriodValues(dtmLow, dtmHigh)
                    Exit Function

                ' Only Low moves back a day, so the span runs from yesterday 00:00:00 through
                ' today 23:59:59.
                Case enm_DateTimePeriodTypes.TodayAndYesterday
                    dtmLow = New Date(Now.Year, Now.Month, Now.Day, 0, 0, 0)
                    dtmHigh = New Date(Now.Year, Now.Month, Now.Day, 23, 59, 59)

                    dtmLow = dtmLow.AddDays(-1)
                    GetDateTimePeriod = New stc_DateTimePeriodValues(dtmLow, dtmHigh)
                    Exit Function

                Case enm_DateTimePeriodTypes.Yesterday
                    dtmLow = New Date(Now.Year, Now.Month, Now.Day, 0, 0, 0)
                    dtmHigh = New Date(Now.Year, Now.Month, Now.Day, 23, 59, 59)

                    dtmLow = dtmLow.AddDays(-1)
                    dtmHigh = dtmHigh.AddDays(-1)
                    GetDateTimePeriod = New stc_DateTimePeriodValues(dtmLow, dtmHigh)

                    Exit Function

                ' dir counts the days since Monday, and Sunday maps to 6 because DayOfWeek numbers
                ' it 0. On a Wednesday, dir is 2, Low is Monday 00:00:00 and High is Sunday
                ' 23:59:59.
                Case enm_DateTimePeriodTypes.Week_Actual
                    dir = If(Now.DayOfWeek = DayOfWeek.Sunday, 6, Now.DayOfWeek - 1)
                    dtmLow = Now.Date.AddDays(-dir)
                    dtmHigh = dtmLow.AddDays(6)
                    dtmHigh = New Date(dtmHigh.Year, dtmHigh.Month, dtmHigh.Day, 23, 59, 59)
                    GetDateTimePeriod = New stc_DateTimePeriodValues(dtmLow, dtmHigh)
                    Exit Function

                Case enm_DateTimePeriodTypes.Week_ActualAndLast
                    dir = If(Now.DayOfWeek = DayOfWeek.Sunday, 6, Now.DayOfWeek - 1)
                    ' High first holds this week's Monday, Low then steps back to the previous
                    ' Monday, and High moves 13 days past it to this Sunday, covering two
                    ' Monday-to-Sunday weeks.
                    dtmHigh = Now.Date.AddDays(-dir)
                    dtmLow = dtmHigh.AddDays(-7)
                    dtmHigh = dtmLow.AddDays(13)
                    dtmHigh = New Date(dtmHigh.Year, dtmHigh.Month, dtmHigh.Day, 23, 59, 59)
                    GetDateTimePeriod = New stc_DateTimePeriodValues(dtmLow, dtmHigh)
                    Exit Function

                Case enm_DateTimePeriodTypes.Week_Last
                    dir = If(Now.DayOfWeek = DayOfWeek.Sunday, 6, Now.DayOfWeek - 1)
                    ' Low is the Monday one week before the current week's Monday, and High is the
                    ' Sunday just before the current week.
                    dtmHigh = Now.Date.AddDays(-dir)
                    dtmLow = dtmHigh.AddDays(-7)
                    dtmHigh = dtmLow.AddDays(6)
                    dtmHigh = New Date(dtmHigh.Year, dtmHigh.Month, dtmHigh.Day, 23, 59, 59)
                    GetDateTimePeriod = New stc_DateTimePeriodValues(dtmLow, dtmHigh)
                    Exit Function

                Case enm_DateTimePeriodTypes.Month_Actual
                    ' dis is the number of days in the current month, for example 29 for a
                    ' leap-year February.
                    dis = Date.DaysInMonth(Now.Year, Now.Month)
                    dtmHigh = New Date(Now.Year, Now.Month, 1)
                    ' The Date is joined with a time as text, and the string is converted back to
                    ' Date through the current culture. With TimeSerial(0, 0, 0) this yields the
                    ' first day of the month at midnight.
                    dtmLow = dtmHigh & " " & TimeSerial(0, 0, 0)
                    dtmHigh = New Date(Now.Year, Now.Month, dis)
                    dtmHigh = dtmHigh & " " & TimeSerial(23, 59, 59)
                    GetDateTimePeriod = New stc_DateTimePeriodValues(dtmLow, dtmHigh)
                    Exit Function

                Case enm_DateTimePeriodTypes.Month_ActualAndLast
                    [dim] = Date.DaysInMonth(Now.Year, Now.Month)
                    ' AddMonths(-1) takes January back to December of the previous year. Low is
                    ' the first day of that month, and High is the last day of the current month.
                    dtmHigh = New Date(Now.AddMonths(-1).Year, Now.AddMonths(-1).Month, 1)
                    dtmLow = dtmHigh & " " & TimeSerial(0, 0, 0)
                    dtmHigh = New Date(Now.Year, Now.Month, [dim])
                    dtmHigh = dtmHigh & " " & TimeSerial(23, 59, 59)
                    GetDateTimePeriod = New stc_DateTimePeriodValues(dtmLow, dtmHigh)
                    Exit Function

                Case enm_DateTimePeriodTypes.Month_Last
                    ' AddMonths(-1) clamps the day when the previous month is shorter, but only
                    ' its year and month are used. From a 31st of March, it gives February, with
                    ' [dim] 28 or 29.
                    dtmHigh = Now.AddMonths(-1)
                    [dim] = Date.DaysInMonth(dtmHigh.Year, dtmHigh.Month)
                    dtmHigh = New Date(dtmHigh.Year, dtmHigh.Month, 1)
                    dtmLow = dtmHigh & " " & TimeSerial(0, 0, 0)
                    dtmHigh = New Date(Now.AddMonths(-1).Year, Now.AddMonths(-1).Month, [dim])
                    dtmHigh = dtmHigh & " " & TimeSerial(23, 59, 59)
                    GetDateTimePeriod = New stc_DateTimePeriodValues(dtmLow, dtmHigh)
                    Exit Function

                Case enm_DateTimePeriodTypes.Year_Actual
                    dtmLow = New Date(Now.Year, 1, 1)
                    dtmLow = dtmLow & " " & TimeSerial(0, 0, 0)
                    dtmHigh = New Date(Now.Year, 12, 31)
                    dtmHigh = dtmHigh & " " & TimeSerial(23, 59, 59)
                    GetDateTimePeriod = New stc_DateTimePeriodValues(dtmLow, dtmHigh)
                    Exit Function

                Case enm_DateTimePeriodTypes.Year_ActualAndLast
                    ' The span runs from January 1 of the previous year through December 31 of the
                    ' current year.
                    dtmLow = New Date(Now.Year - 1, 1, 1)
                    dtmLow = dtmLow & " " & TimeSerial(0, 0, 0)
                    dtmHigh = New Date(Now.Year, 12, 31)
                    dtmHigh = dtmHigh & " " & TimeSerial(23, 59, 59)
                    GetDateTimePeriod = New stc_DateTimePeriodValues(dtmLow, dtmHigh)
                    Exit Function

                Case enm_DateTimePeriodTypes.Year_Last
                    ' AddYears(-1) is used only for its year, which sets both bounds.
                    dtmHigh = Now.AddYears(-1)
                    dtmLow = New Date(dtmHigh.Year, 1, 1)
                    dtmLow = dtmLow & " " & TimeSerial(0, 0, 0)
                    dtmHigh = New Date(dtmHigh.Year, 12, 31)
                    dtmHigh = dtmHigh & " " & TimeSerial(23, 59, 59)
                    GetDateTimePeriod = New stc_DateTimePeriodValues(dtmLow, dtmHigh)
                    Exit Function

                ' The quarter cases take the year from diy. They have no Exit Function, and the
                ' function returns after End Select. March always has 31 days.
                Case enm_DateTimePeriodTypes.YearQuarter_1
                    [dim] = Date.DaysInMonth(diy, 3)
                    dtmLow = New Date(diy, 1, 1)
                    dtmLow = dtmLow & " " & TimeSerial(0, 0, 0)
                    dtmHigh = New Date(diy, 3, [dim])
                    dtmHigh = dtmHigh & " " & TimeSerial(23, 59, 59)
                    GetDateTimePeriod = New stc_DateTimePeriodValues(dtmLow, dtmHigh)

                Case enm_DateTimePeriodTypes.YearQuarter_2
                    ' June always has 30 days, so High falls on day 30 of month 6.
                    dir = Date.DaysInMonth(diy, 6)
                    dtmLow = New Date(diy, 4, 1)
                    dtmLow = dtmLow & " " & TimeSerial(0, 0, 0)
                    dtmHigh = New Date(diy, 6, dir)
                    dtmHigh = dtmHigh & " " & TimeSerial(23, 59, 59)
                    GetDateTimePeriod = New stc_DateTimePeriodValues(dtmLow, dtmHigh)

                Case enm_DateTimePeriodTypes.YearQuarter_3
                    ' September always has 30 days, so High falls on day 30 of month 9.
                    dis = Date.DaysInMonth(diy, 9)
                    dtmLow = New Date(diy, 7, 1)
                    dtmLow = dtmLow & " " & TimeSerial(0, 0, 0)
                    dtmHigh = New Date(diy, 9, dis)
                    dtmHigh = dtmHigh & " " & TimeSerial(23, 59, 59)
                    GetDateTimePeriod = New stc_DateTimePeriodValues(dtmLow, dtmHigh)

                Case enm_DateTimePeriodTypes.YearQuarter_4
                    dtmLow = New Date(diy, 10, 1)
                    dtmLow = dtmLow & " " & TimeSerial(0, 0, 0)
                    dtmHigh = New Date(diy, 12, 31)
                    dtmHigh = dtmHigh & " " & TimeSerial(23, 59, 59)
                    GetDateTimePeriod = New stc_DateTimePeriodValues(dtmLow, dtmHigh)

            End Select
        End Function


        ''' <summary>
        ''' Metóda vráti interval v danom mesiaci (Od začiatku mesiace do konca mesiačnej hodnoty).
        ''' </summary>
        Public Function GetMonthPeriod(ByVal u_Year As Integer, ByVal u_Month As Integer) As stc_DateTimePeriodValues
            ' Month 0, which is Nothing, and months above 12 throw before Resume Next. A negative
            ' month passes, DaysInMonth and the constructors fail silently, and the result holds
            ' two default dates that IsEmpty reports as True.
            If (u_Month = Nothing) Then Throw New ArgumentOutOfRangeException()
            If (u_Month > 12) Then Throw New ArgumentOutOfRangeException()

            On Error Resume Next
            Dim days As Integer = Date.DaysInMonth(u_Year, u_Month)


            Dim dtmLow As New Date(u_Year, u_Month, 1, 0, 0, 0)
            ' High is the last day at 23:59:59, so a leap-year February ends on day 29 at
            ' 23:59:59.
            Dim dtmHigh As New Date(u_Year, u_Month, days, 23, 59, 59)

            GetMonthPeriod = New stc_DateTimePeriodValues(dtmLow, dtmHigh)
        End Function

        ''' <summary>
        ''' Gets the last day of the month at midnight by taking the first of the month, adding one
        ''' month and stepping back one day. For month 4, that goes 1.4, then 1.5, then 30.4.
        ''' </summary>
        Public Function GetMonthMaxDate(ByVal u_Year As Integer, ByVal u_Month As Integer) As Date
            On Error Resume Next
            ' Unlike GetMonthPeriod, an out-of-range month here calls [Throw] with a message and
            ' is then followed by Return Nothing.
            If (u_Month < 1 Or u_Month > 12) Then [Throw](String.Format("Chybne zadaná hodnota mesiaca '{0}'", u_Month), 0) : Return Nothing
            Dim date_ = DateSerial(u_Year, u_Month, 1)
            date_ = date_.AddMonths(1)
            date_ = date_.AddDays(-1)

            Return date_
        End Function

        ''' <summary>
        ''' Format odpracovaného času.
        ''' </summary>
        ''' <param name="u_Format">Hodnota definujúca aký formát bude použitý pre výstupný string.</param>
        ''' <remarks>Predvolená možnosť zobrazuje: n'd + 'hh:nn:ss (napr. '1d + 12:03:45')</remarks>
        Public Function FormatTimeSpent(ByVal u_TimeSpan As TimeSpan, Optional ByVal u_Format As enm_TimeSpentFormatFypes = enm_TimeSpentFormatFypes.Normal) As String
            ' Each component is printed as its absolute value, so a negative span looks like the
            ' positive one without a sign. Days appear only when non-zero.
            On Error Resume Next
            Dim strb As New StringBuilder
            ' For 1 day 2 h 3 min 4 s, Short gives "1:02:03:04", Normal gives "1d + 02:03:04" and
            ' Long gives "1d 2hr 3min 4s" with unpadded numbers. A format value outside these
            ' three returns an empty string.
            Select Case u_Format
                Case enm_TimeSpentFormatFypes.Short
                    With strb
                        ' d : 
                        If (u_TimeSpan.Days <> Nothing) Then .Append(Math.Abs(u_TimeSpan.Days)) : .Append(":")
                        ' Hour
                        .Append(Microsoft.VisualBasic.Format(Math.Abs(u_TimeSpan.Hours), "0#"))
                        .Append(":")
                        ' Minutes
                        .Append(Microsoft.VisualBasic.Format(Math.Abs(u_TimeSpan.Minutes), "0#"))
                        .Append(":")
                        ' Seconds
                        .Append(Microsoft.VisualBasic.Format(Math.Abs(u_TimeSpan.Seconds), "0#"))
                    End With
                Case enm_TimeSpentFormatFypes.Normal
                    With strb
                        ' d : 
                        If (u_TimeSpan.Days <> Nothing) Then .Append(Math.Abs(u_TimeSpan.Days)) : .Append("d + ")
                        ' Hour
                        .Append(Microsoft.VisualBasic.Format(Math.Abs(u_TimeSpan.Hours), "0#"))
                        .Append(":")
                        ' Minutes
                        .Append(Microsoft.VisualBasic.Format(Math.Abs(u_TimeSpan.Minutes), "0#"))
                        .Append(":")
                        ' Seconds
                        .Append(Microsoft.VisualBasic.Format(Math.Abs(u_TimeSpan.Seconds), "0#"))
                    End With

                Case enm_TimeSpentFormatFypes.Long
                    ' n'd' h'hr' n'min' s's'
                    With strb
                        ' d : 
                        If (u_TimeSpan.Days <> Nothing) Then .Append(Math.Abs(u_TimeSpan.Days)) : .Append("d ")
                        ' Hour
                        .Append(Math.Abs(u_TimeSpan.Hours)) : .Append("hr ")
                        ' Minutes
                        .Append(Math.Abs(u_TimeSpan.Minutes)) : .Append("min ")
                        ' Seconds
                        .Append(Math.Abs(u_TimeSpan.Seconds)) : .Append("s")
                    End With
            End Select

            Return strb.ToString()
        End Function

        ''' <summary>
        ''' Negative counts return Nothing. Otherwise the seconds go into a TimeSpan, which
        ''' normalizes them, so 90061 seconds becomes 1 day 01:01:01 and prints as "1d + 01:01:01"
        ''' by default.
        ''' </summary>
        Public Function FormatTimeSpent(ByVal u_Seconds As Integer, Optional ByVal u_Format As enm_TimeSpentFormatFypes = enm_TimeSpentFormatFypes.Normal) As String
            On Error Resume Next
            If (u_Seconds < 0) Then Return Nothing
            Dim time As New TimeSpan(Nothing, Nothing, u_Seconds)
            Return FormatTimeSpent(time, u_Format)
        End Function

        Public Function GetAge(ByVal u_DateOfBirth As Date, ByVal u_AgeToDate As Date) As Integer
            On Error Resume Next
            ' If either date is the default, the function returns Nothing, which is 0 for an
            ' Integer.
            If (u_DateOfBirth = Nothing OrElse u_AgeToDate = Nothing) Then Return Nothing
            ' Each date is encoded as the number yyyyMMdd, and the difference divided by 10000
            ' counts whole years. For someone born on 15.06 of some year Y, 14.06 of Y+30 gives
            ' 299999, so 29, while 15.06 of Y+30 gives 300000, so 30.
            Dim iAgeDayMax As Long = (((u_AgeToDate.Year) * 100 + u_AgeToDate.Month) * 100) + u_AgeToDate.Day
            Dim iDateOfBirth As Long = (((u_DateOfBirth.Year) * 100 + u_DateOfBirth.Month) * 100) + u_DateOfBirth.Day
            ' Int rounds toward negative infinity, so a birth date one day after u_AgeToDate gives
            ' -1.
            GetAge = Int(CDbl((iAgeDayMax - iDateOfBirth) / 10000))
        End Function

        ''' <summary>
        ''' Returns the quarter of the specified date.
        ''' </summary>
        Public Function GetQuarter(ByVal u_Date As Date) As Integer
            ' Integer division maps months 1 to 3 to quarter 1 and 10 to 12 to quarter 4. Month 8
            ' gives 7 \ 3 + 1 = 3.
            Return (u_Date.Month - 1) \ 3 + 1
        End Function


#Region "======================================================== Hepler metódy a typy ========================================================"

#Region "============================== Konštanty a enumy ==============================="

        ''' <summary>
        ''' Selects the layout in FormatTimeSpent. Value 2 is not defined, so a value of 2 cast to
        ''' this type makes FormatTimeSpent return an empty string.
        ''' </summary>
        Public Enum enm_TimeSpentFormatFypes As Byte
            ''' <summary>
            ''' Vráti výstupný string vo formáte n:hh:nn:ss
            ''' </summary>
            [Short] = 0
            ''' <summary>
            ''' Vráti výstupný string vo formáte n'd + 'hh:nn:ss
            ''' </summary>
            Normal = 1
            ''' <summary>
            ''' Vráti výstupný string vo formáte n'd' h'hr' n'min' s's'
            ''' </summary>
            [Long] = 3
        End Enum

        ''' <summary>
        ''' Any value other than Full makes GetDayName return the two-letter form.
        ''' </summary>
        Public Enum enm_DayNameTypes As Byte
            Full = 1
            [Short] = 2
        End Enum

        ''' <summary>
        ''' Values are grouped by tens: 1 to 3 for days, 11 to 13 for weeks, 21 to 23 for months, 31
        ''' to 33 for years and 41 to 44 for quarters. GetDateTimePeriod switches on them.
        ''' </summary>
        Public Enum enm_DateTimePeriodTypes As Integer
            ' A. PODLA DNI
            Today = 1        ' 0 až 23:59
            TodayAndYesterday = 2
            Yesterday = 3
            ' B. PODLA TYZDNA
            Week_Actual = 11          ' Current Week (Pondelok až Nedela)
            Week_ActualAndLast = 12   ' Current and Last Week (Pondelok až Nedela)
            Week_Last = 13
            ' C. PODLA MESIACA
            ' C. Date.Now.Month, Year
            Month_Actual = 21
            ' D. Date.Now.Month, Year + last month
            Month_ActualAndLast = 22
            ' E. Last month
            Month_Last = 23
            ' D. PODLA ROKOV
            ' A. Actual Year
            Year_Actual = 31
            ' B. Actual Year and Last Year
            Year_ActualAndLast = 32
            ' C. Last Year
            Year_Last = 33
            ' E. PODLA KVARTALU
            YearQuarter_1 = 41
            YearQuarter_2 = 42
            YearQuarter_3 = 43
            YearQuarter_4 = 44
        End Enum

        ''' <summary>
        ''' AlwaysWithSeconds is 0, so an unset value of this type prints the full time with
        ''' seconds.
        ''' </summary>
        Public Enum enm_InsertTimeMode As Integer
            AlwaysWithSeconds = 0
            AlwaysWithoutSeconds = 1
            AutoWithSeconds = 2
            AutoWithoutSeconds = 3
        End Enum

#End Region

#Region "============================== Konštanty a enumy ==============================="

        ''' <summary>
        ''' Holds a period as a start and end pair, as returned by GetDateTimePeriod and
        ''' GetMonthPeriod. A default instance has both bounds at Nothing.
        ''' </summary>
        Public Structure stc_DateTimePeriodValues
            ''' <summary>
            ''' Od.
            ''' </summary>
            Public Low As Date
            ''' <summary>
            ''' Po.
            ''' </summary>
            Public High As Date

            ''' <summary>
            ''' Overí či objekt obsahuje hodnoty Low a/alebo High reprezentujúce interval.
            ''' </summary>
            ''' <remarks>Metóda vráti hodnotu True ak aspoň jedna z hodnôt je Nothing, inak False.</remarks>
            Public ReadOnly Property IsEmpty() As Boolean
                Get
                    On Error Resume Next
                    ' Or evaluates both sides. The period is empty when either bound equals
                    ' 1/1/0001 00:00:00, so a period that really starts at that instant also
                    ' reports empty.
                    Return (Low = Nothing Or High = Nothing)
                End Get
            End Property

            ''' <summary>
            ''' The bounds are stored as given, and nothing checks that Low precedes High.
            ''' </summary>
            Public Sub New(ByVal u_Low As Date, ByVal u_High As Date)
                Me.Low = u_Low
                Me.High = u_High
            End Sub
        End Structure

#End Region

#End Region

    End Module
End Namespace
