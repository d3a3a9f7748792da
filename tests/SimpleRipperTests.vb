''' <summary>
''' Tests of Simple Ripper through the real form.
''' Mono reads HOME once a process, so the run has its own HOME and each test starts there with
''' no settings file.
''' </summary>
Public Class SimpleRipperTests
    Implements IDisposable

    ''' <summary>
    ''' Every path below is derived from the run's own HOME, so the files the form reads and writes
    ''' are the test's files.
    ''' </summary>
    Private ReadOnly home As String = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
    Private ReadOnly settings As String = Path.Combine(home, "SimpleRipper.ini")
    Private ReadOnly music As String = Path.Combine(home, "Music")
    Private ReadOnly recorder As String = Path.Combine(home, "recorder.sh")
    Private ReadOnly recorded As String = Path.Combine(home, "recorded.txt")
    ''' <summary>
    ''' Even positions hold genre names and the following odd position holds that genre's URL; this
    ''' is read when the test instance is built, before any test moves the file.
    ''' </summary>
    Private ReadOnly stations As String() = File.ReadAllLines(Path.Combine(Application.StartupPath, "stations.txt"))
    Private form As SimpleRipper.SimpleRipper

    Sub New()
        ' Checked before anything is deleted, so a run whose HOME is not under the temp folder
        ' fails here instead of removing settings.
        Assert.StartsWith(Path.GetTempPath(), home) ' never the user's own settings
        ' File.Delete does not throw for a missing file, so the first test of a run starts here as
        ' well as any later one.
        File.Delete(settings)
        File.Delete(recorded)
        Directory.CreateDirectory(music)
        ' Stands in for the recorder: writes the arguments it gets, a line each.
        File.WriteAllText(recorder, "#!/bin/sh" & vbLf & "printf '%s\n' ""$@"" > " & recorded & vbLf)
        ' The script must be executable before any test asks the form to launch it, hence waiting
        ' for chmod to finish.
        Process.Start("chmod", "+x " & recorder).WaitForExit()
    End Sub

    Private Function Start() As SimpleRipper.SimpleRipper
        form = New SimpleRipper.SimpleRipper()
        form.Show()
        Return form
    End Function

    ''' <summary>
    ''' PerformClick returns only after the dialogs it opens are closed, and Answers' timer handles
    ''' them meanwhile; Using stops that timer before the next click, while the returned list still
    ''' holds the captions seen.
    ''' </summary>
    Private Function Click(button As Button, ParamArray steps() As Action(Of Form)) As List(Of String)
        Using answers As New Answers(steps)
            button.PerformClick()
            Return answers.Seen
        End Using
    End Function

    ''' <summary>The recorder's arguments, or Nothing when it was not started within the wait.</summary>
    Private Function RecorderArguments(Optional seconds As Integer = 10) As String()
        ' With the default of 10 seconds this polls 100 times, 100 ms apart.
        For i = 1 To seconds * 10
            ' The shell redirect can create the file before printf has written to it, so an empty
            ' file counts as not started yet.
            If File.Exists(recorded) AndAlso New FileInfo(recorded).Length > 0 Then Return File.ReadAllLines(recorded)
            Threading.Thread.Sleep(100)
        Next
        Return Nothing
    End Function

    <Fact>
    Public Sub Start_ListsCatalogsAndGenres_FirstOfEachAndMusicFolderWithoutSettings()
        Start()
        Assert.Equal("Simple Ripper v1.6", form.Text)
        Assert.Equal({"shoutCAST", "icecast (xiph)"}, form.RadioCatalog.Items.Cast(Of String)())
        ' Where with an index keeps positions 0, 2, 4, …, the genre names.
        Assert.Equal(stations.Where(Function(l, i) i Mod 2 = 0), form.genreList.Items.Cast(Of String)())
        Assert.Equal(0, form.RadioCatalog.SelectedIndex)
        Assert.Equal(0, form.genreList.SelectedIndex)
        Assert.Equal(music, form.SavePath.Text)
    End Sub

    <Fact>
    Public Sub Start_WithoutStationsFile_LoadsWithAnEmptyGenreList()
        Dim file = Path.Combine(Application.StartupPath, "stations.txt")
        ' Moved aside rather than deleted, so Finally can put it back for the tests that follow.
        IO.File.Move(file, file & ".away")
        Try
            Start()
            Assert.Empty(form.genreList.Items)
            Assert.Equal(0, form.RadioCatalog.SelectedIndex)
            Assert.Equal(music, form.SavePath.Text)
        Finally
            IO.File.Move(file & ".away", file)
        End Try
    End Sub

    <Fact>
    Public Sub Select_PutsThePickedGenresUrlIntoStreamUrl()
        ' Index 1 is the second genre, whose name is stations(2) and whose URL is stations(3).
        Start().genreList.SelectedIndex = 1
        Dim seen = Click(form.genreSelect, Answers.Press("OK"))
        Assert.Equal({"Stream Selected: The stream URL for '" & stations(2) & "' was selected, step 1 is complete."}, seen)
        Assert.Equal(stations(3), form.StreamName.Text)
        ' With nothing selected the click must open no dialog and keep the previous URL.
        form.genreList.SelectedIndex = -1 ' as when the saved genre is not in the list
        Assert.Empty(Click(form.genreSelect))
        Assert.Equal(stations(3), form.StreamName.Text)
    End Sub

    <Fact>
    Public Sub ClipboardPaste_PutsTheClipboardTextIntoStreamUrl()
        Start()
        Clipboard.SetText("http://127.0.0.1:8000/pasted")
        Click(form.ClipboardPaste)
        Assert.Equal("http://127.0.0.1:8000/pasted", form.StreamName.Text)
    End Sub

    <Fact>
    Public Sub Browse_PutsTheChosenFolderIntoStep2()
        Directory.CreateDirectory(Path.Combine(music, "chosen"))
        Start()
        Click(form.SaveBrowse, Answers.PickSubfolder("chosen"))
        Assert.Equal(Path.Combine(music, "chosen"), form.SavePath.Text)
    End Sub

    <Fact>
    Public Sub LetsGo_StartsTheRecorderWithUrlAndFolder_DoubleQuotesStripped()
        Dim folder = Path.Combine(home, "my""radio folder")
        Directory.CreateDirectory(folder)
        File.WriteAllLines(settings, {"0", "http://127.0.0.1:8000/st""ream", folder, recorder, "0"})
        Dim seen = Click(Start().StartRecording)
        Assert.Empty(seen)
        Assert.Equal({"http://127.0.0.1:8000/stream", "-d", Path.Combine(home, "myradio folder")}, RecorderArguments())
    End Sub

    <Fact>
    Public Sub LetsGo_StopsAtMissingFolderFirstThenAtEmptyUrl_StartingNothing()
        ' Both checks would fail here, so the first message shows the folder is checked before the
        ' URL.
        File.WriteAllLines(settings, {"0", "", Path.Combine(home, "missing"), recorder, "0"})
        Start()
        Assert.Equal({"Path Not Found: The path provided in step 2 does not exist!"}, Click(form.StartRecording, Answers.Press("OK")))
        form.SavePath.Text = music
        Assert.Equal({"No Stream URL: You need to supply a stream URL in the first step!"}, Click(form.StartRecording, Answers.Press("OK")))
        ' A short wait is enough to show nothing was launched after either refusal.
        Assert.Null(RecorderArguments(2))
    End Sub

    <Fact>
    Public Sub LetsGo_RecorderMissing_YesAndChosenFileIsStartedOnTheNextClickAndSaved()
        Start().StreamName.Text = "http://127.0.0.1:8000/stream"
        ' Without a settings file the recorder path is unknown, so the dialogs come in turn: Yes
        ' to the not-found question, OK to the next message, then the file dialog gets the
        ' script's path.
        Dim seen = Click(form.StartRecording, Answers.Press("Yes"), Answers.Press("OK"), Answers.OpenFile(recorder))
        Assert.Equal(3, seen.Count)
        Assert.StartsWith("StreamRipper Not Found: ", seen(0))
        Assert.StartsWith("Find streamripper.exe: ", seen(1))
        ' Choosing the file only records it; the recorder starts on the next click.
        Assert.Null(RecorderArguments(2))
        Click(form.StartRecording)
        Assert.Equal({"http://127.0.0.1:8000/stream", "-d", music}, RecorderArguments())
        form.Close()
        Assert.Equal(recorder, File.ReadAllLines(settings)(3))
    End Sub

    <Fact>
    Public Sub Settings_ClosingWritesFiveLines_NextStartRestoresThem()
        File.WriteAllLines(settings, {"0", "", music, recorder, "0"})
        Start()
        form.RadioCatalog.SelectedIndex = 1
        form.StreamName.Text = "http://127.0.0.1:8000/kept"
        form.SavePath.Text = home
        form.genreList.SelectedIndex = 2
        form.Close()
        Dim written = {"1", "http://127.0.0.1:8000/kept", home, recorder, "2"}
        Assert.Equal(written, File.ReadAllLines(settings))
        Start()
        Assert.Equal(1, form.RadioCatalog.SelectedIndex)
        Assert.Equal("http://127.0.0.1:8000/kept", form.StreamName.Text)
        Assert.Equal(home, form.SavePath.Text)
        Assert.Equal(2, form.genreList.SelectedIndex)
        ' Closing again without changes must write the same five lines back.
        form.Close()
        Assert.Equal(written, File.ReadAllLines(settings))
    End Sub

    <Fact>
    Public Sub Settings_SavedGenreIndexOutsideTheList_LeavesTheGenreUnselected()
        ' The genre index 99 is past the end of the list; the other settings must still load.
        File.WriteAllLines(settings, {"1", "http://127.0.0.1:8000/kept", home, recorder, "99"})
        Start()
        Assert.Equal(-1, form.genreList.SelectedIndex)
        Assert.Equal(1, form.RadioCatalog.SelectedIndex)
        Assert.Equal(home, form.SavePath.Text)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Only the most recently started form is held here.
        If form IsNot Nothing Then form.Dispose()
    End Sub
End Class
