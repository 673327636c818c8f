' Stand-in for Windows' WMI service, which this machine lacks (no COM for GetObject("winmgmts:…")).
' Compiled only when the build is not on Windows. It serves what KillProcess calls: GetObject, then
' ExecQuery("select * from win32_process where name=""…""") and Terminate() on each process found.
Public Module Wmi
    Public Function GetObject(ByVal chemin As String) As Object
        Return New ServiceWmi
    End Function
End Module

Public Class ServiceWmi
    Public Function ExecQuery(ByVal requete As String) As List(Of ProcessusWmi)
        ' le nom entre les guillemets de where name="…", sans les échappements \\ et \"
        Dim nom As String = System.Text.RegularExpressions.Regex.Match(requete, "where name=""((?:\\.|[^""\\])*)""").Groups(1).Value
        nom = System.Text.RegularExpressions.Regex.Replace(nom, "\\(.)", "$1")
        Dim liste As New List(Of ProcessusWmi)
        For Each p As Process In Process.GetProcessesByName(System.IO.Path.GetFileNameWithoutExtension(nom))
            liste.Add(New ProcessusWmi With {.Processus = p})
        Next
        Return liste
    End Function
End Class

Public Class ProcessusWmi
    Public Processus As Process
    Public Sub Terminate()
        Processus.Kill()
    End Sub
End Class
