''' <summary>
''' Series list, seasons and episodes, through the main window with series XML written by the test.
''' </summary>
Public Class SeriesListTests
    Private Function listed() As String()
        ' Names are taken in the order the panels sit in the list, so the asserts also check
        ' ordering.
        Return Main.flp_leftSide.Controls.OfType(Of seriePanel).Select(Function(p) p.lbl_serieName.Text).ToArray
    End Function

    Private Function panelOf(id As String) As seriePanel
        ' Panels carry their series id in Tag. First throws if no panel has that id, which fails
        ' the test.
        Return tempSeriesPanels.First(Function(p) p.Tag = id)
    End Function

    ''' <summary>The seen flags of a stored series as "season.episode" of each seen episode.</summary>
    Private Function seen(id As String) As String()
        ' An episode with an empty number shows as "1.", as the unnumbered-episode test relies on.
        Return ReadSerie(id).Elements("Episode").Where(Function(e) e.Element("viewed").Value = "true").
            Select(Function(e) e.Element("airedSeason").Value & "." & e.Element("airedEpisodeNumber").Value).ToArray
    End Function

    ''' <summary>
    ''' Marks a stored series as archived by rewriting its XML; call it before StartMain so the
    ''' window loads the flag.
    ''' </summary>
    Private Sub archive(id As String)
        Dim xml = ReadSerie(id)
        xml.Element("Series").Element("arquived").Value = "true"
        xml.Save(Path.Combine(DataPath, "series", id, id & ".xml"))
    End Sub

    <Fact>
    Public Sub EachFilterListsItsSeries()
        Run(Sub()
                ' Alpha has an old unseen episode and one 30 days out. Beta has its unseen episode
                ' on Day(0), and Gamma on Day(3). Delta is archived.
                WriteSerie("201", "Alpha", "1;1;2010-01-01;false", "1;2;" & Day(30) & ";false")
                WriteSerie("202", "Beta", "1;1;2010-01-01;true", "1;2;" & Day(0) & ";false")
                WriteSerie("203", "Gamma", "1;1;2010-01-01;true", "1;2;" & Day(3) & ";false")
                WriteSerie("204", "Delta", "1;1;2010-01-01;false")
                archive("204")
                StartMain()
                ' A reload shows the loading screen until the list is drawn.
                drawSeriesList(1, False, "", True)
                Assert.True(Main.panel_wait.Visible)
                WaitIdle()
                Assert.False(Main.panel_wait.Visible)

                Main.bt_toSee.PerformClick()
                WaitIdle()
                ' Only series with an aired unseen episode are in "to see". Beta's Day(0) episode
                ' counts as aired; Gamma's Day(3) episode does not.
                Assert.Equal({"Alpha", "Beta"}, listed())
                Main.bt_today.PerformClick()
                WaitIdle()
                Assert.Equal({"Beta"}, listed())
                Main.bt_next7.PerformClick()
                WaitIdle()
                ' Next 7 days holds Day(0) and Day(3) but not Day(30), so Alpha is left out.
                Assert.Equal({"Beta", "Gamma"}, listed())
                Main.bt_allSeries.PerformClick()
                WaitIdle()
                ' All series still leaves the archived Delta out.
                Assert.Equal({"Alpha", "Beta", "Gamma"}, listed())
                ' The list holds whole panels.
                Assert.False(Main.flp_leftSide.HorizontalScroll.Visible)
                ' The search text "GAM" matches "Gamma", so the filter ignores case.
                drawSeriesList(1, False, "GAM", False)
                WaitIdle()
                Assert.Equal({"Gamma"}, listed())

                ' The search filter is cleared first, so the archived view is not also narrowed by
                ' "GAM".
                drawSeriesList(1, False, "", False)
                Click(Main.ckb_series_seeArchived)
                WaitIdle()
                Assert.Equal({"Delta"}, listed())
                Assert.Equal("true", readLineTextFile(fileConfig, 2))
            End Sub)
    End Sub

    <Fact>
    Public Sub ToSeeUpMarksTheFirstUnseenEpisode()
        Run(Sub()
                WriteSerie("301", "Show", "1;1;2010-01-01;true", "1;2;2010-01-08;false", "1;3;2010-01-15;false")
                StartMain()
                ' The up button marks only the first unseen episode, 1.2, as seen. The to-see
                ' label then moves on to episode 3, shown as "03".
                Click(panelOf("301").lbl__bt_serieEpToSeeUp)
                WaitIdle()
                Assert.Equal({"1.1", "1.2"}, seen("301"))
                Assert.Contains("03", panelOf("301").lbl_serieEpToSee.Text)
            End Sub)
    End Sub

    <Fact>
    Public Sub EpisodeCheckBoxesMarkRangesSeenAndUnseen()
        Run(Sub()
                WriteSerie("401", "Show", "0;1;2010-01-01;false", "1;1;2010-01-01;false", "1;2;2010-01-08;false",
                           "2;1;2011-01-01;false", "2;2;2011-01-08;false", "2;3;2011-01-15;false", "3;1;2012-01-01;false")
                StartMain()
                Click(panelOf("401").lbl__bt_serieSeasonsEpisodes)
                WaitIdle()
                ' The seasons view is the first control in the list, and its season buttons are
                ' named bt_season plus the number.
                Click(Main.flp_leftSide.Controls(0).Controls("bt_season2"))
                WaitIdle()
                ' Episode rows of the open season are named pnl_episodes plus their row number,
                ' starting at 1.
                Dim checkBoxOf = Function(row As String) Main.flp_leftSide.Controls("pnl_episodes" & row).Controls("cb_viewed")

                ' Seen up to S2E2: specials, season 1 and S2E1-2.
                Click(checkBoxOf("2"))
                WaitIdle()
                ' Checking a row marks it and every earlier episode seen, including specials and
                ' earlier seasons, but not S3E1.
                Assert.Equal({"0.1", "1.1", "1.2", "2.1", "2.2"}, seen("401"))

                ' Unseen from S2E1 on: specials and season 1 stay seen.
                Click(checkBoxOf("1"))
                WaitIdle()
                ' Unchecking a row unmarks it and every later episode, while earlier seasons and
                ' specials keep their flags.
                Assert.Equal({"0.1", "1.1", "1.2"}, seen("401"))
            End Sub)
    End Sub

    <Fact>
    Public Sub EpisodeWithoutANumberIsListedAndUnmarked()
        Run(Sub()
                WriteSerie("402", "Show", "1;;2010-01-01;false", "1;2;2010-01-08;true")
                StartMain()
                ' An episode with an empty number must not stop the series from loading.
                Assert.Equal({"Show"}, listed())
                Click(panelOf("402").lbl__bt_serieSeasonsEpisodes)
                WaitIdle()
                Click(Main.flp_leftSide.Controls(0).Controls("bt_season1"))
                WaitIdle()
                Click(Main.flp_leftSide.Controls("pnl_episodes2").Controls("cb_viewed"))
                WaitIdle()
                ' After the click, only the unnumbered episode is stored as seen.
                Assert.Equal({"1."}, seen("402"))
            End Sub)
    End Sub

    <Fact>
    Public Sub EpisodeRowShowsDetailsAndSavesComments()
        Run(Sub()
                WriteSerie("501", "Show", "1;1;2010-01-01;false", "1;2;2010-01-08;false")
                StartMain()
                AnswerDialogs(DialogResult.OK)
                Click(panelOf("501").lbl__bt_serieSeasonsEpisodes)
                WaitIdle()
                Click(Main.flp_leftSide.Controls("pnl_episodes2"))
                Assert.True(Main.pnl_episodeDetails.Visible)
                Main.pnl_episodeDetails.rtb_episodeComments.Text = "great cliffhanger"
                Click(Main.pnl_episodeDetails.lbl_saveEpComments)
                ' Row 2 is the second stored episode, so its comments element gets the text.
                Assert.Equal("great cliffhanger", ReadSerie("501").Elements("Episode")(1).Element("comments").Value)

                ' A selection that names no stored episode saves and opens nothing.
                selectedEpisode = "9"
                Click(Main.pnl_episodeDetails.pb_episodeBanner)
                Click(Main.pnl_episodeDetails.lbl_saveEpComments)
                ' The only message is the one from the first save; the banner and save with
                ' episode "9" add none.
                Assert.Equal(1, Messages.Count)
            End Sub)
    End Sub

    <Fact>
    Public Sub ArchiveToggleIsSavedAndHidesTheSeries()
        Run(Sub()
                WriteSerie("601", "Archive Me", "1;1;2010-01-01;false")
                WriteSerie("602", "Keep Me", "1;1;2010-01-01;false")
                StartMain()
                Dim panel = panelOf("601")
                Click(panel.lbl__bt_serieConfig)
                ' The context menu is a non-public instance property of seriePanel, so it is
                ' reached by reflection.
                Dim menu As ContextMenuStrip = GetType(seriePanel).GetProperty("cms_serieContext", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(panel)
                menu.Items("tsm_archive").PerformClick()
                ' The menu is closed before waiting, so the redraw is not held up by an open menu.
                menu.Close()
                WaitIdle()
                Assert.Equal("true", ReadSerie("601").Element("Series").Element("arquived").Value)
                Assert.Equal({"Keep Me"}, listed())
            End Sub)
    End Sub

    <Fact>
    Public Sub LinkWithoutSchemeIsSavedWithHttp()
        Run(Sub()
                WriteSerie("701", "Linked", "1;1;2010-01-01;false")
                StartMain()
                selectedSerieId = "701"
                Program.frm_serieConfig.Show()
                ' The queued input answer supplies the link text that the edit-link prompt asks
                ' for.
                AnswerDialogs(DialogResult.OK, "example.org/linked")
                Click(Program.frm_serieConfig.lbl_editLink1)
                Program.frm_serieConfig.Close()
                Assert.Equal("http://example.org/linked", ReadSerie("701").Element("Series").Element("userLink1").Value)
            End Sub)
    End Sub
End Class
