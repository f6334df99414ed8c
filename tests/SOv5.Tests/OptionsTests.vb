''' <summary>
''' The options dialog and the colour picker, opened from the main window.
''' </summary>
Public Class OptionsTests
    Private Function options() As formOptions
        ' The dialog opened by bt_options is the default formOptions instance on this thread,
        ' which the tests then drive.
        Main.bt_options.PerformClick()
        Return Program.formOptions
    End Function

    <Fact>
    Public Sub CheckBoxesWriteTheirLineAndSwitchTheirTimer()
        Run(Sub()
                StartMain()
                With options()
                    ' The freshly copied config starts with the Default theme and English.
                    Assert.Equal("Default", .cb_theme.SelectedItem)
                    Assert.Equal("English", .cb_language.SelectedItem)
                    Click(.ckb_checkSONews)
                    Assert.Equal("true", readLineTextFile(fileConfig, 49))
                    Assert.True(Main.tmr_rssGetSO.Enabled)
                    Click(.ckb_fSystemMonitor)
                    Assert.Equal("true", readLineTextFile(fileConfig, 62))
                    Assert.True(Main.tmr_fSystemMonitor.Enabled)
                    Click(.ckb_changeImages)
                    Assert.True(Main.tbl_serieActorsImages.tmr_changeImages.Enabled)

                    AnswerDialogs(DialogResult.OK)
                    ' Clicking the about label opens one message box, which is answered and
                    ' recorded as "SOv5".
                    Raise(.lbl_aboutSO, "OnClick", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
                    Assert.Equal({"SOv5"}, Messages)
                    .Close()
                End With
            End Sub)
    End Sub

    <Fact>
    Public Sub ColourPickerSavesTheThemeThatLoadScreenReads()
        Run(Sub()
                StartMain()
                Dim themeFile = Path.Combine(DataPath, "themes", "Default", "theme.cfg")
                Dim before = File.ReadAllLines(themeFile)
                AnswerDialogs(DialogResult.OK)
                Click(options().bt_colorPicker)
                With Program.formColorPicker
                    ' The colour is saved as ToArgb. FromArgb(255, 10, 20, 30) is 0xFF0A141E,
                    ' written as "-16116706".
                    .flp_mainBackColor.BackColor = Drawing.Color.FromArgb(255, 10, 20, 30)
                    .ckb_bottomBar_btBorders.Checked = True
                    .ckb_topMenu_iconsLeft.Checked = False
                    ' Clears the right-menu image so the reload after saving must set it again.
                    Main.bt_fileSystem.Image = Nothing
                    .bt_saveTheme.PerformClick()
                    ' The preview gives each button whose border box is ticked a border.
                    For Each box In {.ckb_topMenu_btBorders, .ckb_serieFilter_bt_border, .ckb_middleView_btBorders}
                        box.Checked = True
                    Next
                    Click(.bt_testTheme)
                    ' Every preview button should end up with a border width of 1.
                    Assert.All({ .bt_test_topLeft, .bt_rightMenu, .bt_serieFilter, .bt_test_middle, .bt_test_bottom}, Sub(b) Assert.Equal(1, b.FlatAppearance.BorderSize))
                    .Close()
                End With
                Program.formOptions.Close()
                Dim after = File.ReadAllLines(themeFile)
                ' The saved theme has 35 lines. Index 0 is the back colour and index 34 the
                ' bottom-bar borders switch.
                Assert.Equal(35, after.Length)
                Assert.Equal(Drawing.Color.FromArgb(255, 10, 20, 30).ToArgb.ToString, after(0))
                Assert.Equal("true", after(34))
                ' Unticking the top-menu icons switch is expected to change only index 7; every
                ' other line between 1 and 33 stays as it was.
                before(7) = "false"
                Assert.Equal(before.Skip(1).Take(33), after.Skip(1).Take(33))
                ' The right menu's icons follow their own switch, line 9, not the left menu's.
                Assert.NotNull(Main.bt_fileSystem.Image)
                ' The main table takes the saved back colour once the theme is reloaded.
                Assert.Equal(Drawing.Color.FromArgb(255, 10, 20, 30).ToArgb, Main.tbl_main.BackColor.ToArgb)
                Assert.True(theme_bottomBar_bt_border)
            End Sub)
    End Sub

    <Fact>
    Public Sub OverrideLastUpdateMarksEverySeriesAndEpisode()
        Run(Sub()
                WriteSerie("901", "One", "1;1;2010-01-01;false", "1;2;2010-01-08;false")
                WriteSerie("902", "Two", "1;1;2010-01-01;false")
                StartMain()
                AnswerDialogs(DialogResult.OK)
                ' The override writes "1" into every lastUpdated element, for series and episodes
                ' alike, replacing WriteSerie's 100.
                Click(options().bt_overrideLastUpdate)
                Program.formOptions.Close()
                For Each id In {"901", "902"}
                    Assert.All(ReadSerie(id).Descendants("lastUpdated"), Sub(e) Assert.Equal("1", e.Value))
                Next
            End Sub)
    End Sub

    <Fact>
    Public Sub RssAutoFillWritesKeywordsFromEachName()
        Run(Sub()
                WriteSerie("911", "Doctor Who (2005)", "1;1;2010-01-01;false")
                File.WriteAllLines(Path.Combine(DataPath, "series", "911", "911.cfg"), {"false", "false", "true", "x", ""})
                StartMain()
                AnswerDialogs(DialogResult.OK, "1080p")
                With options()
                    ' The RSS tab is shown, as when its button is clicked.
                    Dim page = .bt_rssAutoUpdate.Parent
                    ' Climbs the parents until the TabPage that holds the button.
                    Do Until TypeOf page Is TabPage
                        page = page.Parent
                    Loop
                    CType(page.Parent, TabControl).SelectedTab = page
                    .bt_rssAutoUpdate.PerformClick()
                End With
                Program.formOptions.Close()
                ' Example: "Doctor Who (2005)" gives "Doctor;Who;1080p", from the name's words
                ' followed by the answered text.
                Assert.Equal({"true", "true", "true", "Doctor;Who;1080p", ""}, File.ReadAllLines(Path.Combine(DataPath, "series", "911", "911.cfg")))
                Assert.Equal("1080p", readLineTextFile(fileConfig, 28))
                Assert.Equal("rss/channel/item", readLineTextFile(fileConfig, 29))
            End Sub)
    End Sub

    <Fact>
    Public Sub MediaSettingsFallBackToAviAndSixtyMinutes()
        Run(Sub()
                StartMain()
                With options()
                    ' An empty type list falls back to "avi". The first minutes value, "soon", is
                    ' not a number; the second, "0", is not positive; both leave 60.
                    .tb_fSystemTypes.Text = ""
                    .tb_fSystemMin.Text = "soon"
                    .tb_fSystemSeparation.Text = "_"
                    Click(.bt_saveAllMediaFiles)
                    .tb_fSystemMin.Text = "0"
                    Click(.bt_saveAllMediaFiles)
                    .Close()
                End With
                Assert.Equal("avi", readLineTextFile(fileConfig, 61))
                Assert.Equal("60", readLineTextFile(fileConfig, 25))
                Assert.Equal("_", readLineTextFile(fileConfig, 65))
                ' 60 minutes × 60,000 ms = 3,600,000 ms for the monitor timer.
                Assert.Equal(3600000, Main.tmr_fSystemMonitor.Interval)
            End Sub)
    End Sub

    <Fact>
    Public Sub FeedTimesThatAreNotPositiveKeepTheSavedOnes()
        Run(Sub()
                StartMain()
                AnswerDialogs(DialogResult.OK)
                With options()
                    .ckb_rssActive.Checked = True
                    ' "soon" and "0" are both rejected, so the saved 20 and 30 minutes stay.
                    .tb_rssUpdateTime.Text = "soon"
                    Click(.lbl_rssSaveSettings)
                    .ckb_rssNewsActive.Checked = True
                    .tb_rssNewsUpdateTime.Text = "0"
                    Click(.lbl_rssNewsSaveSetting)
                    .Close()
                End With
                Assert.Equal({"20", "30"}, {readLineTextFile(fileConfig, 30), readLineTextFile(fileConfig, 33)})
                ' 20 × 60,000 = 1,200,000 ms and 30 × 60,000 = 1,800,000 ms.
                Assert.Equal({1200000, 1800000}, {Main.tmr_rssGetFeed.Interval, Main.tmr_rssGetFeedNews.Interval})
            End Sub)
    End Sub
End Class
