' A Windows Forms window that sets up a Streamripper recording. On load it reads station name/URL
' pairs from stations.txt beside the program and restores the last choices from an ini file in the
' user's documents folder; it writes them back on closing. The stream URL can be pasted, taken
' from a picked station, or copied from a catalog site. Before launching Streamripper, the start
' button checks the save folder, the URL and the path to streamripper.exe, which is kept in a
' field shared by the load, start and close handlers.
Imports System
Imports System.IO
Imports System.IO.StreamReader
Imports System.IO.StreamWriter

Public Class SimpleRipper
    ''' <summary>
    ''' With an upper bound of 32, these hold 33 name/URL pairs; Load resizes them to fit the stations file.
    ''' </summary>
    Dim genres(32) As String
    Dim genresSource(32) As String
    ''' <summary>
    ''' These are parallel to catalogWebpages: the catalog chosen in RadioCatalog selects the
    ''' webpage at the same index.
    ''' </summary>
    Dim catalogs() As String = {"shoutCAST", "icecast (xiph)"}
    Dim catalogWebpages() As String = {"http://classic.shoutcast.com/", "http://dir.xiph.org/"}
    Dim streamRipperExe As String = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles) + "/Streamripper/streamripper.exe"
    Dim settingsFile As String = Environment.GetFolderPath(Environment.SpecialFolder.Personal) + "/SimpleRipper.ini"
    Dim needHelp As Boolean = True

    Private Sub SimpleRipper_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim stations As String = Application.StartupPath() & "/stations.txt"
        If (File.Exists(stations)) Then
            Dim stationLines() As String = File.ReadAllLines(stations)
            Dim pair As Integer = 0
            ' The upper bound is the line count divided by two. With 4 lines it is 2, giving slots
            ' 0 to 2, so slot 2 stays Nothing. With 5 lines the last name gets no URL.
            ReDim genres(stationLines.Length \ 2), genresSource(stationLines.Length \ 2)
            For j As Integer = 0 To stationLines.Length - 1
                If (j Mod 2 = 0) Then
                    genres(pair) = stationLines(j)
                Else
                    genresSource(pair) = stationLines(j)
                    pair += 1
                End If
            Next
        End If
        For Each catalog As String In catalogs
            RadioCatalog.Items.Add(catalog)
        Next
        ' Unfilled slots are Nothing, which VB treats as equal to "", so they are skipped. List
        ' positions are later used as indexes into genresSource, so they match only while every
        ' skipped entry comes after the added ones.
        For Each genre As String In genres
            If (genre <> "") Then
                genreList.Items.Add(genre)
            End If
        Next
        If (File.Exists(settingsFile)) Then
            Dim reader As New StreamReader(settingsFile)
            ' Lines are read in the same order FormClosing writes them. Val turns each numeric
            ' line into an index.
            RadioCatalog.SelectedIndex = Val(reader.ReadLine())
            StreamName.Text = reader.ReadLine()
            SavePath.Text = reader.ReadLine()
            streamRipperExe = reader.ReadLine()
            ' The saved station index may no longer fit the list, for example after stations.txt
            ' changes, so a failing assignment is ignored.
            Try
                genreList.SelectedIndex = Val(reader.ReadLine())
            Catch ex As Exception

            End Try

            reader.Close()
            needHelp = False
        Else
            RadioCatalog.SelectedIndex = 0
            If (genreList.Items.Count > 0) Then genreList.SelectedIndex = 0
            SavePath.Text = Environment.GetFolderPath(Environment.SpecialFolder.MyMusic)
        End If
    End Sub

    Private Sub SaveBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveBrowse.Click
        SaveDialog.RootFolder = Environment.SpecialFolder.Desktop
        SaveDialog.SelectedPath = SavePath.Text
        If (SaveDialog.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            SavePath.Text = SaveDialog.SelectedPath
        End If
    End Sub


    Private Sub SimpleRipper_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' False replaces the whole file each time, so it always holds exactly the five lines
        ' written below.
        Dim writer As New StreamWriter(settingsFile, False)
        writer.WriteLine(RadioCatalog.SelectedIndex)
        writer.WriteLine(StreamName.Text)
        writer.WriteLine(SavePath.Text)
        writer.WriteLine(streamRipperExe)
        writer.WriteLine(genreList.SelectedIndex)
        writer.Close()
    End Sub

    Private Sub BrowseCatalog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BrowseCatalog.Click
        MsgBox("You will be brought to the Internet radio's website. Instead of left-clicking the 'Tune in!' or M3U link, right-click it and copy the shorcut/link. After you do this, click the 'Clipboard Paste' button to complete step 1.", MsgBoxStyle.OkOnly, "Instructions")
        Try
            System.Diagnostics.Process.Start(catalogWebpages(RadioCatalog.SelectedIndex))
        Catch ex As Exception

        End Try
    End Sub

    Private Sub StartRecording_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartRecording.Click
        ' The checks run in order, and only the first failing one is reported.
        If (Not Directory.Exists(SavePath.Text)) Then
            MsgBox("The path provided in step 2 does not exist!", MsgBoxStyle.OkOnly, "Path Not Found")
        ElseIf (StreamName.Text = "") Then
            MsgBox("You need to supply a stream URL in the first step!", MsgBoxStyle.OkOnly, "No Stream URL")
        ElseIf (Not File.Exists(streamRipperExe)) Then
            Dim result As Integer = MsgBox("StreamRipper not found. Have you installed StreamRipper yet?", MsgBoxStyle.YesNo, "StreamRipper Not Found")
            If result = MsgBoxResult.Yes Then
                MsgBox("OK, good. Please find the 'streamripper.exe' file in the next dialog (where you installed it). After you are done, hit 'Let's Go' again!", MsgBoxStyle.OkOnly, "Find streamripper.exe")
                If (FindSR.ShowDialog() = Windows.Forms.DialogResult.OK) Then
                    ' The chosen path is only stored here, and FormClosing saves it. Recording
                    ' starts on the next click.
                    streamRipperExe = FindSR.FileName
                End If
            Else
                MsgBox("We will forward you to the download page. Select and run the latest windows installer. When installed, click 'Let's Go' again!", MsgBoxStyle.OkOnly, "Install StreamRipper")
                System.Diagnostics.Process.Start("http://sourceforge.net/project/showfiles.php?group_id=6172&package_id=258843")
            End If
        Else
            ' The command line is built as the quoted exe, the quoted URL and -d with the quoted
            ' folder. Quotes are stripped from both values so neither can close its quoting early;
            ' for example, a"b becomes "ab". False means the call returns without waiting for
            ' Streamripper.
            Shell("""" + streamRipperExe + """ """ + StreamName.Text.Replace("""", "") + """ -d """ + SavePath.Text.Replace("""", "") + """", AppWinStyle.NormalFocus, False)
        End If


    End Sub

    Private Sub ClipboardPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClipboardPaste.Click
        StreamName.Text = Clipboard.GetText()
    End Sub

    Private Sub genreSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles genreSelect.Click
        If (genreList.SelectedIndex < 0) Then Exit Sub
        MsgBox("The stream URL for '" + genreList.SelectedItem + "' was selected, step 1 is complete.", MsgBoxStyle.OkOnly, "Stream Selected")
        ' The list index is used directly as the genresSource index, which relies on the list
        ' order matching the array.
        StreamName.Text = genresSource(genreList.SelectedIndex)

    End Sub
End Class
