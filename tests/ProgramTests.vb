' Each test starts the program's form as its start does and closes it as a user would.
' The serial tests need the device stand-in on ports 3 and 4 (stubs/device.sh), as the README says.
Public Class ProgramTests
    ''' <summary>
    ''' Deleting both files gives each test default settings and an empty table; File.Delete does
    ''' nothing when a file is absent.
    ''' </summary>
    Public Sub New()
        ' A fresh start: no settings and no table saved yet.
        For Each f As String In {"SlotsToSerial.ini", "SlotsToSerial_Config.txt"}
            File.Delete(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, f))
        Next
    End Sub

    Private Shared Function StartProgram() As GalmeRio.Form1
        ' Module state outlives a closed form within one run, so the flag is reset by hand.
        GalmeRio.EventsAreEnabled = False ' as in a new process
        ' The default instance is the Form1 that the modules read and write.
        Dim f As GalmeRio.Form1 = GalmeRio.My.MyProject.Forms.Form1
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>
    ''' Waits 400 ms, with the form's pending messages handled, then returns everything recorded so
    ''' far for that port in COMn.txt.
    ''' </summary>
    Private Shared Function Received(ByVal Port As Integer) As String
        Application.DoEvents()
        Thread.Sleep(400)
        Return File.ReadAllText("COM" & Port & ".txt")
    End Function

    <Fact>
    Public Sub SettingsComeBackAtTheNextStart()
        Dim f As GalmeRio.Form1 = StartProgram()
        Assert.Equal("SlotsToSerial " & GetType(GalmeRio.Form1).Assembly.GetName().Version.ToString, f.Text)
        f.cmb_ComSpeed.Text = "19200"
        f.txt_ComPort.Text = "7"
        f.txt_DelayMs.Text = "25ms"
        ' Val takes 25 from "25ms", and the assertion expects the field's handler to store it at
        ' once.
        Assert.Equal(25, GalmeRio.DelayMs)
        f.Bounds = New Rectangle(40, 50, 420, 330)
        f.Close()
        ' Zeroing it proves that the next 25 comes from the saved settings.
        GalmeRio.DelayMs = 0

        f = StartProgram()
        Assert.Equal("19200", f.cmb_ComSpeed.Text)
        Assert.Equal("7", f.txt_ComPort.Text)
        Assert.Equal(25, GalmeRio.DelayMs)
        Assert.Equal(New Rectangle(40, 50, 420, 330), f.Bounds)
        f.Close()
    End Sub

    <Fact>
    Public Sub TableEditIsSavedLoadedAndDecodedSkippingBadLines()
        Dim f As GalmeRio.Form1 = StartProgram()
        ' Only "001" and "003" survive: "x" is no number, "002 CC" has two fields, the blank line
        ' has none, and 5000 is past SlotCount.
        Dim table As String = "001 AA 000 #13" & vbCrLf & "x BB 0 #13" & vbCrLf & "002 CC" & vbCrLf & vbCrLf & "5000 DD 0 #13" & vbCrLf & "003 EE 0.0 #13#13"
        f.txt_Config.Text = table
        f.Close()

        f = StartProgram()
        Assert.Equal(table, f.txt_Config.Text)
        Dim lines As GalmeRio.ConfigLine() = GalmeRio.ConfigLines
        Assert.Equal(2, lines.Length)
        Assert.Equal({1, 3}, {lines(0).Slot, lines(1).Slot})
        Assert.Equal({"AA", "000", vbCr}, {lines(0).Cmd, lines(0).Fmt, lines(0).Terminator})
        Assert.Equal(vbCr & vbCr, lines(1).Terminator)
        f.Close()
    End Sub

    <Fact>
    Public Sub SlotsAreSentWhileThePortIsOpen()
        GalmeRio.SlotMemory.Write(1 * 4, 123.0F)
        GalmeRio.SlotMemory.Write(2 * 4, 42.0F)
        Dim f As GalmeRio.Form1 = StartProgram()
        Assert.True(f.btn_Connect.Enabled)
        f.cmb_ComSpeed.Text = "9600"
        ' Port 99 is expected to fail, which leaves the form disconnected.
        f.txt_ComPort.Text = "99"
        Assert.True(f.btn_Connect.Enabled)
        Assert.False(f.btn_Disconnect.Enabled)

        f.txt_ComPort.Text = "3"
        Assert.True(f.btn_Disconnect.Enabled)
        Assert.Contains("FFF00123" & vbCr & "BBB00042" & vbCr, Received(3))

        f.btn_Disconnect.PerformClick()
        Dim sent As String = Received(3)
        ' Two equal reads show that nothing arrives after Disconnect.
        Assert.Equal(sent, Received(3))
        f.btn_Connect.PerformClick()
        Assert.NotEqual(sent, Received(3))

        f.txt_ComPort.Text = "4"
        Assert.Contains("FFF00123" & vbCr & "BBB00042" & vbCr, Received(4))
        ' After the speed changes, text must keep arriving on port 4.
        f.cmb_ComSpeed.Text = "19200"
        sent = Received(4)
        Assert.NotEqual(sent, Received(4))
        f.Close()
    End Sub
End Class
