' Add Share and Remove Share, through Main and CreateShare as the program joins them.
Partial Public Class MainTests

    <Fact>
    Public Sub AddShareMakesTheUsershareAndItsRow()
        ShareManager.My.Forms.Main.Show()
        ' Main is shown so that the AddShare click takes effect and opens the default CreateShare
        ' instance.
        ShareManager.My.Forms.Main.AddShare.PerformClick()
        Dim dialog As CreateShare = ShareManager.My.Forms.CreateShare
        dialog.ShareName.Text = "smtest_add"
        dialog.LocalPath.Text = Folder
        ' Finally deletes the usershare even when an assertion fails, leaving the machine's
        ' usershares as they were.
        Try
            dialog.ShareFolder.PerformClick()
            ' net usershare info prints each share as a bracketed name line followed by path= and
            ' the folder, each line ending in a line feed.
            Assert.Contains("[smtest_add]" & vbLf & "path=" & Folder & vbLf, FileServiceStub.RunNet("usershare info"))
            Dim row As ListViewItem = ShareManager.My.Forms.Main.shares.FindItemWithText("smtest_add")
            Assert.Equal(Folder, row.SubItems(1).Text)
            Assert.True(dialog.IsDisposed)
        Finally
            FileServiceStub.RunNet("usershare delete smtest_add")
        End Try
    End Sub

    <Fact>
    Public Sub AddShareWithoutANameThrowsAndChangesNothing()
        ShareManager.My.Forms.Main.Show()
        ' The listing and the row count are taken before the click so both can be compared after
        ' the failed attempt.
        Dim before As String = FileServiceStub.RunNet("usershare info")
        Dim rows As Integer = ShareManager.My.Forms.Main.shares.Items.Count
        ShareManager.My.Forms.Main.AddShare.PerformClick()
        Dim dialog As CreateShare = ShareManager.My.Forms.CreateShare
        dialog.LocalPath.Text = Folder
        ' With ShareName left empty, net's refusal reaches the test as the
        ' InvalidOperationException that RunNet throws on a nonzero exit code.
        Assert.Throws(Of InvalidOperationException)(Sub() dialog.ShareFolder.PerformClick())
        Assert.Equal(before, FileServiceStub.RunNet("usershare info"))
        Assert.Equal(rows, ShareManager.My.Forms.Main.shares.Items.Count)
        Assert.True(dialog.Visible)
    End Sub

    <Fact>
    Public Sub RemoveShareRemovesTheSelectedUsershareAndRowOnly()
        ' The share is added before Main is shown, so the test expects it among the rows Main
        ' lists and counted in rows.
        FileServiceStub.RunNet("usershare add smtest_remove " & Folder)
        Dim main As Main = ShareManager.My.Forms.Main
        main.Show()
        Dim rows As Integer = main.shares.Items.Count
        ' With nothing selected, this click must change nothing.
        main.RemShare.PerformClick()
        Assert.Equal(rows, main.shares.Items.Count)
        main.shares.FindItemWithText("smtest_remove").Selected = True
        main.RemShare.PerformClick()
        Assert.DoesNotContain("[smtest_remove]", FileServiceStub.RunNet("usershare info"))
        Assert.Null(main.shares.FindItemWithText("smtest_remove"))
        ' Only the selected share goes, so the count drops from rows to rows minus one.
        Assert.Equal(rows - 1, main.shares.Items.Count)
    End Sub
End Class
