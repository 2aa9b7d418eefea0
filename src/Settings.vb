' Settings of the program, the table of lines to send, and the state that the form's handlers share.
Module Settings
    Public EventsAreEnabled As Boolean
    Public DelayMs As Integer

    ' One line of the table: Slot Cmd Format Terminator.
    Structure ConfigLine
        Dim Slot As Integer
        Dim Cmd As String
        Dim Fmt As String
        Dim Terminator As String
    End Structure
    ' The good lines of the table, sent in turn by polling.
    Public ConfigLines As ConfigLine() = {}

    Private ReadOnly ConfigFile As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SlotsToSerial_Config.txt")

    Private Function IniFile(ByVal FileName As String) As String
        If FileName = "" Then FileName = "SlotsToSerial.ini"
        Return Path.Combine(AppDomain.CurrentDomain.BaseDirectory, FileName)
    End Function

    Sub Load_INI(ByVal FileName As String)
        FileName = IniFile(FileName)
        If File.Exists(FileName) Then
            For Each s As String In File.ReadAllLines(FileName)
                Dim kv() As String = s.Split("="c)
                Select Case kv(0)
                    Case "ComPort" : Form1.txt_ComPort.Text = kv(1)
                    Case "ComSpeed" : Form1.cmb_ComSpeed.Text = kv(1)
                    Case "DelayMs" : Form1.txt_DelayMs.Text = kv(1)
                    Case "Left" : Form1.Left = CInt(kv(1))
                    Case "Top" : Form1.Top = CInt(kv(1))
                    Case "Width" : Form1.Width = CInt(kv(1))
                    Case "Height" : Form1.Height = CInt(kv(1))
                End Select
            Next
        End If
        ' The delay field's handler is not enabled yet.
        DelayMs = CInt(Val(Form1.txt_DelayMs.Text))
    End Sub

    Sub Save_INI(ByVal FileName As String)
        File.WriteAllLines(IniFile(FileName), New String() { _
            "ComPort=" & Form1.txt_ComPort.Text, _
            "ComSpeed=" & Form1.cmb_ComSpeed.Text, _
            "DelayMs=" & Form1.txt_DelayMs.Text, _
            "Left=" & Form1.Left, _
            "Top=" & Form1.Top, _
            "Width=" & Form1.Width, _
            "Height=" & Form1.Height})
    End Sub

    Sub Load_Config()
        If File.Exists(ConfigFile) Then Form1.txt_Config.Text = File.ReadAllText(ConfigFile)
    End Sub

    Sub Save_Config()
        File.WriteAllText(ConfigFile, Form1.txt_Config.Text)
    End Sub

    Sub Decode_Config()
        ' Lines being typed, or with a bad slot or fields missing, are skipped.
        Dim Lines As New List(Of ConfigLine)
        For Each s As String In Form1.txt_Config.Lines
            Dim f() As String = s.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
            Dim cl As ConfigLine
            If f.Length >= 4 AndAlso Integer.TryParse(f(0), cl.Slot) AndAlso cl.Slot >= 0 AndAlso cl.Slot < SlotCount Then
                cl.Cmd = f(1)
                cl.Fmt = f(2)
                cl.Terminator = f(3).Replace("#13", vbCr)
                Lines.Add(cl)
            End If
        Next
        ConfigLines = Lines.ToArray
    End Sub

    Function AppTitleAndVersion(ByVal Title As String) As String
        Return Title & " " & GetType(Form1).Assembly.GetName().Version.ToString
    End Function
End Module
