' One test a job of Form1, on a folder that the test fills. listeur lists the folder named by the
' process's first argument; under dotnet test on Mono that is the test host's "--port", a relative
' path, so the tests make that folder in the working directory. They share it, so they run in one
' class, one after another.
Public Class Form1Tests
    Implements IDisposable

    ''' <summary>
    ''' Every test reads the folder from the same first process argument, so they all share one
    ''' folder on disk.
    ''' </summary>
    Private ReadOnly folder As String = Environment.GetCommandLineArgs()(1)
    Private ReadOnly form As Form1
    ''' <summary>
    ''' Expected sizes are built with the current culture's decimal separator, so the assertions
    ''' hold whichever culture the tests run under.
    ''' </summary>
    Private ReadOnly point As String = Globalization.NumberFormatInfo.CurrentInfo.NumberDecimalSeparator

    Public Sub New()
        ' xUnit builds a new instance for each test, so every test starts from a freshly rebuilt
        ' folder, even after a test that deleted or changed it.
        If Directory.Exists(folder) Then Directory.Delete(folder, True)
        Directory.CreateDirectory(Path.Combine(folder, "sub"))
        File.WriteAllText(Path.Combine(folder, "a.txt"), "hello")
        ' The array's upper bound is inclusive, so the file holds 12345 bytes, which the list
        ' should show as 12.345 Kb.
        File.WriteAllBytes(Path.Combine(folder, "big.bin"), New Byte(12344) {})
        form = New Form1()
        ' The tests read the list right after Show, so they expect the form to have filled it by
        ' then.
        form.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
        ' The form is disposed before the folder is deleted. Tests that remove the folder must
        ' create it again, or this Delete throws.
        Directory.Delete(folder, True)
    End Sub

    Private Function Lines() As String()
        ' Empty entries are dropped, so a trailing line break adds no blank line.
        Return form.TextBox1.Text.Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
    End Function

    ' Clicks a button, closes the message box that it opens and gives back that box's title.
    Private Function ClickAndCloseMessageBox(button As Button) As String
        Dim title As String = Nothing
        ' The timer ticks on the UI thread, so it can still run while the button's modal box runs
        ' its own message loop. It treats any open form other than the tested one as the box.
        Dim closer As New Timer With {.Interval = 200}
        AddHandler closer.Tick, Sub()
                                    For Each open As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                        If open IsNot form Then title = open.Text : open.Close()
                                    Next
                                End Sub
        closer.Start()
        button.PerformClick()
        ' PerformClick returns only after the box is closed. Disposing the timer then stops it
        ' from closing later windows.
        closer.Dispose()
        Return title
    End Function

    <Fact>
    Public Sub StartListsFilesWithSizesAndCounts()
        ' Sorting makes the check independent of listing order. For example, 12345 bytes reads as
        ' 12.345 Kb.
        Assert.Equal({"a - 5 B", "big - 12" & point & "345 Kb"}, Lines().OrderBy(Function(l) l).ToArray())
        Assert.Equal("(2)", form.Label_nb_fichiers.Text)
        Assert.Equal("(1)", form.Label_nb_dossiers.Text)
        Assert.Equal(form.ProgressBar.Maximum, form.ProgressBar.Value)
        ' The bar's maximum is three, the same total as the two files and one subfolder counted
        ' above.
        Assert.Equal(3, form.ProgressBar.Maximum)
        ' A folder that is not there is told in the list instead of stopping the program.
        Directory.Delete(folder, True)
        Using missing As New Form1()
            missing.Show()
            Assert.Contains(folder, missing.TextBox1.Text)
        End Using
        ' The folder is created again so that Dispose has a folder to delete.
        Directory.CreateDirectory(folder)
    End Sub

    <Fact>
    Public Sub DossierAddsSubfolders()
        ' Setting Checked relies on the form rebuilding the list at once, with no waiting.
        form.CheckBox_dossiers.Checked = True
        Assert.Contains("[sub]", Lines())
    End Sub

    <Fact>
    Public Sub FichiersUntickedLeavesFilesOut()
        form.CheckBox_dossiers.Checked = True
        form.CheckBox_fichiers.Checked = False
        Assert.Equal({"[sub]"}, Lines())
    End Sub

    <Fact>
    Public Sub TaillesUntickedShowsNoSize()
        form.CheckBox_taille.Checked = False
        Assert.Contains("a", Lines())
    End Sub

    <Fact>
    Public Sub DatesShowsLastWriteTime()
        form.CheckBox_date.Checked = True
        ' The date uses the default ToString format, so it must match the form's own formatting.
        Dim written = File.GetLastWriteTime(Path.Combine(folder, "a.txt")).ToString
        Assert.Contains(written & " a - 5 B", Lines())
    End Sub

    <Fact>
    Public Sub CheminsShowsFullPaths()
        form.CheckBox_dossiers.Checked = True
        form.CheckBox_racine.Checked = True
        Dim full = Path.Combine(Path.GetFullPath(folder), "a")
        Assert.Contains(full & " - 5 B", Lines())
        ' File lines use the full path, while the subfolder line uses the folder path as given,
        ' which here is relative.
        Assert.Contains("[" & Path.Combine(folder, "sub") & "]", Lines())
        form.CheckBox_extension.Checked = True
        Assert.Contains(full & ".txt - 5 B", Lines())
    End Sub

    <Fact>
    Public Sub ExtentionsKeepsExtension()
        form.CheckBox_extension.Checked = True
        Assert.Contains("a.txt - 5 B", Lines())
    End Sub

    <Fact>
    Public Sub TimerRebuildsList()
        File.WriteAllText(Path.Combine(folder, "new.txt"), "")
        form.Timer1.Interval = 100
        Dim until = DateTime.Now.AddSeconds(10)
        ' DoEvents pumps messages so Timer1's ticks can run. The ten-second limit makes a broken
        ' timer fail the test instead of hanging it.
        Do While Not Lines().Contains("new - 0 B") AndAlso DateTime.Now < until
            Application.DoEvents()
        Loop
        Assert.Contains("new - 0 B", Lines())
    End Sub

    <Fact>
    Public Sub CopierPutsListOnClipboard()
        Assert.Equal("Copié", ClickAndCloseMessageBox(form.Button2))
        Assert.Equal(form.TextBox1.Text, Clipboard.GetText())
    End Sub

    <Fact>
    Public Sub SaveWritesListBesideFolder()
        Assert.Equal("Enregistré", ClickAndCloseMessageBox(form.Button1))
        Assert.Equal(form.TextBox1.Text, File.ReadAllText(folder & ".txt"))
        File.Delete(folder & ".txt")
        ' A place that can't be written gets an error message instead of stopping the program.
        Directory.CreateDirectory(folder & ".txt")
        Assert.Equal("Erreur", ClickAndCloseMessageBox(form.Button1))
        Directory.Delete(folder & ".txt")
    End Sub

    <Fact>
    Public Sub ListAndProgressBarFollowWindowSize()
        form.Size = New Drawing.Size(600, 500)
        ' These fixed offsets are the margins the resize handler must keep at any window size.
        Assert.Equal(form.Width - 15, form.TextBox1.Width)
        Assert.Equal(form.Height - 138, form.TextBox1.Height)
        Assert.Equal(form.Width - 16, form.ProgressBar.Width)
        Assert.Equal(form.Height - 61, form.ProgressBar.Top)
    End Sub

    <Fact>
    Public Sub DonationLinkGrowsBrowserAndWindow()
        ' OnLinkClicked is protected, so reflection raises the click as a real user click would.
        GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
            .Invoke(form.LinkLabel1, {New LinkLabelLinkClickedEventArgs(form.LinkLabel1.Links(0))})
        Assert.Equal(New Drawing.Size(800, 400), form.Size)
        Assert.Equal(New Drawing.Size(800, 400), form.WebBrowser1.Size)
    End Sub

    <Fact>
    Public Sub SizesStepByThousandFromBytesToUnits()
        ' Each unit is a thousand of the one below. So 9998 stays in bytes, 12500001 reads as 12.5
        ' Mb, and 9999999999 shows as 10 Gb.
        Assert.Equal("9998 B", form.GetSizeReadable(9998))
        Assert.Equal("12" & point & "345 Kb", form.GetSizeReadable(12345))
        Assert.Equal("12" & point & "5 Mb", form.GetSizeReadable(12500001))
        Assert.Equal("10 Gb", form.GetSizeReadable(9999999999))
        Assert.Equal("10 Tb", form.GetSizeReadable(10 ^ 13))
        Assert.Equal("10 Pb", form.GetSizeReadable(10 ^ 16))
    End Sub
End Class
