Imports System.IO
Imports System.Reflection
Imports Xunit
Imports Your_Favs

' One class, so the tests run one at a time: they share urls.fav in the program's folder.
Public Class FrmMainTests

    ' CodeBase, as the runner may run a shadow copy of the assembly.
    Private Shared ReadOnly Output As String = Path.GetDirectoryName(New Uri(GetType(frmMain).Assembly.CodeBase).LocalPath)
    Private Shared ReadOnly Stub As String = Path.GetFullPath(Path.Combine(Output, "../../../../stubs/browser"))

    ' The program keeps urls.fav in the current folder: here the output folder, not the runner's StartupPath.
    Private Function ShowWith(ParamArray lines As String()) As frmMain
        ' Set before any file call, so the relative names urls.fav and browser.log below resolve
        ' in Output.
        Directory.SetCurrentDirectory(Output)
        ' A browser.log left by an earlier test would let the Visit test pass without a new start,
        ' and would fail the nothing-selected test.
        File.Delete("browser.log")
        File.WriteAllLines("urls.fav", lines)
        ' Built only after urls.fav is written, since the tests expect the form to load its list
        ' from that file.
        Dim form As New frmMain
        form.Show()
        Return form
    End Function

    Private Sub DoubleClick(form As frmMain)
        ' OnDoubleClick is protected on Control, so reflection calls it on lstUrls to raise
        ' DoubleClick without a real mouse event.
        GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form.Controls("lstUrls"), {EventArgs.Empty})
    End Sub

    Private Function Appears(name As String) As Boolean
        Dim waited = 0
        ' Polls every 100 ms for at most 300 rounds, about 30 seconds, before giving up.
        While Not File.Exists(name) AndAlso waited < 300
            Threading.Thread.Sleep(100) : waited += 1
        End While
        ' Checks once more rather than trusting the loop, so a file that appears on the last round
        ' still counts.
        Return File.Exists(name)
    End Function

    <Fact>
    Public Sub Start_ExeOpensItsWindowAndCreatesUrlsFav_FormLoadsListSelectingLast()
        Dim fav = Path.Combine(Output, "urls.fav")
        File.Delete(fav)
        ' Runs the program under mono with Output as its working folder, so the urls.fav it
        ' creates is the file at fav.
        Dim exe = Process.Start(New ProcessStartInfo("mono", "YourFavs.exe") With {.UseShellExecute = False, .WorkingDirectory = Output})
        Try
            Assert.True(Appears(fav))
            Assert.False(exe.HasExited)
            ' A missing urls.fav is expected to be created empty, not seeded with entries.
            Assert.Equal(0L, New FileInfo(fav).Length)
        Finally
            ' In Finally, so the program never outlives a failed assert; the HasExited check
            ' avoids killing a process that has already ended.
            If Not exe.HasExited Then exe.Kill()
        End Try

        ' With none in StartupPath, the list can only come from the current folder's urls.fav.
        File.Delete(Path.Combine(Application.StartupPath, "urls.fav"))
        Dim form = ShowWith("https://a.example", "https://b.example")
        Dim lst = CType(form.Controls("lstUrls"), ListBox)
        Assert.Equal({"https://a.example", "https://b.example"}, lst.Items.Cast(Of String)())
        ' Index 1 is the last of the two loaded entries.
        Assert.Equal(1, lst.SelectedIndex)
        form.Close()
    End Sub

    <Fact>
    Public Sub AddUrl_AppendsToListAndFile()
        Dim form = ShowWith("https://a.example")
        Dim lst = CType(form.Controls("lstUrls"), ListBox)
        form.Controls("txtUrl").Text = "https://b.example"
        CType(form.Controls("btnAdd"), Button).PerformClick()
        Assert.Equal({"https://a.example", "https://b.example"}, lst.Items.Cast(Of String)())
        ' The new entry becomes the selection, here index 1 of 2.
        Assert.Equal(1, lst.SelectedIndex)
        Assert.Equal({"https://a.example", "https://b.example"}, File.ReadAllLines("urls.fav"))
        form.Close()
    End Sub

    <Fact>
    Public Sub RemoveSelectedUrl_TakesOneMatchingEntryFromListAndFile()
        Dim form = ShowWith("https://a.example", "https://b.example")
        Dim lst = CType(form.Controls("lstUrls"), ListBox)
        ' After loading, the last entry is selected, so the remove click takes that entry.
        CType(form.Controls("btnRemove"), Button).PerformClick()
        Assert.Equal({"https://a.example"}, lst.Items.Cast(Of String)())
        Assert.Equal({"https://a.example"}, File.ReadAllLines("urls.fav"))
        form.Close()

        ' Of two equal entries, the first leaves both list and file.
        form = ShowWith("https://a.example", "https://b.example", "https://a.example")
        lst = CType(form.Controls("lstUrls"), ListBox)
        CType(form.Controls("btnRemove"), Button).PerformClick()
        Assert.Equal({"https://b.example", "https://a.example"}, lst.Items.Cast(Of String)())
        Assert.Equal({"https://b.example", "https://a.example"}, File.ReadAllLines("urls.fav"))
        form.Close()
    End Sub

    <Fact>
    Public Sub Visit_DoubleClickStartsTheSelectedEntry()
        ' The stub's path is the entry, and the test takes browser.log appearing in the current
        ' folder as the sign that it was started.
        Dim form = ShowWith(Stub)
        DoubleClick(form)
        Assert.True(Appears("browser.log"))
        form.Close()
    End Sub

    <Fact>
    Public Sub NothingSelected_RemoveAndVisitDoNothing()
        Dim form = ShowWith(Stub, "https://a.example")
        Dim lst = CType(form.Controls("lstUrls"), ListBox)
        ' -1 clears the selection before both actions run.
        lst.SelectedIndex = -1
        CType(form.Controls("btnRemove"), Button).PerformClick()
        DoubleClick(form)
        ' The absence of browser.log can't be polled for, so a fixed wait gives a wrongly started
        ' stub time to write it.
        Threading.Thread.Sleep(500)
        Assert.Equal({Stub, "https://a.example"}, lst.Items.Cast(Of String)())
        Assert.Equal({Stub, "https://a.example"}, File.ReadAllLines("urls.fav"))
        Assert.False(File.Exists("browser.log"))
        form.Close()
    End Sub

    <Fact>
    Public Sub Finished_ClosesTheWindow()
        Dim form = ShowWith()
        CType(form.Controls("btnFinished"), Button).PerformClick()
        ' IsDisposed is the test's proof that the click closed the window.
        Assert.True(form.IsDisposed)
    End Sub

End Class
