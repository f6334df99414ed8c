''' <summary>
''' The series feed, the news feed and the program's own news against the stand-in's feeds.
''' </summary>
Public Class RssTests
    Private Sub followHarborLights(ParamArray episodes As String())
        WriteSerie("7001", "Harbor Lights", episodes)
        File.WriteAllLines(Path.Combine(DataPath, "series", "7001", "7001.cfg"), {"true", "true", "false", "harbor;lights", "s06e19"})
        WriteSerie("7003", "Harbor Cats", "1;1;2019-04-02;false;700301001")
        File.WriteAllLines(Path.Combine(DataPath, "series", "7003", "7003.cfg"), {"false", "false", "true", "Harbor;Cats", ""})
        SetConfig(27, "true")
        SetConfig(28, stubUrl & "feeds/series")
    End Sub

    Private Function listedTitles() As String()
        ' Each list row reads "date > title", so the text after the first " > " is kept and the
        ' titles are sorted. For example, "1/2/2020 10:00 > Harbor.Lights.S06E20.720p" becomes
        ' "Harbor.Lights.S06E20.720p". Sorting makes the asserts independent of the order in which
        ' the feed items arrive.
        Return Main.lb_rssSeries.Items.Cast(Of String).Select(Function(i) i.Substring(i.IndexOf(" > ") + 3)).OrderBy(Function(t) t).ToArray
    End Function

    <Fact>
    Public Sub SeriesFeedListsKeywordMatchesAndKeepsThemFiveDays()
        Run(Sub()
                StartMain()
                UseStub()
                followHarborLights("6;20;2016-12-26;false;700106020")
                ' A fresh folder named by a GUID, so the download check only sees files written by
                ' this run.
                Dim saved = Path.Combine(Path.GetTempPath(), "so-rss-" & Guid.NewGuid.ToString("N"))
                Directory.CreateDirectory(saved)
                SetConfig(19, "true")
                SetConfig(56, saved)
                ' Restarted so the window picks up the save settings written just before.
                StartMain()
                loadRssSerieItems()
                Main.bt_bottom_rssSeries.PerformClick()
                WaitIdle()
                ' Only the Harbor Lights releases S06E18 and S06E20 are listed, not any other item
                ' in the feed.
                Assert.Equal({"Harbor.Lights.S06E18.720p", "Harbor.Lights.S06E20.720p"}, listedTitles())
                ' The save command downloads each new item's file.
                Assert.Equal({"Harbor.Lights.S06E18.720p.torrent", "Harbor.Lights.S06E20.720p.torrent"}, Directory.GetFiles(saved).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f))
                Assert.True(Main.pnl_rssSeries.Visible)

                ' An item received six days ago is added and saved. The next load must drop it, so
                ' the list stays at the two fresh items.
                rssItemsList.Add(New rssItemSerie With {.elementToMatchValue = "Old.Item.S01E01", .dateReceived = Now.AddDays(-6).ToString})
                writeRssItems(rssItemsList)
                loadRssSerieItems()
                Assert.Equal({"Harbor.Lights.S06E18.720p", "Harbor.Lights.S06E20.720p"}, listedTitles())
                ' The matched item keeps the feed's file link in element1_value, under the
                ' server's files/ path.
                Assert.Equal(stubUrl & "files/Harbor.Lights.S06E20.720p.torrent", rssItemsList.First(Function(i) i.elementToMatchValue.Contains("E20")).element1_value)
            End Sub)
    End Sub

    <Fact>
    Public Sub SeenEpisodesAreLeftOutWhenMatchingEpisodes()
        Run(Sub()
                StartMain()
                UseStub()
                ' S6E18 is stored unseen and S6E20 seen, so only the S06E18 release may match.
                followHarborLights("6;18;2016-12-12;false;700106018", "6;20;2016-12-26;true;700106020")
                SetConfig(15, "true")
                StartMain()
                ' Opening the RSS page from the top menu fetches the feed; WaitIdle lets that
                ' background work finish before the list is read.
                Main.bt_topMenu_rss.PerformClick()
                WaitIdle()
                Assert.Equal({"Harbor.Lights.S06E18.720p"}, listedTitles())
            End Sub)
    End Sub

    <Fact>
    Public Sub FeedEntryLeadsBackToItsSeries()
        Run(Sub()
                StartMain()
                UseStub()
                followHarborLights("6;20;2016-12-26;false;700106020")
                StartMain()
                ' The release name is split on "." and matched to the series whose keywords it
                ' carries. A name that matches no stored series gives Nothing rather than an empty
                ' id.
                Assert.Equal("7001", getSerieID_byName("Harbor.Lights.S06E20.720p", "."c))
                Assert.Null(getSerieID_byName("Northern.Trail.S02E05.720p", "."c))

                ' Keywords as Options' Auto Fill leaves them, each matched on its own.
                File.WriteAllLines(Path.Combine(DataPath, "series", "7001", "7001.cfg"), {"true", "true", "false", "Harbor;Lights;720p", ""})
                ' Adds a row in the same "date > title" form the feed check writes, so
                ' double-clicking it goes through the real lookup.
                Main.lb_rssSeries.Items.Add(Now.ToString & " > Harbor.Lights.S06E20.720p")
                Main.lb_rssSeries.SelectedIndex = 0
                ' The double-click handler sets selectedSerieId from the row's title and opens the
                ' series config form, which is closed again so later steps start clean.
                Raise(Main.lb_rssSeries, "OnDoubleClick", EventArgs.Empty)
                Assert.Equal("7001", selectedSerieId)
                Assert.True(Program.frm_serieConfig.Visible)
                Program.frm_serieConfig.Close()

                ' A series without a .cfg gets one with its own name as keywords; an unknown id gets none.
                File.Delete(Path.Combine(DataPath, "series", "7003", "7003.cfg"))
                ' A lookup that reads every series' config writes the missing 7003.cfg again. Its
                ' keyword line comes from the series name "Harbor Cats", with the space turned
                ' into ";".
                Assert.Null(getSerieID_byName("Northern.Trail.S02E05.720p", "."c))
                Assert.Equal("Harbor;Cats", File.ReadAllLines(Path.Combine(DataPath, "series", "7003", "7003.cfg"))(3))
                ' An id with no stored series gets no config back and no file is written.
                Assert.Null(getSerieConfig("9999"))
            End Sub)
    End Sub

    <Fact>
    Public Sub NewsPageHoldsEachConfiguredElement()
        Run(Sub()
                StartMain()
                UseStub()
                SetConfig(32, stubUrl & "feeds/news")
                SetConfig(34, "true")
                ' Ticking the news timer directly runs one feed check without waiting for its
                ' interval.
                Tick(Main.tmr_rssGetFeedNews)
                WaitIdle()
                ' With its notification on, the check shows the news window.
                Assert.True(Program.frm_rssNews.Visible)
                Program.frm_rssNews.Close()
                ' Each configured feed element is written into the page as "name: value"; the link
                ' is written as an anchor.
                Dim page = File.ReadAllText(Path.Combine(DataPath, "temp", "rssNews.html"))
                For Each expected In {"title: Ten shows to watch this winter", "link: <a href=""http://news.example/articles/2"">", "description: Season seven is coming."}
                    Assert.Contains(expected, page)
                Next
                ' The feed's markup is shown as text, with its tracking pixel's size set to 0.
                Assert.Contains("&lt;img src=&quot;http://news.example/pixel.gif&quot; width=&quot;0&quot;", page)
                ' No raw <img tag may appear anywhere in the page, which shows the item's markup
                ' was encoded before writing.
                Assert.DoesNotContain("<img", page)
            End Sub)
    End Sub

    <Fact>
    Public Sub ProgramNewsCheckShowsEachTitleOnce()
        Run(Sub()
                StartMain()
                UseStub()
                AnswerDialogs(DialogResult.OK)
                ' The second tick must not repeat titles already shown, so only one message holds
                ' both titles joined by a new line.
                Tick(Main.tmr_rssGetSO)
                Tick(Main.tmr_rssGetSO)
                Assert.Equal({"Version 5.1 is out" & vbNewLine & "New theme pack"}, Messages)
                SetConfig(70, stubUrl & "feeds/news")
                Tick(Main.tmr_rssGetSO)
                Assert.Single(Messages)
            End Sub)
    End Sub

    <Fact>
    Public Sub ProgramNewsKeepsOnlyItsOwnItems()
        Run(Sub()
                StartMain()
                UseStub()
                AnswerDialogs(DialogResult.OK)
                Main.bt_bottom_soNews.PerformClick()
                ' The program's items are kept in feed order, and the button shows them as one
                ' message.
                Assert.Equal({"Version 5.1 is out", "New theme pack"}, rssSONews.Select(Function(i) i.elementToMatchValue))
                Assert.Equal("Version 5.1 is out" & vbNewLine & "New theme pack", Messages.Last)
            End Sub)
    End Sub
End Class
