Imports System.IO
Imports System.Threading

Public Class MapDrive

    Private Sub MapDrive_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'set the form icon
        Me.Icon = Main.ico
        'Remove the drive letters that are currently in use from the list displayed to the user.
        For Each objDrive As DriveInfo In DriveInfo.GetDrives
            ' DriveInfo.Name has the form "C:\", so its first two characters match the list
            ' entries (a shorter name, such as "/", is taken whole); removing an entry that is not
            ' listed does nothing.
            DriveLetter.Items.Remove(Strings.Left(objDrive.Name, 2))
        Next
        UserName.Text = Thread.CurrentPrincipal.Identity.Name

    End Sub

    Private Sub CreateMap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreateMap.Click
        Try
            Dim persistent As String
            Dim net As Process
            If PersistentConn.Checked Then
                ' These are the values the /PERSISTENT switch takes.
                persistent = "Yes"
            Else
                persistent = "No"
            End If
            'if no password is entered, the current logged on user is used without prompting for a password
            If Password.Text = "" Then
                Dim procInfoNet As New ProcessStartInfo
                procInfoNet.FileName = Environment.ExpandEnvironmentVariables("%windir%\system32") & "\net"
                procInfoNet.Arguments = "use " & QuoteArg(DriveLetter.Text) & " " & QuoteArg(RemotePath.Text) & " /USER:" & QuoteArg(UserName.Text) & " /PERSISTENT:" & persistent
                net = Process.Start(procInfoNet)
            Else
                Dim procInfoNet As New ProcessStartInfo
                procInfoNet.FileName = Environment.ExpandEnvironmentVariables("%windir%\system32") & "\net"
                ' The password goes as the positional argument right after the remote path.
                procInfoNet.Arguments = "use " & QuoteArg(DriveLetter.Text) & " " & QuoteArg(RemotePath.Text) & " " & QuoteArg(Password.Text) & " /USER:" & QuoteArg(UserName.Text) & " /PERSISTENT:" & persistent
                net = Process.Start(procInfoNet)
            End If
            ' The drive is listed only when net has mapped it; a failure goes to the message below.
            Using net
                net.WaitForExit()
                If net.ExitCode <> 0 Then
                    Throw New IOException("net use exited with code " & net.ExitCode & ".")
                End If
            End Using
            'Add proper information into maps listview
            With Main.maps.Items.Add(DriveLetter.Text)
                .SubItems.Add(RemotePath.Text)
                .SubItems.Add(persistent)
                .SubItems.Add(UserName.Text)
            End With
            Me.Close()
        Catch
            MessageBox.Show("Error connecting to server.")
        End Try
    End Sub

    'Wraps a user supplied value in quotes so it is passed to net as a single argument.
    Private Shared Function QuoteArg(ByVal value As String) As String
        If value Is Nothing Then
            value = ""
        End If
        ' Embedded quotes are removed so a value cannot close its quotes early and add arguments
        ' to net.
        Return """" & value.Replace("""", "") & """"
    End Function

    Private Sub CancelMap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelMap.Click
        Me.Close()
    End Sub
End Class
