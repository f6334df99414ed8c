Imports Newtonsoft.Json.Linq

''' <summary>
''' Discovering new shows against the stand-in's movie database.
''' </summary>
Public Class DiscoverTests
    ''' <summary>
    ''' Expected results are computed from this catalogue file in the test output folder. It is read
    ''' once per test class instance.
    ''' </summary>
    Private ReadOnly shows As List(Of JObject) = JObject.Parse(File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "catalogue", "catalogue.json")))("shows").Cast(Of JObject).ToList

    Private Function results() As String()
        ' Each result panel keeps its show id in Tag.
        Return Main.flp_discoverMiddle.Controls.Cast(Of Control).Select(Function(p) CStr(p.Tag)).ToArray
    End Function

    ''' <summary>
    ''' year is Object because the year list takes either a number or "All". After setting the
    ''' fields, the method waits for the discover worker, so results() reads the finished list.
    ''' </summary>
    Private Sub advancedSearch(rating As Integer, year As Object, ParamArray genres As String())
        Main.bt_discoverAdvanced.PerformClick()
        With Program.frm_discoverAdvanced
            .cmb_voteAverage.SelectedItem = rating
            .cmb_year.SelectedItem = year
            .bt_uncheckAll.PerformClick()
            ' Every genre box is set, ticked only if its Tag is in genres; an empty genres list
            ' leaves all of them unticked.
            For Each ckb As CheckBox In .flp_genres.Controls
                ckb.Checked = genres.Contains(CStr(ckb.Tag))
            Next
            .bt_searchSeries.PerformClick()
        End With
        WaitIdle()
    End Sub

    <Fact>
    Public Sub AdvancedSearchKeepsShowsMeetingRatingYearAndGenres()
        Run(Sub()
                StartMain()
                UseStub()
                Main.bt_topMenu_discover.PerformClick()
                Assert.True(Main.pnl_discoverMain.Visible)

                advancedSearch(7, 2015, "18")
                ' The same filter computed from the catalogue: rating at least 7, first four
                ' characters of first_air_date at least 2015, and genre id 18 among genre_ids.
                Dim expected = shows.Where(Function(s) CDbl(s("vote_average")) >= 7 And CInt(Left(s("first_air_date"), 4)) >= 2015 And s("genre_ids").Any(Function(g) CInt(g) = 18))
                ' Guards against both sides being empty, which would make the equality check
                ' trivially pass.
                Assert.NotEmpty(expected)
                Assert.Equal(expected.Select(Function(s) CStr(s("id"))).OrderBy(Function(x) x), results().OrderBy(Function(x) x))

                ' None found says so, and the last result goes, disposed on the UI thread.
                Dim disposedOn As Threading.Thread = Nothing
                ' Records which thread disposes the first current result when the next search
                ' clears it.
                AddHandler Main.flp_discoverMiddle.Controls(0).Disposed, Sub() disposedOn = Threading.Thread.CurrentThread
                AnswerDialogs(DialogResult.OK)
                advancedSearch(9, 2015, "99", "10765")
                Assert.Same(Threading.Thread.CurrentThread, disposedOn)
                Assert.Contains(readLineTextFile(langPath, 122), Messages)
                Assert.Empty(results())

                ' With no filters, the catalogue holds more than 20 shows, yet exactly 20 results
                ' are shown.
                advancedSearch(0, "All")
                Assert.True(shows.Count > 20)
                Assert.Equal(20, results().Length)
            End Sub)
    End Sub

    <Fact>
    Public Sub AiringTodayReturnsEveryPageAndAddShowAddsAResult()
        Run(Sub()
                StartMain()
                UseStub()
                Main.bt_topMenu_discover.PerformClick()
                Main.bt_airingToday.PerformClick()
                WaitIdle()
                ' DayOfWeek.ToString gives English day names such as "Monday", matching the
                ' catalogue's airs values. Requiring more than 20 means the count can only match
                ' if results beyond the first 20 are included.
                Dim expected = shows.Where(Function(s) CStr(s("airs")) = "Daily" Or CStr(s("airs")) = Now.DayOfWeek.ToString).Count
                Assert.True(expected > 20)
                Assert.Equal(expected, results().Length)

                ' Add show looks the show up in the TV database, and the add dialog adds it.
                Dim panel = Main.flp_discoverMiddle.Controls.Cast(Of Control).First(Function(p) p.Controls("lb_serieName").Text = "Northern Trail")
                Click(panel.Controls("lb_addShow"))
                With Program.form_addSeries
                    ' The add dialog lists names from the TV lookup; selecting one before
                    ' bt_addExit chooses what is added.
                    .lb_seriesName.SelectedItem = "Northern Trail"
                    .bt_addExit.PerformClick()
                End With
                WaitIdle()
                ' After the add worker finishes, seriesList holds exactly this one show.
                Assert.Equal({"Northern Trail"}, seriesList.Select(Function(s) s.seriesName))
            End Sub)
    End Sub

    <Fact>
    Public Sub TrailersListOnlyYouTubeTrailers()
        Run(Sub()
                StartMain()
                UseStub()
                AnswerDialogs(DialogResult.OK)
                ' The handler is called directly with a label whose Tag is the show id, as a
                ' result panel's trailer label would carry.
                lb_trailer_Click(New Label With {.Tag = "100"}, EventArgs.Empty)
                Assert.Equal({"Glass Harbor Trailer", "Glass Harbor Season 2 Trailer"}, Program.frm_trailers.lb_trailers.Items.Cast(Of String))
                Program.frm_trailers.Close()

                lb_trailer_Click(New Label With {.Tag = "101"}, EventArgs.Empty)
                Assert.Equal({readLineTextFile(langPath, 112)}, Messages)
                ' Genre names are expected in this exact order.
                Assert.Equal({"Drama", "Comedy", "Crime", "Sci-Fi & Fantasy", "Documentary"}, getTvGenres().Select(Function(g) g.name))
            End Sub)
    End Sub
End Class
