<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormMain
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormMain))
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.CheckBoxRTS = New System.Windows.Forms.CheckBox()
        Me.CheckBoxDTR = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ButtonClearHist = New System.Windows.Forms.Button()
        Me.ButtonClearSend = New System.Windows.Forms.Button()
        Me.RadioButtonNone = New System.Windows.Forms.RadioButton()
        Me.RadioButtonCRLF = New System.Windows.Forms.RadioButton()
        Me.RadioButtonLF = New System.Windows.Forms.RadioButton()
        Me.RadioButtonCR = New System.Windows.Forms.RadioButton()
        Me.ButtonSendControl = New System.Windows.Forms.Button()
        Me.ButtonSendRepeat = New System.Windows.Forms.Button()
        Me.ComboBoxDelay = New System.Windows.Forms.ComboBox()
        Me.CheckBoxShowH = New System.Windows.Forms.CheckBox()
        Me.CheckBoxShowN = New System.Windows.Forms.CheckBox()
        Me.CheckBoxShow = New System.Windows.Forms.CheckBox()
        Me.CheckBoxLoopBack = New System.Windows.Forms.CheckBox()
        Me.CheckBoxAutoNewline = New System.Windows.Forms.CheckBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.RefreshToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CreateDesktopShortcutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ButtonCom = New System.Windows.Forms.Button()
        Me.LabelCom = New System.Windows.Forms.Label()
        Me.ComboBoxBaud = New System.Windows.Forms.ComboBox()
        Me.LabelBaud = New System.Windows.Forms.Label()
        Me.ComboBoxParity = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ComboBoxFlow = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LabelRec = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ComboBoxCmd = New System.Windows.Forms.ComboBox()
        Me.TextBoxSend = New System.Windows.Forms.TextBox()
        Me.ButtonSend = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.ComboBoxControl = New System.Windows.Forms.ComboBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.CheckBoxErrorStop = New System.Windows.Forms.CheckBox()
        Me.ButtonQueueTestMsg = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.LabelPin = New System.Windows.Forms.Label()
        Me.LabelSig = New System.Windows.Forms.Label()
        Me.TextBoxRec = New System.Windows.Forms.TextBox()
        Me.ButtonClearRec = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.LabelError = New System.Windows.Forms.Label()
        Me.LabelCnt = New System.Windows.Forms.Label()
        Me.LabelTx = New System.Windows.Forms.Label()
        Me.TimerTXlight = New System.Windows.Forms.Timer(Me.components)
        Me.LabelDataBits = New System.Windows.Forms.Label()
        Me.LabelStopBits = New System.Windows.Forms.Label()
        Me.ComboBoxDataBits = New System.Windows.Forms.ComboBox()
        Me.ComboBoxStopBits = New System.Windows.Forms.ComboBox()
        Me.CheckBoxAutoCRLF = New System.Windows.Forms.CheckBox()
        Me.MenuStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'SerialPort1
        '
        Me.SerialPort1.ReadTimeout = 10000
        '
        'ListBox1
        '
        Me.ListBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListBox1.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.ListBox1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(462, 28)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(302, 69)
        Me.ListBox1.TabIndex = 1
        '
        'CheckBoxRTS
        '
        Me.CheckBoxRTS.AutoSize = True
        Me.CheckBoxRTS.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxRTS.Location = New System.Drawing.Point(218, 79)
        Me.CheckBoxRTS.Name = "CheckBoxRTS"
        Me.CheckBoxRTS.Size = New System.Drawing.Size(50, 17)
        Me.CheckBoxRTS.TabIndex = 33
        Me.CheckBoxRTS.Text = "RTS"
        Me.ToolTip1.SetToolTip(Me.CheckBoxRTS, "RTS Request To Send")
        Me.CheckBoxRTS.UseVisualStyleBackColor = True
        '
        'CheckBoxDTR
        '
        Me.CheckBoxDTR.AutoSize = True
        Me.CheckBoxDTR.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxDTR.Location = New System.Drawing.Point(276, 79)
        Me.CheckBoxDTR.Name = "CheckBoxDTR"
        Me.CheckBoxDTR.Size = New System.Drawing.Size(84, 17)
        Me.CheckBoxDTR.TabIndex = 32
        Me.CheckBoxDTR.Text = "DSR/DTR"
        Me.ToolTip1.SetToolTip(Me.CheckBoxDTR, "Data Set Ready/Data Terminal Ready (DSR/DTR) handshaking")
        Me.CheckBoxDTR.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(21, 23)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(98, 14)
        Me.Label4.TabIndex = 34
        Me.Label4.Text = "Termination = "
        Me.ToolTip1.SetToolTip(Me.Label4, "Character(s) to send after the text")
        '
        'ButtonClearHist
        '
        Me.ButtonClearHist.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonClearHist.Location = New System.Drawing.Point(395, 78)
        Me.ButtonClearHist.Name = "ButtonClearHist"
        Me.ButtonClearHist.Size = New System.Drawing.Size(70, 22)
        Me.ButtonClearHist.TabIndex = 33
        Me.ButtonClearHist.Text = "Clear"
        Me.ToolTip1.SetToolTip(Me.ButtonClearHist, "Clear send history")
        Me.ButtonClearHist.UseVisualStyleBackColor = True
        '
        'ButtonClearSend
        '
        Me.ButtonClearSend.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonClearSend.Location = New System.Drawing.Point(395, 50)
        Me.ButtonClearSend.Name = "ButtonClearSend"
        Me.ButtonClearSend.Size = New System.Drawing.Size(70, 22)
        Me.ButtonClearSend.TabIndex = 31
        Me.ButtonClearSend.Text = "Clear"
        Me.ToolTip1.SetToolTip(Me.ButtonClearSend, "Clear text")
        Me.ButtonClearSend.UseVisualStyleBackColor = True
        '
        'RadioButtonNone
        '
        Me.RadioButtonNone.AutoSize = True
        Me.RadioButtonNone.Checked = True
        Me.RadioButtonNone.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonNone.Location = New System.Drawing.Point(125, 22)
        Me.RadioButtonNone.Name = "RadioButtonNone"
        Me.RadioButtonNone.Size = New System.Drawing.Size(58, 17)
        Me.RadioButtonNone.TabIndex = 29
        Me.RadioButtonNone.TabStop = True
        Me.RadioButtonNone.Text = "None"
        Me.ToolTip1.SetToolTip(Me.RadioButtonNone, "Do not add to send")
        Me.RadioButtonNone.UseVisualStyleBackColor = True
        '
        'RadioButtonCRLF
        '
        Me.RadioButtonCRLF.AutoSize = True
        Me.RadioButtonCRLF.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonCRLF.Location = New System.Drawing.Point(295, 22)
        Me.RadioButtonCRLF.Name = "RadioButtonCRLF"
        Me.RadioButtonCRLF.Size = New System.Drawing.Size(56, 17)
        Me.RadioButtonCRLF.TabIndex = 28
        Me.RadioButtonCRLF.Text = "CRLF"
        Me.ToolTip1.SetToolTip(Me.RadioButtonCRLF, "Add CRLF to send")
        Me.RadioButtonCRLF.UseVisualStyleBackColor = True
        '
        'RadioButtonLF
        '
        Me.RadioButtonLF.AutoSize = True
        Me.RadioButtonLF.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonLF.Location = New System.Drawing.Point(245, 22)
        Me.RadioButtonLF.Name = "RadioButtonLF"
        Me.RadioButtonLF.Size = New System.Drawing.Size(40, 17)
        Me.RadioButtonLF.TabIndex = 27
        Me.RadioButtonLF.Text = "LF"
        Me.ToolTip1.SetToolTip(Me.RadioButtonLF, "Add LF to send")
        Me.RadioButtonLF.UseVisualStyleBackColor = True
        '
        'RadioButtonCR
        '
        Me.RadioButtonCR.AutoSize = True
        Me.RadioButtonCR.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonCR.Location = New System.Drawing.Point(191, 22)
        Me.RadioButtonCR.Name = "RadioButtonCR"
        Me.RadioButtonCR.Size = New System.Drawing.Size(41, 17)
        Me.RadioButtonCR.TabIndex = 26
        Me.RadioButtonCR.Text = "CR"
        Me.ToolTip1.SetToolTip(Me.RadioButtonCR, "Add CR to send")
        Me.RadioButtonCR.UseVisualStyleBackColor = True
        '
        'ButtonSendControl
        '
        Me.ButtonSendControl.Enabled = False
        Me.ButtonSendControl.Location = New System.Drawing.Point(7, 20)
        Me.ButtonSendControl.Name = "ButtonSendControl"
        Me.ButtonSendControl.Size = New System.Drawing.Size(70, 22)
        Me.ButtonSendControl.TabIndex = 29
        Me.ButtonSendControl.Text = "Send"
        Me.ToolTip1.SetToolTip(Me.ButtonSendControl, "Send Control character")
        Me.ButtonSendControl.UseVisualStyleBackColor = True
        '
        'ButtonSendRepeat
        '
        Me.ButtonSendRepeat.Enabled = False
        Me.ButtonSendRepeat.Location = New System.Drawing.Point(7, 20)
        Me.ButtonSendRepeat.Name = "ButtonSendRepeat"
        Me.ButtonSendRepeat.Size = New System.Drawing.Size(70, 22)
        Me.ButtonSendRepeat.TabIndex = 37
        Me.ButtonSendRepeat.Text = "Send"
        Me.ToolTip1.SetToolTip(Me.ButtonSendRepeat, "Repeat sending with delay")
        Me.ButtonSendRepeat.UseVisualStyleBackColor = True
        '
        'ComboBoxDelay
        '
        Me.ComboBoxDelay.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxDelay.FormattingEnabled = True
        Me.ComboBoxDelay.Location = New System.Drawing.Point(84, 20)
        Me.ComboBoxDelay.MaxDropDownItems = 10
        Me.ComboBoxDelay.Name = "ComboBoxDelay"
        Me.ComboBoxDelay.Size = New System.Drawing.Size(54, 22)
        Me.ComboBoxDelay.TabIndex = 36
        Me.ToolTip1.SetToolTip(Me.ComboBoxDelay, "Repeat send delay in seconds")
        '
        'CheckBoxShowH
        '
        Me.CheckBoxShowH.AutoSize = True
        Me.CheckBoxShowH.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxShowH.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.CheckBoxShowH.Location = New System.Drawing.Point(213, 20)
        Me.CheckBoxShowH.Name = "CheckBoxShowH"
        Me.CheckBoxShowH.Size = New System.Drawing.Size(147, 17)
        Me.CheckBoxShowH.TabIndex = 48
        Me.CheckBoxShowH.Text = "Control as Hex < >"
        Me.ToolTip1.SetToolTip(Me.CheckBoxShowH, "Shows control characters as Hexadecimal numbers within <>")
        Me.CheckBoxShowH.UseVisualStyleBackColor = True
        '
        'CheckBoxShowN
        '
        Me.CheckBoxShowN.AutoSize = True
        Me.CheckBoxShowN.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxShowN.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.CheckBoxShowN.Location = New System.Drawing.Point(375, 20)
        Me.CheckBoxShowN.Name = "CheckBoxShowN"
        Me.CheckBoxShowN.Size = New System.Drawing.Size(168, 17)
        Me.CheckBoxShowN.TabIndex = 47
        Me.CheckBoxShowN.Text = "Control as Decimal [ ]"
        Me.ToolTip1.SetToolTip(Me.CheckBoxShowN, "Shows control characters as decimal numbers within []")
        Me.CheckBoxShowN.UseVisualStyleBackColor = True
        '
        'CheckBoxShow
        '
        Me.CheckBoxShow.AutoSize = True
        Me.CheckBoxShow.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxShow.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.CheckBoxShow.Location = New System.Drawing.Point(15, 20)
        Me.CheckBoxShow.Name = "CheckBoxShow"
        Me.CheckBoxShow.Size = New System.Drawing.Size(187, 17)
        Me.CheckBoxShow.TabIndex = 46
        Me.CheckBoxShow.Text = "Control as Characters ( )"
        Me.ToolTip1.SetToolTip(Me.CheckBoxShow, "Shows control characters within ()")
        Me.CheckBoxShow.UseVisualStyleBackColor = True
        '
        'CheckBoxLoopBack
        '
        Me.CheckBoxLoopBack.AutoSize = True
        Me.CheckBoxLoopBack.Location = New System.Drawing.Point(11, 48)
        Me.CheckBoxLoopBack.Name = "CheckBoxLoopBack"
        Me.CheckBoxLoopBack.Size = New System.Drawing.Size(88, 17)
        Me.CheckBoxLoopBack.TabIndex = 42
        Me.CheckBoxLoopBack.Text = "Loopback"
        Me.ToolTip1.SetToolTip(Me.CheckBoxLoopBack, "COM port has loopback connector")
        Me.CheckBoxLoopBack.UseVisualStyleBackColor = True
        '
        'CheckBoxAutoNewline
        '
        Me.CheckBoxAutoNewline.AutoSize = True
        Me.CheckBoxAutoNewline.Location = New System.Drawing.Point(7, 105)
        Me.CheckBoxAutoNewline.Name = "CheckBoxAutoNewline"
        Me.CheckBoxAutoNewline.Size = New System.Drawing.Size(191, 17)
        Me.CheckBoxAutoNewline.TabIndex = 52
        Me.CheckBoxAutoNewline.Text = "New Line after each Send"
        Me.ToolTip1.SetToolTip(Me.CheckBoxAutoNewline, "Display Received Data on a new line after each Send.")
        Me.CheckBoxAutoNewline.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Interval = 20
        '
        'Timer2
        '
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RefreshToolStripMenuItem, Me.CreateDesktopShortcutToolStripMenuItem, Me.QuitToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(7, 2, 0, 2)
        Me.MenuStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.MenuStrip1.ShowItemToolTips = True
        Me.MenuStrip1.Size = New System.Drawing.Size(768, 24)
        Me.MenuStrip1.TabIndex = 5
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'RefreshToolStripMenuItem
        '
        Me.RefreshToolStripMenuItem.Name = "RefreshToolStripMenuItem"
        Me.RefreshToolStripMenuItem.Size = New System.Drawing.Size(167, 20)
        Me.RefreshToolStripMenuItem.Text = "Refresh_Com_Port_List"
        Me.RefreshToolStripMenuItem.ToolTipText = "Rescan system comm ports"
        '
        'CreateDesktopShortcutToolStripMenuItem
        '
        Me.CreateDesktopShortcutToolStripMenuItem.Name = "CreateDesktopShortcutToolStripMenuItem"
        Me.CreateDesktopShortcutToolStripMenuItem.Size = New System.Drawing.Size(71, 20)
        Me.CreateDesktopShortcutToolStripMenuItem.Text = "Desktop"
        Me.CreateDesktopShortcutToolStripMenuItem.ToolTipText = "Create shortcut on desktop for this program"
        '
        'QuitToolStripMenuItem
        '
        Me.QuitToolStripMenuItem.Name = "QuitToolStripMenuItem"
        Me.QuitToolStripMenuItem.Padding = New System.Windows.Forms.Padding(8, 0, 4, 0)
        Me.QuitToolStripMenuItem.Size = New System.Drawing.Size(49, 20)
        Me.QuitToolStripMenuItem.Text = "Quit"
        Me.QuitToolStripMenuItem.ToolTipText = "Exit without saving settings"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.ExitToolStripMenuItem.Text = "Exit"
        Me.ExitToolStripMenuItem.ToolTipText = "Save setting then exit"
        '
        'ButtonCom
        '
        Me.ButtonCom.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonCom.Location = New System.Drawing.Point(10, 71)
        Me.ButtonCom.Name = "ButtonCom"
        Me.ButtonCom.Size = New System.Drawing.Size(85, 25)
        Me.ButtonCom.TabIndex = 8
        Me.ButtonCom.Text = "Open"
        Me.ButtonCom.UseVisualStyleBackColor = True
        '
        'LabelCom
        '
        Me.LabelCom.BackColor = System.Drawing.Color.Teal
        Me.LabelCom.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCom.ForeColor = System.Drawing.Color.White
        Me.LabelCom.Location = New System.Drawing.Point(12, 44)
        Me.LabelCom.Name = "LabelCom"
        Me.LabelCom.Padding = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.LabelCom.Size = New System.Drawing.Size(80, 20)
        Me.LabelCom.TabIndex = 9
        Me.LabelCom.Text = "COM255"
        Me.LabelCom.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ComboBoxBaud
        '
        Me.ComboBoxBaud.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxBaud.FormattingEnabled = True
        Me.ComboBoxBaud.Location = New System.Drawing.Point(106, 44)
        Me.ComboBoxBaud.MaxDropDownItems = 15
        Me.ComboBoxBaud.Name = "ComboBoxBaud"
        Me.ComboBoxBaud.Size = New System.Drawing.Size(78, 22)
        Me.ComboBoxBaud.TabIndex = 11
        '
        'LabelBaud
        '
        Me.LabelBaud.AutoSize = True
        Me.LabelBaud.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBaud.Location = New System.Drawing.Point(111, 28)
        Me.LabelBaud.Name = "LabelBaud"
        Me.LabelBaud.Size = New System.Drawing.Size(66, 13)
        Me.LabelBaud.TabIndex = 10
        Me.LabelBaud.Text = "Baud Rate"
        '
        'ComboBoxParity
        '
        Me.ComboBoxParity.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxParity.FormattingEnabled = True
        Me.ComboBoxParity.Location = New System.Drawing.Point(190, 44)
        Me.ComboBoxParity.MaxDropDownItems = 5
        Me.ComboBoxParity.Name = "ComboBoxParity"
        Me.ComboBoxParity.Size = New System.Drawing.Size(78, 22)
        Me.ComboBoxParity.TabIndex = 13
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(207, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 13)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "Parity"
        '
        'ComboBoxFlow
        '
        Me.ComboBoxFlow.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxFlow.FormattingEnabled = True
        Me.ComboBoxFlow.Location = New System.Drawing.Point(274, 44)
        Me.ComboBoxFlow.MaxDropDownItems = 3
        Me.ComboBoxFlow.Name = "ComboBoxFlow"
        Me.ComboBoxFlow.Size = New System.Drawing.Size(89, 22)
        Me.ComboBoxFlow.TabIndex = 15
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(278, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(78, 13)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "Flow Control"
        '
        'LabelRec
        '
        Me.LabelRec.AutoSize = True
        Me.LabelRec.BackColor = System.Drawing.SystemColors.Control
        Me.LabelRec.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelRec.ForeColor = System.Drawing.Color.ForestGreen
        Me.LabelRec.Location = New System.Drawing.Point(144, 78)
        Me.LabelRec.Name = "LabelRec"
        Me.LabelRec.Size = New System.Drawing.Size(27, 16)
        Me.LabelRec.TabIndex = 34
        Me.LabelRec.Text = "RX"
        Me.LabelRec.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CheckBoxAutoCRLF)
        Me.GroupBox1.Controls.Add(Me.CheckBoxAutoNewline)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.ButtonClearHist)
        Me.GroupBox1.Controls.Add(Me.ComboBoxCmd)
        Me.GroupBox1.Controls.Add(Me.ButtonClearSend)
        Me.GroupBox1.Controls.Add(Me.TextBoxSend)
        Me.GroupBox1.Controls.Add(Me.RadioButtonNone)
        Me.GroupBox1.Controls.Add(Me.RadioButtonCRLF)
        Me.GroupBox1.Controls.Add(Me.RadioButtonLF)
        Me.GroupBox1.Controls.Add(Me.RadioButtonCR)
        Me.GroupBox1.Controls.Add(Me.ButtonSend)
        Me.GroupBox1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox1.Location = New System.Drawing.Point(5, 103)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(474, 128)
        Me.GroupBox1.TabIndex = 38
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Send text"
        '
        'ComboBoxCmd
        '
        Me.ComboBoxCmd.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxCmd.FormattingEnabled = True
        Me.ComboBoxCmd.Location = New System.Drawing.Point(7, 78)
        Me.ComboBoxCmd.Name = "ComboBoxCmd"
        Me.ComboBoxCmd.Size = New System.Drawing.Size(381, 24)
        Me.ComboBoxCmd.TabIndex = 32
        '
        'TextBoxSend
        '
        Me.TextBoxSend.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxSend.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxSend.Location = New System.Drawing.Point(7, 50)
        Me.TextBoxSend.Name = "TextBoxSend"
        Me.TextBoxSend.Size = New System.Drawing.Size(381, 22)
        Me.TextBoxSend.TabIndex = 30
        '
        'ButtonSend
        '
        Me.ButtonSend.Enabled = False
        Me.ButtonSend.Location = New System.Drawing.Point(395, 15)
        Me.ButtonSend.Name = "ButtonSend"
        Me.ButtonSend.Size = New System.Drawing.Size(70, 25)
        Me.ButtonSend.TabIndex = 24
        Me.ButtonSend.Text = "Send"
        Me.ButtonSend.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.ComboBoxControl)
        Me.GroupBox3.Controls.Add(Me.ButtonSendControl)
        Me.GroupBox3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBox3.Location = New System.Drawing.Point(492, 181)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(272, 50)
        Me.GroupBox3.TabIndex = 47
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Send control"
        '
        'ComboBoxControl
        '
        Me.ComboBoxControl.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxControl.FormattingEnabled = True
        Me.ComboBoxControl.Location = New System.Drawing.Point(84, 20)
        Me.ComboBoxControl.MaxDropDownItems = 20
        Me.ComboBoxControl.Name = "ComboBoxControl"
        Me.ComboBoxControl.Size = New System.Drawing.Size(109, 22)
        Me.ComboBoxControl.TabIndex = 30
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.CheckBoxErrorStop)
        Me.GroupBox2.Controls.Add(Me.CheckBoxLoopBack)
        Me.GroupBox2.Controls.Add(Me.ButtonQueueTestMsg)
        Me.GroupBox2.Controls.Add(Me.ButtonSendRepeat)
        Me.GroupBox2.Controls.Add(Me.ComboBoxDelay)
        Me.GroupBox2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(492, 103)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(272, 72)
        Me.GroupBox2.TabIndex = 46
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Send Test message"
        '
        'CheckBoxErrorStop
        '
        Me.CheckBoxErrorStop.AutoSize = True
        Me.CheckBoxErrorStop.Checked = True
        Me.CheckBoxErrorStop.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxErrorStop.Location = New System.Drawing.Point(152, 48)
        Me.CheckBoxErrorStop.Name = "CheckBoxErrorStop"
        Me.CheckBoxErrorStop.Size = New System.Drawing.Size(113, 17)
        Me.CheckBoxErrorStop.TabIndex = 43
        Me.CheckBoxErrorStop.Text = "Stop on error"
        Me.CheckBoxErrorStop.UseVisualStyleBackColor = True
        '
        'ButtonQueueTestMsg
        '
        Me.ButtonQueueTestMsg.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonQueueTestMsg.Location = New System.Drawing.Point(146, 20)
        Me.ButtonQueueTestMsg.Name = "ButtonQueueTestMsg"
        Me.ButtonQueueTestMsg.Size = New System.Drawing.Size(119, 22)
        Me.ButtonQueueTestMsg.TabIndex = 41
        Me.ButtonQueueTestMsg.Text = "Queue Message"
        Me.ButtonQueueTestMsg.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.LabelPin)
        Me.GroupBox4.Controls.Add(Me.LabelSig)
        Me.GroupBox4.Controls.Add(Me.TextBoxRec)
        Me.GroupBox4.Controls.Add(Me.CheckBoxShowH)
        Me.GroupBox4.Controls.Add(Me.CheckBoxShowN)
        Me.GroupBox4.Controls.Add(Me.CheckBoxShow)
        Me.GroupBox4.Controls.Add(Me.ButtonClearRec)
        Me.GroupBox4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.GroupBox4.Location = New System.Drawing.Point(5, 262)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(759, 252)
        Me.GroupBox4.TabIndex = 48
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Received data"
        '
        'LabelPin
        '
        Me.LabelPin.AutoSize = True
        Me.LabelPin.Location = New System.Drawing.Point(559, 28)
        Me.LabelPin.Name = "LabelPin"
        Me.LabelPin.Size = New System.Drawing.Size(27, 13)
        Me.LabelPin.TabIndex = 51
        Me.LabelPin.Text = "Pin"
        '
        'LabelSig
        '
        Me.LabelSig.AutoSize = True
        Me.LabelSig.Location = New System.Drawing.Point(559, 13)
        Me.LabelSig.Name = "LabelSig"
        Me.LabelSig.Size = New System.Drawing.Size(50, 13)
        Me.LabelSig.TabIndex = 50
        Me.LabelSig.Text = "Closed"
        '
        'TextBoxRec
        '
        Me.TextBoxRec.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBoxRec.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxRec.Location = New System.Drawing.Point(7, 44)
        Me.TextBoxRec.Multiline = True
        Me.TextBoxRec.Name = "TextBoxRec"
        Me.TextBoxRec.ReadOnly = True
        Me.TextBoxRec.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBoxRec.Size = New System.Drawing.Size(746, 202)
        Me.TextBoxRec.TabIndex = 49
        '
        'ButtonClearRec
        '
        Me.ButtonClearRec.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonClearRec.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ButtonClearRec.Location = New System.Drawing.Point(699, 15)
        Me.ButtonClearRec.Name = "ButtonClearRec"
        Me.ButtonClearRec.Size = New System.Drawing.Size(52, 22)
        Me.ButtonClearRec.TabIndex = 45
        Me.ButtonClearRec.Text = "Clear"
        Me.ButtonClearRec.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(20, 28)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(61, 13)
        Me.Label3.TabIndex = 49
        Me.Label3.Text = "Com Port"
        '
        'Timer3
        '
        Me.Timer3.Interval = 500
        '
        'LabelError
        '
        Me.LabelError.AutoSize = True
        Me.LabelError.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelError.ForeColor = System.Drawing.Color.DarkRed
        Me.LabelError.Location = New System.Drawing.Point(111, 246)
        Me.LabelError.Name = "LabelError"
        Me.LabelError.Size = New System.Drawing.Size(103, 13)
        Me.LabelError.TabIndex = 50
        Me.LabelError.Text = "Error message"
        '
        'LabelCnt
        '
        Me.LabelCnt.AutoSize = True
        Me.LabelCnt.BackColor = System.Drawing.SystemColors.Control
        Me.LabelCnt.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCnt.ForeColor = System.Drawing.Color.DarkGreen
        Me.LabelCnt.Location = New System.Drawing.Point(452, 243)
        Me.LabelCnt.Name = "LabelCnt"
        Me.LabelCnt.Size = New System.Drawing.Size(17, 16)
        Me.LabelCnt.TabIndex = 51
        Me.LabelCnt.Text = "0"
        Me.LabelCnt.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LabelTx
        '
        Me.LabelTx.AutoSize = True
        Me.LabelTx.BackColor = System.Drawing.SystemColors.Control
        Me.LabelTx.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTx.ForeColor = System.Drawing.Color.Red
        Me.LabelTx.Location = New System.Drawing.Point(111, 78)
        Me.LabelTx.Name = "LabelTx"
        Me.LabelTx.Size = New System.Drawing.Size(26, 16)
        Me.LabelTx.TabIndex = 52
        Me.LabelTx.Text = "TX"
        Me.LabelTx.Visible = False
        '
        'TimerTXlight
        '
        Me.TimerTXlight.Interval = 250
        '
        'LabelDataBits
        '
        Me.LabelDataBits.AutoSize = True
        Me.LabelDataBits.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDataBits.Location = New System.Drawing.Point(377, 28)
        Me.LabelDataBits.Name = "LabelDataBits"
        Me.LabelDataBits.Size = New System.Drawing.Size(28, 13)
        Me.LabelDataBits.TabIndex = 53
        Me.LabelDataBits.Text = "Bits"
        '
        'LabelStopBits
        '
        Me.LabelStopBits.AutoSize = True
        Me.LabelStopBits.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelStopBits.Location = New System.Drawing.Point(416, 28)
        Me.LabelStopBits.Name = "LabelStopBits"
        Me.LabelStopBits.Size = New System.Drawing.Size(33, 13)
        Me.LabelStopBits.TabIndex = 54
        Me.LabelStopBits.Text = "Stop"
        '
        'ComboBoxDataBits
        '
        Me.ComboBoxDataBits.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxDataBits.FormattingEnabled = True
        Me.ComboBoxDataBits.Location = New System.Drawing.Point(369, 44)
        Me.ComboBoxDataBits.MaxDropDownItems = 5
        Me.ComboBoxDataBits.Name = "ComboBoxDataBits"
        Me.ComboBoxDataBits.Size = New System.Drawing.Size(36, 22)
        Me.ComboBoxDataBits.TabIndex = 55
        '
        'ComboBoxStopBits
        '
        Me.ComboBoxStopBits.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBoxStopBits.FormattingEnabled = True
        Me.ComboBoxStopBits.Location = New System.Drawing.Point(411, 44)
        Me.ComboBoxStopBits.MaxDropDownItems = 5
        Me.ComboBoxStopBits.Name = "ComboBoxStopBits"
        Me.ComboBoxStopBits.Size = New System.Drawing.Size(45, 22)
        Me.ComboBoxStopBits.TabIndex = 56
        '
        'CheckBoxAutoCRLF
        '
        Me.CheckBoxAutoCRLF.AutoSize = True
        Me.CheckBoxAutoCRLF.Location = New System.Drawing.Point(222, 105)
        Me.CheckBoxAutoCRLF.Name = "CheckBoxAutoCRLF"
        Me.CheckBoxAutoCRLF.Size = New System.Drawing.Size(183, 17)
        Me.CheckBoxAutoCRLF.TabIndex = 53
        Me.CheckBoxAutoCRLF.Text = "LF added to CR received"
        Me.ToolTip1.SetToolTip(Me.CheckBoxAutoCRLF, "Display Received Data <CR> as <CR><LF>")
        Me.CheckBoxAutoCRLF.UseVisualStyleBackColor = True
        '
        'FormMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(768, 520)
        Me.Controls.Add(Me.ComboBoxStopBits)
        Me.Controls.Add(Me.ComboBoxDataBits)
        Me.Controls.Add(Me.LabelStopBits)
        Me.Controls.Add(Me.LabelDataBits)
        Me.Controls.Add(Me.LabelTx)
        Me.Controls.Add(Me.LabelCnt)
        Me.Controls.Add(Me.LabelError)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.LabelRec)
        Me.Controls.Add(Me.CheckBoxRTS)
        Me.Controls.Add(Me.CheckBoxDTR)
        Me.Controls.Add(Me.ComboBoxFlow)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ComboBoxParity)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ComboBoxBaud)
        Me.Controls.Add(Me.LabelBaud)
        Me.Controls.Add(Me.LabelCom)
        Me.Controls.Add(Me.ButtonCom)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Location", My.MySettings.Default, "MainFormLocation", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = My.MySettings.Default.MainFormLocation
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "FormMain"
        Me.Text = "Show and Test Com Ports"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents SerialPort1 As System.IO.Ports.SerialPort
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RefreshToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QuitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ButtonCom As System.Windows.Forms.Button
    Friend WithEvents LabelCom As System.Windows.Forms.Label
    Friend WithEvents ComboBoxBaud As System.Windows.Forms.ComboBox
    Friend WithEvents LabelBaud As System.Windows.Forms.Label
    Friend WithEvents ComboBoxParity As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxFlow As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CheckBoxRTS As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxDTR As System.Windows.Forms.CheckBox
    Friend WithEvents LabelRec As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ButtonClearHist As System.Windows.Forms.Button
    Friend WithEvents ComboBoxCmd As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonClearSend As System.Windows.Forms.Button
    Friend WithEvents TextBoxSend As System.Windows.Forms.TextBox
    Friend WithEvents RadioButtonNone As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonCRLF As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonLF As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonCR As System.Windows.Forms.RadioButton
    Friend WithEvents ButtonSend As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBoxControl As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonSendControl As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonQueueTestMsg As System.Windows.Forms.Button
    Friend WithEvents ButtonSendRepeat As System.Windows.Forms.Button
    Friend WithEvents ComboBoxDelay As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBoxRec As System.Windows.Forms.TextBox
    Friend WithEvents CheckBoxShowH As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxShowN As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxShow As System.Windows.Forms.CheckBox
    Friend WithEvents ButtonClearRec As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CreateDesktopShortcutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents LabelSig As System.Windows.Forms.Label
    Friend WithEvents LabelPin As System.Windows.Forms.Label
    Friend WithEvents CheckBoxLoopBack As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxErrorStop As System.Windows.Forms.CheckBox
    Friend WithEvents LabelError As System.Windows.Forms.Label
    Friend WithEvents LabelCnt As System.Windows.Forms.Label
    Friend WithEvents LabelTx As System.Windows.Forms.Label
    Friend WithEvents TimerTXlight As System.Windows.Forms.Timer
    Friend WithEvents LabelDataBits As System.Windows.Forms.Label
    Friend WithEvents LabelStopBits As System.Windows.Forms.Label
    Friend WithEvents ComboBoxDataBits As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxStopBits As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBoxAutoNewline As CheckBox
    Friend WithEvents CheckBoxAutoCRLF As CheckBox
End Class
