<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.txtRawKiss = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.txtHex = New System.Windows.Forms.TextBox()
        Me.txtAsciiRawValue = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmdAnalyze = New System.Windows.Forms.Button()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtPacketLen = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtAsciiShiftedValue = New System.Windows.Forms.TextBox()
        Me.lstAnalyze = New System.Windows.Forms.ListBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtAsciiShiftedString = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtConvertedPacket = New System.Windows.Forms.TextBox()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ProgramToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CommsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.lstBreakdown = New System.Windows.Forms.ListBox()
        Me.cmdOpenPort = New System.Windows.Forms.Button()
        Me.cmdClosePort = New System.Windows.Forms.Button()
        Me.ComboPorts = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtRawKiss
        '
        Me.txtRawKiss.Location = New System.Drawing.Point(12, 63)
        Me.txtRawKiss.Name = "txtRawKiss"
        Me.txtRawKiss.Size = New System.Drawing.Size(666, 20)
        Me.txtRawKiss.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 86)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "HEX Value:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(9, 182)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(92, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "ASCII Raw Value:"
        '
        'SerialPort1
        '
        Me.SerialPort1.BaudRate = 4800
        Me.SerialPort1.PortName = "COM10"
        '
        'txtHex
        '
        Me.txtHex.Location = New System.Drawing.Point(12, 102)
        Me.txtHex.Multiline = True
        Me.txtHex.Name = "txtHex"
        Me.txtHex.Size = New System.Drawing.Size(803, 77)
        Me.txtHex.TabIndex = 3
        '
        'txtAsciiRawValue
        '
        Me.txtAsciiRawValue.Location = New System.Drawing.Point(12, 198)
        Me.txtAsciiRawValue.Multiline = True
        Me.txtAsciiRawValue.Name = "txtAsciiRawValue"
        Me.txtAsciiRawValue.Size = New System.Drawing.Size(803, 73)
        Me.txtAsciiRawValue.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 47)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(93, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Raw KISS Packet"
        '
        'cmdAnalyze
        '
        Me.cmdAnalyze.Location = New System.Drawing.Point(836, 63)
        Me.cmdAnalyze.Name = "cmdAnalyze"
        Me.cmdAnalyze.Size = New System.Drawing.Size(97, 21)
        Me.cmdAnalyze.TabIndex = 6
        Me.cmdAnalyze.Text = "Analyze"
        Me.cmdAnalyze.UseVisualStyleBackColor = True
        '
        'cmdExit
        '
        Me.cmdExit.Location = New System.Drawing.Point(1046, 62)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.Size = New System.Drawing.Size(97, 21)
        Me.cmdExit.TabIndex = 7
        Me.cmdExit.Text = "Exit"
        Me.cmdExit.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(684, 66)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Packet Length:"
        '
        'txtPacketLen
        '
        Me.txtPacketLen.Location = New System.Drawing.Point(770, 63)
        Me.txtPacketLen.Name = "txtPacketLen"
        Me.txtPacketLen.Size = New System.Drawing.Size(45, 20)
        Me.txtPacketLen.TabIndex = 9
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(9, 274)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(103, 13)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "ASCII Shifted Value:"
        '
        'txtAsciiShiftedValue
        '
        Me.txtAsciiShiftedValue.Location = New System.Drawing.Point(12, 290)
        Me.txtAsciiShiftedValue.Multiline = True
        Me.txtAsciiShiftedValue.Name = "txtAsciiShiftedValue"
        Me.txtAsciiShiftedValue.Size = New System.Drawing.Size(803, 75)
        Me.txtAsciiShiftedValue.TabIndex = 11
        '
        'lstAnalyze
        '
        Me.lstAnalyze.FormattingEnabled = True
        Me.lstAnalyze.Location = New System.Drawing.Point(836, 105)
        Me.lstAnalyze.Name = "lstAnalyze"
        Me.lstAnalyze.Size = New System.Drawing.Size(307, 212)
        Me.lstAnalyze.TabIndex = 12
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(9, 368)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(103, 13)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "ASCII Shifted String:"
        '
        'txtAsciiShiftedString
        '
        Me.txtAsciiShiftedString.Location = New System.Drawing.Point(12, 384)
        Me.txtAsciiShiftedString.Multiline = True
        Me.txtAsciiShiftedString.Name = "txtAsciiShiftedString"
        Me.txtAsciiShiftedString.Size = New System.Drawing.Size(803, 79)
        Me.txtAsciiShiftedString.TabIndex = 14
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 466)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(96, 13)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "Converted Packet:"
        '
        'txtConvertedPacket
        '
        Me.txtConvertedPacket.Location = New System.Drawing.Point(12, 482)
        Me.txtConvertedPacket.Multiline = True
        Me.txtConvertedPacket.Name = "txtConvertedPacket"
        Me.txtConvertedPacket.Size = New System.Drawing.Size(803, 76)
        Me.txtConvertedPacket.TabIndex = 16
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProgramToolStripMenuItem, Me.SettingsToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1158, 24)
        Me.MenuStrip1.TabIndex = 17
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ProgramToolStripMenuItem
        '
        Me.ProgramToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitToolStripMenuItem})
        Me.ProgramToolStripMenuItem.Name = "ProgramToolStripMenuItem"
        Me.ProgramToolStripMenuItem.Size = New System.Drawing.Size(65, 20)
        Me.ProgramToolStripMenuItem.Text = "Program"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(92, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'SettingsToolStripMenuItem
        '
        Me.SettingsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CommsToolStripMenuItem})
        Me.SettingsToolStripMenuItem.Name = "SettingsToolStripMenuItem"
        Me.SettingsToolStripMenuItem.Size = New System.Drawing.Size(61, 20)
        Me.SettingsToolStripMenuItem.Text = "Settings"
        '
        'CommsToolStripMenuItem
        '
        Me.CommsToolStripMenuItem.Name = "CommsToolStripMenuItem"
        Me.CommsToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.CommsToolStripMenuItem.Text = "Comms"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'lstBreakdown
        '
        Me.lstBreakdown.FormattingEnabled = True
        Me.lstBreakdown.Location = New System.Drawing.Point(836, 343)
        Me.lstBreakdown.Name = "lstBreakdown"
        Me.lstBreakdown.Size = New System.Drawing.Size(307, 212)
        Me.lstBreakdown.TabIndex = 18
        '
        'cmdOpenPort
        '
        Me.cmdOpenPort.Location = New System.Drawing.Point(939, 39)
        Me.cmdOpenPort.Name = "cmdOpenPort"
        Me.cmdOpenPort.Size = New System.Drawing.Size(97, 21)
        Me.cmdOpenPort.TabIndex = 19
        Me.cmdOpenPort.Text = "Open Port"
        Me.cmdOpenPort.UseVisualStyleBackColor = True
        '
        'cmdClosePort
        '
        Me.cmdClosePort.Enabled = False
        Me.cmdClosePort.Location = New System.Drawing.Point(939, 63)
        Me.cmdClosePort.Name = "cmdClosePort"
        Me.cmdClosePort.Size = New System.Drawing.Size(97, 21)
        Me.cmdClosePort.TabIndex = 20
        Me.cmdClosePort.Text = "Close Port"
        Me.cmdClosePort.UseVisualStyleBackColor = True
        '
        'ComboPorts
        '
        Me.ComboPorts.FormattingEnabled = True
        Me.ComboPorts.Items.AddRange(New Object() {"SELECT PORT..."})
        Me.ComboPorts.Location = New System.Drawing.Point(836, 39)
        Me.ComboPorts.Name = "ComboPorts"
        Me.ComboPorts.Size = New System.Drawing.Size(97, 21)
        Me.ComboPorts.TabIndex = 21
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(833, 327)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(101, 13)
        Me.Label8.TabIndex = 22
        Me.Label8.Text = "Packet Breakdown:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(15, 570)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(66, 13)
        Me.Label9.TabIndex = 23
        Me.Label9.Text = "Rev: 1.0.0.2"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(99, 570)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(175, 13)
        Me.Label10.TabIndex = 24
        Me.Label10.Text = "Written By: Alex Morgan N0CALL"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1158, 590)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.ComboPorts)
        Me.Controls.Add(Me.cmdClosePort)
        Me.Controls.Add(Me.cmdOpenPort)
        Me.Controls.Add(Me.lstBreakdown)
        Me.Controls.Add(Me.txtConvertedPacket)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtAsciiShiftedString)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lstAnalyze)
        Me.Controls.Add(Me.txtAsciiShiftedValue)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtPacketLen)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.cmdAnalyze)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtAsciiRawValue)
        Me.Controls.Add(Me.txtHex)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtRawKiss)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.Text = "Packet Analyzer V1.0"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtRawKiss As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Friend WithEvents txtHex As System.Windows.Forms.TextBox
    Friend WithEvents txtAsciiRawValue As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmdAnalyze As System.Windows.Forms.Button
    Friend WithEvents cmdExit As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtPacketLen As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtAsciiShiftedValue As System.Windows.Forms.TextBox
    Friend WithEvents lstAnalyze As System.Windows.Forms.ListBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtAsciiShiftedString As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtConvertedPacket As System.Windows.Forms.TextBox
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ProgramToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CommsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents lstBreakdown As System.Windows.Forms.ListBox
    Friend WithEvents cmdOpenPort As System.Windows.Forms.Button
    Friend WithEvents cmdClosePort As System.Windows.Forms.Button
    Friend WithEvents ComboPorts As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label

End Class
