''' <summary>
''' Shows one series as a clickable panel in the series list. A click on any of its controls marks
''' this panel as selected, with a 3D border, and resets the previously selected panel to a single
''' border. It also stores the series id in the shared selectedSerieId and in
''' frm_main.lastSelectedPanel, then acts on whichever control was clicked: it opens a context menu,
''' advances the episode or opens the season and episode view. The context menu is rebuilt from the
''' current series data on each config click. Every item goes through one handler that dispatches on
''' the item's Name and acts on its Tag. Panels compare by their displayed name, so a list of them
''' can be sorted.
''' </summary>
<Serializable()>
Public Class seriePanel
    Implements IComparable

#Region "Variables"
    ''' <summary>
    ''' One menu per panel, reused across config clicks; its items are replaced each time it is
    ''' opened.
    ''' </summary>
    Private Property cms_serieContext As ContextMenuStrip
#End Region

    Private Sub seriePanel_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.BackColor = theme_panelSerie_backColor
    End Sub

    ''' <summary>
    ''' Each handled control is expected to carry the series id in its Tag; a control with no Tag
    ''' ignores the click entirely. Because several controls share this handler, the specific action
    ''' is chosen further down by the sender's Name.
    ''' </summary>
    Private Sub pnl_serie_defaultClick(sender As Object, e As EventArgs) Handles Me.Click, lbl__bt_serieSeasonsEpisodes.Click, lbl_serieName.Click, pb_serieBanner.Click, lbl_serieEpNext.Click, lbl__bt_serieEpToSeeUp.Click, lbl__bt_serieConfig.Click, lbl_serieEpToSee.Click, lbl_serieWeekday.Click
        If Not IsNothing(sender.tag) Then
            ' Only the previously selected panel loses its 3D border, and only when a different
            ' series was selected before; clicking the same panel again leaves its border
            ' unchanged.
            If selectedSerieId <> "" And selectedSerieId <> sender.tag And Not IsNothing(frm_main.lastSelectedPanel) Then
                frm_main.lastSelectedPanel.BorderStyle = BorderStyle.FixedSingle
            End If
            selectedSerieId = sender.Tag
            frm_main.lastSelectedPanel = Me
            Me.BorderStyle = BorderStyle.Fixed3D

            ' When the actor images view is already open, it follows the new selection instead of
            ' keeping the old series' pictures.
            If frm_main.tbl_serieActorsImages.Visible Then
                frm_main.tbl_serieActorsImages.loadSeriePics(selectedSerieId)
                frm_main.showWindow(1)
            End If

            If Not IsNothing(sender.name) Then
                Dim s = getSerie(selectedSerieId)
                If sender.Name = "pb_serieBanner" Then
                    sender.Tag = s.id
                End If
                If sender.Name = "lbl__bt_serieConfig" Then
                    ' Made on the UI thread at first use: panels are built by the series list worker.
                    If IsNothing(cms_serieContext) Then cms_serieContext = New ContextMenuStrip
                    With cms_serieContext.Items
                        ' Without this Clear, every config click would append a second copy of
                        ' every entry to the reused menu.
                        .Clear()
                        Dim tsm_IMDB As New ToolStripMenuItem With {
                            .Name = "tsm_IMDB",
                            .Text = "IMDB",
                            .Tag = s.imdbId
                        }
                        AddHandler tsm_IMDB.Click, AddressOf tsm_serie_context_click
                        .Add(tsm_IMDB)

                        'Subtitles
                        Dim tsm_subtitles As New ToolStripMenuItem
                        With tsm_subtitles
                            .Name = "tsm_subtitles"
                            .Text = readLineTextFile(langPath, 23) '"subtitles"
                            .Tag = s.id
                        End With
                        Dim subsList = readLineTextFile(fileConfig, 46).Split(";")
                        For Each sl In subsList
                            If sl <> "" Then
                                Dim tsm_s1 As New ToolStripMenuItem
                                With tsm_s1
                                    ' The "tsm_sub_" prefix is what the click handler matches,
                                    ' since these names are not fixed.
                                    .Name = "tsm_sub_" & sl.Split("*")(0)
                                    .Text = sl.Split("*")(0)
                                    .Tag = sl.Split("*")(1).Replace("$", getSerie(selectedSerieId).seriesName)
                                    AddHandler .Click, AddressOf tsm_serie_context_click
                                End With
                                tsm_subtitles.DropDownItems.Add(tsm_s1)
                            End If
                        Next
                        .Add(tsm_subtitles)

                        'Links
                        Dim tsm_links As New ToolStripMenuItem
                        With tsm_links
                            .Name = "tsm_links"
                            .Text = readLineTextFile(langPath, 143)
                            .Tag = s.id

                            ' Both link entries are always added, even when empty; the click
                            ' handler reports an empty link instead of hiding the item.
                            Dim tsm_link1 As New ToolStripMenuItem With {
                                .Name = "tsm_link1",
                                .Text = readLineTextFile(langPath, 20) & " 1: " & s.userLink1,
                                .Tag = s.userLink1
                            }
                            AddHandler tsm_link1.Click, AddressOf tsm_serie_context_click
                            .DropDownItems.Add(tsm_link1)

                            Dim tsm_link2 As New ToolStripMenuItem With {
                                .Name = "tsm_link2",
                                .Text = readLineTextFile(langPath, 20) & " 2: " & s.userLink2,
                                .Tag = s.userLink2
                            }
                            AddHandler tsm_link2.Click, AddressOf tsm_serie_context_click
                            .DropDownItems.Add(tsm_link2)
                        End With
                        .Add(tsm_links)

                        Dim tsm_config As New ToolStripMenuItem With {
                            .Name = "tsm_config",
                            .Text = readLineTextFile(langPath, 87), '"config",
                            .Tag = s.id
                        }
                        AddHandler tsm_config.Click, AddressOf tsm_serie_context_click
                        .Add(tsm_config)

                        Dim tsm_archive As New ToolStripMenuItem With {
                            .Name = "tsm_archive",
                            .Text = readLineTextFile(langPath, 150), '"archive",
                            .Tag = s.id
                        }
                        AddHandler tsm_archive.Click, AddressOf tsm_serie_context_click
                        .Add(tsm_archive)
                    End With
                    ' MousePosition is in screen coordinates, so the menu opens at the cursor
                    ' wherever the panel sits.
                    cms_serieContext.Show(MousePosition)
                End If

                If sender.name.ToString = "lbl__bt_serieEpToSeeUp" Then
                    upEp(s)
                End If
                If sender.Name = "lbl__bt_serieSeasonsEpisodes" Then
                    drawSeasonPanel(s)
                    ' The episode list is loaded only when the series has an episode still to see.
                    ' Otherwise only the season panel is drawn. selectedSeason is set before the
                    ' worker starts, so the list opens on that episode's season.
                    Dim se As Episode = s.toSee
                    If Not IsNothing(se) Then
                        selectedSeason = se.airedSeason
                        frm_main.showLoadingScreen(True, True, "left")
                        ' A BackgroundWorker throws if RunWorkerAsync is called while it is
                        ' running, so a click during a load does not start a second one.
                        If Not bWorker_drawEpisodesList.IsBusy Then bWorker_drawEpisodesList.RunWorkerAsync()
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fixed names are dispatched through the Select Case. Subtitle entries are matched afterwards
    ''' by prefix because their names come from the config file.
    ''' </summary>
    Private Sub tsm_serie_context_click(sender As Object, e As EventArgs)
        ' Items with an empty Name do nothing. Each entry checks its own Tag below.
        If Not IsNothing(sender) And sender.name <> "" AndAlso TypeOf sender Is ToolStripMenuItem Then
            Dim m = CType(sender, ToolStripMenuItem)
            Select Case m.Name
                Case "tsm_IMDB"
                    If m.Tag <> "" Then
                        Try
                            ' The Tag is the series' IMDb id, appended to the title path.
                            Process.Start("http://imdb.com/title/" + m.Tag)
                        Catch ex As Exception
                            showError("999", "Couldn't start browser!")
                        End Try
                    End If
                Case "tsm_link1"
                    If m.Tag <> "" Then
                        Try
                            Process.Start(m.Tag)
                        Catch ex As Exception
                            showError("999", "Couldn't start browser!")
                        End Try
                    Else
                        'no link was set yet
                        showError("999", readLineTextFile(langPath, 146))
                    End If
                Case "tsm_link2"
                    If m.Tag <> "" Then
                        Try
                            Process.Start(m.Tag)
                        Catch ex As Exception
                            showError("999", "Couldn't start browser!")
                        End Try
                    Else
                        'no link was set yet
                        showError("999", readLineTextFile(langPath, 146))
                    End If
                Case "tsm_config"
                    ' No id is passed to the config form. The series context shared here is
                    ' selectedSerieId, which was set when the config label was clicked.
                    If m.Tag <> "" And selectedSerieId <> "" Then
                        frm_serieConfig.Show()
                    Else
                        'no serie defined?
                        showError("999", readLineTextFile(langPath, 147))
                    End If
                Case "tsm_archive"
                    If m.Tag <> "" And selectedSerieId <> "" Then
                        'toggle archive mode
                        Dim editS = getSerie(selectedSerieId)
                        ' The flag is stored as text. Any value other than "true", in any letter
                        ' case, including an unset-looking value, becomes "true".
                        If editS.arquived.ToLower = "true" Then
                            editS.arquived = "false"
                        Else
                            editS.arquived = "true"
                        End If
                        ' The change is written to the XML store first, then mirrored into the
                        ' in-memory seriesList entry with the same id, so the redraw that follows,
                        ' using the current sort and archive filter, shows the new state.
                        writeSerieToXml(editS)
                        seriesList.Find(Function(x) x.id = editS.id).arquived = editS.arquived
                        drawSeriesList(sortType, seeArchived, sortText, False)
                    End If
            End Select
            If m.Name.Contains("tsm_sub_") Then
                Try
                    If m.Tag <> "" Then
                        Process.Start(m.Tag)
                    End If
                Catch ex As Exception
                    showError("999", readLineTextFile(langPath, 148))
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the banner image's file or location with its default handler. A banner with no
    ''' ImageLocation ignores the double click.
    ''' </summary>
    Private Sub pb_serieBanner_DoubleClick(sender As Object, e As EventArgs) Handles pb_serieBanner.DoubleClick
        If TypeOf sender Is PictureBox Then
            Dim pb As PictureBox = sender
            If Not IsNothing(pb.ImageLocation) Then
                Try
                    Process.Start(pb.ImageLocation)
                Catch ex As Exception
                    showError("in pb_seriesDetailsBanner_DoubleClick", ex)
                End Try
            End If
        End If
    End Sub

#Region "Buttons"
    Private Sub lbl_serie_MouseHover(sender As Object, e As EventArgs) Handles lbl__bt_serieSeasonsEpisodes.MouseHover, lbl__bt_serieEpToSeeUp.MouseHover, lbl__bt_serieConfig.MouseHover
        bt_serie_MouseHover(sender, e)
    End Sub
    Private Sub lbl_serie_MouseLeave(sender As Object, e As EventArgs) Handles lbl__bt_serieSeasonsEpisodes.MouseLeave, lbl__bt_serieEpToSeeUp.MouseLeave, lbl__bt_serieConfig.MouseLeave
        bt_serie_MouseLeave(sender, e)
    End Sub
    ''' <summary>
    ''' obj must be a seriePanel, or the cast fails. Names are compared as text, giving -1, 0 or 1,
    ''' so panels with the same displayed name count as equal when sorted.
    ''' </summary>
    Public Function CompareTo(obj As Object) As Integer Implements IComparable.CompareTo
        Dim sp As seriePanel
        sp = CType(obj, seriePanel)
        If Me.lbl_serieName.Text < sp.lbl_serieName.Text Then
            Return -1
        ElseIf Me.lbl_serieName.Text = sp.lbl_serieName.Text Then
            Return 0
        End If
        Return 1
    End Function
#End Region
End Class
