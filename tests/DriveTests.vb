' Map Drive and Unmap Drive, through Main and MapDrive as the program joins them.
Partial Public Class MainTests

    ' Maps //fileserver/docs for the user tester through the Map Drive dialog and returns its row
    ' in Main.
    Private Shared Function MapThroughDialog(ByVal letter As String, ByVal password As String, ByVal persistent As Boolean) As ListViewItem
        ' Main is shown first because PerformClick does nothing on a button that is not visible;
        ' the Map click is expected to open the default MapDrive instance fetched next.
        ShareManager.My.Forms.Main.Show()
        ShareManager.My.Forms.Main.Map.PerformClick()
        Dim dialog As MapDrive = ShareManager.My.Forms.MapDrive
        dialog.DriveLetter.Text = letter
        dialog.RemotePath.Text = "//fileserver/docs"
        dialog.UserName.Text = "tester"
        dialog.Password.Text = password
        dialog.PersistentConn.Checked = persistent
        ' A map that succeeds is expected to close the dialog, so IsDisposed being true separates
        ' success from the refused case tested below.
        dialog.CreateMap.PerformClick()
        Assert.True(dialog.IsDisposed)
        ' FindItemWithText matches the start of each row's first column, the drive letter, and
        ' returns Nothing when no row matches.
        Return ShareManager.My.Forms.Main.maps.FindItemWithText(letter)
    End Function

    <Fact>
    Public Sub MapDriveRecordsTheConnectionAndItsRow()
        Dim row As ListViewItem = MapThroughDialog("Z:", "", True)
        ' Empty password and persistent True give one tab-separated line of letter, path, user and
        ' Yes, with no password field.
        Assert.Equal("Z:" & vbTab & "//fileserver/docs" & vbTab & "tester" & vbTab & "Yes" & vbLf, TextOfFile(Table))
        ' The row's columns run letter, path, persistence, user, an order different from the table
        ' line above.
        Assert.Equal({"Z:", "//fileserver/docs", "Yes", "tester"}, row.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(item) item.Text))
    End Sub

    <Fact>
    Public Sub MapDriveWithAPasswordMapsAndKeepsNoPassword()
        MapThroughDialog("Y:", "secret", False)
        ' With password secret and persistent False the line ends in No, and the password appears
        ' nowhere in it.
        Assert.Equal("Y:" & vbTab & "//fileserver/docs" & vbTab & "tester" & vbTab & "No" & vbLf, TextOfFile(Table))
    End Sub

    <Fact>
    Public Sub MapDriveThatNetRefusesShowsTheErrorAndListsNoDrive()
        ' The same opening steps as MapThroughDialog, but the click below is expected to raise a
        ' modal error box, so it cannot be made through that helper.
        ShareManager.My.Forms.Main.Show()
        ShareManager.My.Forms.Main.Map.PerformClick()
        Dim dialog As MapDrive = ShareManager.My.Forms.MapDrive
        dialog.RemotePath.Text = "//fileserver/docs"
        ' The drive letter stays on the prompt text, which net refuses. The timer closes the
        ' error message, whose modal loop it ticks in.
        Dim message As Form = Nothing
        ' The timer is enabled before the click so that it can tick inside the message box's loop;
        ' Using disposes it once PerformClick returns.
        Using closer As New Timer With {.Interval = 100, .Enabled = True}
            AddHandler closer.Tick, Sub()
                                        ' Any open form that is neither Main nor MapDrive is taken
                                        ' as the error box; Nothing means it has not appeared yet,
                                        ' so ticking goes on.
                                        message = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(form) TypeOf form IsNot Main AndAlso TypeOf form IsNot MapDrive)
                                        If message IsNot Nothing Then
                                            closer.Stop()
                                            message.Close()
                                        End If
                                    End Sub
            dialog.CreateMap.PerformClick()
        End Using
        ' message is set only once a box was found and closed, so NotNull proves the error was
        ' shown, while the dialog stays open and Main lists no drive.
        Assert.NotNull(message)
        Assert.False(dialog.IsDisposed)
        Assert.Equal(0, ShareManager.My.Forms.Main.maps.Items.Count)
    End Sub

    <Fact>
    Public Sub UnmapDriveRemovesTheSelectedConnectionAndRowOnly()
        Dim row As ListViewItem = MapThroughDialog("X:", "", False)
        Dim main As Main = ShareManager.My.Forms.Main
        ' No row is selected yet, so this first click must leave the single row in place.
        main.Unmap.PerformClick()
        Assert.Equal(1, main.maps.Items.Count)
        row.Selected = True
        main.Unmap.PerformClick()
        ' Once the row is selected, Unmap must leave the connection table empty and the list with
        ' no rows.
        Assert.Equal("", TextOfFile(Table))
        Assert.Equal(0, main.maps.Items.Count)
    End Sub
End Class
