' Stand-in for the Windows file-sharing service (LanmanServer) that GetObject reaches through
' ADSI as "WinNT://<machine>/LanmanServer,FileService", which Mono cannot reach. Its shares are
' this machine's Samba usershares, read and written with Samba's `net usershare`. The project
' compiles this file only where the OS is not Windows; there, GetObject in Main and CreateShare
' calls the function below instead of Visual Basic's.
Module FileServiceStub

    Public Function GetObject(ByVal PathName As String) As Object
        If PathName = "WinNT://" & Environment.MachineName & "/LanmanServer,FileService" Then
            Return New FileService()
        End If
        Return Interaction.GetObject(PathName)
    End Function

    ' Runs Samba's net and returns what it printed; throws with Samba's message when it fails.
    Friend Function RunNet(ByVal arguments As String) As String
        Dim info As New ProcessStartInfo("net", arguments)
        info.UseShellExecute = False
        info.RedirectStandardOutput = True
        info.RedirectStandardError = True
        Using proc As Process = Process.Start(info)
            Dim output As String = proc.StandardOutput.ReadToEnd()
            Dim errors As String = proc.StandardError.ReadToEnd()
            proc.WaitForExit()
            If proc.ExitCode <> 0 Then
                Throw New InvalidOperationException((errors & output).Trim())
            End If
            Return output
        End Using
    End Function

    ' Puts a value in double quotes so that net gets it as one argument, backslashes and quotes
    ' kept.
    Friend Function Quote(ByVal value As String) As String
        Return """" & value.Replace("\", "\\").Replace("""", "\""") & """"
    End Function
End Module

' The file service: enumerating it gives the usershares, as `net usershare info` lists them.
' Create and Delete take the class name "FileShare", the only class asked for.
Public Class FileService
    Implements IEnumerable

    Public Function Create(ByVal className As String, ByVal name As String) As FileShare
        Return New FileShare With {.Name = name}
    End Function

    Public Sub Delete(ByVal className As String, ByVal name As String)
        RunNet("usershare delete " & Quote(name))
    End Sub

    Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
        Dim shares As New List(Of FileShare)
        For Each line As String In RunNet("usershare info").Split(ControlChars.Lf)
            If line.StartsWith("[") AndAlso line.EndsWith("]") Then
                shares.Add(New FileShare With {.Name = line.Substring(1, line.Length - 2)})
            ElseIf line.StartsWith("path=") AndAlso shares.Count > 0 Then
                shares(shares.Count - 1).Path = line.Substring("path=".Length)
            End If
        Next
        Return shares.GetEnumerator()
    End Function
End Class

' One share: its name and the folder it shares. SetInfo shares the folder under the name;
' MaxUserCount is only kept.
Public Class FileShare
    Public Property Name As String
    Public Property Path As String
    Public Property MaxUserCount As Integer

    Public Sub SetInfo()
        RunNet("usershare add " & Quote(Name) & " " & Quote(Path))
    End Sub
End Class
