' Lists the local machine's file shares and its mapped network drives in two detail list views,
' both filled once when the form loads. Shares come from the WinNT provider's LanmanServer file
' service and are deleted through that same object. Mapped drives come from network-type drives
' matched against Win32_NetworkConnection and are removed by running net use with /delete. Other
' buttons open separate forms for adding shares or mapping drives, or open the selected path in
' Explorer, and each action uses only the first selected row.
Imports System.IO
Imports System.Net.NetworkInformation
Imports System.Management
Public Class Main
    Public sPath As String = Application.StartupPath
    ''' <summary>
    ''' The icon is read at construction from the Icons folder beside the executable, so that file
    ''' must exist before the form can be built.
    ''' </summary>
    Public ico As New System.Drawing.Icon(sPath & "\Icons\network.ico")
    Private Sub Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = ico
        ' Column order matches GetShares: the name is the item text and the path is SubItems(1),
        ' which OpenFolder reads.
        With shares
         .View = View.Details
         .Columns.Add("Name", 80, HorizontalAlignment.Left)
         .Columns.Add("Path", 350, HorizontalAlignment.Left)
        End With

        ' GetMaps fills these columns in order: the drive letter as item text, then the path,
        ' persistence and user as appended subitems.
        With maps
            .View = View.Details
            .Columns.Add("Drive Letter", 80, HorizontalAlignment.Left)
            .Columns.Add("Path", 210, HorizontalAlignment.Left)
            .Columns.Add("Persistent", 80, HorizontalAlignment.Left)
            .Columns.Add("User", 120, HorizontalAlignment.Left)
        End With
        GetShares()
        GetMaps()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Close()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        AboutBox1.Show()
    End Sub

    Private Sub AddShare_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddShare.Click
        CreateShare.Show()
    End Sub

    Private Sub RemShare_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemShare.Click
        If shares.SelectedItems.Count > 0 Then
            Dim compMgmt As Object
            compMgmt = GetObject("WinNT://" & Environment.MachineName & "/LanmanServer,FileService")
            ' The share is deleted by the name in the row's text, and the row is removed only if
            ' Delete returns without throwing.
            compMgmt.Delete("FileShare", shares.SelectedItems(0).Text)
            shares.SelectedItems(0).Remove()
        End If
    End Sub

    Private Sub Map_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Map.Click
        MapDrive.Show()
    End Sub

    Private Sub Unmap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Unmap.Click
        If maps.SelectedItems.Count > 0 Then
            Dim procInfoNet As System.Diagnostics.ProcessStartInfo = _
               New System.Diagnostics.ProcessStartInfo
            ' With windir set to C:\Windows this gives C:\Windows\system32\net.
            procInfoNet.FileName = Environment.ExpandEnvironmentVariables("%windir%\system32") & _
              "\net"
            ' The item text is a drive letter such as Z:, giving the arguments "use Z: /delete".
            procInfoNet.Arguments = "use " & maps.SelectedItems(0).Text & " /delete"
            ' The row is removed only when net has unmapped the drive.
            Using net As Process = System.Diagnostics.Process.Start(procInfoNet)
                ' This waits on the UI thread, so the form does not respond until net exits.
                net.WaitForExit()
                If net.ExitCode = 0 Then
                    maps.SelectedItems(0).Remove()
                End If
            End Using
        End If
    End Sub

    Private Sub OpenFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenFolder.Click
        If shares.SelectedItems.Count > 0 Then
            Shell("explorer.exe " & shares.SelectedItems(0).SubItems(1).Text, AppWinStyle.MinimizedFocus)
        End If
    End Sub

    Private Sub OpenLocation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenLocation.Click
        If maps.SelectedItems.Count > 0 Then
            Shell("explorer.exe " & maps.SelectedItems(0).Text, AppWinStyle.MinimizedFocus)
        End If
    End Sub

    Private Sub GetShares()
        Dim compMgmt, colShare, objShare As Object
        compMgmt = GetObject("WinNT://" & Environment.MachineName & "/LanmanServer,FileService")
        For Each objShare In compMgmt
            colShare = shares.Items.Add(objShare.name)
            With colShare.Subitems
                .add(objShare.path)
            End With
        Next
    End Sub
    Private Sub GetMaps()
        ' Clearing first lets GetMaps rebuild the list without duplicate rows.
        maps.Items.Clear()
        Dim netObj As ManagementObject
        Dim searcher As ManagementObjectSearcher
        Dim Persistent As String

        For Each drive As DriveInfo In DriveInfo.GetDrives()
            If drive.DriveType.ToString = "Network" Then
                ' A drive Name such as Z:\ is cut to Z:, the form used by LocalName in the query.
                Dim colMap As ListViewItem = maps.Items.Add(drive.Name.Substring(0, 2))
                searcher = New System.Management.ManagementObjectSearcher("SELECT * FROM Win32_NetworkConnection WHERE LocalName = '" & drive.Name.Substring(0, 2) & "'")
                Using results As ManagementObjectCollection = searcher.Get()
                    ' If no connection matches, the row keeps only its drive letter; each match
                    ' adds three more subitems.
                    For Each netObj In results
                        colMap.SubItems.Add(netObj("RemotePath").ToString())
                        ' Only the value "False" shows as No; any other value shows as Yes.
                        If netObj("Persistent") = "False" Then
                            Persistent = "No"
                        Else : Persistent = "Yes"
                        End If
                        colMap.SubItems.Add(Persistent)
                        colMap.SubItems.Add(netObj("UserName").ToString())
                    Next
                End Using
                searcher.Dispose()
            End If
        Next
    End Sub
End Class
