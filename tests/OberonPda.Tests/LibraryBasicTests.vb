' Covers the SolraVo.Basic helpers: result objects and raised errors, number parsing, formatting,
' rounding, Slovak number words and bit fields. It also covers date and time text in dd.MM.yyyy
' form and date periods, HTML detection, the OBERON XML header with XMLElementParser, and
' CounterWatch. Decimal-separator expectations are built from the current culture, so they hold
' under any locale. Only the parser test touches the disk, through a temp file it deletes in
' Finally.
Imports System.Globalization
Imports System.Xml
Imports SolraVo.Basic.CodeDom
Imports SolraVo.Basic.DateAndTime
Imports SolraVo.Basic.Exceptions
Imports SolraVo.Basic.Numerics
Imports SolraVo.Basic.XML
Imports Z = SolraVo.Basic.Exceptions.mod_Exceptions.ZalvonoException

Public Class LibraryBasicTests

    ' Runs an action the way a VB caller would, and returns "number|message" of what it raised.
    Private Shared Function Raised(ByVal u_Action As Action) As String
        Try
            u_Action()
            Return "nothing raised"
        Catch ex As Exception
            Return Err.Number & "|" & ex.Message.Replace(vbNewLine, "/")
        End Try
    End Function

    <Fact>
    Public Sub Exceptions_ResultObjectsFromResultsNumbersAndExceptions()
        ' GetDefault starts out failed with type Default and GetOK succeeds; giving GetOK a text
        ' and a number turns it into a warning that still succeeds.
        Dim def = mod_Exceptions.GetDefault()
        Assert.False(def.Result)
        Assert.Equal(Z.enm_ExceptionTypes.Default, def.ExceptionType)
        Assert.True(mod_Exceptions.GetOK().Result)
        Dim ok = mod_Exceptions.GetOK("Pozor", 7)
        Assert.True(ok.Result And ok.IsWarning)
        Assert.Equal("Pozor", ok.Description)
        Assert.Equal(7, ok.ErrNumber)

        ' Outside a Catch there is no handled error, so no inner result is attached.
        Dim plain = mod_Exceptions.Get("Chyba", 5)
        Assert.False(plain.Result)
        Assert.Equal(5, plain.ErrNumber)
        Assert.Null(plain.InnerException)

        ' Called in a Catch block: the caught error becomes the inner result.
        Dim caught As Z = Nothing
        Try
            Throw New InvalidOperationException("Disk je plný")
        Catch
            ' Get picks up the error being handled as its inner result, so the full description
            ' lists the outer text, then the inner one, each followed by vbNewLine.
            caught = mod_Exceptions.Get("Uloženie zlyhalo", 9)
        End Try
        Assert.Equal("Disk je plný", caught.InnerException.Description)
        Assert.Equal("Uloženie zlyhalo" & vbNewLine & "Disk je plný" & vbNewLine, caught.GetFullDescription())

        ' From an exception: its deepest inner exception is kept; a Win32 error keeps its native number.
        Dim fromEx = mod_Exceptions.Get(New InvalidOperationException("vonku", New ArgumentException("stred", New FormatException("dno"))))
        Assert.Equal("vonku", fromEx.Description)
        Assert.Equal("dno", fromEx.BaseException.Description)
        ' The Win32Exception's native code 5 becomes ErrNumber.
        Assert.Equal(5, mod_Exceptions.Get(New ComponentModel.Win32Exception(5, "Prístup zamietnutý")).ErrNumber)
        Dim wrapped = mod_Exceptions.Get("Import", New IO.IOException("Súbor chýba"), 3)
        Assert.Equal("Import" & vbNewLine & "Súbor chýba" & vbNewLine, wrapped.GetFullDescription())

        ' A validation result passes through unwrapped; repeated texts are shown once.
        Dim validation = mod_Exceptions.Get("Zadajte množstvo", Z.enm_ExceptionTypes.Validation)
        ' Assert.Same proves the validation result itself is returned, with no new wrapper
        ' carrying "Uloženie".
        Assert.Same(validation, mod_Exceptions.Get("Uloženie", validation))
        ' "A" occurs at both the outer and the innermost level, yet the full description lists it
        ' once: "A", then "B".
        Dim chain = mod_Exceptions.Get("A", mod_Exceptions.Get("B", mod_Exceptions.Get("A")))
        Assert.Equal("A" & vbNewLine & "B" & vbNewLine, chain.GetFullDescription())

        Dim warn = mod_Exceptions.GetOK()
        warn.SetWarning("Varovanie", 4)
        Assert.True(warn.Result And warn.IsWarning)
        ' ToString joins result, number, type and description with "; " and ends with two line
        ' ends.
        Assert.Equal("TRUE; 4; Warning; Varovanie" & vbNewLine & vbNewLine, warn.ToString())
    End Sub

    <Fact>
    Public Sub Exceptions_ThrowRaisesNumberAndDescription()
        ' Throw raises with the given number, or 1 when none is given. With an inner result the
        ' message is the whole description chain.
        Assert.Equal("1234|Zlý kód", Raised(Sub() mod_Exceptions.Throw("Zlý kód", 1234)))
        Assert.Equal("1|Zlý kód", Raised(Sub() mod_Exceptions.Throw("Zlý kód")))
        Dim inner = mod_Exceptions.Get("Vonku", mod_Exceptions.Get("Dno"))
        Assert.Equal("77|Uloženie//Vonku//Dno", Raised(Sub() mod_Exceptions.Throw("Uloženie", inner, 77)))
        ' For enm_ErrNumbers.NotFound the number is 9170 and the standard text comes first, with
        ' the detail on the next line.
        Assert.Equal("9170|Hodnota nebola nájdená./EAN 123", Raised(Sub() mod_Exceptions.Throw(enm_ErrNumbers.NotFound, "EAN 123")))
    End Sub

    <Fact>
    Public Sub Numerics_ValFormatAndRounding()
        Dim sep = CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator
        ' Val accepts a non-breaking space as the thousands separator and a comma as the decimal
        ' mark: "1 234,56" gives 1234.56.
        Assert.Equal(1234.56, Val("1" & Chr(160) & "234,56"))
        Assert.Equal(12.5, Val(CObj("12,5")))
        ' Val(Of Integer) rounds rather than truncates: 12,7 gives 13.
        Assert.Equal(13, Val(Of Integer)("12,7"))
        ' Empty text, text that is not a number and DBNull give 0 instead of raising.
        Assert.Equal(0.0, Val(""))
        Assert.Equal(0.0, Val("abc"))
        Assert.Equal(0.0, Val(CObj(DBNull.Value)))

        Assert.Equal("1234" & sep & "57", mod_Numerics.Format(1234.567, 2))
        ' Format_Point writes a point where Format uses the culture's separator.
        Assert.Equal("1234.57", Format_Point(1234.567))

        Assert.Equal(2.35, mod_Numerics.Round(2.346, 2))
        ' Halves round away from zero (2.5 to 3, 0.125 to 0.13, -0.5 to -1), unlike Math.Round's
        ' default rounding to even.
        Assert.Equal({3.0, 0.13, -1.0}, {mod_Numerics.Round(2.5, 0), mod_Numerics.Round(0.125, 2), mod_Numerics.Round(-0.5, 0)})
        ' Up and Down move by any leftover digits: 2.341 up gives 2.35 and 2.349 down gives 2.34,
        ' while an exact 2.34 stays; the trailing 10 is the comparison precision in decimal
        ' places.
        Assert.Equal(2.35, mod_Numerics.Round(2.341, 2, enm_RoundType.Up), 10)
        Assert.Equal(2.34, mod_Numerics.Round(2.349, 2, enm_RoundType.Down), 10)
        Assert.Equal(2.34, mod_Numerics.Round(2.34, 2, enm_RoundType.Up), 10)
        Assert.Equal(0.0, mod_Numerics.Round(0, 2, enm_RoundType.Up))
        ' RoundT returns the rounded value as culture-formatted text.
        Assert.Equal("2" & sep & "35", RoundT(2.341, 2, enm_RoundType.Up))
    End Sub

    <Fact>
    Public Sub Numerics_RomanWordsAndBits()
        Assert.Equal("MCMXCIV", Convert_Int_To_Roman(1994))
        ' 0 has no Roman form, so Nothing comes back.
        Assert.Null(Convert_Int_To_Roman(0))

        ' Number parts are written without spaces between them; a fraction adds "  + 50 cent"
        ' after two spaces, even when the whole part is zero.
        Assert.Equal("nula EUR", NumberToString_Transform(0))
        Assert.Equal("dve EUR", NumberToString_Transform(2))
        Assert.Equal("dvadsaťjeden EUR  + 50 cent", NumberToString_Transform(21.5))
        Assert.Equal("nula EUR  + 50 cent", NumberToString_Transform(0.5))
        Assert.Equal("dvanásťtisíctristoštyridsaťpäť EUR", NumberToString_Transform(12345))
        Assert.Equal("dvamiliónypäťstotisíc EUR", NumberToString_Transform(2500000))

        ' &HB4 is 1011 0100, so bits 2–4 are 101 = 5 and bits 0–2 are 100 = 4. A 3-bit field from
        ' bit 6 would run past bit 7, so 0 comes back.
        Assert.Equal(CByte(5), Bytes_Get_BinaryValue(CByte(&HB4), 2, 3))
        Assert.Equal(CByte(4), Bytes_Get_BinaryValue(CByte(&HB4), 0, 3))
        Assert.Equal(CByte(0), Bytes_Get_BinaryValue(CByte(&HB4), 6, 3)) ' past bit 7: refused, 0
        ' An array is read low byte first: {&H34, &H12} is &H1234, and 8 bits from bit 4 of it are
        ' &H23.
        Assert.Equal(&H23, Bytes_Get_BinaryValue(New Byte() {&H34, &H12}, 4, 8))
        ' Bytes 1–2 {&H12, &H34} with False are read high byte first, giving &H1234 again and so
        ' &H23.
        Assert.Equal(&H23, Bytes_Get_BinaryValue(New Byte() {0, &H12, &H34}, False, 1, 2, 4, 8))
        ' Writing 5 (101) into 3 bits from bit 4 of 1 gives 1 + 5·16 = 81; the Short overload
        ' writes from bit 8, so 1 + 5·256 = 1281.
        Assert.Equal(CByte(81), Bytes_Set_BinaryValue(CByte(5), CByte(1), CByte(4), CByte(3)))
        Assert.Equal(CShort(1281), Bytes_Set_BinaryValue(CShort(5), CShort(1), CByte(8), CByte(3)))
    End Sub

    <Fact>
    Public Sub DateAndTime_TextConversions()
        Dim d As New Date(2024, 3, 5, 14, 7, 9)
        Assert.Equal("05.03.2024", Convert_Date_To_String(d))
        ' A Nothing Date is Date.MinValue, and it converts to Nothing rather than to a text.
        Assert.Null(Convert_Date_To_String(Nothing))
        Assert.Equal("14:07:09", Convert_Time_To_String(d))
        Assert.Equal("05.03.2024 14:07:09", Convert_DateTime_ToString(d))
        ' AutoWithoutSeconds drops the seconds; with AutoWithSeconds a midnight value prints as
        ' the date alone.
        Assert.Equal("05.03.2024 14:07", Convert_DateTime_ToString(d, enm_InsertTimeMode.AutoWithoutSeconds))
        Assert.Equal("05.03.2024", Convert_DateTime_ToString(d.Date, enm_InsertTimeMode.AutoWithSeconds))

        Assert.Equal(d.Date, Convert_String_To_Date("05.03.2024"))
        Assert.Equal(d.TimeOfDay, Convert_String_To_Time("14:07:09").TimeOfDay)
        ' A time without seconds is accepted and read as :00.
        Assert.Equal(New TimeSpan(14, 7, 0), Convert_String_To_Time("14:07").TimeOfDay)
        Assert.Equal(d, Convert_String_To_DateTime("05.03.2024 14:07:09"))
        ' Input that is incomplete or carries extra words gives Date.MinValue instead of raising.
        Assert.Equal(Date.MinValue, Convert_String_To_Date("5.3"))
        Assert.Equal(Date.MinValue, Convert_String_To_Date("31.02.2024"))  ' no 31st in February: not the 2nd of March
        Assert.Equal(Date.MinValue, Convert_String_To_DateTime("5.3.2024 nikdy"))

        ' With default arguments the start loses its year and the end keeps a two-digit year; the
        ' second call passes its own separator and False, and both dates come out in full.
        Assert.Equal("02.01 - 04.03.24", Convert_DateInterval_ToUserText(New Date(2024, 1, 2), New Date(2024, 3, 4)))
        Assert.Equal("02.01.2023 / 04.03.2024", Convert_DateInterval_ToUserText(New Date(2023, 1, 2), New Date(2024, 3, 4), " / ", False))
        ' 90061 s is 86400 + 3661, i.e. 1 day and 01:01:01, shown in the default, Short and Long
        ' styles.
        Assert.Equal("1d + 01:01:01", FormatTimeSpent(90061))
        Assert.Equal("1:01:01:01", FormatTimeSpent(90061, enm_TimeSpentFormatFypes.Short))
        Assert.Equal("1d 1hr 1min 1s", FormatTimeSpent(90061, enm_TimeSpentFormatFypes.Long))
    End Sub

    <Fact>
    Public Sub DateAndTime_NamesAndPeriods()
        ' 5 March 2024 is a Tuesday; names are capitalised Slovak, with a two-letter short form.
        Assert.Equal("Utorok", GetDayName(New Date(2024, 3, 5)))
        Assert.Equal("Ne", GetDayName(New Date(2024, 3, 3), enm_DayNameTypes.Short))
        Assert.Equal("Marec", GetMonthName(3))
        ' A month outside 1–12 raises rather than returning empty text.
        Assert.Throws(Of ArgumentOutOfRangeException)(Function() GetMonthName(13))

        Dim feb = GetMonthPeriod(2024, 2)
        Assert.Equal(New Date(2024, 2, 1), feb.Low)
        ' Periods end one second before the next one starts, so February 2024 ends on the 29th at
        ' 23:59:59.
        Assert.Equal(New Date(2024, 2, 29, 23, 59, 59), feb.High)
        Assert.Equal(New Date(2024, 2, 29), GetMonthMaxDate(2024, 2))
        Dim q2 = GetDateTimePeriod(enm_DateTimePeriodTypes.YearQuarter_2, 2024)
        Assert.Equal(New Date(2024, 4, 1), q2.Low)
        Assert.Equal(New Date(2024, 6, 30, 23, 59, 59), q2.High)
        Dim lastMonth = GetDateTimePeriod(enm_DateTimePeriodTypes.Month_Last)
        ' Periods relative to today come from the clock, so the expected bounds are built from
        ' Today in the same way.
        Dim first = New Date(Today.Year, Today.Month, 1).AddMonths(-1)
        Assert.Equal(first, lastMonth.Low)
        Assert.Equal(first.AddMonths(1).AddSeconds(-1), lastMonth.High)
        Dim week = GetDateTimePeriod(enm_DateTimePeriodTypes.Week_Actual)
        Assert.Equal(DayOfWeek.Monday, week.Low.DayOfWeek)
        Assert.InRange(Now, week.Low, week.High)
        ' A default stc_DateTimePeriodValues counts as empty.
        Assert.True(New stc_DateTimePeriodValues().IsEmpty)
        Assert.Equal(2, GetQuarter(New Date(2024, 5, 31)))
    End Sub

    <Fact>
    Public Sub Strings_IsHTMLText()
        Assert.True(SolraVo.Basic.Strings.IsHTMLText("Text <b>tučne</b>"))
        ' A bare < and > with no tag between them is not HTML, and neither is empty text.
        Assert.False(SolraVo.Basic.Strings.IsHTMLText("a > b < c"))
        Assert.False(SolraVo.Basic.Strings.IsHTMLText(""))
    End Sub

    <Fact>
    Public Sub Xml_OBERONDocumentWithHeader()
        Dim doc As XmlDocument = Nothing
        ' The & and < in the company name and description are escaped by the XML API, so InnerText
        ' gives them back unchanged.
        Dim res = OBERONXmlDocument_Create(enm_XmlCommunication_FileType.OBERON_Document, "Firma & syn", "jano", "Objednávka <5>", doc)
        Assert.True(res.Result)
        Assert.Equal("utf-8", CType(doc.FirstChild, XmlDeclaration).Encoding)
        Assert.Equal("101", doc.SelectSingleNode("/OBERON/Header/DocumentType").InnerText)
        Assert.Equal("Firma & syn", doc.SelectSingleNode("/OBERON/Header/CompanyName").InnerText)
        Assert.Equal("jano", doc.SelectSingleNode("/OBERON/Header/User").InnerText)
        Assert.Equal("Objednávka <5>", doc.SelectSingleNode("/OBERON/Header/Description").InnerText)
        Assert.Equal("128", doc.SelectSingleNode("/OBERON/Header/OBERONVersionDB").InnerText)
        ' DocumentDateTime is in the form Convert_String_To_DateTime reads; the one-minute window
        ' allows for the time the test takes.
        Dim stamp = Convert_String_To_DateTime(doc.SelectSingleNode("/OBERON/Header/DocumentDateTime").InnerText)
        Assert.InRange(stamp, Now.AddMinutes(-1), Now.AddMinutes(1))

        Dim other As XmlDocument = Nothing
        ' An unset file type fails and leaves the output document Nothing; a Nothing document
        ' makes OBERON_Header_SET fail instead of raising.
        Assert.False(OBERONXmlDocument_Create(enm_XmlCommunication_FileType.Not_Set, "F", "U", "D", other).Result)
        Assert.Null(other)
        Assert.False(OBERON_Header_SET(Nothing, enm_XmlCommunication_FileType.OBERON_Document, "F", "U", "D").Result)
    End Sub

    <Fact>
    Public Sub Xml_ParserWritesReadsSavesAndLoads()
        Dim doc As XmlDocument = Nothing
        OBERONXmlDocument_Create(enm_XmlCommunication_FileType.OBERON_Document, "Firma", "jano", "", doc)
        ' Starts at //OBERON; the paths given to later calls are relative to the current parent
        ' element.
        Dim p As New XMLElementParser(doc, "//OBERON")
        Assert.True(p.CreateElement("Data").Result) ' becomes the parent element
        Assert.Equal("Data", p.Parent_Element.Name)
        Dim time As New Date(2024, 3, 5, 14, 7, 9)
        Assert.True(p.Set_Node_Value("Item/Code", "A&B <1>").Result) ' Item is created on the way
        ' Typed overloads write fixed forms: 12.5 with a point, True as 1, the enum as its number
        ' 2, dates as dd.MM.yyyy and date-times with seconds.
        p.Set_Node_Value("Item/Qty", 12.5)
        p.Set_Node_Value("Item/Count", 3)
        p.Set_Node_Value("Item/Price", 1.25D)
        p.Set_Node_Value("Item/Ok", True)
        p.Set_Node_Value("Item/Mode", enm_RoundType.Down)
        p.Set_Node_Value_Date("Item/Day", time)
        p.Set_Node_Value_DateTime("Item/Stamp", time)
        p.Set_Node_Value(Of Date)("Item/GDay", time.Date)
        ' The extra flags on this call store the text as CDATA, as checked below.
        p.Set_Node_Value("Item/Note", "<nie je xml>", False, True)
        p.Set_Attribute_Value("Item", "id", 42)
        p.Set_Attribute_Value_Date("Item", "from", time)
        p.Set_Attribute_Value("Extra", "x", "1")
        ' A comment given a path goes just before that element; without a path it becomes the
        ' parent's last child.
        p.Set_Node_Comment("Item", "položka")
        p.Set_Node_Comment("koniec")
        ' Removing a node that is no longer there fails instead of passing silently.
        Assert.True(p.Remove_Node("Extra").Result)
        Assert.False(p.Remove_Node("Extra").Result)

        Dim item = doc.SelectSingleNode("/OBERON/Data/Item")
        Assert.Equal("12.5|1|2|05.03.2024|05.03.2024 14:07:09|05.03.2024", String.Join("|",
            item("Qty").InnerText, item("Ok").InnerText, item("Mode").InnerText, item("Day").InnerText, item("Stamp").InnerText, item("GDay").InnerText))
        Assert.Equal(XmlNodeType.CDATA, item("Note").FirstChild.NodeType)
        Assert.Equal("položka", item.PreviousSibling.Value)
        Assert.Equal("koniec", doc.SelectSingleNode("/OBERON/Data").LastChild.Value)
        Assert.Null(doc.SelectSingleNode("/OBERON/Data/Extra"))

        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), "LibraryBasicTests_" & Guid.NewGuid().ToString("N") & ".xml")
        Try
            Assert.True(p.Save(path, True, True).Result)
            Dim loaded As New XMLElementParser()
            ' Initialize parses XML text and makes the root element, OBERON, the parent.
            Assert.True(loaded.Initialize(IO.File.ReadAllText(path)).Result)
            Assert.Equal("OBERON", loaded.Parent_Element.Name)
            ' From here on, the empty paths in the attribute calls refer to Item itself.
            Assert.True(loaded.Set_ParentElement("Data/Item").Result)
            Dim code As String = Nothing, qty As Double, count As Integer, price As Decimal, okFlag As Boolean
            Dim mode As enm_RoundType, day, stamp As Date, note As String = Nothing, id As Integer, from As Date, hasId As Boolean
            loaded.Get_Node_Value("Code", "", code)
            loaded.Get_Node_Value("Qty", 0.0, qty)
            loaded.Get_Node_Value("Count", 0, count)
            loaded.Get_Node_Value("Price", 0D, price)
            loaded.Get_Node_Value("Ok", False, okFlag)
            loaded.Get_Node_Value("Mode", enm_RoundType.Math, mode)
            loaded.Get_Node_Value("Day", Date.MinValue, day)
            loaded.Get_Node_Value("Stamp", Date.MinValue, stamp)
            loaded.Get_Node_Value("Note", "", note)
            loaded.Get_Attribute_Value("", "id", 0, id)
            loaded.Get_Attribute_Value("", "from", Date.MinValue, from)
            loaded.Attribute_Contains("", "id", hasId)
            Assert.Equal("A&B <1>", code)
            Assert.Equal(12.5, qty)
            Assert.Equal(3, count)
            Assert.Equal(1.25D, price)
            Assert.True(okFlag)
            Assert.Equal(enm_RoundType.Down, mode)
            Assert.Equal(time.Date, day)
            Assert.Equal(time, stamp)
            Assert.Equal("<nie je xml>", note)
            Assert.Equal(42, id)
            Assert.Equal(time.Date, from)
            Assert.True(hasId)
            ' Text with no markup fails to initialise instead of raising.
            Assert.False(loaded.Initialize("bez značiek").Result)
        Finally
            IO.File.Delete(path)
        End Try

        Dim fresh As New XMLElementParser()
        Assert.True(fresh.Initialize_New("Root").Result)
        fresh.Set_Node_Value("A/B", "x")
        ' With False, the whole document, declaration included, comes out on one line.
        Assert.Equal("<?xml version=""1.0"" encoding=""utf-8""?><Root><A><B>x</B></A></Root>", fresh.ToString(False))
        ' The export parameters share the parser's parent element object, which is how the
        ' release-note exports write into the element the parser created last.
        Assert.Same(fresh.Parent_Element, New cls_DataRecordExportParams(fresh).ParentElement)
    End Sub

    <Fact>
    Public Sub Xml_PathThatDoesNotExist()
        Dim p As New XMLElementParser()
        p.Initialize("<Root><A>1</A></Root>")
        Dim value As String = "pôvodná"
        ' A missing path gives only a warning: Result stays True, IsWarning is set and the default
        ' overwrites value. The extra True marks the path as required and turns it into a failure.
        Dim res = p.Get_Node_Value("B/C", "predvolená", value)
        Assert.True(res.Result And res.IsWarning) ' not required: a warning, the default value
        Assert.Equal("predvolená", value)
        Assert.False(p.Get_Node_Value("B/C", "predvolená", value, True).Result)

        Assert.True(p.Set_Node_Value("B/C", "nová").Result) ' auto-create (default)
        Assert.Equal("nová", p.XML_Document.SelectSingleNode("/Root/B/C").InnerText)
        ' With auto-create off, a write to a missing path fails and creates nothing. The failed
        ' node write and the failed attribute write are both counted, so Error_Count is 2.
        p.Settings.NotExistingElement_Create = False
        res = p.Set_Node_Value("D/E", "x", True)
        Assert.False(res.Result)
        Assert.Equal("XML element 'D/E' nebol nájdený.", res.Description)
        Assert.Null(p.XML_Document.SelectSingleNode("/Root/D"))
        Assert.False(p.Set_Attribute_Value("D", "a", "x").Result)
        Assert.Equal(2, p.Error_Count)
        Assert.Contains("Root/D/E - XML element nebol nájdený.", p.Errors_ToString())
        Dim list As XmlNodeList = Nothing
        ' With True, Get_NodeList reports the missing path as Item_NotFound.
        Assert.Equal(CInt(XMLElementParser.enm_Error_Numbers.Item_NotFound), p.Get_NodeList("D", list, True).ErrNumber)
    End Sub

    <Fact>
    Public Sub CounterWatch_TimeCountsAndDescriptions()
        Using cw As New CounterWatch
            cw.Start()
            cw.Stop()
            ' A short timed run prints as whole milliseconds followed by " ms".
            Assert.Matches("^\d+ ms$", cw.TimeToString())

            cw.TotalRecords = 3
            cw.IncreaseProgress()
            ' Progress over TotalRecords, rounded to two places: 1/3 gives 33.33, and four steps
            ' over 3 records show 100, not more.
            Assert.Equal(33.33D, cw.ProgressPercento)
            cw.IncreaseProgress() : cw.IncreaseProgress() : cw.IncreaseProgress()
            Assert.Equal(100D, cw.ProgressPercento)

            cw.AddError("Chýba EAN", 10)
            cw.AddError("Chýba EAN", 10, True) ' already there: ignored
            cw.AddError(3, "Zlá cena")
            cw.AddWarning("Nulové množstvo")
            cw.AddInformation("Hotovo")
            cw.IncreaseSuccessfully()
            ' Errors is 4 while only two error texts are listed, so the count and the text list
            ' are kept apart; ErrorsAndWarnings adds the one warning, making 5.
            Assert.Equal("4 1 5 1 1", String.Join(" ", cw.Errors, cw.Warnings, cw.ErrorsAndWarnings, cw.Informations, cw.Successfully))
            Dim nl = vbNewLine
            Assert.Equal("Chýba EAN" & nl & "Zlá cena" & nl, cw.GetErrorsDescription())
            Assert.Equal("Nulové množstvo" & nl, cw.GetWarningsDescription())
            Assert.Equal("Chýba EAN" & nl & "Zlá cena" & nl & "Nulové množstvo" & nl, cw.GetErrorsAndWarningsDescription())
            Assert.Equal("Hotovo" & nl, cw.GetInformationsDescription())
            Assert.Equal(cw.GetErrorsAndWarningsDescription() & "Hotovo" & nl, cw.GetDescription())
            ' Clear resets the counters, the progress and the item list together.
            cw.Clear()
            Assert.Equal("0 0 0", String.Join(" ", cw.Errors, cw.Progress, cw.CounterWatchItemList.Count))
        End Using
    End Sub

End Class
