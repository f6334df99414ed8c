' Keeps the in-memory series library and the scan of files on disk, and moves both to and from
' files under the application's data folder. Each series is saved as its own XML file, and its
' settings as a five-line .cfg text file. The plain-text settings and language files are read and
' edited one line at a time through readLineTextFile and writeLineTextFile. A scan starts with
' buildFileSystem, which runs a background worker that lists files by extension, pairs each path
' with a series name and an SxxEyy episode code, and fills the matched and unmatched lists. The
' worker's completion handler then rebuilds the three-root tree on the main form from those lists.
' The module-level lists and counters are shared by the worker thread and the UI handlers, so a
' new scan waits for any running one to end before it starts.
Imports System.Xml
Imports System.IO
Imports System.ComponentModel

Module fileCommand
    Public Property tempSeriesPanels As New List(Of seriePanel)
    Public Property seriesList As New List(Of Serie)
    Public Property selectedSerieId As String '(Not the Series unique ID but to tell you what series you've selected)
    Public Property selectedSeason As String
    Public Property selectedEpisode As String
    ''' <summary>
    ''' Every file found by the last scan, one soFiles per path; the worker clears and refills it,
    ''' and its count before clearing is kept to decide whether the tree must be redrawn.
    ''' </summary>
    Public Property tempFileList As New List(Of soFiles)
    ''' <summary>
    ''' Files whose path held both a series name and that series' SxxEyy code; filled by the worker
    ''' and shown under the second tree root.
    ''' </summary>
    Public Property fileSystem_MatchedFiles As New List(Of soFiles)
    ''' <summary>
    ''' Files with no series id or no episode id after matching; holds the same soFiles objects that
    ''' are in tempFileList.
    ''' </summary>
    Public Property fileSystem_unmatchedFiles As New List(Of soFiles)
    ''' <summary>
    ''' Size of tempFileList before the latest scan cleared it; the completion handler compares it
    ''' with the new count.
    ''' </summary>
    Private Property fSystem_oldTotalFilesCount As Integer
    ''' <summary>
    ''' Number of files under the first tree root at the previous redraw, so the alert sound plays
    ''' only when that number grows.
    ''' </summary>
    Private Property fSystem_oldUnseenCount As Integer
    ''' <summary>
    ''' Running count of files added to the first tree root during one redraw.
    ''' </summary>
    Private Property fSystem_tempUnseenEps As Integer
    ''' <summary>
    ''' Set by buildFileSystem and cleared when a pass completes; while it is true the tree is
    ''' rebuilt even if the file count is unchanged.
    ''' </summary>
    Private Property fsystem_redrawFlag As Boolean
    ''' <summary>
    ''' Extension currently being scanned, read by the progress handler to label the status text.
    ''' </summary>
    Public Property fSystemTempFileType As String

    ''' <summary>
    ''' Replaces the series' file at data\series\&lt;id&gt;\&lt;id&gt;.xml with a fresh one: a Data
    ''' root holding one Series element, then Actor elements, then one Episode element per episode.
    ''' Because the old file is deleted first, an error during writing is shown with the series name
    ''' and id after the old file is already gone.
    ''' </summary>
    Public Sub writeSerieToXml(serie As Serie)
        Try
            If File.Exists(Application.StartupPath & "\data\series\" & serie.id.ToString & "\" & serie.id & ".xml") Then
                My.Computer.FileSystem.DeleteFile(Application.StartupPath & "\data\series\" & serie.id.ToString & "\" & serie.id & ".xml")
            End If

            Dim xmlsett As New XmlWriterSettings
            xmlsett.Indent = True

            ' Creates the series folder the first time a series is saved; the call succeeds
            ' without change when the folder already exists.
            My.Computer.FileSystem.CreateDirectory(Application.StartupPath & "\data\series\" & serie.id.ToString)

            Using xmlWrite As XmlWriter = XmlWriter.Create(Application.StartupPath & "\data\series\" & serie.id.ToString & "\" & serie.id & ".xml", xmlsett)
                xmlWrite.WriteStartDocument()

                xmlWrite.WriteStartElement("Data")                                         '<data>

                xmlWrite.WriteStartElement("Series")                                        '<series>
                xmlWrite.WriteElementString("id", serie.id)                 '<id>a</id>
                xmlWrite.WriteElementString("seriesName", serie.seriesName)                 '<seriesName>b</seriesName>
                xmlWrite.WriteElementString("banner", serie.banner)
                xmlWrite.WriteElementString("status", serie.status)
                xmlWrite.WriteElementString("firstAired", serie.firstAired)
                xmlWrite.WriteElementString("network", serie.network)
                xmlWrite.WriteElementString("runtime", serie.runtime)
                xmlWrite.WriteElementString("overview", serie.overview)
                xmlWrite.WriteElementString("lastUpdated", serie.lastUpdated)
                xmlWrite.WriteElementString("airsDayOfWeek", serie.airsDayOfWeek)
                xmlWrite.WriteElementString("airsTime", serie.airsTime)
                xmlWrite.WriteElementString("rating", serie.rating)
                xmlWrite.WriteElementString("imdbId", serie.imdbId)
                xmlWrite.WriteElementString("siteRating", serie.siteRating)
                xmlWrite.WriteElementString("siteRatingCount", serie.siteRatingCount)
                xmlWrite.WriteElementString("genre", serie.genre)
                xmlWrite.WriteElementString("arquived", serie.arquived)
                xmlWrite.WriteElementString("userLink1", serie.userLink1)
                xmlWrite.WriteElementString("userLink2", serie.userLink2)
                xmlWrite.WriteElementString("comments", serie.comments)
                xmlWrite.WriteElementString("seriesPath", serie.seriesPath)
                xmlWrite.WriteEndElement()                                                  '</series>

                ' With no actor list, one empty Actor element is still written, so the file always
                ' holds at least one Actor node.
                If Not IsNothing(serie.actors) Then
                    For Each actor As classActors In serie.actors                   '<actor>
                        xmlWrite.WriteStartElement("Actor")
                        xmlWrite.WriteElementString("actorId", actor.id)              '<actorId>g</actorId>
                        xmlWrite.WriteElementString("actorName", actor.name)             '<actorName>h</actorName>
                        xmlWrite.WriteElementString("actorRole", actor.role)             '<actorRole>i</actorRole>
                        xmlWrite.WriteElementString("actorImage", actor.image)             '<actorImage>j</actorImage>
                        xmlWrite.WriteEndElement()                                              '</actor>
                    Next
                Else
                    xmlWrite.WriteStartElement("Actor")
                    xmlWrite.WriteEndElement()                                              '</actor>
                End If

                ' episodes has no Nothing check, so the series must carry a list, even an empty
                ' one, for the write to finish.
                For Each ep As Episode In serie.episodes    '<episode>
                    xmlWrite.WriteStartElement("Episode")
                    xmlWrite.WriteElementString("absoluteNumber", ep.absoluteNumber)     'a
                    xmlWrite.WriteElementString("airedEpisodeNumber", ep.airedEpisodeNumber)   'b
                    xmlWrite.WriteElementString("airedSeason", ep.airedSeason)                'c
                    xmlWrite.WriteElementString("episodeName", ep.episodeName)          'd
                    xmlWrite.WriteElementString("firstAired", ep.firstAired)           'e
                    xmlWrite.WriteElementString("id", ep.id)                      'f
                    xmlWrite.WriteElementString("lastUpdated", ep.lastUpdated)           'g
                    xmlWrite.WriteElementString("overview", ep.overview)              'h
                    xmlWrite.WriteElementString("guestStars", ep.guestStars)            'i
                    xmlWrite.WriteElementString("directors", ep.directors)             'j
                    xmlWrite.WriteElementString("writers", ep.writers)               'k
                    xmlWrite.WriteElementString("filename", ep.filename)             'l
                    xmlWrite.WriteElementString("imdbId", ep.imdbId)               'm
                    xmlWrite.WriteElementString("siteRating", ep.siteRating)           'n
                    xmlWrite.WriteElementString("siteRatingCount", ep.siteRatingCount)      'o
                    ' viewed is stored lowercased, which matches the case-insensitive "true" tests
                    ' used by the scan.
                    xmlWrite.WriteElementString("viewed", ep.viewed.ToLower)               'p
                    xmlWrite.WriteElementString("comments", ep.comments)            'q 
                    xmlWrite.WriteElementString("filePath", ep.filePath)             'q 
                    xmlWrite.WriteEndElement()                                             '</episode>
                Next
                xmlWrite.WriteEndElement()   '</data>

                xmlWrite.WriteEndDocument()
                xmlWrite.Close()
            End Using
        Catch ex As Exception
            showError("in writeSerieToXml: SerieName: " & serie.seriesName & " SerieID: " & serie.id, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Linear search of seriesList by id. Returns the first series whose id equals serieId, or
    ''' Nothing when none does, so callers must check the result.
    ''' </summary>
    Public Function getSerie(serieId As String) As Serie
        For Each item As Serie In seriesList
            If serieId = item.id Then
                Return item
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Finds an episode by series id, aired season and aired episode number. Returns the first hit,
    ''' or Nothing when the series or the episode is absent. The search keeps going through later
    ''' series with the same id.
    ''' </summary>
    Public Function getEpisode(serieId As String, seasonNumber As String, episodeNumber As String) As Episode
        For Each currentSerie As Serie In seriesList
            If currentSerie.id = serieId Then
                For Each ep As Episode In currentSerie.episodes
                    If ep.airedEpisodeNumber = episodeNumber And ep.airedSeason = seasonNumber Then
                        Return ep
                    End If
                Next
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Builds the settings for one series from its .cfg file, whose lines are 1 follow RSS, 2 show
    ''' notification, 3 override save-and-run, 4 keywords and 5 excluded keywords. The file is
    ''' created with defaults when it is missing or could not be read. Returns Nothing when serieId
    ''' is empty or not in seriesList.
    ''' </summary>
    Public Function getSerieConfig(serieId As String) As serieConfig
        Dim _tempSerieItem As Serie = getSerie(serieId)
        If serieId <> "" AndAlso Not IsNothing(_tempSerieItem) Then
            Dim _tempSerieConfig As New serieConfig
            ' Defaults used for a new file; readLineTextFile returns "" for missing lines, so a
            ' short file reads its flags as false.
            With _tempSerieConfig
                .followRss = False
                .showRssNotification = False
                .overrideSaveAndRun = True
                .RssKeywords = ""
                .RssNotKeywords = ""
                Dim serieCfgPath As String = Application.StartupPath & "\data\series\" & _tempSerieItem.id.ToString & "\"
                ' Stays True unless every read below succeeds, so a file that throws while being
                ' read is overwritten with defaults.
                Dim createConfig As Boolean = True
                If File.Exists(serieCfgPath & _tempSerieItem.id & ".cfg") Then
                    Try
                        .serieConfigFile = serieCfgPath & _tempSerieItem.id & ".cfg"
                        ' Only the text "true", in any letter case, turns the flag on; anything
                        ' else, including a missing line, gives false.
                        If readLineTextFile(_tempSerieConfig.serieConfigFile, 1).ToLower = "true" Then    'follow rss
                            .followRss = True
                        Else
                            .followRss = False
                        End If
                        If readLineTextFile(_tempSerieConfig.serieConfigFile, 2).ToLower = "true" Then    'show info
                            .showRssNotification = True
                        Else
                            .showRssNotification = False
                        End If
                        .RssKeywords = readLineTextFile(_tempSerieConfig.serieConfigFile, 4)
                        .RssNotKeywords = readLineTextFile(_tempSerieConfig.serieConfigFile, 5)
                        If readLineTextFile(.serieConfigFile, 3).ToLower.Contains("true") Or readLineTextFile(.serieConfigFile, 3).ToLower.Contains("false") Then
                            .overrideSaveAndRun = readLineTextFile(.serieConfigFile, 3) 'override save and run
                        Else
                            .overrideSaveAndRun = True
                            writeLineTextFile(.serieConfigFile, 3, "true")
                        End If
                        .serieConfigFile = serieCfgPath & _tempSerieItem.id & ".cfg"
                        .serieId = _tempSerieItem.id
                        createConfig = False
                    Catch ex As Exception
                        showError("InSerieConfig getSerieConfig", ex)
                    End Try
                End If
                ' Reached when the file is missing or a read failed; the writer truncates any
                ' existing file because its append argument is False.
                If createConfig Then
                    Try
                        Using writer As New IO.StreamWriter(serieCfgPath & _tempSerieItem.id.ToString & ".cfg", False)
                            ' A new file holds "false", "false", "true", then the name of this
                            ' series with spaces turned into ";" (e.g. "My Show" gives "My;Show"),
                            ' then an empty fifth line. The returned keywords are the same name.
                            .RssKeywords = _tempSerieItem.seriesName.Replace(" ", ";")
                            writer.WriteLine("false" & vbNewLine & "false" & vbNewLine & "true" & vbNewLine & .RssKeywords & vbNewLine & "")
                        End Using
                        .serieConfigFile = serieCfgPath & _tempSerieItem.id & ".cfg"
                        .serieId = _tempSerieItem.id
                    Catch ex As Exception
                        showError("InSerieConfig getSerieConfig", ex)
                    End Try
                End If
            End With

            ' The object is returned even when reading or writing the file failed, carrying
            ' whatever values were set before the error.
            Return _tempSerieConfig
        Else
            Return Nothing
        End If

    End Function

    ''' <summary>
    ''' Returns the id of the first series whose keywords verifyIdentifier accepts for freeText, or
    ''' Nothing. Keywords are stored with ";" between words and are rejoined with separator first,
    ''' e.g. "My;Show" with "." gives "My.Show". Each getSerieConfig call may also write a default
    ''' .cfg for a series that lacks one.
    ''' </summary>
    Public Function getSerieID_byName(freeText As String, separator As Char) As String
        For Each item As Serie In seriesList
            If verifyIdentifier(freeText, getSerieConfig(item.id).RssKeywords.Replace(";", separator), "") Then
                Return item.id
            End If
        Next
        Return Nothing
    End Function

    Public Function getRssNewsConfig() As rssNewsConfig
        Dim rssNewsCfg As New rssNewsConfig
        With rssNewsCfg
            .followRss = False
            .showRssNotification = False
            .elementsAndCommands = New List(Of elementsAndCommands)
            .RssNameSpace = ""
            .RssNameSpaceLink = ""
            Try
                If readLineTextFile(fileConfig, 31).ToLower = "true" Then    'follow RSS
                    .followRss = True
                Else
                    .followRss = False
                End If

                If readLineTextFile(fileConfig, 34).ToLower = "true" Then    'Show info Balloon
                    .showRssNotification = True
                Else
                    .showRssNotification = False
                End If

                Dim elementLine As String() = readLineTextFile(fileConfig, 38).Split("]")
                For Each element As String In elementLine
                    If Not IsNothing(element) And element <> "" Then
                        Dim newElement As New elementsAndCommands
                        Dim _tempElement As String = element.Replace("[", "")
                        newElement.elementId = _tempElement

                        .elementsAndCommands.Add(newElement)
                    End If
                Next

                .RssNameSpace = readLineTextFile(fileConfig, 36)
                .RssNameSpaceLink = readLineTextFile(fileConfig, 37)
            Catch ex As Exception
                showError("InSerieConfig getSerieConfig", ex)
            End Try
        End With

        Return rssNewsCfg
    End Function

    ''' <summary>
    ''' Appends one line to data\errorLog.txt, creating the file if needed; a failure here goes to
    ''' showError instead of to the log.
    ''' </summary>
    Public Sub writeErrorLog(errorStr As String)
        Try
            Dim _writer As New StreamWriter(Application.StartupPath & "\data\errorLog.txt", True)
            _writer.WriteLine(errorStr)
            _writer.Close()
        Catch ex As Exception
            showError("1", ex)
        End Try
    End Sub

    Public Function readLineTextFile(path As String, line As Byte) As String
        Try
            Dim templine As String = ""
            Dim count As Byte = 1
            Using reader As New StreamReader(path)
                Do Until reader.EndOfStream
                    templine = reader.ReadLine

                    If count = line Then
                        Return templine
                    End If

                    count = count + 1
                Loop
            End Using

        Catch ex As Exception
            showError(ex.ToString, 3)
        End Try

        Return ""
    End Function

    Public Sub writeLineTextFile(path As String, line As Byte, str As String)
        Try
            Dim lines() As String = IO.File.ReadAllLines(path)
            lines(line - 1) = str
            IO.File.WriteAllLines(path, lines)
        Catch ex As Exception
            showError("in write line text file - path: " & path & " Line: " & line.ToString & "String: " & str, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Starts a rescan of the media folder on bWorker_buildFileSystem. It first waits for the
    ''' series-list worker to finish, shows the right-hand loading screen and records whether the
    ''' tree must be redrawn. If a scan is already running, it requests cancellation, waits until
    ''' that pass has ended, and then calls itself again so that a fresh pass starts.
    ''' </summary>
    Public Sub buildFileSystem(redrawTree As Boolean)
        ' DoEvents keeps the form responsive and lets the other worker's completion handler run
        ' while this loop waits.
        Do While bWorker_drawSeriesList.IsBusy
            Application.DoEvents()
        Loop

        frm_main.showLoadingScreen(True, False, "right")
        fsystem_redrawFlag = redrawTree

        If Not bWorker_buildFileSystem.IsBusy Then
            ' The progress bar is reset before the worker sends its first report.
            frm_main.prg_waitRight.Value = 0
            bWorker_buildFileSystem.RunWorkerAsync()
        Else
            bWorker_buildFileSystem.CancelAsync()
            Do While bWorker_buildFileSystem.IsBusy
                Application.DoEvents()
            Loop
            buildFileSystem(fsystem_redrawFlag)
        End If
    End Sub

    ''' <summary>
    ''' One shared worker serves every scan, so a second scan can only start once IsBusy is False.
    ''' </summary>
    Public WithEvents bWorker_buildFileSystem As New BackgroundWorker

    Private Sub bWorker_buildFileSystemDoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles bWorker_buildFileSystem.DoWork
        ' Progress reporting has to be on before the first ReportProgress call below, which throws
        ' while it is off.
        bWorker_buildFileSystem.WorkerReportsProgress = True
        bWorker_buildFileSystem.WorkerSupportsCancellation = True
        Try

            Dim progressPercent As Integer = 0

            Dim directory_files As String = readLineTextFile(fileConfig, 64)
            Dim extensionsList As String = readLineTextFile(fileConfig, 65)

            fileSystem_MatchedFiles.Clear()
            fileSystem_unmatchedFiles.Clear()
            ' The old count must be taken before Clear, so the completion handler can tell whether
            ' the number of files changed.
            fSystem_oldTotalFilesCount = tempFileList.Count
            tempFileList.Clear()

            ' Extensions are separated by ";", e.g. "mkv;avi" scans *.mkv and then *.avi, each
            ' with its own run from 0 to 100 percent.
            For Each _fileExt As String In readLineTextFile(fileConfig, 61).Split(";")
                fSystemTempFileType = _fileExt
                progressPercent = 0
                For Each foundFile As String In Directory.GetFiles(directory_files, "*." & _fileExt, SearchOption.AllDirectories)
                    Dim _tempFileFS As New soFiles
                    _tempFileFS.filePath = foundFile
                    tempFileList.Add(_tempFileFS)
                    progressPercent = progressPercent + 1
                    ' Percent is files so far over all files of this extension, e.g. the 3rd of 12
                    ' files reports 25. The folder is listed again on each step to get that total.
                    bWorker_buildFileSystem.ReportProgress(100 * progressPercent / Directory.GetFiles(directory_files, "*." & _fileExt, SearchOption.AllDirectories).Count)
                Next

            Next

            ' Each file is tested against every episode of every series until one pair matches.
            ' Without a match, the ids left on the file come from the last series with episodes:
            ' that series' id with an empty episode id if its name was found in the path,
            ' otherwise both ids empty.
            For Each filesFS As soFiles In tempFileList
                ' hasMatch turns False when a match is found, and that ends the series loop below.
                Dim hasMatch As Boolean = True
                For Each currentSerie As Serie In seriesList
                    For Each _episode As Episode In currentSerie.episodes
                        ' Spaces become ";" before verifyIdentifier is called. When the name
                        ' contains "(", its last six characters are dropped, e.g. "Show (2010)"
                        ' becomes "Show;(2010)" and then "Show;".
                        Dim serieName As String = currentSerie.seriesName.Replace(" ", ";")
                        If serieName.Contains("(") Then
                            serieName = serieName.Remove(serieName.Length - 6, 6)
                        End If

                        If verifyIdentifier(filesFS.filePath, serieName, "") Then
                            ' Season and episode are padded to two digits and joined, e.g. season
                            ' 3, episode 12 gives "S03E12". An empty or non-numeric value counts
                            ' as below 10 and gets the "0".
                            Dim tempSeason As String = IIf(Val(_episode.airedSeason) >= 10, "S" & _episode.airedSeason, "S0" & _episode.airedSeason)
                            Dim tempEpisode As String = IIf(Val(_episode.airedEpisodeNumber) >= 10, "E" & _episode.airedEpisodeNumber, "E0" & _episode.airedEpisodeNumber)
                            Dim filePossibleString As String = tempSeason & tempEpisode
                            ' The code is matched case-insensitively anywhere in the full path, so
                            ' a folder name can also supply it.
                            If filesFS.filePath.ToLower.Contains(filePossibleString.ToLower) Then
                                filesFS.matched_episodeID = _episode.id
                                filesFS.matched_serieID = currentSerie.id

                                If _episode.viewed.ToLower = "true" Then
                                    filesFS.viewed = "true"
                                Else
                                    filesFS.viewed = "false"
                                End If
                                fileSystem_MatchedFiles.Add(filesFS)
                                hasMatch = False
                                Exit For
                            Else
                                filesFS.matched_serieID = currentSerie.id
                                filesFS.matched_episodeID = ""
                            End If
                        Else
                            hasMatch = True
                            filesFS.viewed = "false"
                            filesFS.matched_serieID = ""
                            filesFS.matched_episodeID = ""
                        End If
                    Next
                    If Not hasMatch Then
                        Exit For
                    End If
                Next
            Next

            ' A file is unmatched when it has no series id, or when it has a series but no
            ' episode; matched files already went into fileSystem_MatchedFiles above.
            For Each fLs As soFiles In tempFileList
                If fLs.matched_serieID = "" Then
                    fileSystem_unmatchedFiles.Add(fLs)
                Else
                    If fLs.matched_episodeID = "" Then
                        fileSystem_unmatchedFiles.Add(fLs)
                    End If
                End If
            Next

        Catch ex As Exception
            showError("inFileSystem load bworker", ex)
        End Try
    End Sub


    Private Sub bWorker_buildFileSystemProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles bWorker_buildFileSystem.ProgressChanged
        If e.ProgressPercentage > 100 Then
            bWorker_buildFileSystem.CancelAsync()
        Else
            frm_main.lbl_waitRight.Text = readLineTextFile(langPath, 141) & "(" & fSystemTempFileType & ")  " & e.ProgressPercentage.ToString & "%"
            frm_main.prg_waitRight.Refresh()
            frm_main.prg_waitRight.Value = e.ProgressPercentage
        End If
    End Sub

    ''' <summary>
    ''' Runs on the UI thread after each pass. The tree gets three roots labelled from the language
    ''' file: files for which frm_main.epFailedMatch returns False, then matched files, then
    ''' unmatched files.
    ''' </summary>
    Private Sub bWorker_buildFileSystemWorkCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles bWorker_buildFileSystem.RunWorkerCompleted
        ' Only the count is compared, so renaming a file without changing the number of files
        ' redraws nothing unless redrawTree was passed True.
        If tempFileList.Count <> fSystem_oldTotalFilesCount Or fsystem_redrawFlag Then
            frm_main.trv_files.Nodes.Clear()
            frm_main.trv_files.Nodes.Insert(0, readLineTextFile(langPath, 133))
            fSystem_tempUnseenEps = 0
            ' Each file goes under the child of root 0 whose Tag equals its series id, and a new
            ' series node is created for the first file of a series. fSystem_tempUnseenEps counts
            ' every file added. Node names are "nd_unseenEp_" plus the full path.
            For Each fsFile In tempFileList
                If Not frm_main.epFailedMatch(fsFile.matched_serieID, fsFile.filePath, readLineTextFile(fileConfig, 65)) Then
                    Dim hasFound As Boolean = False
                    For Each masterNode As TreeNode In frm_main.trv_files.Nodes(0).Nodes
                        If fsFile.matched_serieID = masterNode.Tag Then
                            hasFound = True
                            Dim newNode As New TreeNode
                            newNode.Name = "nd_unseenEp_" & fsFile.filePath
                            newNode.Text = Path.GetFileName(fsFile.filePath)
                            newNode.Tag = fsFile.matched_serieID
                            masterNode.Nodes.Add(newNode)
                            fSystem_tempUnseenEps = fSystem_tempUnseenEps + 1
                            Exit For
                        End If
                    Next
                    If Not hasFound Then
                        Dim newNode As New TreeNode
                        ' The series node takes its text from the series, looked up by the file's
                        ' matched series id.
                        newNode.Text = getSerie(fsFile.matched_serieID).seriesName
                        newNode.Tag = fsFile.matched_serieID

                        frm_main.trv_files.Nodes(0).Nodes.Add(newNode)

                        Dim newFileNode As New TreeNode
                        newFileNode.Name = "nd_unseenEp_" & fsFile.filePath
                        newFileNode.Text = Path.GetFileName(fsFile.filePath)
                        newFileNode.Tag = fsFile.matched_serieID
                        newNode.Nodes.Add(newFileNode)
                        fSystem_tempUnseenEps = fSystem_tempUnseenEps + 1
                    End If
                End If
            Next
            If frm_main.trv_files.Nodes(0).Nodes.Count > 0 Then
                frm_main.trv_files.Nodes(0).ExpandAll()

                If readLineTextFile(fileConfig, 63).ToLower = "true" Then
                    If fSystem_tempUnseenEps > fSystem_oldUnseenCount Then
                        My.Computer.Audio.PlaySystemSound(System.Media.SystemSounds.Hand)
                    End If
                End If
            End If
            ' Stored even when root 0 is empty, so a later rise from zero also counts as growth.
            fSystem_oldUnseenCount = fSystem_tempUnseenEps

            frm_main.trv_files.Nodes.Insert(1, readLineTextFile(langPath, 132))
            For Each fsFile In fileSystem_MatchedFiles
                Dim hasFound As Boolean = False
                For Each masterNode As TreeNode In frm_main.trv_files.Nodes(1).Nodes
                    If fsFile.matched_serieID = masterNode.Tag Then
                        hasFound = True
                        Dim newNode As New TreeNode
                        newNode.Name = "nd_matchedEp_" & fsFile.filePath
                        newNode.Text = Path.GetFileName(fsFile.filePath)
                        newNode.Tag = fsFile.matched_serieID
                        masterNode.Nodes.Add(newNode)
                        Exit For
                    End If
                Next
                If Not hasFound Then
                    Dim newNode As New TreeNode
                    newNode.Text = getSerie(fsFile.matched_serieID).seriesName
                    newNode.Tag = fsFile.matched_serieID

                    frm_main.trv_files.Nodes(1).Nodes.Add(newNode)

                    Dim newFileNode As New TreeNode
                    newFileNode.Name = "nd_matchedEp_" & fsFile.filePath
                    newFileNode.Text = Path.GetFileName(fsFile.filePath)
                    newFileNode.Tag = fsFile.matched_serieID
                    newNode.Nodes.Add(newFileNode)
                End If
            Next

            frm_main.trv_files.Nodes.Insert(2, readLineTextFile(langPath, 131))
            For Each fsFile In fileSystem_unmatchedFiles
                Dim hasFound As Boolean = False
                For Each masterNode As TreeNode In frm_main.trv_files.Nodes(2).Nodes
                    If fsFile.matched_serieID = masterNode.Tag Then
                        hasFound = True
                        Dim newNode As New TreeNode
                        newNode.Name = "nd_unmatchedEp_" & fsFile.filePath
                        newNode.Text = Path.GetFileName(fsFile.filePath)
                        newNode.Tag = fsFile.matched_serieID
                        masterNode.Nodes.Add(newNode)
                        Exit For
                    End If
                Next
                If Not hasFound Then
                    Dim newNode As New TreeNode
                    newNode.Name = "nd_unmatchedEp_" & fsFile.filePath
                    newNode.Text = Path.GetFileName(fsFile.filePath)
                    newNode.Tag = fsFile.filePath

                    frm_main.trv_files.Nodes(2).Nodes.Add(newNode)
                End If
            Next
        End If

        ' Cleared after every pass, redrawn or not, so the next scan redraws only when asked to or
        ' when the file count changes.
        fsystem_redrawFlag = False
        frm_main.showLoadingScreen(False, False, "right")
    End Sub

End Module
