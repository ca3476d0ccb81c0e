' Stand-in for a barcode scanner device: each line typed on the program's standard input is one scan.
' The Symbol and Honeywell stand-ins beside this file raise those lines as reads while they are enabled.
Friend Module StandardInputScanner
    Friend Event LineRead(ByVal u_Text As String)
    Private lc_Thread As System.Threading.Thread = Nothing
    Private ReadOnly lc_Lock As New Object

    ' Hands each line read to u_Handler while u_Listen is True (the scanner is enabled).
    Friend Sub Listen(ByVal u_Handler As LineReadEventHandler, ByVal u_Listen As Boolean)
        If u_Listen Then
            AddHandler LineRead, u_Handler
            Start()
        Else
            RemoveHandler LineRead, u_Handler
        End If
    End Sub

    Private Sub Start()
        SyncLock lc_Lock
            If lc_Thread IsNot Nothing AndAlso lc_Thread.IsAlive Then Return
            lc_Thread = New System.Threading.Thread(AddressOf ReadLines)
            lc_Thread.IsBackground = True
            lc_Thread.Start()
        End SyncLock
    End Sub

    Private Sub ReadLines()
        Dim lcLine As String = Console.In.ReadLine()
        Do While lcLine IsNot Nothing
            RaiseEvent LineRead(lcLine)
            lcLine = Console.In.ReadLine()
        Loop
    End Sub
End Module
