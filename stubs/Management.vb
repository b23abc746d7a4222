' Stand-in for WMI (System.Management), which Mono does not implement. It answers the one query
' FormMain makes, for Win32_PnPEntity, with the serial ports of this machine as the program can
' open them: Mono opens a port name such as COM1 as a path in the working folder, so each entry
' there named COM and digits is one entity, "Name" telling where the entry leads and "Status"
' "OK" where that device exists.
Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions

Namespace System.Management

    Public Class ManagementObjectSearcher
        Inherits Global.System.ComponentModel.Component

        Public Sub New(ByVal scope As String, ByVal queryString As String)
        End Sub

        Public Function [Get]() As ManagementObjectCollection
            Dim Found As New ManagementObjectCollection
            For Each Entry As String In IO.Directory.GetFileSystemEntries(".")
                Dim PortName As String = IO.Path.GetFileName(Entry)
                If Regex.IsMatch(PortName, "^COM[0-9]+$") Then
                    Dim Device As String = LinkTarget(Entry)
                    Dim Entity As New ManagementObject
                    Entity.Properties("Name") = Device & " (" & PortName & ")"
                    Entity.Properties("Status") = If(IO.File.Exists(Device), "OK", "Error")
                    Found.Add(Entity)
                End If
            Next
            Return Found
        End Function

        <DllImport("libc", SetLastError:=True)>
        Private Shared Function readlink(ByVal path As String, ByVal buffer As Byte(), ByVal size As IntPtr) As IntPtr
        End Function

        ' Where a symbolic link leads; the entry's own full path where it is no link.
        Private Shared Function LinkTarget(ByVal Entry As String) As String
            Dim Buffer(4095) As Byte
            Dim Length As Integer = readlink(Entry, Buffer, New IntPtr(Buffer.Length)).ToInt32()
            If Length < 0 Then Return IO.Path.GetFullPath(Entry)
            Return IO.Path.Combine(IO.Path.GetFullPath("."), Text.Encoding.UTF8.GetString(Buffer, 0, Length))
        End Function
    End Class

    Public Class ManagementObjectCollection
        Inherits Global.System.Collections.Generic.List(Of ManagementObject)
        Implements IDisposable

        Public Sub Dispose() Implements IDisposable.Dispose
            Clear()
        End Sub
    End Class

    Public Class ManagementObject
        Friend ReadOnly Properties As New Global.System.Collections.Generic.Dictionary(Of String, Object)

        Public Function GetPropertyValue(ByVal propertyName As String) As Object
            Return Properties(propertyName)
        End Function
    End Class
End Namespace
