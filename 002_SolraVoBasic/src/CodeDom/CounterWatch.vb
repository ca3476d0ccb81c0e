' Keeps running tallies for a batch job (total records, progress, successes, ignored items,
' errors, warnings and informations) along with wall-clock timing and a list of described
' messages. A typical run sets TotalRecords, calls Start, calls the Increase and Add methods while
' processing, then calls Stop. After that it reads the counters, ProgressPercento, TimeToString
' and the Get*Description texts. Each Add method bumps its counter every time it is not skipped as
' a duplicate, but appends an item to the shared list only when the description is non-empty.
' Clear resets the tallies and list for reuse, and Dispose releases the list.
Imports SolraVo.Basic.Numerics

Namespace CodeDom

    Public Class CounterWatch
        Implements IDisposable

        ''' <summary>
        ''' Elapsed time of the last Start/Stop pair: Start zeroes it and Stop fills it. While it is
        ''' 0, TimeToString measures live from startTime instead.
        ''' </summary>
        Private lc_Stopwatch_ElapsedMilliseconds As Long

#Region "Propriet aggiuntive"
        ''' <summary>
        ''' Holds every described error, warning and information in insertion order; the
        ''' Get*Description methods read it back in that order.
        ''' </summary>
        Private prp_CounterWatchItemList As List(Of cls_CounterWatchItem) = Nothing
#End Region

        Private prp_TotalRecords As Long

        Private prp_Informations As Long
        Private prp_Errors As Long
        Private prp_Warnings As Long
        Private prp_Ignore As Long
        Private prp_Successfully As Long
        Private prp_Progress As Long

#Region "Private"
        Private startTime As DateTime
        Private endTime As DateTime
        Private SubStractTime As DateTime

#End Region

#Region "Propriet aggiuntive"
        Public ReadOnly Property CounterWatchItemList As List(Of cls_CounterWatchItem)
            Get
                Return prp_CounterWatchItemList
            End Get
        End Property
#End Region

        ''' <summary>
        ''' Total expected records, used as the denominator of ProgressPercento.
        ''' </summary>
        Public Property TotalRecords() As Long
            Get
                Return prp_TotalRecords
            End Get
            Set(ByVal value As Long)
                prp_TotalRecords = value
                ' Assigning a new total restarts progress at 0, so a percentage never mixes counts
                ' from an earlier run; the other counters are left untouched.
                prp_Progress = 0
            End Set
        End Property

        Public ReadOnly Property Informations() As Long
            Get
                Informations = prp_Informations
            End Get
        End Property

        Public ReadOnly Property Errors() As Long
            Get
                Errors = prp_Errors
            End Get
        End Property

        Public ReadOnly Property Warnings() As Long
            Get
                Warnings = prp_Warnings
            End Get
        End Property

        ''' <summary>
        ''' Sum of both counters, including errors or warnings added without a description or
        ''' several at once through the count overload of AddError.
        ''' </summary>
        Public ReadOnly Property ErrorsAndWarnings() As Long
            Get
                ErrorsAndWarnings = prp_Errors + prp_Warnings
            End Get
        End Property

        Public ReadOnly Property Ignore() As Long
            Get
                Ignore = prp_Ignore
            End Get
        End Property

        Public ReadOnly Property Successfully() As Long
            Get
                Successfully = prp_Successfully
            End Get
        End Property

        Public ReadOnly Property Progress() As Long
            Get
                Progress = prp_Progress
            End Get
        End Property

        ''' <summary>
        ''' Percentage of Progress against TotalRecords, rounded to two decimals and capped at 100.
        ''' </summary>
        Public ReadOnly Property ProgressPercento() As Decimal
            Get
                Const C_RND_PRECISION As Int32 = 2

                On Error Resume Next
                ProgressPercento = 0
                ' Returns 0 before dividing whenever either value is 0, so a zero total never
                ' reaches the division.
                If TotalRecords = 0 OrElse Progress = 0 Then
                    Exit Property
                End If
                ' Caps overshoot: for example, 5 progress steps against a total of 4 gives 100
                ' rather than 125.
                If Progress > TotalRecords Then
                    ProgressPercento = 100
                Else
                    ' Example: 1 of 3 gives 33.333…, which is passed to the library Round with
                    ' precision 2 and Math rounding, then converted back to Decimal.
                    ProgressPercento = CDec(Numerics.mod_Numerics.Round(Convert.ToDouble(CDec((Progress) / TotalRecords * 100)), C_RND_PRECISION, Numerics.mod_Numerics.enm_RoundType.Math))
                End If
                Return ProgressPercento
            End Get
        End Property

        ''' <summary>
        ''' The item list exists from construction, so the Add and Get methods can be used without
        ''' any setup call.
        ''' </summary>
        Sub New()
            prp_CounterWatchItemList = Nothing
            prp_CounterWatchItemList = New List(Of cls_CounterWatchItem)
        End Sub

        ''' <summary>
        ''' Zeroing the stored elapsed time makes TimeToString report live time from this start
        ''' until Stop is called.
        ''' </summary>
        Public Sub Start()
            On Error Resume Next
            startTime = DateTime.Now
            lc_Stopwatch_ElapsedMilliseconds = 0
        End Sub

        Public Sub [Stop]()
            On Error Resume Next
            endTime = DateTime.Now
            startTime.Subtract(endTime)
            ' CLng rounds the fractional milliseconds to a whole count; for example, 1500.6 ms is
            ' stored as 1501.
            lc_Stopwatch_ElapsedMilliseconds = CLng(endTime.Subtract(startTime).TotalMilliseconds)
        End Sub

        ''' <summary>
        ''' Formats either the stopped duration or, if none is stored, the time since Start, picking
        ''' the unit by size.
        ''' </summary>
        Public Function TimeToString() As String
            Dim tTime As Long
            Dim t1 As DateTime
            Dim t2 As DateTime

            On Error Resume Next

            If lc_Stopwatch_ElapsedMilliseconds = 0 Then
                tTime = CLng(DateTime.Now.Subtract(startTime).TotalMilliseconds)
            Else
                tTime = lc_Stopwatch_ElapsedMilliseconds
            End If
            ' Below one second the text is raw milliseconds, e.g. 750 gives "750 ms".
            If tTime < 1000 Then
                TimeToString = CStr(tTime) & " ms"
            ElseIf tTime < 60000 Then
                ' Below one minute the seconds are truncated, not rounded: 45500 ms gives
                ' Int(45.5) = 45, so "45 s".
                TimeToString = CStr(Int(tTime / 1000)) & " s"
            ElseIf tTime < 3600000 Then
                ' t1 starts at the default DateTime midnight, so adding the milliseconds yields a
                ' time of day whose minutes and seconds are the duration: 125000 ms becomes
                ' 00:02:05 and prints "02:05".
                t1 = t1.AddMilliseconds(tTime)
                TimeToString = t1.ToString("mm:ss")
            Else
                t2 = t2.AddMilliseconds(tTime)
                ' Hours come from integer division rather than from the DateTime, so they are not
                ' limited to 24. For example, 3725000 ms gives 1, so "01" followed by ":02:05";
                ' and 90000000 ms gives "25:00:00".
                TimeToString = (tTime \ 3600000).ToString("00") & t2.ToString(":mm:ss")
            End If
        End Function

#Region "Error"

        ''' <summary>
        ''' Counts one error and, if a description is given, records it as an Error item.
        ''' </summary>
        Public Sub AddError(ByVal u_ErrorDescription As String, Optional ByVal u_ErrorNumber As Long = 0, Optional ByVal u_IgnoreIfExists As Boolean = False)
            Dim loglv_IDX As Integer
            Dim loglv_CounterWatchItem As cls_CounterWatchItem

            On Error Resume Next

            ' With u_IgnoreIfExists, an existing Error item with the same description and number
            ' makes the call do nothing at all, so the counter is not increased either.
            If u_IgnoreIfExists Then
                For loglv_IDX = 0 To CounterWatchItemList.Count - 1
                    If CounterWatchItemList.Item(loglv_IDX).Description = u_ErrorDescription And
                       CounterWatchItemList.Item(loglv_IDX).ErrorNumber = u_ErrorNumber And
                       CounterWatchItemList.Item(loglv_IDX).Type = cls_CounterWatchItem.enm_CounterWatchItemType.Error Then
                        Exit Sub
                    End If
                Next
            End If

            'Se non esiste lo aggiungo
            prp_Errors = prp_Errors + 1

            ' In VB string comparison, Nothing equals String.Empty, so both skip the item while
            ' the error is still counted.
            If u_ErrorDescription <> String.Empty Then
                loglv_CounterWatchItem = New cls_CounterWatchItem
                loglv_CounterWatchItem.ErrorNumber = u_ErrorNumber
                loglv_CounterWatchItem.Type = cls_CounterWatchItem.enm_CounterWatchItemType.Error
                loglv_CounterWatchItem.Description = u_ErrorDescription

                CounterWatchItemList.Add(loglv_CounterWatchItem)
            End If
        End Sub

        ''' <summary>
        ''' Same as the single-error overload, but adds u_ErrorsCount to the counter while storing
        ''' at most one item for the description. For example, a count of 3 with text "X" raises
        ''' Errors by 3 and adds one "X" entry.
        ''' </summary>
        Public Sub AddError(ByVal u_ErrorsCount As Integer, ByVal u_ErrorDescription As String, Optional ByVal u_ErrorNumber As Long = 0, Optional ByVal u_IgnoreIfExists As Boolean = False)
            Dim loglv_IDX As Integer
            Dim loglv_CounterWatchItem As cls_CounterWatchItem

            On Error Resume Next

            If u_IgnoreIfExists Then
                For loglv_IDX = 0 To CounterWatchItemList.Count - 1
                    If CounterWatchItemList.Item(loglv_IDX).Description = u_ErrorDescription And
                       CounterWatchItemList.Item(loglv_IDX).ErrorNumber = u_ErrorNumber And
                       CounterWatchItemList.Item(loglv_IDX).Type = cls_CounterWatchItem.enm_CounterWatchItemType.Error Then
                        Exit Sub
                    End If
                Next
            End If

            'Se non esiste lo aggiungo
            prp_Errors = prp_Errors + u_ErrorsCount

            ' If the call is skipped as a duplicate, none of the count is added, even when
            ' u_ErrorsCount is greater than 1.
            If u_ErrorDescription <> String.Empty Then
                loglv_CounterWatchItem = New cls_CounterWatchItem
                loglv_CounterWatchItem.ErrorNumber = u_ErrorNumber
                loglv_CounterWatchItem.Type = cls_CounterWatchItem.enm_CounterWatchItemType.Error
                loglv_CounterWatchItem.Description = u_ErrorDescription

                CounterWatchItemList.Add(loglv_CounterWatchItem)
            End If
        End Sub


        ''' <summary>
        ''' Warning counterpart of AddError. Its duplicate check matches only items of type Warning,
        ''' so an Error with the same text and number does not block it.
        ''' </summary>
        Public Sub AddWarning(ByVal u_WarningDescription As String, Optional ByVal u_ErrorNumber As Long = 0, Optional ByVal u_IgnoreIfExists As Boolean = False)
            Dim loglv_IDX As Integer
            Dim loglv_CounterWatchItem As cls_CounterWatchItem

            On Error Resume Next

            If u_IgnoreIfExists Then
                For loglv_IDX = 0 To CounterWatchItemList.Count - 1
                    If CounterWatchItemList.Item(loglv_IDX).Description = u_WarningDescription And
                           CounterWatchItemList.Item(loglv_IDX).ErrorNumber = u_ErrorNumber And
                           CounterWatchItemList.Item(loglv_IDX).Type = cls_CounterWatchItem.enm_CounterWatchItemType.Warning Then
                        Exit Sub
                    End If
                Next
            End If

            'Se non esiste lo aggiungo
            prp_Warnings = prp_Warnings + 1

            If u_WarningDescription <> String.Empty Then
                loglv_CounterWatchItem = New cls_CounterWatchItem
                loglv_CounterWatchItem.ErrorNumber = u_ErrorNumber
                loglv_CounterWatchItem.Type = cls_CounterWatchItem.enm_CounterWatchItemType.Warning
                loglv_CounterWatchItem.Description = u_WarningDescription

                CounterWatchItemList.Add(loglv_CounterWatchItem)
            End If
        End Sub

        ''' <summary>
        ''' Information entries have no duplicate check or number; their ErrorNumber keeps the
        ''' default 0.
        ''' </summary>
        Public Sub AddInformation(ByVal u_InfoText As String)
            Dim loglv_CounterWatchItem As cls_CounterWatchItem

            On Error Resume Next

            prp_Informations = prp_Informations + 1
            ' The Nothing test comes first and AndAlso short-circuits, so Length is never read on
            ' Nothing; both Nothing and "" still count one information.
            If Not (u_InfoText Is Nothing) AndAlso u_InfoText.Length <> 0 Then
                loglv_CounterWatchItem = New cls_CounterWatchItem
                loglv_CounterWatchItem.Type = cls_CounterWatchItem.enm_CounterWatchItemType.Information
                loglv_CounterWatchItem.Description = u_InfoText

                CounterWatchItemList.Add(loglv_CounterWatchItem)
            End If
        End Sub
#End Region

#Region "Increase"
        ''' <summary>
        ''' The success, ignore and progress counters are independent. Only IncreaseProgress feeds
        ''' ProgressPercento, so a caller must call it once per processed record alongside the
        ''' outcome counter.
        ''' </summary>
        Public Sub IncreaseSuccessfully()
            On Error Resume Next

            prp_Successfully = prp_Successfully + 1
        End Sub

        Public Sub IncreaseIgnore()
            On Error Resume Next

            prp_Ignore = prp_Ignore + 1
        End Sub

        Public Sub IncreaseProgress()
            On Error Resume Next

            prp_Progress = prp_Progress + 1
        End Sub
#End Region

#Region "Descriptions"

        ''' <summary>
        ''' Joins the descriptions of Error items in insertion order, each followed by vbNewLine, so
        ''' any non-empty result ends with a line break; no errors gives "".
        ''' </summary>
        Public Function GetErrorsDescription() As String
            Dim loglv_IDX As Integer
            Dim loglv_sb As System.Text.StringBuilder

            On Error Resume Next

            loglv_sb = New System.Text.StringBuilder
            ' Only items carrying a description are listed, so the number of lines can be lower
            ' than Errors when errors were counted without text or in bulk.
            For loglv_IDX = 0 To CounterWatchItemList.Count - 1
                If CounterWatchItemList.Item(loglv_IDX).Type = cls_CounterWatchItem.enm_CounterWatchItemType.Error Then
                    If CounterWatchItemList.Item(loglv_IDX).Description <> String.Empty Then
                        loglv_sb.Append(CounterWatchItemList.Item(loglv_IDX).Description)
                        loglv_sb.Append(vbNewLine)
                    End If
                End If
            Next

            Return loglv_sb.ToString
        End Function

        Public Function GetWarningsDescription() As String
            Dim loglv_IDX As Integer
            Dim loglv_sb As System.Text.StringBuilder

            On Error Resume Next

            loglv_sb = New System.Text.StringBuilder
            For loglv_IDX = 0 To CounterWatchItemList.Count - 1
                If CounterWatchItemList.Item(loglv_IDX).Type = cls_CounterWatchItem.enm_CounterWatchItemType.Warning Then
                    If CounterWatchItemList.Item(loglv_IDX).Description <> String.Empty Then
                        loglv_sb.Append(CounterWatchItemList.Item(loglv_IDX).Description)
                        loglv_sb.Append(vbNewLine)
                    End If
                End If
            Next

            Return loglv_sb.ToString
        End Function

        ''' <summary>
        ''' Keeps errors and warnings interleaved in the order they were added rather than grouping
        ''' them by type.
        ''' </summary>
        Public Function GetErrorsAndWarningsDescription() As String
            Dim loglv_IDX As Integer
            Dim loglv_sb As System.Text.StringBuilder

            On Error Resume Next

            loglv_sb = New System.Text.StringBuilder
            For loglv_IDX = 0 To CounterWatchItemList.Count - 1
                If CounterWatchItemList.Item(loglv_IDX).Type = cls_CounterWatchItem.enm_CounterWatchItemType.Error OrElse
                   CounterWatchItemList.Item(loglv_IDX).Type = cls_CounterWatchItem.enm_CounterWatchItemType.Warning Then
                    If CounterWatchItemList.Item(loglv_IDX).Description <> String.Empty Then
                        loglv_sb.Append(CounterWatchItemList.Item(loglv_IDX).Description)
                        loglv_sb.Append(vbNewLine)
                    End If
                End If
            Next

            Return loglv_sb.ToString
        End Function

        ''' <summary>
        ''' Lists every item regardless of type, informations included, in insertion order.
        ''' </summary>
        Public Function GetDescription() As String
            Dim loglv_IDX As Integer
            Dim loglv_sb As System.Text.StringBuilder

            On Error Resume Next

            loglv_sb = New System.Text.StringBuilder
            For loglv_IDX = 0 To CounterWatchItemList.Count - 1
                If CounterWatchItemList.Item(loglv_IDX).Description <> String.Empty Then
                    loglv_sb.Append(CounterWatchItemList.Item(loglv_IDX).Description)
                    loglv_sb.Append(vbNewLine)
                End If
            Next

            Return loglv_sb.ToString
        End Function

        ''' <summary>
        ''' Information-only listing, built the same way as the other description methods.
        ''' </summary>
        Public Function GetInformationsDescription() As String
            Dim loglv_IDX As Integer
            Dim loglv_sb As System.Text.StringBuilder

            On Error Resume Next

            loglv_sb = New System.Text.StringBuilder
            For loglv_IDX = 0 To CounterWatchItemList.Count - 1
                If CounterWatchItemList.Item(loglv_IDX).Type = cls_CounterWatchItem.enm_CounterWatchItemType.Information Then
                    If CounterWatchItemList.Item(loglv_IDX).Description <> String.Empty Then
                        loglv_sb.Append(CounterWatchItemList.Item(loglv_IDX).Description)
                        loglv_sb.Append(vbNewLine)
                    End If
                End If
            Next

            Return loglv_sb.ToString
        End Function
#End Region

        ''' <summary>
        ''' Resets all counters and the item list so the instance can be reused for a new run.
        ''' Timing fields are not reset, so Start is still needed before TimeToString reflects the
        ''' new run.
        ''' </summary>
        Public Sub Clear()
            On Error Resume Next

            prp_CounterWatchItemList.Clear()

            prp_Errors = 0
            prp_Ignore = 0
            prp_Progress = 0
            prp_Successfully = 0
            prp_TotalRecords = 0
            prp_Warnings = 0
            prp_Informations = 0
        End Sub

#Region "DISPOSE"
        ''' <summary>
        ''' Set once the cleanup has run, so repeated Dispose calls skip it.
        ''' </summary>
        Private disposedValue As Boolean ' Per rilevare chiamate ridondanti

        ' IDisposable
        Protected Overridable Sub Dispose(ByVal disposing As Boolean)
            If Not Me.disposedValue Then
                If disposing Then
                End If

                On Error Resume Next
                ' Cleanup runs whether disposing is True or False. Afterwards CounterWatchItemList
                ' returns Nothing.
                CounterWatchItemList.Clear()
                prp_CounterWatchItemList = Nothing
            End If
            Me.disposedValue = True
        End Sub

#Region " IDisposable Support "
        ' Questo codice è aggiunto da Visual Basic per implementare in modo corretto il modello Disposable.
        Public Sub Dispose() Implements IDisposable.Dispose
            ' Non modificare questo codice. Inserire il codice di pulitura in Dispose(ByVal disposing As Boolean).
            Dispose(True)
            ' Dispose(True) already released the list, so the finalizer is suppressed for this
            ' instance.
            GC.SuppressFinalize(Me)
        End Sub
#End Region
#End Region

#Region "Cls"
        ''' <summary>
        ''' One recorded message: its text, an optional numeric code and its kind. Instances are
        ''' created only through the Add methods of the outer class.
        ''' </summary>
        Public Class cls_CounterWatchItem

            ''' <summary>
            ''' Stored as Byte, with Information as the 0 value, so a newly created item counts as
            ''' Information until its Type is set.
            ''' </summary>
            Public Enum enm_CounterWatchItemType As Byte
                Information = 0
                Warning = 1
                [Error] = 2
            End Enum

            Private prp_Description As String
            Private prp_ErrorNumber As Long
            Private prp_Type As enm_CounterWatchItemType

            Public Property Description As String
                Get
                    Return prp_Description
                End Get
                Set(ByVal value As String)
                    prp_Description = value
                End Set
            End Property

            ''' <summary>
            ''' Compared together with Description and Type in the duplicate checks of AddError and
            ''' AddWarning.
            ''' </summary>
            Public Property ErrorNumber As Long
                Get
                    Return prp_ErrorNumber
                End Get
                Set(ByVal value As Long)
                    prp_ErrorNumber = value
                End Set
            End Property

            Public Property Type As enm_CounterWatchItemType
                Get
                    Return prp_Type
                End Get
                Set(ByVal value As enm_CounterWatchItemType)
                    prp_Type = value
                End Set
            End Property

        End Class
#End Region

    End Class

End Namespace
