''' <summary>
''' Series from the TV database, through the main window and the add dialog, against the stand-in.
''' </summary>
Public Class SeriesDatabaseTests
    <Fact>
    Public Sub SearchByNameReturnsTheCatalogueMatches()
        Run(Sub()
                StartMain()
                UseStub()
                ' Matches come back in the catalogue's order, with the search text matched
                ' regardless of case. A search with no match gives Nothing, not an empty list.
                Assert.Equal({"Harbor Lights", "Harbor Cats"}, getSeriesByName("harbor").Select(Function(s) s.seriesName))
                Assert.Null(getSeriesByName("No Such Show"))
            End Sub)
    End Sub

    ''' <summary>
    ''' Drives the add dialog as a user would: search, pick the result whose text equals the name
    ''' exactly, then Add and Exit. WaitIdle waits for the download that follows.
    ''' </summary>
    Private Sub addFromDialog(name As String)
        Main.bt_addSerie.PerformClick()
        With Program.form_addSeries
            .tb_searchSerie.Text = name
            .bt_searchSerie.PerformClick()
            .lb_seriesName.SelectedItem = name
            .bt_addExit.PerformClick()
        End With
        WaitIdle()
    End Sub

    <Fact>
    Public Sub AddingASeriesWritesItsEpisodesInSeasonOrderAndItsConfig()
        Run(Sub()
                StartMain()
                UseStub()
                addFromDialog("Harbor Lights")

                Dim episodes = ReadSerie("7001").Elements("Episode").ToList
                Assert.Equal(122, episodes.Count)
                ' The sort key is season × 1000 + episode, so S6E20 becomes 6020 and S0E2 becomes
                ' 2. An ascending key list proves the stored file is in season order with specials
                ' first.
                Dim order = episodes.Select(Function(e) CInt(e.Element("airedSeason").Value) * 1000 + CInt(e.Element("airedEpisodeNumber").Value)).ToList
                Assert.Equal(order.OrderBy(Function(x) x), order)
                Assert.Equal("0", episodes(0).Element("airedSeason").Value)
                Assert.Equal("tt708101001", episodes(2).Element("imdbId").Value)
                ' Names from the database's arrays keep their spaces.
                Assert.Equal({"Dana Morrow", "Wes Hale,Wren Ota", "Gus Perrin,Lea Mott"}, {"directors", "writers", "guestStars"}.Select(Function(n) episodes(2).Element(n).Value))
                Assert.Equal("Drama,Crime", ReadSerie("7001").Element("Series").Element("genre").Value)
                ' A new series gets the default config: three flags, keywords made from its name,
                ' and an empty fifth line.
                Assert.Equal({"false", "false", "true", "Harbor;Lights", ""}, File.ReadAllLines(Path.Combine(DataPath, "series", "7001", "7001.cfg")))
                Assert.Contains(seriesList, Function(s) s.id = "7001")

                ' An episode without a number sorts first instead of stopping the sort.
                Dim unnumbered As New List(Of Episode) From {New Episode With {.airedEpisodeNumber = "2"}, New Episode With {.airedEpisodeNumber = ""}}
                ' Episode compares by airedEpisodeNumber; an empty number must order before "2"
                ' instead of failing to convert.
                unnumbered.Sort()
                Assert.Equal({"", "2"}, unnumbered.Select(Function(ep) ep.airedEpisodeNumber))
            End Sub)
    End Sub

    <Fact>
    Public Sub AddingAStoredSeriesAgainSaysItExists()
        Run(Sub()
                ' Stored before the window starts, so the series is already in the list when the
                ' dialog tries to add it.
                WriteSerie("7001", "Harbor Lights", "1;1;2015-01-05;true;700101001")
                StartMain()
                UseStub()
                AnswerDialogs(DialogResult.OK)
                addFromDialog("Harbor Lights")
                Assert.Contains("Already Exists!", Messages)
                ' The stored file still holds its single episode, so the existing series was not
                ' overwritten by the server's 122.
                Assert.Single(ReadSerie("7001").Elements("Episode"))
            End Sub)
    End Sub

    <Fact>
    Public Sub AddingAnIdTheServerDoesNotKnowSavesNothing()
        Run(Sub()
                StartMain()
                UseStub()
                AnswerDialogs(DialogResult.OK)
                ' Add and Exit with no result chosen adds nothing.
                Main.bt_addSerie.PerformClick()
                With Program.form_addSeries
                    .tb_searchSerie.Text = "harbor"
                    .bt_searchSerie.PerformClick()
                    .bt_addExit.PerformClick()
                    ' With no result picked the dialog stays open, and it is closed by hand before
                    ' the next step.
                    Assert.True(.Visible)
                    .Close()
                End With
                addSerie("999999")
                WaitIdle()
                Assert.Contains(readLineTextFile(langPath, 76), Messages)
                Assert.Empty(seriesList)
            End Sub)
    End Sub

    <Fact>
    Public Sub UpdateKeepsWatchedStateAndCommentsAndAddsNewEpisodes()
        Run(Sub()
                ' Stored before the server's last update: S6E20 (700106020) and the special S0E2 (700100002) are missing.
                WriteSerie("7001", "Harbor Lights", "0;1;2015-03-16;true;700100001", "1;1;2015-01-05;true;700101001", "1;2;2015-01-12;false;700101002")
                Dim stored = ReadSerie("7001")
                ' lastUpdated "1" is older than the server's value, so the update button downloads
                ' the series again.
                stored.Element("Series").Element("lastUpdated").Value = "1"
                ' The comments element is added by hand to check that user text survives the
                ' merge.
                stored.Elements("Episode").First(Function(e) e.Element("id").Value = "700101001").Add(<comments>seen twice</comments>)
                stored.Save(Path.Combine(DataPath, "series", "7001", "7001.xml"))
                StartMain()
                UseStub()
                Main.bt_updateDb.PerformClick()
                WaitIdle()

                Dim episodes = ReadSerie("7001").Elements("Episode").ToDictionary(Function(e) e.Element("id").Value)
                Assert.Equal(122, episodes.Count)
                Assert.Equal("true", episodes("700101001").Element("viewed").Value)
                Assert.Equal("seen twice", episodes("700101001").Element("comments").Value)
                Assert.Equal("false", episodes("700101002").Element("viewed").Value)
                Assert.Equal("false", episodes("700106020").Element("viewed").Value)
                ' The stored seen flags and comments are carried over by id. Of the new episodes,
                ' the S6E20 arrives unseen and the special S0E2 arrives seen, as asserted here.
                Assert.Equal("true", episodes("700100002").Element("viewed").Value)
                ' After the merge the stored timestamp is the server's value.
                Assert.Equal("1700000000", ReadSerie("7001").Element("Series").Element("lastUpdated").Value)
            End Sub)
    End Sub

    <Fact>
    Public Sub RemovingTheSelectedSeriesDeletesItsFolder()
        Run(Sub()
                WriteSerie("101", "Gone Show", "1;1;2010-01-01;false")
                WriteSerie("102", "Kept Show", "1;1;2010-01-01;false")
                StartMain()
                AnswerDialogs(DialogResult.Yes)
                Main.bt_removeSerie.PerformClick()
                ' With no series selected, Remove deletes nothing, even though the dialog is
                ' answered Yes.
                Assert.True(Directory.Exists(Path.Combine(DataPath, "series", "101")))

                selectedSerieId = "101"
                Main.bt_removeSerie.PerformClick()
                WaitIdle()
                Assert.False(Directory.Exists(Path.Combine(DataPath, "series", "101")))
                ' Both the folder and the in-memory list lose series 101.
                Assert.Equal({"102"}, seriesList.Select(Function(s) s.id))
            End Sub)
    End Sub
End Class
