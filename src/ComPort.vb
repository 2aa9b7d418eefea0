' The serial port that the table's lines are sent to.
Module ComPort
    Private Port As SerialPort

    Function COM_Open(ByVal PortNumber As Integer, ByVal Speed As Integer) As Boolean
        ' Closes the old port first; after a failed open the stored port is not open, so COM_Send
        ' drops text.
        COM_Close()
        Try
            Port = New SerialPort("COM" & PortNumber, Speed)
            Port.Open()
            Return True
        Catch
            Return False
        End Try
    End Function

    Sub COM_Close()
        If Port IsNot Nothing AndAlso Port.IsOpen Then Port.Close()
    End Sub

    Sub COM_Send(ByVal Text As String)
        ' The local copy keeps the check and the write on one object.
        Dim p As SerialPort = Port
        If p IsNot Nothing AndAlso p.IsOpen Then p.Write(Text)
    End Sub
End Module
