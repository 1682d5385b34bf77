<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Each test drives the program's own forms, as My.Forms makes them, and closes them after.
Partial Public Class MainTests
    Implements IDisposable

    Private Shared ReadOnly Folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "sharemanager-test")).FullName
    ' The net stand-in's table of connections, of the tests' own.
    Private Shared ReadOnly Table As String = Path.Combine(Folder, "net-use")
    ' Where the Explorer stand-in writes what it was asked to open.
    Private Shared ReadOnly ExplorerLog As String = Path.Combine(Folder, "explorer-log")

    Public Sub New()
        Environment.SetEnvironmentVariable("NET_USE_TABLE", Table)
        Environment.SetEnvironmentVariable("EXPLORER_LOG", ExplorerLog)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each form As Form In Application.OpenForms.Cast(Of Form)().ToList()
            form.Close()
        Next
        File.Delete(Table)
        File.Delete(ExplorerLog)
    End Sub

    ' What a stand-in has written to the file so far; nothing when it has written none.
    Private Shared Function TextOfFile(ByVal filePath As String) As String
        Return If(File.Exists(filePath), File.ReadAllText(filePath), "")
    End Function

    ' Waits, within ten seconds, for what a program that the form started without waiting does.
    Private Shared Sub WaitFor(ByVal done As Func(Of Boolean))
        Dim limit As Date = Date.Now.AddSeconds(10)
        While Not done() AndAlso Date.Now < limit
            Threading.Thread.Sleep(100)
        End While
        Assert.True(done())
    End Sub

    <Fact>
    Public Sub StartListsUsershares()
        FileServiceStub.RunNet("usershare add smtest_start " & Folder)
        Try
            ShareManager.My.Forms.Main.Show()
            Dim row As ListViewItem = ShareManager.My.Forms.Main.shares.FindItemWithText("smtest_start")
            Assert.NotNull(row)
            Assert.Equal(Folder, row.SubItems(1).Text)
        Finally
            FileServiceStub.RunNet("usershare delete smtest_start")
        End Try
    End Sub

    <Fact>
    Public Sub HelpAboutShowsTheBoxAndOkClosesIt()
        ShareManager.My.Forms.Main.Show()
        ShareManager.My.Forms.Main.AboutToolStripMenuItem.PerformClick()
        Dim about As AboutBox1 = ShareManager.My.Forms.AboutBox1
        Assert.True(about.Visible)
        about.OKButton.PerformClick()
        Assert.True(about.IsDisposed)
    End Sub

    <Fact>
    Public Sub FileExitClosesMain()
        Dim main As Main = ShareManager.My.Forms.Main
        main.Show()
        main.ExitToolStripMenuItem.PerformClick()
        Assert.True(main.IsDisposed)
    End Sub
End Class
