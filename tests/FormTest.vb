' What the tests share: the settings as new, the main window shown as the program's start shows
' it, and time for its timers to run.
Public MustInherit Class FormTest
    Implements IDisposable

    Friend ReadOnly Settings As Global.ShowComPorts.My.MySettings = Global.ShowComPorts.My.MySettings.Default
    Protected Main As FormMain
    Private ReadOnly Links As New List(Of String)

    Protected Sub New()
        Settings.Reset()
    End Sub

    Protected Sub Start()
        Main = New FormMain
        Main.Show()
    End Sub

    ' Starts the program, chooses Port in its list and opens it.
    Protected Sub OpenPort(ByVal Port As String)
        Start()
        Main.ListBox1.SelectedItem = Main.ListBox1.Items.Cast(Of String).First(Function(Item) Item.StartsWith(Port & " "))
        Main.ButtonCom.PerformClick()
        Main.SerialPort1.DiscardInBuffer()      ' echoes an earlier test left unread
    End Sub

    ' A port entry in the working folder, leading to Target; it goes with the test.
    Protected Sub Link(ByVal Port As String, ByVal Target As String)
        Process.Start("ln", "-s " & Target & " " & Port).WaitForExit()
        Links.Add(Port)
    End Sub

    ' Lets the window's timers run until Done holds, for at most Milliseconds.
    Protected Shared Function WaitFor(ByVal Done As Func(Of Boolean), Optional ByVal Milliseconds As Integer = 5000) As Boolean
        Dim Limit As Date = Now.AddMilliseconds(Milliseconds)
        Do Until Done() OrElse Now > Limit
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Return Done()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each Window As Form In Application.OpenForms.Cast(Of Form).ToList()
            Window.Dispose()
        Next
        Links.ForEach(AddressOf IO.File.Delete)
        Settings.Reset()
    End Sub
End Class
