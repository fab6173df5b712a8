' The movie browser's jobs, through BrowserForm with the events raised as the program receives
' them. Opening the movie's folder on a double-click is left out: Mono opens none.
Public Class BrowserFormTests
    Implements IDisposable

    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())
    Private ReadOnly form As New browser.BrowserForm()

    Public Sub New()
        Directory.CreateDirectory(dir)
        form.Show() ' runs Load; the runner passes more than one argument, so no list is read
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        form.Dispose()
        Directory.Delete(dir, True)
    End Sub

    ' Pumps the form's messages until the condition holds or ten seconds pass.
    Friend Shared Function WaitFor(condition As Func(Of Boolean)) As Boolean
        Dim watch = Stopwatch.StartNew()
        While Not condition() AndAlso watch.ElapsedMilliseconds < 10000
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
        Return condition()
    End Function

    Private Function Find(Of T As Control)(name As String) As T
        Return CType(form.Controls.Find(name, True)(0), T)
    End Function

    Private Shared Sub Raise(target As Control, method As String, e As EventArgs)
        target.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(target, New Object() {e})
    End Sub

    ' Lets both boxes finish their background loads, as the user's pauses do.
    Private Sub Settle()
        For Each box In {Find(Of PictureBox)("webpagebox"), Find(Of PictureBox)("posterbox")}
            WaitFor(Function() box.Image IsNot box.InitialImage)
        Next
    End Sub

    Private Function Movie(name As String) As String
        Dim moviePath = Path.Combine(dir, name)
        Find(Of ListBox)("filelistbox").Items.Add(moviePath)
        Return moviePath
    End Function

    ' A mouse click: SelectedIndexChanged and Click in one mouse-up.
    ' Loads report back through the form's messages, as on the program's own thread.
    Private Sub ClickRow(index As Integer)
        Threading.SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
        Dim list = Find(Of ListBox)("filelistbox")
        list.SelectedIndex = index
        Raise(list, "OnClick", EventArgs.Empty)
    End Sub

    <Fact>
    Public Sub LoadShowsTheHintAndPresetsBothSuffixes()
        Assert.StartsWith("Drag and drop movies", CType(Find(Of StatusStrip)("StatusStrip1").Items("status1"), ToolStripStatusLabel).Text)
        Assert.Equal("-poster.jpg", Find(Of ComboBox)("postercombo").Text)
        Assert.Equal("-web_image.png", Find(Of ComboBox)("webpagecombo").Text)
    End Sub

    <Fact>
    Public Sub DroppingFilesReplacesTheListAndOtherDataIsRefused()
        Dim list = Find(Of ListBox)("filelistbox")
        Movie("old.avi")
        Dim text As New DragEventArgs(New DataObject(DataFormats.Text, "a.avi"), 0, 0, 0, DragDropEffects.All, DragDropEffects.All)
        Raise(list, "OnDragEnter", text)
        Assert.Equal(DragDropEffects.None, text.Effect)
        Dim files As New DragEventArgs(New DataObject(DataFormats.FileDrop, New String() {"/m/b.avi", "/m/a.avi"}), 0, 0, 0, DragDropEffects.All, DragDropEffects.None)
        Raise(list, "OnDragEnter", files)
        Assert.Equal(DragDropEffects.All, files.Effect)
        Raise(list, "OnDragDrop", files)
        Assert.Equal(New String() {"/m/a.avi", "/m/b.avi"}, list.Items.Cast(Of String)().ToArray())
    End Sub

    <Fact>
    Public Sub SelectingWithTheMouseLoadsBothImages()
        Dim moviePath = Movie("a.avi")
        Using snapshot As New Drawing.Bitmap(4, 4)
            snapshot.Save(moviePath & "-web_image.png")
        End Using
        ClickRow(0)
        Assert.Equal(moviePath & "-web_image.png", Find(Of PictureBox)("webpagebox").ImageLocation)
        Assert.Equal(moviePath & "-poster.jpg", Find(Of PictureBox)("posterbox").ImageLocation)
        Assert.Equal(moviePath, form.Text)
        Settle() ' the poster is missing: its box shows the error image, the snapshot its picture
        Assert.Same(Find(Of PictureBox)("posterbox").ErrorImage, Find(Of PictureBox)("posterbox").Image)
        Assert.Equal(4, Find(Of PictureBox)("webpagebox").Image.Width)
    End Sub

    <Fact>
    Public Sub TypedSuffixesServeTheNextSelection()
        Dim moviePath = Movie("a.avi")
        Find(Of ComboBox)("webpagecombo").Text = "-shot.png"
        Find(Of ComboBox)("postercombo").Text = "-cover.jpg"
        ClickRow(0)
        Assert.Equal(moviePath & "-shot.png", Find(Of PictureBox)("webpagebox").ImageLocation)
        Assert.Equal(moviePath & "-cover.jpg", Find(Of PictureBox)("posterbox").ImageLocation)
    End Sub

    <Fact>
    Public Sub ClickingThePosterSwapsTheLargeBoxUntilTheRowIsClicked()
        Dim moviePath = Movie("a.avi")
        Dim large = Find(Of PictureBox)("webpagebox")
        ClickRow(0)
        For Each expected In {"-poster.jpg", "-web_image.png", "-poster.jpg"}
            Settle()
            Raise(Find(Of PictureBox)("posterbox"), "OnClick", EventArgs.Empty)
            Assert.Equal(moviePath & expected, large.ImageLocation)
        Next
        Settle()
        ClickRow(0)
        Assert.Equal(moviePath & "-web_image.png", large.ImageLocation)
    End Sub

    <Fact>
    Public Sub ClickingTheLargeBoxOpensTheMovie()
        ' Mono's shell runs only executable files, so a script stands in for the movie.
        Dim moviePath = Movie("a.sh")
        File.WriteAllText(moviePath, "#!/bin/sh" & vbLf & "touch """ & moviePath & ".opened""" & vbLf)
        Process.Start("chmod", "+x """ & moviePath & """").WaitForExit()
        Raise(Find(Of PictureBox)("webpagebox"), "OnClick", EventArgs.Empty) ' no row selected yet: opens nothing
        ClickRow(0)
        Raise(Find(Of PictureBox)("webpagebox"), "OnClick", EventArgs.Empty)
        Assert.True(WaitFor(Function() File.Exists(moviePath & ".opened")))
    End Sub
End Class

' Jobs that read the process itself: the built program started as a user starts it.
Public Class ProgramTests

    Private Shared Function Xdotool(arguments As String) As String
        Using tool = Process.Start(New ProcessStartInfo("xdotool", arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True})
            If Not tool.WaitForExit(30000) Then tool.Kill()
            Return tool.StandardOutput.ReadToEnd().Trim()
        End Using
    End Function

    ' Starts the program, hands its window's id on and ends it.
    Private Shared Sub WithProgram(arguments As String, use As Action(Of String))
        Dim program = Process.Start("mono", """" & GetType(browser.BrowserForm).Assembly.Location & """ " & arguments)
        Try
            use(Xdotool("search --sync --onlyvisible --name ^Browser$"))
        Finally
            program.Kill()
            program.WaitForExit()
        End Try
    End Sub

    <Fact>
    Public Sub StartOpensTheBrowserWindow()
        WithProgram("", Sub(window) Assert.Equal("Browser", Xdotool("getwindowname " & window)))
    End Sub

    <Fact>
    Public Sub AListFileArgumentFillsTheListSorted()
        Dim list = Path.GetTempFileName()
        File.WriteAllLines(list, {"/movies/b.avi", "/movies/a.avi"})
        WithProgram("""" & list & """", Sub(window)
                                              Xdotool("key --window " & window & " Home")
                                              Assert.True(BrowserFormTests.WaitFor(Function() Xdotool("getwindowname " & window) = "/movies/a.avi"))
                                          End Sub)
        File.Delete(list)
    End Sub
End Class
