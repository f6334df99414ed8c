' Paints frm_main from the active theme and language files, and fills its left column with series
' panels, a season strip or episode rows. loadScreen must run first, since it sets fileConfig,
' langPath and the colour properties that the drawing routines read. drawSeriesList stores the
' sort, filter and reload choice, then starts a BackgroundWorker. Its DoWork parses each series
' XML into seriesList and builds seriePanel controls, and its completion handler filters those
' panels onto flp_leftSide. Season clicks set selectedSeason and run a second worker that builds
' episode rows the same way, and the mark routines rewrite viewed flags, save the series and
' redraw.
Imports System.ComponentModel
Imports System.IO
Imports System.Xml

Module visuals
    'Draw Serie Panels FLP
    Public WithEvents bWorker_drawSeriesList As New BackgroundWorker
    Public WithEvents bWorker_drawEpisodesList As New BackgroundWorker
    ''' <summary>
    ''' Episode rows for the selected season, rebuilt by bWorker_drawEpisodesList on each run. When
    ''' a series and a season are selected, the first entry is the header bar, followed by one panel
    ''' per episode of that season in list order.
    ''' </summary>
    Private Property tempEpisodesPanels As New List(Of Panel)
    ''' <summary>
    ''' Active list filter, checked in bWorker_drawSeriesListWorkCompleted. 1 applies no episode
    ''' condition, 2 needs an episode to see with a date, 3 needs the next episode to air today, and
    ''' 4 needs it to air within seven days. Any other value leaves the list empty.
    ''' </summary>
    Public Property sortType As Byte
    ''' <summary>
    ''' Chooses between archived and active series. A series is shown only when its lower-cased
    ''' arquived text equals this value as "true" or "false", so a series whose arquived field is
    ''' empty appears in neither view.
    ''' </summary>
    Public Property seeArchived As Boolean
    ''' <summary>
    ''' Case-insensitive name filter. An empty string matches every name because Contains("") is
    ''' True.
    ''' </summary>
    Public Property sortText As String
    ''' <summary>
    ''' Set by drawSeriesList before the worker starts. True makes DoWork reparse every series XML
    ''' and rebuild the panels, while False makes the run only re-sort and re-filter the existing
    ''' panels. The completion handler resets it to False.
    ''' </summary>
    Private Property seriesRedrawFlag As Boolean

    'Config Properties
    Public Property theme As String
    Public Property themeError As Boolean
    Public Property fileConfig As String
    Public Property langPath As String
    Public Property themePath As String
    Public Property themeImages As String


    'Form element properties
    Public Property lockSObounds As Boolean

    'SETUP Theme
    Public Property theme_mainBackColor As Color
    Public Property theme_topMenu_backColor As Color
    Public Property theme_topMenu_bt_textColor As Color
    Public Property theme_topMenu_bt_backColor As Color
    Public Property theme_topMenu_bt_onHoverColor As Color
    Public Property theme_topMenu_bt_onPressColor As Color
    Public Property theme_topMenu_bt_border As Boolean
    Public Property theme_topMenu_iconsLeft As Boolean
    Public Property theme_topMenu_iconsRight As Boolean
    Public Property theme_serieFilter_backColor As Color
    Public Property theme_serieFilter_bt_textColor As Color
    Public Property theme_serieFilter_bt_backColor As Color
    Public Property theme_serieFilter_bt_onHoverColor As Color
    Public Property theme_serieFilter_bt_onPressColor As Color
    Public Property theme_serieFilter_bt_border As Boolean
    Public Property theme_panelSerie_container_backColor As Color
    Public Property theme_panelSerie_backColor As Color
    Public Property theme_panelSerie_normalTextColor As Color
    Public Property theme_panelSerie_todayTextColor As Color
    Public Property theme_panelSerie_endedColor As Color
    Public Property theme_panelSerie_bt_backColor As Color
    Public Property theme_panelSerie_bt_onHoverColor As Color
    Public Property theme_panelSerie_bt_textColor As Color
    Public Property theme_middleView_backColor As Color
    Public Property theme_middleView_bt_textColor As Color
    Public Property theme_middleView_bt_backColor As Color
    Public Property theme_middleView_bt_onHoverColor As Color
    Public Property theme_middleView_bt_onPressColor As Color
    Public Property theme_middleView_bt_border As Boolean
    Public Property theme_bottomBar_backColor As Color
    Public Property theme_bottomBar_bt_textColor As Color
    Public Property theme_bottomBar_bt_backColor As Color
    Public Property theme_bottomBar_bt_onHoverColor As Color
    Public Property theme_bottomBar_bt_onPressColor As Color
    Public Property theme_bottomBar_bt_border As Boolean

    ''' <summary>
    ''' Must run before the drawing routines, because it sets fileConfig, langPath and the theme
    ''' properties they read. A missing file, an unparsable number or a missing icon makes the
    ''' matching conversion or Bitmap constructor throw, and nothing here catches it.
    ''' </summary>
    Public Sub loadScreen()
        ' The theme name is read through a literal path because fileConfig is only assigned on the
        ' next lines. The name then picks the folder under data\themes for both theme.cfg and the
        ' icon images.
        theme = readLineTextFile(Application.StartupPath & "\data\SO2017.cfg", 7)
        themeError = False
        fileConfig = Application.StartupPath & "\data\SO2017.cfg"
        ' The language file is chosen by the name in config entry 1 plus .txt, so a stored
        ' "English" gives data\lang\English.txt. Every readLineTextFile(langPath, n) below pulls
        ' one UI string from it.
        langPath = Application.StartupPath & "\data\lang\" & readLineTextFile(Application.StartupPath & "\data\SO2017.cfg", 1) & ".txt"
        themePath = Application.StartupPath & "\data\themes\" & theme & "\theme.cfg"
        ' Ends with a separator so that file names such as "1.png" can be appended directly with
        ' &.
        themeImages = IO.Path.Combine(Application.StartupPath, "data", "themes", theme) & IO.Path.DirectorySeparatorChar
        sortText = ""

        'Select How to Sort List
        sortType = readLineTextFile(fileConfig, 5)

        'See Archived Series Checkbox
        seeArchived = readLineTextFile(fileConfig, 2)

        'Resize FORM
        #Region "Screen Size"
        ' Window size comes from config entries 3 and 4, each of which must convert to a whole
        ' number.
        frm_main.Width = readLineTextFile(fileConfig, 3)
        frm_main.Height = readLineTextFile(fileConfig, 4)
        #End Region

        ' 535 is the same no-scrollbar width that the episode list restores later. The series list
        ' recomputes its own width once its panels are built.
        frm_main.flp_leftSide.Width = 535

        'Add Controls to Main TBL
        With frm_main
            ' Adding a control to another Controls collection moves it out of its previous parent.
            ' After these two lines, both detail views live inside pnl_middleView.
            .pnl_middleView.Controls.Add(.tbl_serieActorsImages)
            .pnl_middleView.Controls.Add(.pnl_episodeDetails)
        End With

        'Theme colors
        theme_mainBackColor = Drawing.Color.FromArgb(readLineTextFile(themePath, 1))
        theme_topMenu_backColor = Drawing.Color.FromArgb(readLineTextFile(themePath, 2))
        theme_topMenu_bt_textColor = Drawing.Color.FromArgb(readLineTextFile(themePath, 3))
        theme_topMenu_bt_backColor = Drawing.Color.FromArgb(readLineTextFile(themePath, 4))
        theme_topMenu_bt_onHoverColor = Drawing.Color.FromArgb(readLineTextFile(themePath, 5))
        theme_topMenu_bt_onPressColor = Drawing.Color.FromArgb(readLineTextFile(themePath, 6))
        ' Border and icon flags are plain Boolean text, converted implicitly in the same way as
        ' seeArchived.
        theme_topMenu_bt_border = readLineTextFile(themePath, 7)
        theme_topMenu_iconsLeft = readLineTextFile(themePath, 8)
        theme_topMenu_iconsRight = readLineTextFile(themePath, 9)
        theme_serieFilter_backColor = Drawing.Color.FromArgb(readLineTextFile(themePath, 10))
        theme_serieFilter_bt_textColor = Drawing.Color.FromArgb(readLineTextFile(themePath, 11))
        theme_serieFilter_bt_backColor = Drawing.Color.FromArgb(readLineTextFile(themePath, 12))
        theme_serieFilter_bt_onHoverColor = Drawing.Color.FromArgb(readLineTextFile(themePath, 13))
        theme_serieFilter_bt_onPressColor = Drawing.Color.FromArgb(readLineTextFile(themePath, 14))
        theme_serieFilter_bt_border = readLineTextFile(themePath, 15)
        theme_panelSerie_container_backColor = Drawing.Color.FromArgb(readLineTextFile(themePath, 16))
        theme_panelSerie_backColor = Drawing.Color.FromArgb(readLineTextFile(themePath, 17))
        theme_panelSerie_normalTextColor = Drawing.Color.FromArgb(readLineTextFile(themePath, 18))
        theme_panelSerie_todayTextColor = Drawing.Color.FromArgb(readLineTextFile(themePath, 19))
        theme_panelSerie_endedColor = Drawing.Color.FromArgb(readLineTextFile(themePath, 20))
        theme_panelSerie_bt_backColor = Drawing.Color.FromArgb(readLineTextFile(themePath, 21))
        ' The hover colour comes from entry 23 and the text colour from entry 22, the reverse of
        ' the declaration order. A theme.cfg has to follow this mapping.
        theme_panelSerie_bt_onHoverColor = Drawing.Color.FromArgb(readLineTextFile(themePath, 23))
        theme_panelSerie_bt_textColor = Drawing.Color.FromArgb(readLineTextFile(themePath, 22))
        theme_middleView_backColor = Drawing.Color.FromArgb(readLineTextFile(themePath, 24))
        theme_middleView_bt_textColor = Drawing.Color.FromArgb(readLineTextFile(themePath, 25))
        theme_middleView_bt_backColor = Drawing.Color.FromArgb(readLineTextFile(themePath, 26))
        theme_middleView_bt_onHoverColor = Drawing.Color.FromArgb(readLineTextFile(themePath, 27))
        theme_middleView_bt_onPressColor = Drawing.Color.FromArgb(readLineTextFile(themePath, 28))
        theme_middleView_bt_border = readLineTextFile(themePath, 29)
        theme_bottomBar_backColor = Drawing.Color.FromArgb(readLineTextFile(themePath, 30))
        theme_bottomBar_bt_textColor = Drawing.Color.FromArgb(readLineTextFile(themePath, 31))
        theme_bottomBar_bt_backColor = Drawing.Color.FromArgb(readLineTextFile(themePath, 32))
        theme_bottomBar_bt_onHoverColor = Drawing.Color.FromArgb(readLineTextFile(themePath, 33))
        theme_bottomBar_bt_onPressColor = Drawing.Color.FromArgb(readLineTextFile(themePath, 34))
        theme_bottomBar_bt_border = readLineTextFile(themePath, 35)


        With frm_main

            .tbl_main.BackColor = theme_mainBackColor
            .tbl_main_middleView.BackColor = theme_mainBackColor
            .tbl_rightSide.BackColor = theme_mainBackColor
            .tbl_series.BackColor = theme_mainBackColor

            ' The wait overlay takes the top-menu colour, while its label keeps the system default
            ' colours whatever the theme.
            .panel_wait.BackColor = theme_topMenu_backColor
            .lbl_wait.BackColor = Control.DefaultBackColor
            .lbl_wait.ForeColor = Control.DefaultForeColor


            .flp_seriesControls1.BackColor = theme_topMenu_backColor
            ' item is late-bound (Object), so ForeColor and BackColor are set on every child
            ' whatever its type. Only Buttons also get FlatAppearance colours, which take effect
            ' when the button's FlatStyle is Flat. IIf returns 1 or 0 as Object, which converts to
            ' the Integer BorderSize.
            For Each item In .flp_seriesControls1.Controls
                item.ForeColor = theme_topMenu_bt_textColor
                item.BackColor = theme_topMenu_bt_backColor
                If TypeOf item Is Button Then
                    CType(item, Button).FlatAppearance.MouseOverBackColor = theme_topMenu_bt_onHoverColor
                    CType(item, Button).FlatAppearance.MouseDownBackColor = theme_topMenu_bt_onPressColor
                    CType(item, Button).FlatAppearance.BorderSize = IIf(theme_topMenu_bt_border, 1, 0)
                End If
            Next

            ' Captions come from fixed entries of the language file, so every language file has to
            ' keep the same entry order.
            .bt_addSerie.Text = readLineTextFile(langPath, 1)
            .bt_removeSerie.Text = readLineTextFile(langPath, 2)
            .bt_updateDb.Text = readLineTextFile(langPath, 39)

            .bt_actorsImages.Text = readLineTextFile(langPath, 21)
            .bt_notifications.Text = readLineTextFile(langPath, 22)

            ' Icons 1 to 5 are applied only when the theme's left-icons flag is set. Otherwise the
            ' buttons keep whatever Image they already had.
            If theme_topMenu_iconsLeft Then

                ' Each icon is loaded at full size, copied into a new 15x15 Bitmap, and the
                ' original is disposed. Disposing releases the lock that a file-based Bitmap holds
                ' on its source file; the scaled copy has no such lock and stays with the button,
                ' which draws it.
                Dim imgTemp As New Bitmap(themeImages & "1.png")

                .bt_addSerie.Image = New Bitmap(imgTemp, 15, 15)
                imgTemp.Dispose()

                imgTemp = New Bitmap(themeImages & "2.png")
                .bt_removeSerie.Image = New Bitmap(imgTemp, 15, 15)
                imgTemp.Dispose()

                imgTemp = New Bitmap(themeImages & "3.png")
                .bt_updateDb.Image = New Bitmap(imgTemp, 15, 15)
                imgTemp.Dispose()

                imgTemp = New Bitmap(themeImages & "4.png")
                .bt_actorsImages.Image = New Bitmap(imgTemp, 15, 15)
                imgTemp.Dispose()

                imgTemp = New Bitmap(themeImages & "5.png")
                .bt_notifications.Image = New Bitmap(imgTemp, 15, 15)
                imgTemp.Dispose()

            End If

            ' The filter bar uses the same colour loop as the top menu, but with the serieFilter
            ' colour set.
            .flp_seriesControls2.BackColor = theme_serieFilter_backColor
            For Each item In .flp_seriesControls2.Controls
                item.ForeColor = theme_serieFilter_bt_textColor
                item.BackColor = theme_serieFilter_bt_backColor
                If TypeOf item Is Button Then
                    CType(item, Button).FlatAppearance.MouseOverBackColor = theme_serieFilter_bt_onHoverColor
                    CType(item, Button).FlatAppearance.MouseDownBackColor = theme_serieFilter_bt_onPressColor
                    CType(item, Button).FlatAppearance.BorderSize = IIf(theme_serieFilter_bt_border, 1, 0)
                End If
            Next

            .bt_allSeries.Text = readLineTextFile(langPath, 4)
            .bt_toSee.Text = readLineTextFile(langPath, 6)
            .bt_today.Text = readLineTextFile(langPath, 37)
            .bt_next7.Text = readLineTextFile(langPath, 38)
            .ckb_series_seeArchived.Text = readLineTextFile(langPath, 145)
            ' Compared case-insensitively with "true", so "True" or "TRUE" checks the box. Any
            ' other text, including empty, unchecks it.
            If readLineTextFile(fileConfig, 2).ToLower = "true" Then
                .ckb_series_seeArchived.Checked = True
            Else
                .ckb_series_seeArchived.Checked = False
            End If

            ' Icon 6 is loaded whatever the icon flags say, so every theme folder needs a 6.png.
            Dim imgTemp0 As New Bitmap(themeImages & "6.png")
            .pb_serieFilters.Image = New Bitmap(imgTemp0, 15, 15)
            imgTemp0.Dispose()


            .flp_leftSide.BackColor = theme_panelSerie_container_backColor
            ' The right-hand button bar reuses the top-menu colours instead of a set of its own.
            .flp_rightSideButtons.BackColor = theme_topMenu_backColor

            For Each item In .flp_rightSideButtons.Controls
                item.ForeColor = theme_topMenu_bt_textColor
                item.BackColor = theme_topMenu_bt_backColor
                If TypeOf item Is Button Then
                    CType(item, Button).FlatAppearance.MouseOverBackColor = theme_topMenu_bt_onHoverColor
                    CType(item, Button).FlatAppearance.MouseDownBackColor = theme_topMenu_bt_onPressColor
                    CType(item, Button).FlatAppearance.BorderSize = IIf(theme_topMenu_bt_border, 1, 0)
                End If
            Next

            .bt_fileSystem.Text = readLineTextFile(langPath, 130)
            .bt_topMenu_rss.Text = readLineTextFile(langPath, 85)
            .bt_topMenu_openRSSNews.Text = readLineTextFile(langPath, 105)
            .bt_topMenu_discover.Text = readLineTextFile(langPath, 109)
            .bt_options.Text = readLineTextFile(langPath, 3)
            .bt_onTop.Text = readLineTextFile(langPath, 96)


            ' Icons 7 to 12 follow the right-icons flag, and each is scaled to 15x15 the same way
            ' as the left icons.
            If theme_topMenu_iconsRight Then

                Dim imgTemp7 As New Bitmap(themeImages & "7.png")
                .bt_fileSystem.Image = New Bitmap(imgTemp7, 15, 15)
                imgTemp7.Dispose()


                Dim imgTemp8 As New Bitmap(themeImages & "8.png")
                .bt_topMenu_rss.Image = New Bitmap(imgTemp8, 15, 15)
                imgTemp8.Dispose()


                Dim imgTemp9 As New Bitmap(themeImages & "9.png")
                .bt_topMenu_openRSSNews.Image = New Bitmap(imgTemp9, 15, 15)
                imgTemp9.Dispose()


                Dim imgTemp10 As New Bitmap(themeImages & "10.png")
                .bt_topMenu_discover.Image = New Bitmap(imgTemp10, 15, 15)
                imgTemp10.Dispose()


                Dim imgTemp11 As New Bitmap(themeImages & "11.png")
                .bt_options.Image = New Bitmap(imgTemp11, 15, 15)
                imgTemp11.Dispose()


                Dim imgTemp12 As New Bitmap(themeImages & "12.png")
                .bt_onTop.Image = New Bitmap(imgTemp12, 15, 15)
                imgTemp12.Dispose()

            End If

            .flp_bottomBar.BackColor = theme_bottomBar_backColor

            ' Unlike the other loops, this loop variable is typed Button, so every direct child of
            ' flp_bottomBar must be a Button or the cast throws.
            For Each bt As Button In .flp_bottomBar.Controls
                bt.ForeColor = theme_bottomBar_bt_textColor
                bt.BackColor = theme_bottomBar_bt_backColor
                bt.FlatAppearance.MouseOverBackColor = theme_bottomBar_bt_onHoverColor
                bt.FlatAppearance.MouseDownBackColor = theme_bottomBar_bt_onPressColor
                bt.FlatAppearance.BorderSize = IIf(theme_bottomBar_bt_border, 1, 0)
            Next

            .bt_bottom_soNews.Text = readLineTextFile(langPath, 89)
            .bt_bottom_rssSeries.Text = readLineTextFile(langPath, 90)
            .bt_bottom_rssNews.Text = readLineTextFile(langPath, 91)

            'Middle View Pnl

            .pnl_middleView.BackColor = theme_middleView_backColor
            ' Inside this inner With, the dotted names resolve against tbl_serieActorsImages, not
            ' frm_main.
            With .tbl_serieActorsImages
                .tbl_serieDetailsPics.BackColor = theme_middleView_backColor
                .flp_serieDetailsActorsMain.BackColor = theme_middleView_backColor
                .flp_serieDetailsBanners.BackColor = theme_middleView_backColor
                .flp_serieDetailsSeasons.BackColor = theme_middleView_backColor
            End With

            ' The same nesting applies to pnl_episodeDetails. Its table's children get the
            ' middle-view button colours, while the three rich text boxes take the middle-view
            ' background with the button text colour.
            With .pnl_episodeDetails
                .BackColor = theme_middleView_backColor

                For Each item In .tbl_episodeDetails.Controls
                    item.ForeColor = theme_middleView_bt_textColor
                    item.BackColor = theme_middleView_bt_backColor
                    If TypeOf item Is Button Then
                        CType(item, Button).FlatAppearance.MouseOverBackColor = theme_middleView_bt_onHoverColor
                        CType(item, Button).FlatAppearance.MouseDownBackColor = theme_middleView_bt_onPressColor
                        CType(item, Button).FlatAppearance.BorderSize = IIf(theme_middleView_bt_border, 1, 0)
                    End If
                Next
                ' Fixed text. pnl_episodes_Click later replaces it with a caption that includes
                ' the episode's imdbId.
                .bt_episodeImdb.Text = "IMDB"
                ' A colon is appended here, so the language entry holds only the bare word.
                .lbl_episodeComments.Text = readLineTextFile(langPath, 103) & ":"
                .rtb_episodeDetails.BackColor = theme_middleView_backColor
                .rtb_episodeDetails.ForeColor = theme_middleView_bt_textColor
                .rtb_episodeOverview.BackColor = theme_middleView_backColor
                .rtb_episodeOverview.ForeColor = theme_middleView_bt_textColor
                .lbl_saveEpComments.Text = readLineTextFile(langPath, 104)
                .rtb_episodeComments.BackColor = theme_middleView_backColor
                .rtb_episodeComments.ForeColor = theme_middleView_bt_textColor
            End With

            ' The file tree, the RSS list and the discover views take the middle-view colours, and
            ' their list controls use the button text colour on that background.
            .pnl_fileSystemMain.BackColor = theme_middleView_backColor
            .trv_files.BackColor = theme_middleView_backColor
            .trv_files.ForeColor = theme_middleView_bt_textColor

            .pnl_rssSeries.BackColor = theme_middleView_backColor
            .lb_rssSeries.BackColor = theme_middleView_backColor
            .lb_rssSeries.ForeColor = theme_middleView_bt_textColor


            ' The discover menu reuses the top-menu colours and, below, the same button loop.
            .flp_discoverMenu.BackColor = theme_topMenu_backColor

            .pnl_discoverMain.BackColor = theme_middleView_backColor

            .flp_discoverMiddle.BackColor = theme_middleView_backColor

            For Each item In .flp_discoverMenu.Controls
                item.ForeColor = theme_topMenu_bt_textColor
                item.BackColor = theme_topMenu_bt_backColor
                If TypeOf item Is Button Then
                    CType(item, Button).FlatAppearance.MouseOverBackColor = theme_topMenu_bt_onHoverColor
                    CType(item, Button).FlatAppearance.MouseDownBackColor = theme_topMenu_bt_onPressColor
                    CType(item, Button).FlatAppearance.BorderSize = IIf(theme_topMenu_bt_border, 1, 0)
                End If
            Next
            .bt_airingToday.Text = readLineTextFile(langPath, 110)
            .bt_discoverRecent.Text = readLineTextFile(langPath, 121)
            .bt_discoverAdvanced.Text = readLineTextFile(langPath, 114)

            'Trv SO copy to CLipboard text
            .cms_Copy.Items.Item(0).Text = readLineTextFile(langPath, 94)

        End With

    End Sub

    ''' <summary>
    ''' Replaces everything in flp_leftSide with one 455x80 strip: the series banner stretched as
    ''' background, a back button, then one button per season. Both kinds of button share
    ''' bt_season_Click, which tells them apart by Name.
    ''' </summary>
    Public Sub drawSeasonPanel(serie As Serie)

        'Select details and Seasons
        Dim tempSeasonFLP As New FlowLayoutPanel
        tempSeasonFLP.Width = 455
        tempSeasonFLP.Height = 80
        ' Clear only removes the old controls from the form; it does not dispose them.
        frm_main.flp_leftSide.Controls.Clear()


        ' The existence test turns forward slashes in the banner path into backslashes, so
        ' "graphical/1.jpg" becomes "graphical\1.jpg". Path.Combine below keeps the raw value,
        ' which Windows file APIs also accept.
        If IO.File.Exists(Application.StartupPath & "\data\series\" & serie.id & "\" & IIf(serie.banner.Contains("/"), serie.banner.Replace("/", "\"), serie.banner)) Then
            tempSeasonFLP.BackgroundImage = Image.FromFile(IO.Path.Combine(Application.StartupPath, "data", "series", serie.id, serie.banner))
            tempSeasonFLP.BackgroundImageLayout = ImageLayout.Stretch
        Else
            ' The fallback image sits in data\themes, not in the active theme folder.
            ' Image.FromFile throws if it is missing, and whichever image is loaded stays locked
            ' on disk while the strip uses it.
            tempSeasonFLP.BackgroundImage = Image.FromFile(IO.Path.Combine(Application.StartupPath, "data", "themes", "Error.jpg"))
            tempSeasonFLP.BackgroundImageLayout = ImageLayout.Stretch
        End If


        Dim bt_goBack As New Button
        bt_goBack.Name = "bt_goBack"
        ' The back button carries the globally selected series id, not serie.id. The two are the
        ' same when callers pass getSerie(selectedSerieId).
        bt_goBack.Tag = selectedSerieId
        bt_goBack.FlatStyle = FlatStyle.Flat

        With bt_goBack
            .ForeColor = theme_middleView_bt_textColor
            .BackColor = theme_middleView_bt_backColor
            .FlatAppearance.MouseOverBackColor = theme_middleView_bt_onHoverColor
            .FlatAppearance.MouseDownBackColor = theme_middleView_bt_onPressColor
            .FlatAppearance.BorderSize = IIf(theme_middleView_bt_border, 1, 0)
            .Text = readLineTextFile(langPath, 12)
            .TextAlign = ContentAlignment.MiddleLeft
            .AutoSize = True
            .AutoSizeMode = AutoSizeMode.GrowAndShrink
        End With

        AddHandler bt_goBack.Click, AddressOf bt_season_Click
        tempSeasonFLP.Controls.Add(bt_goBack)

        ' A new button is made only when airedSeason differs from the previous episode's, so one
        ' button per season needs the episodes grouped by season. A season sequence of 1, 1, 2, 1
        ' yields buttons 1, 2, 1. Starting at "-1" makes the first real season differ, and
        ' episodes with an empty season are skipped.
        Dim actualSeason As String
        actualSeason = "-1"
        For Each ep As Episode In serie.episodes
            If Not ep.airedSeason = actualSeason And Not ep.airedSeason = "" Then
                actualSeason = ep.airedSeason

                Dim bs As New Button
                ' bt_season_Click strips the "bt_season" prefix back off this name to recover the
                ' season text.
                bs.Name = "bt_season" & actualSeason
                bs.Tag = selectedSerieId
                bs.FlatStyle = FlatStyle.Flat

                With bs
                    .ForeColor = theme_middleView_bt_textColor
                    .BackColor = theme_middleView_bt_backColor
                    .FlatAppearance.MouseOverBackColor = theme_middleView_bt_onHoverColor
                    .FlatAppearance.MouseDownBackColor = theme_middleView_bt_onPressColor
                    .FlatAppearance.BorderSize = IIf(theme_middleView_bt_border, 1, 0)
                    .Text = actualSeason
                    .TextAlign = ContentAlignment.MiddleLeft
                    .AutoSize = True
                    .AutoSizeMode = AutoSizeMode.GrowAndShrink
                End With
                tempSeasonFLP.Controls.Add(bs)
                AddHandler bs.Click, AddressOf bt_season_Click
            End If
        Next

        ' The strip is added after the clear, so it is the first control, and the episode worker's
        ' rows are appended below it.
        frm_main.flp_leftSide.Controls.Add(tempSeasonFLP)

    End Sub

#Region "Draw List of Series the left side: tempSeriesPanels + seriesList"

    ''' <summary>
    ''' Stores the sort type, filter text and archive view, then starts bWorker_drawSeriesList. With
    ''' isReloading True the series XML files are reparsed and the panels rebuilt. With False the
    ''' existing panels are only re-sorted and re-filtered.
    ''' </summary>
    Public Sub drawSeriesList(type As Byte, archived As Boolean, sortTextTemp As String, isReloading As Boolean)
        frm_main.lbl_wait.Text = readLineTextFile(langPath, 144) & ": 0%"
        sortType = type
        ' The sort type is written to config entry 5, which is the entry loadScreen reads it back
        ' from.
        writeLineTextFile(fileConfig, 5, type.ToString)

        sortText = sortTextTemp
        ' The archive view comes from the checkbox's current state.
        seeArchived = frm_main.ckb_series_seeArchived.Checked

        'Remove border of the actual selected serie panel
        For Each item As seriePanel In tempSeriesPanels
            ' Every panel gets a single border back, so no series stays highlighted after the
            ' redraw.
            item.BorderStyle = BorderStyle.FixedSingle
        Next
        seriesRedrawFlag = isReloading

        ' On reload, the old panels are disposed here on the calling thread, before DoWork clears
        ' the list and builds new ones.
        If seriesRedrawFlag = True Then

            For Each sPanel In tempSeriesPanels
                sPanel.Dispose()
            Next

            ' The loading state is set here on the UI thread, before the worker reads the series.
            frm_main.seriesLoading = True
            ' The loading overlay stays up until the completion handler hides it. Its label starts
            ' at 0% and ProgressChanged updates it.
            frm_main.showLoadingScreen(True, True, "left")
            frm_main.lbl_wait.Text = readLineTextFile(langPath, 16) & ": 0%"
            frm_main.prg_wait.Value = 0
        End If
        'Start BackgroundWorker
        If bWorker_drawSeriesList.IsBusy <> True Then
            ' A call while the worker is running does not queue a second run. CancelAsync only
            ' sets CancellationPending, which DoWork never reads, so the running pass finishes and
            ' its completion handler filters with the values this call just stored.
            bWorker_drawSeriesList.RunWorkerAsync()
        Else
            bWorker_drawSeriesList.CancelAsync()
        End If
    End Sub
    ''' <summary>
    ''' Runs on a thread-pool thread. With seriesRedrawFlag set, it parses the &lt;id&gt;.xml of
    ''' each folder under data\series into a Serie with its actors and episodes, sorts seriesList,
    ''' and builds one seriePanel per series into tempSeriesPanels. Each of these two phases reports
    ''' progress from 0 to 100. Without the flag, it only sorts the existing panels.
    ''' </summary>
    Private Sub bWorker_drawSeriesListDoWork(ByVal sender As Object,
            ByVal e As System.ComponentModel.DoWorkEventArgs) _
            Handles bWorker_drawSeriesList.DoWork
        ' Do some time-consuming work on this thread.
        bWorker_drawSeriesList.WorkerReportsProgress = True
        bWorker_drawSeriesList.WorkerSupportsCancellation = True

        Dim actualValue As Integer = 0

        If seriesRedrawFlag = True Then

            'Reading teh series path to get the series only (remove all the oter unusefull data)
            With frm_main

                ' The total counts every folder, including those without an XML, and actualValue
                ' also advances for every folder, so the percentage reaches 100. With no folders
                ' the loop body never runs, so no division by zero happens.
                Dim totalSeries = Directory.GetDirectories(Application.StartupPath & "\data\series\").Count


                ' seriesList is cleared and refilled. A series whose XML fails to parse is left
                ' out of it.
                seriesList.Clear()
                ' Length of the data\series\ prefix, used to cut the folder name out of each full
                ' path. "C:\App\data\series\12345" gives "12345", and so the file
                ' "C:\App\data\series\12345\12345.xml". A Byte holds at most 255, so a longer
                ' prefix makes this assignment throw.
                Dim len As Byte = (Application.StartupPath & "\data\series\").Length

                Dim series() As String = Directory.GetDirectories(Application.StartupPath & "\data\series\")
                For Each idPath As String In series

                    ' Folders without a matching <name>.xml are skipped, but they still count
                    ' toward progress.
                    If File.Exists(idPath & "\" & idPath.Substring(len) & ".xml") Then
                        Dim obj_serie As New Serie


                        ' The reader is closed on both the success path and the Catch path.
                        Dim reader As XmlReader = XmlReader.Create(idPath & "\" & idPath.Substring(len) & ".xml")
                        Try
                            Dim series_xml = XElement.Load(reader)
                            ' Each top-level child of the root is handled as a Series, Actor or
                            ' Episode element. Other names are ignored.
                            For Each Item_Serie In series_xml.Elements()
                                If Item_Serie.Name.ToString = "Series" Then


                                    ' Elements(name).Value is the VB XML axis property: it returns
                                    ' the first matching child's value, or Nothing when there is
                                    ' none. The id is copied as is, so a missing id stays Nothing.
                                    obj_serie.id = Item_Serie.Elements("id").Value

                                    ' Each field tries the camelCase element first and, when that
                                    ' is absent, an older capitalized or differently named one. In
                                    ' VB, Nothing = "" is True, so when both names are absent the
                                    ' field becomes "" rather than Nothing.
                                    If IsNothing(Item_Serie.Elements("seriesName").Value) Then
                                        If Not Item_Serie.Elements("SeriesName").Value = "" Then
                                            obj_serie.seriesName = Item_Serie.Elements("SeriesName").Value
                                        Else
                                            obj_serie.seriesName = ""
                                        End If

                                    Else
                                        If Not Item_Serie.Elements("seriesName").Value = "" Then
                                            obj_serie.seriesName = Item_Serie.Elements("seriesName").Value
                                        Else
                                            obj_serie.seriesName = ""
                                        End If

                                    End If


                                    ' A non-empty banner is stored as the relative path found in
                                    ' the XML.
                                    If Not Item_Serie.Elements("banner").Value = "" Then
                                        ' A banner named exactly "<id>.jpg" whose file exists in
                                        ' the series folder is deleted, and any failure to delete
                                        ' is ignored. The banner value is still stored, so the
                                        ' existence test in the panel step fails and the panel
                                        ' shows emptyBanner.jpg.
                                        If Item_Serie.Elements("banner").Value = obj_serie.id & ".jpg" And File.Exists(Application.StartupPath & "\data\series\" & obj_serie.id.ToString & "\" & obj_serie.id & ".jpg") Then
                                            Try
                                                My.Computer.FileSystem.DeleteFile(Application.StartupPath & "\data\series\" & obj_serie.id.ToString & "\" & obj_serie.id & ".jpg")
                                            Catch ExpErase As Exception
                                            End Try
                                        End If

                                        obj_serie.banner = Item_Serie.Elements("banner").Value
                                    Else
                                        obj_serie.banner = ""
                                    End If


                                    If IsNothing(Item_Serie.Elements("status").Value) Then
                                        If Not Item_Serie.Elements("Status").Value = "" Then
                                            obj_serie.status = Item_Serie.Elements("Status").Value
                                        Else
                                            obj_serie.status = ""
                                        End If
                                    Else
                                        If Not Item_Serie.Elements("status").Value = "" Then
                                            obj_serie.status = Item_Serie.Elements("status").Value
                                        Else
                                            obj_serie.status = ""
                                        End If
                                    End If

                                    If IsNothing(Item_Serie.Elements("firstAired").Value) Then
                                        If Not Item_Serie.Elements("FirstAired").Value = "" Then
                                            obj_serie.firstAired = Item_Serie.Elements("FirstAired").Value
                                        Else
                                            obj_serie.firstAired = ""
                                        End If
                                    Else
                                        If Not Item_Serie.Elements("firstAired").Value = "" Then
                                            obj_serie.firstAired = Item_Serie.Elements("firstAired").Value
                                        Else
                                            obj_serie.firstAired = ""
                                        End If
                                    End If

                                    If IsNothing(Item_Serie.Elements("network").Value) Then
                                        If Not Item_Serie.Elements("Network").Value = "" Then
                                            obj_serie.network = Item_Serie.Elements("Network").Value
                                        Else
                                            obj_serie.network = ""
                                        End If
                                    Else
                                        If Not Item_Serie.Elements("network").Value = "" Then
                                            obj_serie.network = Item_Serie.Elements("network").Value
                                        Else
                                            obj_serie.network = ""
                                        End If
                                    End If

                                    If IsNothing(Item_Serie.Elements("runtime").Value) Then
                                        If Not Item_Serie.Elements("Runtime").Value = "" Then
                                            obj_serie.runtime = Item_Serie.Elements("Runtime").Value
                                        Else
                                            obj_serie.runtime = ""
                                        End If
                                    Else
                                        If Not Item_Serie.Elements("runtime").Value = "" Then
                                            obj_serie.runtime = Item_Serie.Elements("runtime").Value
                                        Else
                                            obj_serie.runtime = ""
                                        End If
                                    End If

                                    If IsNothing(Item_Serie.Elements("overview").Value) Then
                                        If Not Item_Serie.Elements("Overview").Value = "" Then
                                            obj_serie.overview = Item_Serie.Elements("Overview").Value
                                        Else
                                            obj_serie.overview = ""
                                        End If
                                    Else
                                        If Not Item_Serie.Elements("overview").Value = "" Then
                                            obj_serie.overview = Item_Serie.Elements("overview").Value
                                        Else
                                            obj_serie.overview = ""
                                        End If
                                    End If

                                    If IsNothing(Item_Serie.Elements("lastUpdated").Value) Then
                                        If Not Item_Serie.Elements("lastupdated").Value = "" Then
                                            obj_serie.lastUpdated = Item_Serie.Elements("lastupdated").Value
                                        Else
                                            obj_serie.lastUpdated = ""
                                        End If
                                    Else
                                        If Not Item_Serie.Elements("lastUpdated").Value = "" Then
                                            obj_serie.lastUpdated = Item_Serie.Elements("lastUpdated").Value
                                        Else
                                            obj_serie.lastUpdated = ""
                                        End If
                                    End If

                                    ' Here the fallback names use underscores: Airs_DayOfWeek, and
                                    ' next Airs_Time. Further down, imdbId falls back to IMDB_ID.
                                    If IsNothing(Item_Serie.Elements("airsDayOfWeek").Value) Then
                                        If Not Item_Serie.Elements("Airs_DayOfWeek").Value = "" Then
                                            obj_serie.airsDayOfWeek = Item_Serie.Elements("Airs_DayOfWeek").Value
                                        Else
                                            obj_serie.airsDayOfWeek = ""
                                        End If
                                    Else
                                        If Not Item_Serie.Elements("airsDayOfWeek").Value = "" Then
                                            obj_serie.airsDayOfWeek = Item_Serie.Elements("airsDayOfWeek").Value
                                        Else
                                            obj_serie.airsDayOfWeek = ""
                                        End If
                                    End If

                                    If IsNothing(Item_Serie.Elements("airsTime").Value) Then
                                        If Not Item_Serie.Elements("Airs_Time").Value = "" Then
                                            obj_serie.airsTime = Item_Serie.Elements("Airs_Time").Value
                                        Else
                                            obj_serie.airsTime = ""
                                        End If
                                    Else
                                        If Not Item_Serie.Elements("airsTime").Value = "" Then
                                            obj_serie.airsTime = Item_Serie.Elements("airsTime").Value
                                        Else
                                            obj_serie.airsTime = ""
                                        End If
                                    End If

                                    If IsNothing(Item_Serie.Elements("rating").Value) Then
                                        If Not Item_Serie.Elements("Rating").Value = "" Then
                                            obj_serie.rating = Item_Serie.Elements("Rating").Value
                                        Else
                                            obj_serie.rating = ""
                                        End If
                                    Else
                                        If Not Item_Serie.Elements("rating").Value = "" Then
                                            obj_serie.rating = Item_Serie.Elements("rating").Value
                                        Else
                                            obj_serie.rating = ""
                                        End If
                                    End If

                                    If IsNothing(Item_Serie.Elements("imdbId").Value) Then
                                        If Not Item_Serie.Elements("IMDB_ID").Value = "" Then
                                            obj_serie.imdbId = Item_Serie.Elements("IMDB_ID").Value
                                        Else
                                            obj_serie.imdbId = ""
                                        End If
                                    Else
                                        If Not Item_Serie.Elements("imdbId").Value = "" Then
                                            obj_serie.imdbId = Item_Serie.Elements("imdbId").Value
                                        Else
                                            obj_serie.imdbId = ""
                                        End If
                                    End If

                                    ' siteRating has no alternative name. A present value is
                                    ' copied, and an absent one ends up as "" through the Nothing
                                    ' = "" comparison.
                                    If Not IsNothing(Item_Serie.Elements("siteRating").Value) Then
                                        obj_serie.siteRating = Item_Serie.Elements("siteRating").Value
                                    Else
                                        If Not Item_Serie.Elements("siteRating").Value = "" Then
                                            obj_serie.siteRating = Item_Serie.Elements("siteRating").Value
                                        Else
                                            obj_serie.siteRating = ""
                                        End If
                                    End If

                                    ' siteRatingCount falls back to RatingCount.
                                    If IsNothing(Item_Serie.Elements("siteRatingCount").Value) Then
                                        If Not Item_Serie.Elements("RatingCount").Value = "" Then
                                            obj_serie.siteRatingCount = Item_Serie.Elements("RatingCount").Value
                                        Else
                                            obj_serie.siteRatingCount = ""
                                        End If
                                    Else
                                        If Not Item_Serie.Elements("siteRatingCount").Value = "" Then
                                            obj_serie.siteRatingCount = Item_Serie.Elements("siteRatingCount").Value
                                        Else
                                            obj_serie.siteRatingCount = ""
                                        End If
                                    End If

                                    If IsNothing(Item_Serie.Elements("genre").Value) Then
                                        If Not Item_Serie.Elements("Genre").Value = "" Then
                                            obj_serie.genre = Item_Serie.Elements("Genre").Value
                                        Else
                                            obj_serie.genre = ""
                                        End If
                                    Else
                                        If Not Item_Serie.Elements("genre").Value = "" Then
                                            obj_serie.genre = Item_Serie.Elements("genre").Value
                                        Else
                                            obj_serie.genre = ""
                                        End If
                                    End If

                                    ' arquived is lower-cased so it can be compared with
                                    ' seeArchived.ToString.ToLower, which yields "true" or
                                    ' "false". A "True" in the XML therefore matches the archived
                                    ' view.
                                    If Not Item_Serie.Elements("arquived").Value = "" Then
                                        obj_serie.arquived = Item_Serie.Elements("arquived").Value.ToLower
                                    Else
                                        obj_serie.arquived = ""
                                    End If

                                    ' userLink1, userLink2, comments and seriesPath have no
                                    ' alternative names. An absent element becomes "".
                                    If Not Item_Serie.Elements("userLink1").Value = "" Then
                                        obj_serie.userLink1 = Item_Serie.Elements("userLink1").Value
                                    Else
                                        obj_serie.userLink1 = ""
                                    End If

                                    If Not Item_Serie.Elements("userLink2").Value = "" Then
                                        obj_serie.userLink2 = Item_Serie.Elements("userLink2").Value
                                    Else
                                        obj_serie.userLink2 = ""
                                    End If

                                    If Not Item_Serie.Elements("comments").Value = "" Then
                                        obj_serie.comments = Item_Serie.Elements("comments").Value
                                    Else
                                        obj_serie.comments = ""
                                    End If

                                    If Not Item_Serie.Elements("seriesPath").Value = "" Then
                                        obj_serie.seriesPath = Item_Serie.Elements("seriesPath").Value
                                    Else
                                        obj_serie.seriesPath = ""
                                    End If

                                End If
                                ' Actor fields are set only when their element exists. An absent
                                ' element leaves that property at whatever classActors starts it
                                ' with.
                                If Item_Serie.Name.ToString = "Actor" Then
                                    Dim actor As New classActors

                                    'Actors

                                    If Not IsNothing(Item_Serie.Elements("actorId").Value) Then
                                        If Not Item_Serie.Elements("actorId").Value = "" Then
                                            actor.id = Item_Serie.Elements("actorId").Value
                                        Else
                                            actor.id = ""
                                        End If
                                    End If

                                    If Not IsNothing(Item_Serie.Elements("actorName").Value) Then
                                        If Not Item_Serie.Elements("actorName").Value = "" Then
                                            actor.name = Item_Serie.Elements("actorName").Value
                                        Else
                                            actor.name = ""
                                        End If
                                    End If

                                    If Not IsNothing(Item_Serie.Elements("actorRole").Value) Then
                                        If Not Item_Serie.Elements("actorRole").Value = "" Then
                                            actor.role = Item_Serie.Elements("actorRole").Value
                                        Else
                                            actor.role = ""
                                        End If
                                    End If

                                    If Not IsNothing(Item_Serie.Elements("actorImage").Value) Then
                                        If Not Item_Serie.Elements("actorImage").Value = "" Then
                                            actor.image = Item_Serie.Elements("actorImage").Value
                                        Else
                                            actor.image = ""
                                        End If
                                    End If

                                    ' Actors are added in XML order.
                                    obj_serie.actors.Add(actor)

                                End If

                                If Item_Serie.Name.ToString = "Episode" Then
                                    Dim newEpisode As New Episode

                                    'Episodes
                                    If IsNothing(Item_Serie.Elements("airedSeason").Value) Then
                                        If Not Item_Serie.Elements("SeasonNumber").Value = "" Then
                                            newEpisode.airedSeason = Item_Serie.Elements("SeasonNumber").Value.ToString
                                        Else
                                            newEpisode.airedSeason = "0"
                                        End If
                                    Else
                                        If Not Item_Serie.Elements("airedSeason").Value = "" Then
                                            newEpisode.airedSeason = Item_Serie.Elements("airedSeason").Value.ToString
                                        Else
                                            newEpisode.airedSeason = "0"
                                        End If
                                    End If

                                    ' Rules for absoluteNumber: present and non-empty is copied;
                                    ' present but empty becomes "0" only in season "0" and is
                                    ' otherwise left unset; absent becomes "0".
                                    If Not IsNothing(Item_Serie.Elements("absoluteNumber").Value) Then
                                        If Not Item_Serie.Elements("absoluteNumber").Value = "" Then
                                            newEpisode.absoluteNumber = Item_Serie.Elements("absoluteNumber").Value.ToString
                                        ElseIf newEpisode.airedSeason = "0" Then
                                            newEpisode.absoluteNumber = "0"
                                        End If
                                    Else
                                        newEpisode.absoluteNumber = "0"
                                    End If

                                    ' An episode with no number keeps "". The episode list shows
                                    ' language entry 8 in its place, and Val counts it as 0 in
                                    ' markUnSeenEp.
                                    If IsNothing(Item_Serie.Elements("airedEpisodeNumber").Value) Then
                                        If Not Item_Serie.Elements("EpisodeNumber").Value = "" Then
                                            newEpisode.airedEpisodeNumber = Item_Serie.Elements("EpisodeNumber").Value.ToString
                                        Else
                                            newEpisode.airedEpisodeNumber = ""
                                        End If
                                    Else
                                        If Not Item_Serie.Elements("airedEpisodeNumber").Value = "" Then
                                            newEpisode.airedEpisodeNumber = Item_Serie.Elements("airedEpisodeNumber").Value.ToString
                                        Else
                                            newEpisode.airedEpisodeNumber = ""
                                        End If
                                    End If

                                    If IsNothing(Item_Serie.Elements("episodeName").Value) Then
                                        If Not Item_Serie.Elements("EpisodeName").Value = "" Then
                                            newEpisode.episodeName = Item_Serie.Elements("EpisodeName").Value.ToString
                                        Else
                                            newEpisode.episodeName = ""
                                        End If
                                    Else
                                        If Not Item_Serie.Elements("episodeName").Value = "" Then
                                            newEpisode.episodeName = Item_Serie.Elements("episodeName").Value.ToString
                                        Else
                                            newEpisode.episodeName = ""
                                        End If
                                    End If

                                    If IsNothing(Item_Serie.Elements("firstAired").Value) Then
                                        If Not Item_Serie.Elements("FirstAired").Value = "" Then
                                            newEpisode.firstAired = Item_Serie.Elements("FirstAired").Value.ToString
                                        Else
                                            newEpisode.firstAired = ""
                                        End If
                                    Else
                                        If Not Item_Serie.Elements("firstAired").Value = "" Then
                                            newEpisode.firstAired = Item_Serie.Elements("firstAired").Value.ToString
                                        Else
                                            newEpisode.firstAired = ""
                                        End If
                                    End If

                                    ' The episode id has no alternative element name.
                                    If Not Item_Serie.Elements("id").Value = "" Then
                                        newEpisode.id = Item_Serie.Elements("id").Value.ToString
                                    Else
                                        newEpisode.id = ""
                                    End If

                                    If IsNothing(Item_Serie.Elements("lastUpdated").Value) Then
                                        If Not Item_Serie.Elements("lastupdated").Value = "" Then
                                            newEpisode.lastUpdated = Item_Serie.Elements("lastupdated").Value.ToString
                                        Else
                                            newEpisode.lastUpdated = ""
                                        End If
                                    Else
                                        If Not Item_Serie.Elements("lastUpdated").Value = "" Then
                                            newEpisode.lastUpdated = Item_Serie.Elements("lastUpdated").Value.ToString
                                        Else
                                            newEpisode.lastUpdated = ""
                                        End If

                                    End If

                                    If IsNothing(Item_Serie.Elements("overview").Value) Then
                                        If Not Item_Serie.Elements("Overview").Value = "" Then
                                            newEpisode.overview = Item_Serie.Elements("Overview").Value.ToString
                                        Else
                                            newEpisode.overview = ""
                                        End If
                                    Else
                                        If Not Item_Serie.Elements("overview").Value = "" Then
                                            newEpisode.overview = Item_Serie.Elements("overview").Value.ToString
                                        Else
                                            newEpisode.overview = ""
                                        End If

                                    End If

                                    If IsNothing(Item_Serie.Elements("guestStars").Value) Then
                                        If Not Item_Serie.Elements("GuestStars").Value = "" Then
                                            newEpisode.guestStars = Item_Serie.Elements("GuestStars").Value.ToString
                                        Else
                                            newEpisode.guestStars = ""
                                        End If
                                    Else
                                        If Not Item_Serie.Elements("guestStars").Value = "" Then
                                            newEpisode.guestStars = Item_Serie.Elements("guestStars").Value.ToString
                                        Else
                                            newEpisode.guestStars = ""
                                        End If
                                    End If

                                    If IsNothing(Item_Serie.Elements("directors").Value) Then
                                        If Not Item_Serie.Elements("Director").Value = "" Then
                                            newEpisode.directors = Item_Serie.Elements("Director").Value.ToString
                                        Else
                                            newEpisode.directors = ""

                                        End If
                                    Else
                                        If Not Item_Serie.Elements("directors").Value = "" Then
                                            newEpisode.directors = Item_Serie.Elements("directors").Value.ToString
                                        Else
                                            newEpisode.directors = ""
                                        End If
                                    End If

                                    If IsNothing(Item_Serie.Elements("writers").Value) Then
                                        If Not Item_Serie.Elements("Writer").Value = "" Then
                                            newEpisode.writers = Item_Serie.Elements("Writer").Value.ToString
                                        Else
                                            newEpisode.writers = ""
                                        End If
                                    Else
                                        If Not Item_Serie.Elements("writers").Value = "" Then
                                            newEpisode.writers = Item_Serie.Elements("writers").Value.ToString
                                        Else
                                            newEpisode.writers = ""
                                        End If
                                    End If

                                    If Not Item_Serie.Elements("filename").Value = "" Then
                                        newEpisode.filename = Item_Serie.Elements("filename").Value.ToString
                                    Else
                                        newEpisode.filename = ""
                                    End If


                                    ' imdbId, siteRating, siteRatingCount and filePath have no
                                    ' alternative name: both branches read the same element, so
                                    ' each result is its value or "".
                                    If IsNothing(Item_Serie.Elements("imdbId").Value) Then
                                        If Not Item_Serie.Elements("imdbId").Value = "" Then
                                            newEpisode.imdbId = Item_Serie.Elements("imdbId").Value.ToString
                                        Else
                                            newEpisode.imdbId = ""
                                        End If
                                    Else
                                        If Not Item_Serie.Elements("imdbId").Value = "" Then
                                            newEpisode.imdbId = Item_Serie.Elements("imdbId").Value.ToString
                                        Else
                                            newEpisode.imdbId = ""
                                        End If

                                    End If

                                    If IsNothing(Item_Serie.Elements("siteRating").Value) Then
                                        If Not Item_Serie.Elements("siteRating").Value = "" Then
                                            newEpisode.siteRating = Item_Serie.Elements("siteRating").Value.ToString
                                        Else
                                            newEpisode.siteRating = ""
                                        End If
                                    Else
                                        If Not Item_Serie.Elements("siteRating").Value = "" Then
                                            newEpisode.siteRating = Item_Serie.Elements("siteRating").Value.ToString
                                        Else
                                            newEpisode.siteRating = ""
                                        End If

                                    End If


                                    If IsNothing(Item_Serie.Elements("siteRatingCount").Value) Then
                                        If Not Item_Serie.Elements("siteRatingCount").Value = "" Then
                                            newEpisode.siteRatingCount = Item_Serie.Elements("siteRatingCount").Value.ToString
                                        Else
                                            newEpisode.siteRatingCount = ""
                                        End If

                                    Else
                                        If Not Item_Serie.Elements("siteRatingCount").Value = "" Then
                                            newEpisode.siteRatingCount = Item_Serie.Elements("siteRatingCount").Value.ToString
                                        Else
                                            newEpisode.siteRatingCount = ""
                                        End If
                                    End If

                                    ' viewed keeps the stored text. The list checkbox treats only
                                    ' "true" (any case) as seen, and upEp picks only "false" (any
                                    ' case).
                                    If Not Item_Serie.Elements("viewed").Value = "" Then
                                        newEpisode.viewed = Item_Serie.Elements("viewed").Value.ToString
                                    Else
                                        newEpisode.viewed = ""
                                    End If
                                    ' The string season is compared with the number 0, so VB
                                    ' converts it: "0" and "00" both match and force specials to
                                    ' seen. A non-numeric season makes the conversion throw, and
                                    ' the Catch below then reports the file and drops the whole
                                    ' series.
                                    If newEpisode.airedSeason = 0 Then
                                        newEpisode.viewed = "true"
                                    End If

                                    If IsNothing(Item_Serie.Elements("comments").Value) Then
                                        If Not Item_Serie.Elements("Comments").Value = "" Then
                                            newEpisode.comments = Item_Serie.Elements("Comments").Value.ToString
                                        Else
                                            newEpisode.comments = ""

                                        End If
                                    Else
                                        If Not Item_Serie.Elements("comments").Value = "" Then
                                            newEpisode.comments = Item_Serie.Elements("comments").Value.ToString
                                        Else
                                            newEpisode.comments = ""
                                        End If
                                    End If

                                    If IsNothing(Item_Serie.Elements("filePath").Value) Then
                                        If Not Item_Serie.Elements("filePath").Value = "" Then
                                            newEpisode.filePath = Item_Serie.Elements("filePath").Value.ToString
                                        Else
                                            newEpisode.filePath = ""

                                        End If
                                    Else
                                        If Not Item_Serie.Elements("filePath").Value = "" Then
                                            newEpisode.filePath = Item_Serie.Elements("filePath").Value.ToString
                                        Else
                                            newEpisode.filePath = ""

                                        End If
                                    End If
                                    ' Episodes keep XML order, and drawSeasonPanel, upEp and
                                    ' markSeenEp all walk the list in that order.
                                    obj_serie.episodes.Add(newEpisode)
                                End If

                            Next
                            reader.Close()

                            ' Only a fully parsed series reaches seriesList.
                            seriesList.Add(obj_serie)
                        Catch ExLoadTempSerieByPath As Exception
                            reader.Close()
                            ' showError with code "0" logs the text and shows it in a message box,
                            ' naming the id and series name read so far.
                            showError("0", "Failed to load serie: " & obj_serie.id & " - " & obj_serie.seriesName & "! Please go into the SO\data\series\ and delete the serie folder!")
                        End Try
                    End If

                    actualValue += 1
                    ' VB's / yields a Double, which is rounded when passed as the Integer
                    ' percentage. With 3 folders the reports are 33, 67 and 100.
                    bWorker_drawSeriesList.ReportProgress((100 * actualValue) / totalSeries)
                Next
                ' No comparer is passed, so the order comes from Serie's own comparison.
                seriesList.Sort()
                .showLoadingScreen(False, False, "left")
            End With

            ' The counter restarts for the second phase, so the bar runs from 0 to 100 again while
            ' panels are built.
            actualValue = 0

            ' Only the list is cleared here, because the old panels were already disposed in
            ' drawSeriesList when this reload was requested.
            tempSeriesPanels.Clear()

            For Each item As Serie In seriesList

                Dim serie_panel As New seriePanel
                With serie_panel

                    ' The id is appended to the designer Name and stored in Tag. The completion
                    ' handler and the mark routines find a series' panel through its Tag.
                    .Name &= "_" & item.id
                    .Tag = item.id

                    'Label to show the series name
                    .lbl_serieName.Text = item.seriesName

                    ' The panel only gets a path, and PictureBox.ImageLocation loads the file
                    ' itself. When the banner file does not exist, data\imgs\emptyBanner.jpg is
                    ' used instead.
                    If IO.File.Exists(Application.StartupPath & "\data\series\" & item.id & "\" & IIf(item.banner.Contains("/"), item.banner.Replace("/", "\"), item.banner)) Then

                        .pb_serieBanner.ImageLocation = Application.StartupPath & "\data\series\" & item.id & "\" & IIf(item.banner.Contains("/"), item.banner.Replace("/", "\"), item.banner)
                        .pb_serieBanner.Name = "pb_serieBanner"

                    Else

                        .pb_serieBanner.ImageLocation = Application.StartupPath & "\data\imgs\emptyBanner.jpg"
                        .pb_serieBanner.Name = "pb_serieBanner"

                    End If
                    Dim ep As Episode
                    ep = item.toSee()
                    If Not IsNothing(ep) Then
                        ' The string season is compared with a number, so for specials (season 0)
                        ' this label is left as it is. Numbers under 10 are zero-padded: season 3,
                        ' episode 7 gives "<season word> 03  <episode word> 07 - <date>". IIf
                        ' evaluates both branches, so both language lookups always run.
                        If ep.airedSeason > 0 Then

                            .lbl_serieEpToSee.Text = readLineTextFile(langPath, 6) & ": " &
                            IIf(ep.airedSeason < 10, readLineTextFile(langPath, 98) & " 0", readLineTextFile(langPath, 98) & " ") & ep.airedSeason & "  " &
                            IIf(Val(ep.airedEpisodeNumber) < 10, readLineTextFile(langPath, 99) & " 0", readLineTextFile(langPath, 99) & " ") & ep.airedEpisodeNumber & " - " & ep.firstAired
                        End If
                    Else
                        ' With no episode to see, the label shows language entry 7 after the
                        ' caption.
                        .lbl_serieEpToSee.Text = readLineTextFile(langPath, 6) & ": " & readLineTextFile(langPath, 7)
                    End If

                    'lbl_serieEpNext
                    Dim epNext = item.getNextEp()
                    ' A next episode without a number, or in season 0, shows language entry 8
                    ' alone. And does not short-circuit, so airedSeason > 0 is evaluated even when
                    ' the number is empty. The episode number is compared with 10 directly, so
                    ' non-numeric text there throws.
                    If Not IsNothing(epNext) Then

                        If Not epNext.airedEpisodeNumber = "" And epNext.airedSeason > 0 Then

                            .lbl_serieEpNext.Text = readLineTextFile(langPath, 9) & ": " &
                            IIf(epNext.airedSeason < 10, readLineTextFile(langPath, 98) & " 0", readLineTextFile(langPath, 98) & " ") & epNext.airedSeason & "  " &
                            IIf(epNext.airedEpisodeNumber < 10, readLineTextFile(langPath, 99) & " 0", readLineTextFile(langPath, 99) & " ") & epNext.airedEpisodeNumber & " - " & epNext.firstAired
                        Else
                            .lbl_serieEpNext.Text = readLineTextFile(langPath, 8)
                        End If

                        .lbl_serieEpNext.Tag = item.id

                    Else
                        .lbl_serieEpNext.Text = readLineTextFile(langPath, 9) & ": " & readLineTextFile(langPath, 8)
                    End If

                    'lbl_serieWeekday
                    If Not IsNothing(item.airsDayOfWeek) Then
                        .lbl_serieWeekday.Text = item.airsDayOfWeek & " - " & IIf(Not IsNothing(item.airsTime), item.airsTime, "")
                        .lbl_serieWeekday.Tag = item.id
                    Else
                        .lbl_serieWeekday.Text = " - "
                    End If

                    'lble Texts
                    .lbl__bt_serieEpToSeeUp.Text = readLineTextFile(langPath, 11)
                    .lbl__bt_serieSeasonsEpisodes.Text = readLineTextFile(langPath, 10)
                    .lbl__bt_serieConfig.Text = readLineTextFile(langPath, 87)


                    'Color Text On Line
                    Dim serieTextColor As Color
                    serieTextColor = theme_panelSerie_normalTextColor
                    If item.status.ToLower = "ended" Then
                        serieTextColor = theme_panelSerie_endedColor
                    End If

                    If Not IsNothing(epNext) Then
                        If Serie.replaceDateString(epNext.firstAired) = Serie.replaceDate(Now) Then
                            serieTextColor = theme_panelSerie_todayTextColor
                        End If
                    End If


                    ' Labels whose Name contains "__bt_" are styled as buttons, and all other
                    ' labels take the series colour. Every direct child, label or not, receives
                    ' the series id as its Tag.
                    For Each itemLabel In .Controls


                        'Put color of Text for the items inside pnl_serieDetails
                        If TypeOf itemLabel Is Label Then
                            If CType(itemLabel, Label).Name.Contains("__bt_") Then
                                CType(itemLabel, Label).BackColor = theme_panelSerie_bt_backColor
                                CType(itemLabel, Label).ForeColor = theme_panelSerie_bt_textColor
                            Else
                                CType(itemLabel, Label).ForeColor = serieTextColor
                                CType(itemLabel, Label).BackColor = theme_panelSerie_backColor
                            End If
                        End If

                        itemLabel.tag = item.id

                    Next

                End With

                ' Panels are only collected here; they are added to the form in the completion
                ' handler.
                tempSeriesPanels.Add(serie_panel)

                actualValue += 1
                ' With 4 series the reports are 25, 50, 75 and 100.
                bWorker_drawSeriesList.ReportProgress((100 * actualValue) / seriesList.Count)
            Next

        End If
        ' Runs on every pass, including non-reload ones. No comparer is passed, so the order comes
        ' from the panels' own comparison.
        tempSeriesPanels.Sort()
    End Sub

    ''' <summary>
    ''' When the worker was started from the UI thread, this handler runs on that thread. The
    ''' caption uses language entry 144, and the bar is refreshed before its value is set.
    ''' </summary>
    Private Sub bWorker_drawSeriesListProgressChanged(ByVal sender As Object,
            ByVal e As System.ComponentModel.ProgressChangedEventArgs) _
            Handles bWorker_drawSeriesList.ProgressChanged

        frm_main.lbl_wait.Text = readLineTextFile(langPath, 144) & ": " & e.ProgressPercentage.ToString & "%"
        frm_main.prg_wait.Refresh()
        frm_main.prg_wait.Value = e.ProgressPercentage

    End Sub

    ''' <summary>
    ''' Rebuilds flp_leftSide from tempSeriesPanels. Each panel's series is looked up by Tag, and
    ''' the panel is added only if that series passes the archive view, the name filter and the
    ''' sortType condition. The handler then sizes the left column, hides the overlay and clears the
    ''' selection state.
    ''' </summary>
    Private Sub bWorker_drawSeriesListWorkCompleted(ByVal sender As Object,
                ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) _
                Handles bWorker_drawSeriesList.RunWorkerCompleted
        'When the backGroundWorker is finished!

        frm_main.flp_leftSide.Controls.Clear()

        For Each sPanel As seriePanel In tempSeriesPanels
            ' Every case below dereferences this result, so each panel's series must be present in
            ' seriesList.
            Dim serieActual = getSerie(CType(sPanel.Tag, String))

            Select Case sortType.ToString

                ' Case 1 has no episode condition, only the archive view and the name filter. With
                ' sortText "the" and seeArchived False, any series whose name contains "the" in
                ' any case and whose arquived is "false" is shown.
                Case "1"
                    If serieActual.arquived.ToLower = seeArchived.ToString.ToLower And serieActual.seriesName.ToLower.Contains(sortText.ToLower) Then
                        frm_main.flp_leftSide.Controls.Add(sPanel)

                    End If

                ' Case 2 needs toSee to return an episode with a non-empty firstAired.
                Case "2"
                    Dim TempNextEp As Episode
                    TempNextEp = serieActual.toSee()

                    If Not IsNothing(TempNextEp) Then
                        If TempNextEp.firstAired <> "" And serieActual.arquived.ToLower = seeArchived.ToString.ToLower And serieActual.seriesName.ToLower.Contains(sortText.ToLower) Then
                            frm_main.flp_leftSide.Controls.Add(sPanel)
                        End If
                    End If

                ' Case 3 needs the next episode's converted air date to equal today's.
                Case "3"
                    Dim TempNextEp As Episode
                    TempNextEp = serieActual.getNextEp()

                    If Not IsNothing(TempNextEp) Then
                        If Serie.replaceDateString(TempNextEp.firstAired) = Serie.replaceDate(Now) And serieActual.arquived.ToLower = seeArchived.ToString.ToLower And serieActual.seriesName.ToLower.Contains(sortText.ToLower) Then
                            frm_main.flp_leftSide.Controls.Add(sPanel)
                        End If
                    End If

                ' Case 4 needs the next episode's date between today and today plus seven days,
                ' both ends included, so an episode airing exactly a week ahead is listed.
                Case "4"
                    Dim TempNextEp As Episode
                    TempNextEp = serieActual.getNextEp()
                    If Not IsNothing(TempNextEp) Then
                        If Serie.replaceDateString(TempNextEp.firstAired) >= Serie.replaceDate(Now) And Serie.replaceDateString(TempNextEp.firstAired) <= Serie.replaceDate(Now.AddDays(7)) And serieActual.arquived.ToLower = seeArchived.ToString.ToLower And serieActual.seriesName.ToLower.Contains(sortText.ToLower) Then
                            frm_main.flp_leftSide.Controls.Add(sPanel)
                        End If

                    End If

            End Select


        Next

        ' The list holds a whole panel beside a vertical scrollbar (panels scale with the font); the
        ' column is widened first, as the table keeps the list inside it.
        If tempSeriesPanels.Count > 0 Then
            ' Example: a 500-pixel panel with a 6-pixel horizontal margin and a 17-pixel scrollbar
            ' gives a 523-pixel list, and the column becomes 523 plus the list's own horizontal
            ' margin.
            Dim listWidth = tempSeriesPanels(0).Width + tempSeriesPanels(0).Margin.Horizontal + SystemInformation.VerticalScrollBarWidth
            frm_main.tbl_main_middleView.ColumnStyles.Item(0).Width = listWidth + frm_main.flp_leftSide.Margin.Horizontal
            frm_main.flp_leftSide.Width = listWidth
        End If
        ' The scrollbar check then sets the column again, to the list width plus 20 with a
        ' scrollbar or plus 3 without, which is 543 or 526 in the example above. This replaces the
        ' width set just before.
        If frm_main.flp_leftSide.VerticalScroll.Visible Then
            frm_main.tbl_main_middleView.ColumnStyles.Item(0).Width = frm_main.flp_leftSide.Width + 20
        Else
            frm_main.tbl_main_middleView.ColumnStyles.Item(0).Width = frm_main.flp_leftSide.Width + 3
        End If

        ' Ends the loading state set in drawSeriesList. The reload flag is reset, so the next
        ' drawSeriesList call decides again whether to reparse.
        frm_main.seriesLoading = False
        frm_main.showLoadingScreen(False, False, "left")
        seriesRedrawFlag = False
        ' Selection is cleared because the column now shows series, not any season or episode.
        selectedSerieId = ""
        selectedEpisode = ""
        selectedSeason = ""
    End Sub

#End Region

#Region "Draw List of Episodes on the left side: tempEpisodesPanels"

    ''' <summary>
    ''' Builds the header bar and one row per episode of selectedSeason of selectedSerieId into
    ''' tempEpisodesPanels. If either id is empty the list stays empty, and the completion handler
    ''' adds nothing. Rows are tagged with their 1-based position in the season, which
    ''' pnl_episodes_Click uses as the episode number.
    ''' </summary>
    Private Sub bWorker_drawEpisodesListDoWork(ByVal sender As Object,
            ByVal e As System.ComponentModel.DoWorkEventArgs) _
            Handles bWorker_drawEpisodesList.DoWork
        ' Do some time-consuming work on this thread.

        tempEpisodesPanels.Clear()
        ' Progress must be enabled before the ReportProgress call in the loop. Cancellation is not
        ' enabled for this worker.
        bWorker_drawEpisodesList.WorkerReportsProgress = True

        Dim actualValue As Integer = 0

        If Not selectedSerieId = "" And Not selectedSeason = "" Then

            Dim serie = getSerie(selectedSerieId)
            Dim sNumber = selectedSeason

            With tempEpisodesPanels

                'Panel to show detials on the left side
                .Clear()

                'Header
                Dim pnl_episodesBar = New Panel
                ' Header labels sit at x 10, 60, 100 and 185, above row controls at 15, 60, 100
                ' and 180. The leading spaces in two captions push their text further right.
                pnl_episodesBar.Height = 35
                pnl_episodesBar.Width = 455
                ' pnl_episodes_Click skips a sender with this name.
                pnl_episodesBar.Name = "flp_episodesBar"
                pnl_episodesBar.BorderStyle = BorderStyle.Fixed3D

                pnl_episodesBar.BackColor = theme_panelSerie_backColor
                pnl_episodesBar.ForeColor = theme_panelSerie_normalTextColor

                Dim lblSeen = New Label
                lblSeen.Text = readLineTextFile(langPath, 15)
                lblSeen.BackColor = theme_panelSerie_backColor
                lblSeen.ForeColor = theme_panelSerie_normalTextColor
                lblSeen.Location = New Point(10, 10)
                lblSeen.AutoSize = True
                pnl_episodesBar.Controls.Add(lblSeen)

                Dim lblID = New Label
                lblID.Text = "#"
                lblID.BackColor = theme_panelSerie_backColor
                lblID.ForeColor = theme_panelSerie_normalTextColor
                lblID.Location = New Point(60, 10)
                lblID.AutoSize = True
                pnl_episodesBar.Controls.Add(lblID)

                Dim lblAired = New Label
                lblAired.Text = "    " & readLineTextFile(langPath, 13)
                lblAired.BackColor = theme_panelSerie_backColor
                lblAired.ForeColor = theme_panelSerie_normalTextColor
                lblAired.Location = New Point(100, 10)
                lblAired.AutoSize = True
                pnl_episodesBar.Controls.Add(lblAired)

                Dim lblName = New Label
                lblName.Text = "      " & readLineTextFile(langPath, 14)
                lblName.BackColor = theme_panelSerie_backColor
                lblName.ForeColor = theme_panelSerie_normalTextColor
                lblName.Location = New Point(185, 10)
                lblName.AutoSize = True
                pnl_episodesBar.Controls.Add(lblName)

                .Add(pnl_episodesBar)
                Dim actualEpisodeList As Integer = 1

                For Each ep As Episode In serie.episodes
                    ' Both sides are strings, so the season text must match exactly: "1" does not
                    ' match "01".
                    If ep.airedSeason = sNumber Then

                        Dim pnl_episodes = New Panel
                        With pnl_episodes
                            ' The row's Name, its Tag and each child's Tag hold the row position,
                            ' so the third episode of the season gets "3". pnl_episodes_Click
                            ' matches a row by Tag, and matches an episode by comparing this value
                            ' with airedEpisodeNumber.
                            .Name = "pnl_episodes" & actualEpisodeList.ToString
                            .Tag = actualEpisodeList.ToString
                            .Height = 25
                            .Width = 455
                            .BorderStyle = BorderStyle.FixedSingle

                            .BackColor = theme_panelSerie_backColor
                            .ForeColor = theme_panelSerie_normalTextColor

                            ' Specials get no checkbox, so they cannot be marked from the list;
                            ' parsing already sets them to viewed.
                            If Not ep.airedSeason = "0" Then

                                Dim cb_viewed = New CheckBox
                                With cb_viewed
                                    .Location = New Point(15, 3)
                                    .Name = "cb_viewed"
                                    .Tag = actualEpisodeList.ToString
                                    .BackColor = theme_panelSerie_backColor
                                    .ForeColor = theme_panelSerie_normalTextColor
                                    ' Any viewed text other than "true" (in any case) shows as
                                    ' unchecked.
                                    If ep.viewed.ToLower = "true" Then
                                        .Checked = True
                                        .CheckState = CheckState.Checked
                                    Else
                                        .Checked = False
                                        .CheckState = CheckState.Unchecked
                                    End If

                                    .Text = ""
                                    .AutoSize = True
                                End With
                                .Controls.Add(cb_viewed)
                                ' Clicks on the checkbox, the labels and the row all go to
                                ' pnl_episodes_Click, which recognises the checkbox by its Name.
                                AddHandler cb_viewed.Click, AddressOf pnl_episodes_Click
                            End If

                            'Labels
                            Dim lbl_episodeID = New Label
                            With lbl_episodeID
                                If Not ep.airedEpisodeNumber = "" Then
                                    .Text = ep.airedEpisodeNumber
                                Else
                                    ' Empty fields in this row show language entry 8 instead.
                                    .Text = readLineTextFile(langPath, 8)
                                End If
                                .Location = New Point(60, 5)
                                .Tag = actualEpisodeList.ToString
                                .BackColor = theme_panelSerie_backColor
                                .ForeColor = theme_panelSerie_normalTextColor
                                .AutoSize = True
                            End With
                            .Controls.Add(lbl_episodeID)
                            AddHandler lbl_episodeID.Click, AddressOf pnl_episodes_Click

                            Dim lbl_episodeAiredD = New Label
                            With lbl_episodeAiredD
                                If Not ep.firstAired = "" Then
                                    .Text = ep.firstAired
                                Else
                                    .Text = readLineTextFile(langPath, 8)
                                End If
                                .Location = New Point(100, 5)
                                .Tag = actualEpisodeList.ToString
                                .BackColor = theme_panelSerie_backColor
                                .ForeColor = theme_panelSerie_normalTextColor
                                .AutoSize = True
                            End With
                            .Controls.Add(lbl_episodeAiredD)
                            AddHandler lbl_episodeAiredD.Click, AddressOf pnl_episodes_Click

                            Dim lbl_episodeName = New Label
                            With lbl_episodeName
                                If Not ep.episodeName = "" Then
                                    .Text = ep.episodeName
                                Else
                                    .Text = readLineTextFile(langPath, 8)
                                End If
                                .Location = New Point(180, 5)
                                .Tag = actualEpisodeList.ToString
                                .BackColor = theme_panelSerie_backColor
                                .ForeColor = theme_panelSerie_normalTextColor
                                .AutoSize = True

                            End With
                            AddHandler lbl_episodeName.Click, AddressOf pnl_episodes_Click
                            .Controls.Add(lbl_episodeName)

                        End With

                        AddHandler pnl_episodes.Click, AddressOf pnl_episodes_Click
                        tempEpisodesPanels.Add(pnl_episodes)

                        actualValue += 1
                        ' The percentage is over all episodes of the series, not just this season:
                        ' a 10-episode season in a 40-episode series ends at 25%.
                        bWorker_drawEpisodesList.ReportProgress(actualValue * 100 / serie.episodes.Count)
                        actualEpisodeList += 1
                    End If
                Next
            End With
        End If

    End Sub

    ''' <summary>
    ''' Same pattern as the series progress handler, with language entry 18 as the caption.
    ''' </summary>
    Private Sub bWorker_drawEpisodesListProgressChanged(ByVal sender As Object,
        ByVal e As System.ComponentModel.ProgressChangedEventArgs) _
        Handles bWorker_drawEpisodesList.ProgressChanged

        frm_main.lbl_wait.Text = readLineTextFile(langPath, 18) & " " & e.ProgressPercentage.ToString & "%"
        frm_main.prg_wait.Refresh()
        frm_main.prg_wait.Value = e.ProgressPercentage

    End Sub

    ''' <summary>
    ''' Adds the prepared rows below the season strip that drawSeasonPanel placed in flp_leftSide,
    ''' and sets the list width to 560 when a vertical scrollbar appears or 535 otherwise. The
    ''' overlay is hidden on every path.
    ''' </summary>
    Private Sub bWorker_drawEpisodesListWorkCompleted(ByVal sender As Object,
        ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) _
        Handles bWorker_drawEpisodesList.RunWorkerCompleted

        If (e.Cancelled = True) Then

            MsgBox(e.Error.Message)

        ElseIf Not (e.Error Is Nothing) Then

            ' An exception thrown in DoWork arrives here in e.Error and is shown in a message box.
            ' The column then holds only the season strip.
            MsgBox(e.Error.Message)

        Else

            ' No episode is selected right after the rows are rebuilt.
            selectedEpisode = ""

            For Each sPanel As Panel In tempEpisodesPanels
                frm_main.flp_leftSide.Controls.Add(sPanel)
            Next

            ' Scroll visibility is read after the rows are added, so the width follows the new
            ' content.
            If frm_main.flp_leftSide.VerticalScroll.Visible Then
                frm_main.flp_leftSide.Width = 560
            Else
                frm_main.flp_leftSide.Width = 535
            End If
        End If
        frm_main.showLoadingScreen(False, False, "left")
    End Sub

    ''' <summary>
    ''' Handles both the back button and the season buttons from drawSeasonPanel, telling them apart
    ''' by Name. selectedSeason is cleared first, so going back leaves no season selected.
    ''' </summary>
    Private Sub bt_season_Click(sender As Object, e As EventArgs)
        'Check if seasons control are clicekd
        selectedSeason = ""
        If sender.Name = "bt_goBack" Then

            frm_main.flp_leftSide.Controls.Clear()
            ' Passes the current seriesRedrawFlag, which the completion handler has reset to
            ' False, so the list is re-filtered from the existing panels without reparsing. The
            ' details window is switched back only when episode details were showing.
            drawSeriesList(sortType, seeArchived, sortText, seriesRedrawFlag)
            If frm_main.pnl_episodeDetails.Visible = True Then
                frm_main.showWindow(1)
            End If
        End If


        ' "bt_goBack" does not contain "bt_season", so only one of the two blocks runs per click.
        ' The season is the Name without its prefix, so "bt_season2" gives "2".
        If sender.Name.ToString.Contains("bt_season") Then

            selectedSeason = sender.Name.ToString.Replace("bt_season", "")

            With frm_main.flp_leftSide
                .Controls.Clear()
                drawSeasonPanel(getSerie(selectedSerieId))
            End With
            ' If the episode worker is still running, no new run starts, and the strip shows no
            ' rows for this season.
            If Not bWorker_drawEpisodesList.IsBusy = True Then
                frm_main.prg_wait.Value = 0
                bWorker_drawEpisodesList.RunWorkerAsync()
            End If


        End If

    End Sub

#End Region

#Region "Up and downs"
    ''' <summary>
    ''' Marks as seen the first episode in list order whose viewed text is "false" (any case). It
    ''' then saves the series, updates its panel's to-see label and re-filters the list without
    ''' reloading. Episodes with viewed "" are skipped by the test; if none is "false", nothing
    ''' changes, but the save and redraw still run.
    ''' </summary>
    Public Sub upEp(serie As Serie)
        'Update EP
        For Each ep As Episode In serie.episodes
            If ep.viewed.ToLower = "false" Then
                ep.viewed = "true"
                Exit For
            End If
        Next
        ' The series is saved before its panel label is rebuilt from the same object. The Find
        ' below returns Nothing when no panel carries the series id, and the label assignment then
        ' throws.
        writeSerieToXml(serie)
        'Update The Label from the SeriePanel
        tempSeriesPanels.Find(Function(x) x.Tag.ToString = serie.id).lbl_serieEpToSee.Text = serie.toSeeFullLabel()


        'Restart the List
        drawSeriesList(sortType, seeArchived, sortText, False)

        'Update file System Folder:
        If bWorker_buildFileSystem.IsBusy <> True Then
            ' buildFileSystem(True) is called only when bWorker_buildFileSystem is idle; otherwise
            ' the call is skipped, not queued.
            buildFileSystem(True)
        End If
    End Sub
#End Region

    'Mark EPs
    Private Sub pnl_episodes_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Ignores the header and any sender with an empty Tag. selectedEpisode becomes the row
        ' position taken from Tag, and the loop gives the clicked row a 3D border and every other
        ' panel a single one. Tags are compared late-bound, and the season strip's Nothing Tag
        ' does not match.
        If Not sender.name.ToString = "flp_episodesBar" And sender.tag <> "" Then
            selectedEpisode = sender.tag
            ' flp_leftSide holds the season strip, a FlowLayoutPanel (which derives from Panel),
            ' plus the rows, so the Panel cast succeeds for each of them.
            For Each pnl As Panel In frm_main.flp_leftSide.Controls()
                If pnl.Tag = sender.Tag Then
                    pnl.BorderStyle = BorderStyle.Fixed3D

                    Dim actualSerie = getSerie(selectedSerieId)

                    For Each ep As Episode In actualSerie.episodes
                        ' selectedEpisode is the row position, so an episode's details load only
                        ' when its airedEpisodeNumber text equals that position, as with row "3"
                        ' and episode number "3".
                        If ep.airedSeason = selectedSeason And ep.airedEpisodeNumber = selectedEpisode Then

                            ' Config entry 47 switches episode images on. The image location is
                            ' config entry 67 with the filename appended, so entry 67 must include
                            ' any separator needed. Otherwise, and for an empty filename, the
                            ' empty banner is shown.
                            If readLineTextFile(fileConfig, 47).ToLower = "true" Then
                                If Not ep.filename = "" Then
                                    Try
                                        frm_main.pnl_episodeDetails.pb_episodeBanner.ImageLocation = readLineTextFile(fileConfig, 67) & ep.filename.ToString
                                    Catch exp As Exception
                                        showError("in loadEpisodeImage", "Couldn't load image: " & ep.filename.ToString)
                                    End Try
                                Else
                                    frm_main.pnl_episodeDetails.pb_episodeBanner.ImageLocation = Application.StartupPath & "\data\imgs\emptyBanner.jpg"
                                End If
                            Else
                                frm_main.pnl_episodeDetails.pb_episodeBanner.ImageLocation = Application.StartupPath & "\data\imgs\emptyBanner.jpg"
                            End If

                            frm_main.pnl_episodeDetails.rtb_episodeDetails.Clear()
                            ' Each line pairs a language caption with an episode field, and the
                            ' rating and rating count are joined as "<rating>/<count>".
                            frm_main.pnl_episodeDetails.rtb_episodeDetails.Text = readLineTextFile(langPath, 34) & ": " & ep.guestStars & vbNewLine &
                            readLineTextFile(langPath, 35) & ": " & ep.directors & vbNewLine &
                            readLineTextFile(langPath, 36) & ": " & ep.writers & vbNewLine &
                            readLineTextFile(langPath, 31) & ": " & ep.siteRating.ToString & "/" & ep.siteRatingCount.ToString

                            frm_main.pnl_episodeDetails.rtb_episodeOverview.Clear()
                            frm_main.pnl_episodeDetails.rtb_episodeOverview.Text = readLineTextFile(langPath, 32) & ": " & ep.overview

                            ' The caption holds the full title URL built from imdbId; an empty
                            ' imdbId leaves only the prefix.
                            frm_main.pnl_episodeDetails.bt_episodeImdb.Text = "IMDB:http://www.imdb.com/title/" & ep.imdbId

                            frm_main.pnl_episodeDetails.rtb_episodeComments.Clear()
                            frm_main.pnl_episodeDetails.rtb_episodeComments.Text = ep.comments

                            'Showing pnl_seriesSummary

                            frm_main.showWindow(2)

                        End If
                    Next

                Else
                    pnl.BorderStyle = BorderStyle.FixedSingle
                End If
            Next
            ' For the checkbox, CheckState already holds the new state when Click is raised, so
            ' "Checked" means the box was just ticked. Both mark routines redraw flp_leftSide,
            ' replacing the rows this loop just restyled.
            If sender.name.ToString = "cb_viewed" Then
                If sender.checkstate.ToString = "Checked" Then
                    ' Type 0 makes markSeenEp redraw the season strip and episode rows instead of
                    ' the series list.
                    markSeenEp(selectedSerieId, selectedSeason, selectedEpisode, 0)
                Else
                    markUnSeenEp(selectedSerieId, selectedSeason, selectedEpisode)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' After resetting the flags as described below, saves the series, refreshes its panel's to-see
    ''' label and redraws the season strip and episode rows.
    ''' </summary>
    Public Sub markUnSeenEp(serieId As String, seasonNumber As String, epNumber As String)

        Dim serie As Serie
        serie = getSerie(serieId)
        For Each ep As Episode In serie.episodes
            ep.viewed = "true"
            ' The flags are rebuilt from scratch, not just flipped. Unmarking S2E5 leaves S1 and
            ' S2E1-4 seen, and S2E5 onwards plus every later season unseen. Season 0 stays seen
            ' because 0 is never greater than a real season. And does not short-circuit, so Val
            ' runs on every episode's number, and an empty or non-numeric number counts as 0.
            If ep.airedSeason = seasonNumber And Val(ep.airedEpisodeNumber) >= Val(epNumber) Then
                ep.viewed = "false"
            End If
            If Val(ep.airedSeason) > Val(seasonNumber) Then
                ep.viewed = "false"
            End If

        Next

        ' The series is looked up again by id before saving. The flags were set on the object that
        ' getSerie returned above.
        writeSerieToXml(getSerie(serieId))


        ' Find returns Nothing when no panel carries this id, and the label assignment then
        ' throws, so tempSeriesPanels must already hold the series' panel.
        tempSeriesPanels.Find(Function(x) x.Tag.ToString = serie.id).lbl_serieEpToSee.Text = serie.toSeeFullLabel()


        ' The redraw uses selectedSerieId, not serieId, so it shows the series currently selected.
        frm_main.flp_leftSide.Controls.Clear()
        drawSeasonPanel(getSerie(selectedSerieId))
        If Not bWorker_drawEpisodesList.IsBusy = True Then
            frm_main.prg_wait.Value = 0
            bWorker_drawEpisodesList.RunWorkerAsync()
        End If
    End Sub

    ''' <summary>
    ''' Marks everything up to and including the given episode as seen. All flags are reset first
    ''' (specials seen, the rest unseen), then episodes are set seen in list order until the target
    ''' is reached. With the order S0E1, S1E1, S1E2, S2E1 and target S1E2, the first three become
    ''' "true" and S2E1 stays "false". If the target is not found, every episode ends up seen.
    ''' </summary>
    Public Sub markSeenEp(serieId As String, seasonNumber As String, epNumber As String, type As Byte)
        'if type = 0 = Episodes List View
        'if type = 1 = Series List View

        If IsNumeric(seasonNumber) And IsNumeric(epNumber) Then
            Dim serie = getSerie(serieId)
            'Set Viewed Specials True and false for all others:
            For Each ep As Episode In serie.episodes
                If ep.airedSeason = "0" Then
                    ep.viewed = "true"
                Else
                    ep.viewed = "false"
                End If
            Next

            ' The string is converted to a number. For season 0 only the reset applies, which
            ' leaves every regular episode unseen.
            If seasonNumber > 0 Then

                For Each ep As Episode In serie.episodes
                    ep.viewed = "true"
                    ' Episode numbers are compared as text, so "5" does not match "05".
                    If ep.airedSeason = seasonNumber And ep.airedEpisodeNumber = epNumber Then
                        Exit For
                    End If
                Next
            End If

            writeSerieToXml(serie)

            'Update The Label from the SeriePanel
            tempSeriesPanels.Find(Function(x) x.Tag.ToString = serie.id).lbl_serieEpToSee.Text = serie.toSeeFullLabel()

            ' Type 0 redraws the episode view for selectedSerieId, and type 1 re-filters the
            ' series list without reloading. Any other value only saves and updates the label.
            If type = 0 Then
                frm_main.flp_leftSide.Controls.Clear()
                drawSeasonPanel(getSerie(selectedSerieId))

                If Not bWorker_drawEpisodesList.IsBusy = True Then
                    frm_main.prg_wait.Value = 0
                    bWorker_drawEpisodesList.RunWorkerAsync()
                End If
            End If
            If type = 1 Then
                'Restart the List
                drawSeriesList(sortType, seeArchived, sortText, False)

            End If
        End If
    End Sub
#Region "MouseHoverHoverTrv"

    ' Trees Events
    Public Sub lb_MouseHover(sender As Object, e As EventArgs)
        ' Late-bound, so any control with a BackColor can use these two handlers, which switch
        ' between the middle-view hover colour and button colour.
        sender.BackColor = theme_middleView_bt_onHoverColor
    End Sub

    Public Sub lb_MouseLeave(sender As Object, e As EventArgs)
        sender.BackColor = theme_middleView_bt_backColor
    End Sub
#End Region

    ''' <summary>
    ''' Same pattern for series-panel buttons, using the panel-serie hover colour and button colour.
    ''' </summary>
    Public Sub bt_serie_MouseHover(sender As Object, e As EventArgs)
        sender.BackColor = theme_panelSerie_bt_onHoverColor
    End Sub

    Public Sub bt_serie_MouseLeave(sender As Object, e As EventArgs)
        sender.BackColor = theme_panelSerie_bt_backColor
    End Sub

    ''' <summary>
    ''' Writes a log entry on every call, and code "0" also shows a message box. ex may be an
    ''' Exception, whose message and full ToString are logged, or anything convertible to String,
    ''' which is logged and shown as is. Any other type makes the CType throw.
    ''' </summary>
    Public Sub showError(erro As String, ex As Object)

        'Control Error
        If erro = "0" Then
            If TypeOf ex Is Exception Then
                Dim er As Exception = CType(ex, Exception)

                ' The timestamp runs straight into "Error: -<code>-" with no separator, and the
                ' message follows on the next line.
                writeErrorLog(Now() & "Error: -" & erro & "-" & vbNewLine & "Exp Message: " & er.Message & vbNewLine & "Exp details: " & ex.ToString)

                MsgBox(er.Message)
            Else
                Dim er As String = CType(ex, String)

                writeErrorLog(Now() & "Error: -" & erro & "-" & vbNewLine & "Exp Message: " & er)

                MsgBox(er)
            End If
        Else
            ' Any code other than "0" is only logged, with no message box.
            If TypeOf ex Is Exception Then
                Dim er As Exception = CType(ex, Exception)
                writeErrorLog(Now() & "Error: -" & erro & "-" & vbNewLine & "Exp Message: " & er.Message & vbNewLine & "Exp details: " & ex.ToString)
            Else
                Dim er As String = CType(ex, String)
                writeErrorLog(Now() & "Error: -" & erro & "-" & vbNewLine & "Exp Message: " & er)
            End If
        End If

    End Sub

End Module
