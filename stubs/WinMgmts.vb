' Stand-in for Windows' WMI, which Mono cannot reach (GetObject("WinMgmts:") goes through COM):
' compiled into the program only off Windows. Inside the root namespace this GetObject binds ahead
' of Microsoft.VisualBasic's. InstancesOf("Win32_Process") lists this machine's processes from /proc.
Public Module WinMgmts
    Public Function GetObject(Optional ByVal PathName As String = Nothing, Optional ByVal [Class] As String = Nothing) As Object
        If PathName = "WinMgmts:" Then Return New WmiService
        Return Interaction.GetObject(PathName, [Class])
    End Function
End Module

Public Class WmiService
    Public Function InstancesOf(ByVal className As String) As IEnumerable
        Dim list As New List(Of Win32_Process)
        If className <> "Win32_Process" Then Return list
        For Each folder As String In IO.Directory.GetDirectories("/proc")
            Dim pid As Integer
            If Integer.TryParse(IO.Path.GetFileName(folder), pid) Then
                Try
                    list.Add(New Win32_Process With {.ProcessId = pid, .Description = IO.File.ReadAllText(folder & "/comm").TrimEnd(ChrW(10))})
                Catch ex As IO.IOException
                End Try
            End If
        Next
        Return list
    End Function
End Class

Public Class Win32_Process
    Public Property Description As String
    Public Property ProcessId As Integer
End Class
