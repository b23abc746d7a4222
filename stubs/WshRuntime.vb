' Stand-in for the Windows Script Host's COM library IWshRuntimeLibrary, which does not exist
' here: a shortcut is saved as a plain file at its path, holding the target path.
Namespace IWshRuntimeLibrary

    Public Interface IWshShortcut
        Property TargetPath As String
        Sub Save()
    End Interface

    Public Class WshShellClass
        Public Function CreateShortcut(ByVal PathLink As String) As Object
            Return New WshShortcut(PathLink)
        End Function
    End Class

    Friend Class WshShortcut
        Implements IWshShortcut

        Private ReadOnly FullName As String

        Public Sub New(ByVal PathLink As String)
            FullName = PathLink
        End Sub

        Public Property TargetPath As String Implements IWshShortcut.TargetPath

        Public Sub Save() Implements IWshShortcut.Save
            IO.File.WriteAllText(FullName, TargetPath)
        End Sub
    End Class
End Namespace
