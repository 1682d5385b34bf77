''' <summary>
''' Lets the user pick a folder and creates a Windows file share for it through the ADSI WinNT
''' provider on the local machine. It then adds the share's name and path as a row to Main's shares
''' list and closes.
''' </summary>
Public Class CreateShare

    Private Sub SelectFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectFolder.Click
        Me.Icon = Main.ico
        With FolderBrowserDialog1
            .Description = "Please select a folder to share."
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                LocalPath.Text = .SelectedPath
            End If
        End With
    End Sub

    Private Sub ShareFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShareFolder.Click
        Dim objShare As Object = GetObject("WinNT://" & Environment.MachineName & "/LanmanServer,FileService")
        Dim objNewShare As Object = objShare.Create("FileShare", ShareName.Text)
        objNewShare.Path = LocalPath.Text
        ' A MaxUserCount of -1 sets no limit on concurrent users.
        objNewShare.MaxUserCount = -1
        ' The share exists only once SetInfo commits it. If SetInfo throws, the row below is never
        ' added.
        objNewShare.SetInfo()
        With Main.shares.Items.Add(ShareName.Text)
            .SubItems.Add(LocalPath.Text)
        End With
        Me.Close()
    End Sub

    Private Sub CancelShare_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelShare.Click
        Me.Close()
    End Sub
End Class
