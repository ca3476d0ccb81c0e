' Checks the bar-code library's device catalogue and the scanner lifecycle. ScanInput replaces
' Console.In, which the scanner types opened here read from, so each line the test adds arrives as
' one scan through ev_Read. After Close, further lines go unread. The BarCode constructor refuses
' keyboard emulation and Unknown with NotSupportedException.
Imports System.Collections.Concurrent
Imports SolraVo.Devices.BarCode

Public Class LibraryBarCodeTests

    ' Standard input for the scanner stand-ins: each added line is one scan; ReadLine waits for the next one.
    Private Class ScanInput
        Inherits IO.TextReader
        ''' <summary>
        ''' Shared queue: the test adds lines and the scanner's reader takes them.
        ''' </summary>
        Public ReadOnly Lines As New BlockingCollection(Of String)
        Public Overrides Function ReadLine() As String
            Dim line As String = Nothing
            ' Waits at most 10 s. On a timeout, or once adding is complete, line stays Nothing,
            ' which TextReader.ReadLine uses to signal end of input.
            Lines.TryTake(line, 10000)
            Return line
        End Function
    End Class

    <Fact>
    Public Sub DeviceListTypesAndNames()
        Dim list = BarCode.GetDeviceList()
        ' The list starts with an empty entry; any name not in it, the empty one included, maps
        ' back to Unknown.
        Assert.Equal(New String() {"", "Keyboard emulation", "SYMBOL MC70 Series", "Honeywell DX", "Unitech PA69x"}, list.ToArray())
        Assert.Equal(BarCode.enm_DeviceTypes.Symbol_MC70, BarCode.GetDeviceType("SYMBOL MC70 Series"))
        Assert.Equal(BarCode.enm_DeviceTypes.Unknown, BarCode.GetDeviceType("Neznámy snímač"))
        Assert.Equal(BarCode.enm_DeviceTypes.Unknown, BarCode.GetDeviceType(""))
        Assert.Equal("Honeywell DX", BarCode.GetDeviceName(BarCode.enm_DeviceTypes.Honeywell_DX))
        Assert.Equal("", BarCode.GetDeviceName(BarCode.enm_DeviceTypes.HTTscanner)) ' past the list
    End Sub

    <Fact>
    Public Sub InitializeAndOpen_RaisesReadsUntilClosed()
        Dim input As New ScanInput
        ' Restored in Finally, so the replaced standard input does not leak into other tests.
        Dim previousIn = Console.In
        Console.SetIn(input)
        Try
            Dim reads As New BlockingCollection(Of String)
            For Each type In {BarCode.enm_DeviceTypes.Symbol_MC70, BarCode.enm_DeviceTypes.Honeywell_DX}
                Dim scanner As BarCode = Nothing
                Assert.True(BarCode.InitializeDevice(type, scanner, enm_InitializeMode.InitializeAndOpen))
                Assert.Equal(type, scanner.DeviceType)
                ' ev_Read passes the text, a success flag and a message; the handler folds them
                ' into one string, and a successful read has an empty message.
                AddHandler scanner.ev_Read, Sub(text, ok, message) reads.Add(type.ToString() & ":" & text & ":" & ok & ":" & message)

                input.Lines.Add("1234567890123")
                Dim read As String = Nothing
                ' The read happens while the test thread keeps running, so the test waits up to 5
                ' s for the handler to queue it.
                Assert.True(reads.TryTake(read, 5000), "no read from " & type.ToString())
                Assert.Equal(type.ToString() & ":1234567890123:True:", read)

                Assert.True(scanner.Close())
                Assert.Equal("", scanner.ErrorDescription)
                input.Lines.Add("999") ' closed: not read
                ' Going 300 ms without a read is taken to show that Close stopped the reading.
                Assert.False(reads.TryTake(read, 300))
                scanner.Dispose()
            Next
        Finally
            ' CompleteAdding makes a reader still blocked in ReadLine get Nothing at once instead
            ' of waiting out its 10 s.
            input.Lines.CompleteAdding()
            Console.SetIn(previousIn)
        End Try
    End Sub

    <Fact>
    Public Sub KeyboardEmulationAndUnknownAreRefused()
        ' InitializeDevice shows these messages in a MsgBox (modal, so not called here); the constructor throws them.
        Dim keyboard = Assert.Throws(Of NotSupportedException)(Function() New BarCode(BarCode.enm_DeviceTypes.KeyboardEmulation))
        Assert.Equal("Snímač v režime emulácie klávesnice nie je možné (potrebné) inicializovať.", keyboard.Message)
        Dim unknown = Assert.Throws(Of NotSupportedException)(Function() New BarCode(BarCode.enm_DeviceTypes.Unknown))
        Assert.Equal("Unknown BarCode device type.", unknown.Message)
    End Sub

End Class
