''' <summary>
''' The series details view against the stand-in, and the media file scan with a temporary folder.
''' </summary>
Public Class DetailsAndMediaTests
    <Fact>
    Public Sub DetailsViewShowsActorsBannersSeasonImagesAndComments()
        Run(Sub()
                ' The fifth field gives this episode the id 700101001; without it WriteSerie would
                ' build "7001" & "1" & "1" = "700111".
                WriteSerie("7001", "Harbor Lights", "1;1;2015-01-05;false;700101001")
                Dim xml = ReadSerie("7001")
                ' The comments element is written straight into the saved XML, so the details view
                ' must read it back from disk to show the "Comments: " line checked below.
                xml.Element("Series").Element("comments").Value = "rewatch in winter"
                xml.Save(Path.Combine(DataPath, "series", "7001", "7001.xml"))
                ' A second series, with no fifth field, so its one episode gets the id "999911";
                ' it is used at the end to check that a reload clears the previous panels.
                WriteSerie("9999", "Unknown Show", "1;1;2015-01-05;false")
                StartMain()
                UseStub()

                ' selectedSerieId has not been set yet in this test, and the expected result is
                ' that the panel stays hidden.
                Main.bt_actorsImages.PerformClick()
                Assert.False(Main.tbl_serieActorsImages.Visible)

                selectedSerieId = "7001"
                Main.bt_actorsImages.PerformClick()
                With Main.tbl_serieActorsImages
                    Assert.True(.Visible)
                    ' WriteSerie always writes one Actor element, so one actor control is
                    ' expected.
                    Assert.Single(.flp_serieDetailsActorsMain.Controls)
                    ' Each banner PictureBox keeps its source URL in Tag, and the order of the two
                    ' banners is part of the check.
                    Assert.Equal({stubUrl & "banners/_cache/graphical/7001-g.jpg", stubUrl & "banners/_cache/graphical/7001-g2.jpg"},
                                 .flp_serieDetailsBanners.Controls.OfType(Of PictureBox).Select(Function(p) p.Tag))
                    Assert.Equal(3, .flp_serieDetailsSeasons.Controls.Count)
                    Assert.Equal("Comments: rewatch in winter", .rtb_serieComments.Text)

                    ' All PictureBoxes anywhere inside the panel, found recursively by
                    ' allControls, must have finished loading an image.
                    Assert.All(allControls(Main.tbl_serieActorsImages).OfType(Of PictureBox), Sub(p) Assert.NotNull(p.Image))
                    ' Loading the other series must not leave the previous series' banners and
                    ' seasons behind; for 9999 both panels end up empty.
                    .loadSeriePics("9999")
                    Assert.Empty(.flp_serieDetailsBanners.Controls)
                    Assert.Empty(.flp_serieDetailsSeasons.Controls)
                End With
            End Sub)
    End Sub

    ''' <summary>
    ''' Creates a new temporary folder with a "sub" child, so entries such as
    ''' "sub\Other.Thing.S01E01.avi" land one level down. Every file is written empty.
    ''' </summary>
    Private Function mediaFolder(ParamArray files As String()) As String
        ' The "N" format gives 32 hex digits without hyphens, so each call gets its own folder.
        Dim folder = Path.Combine(Path.GetTempPath(), "so-media-" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Path.Combine(folder, "sub"))
        For Each f In files
            File.WriteAllText(Path.Combine(folder, f), "")
        Next
        Return folder
    End Function

    ''' <summary>
    ''' Flattens a group by one level. A child with no nodes counts as a file itself; otherwise its
    ''' own children are taken. The names are sorted so the assertions do not depend on tree order.
    ''' </summary>
    Private Function fileNames(group As TreeNode) As String()
        Return group.Nodes.Cast(Of TreeNode).SelectMany(Function(n) If(n.Nodes.Count = 0, {n}, n.Nodes.Cast(Of TreeNode))).Select(Function(n) n.Text).OrderBy(Function(n) n).ToArray
    End Function

    <Fact>
    Public Sub ScanGroupsFilesAndDoubleClickMarksSeen()
        Run(Sub()
                WriteSerie("801", "Show Name", "1;1;2010-01-01;true", "1;2;2010-01-08;false", "1;3;2010-01-15;false")
                SetConfig(64, mediaFolder("Show.Name.S01E01.mkv", "Show.Name.S01E02.avi", Path.Combine("sub", "Other.Thing.S01E01.avi"), "notes.txt"))
                SetConfig(61, "avi;mkv")
                StartMain()

                Main.bt_fileSystem.PerformClick()
                WaitIdle()
                Assert.True(Main.pnl_fileSystemMain.Visible)
                Dim groups = Main.trv_files.Nodes
                ' The first group holds only E02, the file whose stored episode is unseen. E01 is
                ' stored as viewed and is left out.
                Assert.Equal({"Show.Name.S01E02.avi"}, fileNames(groups(0)))
                ' The second group lists both files that match series 801.
                Assert.Equal({"Show.Name.S01E01.mkv", "Show.Name.S01E02.avi"}, fileNames(groups(1)))
                ' The third group holds the file in the subfolder that matches no stored series.
                Assert.Equal({"Other.Thing.S01E01.avi"}, fileNames(groups(2)))

                ' The file node sits two levels below the group: group, then its first child, then
                ' that child's first node.
                Dim unseen = groups(0).Nodes(0).Nodes(0)
                ' Raise calls the protected handler directly with a click count of 2, as a real
                ' double click would.
                Raise(Main.trv_files, "OnNodeMouseDoubleClick", New TreeNodeMouseClickEventArgs(unseen, MouseButtons.Left, 2, 0, 0))
                WaitIdle()
                ' Only episode 2 changes to viewed. Episode 1 was already true and episode 3 has
                ' no file.
                Assert.Equal({"true", "true", "false"}, ReadSerie("801").Elements("Episode").Select(Function(e) e.Element("viewed").Value))
            End Sub)
    End Sub

    <Fact>
    Public Sub ScanMatchesEpisodeNumbersAbove255()
        Run(Sub()
                WriteSerie("802", "Long Show", "1;300;2010-01-01;false")
                ' Episode 300 is above 255, the largest value a Byte can hold.
                SetConfig(64, mediaFolder("Long.Show.S01E300.mkv"))
                SetConfig(61, "mkv")
                StartMain()
                buildFileSystem(True)
                WaitIdle()
                ' The expected id follows WriteSerie's rule: "802" & season "1" & episode "300".
                Assert.Equal({"8021300"}, fileSystem_MatchedFiles.Select(Function(f) f.matched_episodeID))
            End Sub)
    End Sub

    <Fact>
    Public Sub EpisodeMatchFailsUnlessAStoredEpisodeIsUnseen()
        Run(Sub()
                WriteSerie("801", "Show Name", "1;1;2010-01-01;true", "1;2;2010-01-08;false")
                StartMain()
                ' epFailedMatch returns False when the name matches an unseen stored episode. Here
                ' a dotted name with the "." separator matches unseen E02.
                Assert.False(Main.epFailedMatch("801", "/m/Show.Name.S01E02.avi", "."))
                ' Letter case and unpadded s1e2 still match.
                Assert.False(Main.epFailedMatch("801", "/m/show.name.s1e2.avi", "."))
                ' With an empty separator, the spaced name plus trailing text still matches.
                Assert.False(Main.epFailedMatch("801", "Show Name S01E02 720p", ""))
                ' Spaces in the name do not match when the separator is ".".
                Assert.True(Main.epFailedMatch("801", "/m/Show Name S01E02.avi", "."))
                ' E01 exists but is viewed, so the match fails.
                Assert.True(Main.epFailedMatch("801", "/m/Show.Name.S01E01.avi", "."))
                ' E09 is not stored.
                Assert.True(Main.epFailedMatch("801", "/m/Show.Name.S01E09.avi", "."))
                ' Series 999 has no stored data.
                Assert.True(Main.epFailedMatch("999", "/m/Show.Name.S01E02.avi", "."))
            End Sub)
    End Sub
End Class
