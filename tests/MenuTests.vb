Imports System.IO.Ports

Public Class MenuTests
    Inherits FormTest

    <Fact>
    Public Sub PortListNamesThePortsFirstAndLeavesOutMissingDevices()
        ' COM8 leads to a path that does not exist, so ManagementObjectSearcher gives it Status
        ' "Error". The list checked below holds only COM1 to COM3 and then the names
        ' SerialPort.GetPortNames returns.
        Link("COM8", "/nonexistent/device")
        Start()
        Main.RefreshToolStripMenuItem.PerformClick()
        Dim Items As List(Of String) = Main.ListBox1.Items.Cast(Of String).ToList()
        ' Each entry is the port name, five spaces, and the device its link leads to, here a
        ' pseudo-terminal.
        Assert.Matches("^COM1     /dev/pts/[0-9]+$", Items(0))
        Assert.Matches("^COM2     /dev/pts/[0-9]+$", Items(1))
        Assert.Matches("^COM3     /dev/pts/[0-9]+$", Items(2))
        Assert.Equal(SerialPort.GetPortNames(), Items.Skip(3))
    End Sub

    <Fact>
    Public Sub DesktopWritesTheShortcutOrShowsWhyNot()
        Dim Desktop As String = IO.Path.GetFullPath("Desktop")
        Environment.SetEnvironmentVariable("XDG_DESKTOP_DIR", Desktop)
        IO.Directory.CreateDirectory(Desktop)
        Start()
        Main.CreateDesktopShortcutToolStripMenuItem.PerformClick()
        ' The shortcut is written as a plain file holding its target path, so its text ends with
        ' the program's file name.
        Assert.EndsWith("\ShowComPorts.exe", IO.File.ReadAllText(IO.Path.Combine(Desktop, "Show-Test Com Ports.lnk")))

        ' With the desktop folder gone the second save fails, and the window opens one FormMsg
        ' naming that folder.
        IO.Directory.Delete(Desktop, True)
        Main.CreateDesktopShortcutToolStripMenuItem.PerformClick()
        Dim Message As FormMsg = Application.OpenForms.OfType(Of FormMsg).Single()
        Assert.True(Message.Visible)
        Assert.Contains(Desktop, Message.TextBoxMsg.Text)
    End Sub
End Class
