Imports System.IO.Ports

Public Class SerialTests
    Inherits FormTest

    <Fact>
    Public Sub ChoosingAPortShowsItAndItsSettings()
        Start()
        ' These values are set straight on the port before any choice is made. Choosing a port
        ' must read them back into the combos, with RequestToSend showing as "Hardware".
        Main.SerialPort1.BaudRate = 921600
        Main.SerialPort1.Parity = Parity.Space
        Main.SerialPort1.Handshake = Handshake.RequestToSend
        Main.ListBox1.SelectedIndex = 0
        Assert.True(Main.LabelCom.Visible)
        Assert.Equal("COM1", Main.LabelCom.Text)
        Assert.Equal("COM1", Main.SerialPort1.PortName)
        Assert.Equal("921600", Main.ComboBoxBaud.SelectedItem)
        Assert.Equal("Space", Main.ComboBoxParity.SelectedItem)
        Assert.Equal("Hardware", Main.ComboBoxFlow.SelectedItem)
    End Sub

    <Fact>
    Public Sub OpenAndCloseSwitchTheControls()
        OpenPort("COM1")
        Assert.True(Main.SerialPort1.IsOpen)
        Assert.Equal("Close", Main.ButtonCom.Text)
        ' While the port is open the three send buttons work and the port list is locked; closing
        ' undoes each.
        Assert.True(Main.ButtonSend.Enabled And Main.ButtonSendControl.Enabled And Main.ButtonSendRepeat.Enabled)
        Assert.False(Main.ListBox1.Enabled)
        Main.ButtonCom.PerformClick()
        Assert.False(Main.SerialPort1.IsOpen)
        Assert.Equal("Open", Main.ButtonCom.Text)
        Assert.False(Main.ButtonSend.Enabled Or Main.ButtonSendControl.Enabled Or Main.ButtonSendRepeat.Enabled)
        Assert.True(Main.ListBox1.Enabled)
    End Sub

    <Fact>
    Public Sub PortSettingsChosenReachThePort()
        Start()
        ' The combos map position to value: Parity 2 gives Even, Flow 1 XOnXOff, StopBits 1
        ' OnePointFive, DataBits 1 gives 8 and Baud 18 gives 57600.
        Main.ComboBoxParity.SelectedIndex = 2
        Main.ComboBoxFlow.SelectedIndex = 1
        Main.ComboBoxStopBits.SelectedIndex = 1
        Main.ComboBoxDataBits.SelectedIndex = 1
        Main.ComboBoxBaud.SelectedIndex = 18
        Assert.Equal(57600, Main.SerialPort1.BaudRate)
        Assert.Equal(Parity.Even, Main.SerialPort1.Parity)
        Assert.Equal(Handshake.XOnXOff, Main.SerialPort1.Handshake)
        Assert.Equal(8, Main.SerialPort1.DataBits)
        Assert.Equal(StopBits.OnePointFive, Main.SerialPort1.StopBits)
    End Sub

    <Fact>
    Public Sub SentTextComesBackWithItsTermination()
        OpenPort("COM1")
        Main.CheckBoxShow.Checked = True
        Main.TextBoxSend.Text = "AT"
        Dim Expected As String = ""
        ' COM1 sends back whatever it gets, and with CheckBoxShow on, CR and LF show as (CR) and
        ' (LF), so each echo tells which termination its radio button adds.
        For Each Termination In {Tuple.Create(Main.RadioButtonNone, "AT"), Tuple.Create(Main.RadioButtonCR, "AT(CR)"),
                                 Tuple.Create(Main.RadioButtonLF, "AT(LF)"), Tuple.Create(Main.RadioButtonCRLF, "AT(CR)(LF)")}
            Termination.Item1.Checked = True
            Main.ButtonSend.PerformClick()
            ' The receive box keeps earlier echoes, so each round expects all of them plus the new
            ' one, such as "ATAT(CR)" after the second send.
            Expected &= Termination.Item2
            Assert.True(WaitFor(Function() Main.TextBoxRec.Text = Expected), Main.TextBoxRec.Text)
        Next
    End Sub

    <Fact>
    Public Sub SendHistoryKeepsTypedTextOnce()
        OpenPort("COM1")
        Main.TextBoxSend.Text = "ATZ"
        Main.ButtonSend.PerformClick()
        ' Sending the same text twice leaves one history entry.
        Main.ButtonSend.PerformClick()
        Main.TextBoxSend.Text = "ATI"
        Main.ButtonSend.PerformClick()
        Assert.Equal({"ATZ", "ATI"}, Main.ComboBoxCmd.Items.Cast(Of String))
        ' Choosing a history entry puts it back in the send box, and sending it again adds
        ' nothing.
        Main.ComboBoxCmd.SelectedIndex = 0
        Assert.Equal("ATZ", Main.TextBoxSend.Text)
        Main.ButtonSend.PerformClick()
        Assert.Equal(2, Main.ComboBoxCmd.Items.Count)
        Main.ButtonClearSend.PerformClick()
        Main.ButtonClearHist.PerformClick()
        Assert.Equal("", Main.TextBoxSend.Text)
        Assert.Empty(Main.ComboBoxCmd.Items)
    End Sub

    <Fact>
    Public Sub EnterInTheSendBoxSends()
        OpenPort("COM1")
        Main.TextBoxSend.Text = "ATE"
        ' Enter typed in the send box, raised as the box raises a key press.
        GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(Main.TextBoxSend, {New KeyPressEventArgs(ControlChars.Cr)})
        ' Only "ATE" may come back: the Enter that sent it is not sent, and the reset settings add
        ' no termination.
        Assert.True(WaitFor(Function() Main.TextBoxRec.Text = "ATE"), Main.TextBoxRec.Text)
    End Sub

    <Fact>
    Public Sub ControlCharactersComeBack()
        OpenPort("COM1")
        Main.CheckBoxShowN.Checked = True
        ' The first send uses the combo's starting choice, read back in decimal as 27; index 32,
        ' the last of the 33 items, comes back as 127.
        Main.ButtonSendControl.PerformClick()
        Main.ComboBoxControl.SelectedIndex = 32
        Main.ButtonSendControl.PerformClick()
        Assert.True(WaitFor(Function() Main.TextBoxRec.Text = "[27][127]"), Main.TextBoxRec.Text)
    End Sub

    ' Bytes written into COM3 arrive at COM2, the other end of the null-modem cable.
    Private Sub WriteIntoCom3(ByVal Data As String)
        ' Disposing the peer at End Using closes COM3 again, so each call opens it afresh.
        Using Peer As New SerialPort("COM3")
            Peer.Open()
            Peer.Write(Data)
        End Using
    End Sub

    <Fact>
    Public Sub ReceivedDataShowsInEachView()
        OpenPort("COM2")
        ' In plain view the NUL is left out while the other bytes stay. With several views on,
        ' each control byte shows its name, then hex, then decimal, so CR becomes "(CR)<0D>[13]",
        ' while letters pass unchanged.
        Dim Chunk As String = "A" & Chr(0) & Chr(17) & vbCr & "B" & Chr(127)
        WriteIntoCom3(Chunk)
        Assert.True(WaitFor(Function() Main.LabelRec.Visible))
        Dim Views As String()() = {
            New String() {"", "", "", "A" & Chr(17) & vbCr & "B" & Chr(127)},
            New String() {"C", "", "", "A(NUL)(XON)(CR)B(DEL)"},
            New String() {"", "H", "", "A<00><11><0D>B<7F>"},
            New String() {"", "", "D", "A[0][17][13]B[127]"},
            New String() {"C", "H", "", "A(NUL)<00>(XON)<11>(CR)<0D>B(DEL)<7F>"},
            New String() {"C", "", "D", "A(NUL)[0](XON)[17](CR)[13]B(DEL)[127]"},
            New String() {"", "H", "D", "A<00>[0]<11>[17]<0D>[13]B<7F>[127]"},
            New String() {"C", "H", "D", "A(NUL)<00>[0](XON)<11>[17](CR)<0D>[13]B(DEL)<7F>[127]"}}
        ' Each view shows first what was read before it was chosen, then what arrives after.
        Dim Chunks As Integer = 1
        For Each View In Views
            Main.CheckBoxShow.Checked = View(0) <> ""
            Main.CheckBoxShowH.Checked = View(1) <> ""
            Main.CheckBoxShowN.Checked = View(2) <> ""
            ' A change of check box redraws all data read so far at once. On entering the second
            ' view, the two chunks already read show as two copies of "A(NUL)(XON)(CR)B(DEL)".
            Assert.Equal(String.Concat(Enumerable.Repeat(View(3), Chunks)), Main.TextBoxRec.Text)
            WriteIntoCom3(Chunk)
            Chunks += 1
            Assert.True(WaitFor(Function() Main.TextBoxRec.Text = String.Concat(Enumerable.Repeat(View(3), Chunks))), Main.TextBoxRec.Text)
        Next
    End Sub

    <Fact>
    Public Sub NewLinesAddedForTheViewAndClear()
        OpenPort("COM1")
        Main.CheckBoxAutoNewline.Checked = True
        Main.RadioButtonCR.Checked = True
        Main.TextBoxSend.Text = "AT"
        Main.ButtonSend.PerformClick()
        ' Auto-newline puts a CR LF before the echoed "AT" and its CR.
        Assert.True(WaitFor(Function() Main.TextBoxRec.Text = vbNewLine & "AT" & vbCr), Main.TextBoxRec.Text)
        Main.CheckBoxAutoCRLF.Checked = True
        Main.ButtonSend.PerformClick()
        ' AutoCRLF redraws the whole text with every CR widened to CR LF, the added new line's CR
        ' too, so each echo becomes CR LF, LF, "AT", CR LF.
        Assert.True(WaitFor(Function() Main.TextBoxRec.Text = vbCrLf & vbLf & "AT" & vbCrLf & vbCrLf & vbLf & "AT" & vbCrLf), Main.TextBoxRec.Text)
        Main.CheckBoxShow.Checked = True
        ' The named view leaves the added new lines out.
        Assert.Equal("AT(CR)AT(CR)", Main.TextBoxRec.Text)

        Main.ButtonClearRec.PerformClick()
        Assert.Equal("", Main.TextBoxRec.Text)
        ' Clearing also sets the received count back to 0.
        Assert.Equal("0", Main.LabelCnt.Text)
        Main.CheckBoxShow.Checked = False
        ' Switching view after the clear still shows nothing, so the data read before is dropped,
        ' not just hidden.
        Assert.Equal("", Main.TextBoxRec.Text)
    End Sub

    <Fact>
    Public Sub LoopbackRepeatsWhileTheEchoMatches()
        OpenPort("COM1")
        Main.ButtonQueueTestMsg.PerformClick()
        Main.CheckBoxLoopBack.Checked = True
        ' Checking Loopback restarts Timer1's poll; a person's click falls between two polls, not
        ' at the moment of one, which could come before the echo and count it as lost.
        WaitFor(Function() False, 250)
        Main.ButtonSendRepeat.PerformClick()
        ' LabelCnt reaches 3 while the repeat still runs, with the button reading Stop and no
        ' error. The box holds the message once, not three copies.
        Assert.True(WaitFor(Function() Main.LabelCnt.Text = "3"), Main.LabelCnt.Text)
        Assert.Equal("Stop", Main.ButtonSendRepeat.Text)
        Assert.Equal("", Main.LabelError.Text)
        Assert.Equal("Comm-test-message-End", Main.TextBoxRec.Text)
    End Sub

    <Fact>
    Public Sub LoopbackStopsWhenNoEchoComesOrItDiffers()
        ' COM2 sends nothing back unless the test writes into COM3, so the first repeat finds no
        ' echo and stops.
        OpenPort("COM2")
        Main.ButtonQueueTestMsg.PerformClick()
        Main.CheckBoxLoopBack.Checked = True
        Main.ButtonSendRepeat.PerformClick()
        Assert.True(WaitFor(Function() Main.ButtonSendRepeat.Text = "Send"))
        Assert.Equal("Loopback no data received", Main.LabelError.Text)

        Main.ButtonSendRepeat.PerformClick()
        ' This time the far end answers with a message other than the queued one, which stops the
        ' repeat with the other error.
        WriteIntoCom3("Comm-test-message-Other")
        Threading.Thread.Sleep(100)     ' the other message is there before Timer1's next poll
        Assert.True(WaitFor(Function() Main.ButtonSendRepeat.Text = "Send"))
        Assert.Equal("Loopback data does not match", Main.LabelError.Text)
    End Sub

    <Fact>
    Public Sub ModemLinesFollowDtrAndRts()
        OpenPort("COM1")
        Main.CheckBoxDTR.Checked = True
        Main.CheckBoxRTS.Checked = True
        ' LabelSig shows each line as a number, -1 for true and 0 for false, as VB converts a
        ' Boolean. On COM1, DSR follows DTR and CTS follows RTS.
        Assert.True(WaitFor(Function() Main.LabelSig.Text = "Dsr=-1  Cts=-1"), Main.LabelSig.Text)
        Main.CheckBoxDTR.Checked = False
        Assert.True(WaitFor(Function() Main.LabelSig.Text = "Dsr=0  Cts=-1"), Main.LabelSig.Text)
        Main.CheckBoxRTS.Checked = False
        Assert.True(WaitFor(Function() Main.LabelSig.Text = "Dsr=0  Cts=0"), Main.LabelSig.Text)
    End Sub

    <Fact>
    Public Sub OpeningAPortThatIsGoneShowsWhy()
        Link("COM9", "/dev/null")
        Start()
        ' COM9 is listed because /dev/null exists when the list is built; deleting the entry
        ' afterwards makes the open fail.
        Main.ListBox1.SelectedItem = "COM9     /dev/null"
        IO.File.Delete("COM9")
        Main.ButtonCom.PerformClick()
        Assert.Equal("Open", Main.ButtonCom.Text)
        ' The expected text comes from the same failure, raised by opening COM9 directly.
        Dim Expected As String = Assert.Throws(Of IO.IOException)(Sub() Call New SerialPort("COM9").Open()).Message
        Assert.Equal(Expected, Application.OpenForms.OfType(Of FormMsg).Single().TextBoxMsg.Text)
    End Sub
End Class
