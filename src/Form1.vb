' Runs the main window that opens a serial port from the port number and speed typed into its
' controls and runs a polling thread while the port is open. Loading reads the INI and config
' settings and decodes the config before opening the port, and closing saves both and then stops
' polling and closes the port. The shared EventsAreEnabled flag stays off until loading ends, so
' control handlers ignore changes made before then.
Imports System.Math
Public Class Form1
    '========================================================================================================
    '   FORM LOAD AND CLOSE
    '========================================================================================================
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '--- load settings ---
        Load_INI("")
        Load_Config()
        Decode_Config()
        OpenComPort()
        ' --- start ---
        Text = AppTitleAndVersion("SlotsToSerial")
        ' The handlers below exit early until this is set, so control changes made during loading
        ' do not reopen the port or overwrite settings.
        EventsAreEnabled = True
        PollingThreadStart()
    End Sub
    Private Sub Form1_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        CloseAll()
    End Sub

    Private Sub CloseAll()
        '--- save settings ---
        Save_INI("")
        Save_Config()
        '--- end threads and drivers ----
        PollingThreadStop()
        ComPort.COM_Close()
    End Sub

    '========================================================================================================
    '   EVENTS FROM CONTROLS
    '========================================================================================================
    Private Sub txt_COMPort_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_ComPort.TextChanged
        If Not EventsAreEnabled Then Exit Sub
        ' Polling is stopped before reopening, and OpenComPort restarts it only when the port
        ' opens, so a failed open leaves polling stopped and Connect enabled.
        PollingThreadStop()
        OpenComPort()
    End Sub
    Private Sub cmb_COMSpeed_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_ComSpeed.SelectedIndexChanged
        If Not EventsAreEnabled Then Exit Sub
        PollingThreadStop()
        OpenComPort()
    End Sub
    Private Sub txt_DelayMs_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_DelayMs.TextChanged
        If Not EventsAreEnabled Then Exit Sub
        ' Val reads only the leading number, so "25ms" gives 25 and "abc" gives 0; CInt then
        ' rounds halves to even, so "12.5" gives 12.
        DelayMs = CInt(Val(txt_DelayMs.Text))
    End Sub
    '========================================================================================================
    '   CONNECT-DISCONNECT
    '========================================================================================================
    Private Sub btn_Connect_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btn_Connect.Click
        OpenComPort()
    End Sub
    Private Sub btn_Disconnect_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btn_Disconnect.Click
        PollingThreadStop()
        ComPort.COM_Close()
        ' ----- buttons -----
        btn_Connect.Enabled = True
        btn_Disconnect.Enabled = False
    End Sub

    Private Sub OpenComPort()
        ' Val stops at the first non-digit, so a port typed as "COM3" gives 0 rather than 3.
        If ComPort.COM_Open(CInt(Val(txt_ComPort.Text)), CInt(Val(cmb_ComSpeed.Text))) Then
            ' ----- buttons -----
            btn_Connect.Enabled = False
            btn_Disconnect.Enabled = True
            PollingThreadStart()
        Else
            ' ----- buttons -----
            btn_Connect.Enabled = True
            btn_Disconnect.Enabled = False
        End If
    End Sub

    Private Sub txt_Config_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Config.TextChanged
        If Not EventsAreEnabled Then Exit Sub
        ' Each edit is saved before it is decoded, so the stored config and the decoded one stay
        ' the same.
        Save_Config()
        Decode_Config()
    End Sub
End Class
