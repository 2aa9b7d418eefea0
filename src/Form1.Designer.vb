<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.grp_TxMonitor = New System.Windows.Forms.GroupBox
        Me.txt_Config = New System.Windows.Forms.TextBox
        Me.btn_Disconnect = New System.Windows.Forms.Button
        Me.btn_Connect = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txt_ComPort = New System.Windows.Forms.TextBox
        Me.cmb_ComSpeed = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txt_DelayMs = New System.Windows.Forms.TextBox
        Me.grp_TxMonitor.SuspendLayout()
        Me.SuspendLayout()
        '
        'grp_TxMonitor
        '
        Me.grp_TxMonitor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grp_TxMonitor.Controls.Add(Me.txt_Config)
        Me.grp_TxMonitor.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grp_TxMonitor.Location = New System.Drawing.Point(5, 64)
        Me.grp_TxMonitor.Name = "grp_TxMonitor"
        Me.grp_TxMonitor.Size = New System.Drawing.Size(275, 92)
        Me.grp_TxMonitor.TabIndex = 54
        Me.grp_TxMonitor.TabStop = False
        Me.grp_TxMonitor.Text = "Slot  Cmd  Format Terminator"
        '
        'txt_Config
        '
        Me.txt_Config.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txt_Config.BackColor = System.Drawing.Color.LemonChiffon
        Me.txt_Config.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Config.Location = New System.Drawing.Point(7, 17)
        Me.txt_Config.Multiline = True
        Me.txt_Config.Name = "txt_Config"
        Me.txt_Config.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_Config.Size = New System.Drawing.Size(262, 69)
        Me.txt_Config.TabIndex = 25
        Me.txt_Config.Text = "001 FFF 00000 #13" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "002 BBB 00000 #13"
        '
        'btn_Disconnect
        '
        Me.btn_Disconnect.BackColor = System.Drawing.SystemColors.Control
        Me.btn_Disconnect.Cursor = System.Windows.Forms.Cursors.Default
        Me.btn_Disconnect.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn_Disconnect.Location = New System.Drawing.Point(198, 33)
        Me.btn_Disconnect.Name = "btn_Disconnect"
        Me.btn_Disconnect.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btn_Disconnect.Size = New System.Drawing.Size(76, 26)
        Me.btn_Disconnect.TabIndex = 57
        Me.btn_Disconnect.Text = "Disconnect"
        Me.btn_Disconnect.UseVisualStyleBackColor = False
        '
        'btn_Connect
        '
        Me.btn_Connect.BackColor = System.Drawing.SystemColors.Control
        Me.btn_Connect.Cursor = System.Windows.Forms.Cursors.Default
        Me.btn_Connect.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btn_Connect.Location = New System.Drawing.Point(198, 7)
        Me.btn_Connect.Name = "btn_Connect"
        Me.btn_Connect.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btn_Connect.Size = New System.Drawing.Size(76, 26)
        Me.btn_Connect.TabIndex = 56
        Me.btn_Connect.Text = "Connect"
        Me.btn_Connect.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 39)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 13)
        Me.Label2.TabIndex = 59
        Me.Label2.Text = "COM Speed"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(26, 13)
        Me.Label1.TabIndex = 58
        Me.Label1.Text = "Port"
        '
        'txt_ComPort
        '
        Me.txt_ComPort.Location = New System.Drawing.Point(43, 11)
        Me.txt_ComPort.Name = "txt_ComPort"
        Me.txt_ComPort.Size = New System.Drawing.Size(38, 20)
        Me.txt_ComPort.TabIndex = 60
        '
        'cmb_ComSpeed
        '
        Me.cmb_ComSpeed.DropDownHeight = 999
        Me.cmb_ComSpeed.FormattingEnabled = True
        Me.cmb_ComSpeed.IntegralHeight = False
        Me.cmb_ComSpeed.Items.AddRange(New Object() {"1200", "2400", "4800", "9600", "19200", "38400", "57600", "115200", "250000", "500000", "1000000", "1500000", "2000000"})
        Me.cmb_ComSpeed.Location = New System.Drawing.Point(78, 36)
        Me.cmb_ComSpeed.Name = "cmb_ComSpeed"
        Me.cmb_ComSpeed.Size = New System.Drawing.Size(109, 21)
        Me.cmb_ComSpeed.TabIndex = 61
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(90, 14)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 13)
        Me.Label3.TabIndex = 62
        Me.Label3.Text = "Delay (ms)"
        '
        'txt_DelayMs
        '
        Me.txt_DelayMs.Location = New System.Drawing.Point(148, 11)
        Me.txt_DelayMs.Name = "txt_DelayMs"
        Me.txt_DelayMs.Size = New System.Drawing.Size(38, 20)
        Me.txt_DelayMs.TabIndex = 63
        Me.txt_DelayMs.Text = "10"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Moccasin
        Me.ClientSize = New System.Drawing.Size(284, 161)
        Me.Controls.Add(Me.txt_DelayMs)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cmb_ComSpeed)
        Me.Controls.Add(Me.txt_ComPort)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btn_Disconnect)
        Me.Controls.Add(Me.btn_Connect)
        Me.Controls.Add(Me.grp_TxMonitor)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(300, 200)
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Pribevel SlotsToSerial"
        Me.grp_TxMonitor.ResumeLayout(False)
        Me.grp_TxMonitor.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grp_TxMonitor As System.Windows.Forms.GroupBox
    Friend WithEvents txt_Config As System.Windows.Forms.TextBox
    Public WithEvents btn_Disconnect As System.Windows.Forms.Button
    Public WithEvents btn_Connect As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txt_ComPort As System.Windows.Forms.TextBox
    Friend WithEvents cmb_ComSpeed As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txt_DelayMs As System.Windows.Forms.TextBox

End Class
