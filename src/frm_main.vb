''' <summary>
''' Main window. Start-up work stays in Load: the modules reach this form from BackgroundWorker
''' threads through its default instance, which makes a hidden instance there that never loads.
''' </summary>
Public Class frm_main
    ''' <summary>
    ''' This class neither reads nor sets these three properties itself.
    ''' </summary>
    Public Property lastSelectedPanel As seriePanel
    Public Property seriesLoading As Boolean
    Public Property updating As Boolean

    ''' <summary>
    ''' The views are built first (screen, series list, stored RSS items), and only then are the
    ''' timer periods and switches read from the config.
    ''' </summary>
    Private Sub frm_main_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        loadScreen()
        drawSeriesList(sortType, seeArchived, sortText, True)
        loadRssSerieItems()

        'Timers: config line with the switch, then the line with the period
        tmr_updateSeries.Interval = 3600000 * CInt(readLineTextFile(fileConfig, 44).Split(";")(1))
        tmr_updateSeries.Enabled = readLineTextFile(fileConfig, 44).Split(";")(0).ToLower = "true"
        tmr_rssGetFeed.Interval = 60000 * CInt(readLineTextFile(fileConfig, 30))
        tmr_rssGetFeed.Enabled = readLineTextFile(fileConfig, 27).ToLower = "true"
        tmr_rssGetFeedNews.Interval = 60000 * CInt(readLineTextFile(fileConfig, 33))
        tmr_rssGetFeedNews.Enabled = readLineTextFile(fileConfig, 31).ToLower = "true"
        ' No interval is set for this timer here, so it keeps the one it already has.
        tmr_rssGetSO.Enabled = readLineTextFile(fileConfig, 49).ToLower = "true"
        tmr_fSystemMonitor.Interval = 60000 * CInt(readLineTextFile(fileConfig, 25))
        tmr_fSystemMonitor.Enabled = readLineTextFile(fileConfig, 62).ToLower = "true"
        ' The image rotation timer belongs to the details control, and only its switch is set
        ' here.
        tbl_serieActorsImages.tmr_changeImages.Enabled = readLineTextFile(fileConfig, 48).ToLower = "true"
    End Sub

    ''' <summary>
    ''' side "left" covers the series list, "right" the right side. lock also disables the two
    ''' series control bars until the screen is hidden.
    ''' </summary>
    Public Sub showLoadingScreen(show As Boolean, lock As Boolean, side As String)
        ' A side other than "left" or "right" changes no indicator, but the bars below are still
        ' handled.
        If side = "left" Then
            panel_wait.Visible = show
        ElseIf side = "right" Then
            lbl_waitRight.Visible = show
            prg_waitRight.Visible = show
        End If
        ' Hiding always re-enables both bars, while showing disables them only when lock is set.
        ' So show=True with lock=False leaves the bars as they were.
        If lock Or Not show Then
            flp_seriesControls1.Enabled = Not show
            flp_seriesControls2.Enabled = Not show
        End If
    End Sub

    ''' <summary>
    ''' 1 series details and 2 episode details share the middle; 3 RSS series, 4 media files and 5
    ''' discover share the right side.
    ''' </summary>
    Public Sub showWindow(n As Integer)
        ' Values of 2 or less touch only the middle panels and values from 3 up only the right
        ' ones, so each side keeps its last view. For example, 4 hides RSS and discover and shows
        ' media files, and 6 hides all three right panels.
        If n <= 2 Then
            tbl_serieActorsImages.Visible = (n = 1)
            pnl_episodeDetails.Visible = (n = 2)
        Else
            pnl_rssSeries.Visible = (n = 3)
            pnl_fileSystemMain.Visible = (n = 4)
            pnl_discoverMain.Visible = (n = 5)
        End If
    End Sub

    ''' <summary>
    ''' False only when the text names an episode (SxxEyy in one of its parts) that the series has
    ''' and that is not viewed yet.
    ''' </summary>
    Public Function epFailedMatch(serieId As String, text As String, separator As String) As Boolean
        Dim serie As Serie = getSerie(serieId)
        ' An unknown series or Nothing text counts as failed.
        If IsNothing(serie) Or IsNothing(text) Then Return True
        ' With an empty separator, VB's Split returns the whole text as a single part.
        For Each part As String In Split(text, separator)
            ' With a separator the pattern is anchored, so SxxEyy must open the part; with none it
            ' may appear anywhere. Example: separator ".", text "Show.S02E05.720p" gives the part
            ' "S02E05", season 2, episode 5.
            Dim m = Regex.Match(part, If(separator = "", "", "^") & "s(\d+)e(\d+)", RegexOptions.IgnoreCase)
            If m.Success Then
                For Each ep As Episode In serie.episodes
                    ' Val compares the numbers, so "02" and "2" are equal. And evaluates both
                    ' sides.
                    If Val(ep.airedSeason) = Val(m.Groups(1).Value) And Val(ep.airedEpisodeNumber) = Val(m.Groups(2).Value) Then
                        Return ep.viewed.ToLower = "true"
                    End If
                Next
                ' Only the first part holding an SxxEyy is tested: if the series lacks that
                ' episode, True comes back without looking at later parts.
                Return True
            End If
        Next
        Return True
    End Function

#Region "Series"
    Private Sub bt_addSerie_Click(sender As Object, e As EventArgs) Handles bt_addSerie.Click
        form_addSeries.Show()
    End Sub

    Private Sub bt_removeSerie_Click(sender As Object, e As EventArgs) Handles bt_removeSerie.Click
        If selectedSerieId = "" Then
            showError("999", readLineTextFile(langPath, 147))
        ElseIf MsgBox(readLineTextFile(langPath, 2) & ": " & getSerie(selectedSerieId).seriesName & "?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ' Removing a series means deleting its folder under data\series with everything in it;
            ' the list is then redrawn with the current sort, archive and filter settings.
            My.Computer.FileSystem.DeleteDirectory(Application.StartupPath & "\data\series\" & selectedSerieId, FileIO.DeleteDirectoryOption.DeleteAllContents)
            drawSeriesList(sortType, seeArchived, sortText, True)
        End If
    End Sub

    ''' <summary>
    ''' One handler serves both the button and the update timer.
    ''' </summary>
    Private Sub bt_updateDb_Click(sender As Object, e As EventArgs) Handles bt_updateDb.Click, tmr_updateSeries.Tick
        updateDatabase()
    End Sub

    Private Sub tmr_refreshToken_Tick(sender As Object, e As EventArgs) Handles tmr_refreshToken.Tick
        ' A refresh comes first, and an empty result falls back to a new token from getToken.
        apiToken = refreshToken()
        If apiToken = "" Then apiToken = getToken()
    End Sub

    Private Sub bt_actorsImages_Click(sender As Object, e As EventArgs) Handles bt_actorsImages.Click
        If selectedSerieId = "" Then
            showError("999", readLineTextFile(langPath, 147))
        Else
            tbl_serieActorsImages.loadSeriePics(selectedSerieId)
            showWindow(1)
        End If
    End Sub

    Private Sub bt_filters_Click(sender As Object, e As EventArgs) Handles bt_allSeries.Click, bt_toSee.Click, bt_today.Click, bt_next7.Click
        ' The sender's position picks the list type: bt_allSeries gives 1, bt_toSee 2, bt_today 3
        ' and bt_next7 4.
        drawSeriesList({bt_allSeries, bt_toSee, bt_today, bt_next7}.ToList.IndexOf(sender) + 1, seeArchived, sortText, False)
    End Sub

    Private Sub ckb_series_seeArchived_Click(sender As Object, e As EventArgs) Handles ckb_series_seeArchived.Click
        writeLineTextFile(fileConfig, 2, ckb_series_seeArchived.Checked.ToString.ToLower)
        drawSeriesList(sortType, ckb_series_seeArchived.Checked, sortText, False)
    End Sub

    Private Sub pb_serieFilters_Click(sender As Object, e As EventArgs) Handles pb_serieFilters.Click
        ' The current filter text is offered as the default. Cancel makes InputBox return an empty
        ' string, which is passed on as the new filter.
        drawSeriesList(sortType, seeArchived, InputBox(readLineTextFile(langPath, 14) & ":", , sortText), False)
    End Sub
#End Region

#Region "Media files"
    Private Sub bt_fileSystem_Click(sender As Object, e As EventArgs) Handles bt_fileSystem.Click
        showWindow(4)
        ' The button passes True, while the monitor timer below passes False.
        buildFileSystem(True)
    End Sub

    Private Sub tmr_fSystemMonitor_Tick(sender As Object, e As EventArgs) Handles tmr_fSystemMonitor.Tick
        buildFileSystem(False)
    End Sub

    ''' <summary>
    ''' File nodes are named "nd_&lt;group&gt;_&lt;path&gt;"; those of a stored series also mark it seen up
    ''' to the file's SxxEyy.
    ''' </summary>
    Private Sub trv_files_NodeMouseDoubleClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles trv_files.NodeMouseDoubleClick
        ' Nodes not named with the "nd_" prefix, such as group nodes, do nothing.
        If Not e.Node.Name.StartsWith("nd_") Then Return
        ' The search for the underscore starts at index 3, past "nd_", so the path itself may
        ' contain underscores but the group may not. Example: "nd_tv_C:\a_b.mkv" finds "_" at 5
        ' and gives "C:\a_b.mkv".
        Dim filePath As String = e.Node.Name.Substring(e.Node.Name.IndexOf("_", 3) + 1)
        Try
            Process.Start(filePath)
        Catch ex As Exception
            showError("in open media file", ex)
        End Try
        ' Marking runs even when opening failed. The node's Tag is taken as the series id, and
        ' CInt drops leading zeros, so "S01E03" marks season "1", episode "3".
        Dim m = Regex.Match(IO.Path.GetFileName(filePath), "s(\d+)e(\d+)", RegexOptions.IgnoreCase)
        If m.Success And Not IsNothing(getSerie(e.Node.Tag)) Then
            markSeenEp(e.Node.Tag, CInt(m.Groups(1).Value).ToString, CInt(m.Groups(2).Value).ToString, 1)
        End If
    End Sub

    Private Sub trv_files_NodeMouseClick(sender As Object, e As TreeNodeMouseClickEventArgs) Handles trv_files.NodeMouseClick
        ' A right-click does not select a TreeView node by itself, so the click selects it first
        ' for the copy menu.
        trv_files.SelectedNode = e.Node
    End Sub

    Private Sub tsm_copyNode_Click(sender As Object, e As EventArgs) Handles tsm_copyNode.Click
        If Not IsNothing(trv_files.SelectedNode) Then Clipboard.SetText(trv_files.SelectedNode.Text)
    End Sub
#End Region

#Region "RSS"
    Private Sub bt_topMenu_rss_Click(sender As Object, e As EventArgs) Handles bt_topMenu_rss.Click
        checkRSSFeed()
        showWindow(3)
    End Sub

    Private Sub bt_bottom_rssSeries_Click(sender As Object, e As EventArgs) Handles bt_bottom_rssSeries.Click, tmr_rssGetFeed.Tick
        checkRSSFeed()
    End Sub

    Private Sub bt_notifications_Click(sender As Object, e As EventArgs) Handles bt_notifications.Click
        showWindow(3)
    End Sub

    ''' <summary>
    ''' Entries read "date &gt; title"; the title leads back to the series by its RSS keywords,
    ''' each tested on its own as the feed check does.
    ''' </summary>
    Private Sub lb_rssSeries_DoubleClick(sender As Object, e As EventArgs) Handles lb_rssSeries.DoubleClick
        If IsNothing(lb_rssSeries.SelectedItem) Then Return
        Dim item As String = lb_rssSeries.SelectedItem.ToString
        ' The title is the text after the first " > ". Without one, IndexOf gives -1 and
        ' Substring(2) just drops the first two characters.
        Dim serieId As String = getSerieID_byName(item.Substring(item.IndexOf(" > ") + 3), ";"c)
        If IsNothing(serieId) Then
            showError("999", readLineTextFile(langPath, 147))
        Else
            selectedSerieId = serieId
            frm_serieConfig.Show()
        End If
    End Sub

    Private Sub bt_bottom_rssNews_Click(sender As Object, e As EventArgs) Handles bt_bottom_rssNews.Click
        checkRSSnews()
        frm_rssNews.Show()
    End Sub

    Private Sub bt_topMenu_openRSSNews_Click(sender As Object, e As EventArgs) Handles bt_topMenu_openRSSNews.Click
        ' The page of the last news check, when there is one.
        Dim page As String = Application.StartupPath + "\data\temp\rssNews.html"
        ' Without a saved page, the browser keeps whatever it showed before.
        If IO.File.Exists(page) Then frm_rssNews.wb_rssNews.Url = New Uri(page)
        frm_rssNews.Show()
    End Sub

    Private Sub tmr_rssGetFeedNews_Tick(sender As Object, e As EventArgs) Handles tmr_rssGetFeedNews.Tick
        checkRSSnews()
    End Sub

    ''' <summary>
    ''' Shows the program's news titles as the SO News button does, each title once a run and no
    ''' box when there is nothing new.
    ''' </summary>
    Private ReadOnly shownSONews As New List(Of String)
    Private Sub tmr_rssGetSO_Tick(sender As Object, e As EventArgs) Handles tmr_rssGetSO.Tick
        checkSORSSFeedNews()
        ' Except drops titles already shown and also duplicates within this batch, so each title
        ' appears once.
        Dim titles = rssSONews.Select(Function(x) x.elementToMatchValue).Except(shownSONews).ToList
        If titles.Count > 0 Then
            ' Titles are recorded before the box opens, and the list only grows while the program
            ' runs.
            shownSONews.AddRange(titles)
            MsgBox(String.Join(vbNewLine, titles))
        End If
    End Sub

    Private Sub bt_bottom_soNews_Click(sender As Object, e As EventArgs) Handles bt_bottom_soNews.Click
        checkSORSSFeedNews()
        ' Unlike the timer, the button shows every current title, whether it was shown before or
        ' not.
        If rssSONews.Count > 0 Then
            MsgBox(String.Join(vbNewLine, rssSONews.Select(Function(x) x.elementToMatchValue)))
        Else
            MsgBox(readLineTextFile(langPath, 92))
        End If
    End Sub
#End Region

#Region "Discover"
    Private Sub bt_topMenu_discover_Click(sender As Object, e As EventArgs) Handles bt_topMenu_discover.Click
        showWindow(5)
    End Sub

    Private Sub bt_airingToday_Click(sender As Object, e As EventArgs) Handles bt_airingToday.Click
        discoverTv("airing_today")
    End Sub

    Private Sub bt_discoverRecent_Click(sender As Object, e As EventArgs) Handles bt_discoverRecent.Click
        discoverTv("discover_recent")
    End Sub

    Private Sub bt_discoverAdvanced_Click(sender As Object, e As EventArgs) Handles bt_discoverAdvanced.Click
        frm_discoverAdvanced.Show()
    End Sub
#End Region

#Region "Window"
    Private Sub bt_options_Click(sender As Object, e As EventArgs) Handles bt_options.Click
        formOptions.Show()
    End Sub

    Private Sub bt_onTop_Click(sender As Object, e As EventArgs) Handles bt_onTop.Click
        TopMost = Not TopMost
    End Sub

    Private Sub frm_main_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        writeLineTextFile(fileConfig, 3, Width.ToString)
        writeLineTextFile(fileConfig, 4, Height.ToString)
    End Sub

    Private Sub frm_main_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        If WindowState = FormWindowState.Minimized AndAlso readLineTextFile(fileConfig, 45).ToLower = "true" Then
            ni_tray.Icon = Icon
            ni_tray.Visible = True
            Hide()
        End If
    End Sub

    Private Sub ni_tray_Click(sender As Object, e As EventArgs) Handles ni_tray.Click
        ' The form is shown before its state is restored, and the tray icon stays hidden until the
        ' next minimize.
        Show()
        WindowState = FormWindowState.Normal
        ni_tray.Visible = False
    End Sub
#End Region
End Class
