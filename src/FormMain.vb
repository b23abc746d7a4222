Imports System.IO.Ports
Imports System.Management

Public Class FormMain

    Dim Ports() As String = IO.Ports.SerialPort.GetPortNames()      ' Available physical Com ports
    Dim Port As String                  ' Current Com port
    Dim BaudItems As Integer            ' Number of Baud rates to display

    Dim RecData As String               ' These variables hold the received characters with
    Dim FcData As String                '    control characters within (), decimal numbers within [],
    Dim FdData As String                '    hexadecimal numbers within <> and
    Dim FhData As String                '    combinations of these encodings
    Dim FcdhData As String              ' Combined c, d, and h
    Dim FcdData As String               ' Combined c and d
    Dim FchData As String               ' Combined c and h
    Dim FdhData As String               ' Combined d and h
    Dim UData As String                 ' Unmodified received characters

    Dim Term As String = ""             ' None selected is the default

    ''' <summary>
    ''' Index 32 holds DEL because code 127 cannot be used as an index into a 33-entry array.
    ''' </summary>
    Dim Ctrl(32) As String   ' ASCII encodings (all others get <chr>)
    Dim SendChanged As Boolean = False  ' True if text newly entered
    Dim SetHist As Boolean = False      ' True if Send history list changed not by user
    Dim SaveOnExit As Boolean = True    ' Normally save settings on exit
    Dim SigPin As Integer               ' Last changed serial pin
    Dim SigName As String               ' Name of the last changed serial pin
    Dim TestMsg As String               ' Message sent repeatedly
    Dim Cnt As Integer = 0 ' Sent loop cycle and receive packet count
    Dim R As String = ""                ' String of characters included in display
    Dim LoopSent As Boolean = False     ' Looopback send 

    Private Sub FormMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Resets a saved position with a negative coordinate to the screen origin.
        If Me.Location.X < 0 Or Me.Location.Y < 0 Then Me.Location = New Point(0, 0)

        Me.Text = Me.Text & " - v" & _
         My.Application.Info.Version.Major.ToString & _
         "." & My.Application.Info.Version.Minor.ToString

        ' NeedUpgrade stays True until SaveSettings clears it, so Upgrade runs on every start
        ' until the first save.
        If My.Settings.NeedUpgrade Then
            My.Settings.Upgrade()
        End If

        If My.Settings.MainFormHeight > 0 Then Me.Height = My.Settings.MainFormHeight
        If My.Settings.MainFormWidth > 0 Then Me.Width = My.Settings.MainFormWidth

        Ctrl(0) = "(NUL)"
        Ctrl(1) = "(SOH)"   ' Defined as ASCII Control characters
        Ctrl(2) = "(STX)"
        Ctrl(3) = "(ETX)"
        Ctrl(4) = "(EOT)"
        Ctrl(5) = "(ENQ)"
        Ctrl(6) = "(ACK)"
        Ctrl(7) = "(BEL)"
        Ctrl(8) = "(BS)"
        Ctrl(9) = "(TAB)"
        Ctrl(10) = "(LF)"         ' Use for Enter/Return key
        Ctrl(11) = "(VT)"
        Ctrl(12) = "(FF)"
        Ctrl(13) = "(CR)"         ' Use for Enter/Return key
        Ctrl(14) = "(SO)"
        Ctrl(15) = "(SI)"
        Ctrl(16) = "(DLE)"
        Ctrl(17) = "(XON)"
        Ctrl(18) = "(DC2)"
        Ctrl(19) = "(XOFF)"
        Ctrl(20) = "(DC4)"
        Ctrl(21) = "(NAK)"
        Ctrl(22) = "(SYN)"
        Ctrl(23) = "(ETB)"
        Ctrl(24) = "(CAN)"
        Ctrl(25) = "(EM)"
        Ctrl(26) = "(SUB)"
        Ctrl(27) = "(ESC)"
        Ctrl(28) = "(FS)"
        Ctrl(29) = "(GS)"
        Ctrl(30) = "(RS)"
        Ctrl(31) = "(US)"
        Ctrl(32) = "(DEL)"  ' ASCII Delete

        Dim i As Integer    ' Position in Control combobox

        'Add Control characters from Control-@ (Null) to Control-_ (Unit separator)
        For i = 0 To 31
            ' Chr(i + 64) gives the control key letter, e.g. 1 -> "Ctrl-A (SOH)", 27 -> "Ctrl-[
            ' (ESC)", 31 -> "Ctrl-_ (US)".
            ComboBoxControl.Items.Add("Ctrl-" & Chr(i + 64) & " " & Ctrl(i))
        Next
        ComboBoxControl.Items.Add(Ctrl(32)) ' Add ASCII Delete Control character
        ComboBoxControl.SelectedIndex = My.Settings.Control

        'Show available baud rates
        ComboBoxBaud.Items.Add("50")
        ComboBoxBaud.Items.Add("75")
        ComboBoxBaud.Items.Add("110")
        ComboBoxBaud.Items.Add("134")
        ComboBoxBaud.Items.Add("150")
        ComboBoxBaud.Items.Add("300")
        ComboBoxBaud.Items.Add("600")
        ComboBoxBaud.Items.Add("1200")
        ComboBoxBaud.Items.Add("1800")
        ComboBoxBaud.Items.Add("2000")
        ComboBoxBaud.Items.Add("2400")
        ComboBoxBaud.Items.Add("3600")
        ComboBoxBaud.Items.Add("4800")
        ComboBoxBaud.Items.Add("7200")
        ComboBoxBaud.Items.Add("9600")
        ComboBoxBaud.Items.Add("14400")
        ComboBoxBaud.Items.Add("19200")
        ComboBoxBaud.Items.Add("38400")
        ComboBoxBaud.Items.Add("57600")
        ComboBoxBaud.Items.Add("115200")
        ComboBoxBaud.Items.Add("230400")
        ComboBoxBaud.Items.Add("460800")
        ComboBoxBaud.Items.Add("921600")
        ' BaudItems is the last index, not the count; it is used as the loop bound in
        ' ListBox1_SelectedIndexChanged.
        BaudItems = ComboBoxBaud.Items.Count - 1

        ComboBoxParity.Items.Add("None")
        ComboBoxParity.Items.Add("Odd")
        ComboBoxParity.Items.Add("Even")
        ComboBoxParity.Items.Add("Mark")
        ComboBoxParity.Items.Add("Space")

        ComboBoxFlow.Items.Add("None")
        ComboBoxFlow.Items.Add("Xon/Xoff")
        ComboBoxFlow.Items.Add("Hardware")

        ComboBoxDataBits.Items.Add("7")
        ComboBoxDataBits.Items.Add("8")

        ComboBoxStopBits.Items.Add("1")
        ComboBoxStopBits.Items.Add("1.5")
        ComboBoxStopBits.Items.Add("2")

        ComboBoxDelay.Items.Add("1")
        ComboBoxDelay.Items.Add("2")
        ComboBoxDelay.Items.Add("3")
        ComboBoxDelay.Items.Add("4")
        ComboBoxDelay.Items.Add("5")
        ComboBoxDelay.Items.Add("10")
        ComboBoxDelay.Items.Add("15")
        ComboBoxDelay.Items.Add("20")
        ComboBoxDelay.Items.Add("30")
        ComboBoxDelay.Items.Add("40")
        ComboBoxDelay.Items.Add("45")
        ComboBoxDelay.Items.Add("60")

        ' Saved indexes must lie within the item counts added above, or the assignment throws.
        ComboBoxDelay.SelectedIndex = My.Settings.Delay

        RadioButtonNone.Checked = My.Settings.TermNone
        RadioButtonCR.Checked = My.Settings.TermCR
        RadioButtonLF.Checked = My.Settings.TermLF
        RadioButtonCRLF.Checked = My.Settings.TermCRLF
        CheckBoxShow.Checked = My.Settings.CtrlChar
        CheckBoxShowH.Checked = My.Settings.CtrlHex
        CheckBoxShowN.Checked = My.Settings.CtrlDec
        TextBoxSend.Text = My.Settings.SendText
        CheckBoxDTR.Checked = My.Settings.DTR
        CheckBoxRTS.Checked = My.Settings.RTS

        ' Setting each index runs its SelectedIndexChanged handler, which applies the value to
        ' SerialPort1.
        ComboBoxBaud.SelectedIndex = My.Settings.Baud
        ComboBoxParity.SelectedIndex = My.Settings.Parity
        ComboBoxFlow.SelectedIndex = My.Settings.Flow
        ComboBoxDataBits.SelectedIndex = My.Settings.DataBits
        ComboBoxStopBits.SelectedIndex = My.Settings.StopBits
        CheckBoxAutoNewline.Checked = My.Settings.AutoNewline
        CheckBoxAutoCRLF.Checked = My.Settings.AutoCRtoCRLF

        ' Reuses the menu handler to fill the port list at startup.
        RefreshToolStripMenuItem.PerformClick()     ' Find available Com ports

        LabelCom.Visible = False
        TextBoxRec.Text = ""
        LabelError.Text = ""

    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        ' Errors go to ShowError instead of the default message box.
        On Error GoTo ListBox1_SelectedIndexChanged_Error 'Inhibit system default error message box

        Dim BaudString As String
        Dim i As Integer

        Port = ListBox1.SelectedItem

        ' List entries begin with the port name followed by spaces, so the first six characters
        ' trimmed give "COM3" or "COM12".
        Port = Trim(Microsoft.VisualBasic.Left(Port, 6))  'Get first six characters
        SerialPort1.PortName = Port
        LabelCom.Text = Port
        LabelCom.Visible = True

        ' BaudRate is converted to text to compare with the combo items; if nothing matches, the
        ' selection stays as it was.
        BaudString = SerialPort1.BaudRate

        For i = 0 To BaudItems
            If ComboBoxBaud.Items(i) = BaudString Then ComboBoxBaud.SelectedIndex = i
        Next i

        ' The Parity combo order None, Odd, Even, Mark, Space matches the Parity enum values 0 to
        ' 4, and the Flow combo order None, Xon/Xoff, Hardware matches Handshake 0 to 2. The same
        ' holds in the two SelectedIndexChanged handlers below, so keep the item order.
        ComboBoxParity.SelectedIndex = SerialPort1.Parity
        ComboBoxFlow.SelectedIndex = SerialPort1.Handshake

        Exit Sub ' Skip error handler

ListBox1_SelectedIndexChanged_Error:

        ShowError(Err.Description)

    End Sub

    Private Sub ButtonCom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCom.Click
        ' If Open fails (e.g. the port is busy), the lines after it are skipped and the button and
        ' timers stay in the closed state.
        On Error GoTo ButtonCom_Click_Error 'Inhibit system default error message box

        If SerialPort1.IsOpen = False Then

            SerialPort1.Open()  ' Open the com port
            SerialPort1.DtrEnable = CheckBoxDTR.Checked
            ButtonCom.Text = "Close"

            ListBox1.Enabled = False
            ButtonSend.Enabled = True
            ButtonSendControl.Enabled = True
            ButtonSendRepeat.Enabled = True
            Timer1.Enabled = True
            Timer3.Enabled = True
            ' Cnt restarts with each open.
            Cnt = 0

        Else
            SerialPort1.Close() ' Close the com port
            ButtonCom.Text = "Open"
            ListBox1.Enabled = True
            ButtonSend.Enabled = False
            ButtonSendControl.Enabled = False
            ButtonSendRepeat.Enabled = False
            Timer1.Enabled = False
            Timer3.Enabled = False
        End If

        Exit Sub ' Skip error handler

ButtonCom_Click_Error:

        ShowError(Err.Description)

    End Sub

    ''' <summary>
    ''' Uses the default FormMsg instance, shown without blocking.
    ''' </summary>
    Private Sub ShowError(ByVal Msg As String)
        FormMsg.TextBoxMsg.Text = Msg
        FormMsg.Show()
    End Sub

    Private Sub ComboBoxBaud_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxBaud.SelectedIndexChanged
        SerialPort1.BaudRate = ComboBoxBaud.SelectedItem
    End Sub

    Private Sub ComboBoxParity_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxParity.SelectedIndexChanged
        SerialPort1.Parity = ComboBoxParity.SelectedIndex
    End Sub

    Private Sub ComboBoxDataBits_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxDataBits.SelectedIndexChanged
        SerialPort1.DataBits = ComboBoxDataBits.SelectedItem
    End Sub

    Private Sub ComboBoxStopBits_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxStopBits.SelectedIndexChanged
        Dim StopBitEnum As StopBits

        ' Index order follows the combo items 1, 1.5, 2.
        Select Case ComboBoxStopBits.SelectedIndex
            Case 0
                StopBitEnum = StopBits.One
            Case 1
                StopBitEnum = StopBits.OnePointFive
            Case Else
                StopBitEnum = StopBits.Two
        End Select
        SerialPort1.StopBits = StopBitEnum
    End Sub

    Private Sub ComboBoxFlow_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxFlow.SelectedIndexChanged
        SerialPort1.Handshake = ComboBoxFlow.SelectedIndex
    End Sub

    Private Sub ButtonClearRec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClearRec.Click
        TextBoxRec.Text = ""
        RecData = ""
        FcData = ""
        FdData = ""
        FhData = ""
        FcdhData = ""
        FcdData = ""
        FchData = ""
        FdhData = ""
        UData = ""
        LabelError.Text = ""
        Cnt = 0
        LabelCnt.Text = CStr(Cnt)
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim RecString As String         ' Store received data from the buffer
        Dim Rp As String                ' Placeholder for each character

        ' The timer stays off while a tick is handled, so no tick runs inside another one, for
        ' example through the DoEvents in ButtonSend_Click.
        Timer1.Enabled = False

        ' Under Mono, ReadExisting on a silent port waits ReadTimeout and then throws, so it is
        ' called only when bytes are waiting.
        If SerialPort1.BytesToRead > 0 Then RecString = SerialPort1.ReadExisting Else RecString = ""
        Dim L As Integer = RecString.Length     ' Character count

        If L > 0 Then

            LabelRec.Visible = True

            Dim Rc As String = ""   ' c = ASCII control characters encoded within parens
            Dim Rn As String = ""   ' n = normal print character or control characters encoded as [numbers]
            Dim Rhn As String = ""  ' Control characters encoded as <hexadecimal>
            Dim Rh As String = ""   ' Current control character as <hexadecimal>
            Dim Rcnh As String = "" ' Control character/decimal/Hexadecimal
            Dim Rcn As String = ""  ' Control character/decimal
            Dim Rch As String = ""  ' Control character/Hexadecimal
            Dim Rnh As String = ""  ' Decimal/ Hexadecimal
            Dim Ru As String = ""   ' All characters except NULLs unmodified

            Dim i As Integer
            For i = 1 To L
                Rp = Mid(RecString, i, 1)

                ' Characters that order before a space, plus DEL, are treated as control
                ' characters.
                If Rp < " " Or Rp = Chr(127) Then  ' Then Control character(s) detected (<" " includes Crtl)

                    Dim N As Integer = Asc(Rp)
                    Dim C As String
                    If N = 127 Then C = Ctrl(32) Else C = Ctrl(N)   ' DEL is stored at index 32

                    Rc = Rc & C

                    Dim Rnn As String = "[" & N & "]"
                    Rn = Rn & Rnn

                    ' Hex(10) is "A", so it is padded to "<0A>"; Hex(27) gives "<1B>".
                    Dim Hx As String = Hex(Asc(Rp))
                    If Hx.Length < 2 Then
                        Rh = "<0" & Hx & ">"
                    Else
                        Rh = "<" & Hx & ">"
                    End If

                    ' NUL is dropped only from the unmodified view; the encoded views still show
                    ' it.
                    If Rp <> Chr(0) Then
                        Ru = Ru & Rp    ' Skip NULLs, add other control characters
                    End If

                    Rhn = Rhn & Rh

                    ' The combined order is abbreviation, hex, then decimal, e.g. CR ->
                    ' "(CR)<0D>[13]".
                    Rcnh = Rcnh & C & Rh & Rnn
                    Rcn = Rcn & C & Rnn
                    Rch = Rch & C & Rh
                    Rnh = Rnh & Rh & Rnn

                Else
                    Rc = Rc & Rp
                    Rn = Rn & Rp    ' Print non-control characters the same
                    Rhn = Rhn & Rp
                    Rcn = Rcn & Rp
                    Rch = Rch & Rp
                    Rnh = Rnh & Rp
                    Rcnh = Rcnh & Rp
                    Ru = Ru & Rp
                End If

            Next i

            ' Each buffer keeps everything received since the last Clear, so ShowView can switch
            ' views without reading the port again.
            FcData = FcData & Rc    ' Control characters within ()
            FdData = FdData & Rn    ' Decimal number for control characters
            FhData = FhData & Rhn   ' Hexadecimal for control characters
            FcdhData = FcdhData & Rcnh
            FcdData = FcdData & Rcn
            FchData = FchData & Rch
            FdhData = FdhData & Rnh
            UData = UData & Ru

            ' This string to be modified at display time depending on the combinations of check boxes set
            R = UData

            ' Show control characters as (abbreviation) and as a [decimal number]
            If CheckBoxShow.Checked And CheckBoxShowN.Checked And CheckBoxShowH.Checked Then R = FcdhData
            If CheckBoxShow.Checked And CheckBoxShowN.Checked And Not CheckBoxShowH.Checked Then R = FcdData
            If CheckBoxShow.Checked And Not CheckBoxShowN.Checked And CheckBoxShowH.Checked Then R = FchData
            If Not CheckBoxShow.Checked And CheckBoxShowN.Checked And CheckBoxShowH.Checked Then R = FdhData

            'Show control character as (abbreviation)
            If CheckBoxShow.Checked And Not CheckBoxShowN.Checked And Not CheckBoxShowH.Checked Then R = FcData
            'Show control characters as [decimal numbers]
            If Not CheckBoxShow.Checked And CheckBoxShowN.Checked And Not CheckBoxShowH.Checked Then R = FdData
            'Show control character as <hexadecimal numbers>
            If Not CheckBoxShow.Checked And Not CheckBoxShowN.Checked And CheckBoxShowH.Checked Then R = FhData

            ' Loopback checking applies only while the repeat timer is running.
            If CheckBoxLoopBack.Checked And Timer2.Enabled Then        ' Loopback data message
                'Loopback connector installed

                If RecString <> TestMsg Then       ' Loopback sent/received mismatch
                    LabelError.Text = "Loopback data does not match"
                    TextBoxRec.SelectedText = vbCrLf & "Loopback data does not match, sent / received" & vbCrLf & TestMsg & vbCrLf & RecString & vbCrLf ' Log message to received buffer
                    ' Stops only while repeating is active (button reads "Stop"); PerformClick
                    ' toggles the repeat off.
                    If CheckBoxErrorStop.Checked And ButtonSendRepeat.Text = "Stop" Then
                        ButtonSendRepeat.PerformClick()
                    End If
                End If
                ' The display is replaced only while Cnt is 1, that is, on the first send after
                ' opening or clearing.
                If Cnt = 1 Then
                    TextBoxRec.Text = ""   ' Clear after each successful loopback message
                    TextBoxRec.SelectedText = R
                End If
                RecString = ""  ' Don't save loopback test traffic in received data buffer
            Else
                ' Otherwise include all traffic
                ' Append all data to the receiving text buffer according to the check box selections
                TextBoxRec.Text = ""
                If CheckBoxAutoCRLF.Checked Then        ' Insert LF after each CR received
                    ' Applies to the display only, not to the buffers. "A<CR>B" shows as two
                    ' lines, while a received CR LF becomes CR LF LF and shows an extra blank
                    ' line.
                    R = R.Replace(vbCr, vbCrLf)
                End If
                TextBoxRec.SelectedText = R
            End If
            ' Any received data clears the pending loopback flag; if the next tick finds nothing,
            ' the check below reports it.
            LoopSent = False
            LabelCnt.Text = CStr(Cnt)
        Else
            LabelRec.Visible = False
            If CheckBoxLoopBack.Checked And LoopSent = True AndAlso L = 0 Then
                LabelError.Text = "Loopback no data received"
                TextBoxRec.SelectedText = vbCrLf & "Loopback no data received, sent" & vbCrLf & TestMsg & vbCrLf ' Log message to received buffer
                If CheckBoxErrorStop.Checked And ButtonSendRepeat.Text = "Stop" Then
                    ButtonSendRepeat.PerformClick()
                End If
            End If
        End If

        Timer1.Enabled = True

    End Sub

    Private Sub CheckBoxShow_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxShow.CheckedChanged
        ShowView()
    End Sub

    Private Sub CheckBoxShowH_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxShowH.CheckedChanged
        ShowView()
    End Sub

    Private Sub CheckBoxShowN_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxShowN.CheckedChanged
        ShowView()
    End Sub

    Private Sub ShowView()
        TextBoxRec.Text = "" ' Format received characters based on selected control buttons

        If CheckBoxShow.Checked And CheckBoxShowN.Checked And CheckBoxShowH.Checked Then TextBoxRec.SelectedText = FcdhData
        If CheckBoxShow.Checked And CheckBoxShowN.Checked And Not CheckBoxShowH.Checked Then TextBoxRec.SelectedText = FcdData
        If CheckBoxShow.Checked And Not CheckBoxShowN.Checked And CheckBoxShowH.Checked Then TextBoxRec.SelectedText = FchData
        If Not CheckBoxShow.Checked And CheckBoxShowN.Checked And CheckBoxShowH.Checked Then TextBoxRec.SelectedText = FdhData

        'Show control character as (abbreviation)
        If CheckBoxShow.Checked And Not CheckBoxShowN.Checked And Not CheckBoxShowH.Checked Then TextBoxRec.SelectedText = FcData
        'Show control characters as [decimal numbers]
        If Not CheckBoxShow.Checked And CheckBoxShowN.Checked And Not CheckBoxShowH.Checked Then TextBoxRec.SelectedText = FdData
        'Show control character as <hexadecimal numbers>
        If Not CheckBoxShow.Checked And Not CheckBoxShowN.Checked And CheckBoxShowH.Checked Then TextBoxRec.SelectedText = FhData
        ' With no box checked, the unmodified buffer is shown, matching the default in
        ' Timer1_Tick.
        If Not CheckBoxShow.Checked And Not CheckBoxShowN.Checked And Not CheckBoxShowH.Checked Then TextBoxRec.SelectedText = UData
    End Sub

    Private Sub CheckBoxDTR_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxDTR.CheckedChanged
        If CheckBoxDTR.Checked Then
            SerialPort1.DtrEnable = True
        Else
            SerialPort1.DtrEnable = False
        End If
    End Sub

    Private Sub CheckBoxRTS_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxRTS.CheckedChanged
        If CheckBoxRTS.Checked Then
            SerialPort1.RtsEnable = True
        Else
            SerialPort1.RtsEnable = False
        End If
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        ButtonSend.PerformClick()
    End Sub

    Private Sub ButtonSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSend.Click
        LabelError.Text = ""
        Cnt = Cnt + 1
        LabelTx.Visible = True
        If CheckBoxLoopBack.Checked And Timer2.Enabled Then
            LoopSent = True
        End If
        ' Lets the TX label paint before Write blocks.
        System.Windows.Forms.Application.DoEvents()
        ' The newline goes only into UData, so it appears only in the unmodified view.
        If CheckBoxAutoNewline.Checked Then UData = UData & vbNewLine  ' Add new line to Receive buffer after each Send to improve readability
        ' Send option does not modify the Received buffer
        SerialPort1.Write(TextBoxSend.Text & Term)
        ' History grows only from typed text. Text picked from the history sets SetHist, so it is
        ' not added again, but text typed again is added again.
        If SendChanged Then
            ComboBoxCmd.Items.Add(TextBoxSend.Text)
            SendChanged = False
        End If
        LabelTx.Visible = False
    End Sub

    Private Sub ButtonSendControl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSendControl.Click
        Dim N As Integer = ComboBoxControl.SelectedIndex
        ' Combo index 32 is the DEL entry, which is sent as code 127.
        If N = 32 Then N = 127
        SerialPort1.Write(Chr(N))
    End Sub

    Private Sub ButtonSendRepeat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSendRepeat.Click
        ' TestMsg includes the termination so it matches the echoed bytes exactly.
        TestMsg = TextBoxSend.Text & Term
        If Timer2.Enabled = False Then
            ' The first message goes out at once; Timer2 then repeats it every delay period.
            ButtonSend.PerformClick()
            Timer2.Enabled = True
            ButtonSendRepeat.Text = "Stop"
            LoopSent = True
        Else
            Timer2.Enabled = False
            ButtonSendRepeat.Text = "Send"
            LoopSent = False
        End If
    End Sub

    Private Sub TextBoxSend_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxSend.KeyPress

        ' Return key moves to next control
        If e.KeyChar = ControlChars.Cr Then
            e.Handled = True
            SelectNextControl(ActiveControl, True, True, False, True)
            ButtonSend.PerformClick()

            ' Restore focus to the TextboxSend
            TextBoxSend.Focus()

        End If

    End Sub

    Private Sub ButtonQueueTestMsg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonQueueTestMsg.Click
        TextBoxSend.Text = "Comm-test-message-End"
    End Sub


    Private Sub ComboBoxDelay_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxDelay.SelectedIndexChanged
        ' The item text is converted to a number, e.g. "10" -> 10000 ms.
        Timer2.Interval = ComboBoxDelay.SelectedItem * 1000
    End Sub

    Private Sub RadioButtonCRLF_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonCRLF.CheckedChanged
        Term = vbCrLf
    End Sub

    Private Sub RadioButtonLF_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonLF.CheckedChanged
        Term = vbLf
    End Sub

    Private Sub RadioButtonCR_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonCR.CheckedChanged
        Term = vbCr
    End Sub

    Private Sub RadioButtonNone_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonNone.CheckedChanged
        Term = ""
    End Sub

    Private Sub FormMain_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Happens when user "Xes" the main form
        If SerialPort1.IsOpen Then
            SerialPort1.Close() ' Close the com port if open
        End If
        ' SaveSettings writes nothing when Quit cleared SaveOnExit.
        SaveSettings()      ' Always save settings when closing "X" is pressed

    End Sub

    Private Sub QuitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuitToolStripMenuItem.Click
        ' Application.Exit still raises FormClosing, where SaveSettings checks this flag.
        SaveOnExit = False  ' Override default on Exit
        Application.Exit()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Application.Exit()
    End Sub

    Private Sub SaveSettings()
        If SaveOnExit Then
            My.Settings.MainFormHeight = Me.Height
            My.Settings.MainFormWidth = Me.Width
            ' Clearing NeedUpgrade stops Upgrade from running at later starts.
            My.Settings.NeedUpgrade = False
            My.Settings.Delay = ComboBoxDelay.SelectedIndex
            My.Settings.Control = ComboBoxControl.SelectedIndex
            My.Settings.TermNone = RadioButtonNone.Checked
            My.Settings.TermCR = RadioButtonCR.Checked
            My.Settings.TermLF = RadioButtonLF.Checked
            My.Settings.TermCRLF = RadioButtonCRLF.Checked
            My.Settings.CtrlChar = CheckBoxShow.Checked
            My.Settings.CtrlHex = CheckBoxShowH.Checked
            My.Settings.CtrlDec = CheckBoxShowN.Checked
            My.Settings.SendText = TextBoxSend.Text
            My.Settings.DTR = CheckBoxDTR.Checked
            My.Settings.RTS = CheckBoxRTS.Checked
            My.Settings.Baud = ComboBoxBaud.SelectedIndex
            My.Settings.Parity = ComboBoxParity.SelectedIndex
            My.Settings.Flow = ComboBoxFlow.SelectedIndex
            My.Settings.DataBits = ComboBoxDataBits.SelectedIndex
            My.Settings.StopBits = ComboBoxStopBits.SelectedIndex
            My.Settings.AutoNewline = CheckBoxAutoNewline.Checked
            My.Settings.AutoCRtoCRLF = CheckBoxAutoCRLF.Checked
        End If

    End Sub

    Private Sub RefreshToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshToolStripMenuItem.Click

        ListBox1.Items.Clear()
        ' Create a list of ports reported by the system
        Dim ls As New List(Of String)()
        Dim i, N As Integer
        ' An exception in the WMI pass is swallowed, so the GetPortNames pass below still runs and
        ' the menu click raises no error.
        Try
            Dim searcher As New Management.ManagementObjectSearcher("root\CIMV2", "SELECT * FROM Win32_PnPEntity")
            Dim collection As Management.ManagementObjectCollection = searcher.Get()
            Dim cp As ManagementObject
            For Each cp In collection
                Dim s As String = CStr(cp.GetPropertyValue("Name"))
                ' A WMI name such as "USB Serial Port (COM3)" gives i = 17 (the "(") and N = 22
                ' (the ")"), so the entry becomes "COM3     USB Serial Port", with the port name
                ' first.
                i = InStr(s, "(COM")
                ' Devices whose Status is not "OK" are left out of the list.
                If cp.GetPropertyValue("Status") <> "OK" Then i = 0
                If i > 0 Then
                    N = InStr(i, s, ")")
                    ls.Add(Mid(s, i + 1, N - i - 1) & "     " & Mid(s, 1, i - 2))
                End If
            Next
            collection.Dispose()
            searcher.Dispose()

            ' Sort the list by name
            ls.Sort()

            ' Add the pots to the listbox
            For i = 0 To ls.Count() - 1
                ListBox1.Items.Add(ls(i)) 'Add the ports to the Listbox
            Next
        Catch

        End Try

        i = 1
        Ports = IO.Ports.SerialPort.GetPortNames()   ' Refresh available physical Com ports
        Dim PortParts() As String       ' System parts for one physical port
        Dim Listed As Boolean = False  ' Physical Com port matches listbox
        ' Any port reported by GetPortNames that has no matching entry in the WMI list is added by
        ' its bare name.
        For Each Port In Ports          ' Available physical Com ports

            ' Find if this physical Com port is in the list built above
            For N = 0 To ls.Count() - 1
                ' Entries are split on spaces, so PortParts(0) is the port name, for example
                ' "COM3".
                PortParts = Split(ls(N), " ")   ' Parts of the port name physical name first
                If Not Char.IsDigit(Microsoft.VisualBasic.Right(Port, 1)) Then  ' USB Com ports have the same number of digits (4)
                    Port = Mid(Port, 1, Port.Length - 1)                        ' Single digit Com ports have no trailing space
                End If
                If PortParts(0) = Port Then Listed = True  ' Match found
            Next

            ' Check if Available physical Com port in listbox or An extra port not physically available
            If Not Listed Then
                ' Phantom USB
                ListBox1.Items.Add(Port)    ' Add phantom USB Com port not found above to the listbox
            Else
                ' Listed is reset after each matched port so the next port starts unmatched.
                Listed = False
            End If
        Next

    End Sub

    Private Sub ButtonClearSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClearSend.Click
        TextBoxSend.Text = ""
        TextBoxSend.Focus()
    End Sub

    Private Sub TextBoxSend_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxSend.TextChanged
        If Not SetHist Then SendChanged = True
    End Sub

    Private Sub ComboBoxCmd_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxCmd.SelectedIndexChanged
        ' Suppresses SendChanged while the history item is copied into the send box.
        SetHist = True
        TextBoxSend.Text = ComboBoxCmd.SelectedItem
        SetHist = False
    End Sub

    Private Sub ButtonClearHist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClearHist.Click
        ComboBoxCmd.Items.Clear()
    End Sub

    Private Sub CreateShortCut()
        Try
            ' Any failure creating the shortcut is reported through ShowError.
            Dim WshShell As New IWshRuntimeLibrary.WshShellClass
            Dim DesktopPath As String
            ' Create a shortcut on the desktop to make the program easier to find
            DesktopPath = System.Environment.GetFolderPath(System.Environment.SpecialFolder.DesktopDirectory)

            Dim Link As IWshRuntimeLibrary.IWshShortcut = _
             CType(WshShell.CreateShortcut(DesktopPath & "\" & _
             "Show-Test Com Ports" & ".lnk"), _
             IWshRuntimeLibrary.IWshShortcut)

            ' The shortcut targets ShowComPorts.exe in the startup folder.
            Link.TargetPath = Application.StartupPath + "\ShowComPorts.exe"
            Link.Save()

        Catch ex As Exception

            ShowError(ex.Message)

        End Try

    End Sub

    Private Sub CreateDesktopShortcutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreateDesktopShortcutToolStripMenuItem.Click
        CreateShortCut()
    End Sub

    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        ' CInt of a Boolean gives -1 for True, so an asserted line shows as "Dsr=-1" and a clear
        ' one as "Dsr=0".
        LabelSig.Text = "Dsr=" & CInt(SerialPort1.DsrHolding) & "  Cts=" & CInt(SerialPort1.CtsHolding)
        LabelPin.Text = "Pin=" & SigName
    End Sub

    ' Multiple pin changes cannot be detected
    ' "There needs to be a change of state to fire the event. For example,
    '  if RTS is TRUE and the event CDChanged happens, once it happens again,
    '  you won't get a second CDChanged event even though RTS changed its state."

    Private Sub SerialPort1_PinChanged(ByVal sender As Object, ByVal e As System.IO.Ports.SerialPinChangedEventArgs) Handles SerialPort1.PinChanged
        ' PinChanged is raised on a worker thread, so this handler only records the pin name;
        ' Timer3 shows it on the UI thread every 500 ms.
        SigPin = e.EventType
        Select Case SigPin   ' Display which pin has changed state
            Case SerialPinChange.Ring
                SigName = "Ring"
            Case SerialPinChange.CtsChanged
                SigName = "CTS"
            Case SerialPinChange.CDChanged
                SigName = "CD"
            Case SerialPinChange.DsrChanged
                SigName = "DSR"
            Case Else
                SigName = CStr(SigPin)
        End Select
    End Sub

    Private Sub CheckBoxLoopBack_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxLoopBack.CheckedChanged
        If CheckBoxLoopBack.Checked Then
            ' The longer poll interval in loopback mode gives the echoed message time to arrive in
            ' full before the one-read comparison.
            Timer1.Interval = 500
        Else
            Timer1.Interval = 20
        End If
    End Sub

End Class
