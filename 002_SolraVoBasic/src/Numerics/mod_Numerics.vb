#Region "Imports statements"

Imports System.Globalization
Imports System.Text
Imports SolraVo.Basic.Exceptions

#End Region

Namespace Numerics
<HideModuleName>
Public Module mod_Numerics

#Region "Constants"

    Public Enum enm_RoundType

        Math = 1
        Down
        Up

    End Enum

#End Region

    ''''' <summary>
    ''''' Metóda vráti hodnotu do formátu so zadaným počtom desatinných miest.
    ''''' </summary>
    ''''' <param name="dNumber"></param>
    ''''' <param name="intParDecimalPlaces"></param>
    ''''' <param name="bParThousandSeparator"></param>
    Public Function Format(ByVal dNumber As Double, ByVal intParDecimalPlaces As Integer, Optional ByVal bParThousandSeparator As Boolean = False) As String

        Return FormatNumber(dNumber, intParDecimalPlaces, , , bParThousandSeparator)

    End Function

    ''''' <summary>
    ''''' Metóda vráti hodnotu do formátu so zadaným počtom desatinných miest a s desatinným oddeľovačom - bodkou.
    ''''' </summary>
    ''''' <param name="dNumber"></param>
    ''''' <param name="intParDecimalPlaces"></param>
    ''''' <param name="bParThousandSeparator"></param>
    Public Function Format_Point(ByVal dNumber As Double, Optional ByVal intParDecimalPlaces As Integer = 2, Optional ByVal bParThousandSeparator As Boolean = False) As String

        On Error Resume Next

        'Initialize
        Dim strValue As String = FormatNumber(dNumber, intParDecimalPlaces, , , bParThousandSeparator)

        'Convert
        strValue = Replace(strValue, ",", ".")

        'Return
        Return strValue

    End Function

#Region "Numeric Functions"

    ''''' <summary>
    ''''' Funkcia VAL konvertuje reťazec na číslo. Vyhľadáva vo vstupnom reťazci a konvertuje čo najväčší počet číslic viacerých platných formátov súvisiacich s typom "DOUBLE" a typom "SINGLE". Medzi tieto formáty patrí MDW, šestnásťkové, ôsmické a exponenciálne formáty.
    ''''' </summary>
    ''''' <param name="u_Value"></param>
    <DebuggerStepThrough>
    Public Function Val(ByVal u_Value As String) As Double

        On Error Resume Next

        'Je premenná nastavená, prázdna?
        If u_Value = String.Empty Then Return 0

        'Odstránenie neželaných znakov
        u_Value = Replace(u_Value, Chr(160), "")

        'Konverzia čiarky na bodku
        u_Value = Replace(u_Value, ",", ".")

        'Return
        Return Conversion.Val(u_Value)

    End Function

    ''''' <summary>
    ''''' Funkcia VAL konvertuje reťazec na číslo. Vyhľadáva vo vstupnom reťazci a konvertuje čo najväčší počet číslic viacerých platných formátov súvisiacich s typom "DOUBLE" a typom "SINGLE". Medzi tieto formáty patrí MDW, šestnásťkové, ôsmické a exponenciálne formáty.
    ''''' </summary>
    ''''' <param name="u_Value"></param>
    Public Function Val(ByVal u_Value As Object) As Double

        On Error Resume Next

        'Nastavená, neprázdna?
        If u_Value Is Nothing OrElse u_Value Is DBNull.Value Then Return 0

        'Initialize
        Dim strValue As String = String.Empty

        'Konvertuj
        strValue = CType(u_Value, String)

        'Return
        Return Val(strValue)

    End Function

    ''''' <summary>
    ''''' Funkcia VAL konvertuje reťazec na číslo. Vyhľadáva vo vstupnom reťazci a konvertuje čo najväčší počet číslic viacerých platných formátov súvisiacich s typom "DOUBLE" a typom "SINGLE". Medzi tieto formáty patrí MDW, šestnásťkové, ôsmické a exponenciálne formáty.
    ''''' </summary>
    ''''' <param name="u_Value"></param>
    Public Function Val(Of T)(ByVal u_Value As Object) As T

        On Error Resume Next

        'Initialize
        Dim dblValue As Double = 0

        'Konverzia
        dblValue = SolraVo.Basic.Numerics.mod_Numerics.Val(u_Value)

        'Ponúkni
        Return CType(Convert.ChangeType(dblValue, GetType(T)), T)

    End Function

    Public Function BRound(ByVal x As Double, Optional ByVal Factor As Double = 2) As Double

        'INITIALIZE
        Dim xx As Double : Dim yy As Double

        xx = x * Factor
        yy = Fix(xx + 0.5 * Math.Sign(x))

        If xx - Int(xx) = 0.5 Then
            If yy / 2 <> Int(yy / 2) Then
                yy = yy - Math.Sign(x)
            End If
        End If

        Return yy / Factor

    End Function

    ''' <summary>
    ''''' Metóda realizuje zadané zaokrúhlenie podľa parametrov.
    ''''' </summary>
    ''''' <param name="u_Number"></param>
    ''''' <param name="u_Places"></param>
    ''''' <param name="u_RoundType"></param>
    <DebuggerStepThrough>
    Public Function Round(ByVal u_Number As Double, ByVal u_Places As Byte, Optional ByVal u_RoundType As enm_RoundType = enm_RoundType.Math) As Double

        On Error Resume Next

        'Initialize
        Dim dblFactor As Double

        'Pracovná premenná
        Dim dblValue As Double
        Round = u_Number

        'Return
        If u_Number = 0 Then Return Round

        'Select Case
        Select Case u_RoundType

            'Matematické zaokrúhlenie
            Case Is = enm_RoundType.Math

                If u_Places >= 0 Then

                    dblValue = Math.Round(u_Number, u_Places, MidpointRounding.AwayFromZero)

                ElseIf u_Places < 0 Then

                    dblValue = Math.Round(u_Number, 0, MidpointRounding.AwayFromZero)

                    dblFactor = (10 ^ Math.Abs(u_Places))
                    dblValue = Math.Round(dblValue / dblFactor, 0)
                    dblValue = Math.Round(dblValue * dblFactor, 0)

                End If

            Case Is = enm_RoundType.Down

                If u_Places >= 0 Then

                    dblFactor = 1 / (10 ^ Math.Abs(u_Places))
                    dblValue = Math.Round(u_Number, u_Places)

                    If dblValue > u_Number Then
                        dblValue = dblValue - dblFactor
                    Else
                    End If

                Else

                    dblValue = Math.Round(u_Number, 0)
                    If dblValue > u_Number Then
                        dblValue = dblValue - 1
                    End If

                    dblFactor = 10 ^ Math.Abs(u_Places)
                    dblValue = dblValue / dblFactor

                    If dblValue < Math.Round(dblValue, 0) Then
                        dblValue = Math.Round(dblValue, 0) - 1
                    End If
                    dblValue = dblValue * dblFactor

                End If

            Case Is = enm_RoundType.Up

                If u_Places >= 0 Then

                    dblFactor = 1 / (10 ^ Math.Abs(u_Places))
                    dblValue = Math.Round(u_Number, u_Places)

                    If dblValue < u_Number Then
                        dblValue = dblValue + dblFactor
                    Else
                    End If

                Else

                    dblValue = Math.Round(u_Number, 0)
                    If dblValue < u_Number Then
                        dblValue = dblValue + 1
                    End If

                    dblFactor = 10 ^ Math.Abs(u_Places)
                    dblValue = dblValue / dblFactor

                    If dblValue > Math.Round(dblValue, 0) Then
                        dblValue = Math.Round(dblValue, 0) + 1
                    End If

                    dblValue = dblValue * dblFactor

                End If

        End Select

        'Ponúkni
        Round = dblValue

    End Function

    ''''' <summary>
    ''''' Metóda konvertuje hodnotu na Byte reprezentáciu z pôvodného typu VB6 'Boolean'.
    ''''' </summary>
    ''''' <param name="u_Value"></param>
    Public Function ConvertVB6_From_Boolean(ByVal u_Value As Boolean) As Byte

        On Error Resume Next

        'Return
        If u_Value Then
            ConvertVB6_From_Boolean = 1
            Return ConvertVB6_From_Boolean
        Else
            ConvertVB6_From_Boolean = 0
            Return ConvertVB6_From_Boolean
        End If

    End Function

    ''''' <summary>
    ''''' Metóda realizuje formátovanie čísla podľa zadaných parametrov a zaokrúhľovanie na požadovaný počet desatinných miest.
    ''''' </summary>
    ''''' <param name="u_Number"></param>
    ''''' <param name="u_Places"></param>
    ''''' <param name="u_RoundType"></param>
    Public Function RoundT(ByVal u_Number As Double, ByVal u_Places As Byte, Optional ByVal u_RoundType As enm_RoundType = enm_RoundType.Math) As String

        On Error Resume Next

        'Return
        RoundT = FormatNumber(Round(u_Number, u_Places, u_RoundType), u_Places)

    End Function

    ''''' <summary>
    ''''' Procedúra konvertuje hodnotu typu String na hodnotu typu <typeparamref name="T"/> v rámci numerických typov.
    ''''' </summary>
    ''''' <param name="u_Value"></param>
    Public Function Convert_String_To_Number(Of T)(ByVal u_Value As String, Optional ByVal u_ConvertEmptyToNaN As Boolean = False) As T

        On Error Resume Next
        'Initialize
        Dim strValue As String = String.Empty
        Dim dblValue As Double = 0

        'Conversion
        If Not String.IsNullOrEmpty(u_Value) AndAlso u_Value.Trim.Length > 0 Then
            dblValue = SolraVo.Basic.Numerics.mod_Numerics.Val(u_Value)
        Else
            Select Case u_ConvertEmptyToNaN
                Case True : dblValue = Double.NaN
                Case Else : dblValue = 0
            End Select
        End If

        'Return
        Return CType(Convert.ChangeType(dblValue, GetType(T)), T)

    End Function

    ''''' <summary>
    ''''' Procedúra konvertuje hodnotu typu <see cref="T"/> na textovú hodnotu v treste <see cref="String"/>.
    ''''' </summary>
    ''''' <param name="u_Value"></param>
    ''''' <param name="u_DecimalPlaces"></param>
    ''''' <param name="u_Format"></param>
    Public Function Convert_Number_To_String(ByVal u_Value As Double, Optional ByVal u_DecimalPlaces As Integer = -1, Optional ByVal u_Format As String = "") As String

        'Initialize
        Dim strValue As String = String.Empty

        'Kontrola
        Dim dblValue As Double = 0

        On Error Resume Next

        'Conversion
        dblValue = u_Value
        If Double.IsNaN(dblValue) Then Return String.Empty

        'Initialize
        If u_DecimalPlaces >= 0 Then

            'Kontroluj, či je hodnota formátovania prednastavená v rozpätí 1-7
            dblValue = SolraVo.Basic.Numerics.mod_Numerics.Round(dblValue, u_DecimalPlaces, enm_RoundType.Math)

            'Definície formátov pre počet desatinných miest
            Select Case u_DecimalPlaces
                Case Is = 0 : u_Format = "#0"
                Case Is = 1 : u_Format = "#0.0"
                Case Is = 2 : u_Format = "#0.00"
                Case Is = 3 : u_Format = "#0.000"
                Case Is = 4 : u_Format = "#0.0000"
                Case Is = 5 : u_Format = "#0.00000"
                Case Is = 6 : u_Format = "#0.000000"
                Case Is = 7 : u_Format = "#0.0000000"
                Case Else
                    'Formát dátového prvku zadaný je mimo prednastavený rozsah 1 až 7 desatinných miest
                    mod_Exceptions.Throw("Nepodporovaný počet desatinných miest, bude použitý prednastavený formát na 2 desatinné miesta", 0)
                    u_Format = "#0.00"
            End Select

        End If

        'Convert
        If Not String.IsNullOrEmpty(u_Format) AndAlso u_Format.Trim.Length > 0 Then
            strValue = dblValue.ToString(u_Format)
        Else
            strValue = Trim(dblValue.ToString)
        End If

        'Konverzia - bodka
        If strValue.IndexOf(",") > 0 Then strValue = strValue.Replace(",", ".")

        'Return
        Return strValue

    End Function

    ''''' <summary>
    ''''' Funkcia overí, či dátová hodnota je desatinné číslo.
    ''''' </summary>
    ''''' <param name="u_Value"></param>
    Public Function IsDecimalNumber(ByVal u_Value As Object) As Boolean

        On Error Resume Next

        'Initialize
        IsDecimalNumber = False

        'Kontrola
        If u_Value Is Nothing Then Return False
        If CType(u_Value, String) = String.Empty Then Return False

        'Kontroluj údaje
        Dim objCultureInfo As NumberFormatInfo = CultureInfo.CurrentCulture.NumberFormat

        'Kontroluj údaje, či sa jedná o desatinné číslo a nie celé číslo - výskyt desatinného oddeľovača
        If CType(u_Value, String).IndexOf(objCultureInfo.CurrencyDecimalSeparator) > -1 Then
            Dim intDecPlacesValue As Integer = CInt(CType(u_Value, String).Split(CChar(objCultureInfo.CurrencyDecimalSeparator))(1))
            If intDecPlacesValue > 0 Then IsDecimalNumber = True
        End If

    End Function

    ''''' <summary>
    ''''' Metóda testuje či je hodnota vo forme čísla.
    ''''' </summary>
    ''''' <param name="u_Value"></param>
    <DebuggerStepThrough>
    Public Function IsNumericSafe(ByVal u_Value As Object) As Boolean

        'Testovanie hodnoty či je číslo
        Try
            Return IsNumeric(u_Value)
        Catch ex As FormatException
            Return False
        Finally
            Err.Clear()
        End Try

    End Function

    ''''' <summary>
    ''''' Funkcia otestuje číslo zada ako parameter a vráti hodnotu indexu minimálneho desatinného miesta, pri ktorom je daná hodnota čísla rovnaká pri výpočte s daným počtom desatinných miest.
    ''''' </summary>
    ''''' <param name="u_Value"></param>
    Public Function GetNumericPrecision(ByVal u_Value As Double) As Byte

        On Error Resume Next

        'Initialize
        GetNumericPrecision = 0

        'Test
        For bytIndex As Byte = 0 To 6
            If u_Value = Round(u_Value, bytIndex) Then Return bytIndex
            Continue For
        Next

        'Failure
        mod_Exceptions.Throw(String.Concat("Pri zisťovaní počtu desatinných miest čísla '", u_Value.ToString, "' sa vyskytla chyba, nebol zistený počet desatinných miest."), 0)
        Return 6

    End Function

    ''''' <summary>
    ''''' Metóda konvertuje číslo na niektorý z 7 rímskych znakov I, V, X, L, C, D a M.
    ''''' </summary>
    ''''' <param name="i"></param>
    Public Function Convert_Int_To_Roman(ByVal i As Integer) As String

        On Error Resume Next
        'Initialize
        If i <= 0 OrElse i > 3999 Then
            Throw New ArgumentException("Hodnota musí byť z rozsahu 1 – 3999.")
            Return Nothing
        End If

        '	Setup a list of decimal values and their roman character representation.
        '	Note that the list has the decimal values sorted from highest to lowest
        '	which is important for this implementation.
        Dim arrValues As Integer() = {1000, 900, 500, 400, 100, 90, 50, 40, 10, 9, 5, 4, 1}
        Dim arrNumerals As String() = {"M", "CM", "D", "CD", "C", "XC", "L", "XL", "X", "IX", "V", "IV", "I"}

        'Declare a StringBuilder that will contain the roman characters
        Dim sb As StringBuilder = New StringBuilder()

        '	Loop through the list of roman values starting at the highest and working
        '	our way down to 1.
        For iRoman As Integer = 0 To arrValues.Length - 1
            While i >= arrValues(iRoman)
                i -= arrValues(iRoman)
                sb.Append(arrNumerals(iRoman))
            End While
        Next

        '	Return the roman character string
        Return sb.ToString()

    End Function

    ''''' <summary>
    ''''' Metóda konvertuje hodnotu na hodnotu reprezentáciu z pôvodného typu VB6 'Boolean'.
    ''''' </summary>
    ''''' <param name="u_Value"></param>
    Public Function ConvertVB6_To_Boolean(ByVal u_Value As Object) As Boolean

        On Error Resume Next

        'INTIALIZE
        ConvertVB6_To_Boolean = True

        'CONVERSION
        u_Value = CType(u_Value, Byte)

        'RETURN
        If u_Value = 1 Then
            ConvertVB6_To_Boolean = True
            Return ConvertVB6_To_Boolean
        End If

        'DEFAULT
        ConvertVB6_To_Boolean = False
        Return ConvertVB6_To_Boolean

    End Function

    ''''' <summary>
    ''''' Metóda konvertuje hodnotu na hodnotu reprezentáciu z pôvodného typu VB6.
    ''''' </summary>
    ''''' <param name="u_Value"></param>
    Public Function ConvertVB6_To_Boolean(ByVal u_Value As Byte) As Boolean

        On Error Resume Next

        'INTIALIZE
        ConvertVB6_To_Boolean = True

        'RETURN
        If u_Value = 1 Then
            ConvertVB6_To_Boolean = True
            Return ConvertVB6_To_Boolean
        End If

        'DEFAULT
        ConvertVB6_To_Boolean = False
        Return ConvertVB6_To_Boolean

    End Function

    ''''' <summary>
    ''''' Metóda pridá definované pole bajtov v poradí s cieľom začať kopírovanie poľa v inom poli na definovanom indexe.
    ''''' </summary>
    ''''' <param name="u_Array">Cieľové pole, do ktorého chceme pridať bajtové sekvencie.</param>
    ''''' <param name="u_Array_Add">Pole bajtov obsahujúce sekvencie bajtov, ktoré kopírujeme.</param>
    ''''' <param name="u_startIndex">Index v poli 'u_Array', na ktorom začíname kopírovať pole 'u_Array_Add'.</param>
    Public Function BytesArray_Add(ByVal u_Array As Byte(), ByVal u_Array_Add As Byte(), ByVal u_startIndex As Integer) As Byte()

        On Error Resume Next

        'Initialize
        Dim intI As Integer = u_startIndex

        'Reset
        intI = u_startIndex : Err.Clear()

        'Konverzia vstupného poľa bajtov na zadané pole bajtov
        For intI = 0 To u_Array_Add.Length - 1
            u_Array(intI + u_startIndex) = u_Array_Add(intI)
        Next

        'Validate
        If Err.Number Then mod_Exceptions.Throw(Err.Description, Err.Number)

        'Return
        Return u_Array

    End Function

    ''''' <summary>
    ''''' Metóda overí, či polia bajtov <paramref name="u_Array1"/> a <paramref name="u_Array2"/> sú s totožným obsahom. Pomocná metóda.
    ''''' </summary>
    ''''' <param name="u_Array1">Pole prvé na porovnanie.</param>
    ''''' <param name="u_Array2">Pole druhé na porovnanie.</param>
    Public Function BytesArrays_AreEqual(ByVal u_Array1 As Byte(), ByVal u_Array2 As Byte()) As Boolean

        On Error Resume Next

        'Initialize
        Dim blnEqual As Boolean = False

        '	0) Ak jeden null a druhý nie je null, polia nemôžu byť rovnaké
        If u_Array1 Is Nothing And u_Array2 Is Nothing Then
            '	EQ, obe sú nastavené na null (nemusí byť inicializovaná)
            blnEqual = True
            Return blnEqual
        ElseIf (u_Array1 Is Nothing And Not u_Array2 Is Nothing) Or (Not u_Array1 Is Nothing And u_Array2 Is Nothing) Then
            '	NOT EQUAL, jedno je null, druhé nie je
            Return blnEqual
        End If

        If u_Array1.Length <> u_Array2.Length Then
            '	NOT EQUAL, nerovnaká dĺžka dátových polí
            Return blnEqual
        End If

        '	2) Inak porovnajme typy bajt-po-bajte. Rovnosť nastane len pri totožnom obsahu
        For iLong As Long = 0 To u_Array1.Length - 1
            If u_Array1(iLong) <> u_Array2(iLong) Then
                'Není rovna, jakmile je nalezen pár neshodných prvků
                Return blnEqual
            End If
        Next

        blnEqual = True
        Return blnEqual

    End Function

    ''''' <summary>
    ''''' Metóda skopíruje obsah definovaných rozsahov bitov a bajtov v poli bajtov a pridá hodnotu bitového rozsahu na koniec do poľa bajtov cieľa.
    ''''' </summary>
    ''''' <param name="u_ByteArray">Pole bájtov obsahujúce sekvencie bajtov, z ktoré získavame hodnoty.</param>
    ''''' <param name="u_isLittleEndian">Indikuje, či pole bajtov bude vyhodnocované zľava doprava, alebo sprava doľava.</param>
    ''''' <param name="u_ByteIndex">Index bajtu, od ktorého začíname získavať hodnoty.</param>
    ''''' <param name="u_ByteSpan">Počet bajtov, na ktorých získavame hodnoty, mení sa v závislosti na rozsahu bitov v rámci bajtov.</param>
    ''''' <param name="u_BitIndex">Index bitu v rámci bajtu.</param>
    ''''' <param name="u_BitSpan">Rozsah bitov v rámci daného rozsahu bajtov, v ktorom sa získava hodnota.</param>
    Public Function Bytes_Get_BinaryValue(ByVal u_ByteArray As Byte(), ByVal u_isLittleEndian As Boolean, ByVal u_ByteIndex As Integer, ByVal u_ByteSpan As Integer, ByVal u_BitIndex As Integer, ByVal u_BitSpan As Integer) As Integer

        On Error Resume Next
        On Error Resume Next

        'Initialize
        Bytes_Get_BinaryValue = Nothing

        'Kontroluj index vstupného pole bajtov
        If u_ByteIndex < 0 Or u_ByteIndex > u_ByteArray.Length - 1 Then
            mod_Exceptions.Throw(String.Concat("Index bitu '", CType(u_ByteIndex, String), "' je mimo rozsah dĺžky poľa bajtov."), 0)
            Return Bytes_Get_BinaryValue
        End If

        'Kontroluj rozsah vstupného bajtového rozsahu
        If u_ByteSpan < 1 Then
            mod_Exceptions.Throw("Rozsah bajtov 'ByteSpan' je nižší ako 1.", 0)
            Return Bytes_Get_BinaryValue
        End If

        'Kontrola, či bajtový rozsah nevyčnieva z poľa bajtov
        If u_ByteIndex + u_ByteSpan - 1 > u_ByteArray.Length - 1 Then
            mod_Exceptions.Throw(String.Concat("Chybný rozsah bitov '", CType(u_ByteIndex, String), " + ", CType(u_ByteSpan, String), "', presahuje bitovú dĺžku premennej typu 'Bajt'."), 0)
            Return Bytes_Get_BinaryValue
        End If

        'Podľa dĺžky zdrojového poľa bajtov vyber metódu na získanie binárnej hodnoty
        'Funkcia ponúka binárnu hodnotu z rozsahu od 1 do 8 bitov - (ekvivalent typov: byte)
        Dim intIndex, intSize As Integer : Dim bytSource() As Byte : Dim bytBinary As Byte

        If u_ByteSpan > 1 Then

            'Inicializácia pracovného poľa bajtov
            ReDim bytSource(0 To CInt(u_ByteSpan) - 1)
            intSize = 0

            If u_isLittleEndian Then

                'Pre pole bajtov, ktoré sú usporiadané LTR
                For intIndex = u_ByteIndex To u_ByteIndex + (u_ByteSpan - 1)
                    bytSource(intSize) = u_ByteArray(intIndex)
                    intSize = intSize + 1
                Next intIndex

            Else

                'Pre pole bajtov, ktoré sú usporiadané RTL
                For intIndex = (u_ByteIndex + (u_ByteSpan - 1)) To u_ByteIndex Step -1
                    bytSource(intSize) = u_ByteArray(intIndex)
                    intSize = intSize + 1
                Next intIndex

            End If

            'Návrat
            Return Bytes_Get_BinaryValue(bytSource, u_BitIndex, u_BitSpan)

        Else

            'Bajtový rozsah je jeden bajt
            bytBinary = u_ByteArray(u_ByteIndex)

            'Návrat
            Return Bytes_Get_BinaryValue(bytBinary, u_BitIndex, u_BitSpan)

        End If

    End Function

    ''''' <summary>
    ''''' Metóda skopíruje obsah definovaného rozsahu bitov v premennej bajtu.
    ''''' </summary>
    ''''' <param name="u_Source">Analyzované pole bajtov.</param>
    ''''' <param name="u_BitIndex">Index prvého bitu v rozsahu bitov.</param>
    ''''' <param name="u_BitSpan">Rozdiel rozsahu bitov medzi bitom posledným a prvým. Ak je rozsah definovaný jeden bit, hodnota je nastavená na 1.</param>
    Public Function Bytes_Get_BinaryValue(ByVal u_Source As Byte, ByVal u_BitIndex As Integer, ByVal u_BitSpan As Integer) As Byte

        On Error Resume Next

        'Initialize
        Bytes_Get_BinaryValue = Nothing

        'Kontroluj index bitu
        If u_BitIndex < 0 Or u_BitIndex > 7 Then
            mod_Exceptions.Throw(String.Concat("Index bitu '", CType(u_BitIndex, String), "' je mimo rozsah dĺžky premennej typu 'Bajt'."), 0)
            Return Bytes_Get_BinaryValue
        End If

        'Kontroluj rozsah bitov
        If u_BitSpan < 1 Or u_BitSpan > 8 Then
            mod_Exceptions.Throw(String.Concat("Počet bitov '", CType(u_BitSpan, String), "' je mimo rozsah 1 až 8."), 0)
            Return Bytes_Get_BinaryValue
        End If

        If CType(u_BitSpan + u_BitIndex - 1, Integer) > 7 Then
            mod_Exceptions.Throw(String.Concat("Chybný rozsah bitov '", CType(u_BitIndex, String), " + ", CType(u_BitSpan, String), "', presahuje bitovú dĺžku premennej typu 'Bajt'."), 0)
            Return Bytes_Get_BinaryValue
        End If

        'Vytvor pre zadanú pozíciu odpovedajúcu hodnotu bitov
        If u_BitIndex = 0 Then

            'Najnižší bit
            Bytes_Get_BinaryValue = u_Source And CLng(Math.Pow(2, u_BitSpan) - 1)

        Else

            'Hodnota bitu nižšieho rádu
            Bytes_Get_BinaryValue = CByte(u_Source >> u_BitIndex) And CLng(Math.Pow(2, u_BitSpan) - 1)

        End If

    End Function

    ''''' <summary>
    ''''' Metóda získa z definovaného bitového rozsahu z poľa bajtov celočíselnú hodnotu. Metóda počíta maximálny rozsah bitov tak, ako sú definované pre typ CINT.
    ''''' </summary>
    ''''' <param name="u_Source">Analyzované pole bajtov na prvky typu <see cref="int"/>.</param>
    ''''' <param name="u_BitIndex">Index prvého bitu v rozsahu bitov.</param>
    ''''' <param name="u_BitSpan">Rozdiel rozsahu bitov medzi bitom posledným a prvým. Ak je rozsah definovaný jeden bit, hodnota je nastavená na 1.</param>
    Public Function Bytes_Get_BinaryValue(ByVal u_Source As Byte(), ByVal u_BitIndex As Integer, ByVal u_BitSpan As Integer) As Integer

        On Error Resume Next

        'Initialize
        Bytes_Get_BinaryValue = 0

        'Kontroluj index bitu
        If u_BitIndex < 0 Or u_Source.Length * 8 - 1 < u_BitIndex Then
            mod_Exceptions.Throw(String.Concat("Index bitu '", CType(u_BitIndex, String), "' je mimo rozsah dĺžky premennej typu 'SHORT'."), 0)
            Return Bytes_Get_BinaryValue
        End If

        'Kontroluj rozsah bitov
        If u_BitIndex + u_BitSpan - 1 > u_Source.Length * 8 - 1 Then
            mod_Exceptions.Throw(String.Concat("Chybný rozsah bitov '", CType(u_BitIndex, String), " + ", CType(u_BitSpan, String), "', presahuje bitovú dĺžku hodnoty v poli bajtov."), 0)
            Return Bytes_Get_BinaryValue
        End If

        'Inicializácia typu zdrojovej premennej pre konverziu (Metóda na konverziu poľa bajtov)
        Dim objSource As Object = Nothing

        'Platne rozsahy podľa modelov pamäťových bajtov:
        'Konvertuj menší typ premennej na väčší
        If u_Source.Length = 8 Then
            'Celé číslo INT64 (Int64 / Long)
            objSource = BitConverter.ToInt64(u_Source, 0)
        ElseIf u_Source.Length = 4 Then
            'Celé číslo INT32 (Int32 / Integer)
            objSource = BitConverter.ToInt32(u_Source, 0)
        ElseIf u_Source.Length = 2 Then
            'Celé číslo INT16 (Int16 / Short)
            objSource = BitConverter.ToInt16(u_Source, 0)
        Else
            'Chyba, nepodporovaná dĺžka poľa bajtov
            mod_Exceptions.Throw("Nebol rozpoznaný typ premennej podľa zadanej dĺžky zdrojového poľa bajtov.", 0)
            Return Bytes_Get_BinaryValue
        End If

        'Kontrola súladu dát
        If objSource Is Nothing Then
            mod_Exceptions.Throw("Chyba pri konverzii zdrojového poľa bajtov na cieľový typ premennej.", 0)
            Return Bytes_Get_BinaryValue
        End If

        'Reserve for result
        Dim intBit As Integer = 0

        'Konverzia premennej na bity
        Err.Clear()
        If u_BitIndex = 0 Then
            'Posledný bit
            intBit = CType(objSource And (Math.Pow(2, u_BitSpan) - 1), Integer)
        Else
            'Iné než posledný bit
            intBit = CType(objSource >> u_BitIndex, Integer)
            intBit = CInt(intBit And CLng(Math.Pow(2, u_BitSpan) - 1))
        End If

        'Kontroluj chybu
        If Err.Number Then
            mod_Exceptions.Throw(String.Concat("Chyba pri konverzii zdrojového poľa bajtov na cieľový typ premennej. ", Err.Description), 0)
            Return Bytes_Get_BinaryValue
        Else
            Bytes_Get_BinaryValue = intBit
        End If

    End Function

    ''''' <summary>
    ''''' Metóda pridá do definovaného rozsahu bitov hodnotu z inej premennej typu <see cref="Byte"/>
    ''''' </summary>
    ''''' <param name="u_ValueAdd"></param>
    ''''' <param name="u_Value"></param>
    ''''' <param name="u_BitIndex"></param>
    ''''' <param name="u_BitSpan"></param>
    Public Function Bytes_Set_BinaryValue(ByVal u_ValueAdd As Byte, ByVal u_Value As Byte, ByVal u_BitIndex As Byte, ByVal u_BitSpan As Byte) As Byte

        On Error Resume Next

        'Initialize
        Bytes_Set_BinaryValue = 0

        'Kontroluj index bitu
        If u_BitIndex < 0 Or u_BitIndex > 7 Then
            mod_Exceptions.Throw(String.Concat("Index bitu '", CType(u_BitIndex, String), "' je mimo rozsah dĺžky premennej typu 'Bajt'."), 0)
            Return Bytes_Set_BinaryValue
        End If

        'Kontroluj rozsah bitov
        If u_BitSpan < 1 Or u_BitSpan > 8 Then
            mod_Exceptions.Throw(String.Concat("Počet bitov '", CType(u_BitSpan, String), "' je mimo rozsah 1 až 8."), 0)
            Return Bytes_Set_BinaryValue
        End If

        'Kontroluj rozsah dát pridávanej hodnoty premennej
        'Pri overovaní nepretečenia bitov za definíciu rozsahu súčet formátujem ako kvôli overovaniu minimálneho rozsahu pre správnú hodnotu
        If CType(u_BitSpan + u_BitIndex - 1, Byte) > 7 Then
            mod_Exceptions.Throw(String.Concat("Chybný rozsah bitov '", CType(u_BitIndex, String), " + ", CType(u_BitSpan, String), "', presahuje bitovú dĺžku premennej typu 'Bajt'."), 0)
            Return Bytes_Set_BinaryValue
        End If

        'Kontorluj rozsah dát pridávanej hodnoty premennej podľa definovaného rozsahu bitov
        If u_ValueAdd > Math.Pow(2, u_BitSpan) Then
            mod_Exceptions.Throw(String.Concat("Chybný rozsah pridávanej hodnoty '", CType(u_ValueAdd, String), "', hodnota presahuje bitovú dĺžku premennej o dĺžke ", CType(u_BitSpan, String), " bitov."), 0)
            Return Bytes_Set_BinaryValue
        End If

        'Create
        Dim intBin As Short

        'Vypočítaj hodnotu, ak index bitov je 0 a posúvanie bitov o 0 vynechaj
        If u_BitIndex = 0 Then
            intBin = u_Value + u_ValueAdd
        Else
            intBin = CType(u_Value + (u_ValueAdd << (u_BitIndex And 7)), Short)
        End If

        'Kontorluj výsledný súčet konverzie na Bajt
        If intBin > 2 ^ 8 Then
            mod_Exceptions.Throw(String.Concat("Chyba pri pridávaní hodnoty do jednobajtovej premennej. Chybný výsledný súčet ", CType(intBin, String), " - je nad rozsah jednobajtovej premennej."), 0)
            Return Bytes_Set_BinaryValue
        Else
            Bytes_Set_BinaryValue = CType(intBin, Byte)
        End If

    End Function

    ''''' <summary>
    ''''' Metóda pridá do definovaného rozsahu bitov hodnotu z inej premennej typu <see cref="Short"/>
    ''''' </summary>
    ''''' <param name="u_ValueAdd"></param>
    ''''' <param name="u_Value"></param>
    ''''' <param name="u_BitIndex"></param>
    ''''' <param name="u_BitSpan"></param>
    Public Function Bytes_Set_BinaryValue(ByVal u_ValueAdd As Short, ByVal u_Value As Short, ByVal u_BitIndex As Byte, ByVal u_BitSpan As Byte) As Short

        On Error Resume Next

        'Initialize
        Bytes_Set_BinaryValue = 0

        'Kontroluj index bitu
        If u_BitIndex < 0 Or u_BitIndex > 15 Then
            mod_Exceptions.Throw(String.Concat("Index bitu '", CType(u_BitIndex, String), "' je mimo rozsah dĺžky premennej typu 'Bajt'."), 0)
            Return Bytes_Set_BinaryValue
        End If

        'Kontroluj rozsah bitov
        If u_BitSpan < 1 Or u_BitSpan > 16 Then
            mod_Exceptions.Throw(String.Concat("Počet bitov '", CType(u_BitSpan, String), "' je mimo rozsah 1 až 16."), 0)
            Return Bytes_Set_BinaryValue
        End If

        'Kontroluj rozsah dát pridávanej hodnoty premennej
        'Pri overovaní nepretečenia bitov za definíciu rozsahu súčet formátujem ako kvôli overovaniu minimálneho rozsahu pre správnu hodnotu
        If CType(u_BitSpan + u_BitIndex - 1, Byte) > 15 Then
            mod_Exceptions.Throw(String.Concat("Chybný rozsah bitov '", CType(u_BitIndex, String), " + ", CType(u_BitSpan, String), "', presahuje bitovú dĺžku premennej dvojbajtového typu."), 0)
            Return Bytes_Set_BinaryValue
        End If

        'Kontorluj rozsah dát pridávanej hodnoty premennej podľa definovaného rozsahu bitov
        If u_ValueAdd > Math.Pow(2, u_BitSpan) Then
            mod_Exceptions.Throw(String.Concat("Chybný rozsah pridávanej hodnoty '", CType(u_ValueAdd, String), "', hodnota presahuje bitovú dĺžku premennej o dĺžke ", CType(u_BitSpan, String), " bitov."), 0)
            Return Bytes_Set_BinaryValue
        End If

        'Create
        Dim intBin As Integer

        'Vypočítaj hodnotu, ak index bitov je 0 a posúvanie bitov o 0 vynechaj
        If u_BitIndex = 0 Then
            intBin = u_Value + u_ValueAdd
        Else
            intBin = CType(u_Value + (u_ValueAdd << (u_BitIndex And 15)), Integer)
        End If

        'Kontorluj výsledný súčet konverzie na Short
        If intBin > 2 ^ 16 Then
            mod_Exceptions.Throw(String.Concat("Chyba pri pridávaní hodnoty do dvojbajtovej premennej. Chybný výsledný súčet ", CType(intBin, String), " - je nad rozsah dvojbajtovej premennej."), 0)
            Return Bytes_Set_BinaryValue
        Else
            Bytes_Set_BinaryValue = CType(intBin, Short)
        End If

    End Function

    Public Function NumberToString_Transform(ByVal u_Number As Double, _
                                             Optional ByVal u_CurrencyCode As String = "EUR", _
                                             Optional ByVal u_DecimalSeparator As String = " + ", _
                                             Optional ByVal u_CurrencyCode_Decimals As String = "cent") As String

        'Initialize
        Dim strNumber As String : Dim strHundred As String : Dim strTen As String
        Dim strToString As String = ""

        On Error Resume Next

        'Return on failure
        If u_Number = 0 Then Return "nula " & u_CurrencyCode

        'Initialize cents
        Dim sngAfterDecimal As Single
        Dim strCents As String

        sngAfterDecimal = CType(u_Number - CType(System.Decimal.Truncate(CType(u_Number, Decimal)), Double), Single)

        If Not sngAfterDecimal = 0 Then
            strCents = u_DecimalSeparator & (Math.Abs(sngAfterDecimal) * 100).ToString("00") & " " & u_CurrencyCode_Decimals
        Else
            strCents = ""
        End If

        'Skratenie čísla na celé hodnoty
        u_Number = CType(System.Decimal.Truncate(CType(u_Number, Decimal)), Double)

        If u_Number < 0 Then
            u_Number = Math.Abs(u_Number)
        End If

        'Konvertuj podľa veľkostí
        Select Case u_Number

            Case Is = 2
                strToString = "dve"

            Case 0, 1 To 999
                strToString = NumberToString_ThousandNumber(u_Number, 1, 1)

            Case 1000 To 999999
                Dim strString As String = Str(u_Number)
                Dim strThousands1 = Right(strString, 3)
                Dim strThousands234 = Left(strString, Len(strString) - 3)
                strToString = NumberToString_ThousandNumber(strThousands234, 2, 1) & "tisíc" & NumberToString_ThousandNumber(strThousands1, 1, 0)

            Case 1000000 To 999999999
                Dim strString As String = Str(u_Number)
                Dim strThousandsA = Right(strString, 3)
                Dim strThousandsB = Mid(strString, Len(strString) - 5, 3)
                Dim strThousandsC = Left(strString, Len(strString) - 6)
                Dim vntThousandsC = Int((u_Number / 1000000))
                Dim strThousandsC_J As String = ""

                Select Case vntThousandsC
                    Case Is = 1 : strThousandsC_J = "milión"
                    Case Is = 2, Is = 3, Is = 4 : strThousandsC_J = "milióny"
                    Case Is > 4 : strThousandsC_J = "miliónov"
                End Select

                Dim strFirst As String = NumberToString_ThousandNumber(strThousandsC, 3, 1) & strThousandsC_J
                Dim strSecond As String = NumberToString_ThousandNumber(strThousandsB, 2, 0)

                If Trim(strSecond) = "" Then
                    strToString = strFirst & NumberToString_ThousandNumber(strThousandsA, 1, 0)
                Else
                    strToString = strFirst & strSecond & "tisíc" & NumberToString_ThousandNumber(strThousandsA, 1, 0)
                End If

        End Select

        'Vráť hodnoty 
        If Trim(strToString) = "" Then
            strToString = "nula " & u_CurrencyCode & " " & strCents
        Else
            strToString = strToString & " " & u_CurrencyCode & " " & strCents
        End If

        'Return 
        Return strToString.Trim

    End Function

    Private Function NumberToString_ThousandNumber(ByVal u_Number As Double, ByVal u_ThousandIndex As Integer, ByVal u_FirstThreeNumbers As Double) As String

        On Error Resume Next

        'Initialize
        Dim strTen As String : Dim strHundred As String

        'Konvertuj číslice
        Dim strNumber As String = u_Number.ToString("000")

        Dim bytXX As Integer = CInt(Val(Right(strNumber, 1)))
        Dim bytHX As Integer = CInt(Val(Mid(strNumber, 2, 1)))
        Dim bytXH As Integer = CInt(Val(Left(strNumber, 1)))

        Dim strX As String = NumberToString_BasicNumbers(bytXX)
        Dim strH As String = NumberToString_BasicNumbers(bytHX)
        Dim strXH As String = NumberToString_BasicNumbers(bytXH)

        If u_FirstThreeNumbers = 0 And u_Number > 99 Then
            If strH = "jeden" Then strH = ""
            If strXH = "jeden" Then strXH = ""
        End If

        If u_Number > 99 Then
            strHundred = "sto"
        Else
            strHundred = ""
        End If

        If u_Number > 99 And strXH = "dva" Then
            strXH = "dve"
        ElseIf u_Number < 9 And (u_ThousandIndex = 2 Or u_ThousandIndex = 1) And strXH = "dva" Then
            strXH = "dve"
        End If

        If u_Number < 9 And strX = "dva" Then
            strX = "dve"
        End If

        Select Case Val(Right(strNumber, 2))

            Case 20 To 49
                strTen = "dsať"
            Case 50 To 99
                strTen = "desiat"
            Case Else 'Desiatky (10 až 19)
                strTen = ""
        End Select

        If bytHX = 0 Or bytHX = 1 Then
            strTen = ""
            strH = ""
            If Val(CStr(bytHX) & CStr(bytXX)) = 2 And strXH = "" And u_ThousandIndex <> 3 Then
                strX = "dve"
            Else
                strX = NumberToString_BasicNumbers(CInt(bytHX & bytXX))
            End If
        End If

        If bytXH = 0 And bytHX = 0 And bytXX = 0 Then strX = ""

        'Vráť číselné hodnoty 000 až 999
        Return strXH & strHundred & strH & strTen & strX

    End Function

    Private Function NumberToString_BasicNumbers(ByVal u_Number As Integer) As String

        On Error Resume Next
        'Initialize
        Select Case u_Number
            Case 1 : Return "jeden"
            Case 2 : Return "dva"
            Case 3 : Return "tri"
            Case 4 : Return "štyri"
            Case 5 : Return "päť"
            Case 6 : Return "šesť"
            Case 7 : Return "sedem"
            Case 8 : Return "osem"
            Case 9 : Return "deväť"

            Case 10 : Return "desať"
            Case 11 : Return "jedenásť"
            Case 12 : Return "dvanásť"
            Case 13 : Return "trinásť"
            Case 14 : Return "štrnásť"
            Case 15 : Return "pätnásť"
            Case 16 : Return "šestnásť"
            Case 17 : Return "sedemnásť"
            Case 18 : Return "osemnásť"
            Case 19 : Return "devätnásť"

            Case Else
                Return ""

        End Select

    End Function

#End Region

End Module
End Namespace
