''' <summary>
''' Checks that stored settings reach the main window when it starts, and that closing it either
''' saves them or keeps them. The first test saves values and starts the window directly. The second
''' runs the whole program through its application entry twice, driving the window from a timer tick
''' inside the message loop. It reloads the settings after each run, so the assertions read what the
''' program stored.
''' </summary>
Public Class StartTests
    Inherits FormTest

    <Fact>
    Public Sub StartAppliesStoredSettingsToFilledCombos()
        ' Settings hold positions in the combos: Baud 16 becomes 19200, DataBits 0 becomes 7,
        ' StopBits 2 becomes Two and Control 1 becomes "Ctrl-A (SOH)"; Delay 5 gives Timer2 10000
        ' ms.
        Settings.Baud = 16
        Settings.DataBits = 0
        Settings.StopBits = 2
        Settings.Delay = 5
        Settings.Control = 1
        Settings.TermCR = True
        Settings.TermNone = False
        Settings.SendText = "ATZ"
        Settings.Save()
        Start()
        Assert.Equal("Show and Test Com Ports - v1.0", Main.Text)
        Assert.Equal({23, 5, 3, 2, 3, 12, 33}, {Main.ComboBoxBaud.Items.Count, Main.ComboBoxParity.Items.Count, Main.ComboBoxFlow.Items.Count,
                     Main.ComboBoxDataBits.Items.Count, Main.ComboBoxStopBits.Items.Count, Main.ComboBoxDelay.Items.Count, Main.ComboBoxControl.Items.Count})
        Assert.Equal(19200, Main.SerialPort1.BaudRate)
        Assert.Equal(7, Main.SerialPort1.DataBits)
        Assert.Equal(IO.Ports.StopBits.Two, Main.SerialPort1.StopBits)
        Assert.Equal(10000, Main.Timer2.Interval)
        Assert.Equal("Ctrl-A (SOH)", Main.ComboBoxControl.SelectedItem)
        Assert.True(Main.RadioButtonCR.Checked)
        Assert.Equal("ATZ", Main.TextBoxSend.Text)
    End Sub

    ' Runs the program as its start does, until Drive has used the main window.
    Private Sub RunProgram(ByVal Drive As Action(Of FormMain))
        Dim Tick As New Timer With {.Interval = 100, .Enabled = True}
        AddHandler Tick.Tick, Sub()
                                  ' Turning the timer off first lets Drive run only once; Run
                                  ' returns once the window has closed.
                                  Tick.Enabled = False
                                  Drive(Application.OpenForms.OfType(Of FormMain).Single())
                              End Sub
        Global.ShowComPorts.My.MyProject.Application.Run(New String() {})
        Settings.Reload()
    End Sub

    <Fact>
    Public Sub ExitSavesSettingsAndQuitLeavesThem()
        RunProgram(Sub(Main)
                       Main.ComboBoxBaud.SelectedIndex = 16
                       Main.RadioButtonCRLF.Checked = True
                       Main.Width = 700
                       Main.ExitToolStripMenuItem.PerformClick()
                   End Sub)
        Assert.Equal(16, Settings.Baud)
        Assert.True(Settings.TermCRLF)
        Assert.Equal(700, Settings.MainFormWidth)

        Dim BaudAtRestart As String = ""
        RunProgram(Sub(Main)
                       BaudAtRestart = Main.ComboBoxBaud.SelectedItem
                       Main.ComboBoxBaud.SelectedIndex = 17
                       Main.RadioButtonLF.Checked = True
                       Main.QuitToolStripMenuItem.PerformClick()
                   End Sub)
        ' The second run starts at index 16, saved by Exit; Quit closes without saving, so index
        ' 17 and LF never reach the settings.
        Assert.Equal("19200", BaudAtRestart)
        Assert.Equal(16, Settings.Baud)
        Assert.True(Settings.TermCRLF)
    End Sub
End Class
