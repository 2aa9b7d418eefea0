' Polling: a background thread that sends the table's lines in turn, each with its slot's value.
Module Polling
    Private PollingThread As Thread
    Private ReadOnly StopRequest As New ManualResetEvent(False)

    Sub PollingThreadStart()
        If PollingThread IsNot Nothing AndAlso PollingThread.IsAlive Then Exit Sub
        StopRequest.Reset()
        PollingThread = New Thread(AddressOf PollingLoop)
        PollingThread.IsBackground = True
        PollingThread.Start()
    End Sub

    Sub PollingThreadStop()
        StopRequest.Set()
        If PollingThread IsNot Nothing Then PollingThread.Join()
    End Sub

    Private Sub PollingLoop()
        Do
            For Each cl As ConfigLine In ConfigLines
                COM_Send(cl.Cmd & Format(ReadSlot(cl.Slot), cl.Fmt) & cl.Terminator)
                If StopRequest.WaitOne(Math.Max(DelayMs, 0)) Then Exit Sub
            Next
            ' With no good line in the table, wait rather than spin.
        Loop Until StopRequest.WaitOne(If(ConfigLines.Length = 0, 100, 0))
    End Sub
End Module
