''' <summary>
''' Options dialog. Every setting lives on a fixed line of fileConfig and every caption on a fixed
''' line of langPath, so reads and writes must use the same line number. Checkboxes on the general
''' tab handle Click, so they write only on user action. The RSS and media checkboxes handle
''' CheckedChanged, so they also write when Load or the auto-fill sets them.
''' </summary>
Public Class formOptions
    ''' <summary>
    ''' Fills every caption from langPath and every control from fileConfig, section by section:
    ''' theme, language, update hours, the general checkboxes, the series feed, the news feed and
    ''' media monitoring. Some assignments here fire handlers that write back to fileConfig or
    ''' change timers on frm_main. The order of steps therefore decides which values those handlers
    ''' see.
    ''' </summary>
    Private Sub formOptions_Load(sender As Object, e As EventArgs) Handles Me.Load
        lbl_theme.Text = readLineTextFile(langPath, 44)
        cb_theme.Items.Clear()
        ' Byte holds the length of the themes prefix, so that prefix must be at most 255
        ' characters for the conversion to succeed.
        Dim stringPath As Byte = (Application.StartupPath + "\data\themes\").ToString().Length()
        ' h is the loop variable for the language files further down.
        Dim h As System.IO.FileInfo
        ' Each subfolder of data\themes becomes one theme choice, shown by its folder name.
        ' Directory.GetDirectories throws if the themes folder does not exist.
        For Each dir As String In System.IO.Directory.GetDirectories(Application.StartupPath + "\data\themes\")
            cb_theme.Items.Add(IO.Path.GetFileName(dir))
        Next
        ' A stored theme with no matching folder leaves the selection empty.
        cb_theme.SelectedItem = readLineTextFile(fileConfig, 7)


        lbl_language.Text = readLineTextFile(langPath, 78)
        cb_language.Items.Clear()
        Dim di As New IO.DirectoryInfo(Application.StartupPath + "\data\lang\")
        ' Only .txt files in data\lang are offered as languages. The name shown is also the file
        ' name used later to read that language's messages.
        Dim aryFi As IO.FileInfo() = di.GetFiles("*.txt")
        For Each h In aryFi
            ' Replace strips ".txt" wherever it occurs in the name, so "English.txt" is listed as
            ' "English".
            cb_language.Items.Add(h.Name.Replace(".txt", ""))
        Next
        ' A stored language with no matching .txt file leaves the selection empty.
        cb_language.SelectedItem = readLineTextFile(fileConfig, 1)
        bt_colorPicker.Text = readLineTextFile(langPath, 43)
        lbl_overrideText.Text = readLineTextFile(langPath, 45)
        bt_overrideLastUpdate.Text = readLineTextFile(langPath, 46)


        ckb_updateHours.Text = readLineTextFile(langPath, 79)
        cb_updateHours.Items.Clear()
        ' The hour choices are the strings "1" to "24". The stored hour must match one of them
        ' exactly for the selection on the next lines to take, so "06" would leave it empty.
        For i = 1 To 24 Step 1
            cb_updateHours.Items.Add(i.ToString)
        Next
        If readLineTextFile(fileConfig, 44).Split(";")(0).ToLower = "true" Then
            ckb_updateHours.Checked = True
        Else : ckb_updateHours.Checked = False
        End If
        cb_updateHours.SelectedItem = readLineTextFile(fileConfig, 44).Split(";")(1).ToString


        ckb_seeUpdatedSeries.Text = readLineTextFile(langPath, 48)
        ' The stored text is compared without regard to case. Any value other than "true",
        ' including an empty line, leaves the box unchecked. These general-tab boxes handle Click,
        ' so nothing is written back here.
        If readLineTextFile(fileConfig, 26).ToLower = "true" Then
            ckb_seeUpdatedSeries.Checked = True
        Else : ckb_seeUpdatedSeries.Checked = False
        End If

        ckb_minimizeToTray.Text = readLineTextFile(langPath, 80)
        If readLineTextFile(fileConfig, 45).ToLower = "true" Then
            ckb_minimizeToTray.Checked = True
        Else : ckb_minimizeToTray.Checked = False
        End If

        ckb_getInternetImg.Text = readLineTextFile(langPath, 82)
        If readLineTextFile(fileConfig, 47).ToLower = "true" Then
            ckb_getInternetImg.Checked = True
        Else : ckb_getInternetImg.Checked = False
        End If

        ckb_changeImages.Text = readLineTextFile(langPath, 88)
        If readLineTextFile(fileConfig, 48).ToLower = "true" Then
            ckb_changeImages.Checked = True
        Else : ckb_changeImages.Checked = False
        End If

        ckb_checkSONews.Text = readLineTextFile(langPath, 93)
        If readLineTextFile(fileConfig, 49).ToLower = "true" Then
            ckb_checkSONews.Checked = True
        Else : ckb_checkSONews.Checked = False
        End If

        ckb_checkForUpdates.Text = readLineTextFile(langPath, 129)
        If readLineTextFile(fileConfig, 60).ToLower = "true" Then
            ckb_checkForUpdates.Checked = True
        Else : ckb_checkForUpdates.Checked = False
        End If

        ckb_rssActive.Text = readLineTextFile(langPath, 64)
        If readLineTextFile(fileConfig, 27).ToLower = "true" Then
            ckb_rssActive.Checked = True
            ' The series feed panel is enabled or disabled to match the stored flag, whether or
            ' not the handler ran.
            pnl_rssSeries.Enabled = True
        Else : ckb_rssActive.Checked = False
            pnl_rssSeries.Enabled = False
        End If

        lbl_rssUrl.Text = readLineTextFile(langPath, 60)
        tb_rssUrl.Text = readLineTextFile(fileConfig, 28)

        lbl_rssChannel.Text = readLineTextFile(langPath, 61)
        tb_rssChannel.Text = readLineTextFile(fileConfig, 29)

        lbl_rssUpdateTime.Text = readLineTextFile(langPath, 62)
        tb_rssUpdateTime.Text = readLineTextFile(fileConfig, 30)
        ' These text boxes have no change handlers. Edits to them reach fileConfig only through
        ' lbl_rssSaveSettings_Click, which writes each one back to the same line read here.
        tb_rssSeparationChar.Text = readLineTextFile(fileConfig, 16)
        tb_elementToMatch.Text = readLineTextFile(fileConfig, 6)
        tb_rssNameSpaceLink.Text = readLineTextFile(fileConfig, 8)
        tb_rssNameSpace.Text = readLineTextFile(fileConfig, 17)
        tb_element1_id.Text = readLineTextFile(fileConfig, 9)
        tb_element1_path.Text = readLineTextFile(fileConfig, 56)
        tb_element2_id.Text = readLineTextFile(fileConfig, 10)
        tb_element2_path.Text = readLineTextFile(fileConfig, 57)
        tb_attributeToMatch.Text = readLineTextFile(fileConfig, 12)
        tb_attribute1_id.Text = readLineTextFile(fileConfig, 13)
        tb_attribute1_path.Text = readLineTextFile(fileConfig, 58)
        tb_attribute2_id.Text = readLineTextFile(fileConfig, 14)
        tb_attribute2_path.Text = readLineTextFile(fileConfig, 59)

        ' These checkboxes handle CheckedChanged, not Click. Each one set to True here fires its
        ' handler and writes the same "true" back to its config line.
        ckb_rss_MatchEpisodes.Checked = IIf(readLineTextFile(fileConfig, 15).ToLower = "true", True, False)
        ' IIf returns an Object, which converts to Boolean on assignment. Each box writes its own
        ' line again whenever this assignment changes its state.
        ckb_RSSplaySound.Checked = IIf(readLineTextFile(fileConfig, 24).ToLower = "true", True, False)
        ckb_element1_run.Checked = IIf(readLineTextFile(fileConfig, 18).ToLower = "true", True, False)
        ckb_element1_save.Checked = IIf(readLineTextFile(fileConfig, 19).ToLower = "true", True, False)
        ckb_element1_saveRun.Checked = IIf(readLineTextFile(fileConfig, 20).ToLower = "true", True, False)
        ckb_element2_run.Checked = IIf(readLineTextFile(fileConfig, 21).ToLower = "true", True, False)
        ckb_element2_save.Checked = IIf(readLineTextFile(fileConfig, 22).ToLower = "true", True, False)
        ckb_element2_saveRun.Checked = IIf(readLineTextFile(fileConfig, 23).ToLower = "true", True, False)
        ckb_attributesRss.Checked = IIf(readLineTextFile(fileConfig, 11).ToLower = "true", True, False)
        ckb_attribute1_run.Checked = IIf(readLineTextFile(fileConfig, 50).ToLower = "true", True, False)
        ckb_attribute1_save.Checked = IIf(readLineTextFile(fileConfig, 51).ToLower = "true", True, False)
        ckb_attribute1_saveRun.Checked = IIf(readLineTextFile(fileConfig, 52).ToLower = "true", True, False)
        ckb_attribute2_run.Checked = IIf(readLineTextFile(fileConfig, 53).ToLower = "true", True, False)
        ckb_attribute2_save.Checked = IIf(readLineTextFile(fileConfig, 54).ToLower = "true", True, False)
        ckb_attribute2_saveRun.Checked = IIf(readLineTextFile(fileConfig, 55).ToLower = "true", True, False)

        ckb_rssNewsActive.Text = readLineTextFile(langPath, 75)
        ' Same as the series feed: the CheckedChanged handler runs here before
        ' tb_rssNewsUpdateTime is filled, so the news timer is enabled without its Interval being
        ' changed.
        If readLineTextFile(fileConfig, 31).ToLower = "true" Then
            ckb_rssNewsActive.Checked = True
            pnl_rssNews.Enabled = True
        Else : ckb_rssNewsActive.Checked = False
            pnl_rssNews.Enabled = False
        End If
        lbl_rssNewsUrl.Text = readLineTextFile(langPath, 60)
        tb_rssNewsUrl.Text = readLineTextFile(fileConfig, 32)
        lbl_rssNewsUpdateTime.Text = readLineTextFile(langPath, 62)
        ' The news interval box is filled only after ckb_rssNewsActive has fired its handler
        ' above.
        tb_rssNewsUpdateTime.Text = readLineTextFile(fileConfig, 33)

        ' Media monitoring settings map to these lines: folder 64, file types 61, monitor flag 62,
        ' match sound 63, separation 65 and minutes 25.
        bt_fSystemPath.Text = readLineTextFile(langPath, 136)
        tb_fSystemPath.Text = readLineTextFile(fileConfig, 64)
        lbl_fSystemTypes.Text = readLineTextFile(langPath, 137)
        tb_fSystemTypes.Text = readLineTextFile(fileConfig, 61)
        ckb_fSystemMonitor.Text = readLineTextFile(langPath, 138)
        If readLineTextFile(fileConfig, 62).ToLower = "true" Then
            ckb_fSystemMonitor.Checked = True
        Else : ckb_fSystemMonitor.Checked = False
        End If
        ckb_fSystemMatchSound.Text = readLineTextFile(langPath, 139)
        If readLineTextFile(fileConfig, 63).ToLower = "true" Then
            ckb_fSystemMatchSound.Checked = True
        Else : ckb_fSystemMatchSound.Checked = False
        End If
        lbl_fSystemSeparation.Text = readLineTextFile(langPath, 140)
        tb_fSystemSeparation.Text = readLineTextFile(fileConfig, 65)
        ' The minutes value is shown as stored. It is checked only when bt_saveAllMediaFiles is
        ' clicked.
        tb_fSystemMin.Text = readLineTextFile(fileConfig, 25)
        lbl_fSystemMin.Text = readLineTextFile(langPath, 106)
    End Sub

    Private Sub cb_theme_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cb_theme.SelectedIndexChanged
        If Not cb_theme.SelectedItem.ToString = readLineTextFile(fileConfig, 7) Then
            writeLineTextFile(fileConfig, 7, cb_theme.SelectedItem.ToString)
            MsgBox(readLineTextFile(langPath, 42))
        End If
    End Sub

    Private Sub bt_colorPicker_Click(sender As Object, e As EventArgs) Handles bt_colorPicker.Click
        ' The colour picker opens without blocking, so the options form stays usable while it is
        ' open.
        formColorPicker.Show()
    End Sub

    Private Sub cb_language_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cb_language.SelectedIndexChanged
        If Not cb_language.SelectedItem.ToString = readLineTextFile(fileConfig, 1) Then
            MsgBox(readLineTextFile(Application.StartupPath + "\data\lang\" + cb_language.SelectedItem.ToString + ".txt", 42))
            writeLineTextFile(fileConfig, 1, cb_language.SelectedItem.ToString)
        End If
    End Sub

    ''' <summary>
    ''' This handles Click rather than CheckedChanged, so setting Checked in Load never writes the
    ''' file. By the time Click fires, Checked already holds the new state.
    ''' </summary>
    Private Sub ckb_updateHours_Click(sender As Object, e As EventArgs) Handles ckb_updateHours.Click
        ' The stored hour is kept and only the flag changes. For example, "false;6" becomes
        ' "true;6" when the box is checked.
        Dim hh As String = readLineTextFile(fileConfig, 44).Split(";")(1).ToString
        writeLineTextFile(fileConfig, 44, sender.checked.ToString.ToLower + ";" + hh)
        ' The lower-case "true"/"false" string converts to Boolean on assignment.
        frm_main.tmr_updateSeries.Enabled = sender.checked.ToString.ToLower
    End Sub

    ''' <summary>
    ''' Saves the current flag with the new hour, e.g. checked and "12" give "true;12". Only the
    ''' config line changes here; the timer's Enabled and Interval are left as they are.
    ''' </summary>
    Private Sub cb_updateHours_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cb_updateHours.SelectedIndexChanged
        writeLineTextFile(fileConfig, 44, ckb_updateHours.Checked.ToString.ToLower + ";" + cb_updateHours.SelectedItem.ToString)
    End Sub

    Private Sub ckb_seeUpdatedSeries_Click(sender As Object, e As EventArgs) Handles ckb_seeUpdatedSeries.Click
        ' sender.checked is resolved at run time, so this works only while sender is the CheckBox
        ' itself. The value is saved as lower-case "true" or "false" to match what Load compares
        ' against.
        writeLineTextFile(fileConfig, 26, sender.checked.ToString.ToLower)
    End Sub

    Private Sub ckb_minimizeToTray_Click(sender As Object, e As EventArgs) Handles ckb_minimizeToTray.Click

        ' Only the setting is saved; no window behaviour is changed here.
        writeLineTextFile(fileConfig, 45, sender.checked.ToString.ToLower)
    End Sub


    Private Sub ckb_getInternetImg_Click(sender As Object, e As EventArgs) Handles ckb_getInternetImg.Click
        ' Saved as lower-case text so that Load's comparison finds it.
        writeLineTextFile(fileConfig, 47, sender.checked.ToString.ToLower)
    End Sub

    Private Sub ckb_changeImages_Click(sender As Object, e As EventArgs) Handles ckb_changeImages.Click
        writeLineTextFile(fileConfig, 48, sender.checked.ToString.ToLower)
        ' The string converts to Boolean and starts or stops image switching immediately.
        frm_main.tbl_serieActorsImages.tmr_changeImages.Enabled = sender.checked.ToString.ToLower
    End Sub

    Private Sub ckb_checkSONews_Click(sender As Object, e As EventArgs) Handles ckb_checkSONews.Click
        writeLineTextFile(fileConfig, 49, sender.checked.ToString.ToLower)
        ' Starts or stops the news timer immediately as well as saving the setting.
        frm_main.tmr_rssGetSO.Enabled = sender.checked.ToString.ToLower
    End Sub

    Private Sub ckb_checkForUpdates_Click(sender As Object, e As EventArgs) Handles ckb_checkForUpdates.Click
        writeLineTextFile(fileConfig, 60, sender.checked.ToString.ToLower)
    End Sub
    Private Sub bt_overrideLastUpdate_Click(sender As Object, e As EventArgs) Handles bt_overrideLastUpdate.Click
        ' Setting lastUpdated to "1" on every series and episode makes the next database update
        ' refresh all of them, as lbl_overrideText describes. Each series is written to its XML as
        ' it is processed.
        For Each serie As Serie In seriesList
            ' lastUpdated is a string field, and "1" is written as text.
            serie.lastUpdated = "1"
            For Each episode As Episode In serie.episodes
                episode.lastUpdated = "1"
            Next
            ' The changed series and all of its episodes are written together, one XML write per
            ' series.
            writeSerieToXml(serie)
        Next
        ' This message is fixed English text and is not read from langPath.
        MsgBox("Done! Close the options menu and click the Update DB button on top to now update")
    End Sub

    ''' <summary>
    ''' Only the left button opens the About dialog.
    ''' </summary>
    Private Sub lbl_aboutSO_Click(sender As Object, e As MouseEventArgs) Handles lbl_aboutSO.Click
        If e.Button = MouseButtons.Left Then
            About.ShowDialog()
        End If
    End Sub
    ''' <summary>
    ''' Only a right-button double click opens frm_errorLog.
    ''' </summary>
    Private Sub lbl_aboutSO_DoubleClick(sender As Object, e As MouseEventArgs) Handles lbl_aboutSO.DoubleClick
        If e.Button = MouseButtons.Right Then
            frm_errorLog.Show()
        End If
    End Sub

    Private Sub lbl_telroLorSoftware_Click(sender As Object, e As EventArgs) Handles lbl_telroLorSoftware.Click
        ' The link opens through the system's default handler for http URLs.
        Try
            ' Any failure to start the browser is ignored.
            Process.Start("http://telrolorsoftware.example")
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' This has no Handles clause, so it runs only if it is attached elsewhere. It passes its
    ''' arguments on unchanged to lb_MouseHover.
    ''' </summary>
    Private Sub tb_rssUrl_MouseHover(sender As Object, e As EventArgs)
        lb_MouseHover(sender, e)
    End Sub

    ''' <summary>
    ''' Like the hover handler, it needs to be attached elsewhere and passes its arguments on to
    ''' lb_MouseLeave.
    ''' </summary>
    Private Sub tb_rssUrl_MouseLeave(sender As Object, e As EventArgs)
        lb_MouseLeave(sender, e)
    End Sub

    ''' <summary>
    ''' Fills the series feed with a preset for a plain RSS feed, clears every element and attribute
    ''' option, and builds search keywords for each series from its name. It then saves the feed
    ''' fields through the save handler. Message 125 is shown when no URL is given.
    ''' </summary>
    Private Sub bt_rssAutoUpdate_Click(sender As Object, e As EventArgs) Handles bt_rssAutoUpdate.Click
        Dim url As String = InputBox("Insert url:", "RSS URL")
        ' A cancelled or empty InputBox returns "", which leaves every field untouched.
        If Not url = "" Then
            tb_rssUrl.Text = url
            ' Preset values: item path "rss/channel/item", a 20-minute interval, "." as separator,
            ' matching on "title" and taking "link" as element 1. All other fields are emptied.
            tb_rssChannel.Text = "rss/channel/item"
            tb_rssUpdateTime.Text = "20"
            tb_rssSeparationChar.Text = "."
            tb_elementToMatch.Text = "title"
            tb_rssNameSpaceLink.Text = ""
            tb_rssNameSpace.Text = ""
            tb_element1_id.Text = "link"
            tb_element1_path.Text = ""
            tb_element2_id.Text = ""
            tb_element2_path.Text = ""
            tb_attributeToMatch.Text = ""
            tb_attribute1_id.Text = ""
            tb_attribute1_path.Text = ""
            tb_attribute2_id.Text = ""
            tb_attribute2_path.Text = ""

            ' Each box that was checked fires CheckedChanged here and writes "false" to its config
            ' line at once. Boxes that were already unchecked write nothing.
            ckb_rss_MatchEpisodes.Checked = False
            ckb_element1_run.Checked = False
            ckb_element1_save.Checked = False
            ckb_element1_saveRun.Checked = False
            ckb_element2_run.Checked = False
            ckb_element2_save.Checked = False
            ckb_element2_saveRun.Checked = False
            ckb_attributesRss.Checked = False
            ckb_attribute1_run.Checked = False
            ckb_attribute1_save.Checked = False
            ckb_attribute1_saveRun.Checked = False
            ckb_attribute2_run.Checked = False
            ckb_attribute2_save.Checked = False
            ckb_attribute2_saveRun.Checked = False

            ' A cancelled second InputBox returns "". The keywords then come only from the series
            ' name, ending with ';'.
            Dim keywords As String = InputBox("Insert other keywords to be appended to the series name, separated by ; (i.e: 1080p;xvid;AMAZON)")
            For Each serie As Serie In seriesList
                Try
                    Dim serieConfig As serieConfig = getSerieConfig(serie.id)
                    writeLineTextFile(serieConfig.serieConfigFile, 1, "true")
                    writeLineTextFile(serieConfig.serieConfigFile, 2, "true")
                    writeLineTextFile(serieConfig.serieConfigFile, 3, "true")
                    ' Splitting on single spaces leaves empty entries where spaces repeat. The
                    ' loop below skips those entries.
                    Dim serieData As List(Of String) = serie.seriesName.Split(" ").ToList
                    ' When the name contains "(", the last space-separated word is dropped from
                    ' the keywords.
                    If serie.seriesName.Contains("(") Then
                        ' Split always returns at least one element, so removing the last one
                        ' never indexes below zero.
                        serieData.RemoveAt(serieData.Count - 1)
                    End If
                    Dim newkeywords As String = ""
                    For Each preKey As String In serieData
                        If preKey <> "" Then
                            newkeywords = newkeywords + preKey + ";"
                        End If
                    Next
                    ' Example: "Doctor Who (2005)" with keywords "1080p;xvid" gives
                    ' "Doctor;Who;1080p;xvid". With empty keywords it gives "Doctor;Who;". Replace
                    ' collapses a doubled ';'.
                    newkeywords = IIf(newkeywords(newkeywords.Count - 1) = ";", newkeywords + keywords, newkeywords + ";" + keywords).ToString.Replace(";;", ";")
                    writeLineTextFile(serieConfig.serieConfigFile, 4, newkeywords)
                Catch ex As Exception
                    ' An error on one series is shown and the loop continues with the remaining
                    ' series.
                    showError("in autofill serieKeywords", ex)
                End Try
            Next
            ' Runs the save handler so the filled-in text boxes reach the config. The checkboxes
            ' above have already written themselves through CheckedChanged.
            lbl_rssSaveSettings.PerformClick()
            ' The save handler has already shown message 67 once, so this shows it a second time.
            MsgBox(readLineTextFile(langPath, 67))
        Else
            MsgBox(readLineTextFile(langPath, 125))
        End If
    End Sub

    Private Sub ckb_rssActive_CheckedChanged(sender As Object, e As EventArgs) Handles ckb_rssActive.CheckedChanged
        writeLineTextFile(fileConfig, 27, sender.checked.ToString.ToLower)
        ' The feed settings panel can be edited only while the feed is active.
        pnl_rssSeries.Enabled = sender.checked
        If Not tb_rssUpdateTime.Text = "" Then
            ' Minutes are converted to milliseconds, e.g. "20" becomes 1,200,000. The text must be
            ' a positive whole number, or CInt or the timer's Interval setter throws. An empty box
            ' keeps the current Interval.
            frm_main.tmr_rssGetFeed.Interval = 60000 * CInt(tb_rssUpdateTime.Text)
        End If
        ' The timer follows the box, so unchecking stops feed polling immediately.
        frm_main.tmr_rssGetFeed.Enabled = sender.checked
    End Sub

    ''' <summary>
    ''' Writes every series feed text box to the line Load reads it from. The update time is first
    ''' replaced by the saved value if it is invalid. It restarts the feed timer when the feed is
    ''' active.
    ''' </summary>
    Private Sub lbl_rssSaveSettings_Click(sender As Object, e As EventArgs) Handles lbl_rssSaveSettings.Click
        ' A time that is not a positive whole number goes back to the saved one.
        Dim minutes As Integer
        If Not Integer.TryParse(tb_rssUpdateTime.Text, minutes) OrElse minutes < 1 Then tb_rssUpdateTime.Text = readLineTextFile(fileConfig, 30)
        writeLineTextFile(fileConfig, 28, tb_rssUrl.Text)
        writeLineTextFile(fileConfig, 29, tb_rssChannel.Text)
        writeLineTextFile(fileConfig, 30, tb_rssUpdateTime.Text)
        ' When the feed is active, the timer is restarted with the saved interval, e.g. "20" gives
        ' 1,200,000 ms. When the feed is inactive, the timer is left as it is.
        If ckb_rssActive.Checked And Not tb_rssUpdateTime.Text = "" Then
            frm_main.tmr_rssGetFeed.Interval = CInt(tb_rssUpdateTime.Text) * 60000
            frm_main.tmr_rssGetFeed.Enabled = True
        End If
        ' Line mapping for the fields below: separator 16, element to match 6, namespace link 8,
        ' namespace 17, element 1 id 9 and path 56, element 2 id 10 and path 57, attribute to
        ' match 12, attribute 1 id 13 and path 58, attribute 2 id 14 and path 59.
        If Not IsNothing(tb_rssSeparationChar.Text) Then
            writeLineTextFile(fileConfig, 16, tb_rssSeparationChar.Text)
        Else : writeLineTextFile(fileConfig, 16, "")
        End If
        If Not IsNothing(tb_elementToMatch.Text) Then
            writeLineTextFile(fileConfig, 6, tb_elementToMatch.Text)
        Else : writeLineTextFile(fileConfig, 6, "")
        End If
        If Not IsNothing(tb_rssNameSpaceLink.Text) Then
            writeLineTextFile(fileConfig, 8, tb_rssNameSpaceLink.Text)
        Else : writeLineTextFile(fileConfig, 8, "")
        End If
        If Not IsNothing(tb_rssNameSpace.Text) Then
            writeLineTextFile(fileConfig, 17, tb_rssNameSpace.Text)
        Else : writeLineTextFile(fileConfig, 17, "")
        End If
        If Not IsNothing(tb_element1_id.Text) Then
            writeLineTextFile(fileConfig, 9, tb_element1_id.Text)
        Else : writeLineTextFile(fileConfig, 9, "")
        End If
        If Not IsNothing(tb_element1_path.Text) Then
            writeLineTextFile(fileConfig, 56, tb_element1_path.Text)
        Else : writeLineTextFile(fileConfig, 56, "")
        End If
        If Not IsNothing(tb_element2_id.Text) Then
            writeLineTextFile(fileConfig, 10, tb_element2_id.Text)
        Else : writeLineTextFile(fileConfig, 10, "")
        End If
        If Not IsNothing(tb_element2_path.Text) Then
            writeLineTextFile(fileConfig, 57, tb_element2_path.Text)
        Else : writeLineTextFile(fileConfig, 57, "")
        End If
        If Not IsNothing(tb_attributeToMatch.Text) Then
            writeLineTextFile(fileConfig, 12, tb_attributeToMatch.Text)
        Else : writeLineTextFile(fileConfig, 12, "")
        End If
        If Not IsNothing(tb_attribute1_id.Text) Then
            writeLineTextFile(fileConfig, 13, tb_attribute1_id.Text)
        Else : writeLineTextFile(fileConfig, 13, "")
        End If
        If Not IsNothing(tb_attribute1_path.Text) Then
            writeLineTextFile(fileConfig, 58, tb_attribute1_path.Text)
        Else : writeLineTextFile(fileConfig, 58, "")
        End If
        If Not IsNothing(tb_attribute2_id.Text) Then
            writeLineTextFile(fileConfig, 14, tb_attribute2_id.Text)
        Else : writeLineTextFile(fileConfig, 14, "")
        End If
        If Not IsNothing(tb_attribute2_path.Text) Then
            writeLineTextFile(fileConfig, 59, tb_attribute2_path.Text)
        Else : writeLineTextFile(fileConfig, 59, "")
        End If
        MsgBox(readLineTextFile(langPath, 67))
    End Sub

    Private Sub ckb_rss_MatchEpisodes_CheckedChanged(sender As Object, e As EventArgs) Handles ckb_rss_MatchEpisodes.CheckedChanged
        writeLineTextFile(fileConfig, 15, sender.checked.ToString.ToLower)
    End Sub

    Private Sub ckb_RSSplaySound_CheckedChanged(sender As Object, e As EventArgs) Handles ckb_RSSplaySound.CheckedChanged
        writeLineTextFile(fileConfig, 24, sender.checked.ToString.ToLower)
    End Sub


    Private Sub ckb_element1_run_CheckedChanged(sender As Object, e As EventArgs) Handles ckb_element1_run.CheckedChanged
        writeLineTextFile(fileConfig, 18, sender.checked.ToString.ToLower)
    End Sub

    Private Sub ckb_element1_save_CheckedChanged(sender As Object, e As EventArgs) Handles ckb_element1_save.CheckedChanged
        writeLineTextFile(fileConfig, 19, sender.checked.ToString.ToLower)
    End Sub

    Private Sub ckb_element1_saveRun_CheckedChanged(sender As Object, e As EventArgs) Handles ckb_element1_saveRun.CheckedChanged
        writeLineTextFile(fileConfig, 20, sender.checked.ToString.ToLower)
    End Sub

    Private Sub ckb_element2_run_CheckedChanged(sender As Object, e As EventArgs) Handles ckb_element2_run.CheckedChanged
        writeLineTextFile(fileConfig, 21, sender.checked.ToString.ToLower)
    End Sub

    Private Sub ckb_element2_save_CheckedChanged(sender As Object, e As EventArgs) Handles ckb_element2_save.CheckedChanged
        writeLineTextFile(fileConfig, 22, sender.checked.ToString.ToLower)
    End Sub

    Private Sub ckb_element2_saveRun_CheckedChanged(sender As Object, e As EventArgs) Handles ckb_element2_saveRun.CheckedChanged
        writeLineTextFile(fileConfig, 23, sender.checked.ToString.ToLower)
    End Sub


    Private Sub ckb_attributesRss_CheckedChanged(sender As Object, e As EventArgs) Handles ckb_attributesRss.CheckedChanged
        writeLineTextFile(fileConfig, 11, sender.checked.ToString.ToLower)
    End Sub

    Private Sub ckb_attribute1_run_CheckedChanged(sender As Object, e As EventArgs) Handles ckb_attribute1_run.CheckedChanged
        writeLineTextFile(fileConfig, 50, sender.checked.ToString.ToLower)
    End Sub

    Private Sub ckb_attribute1_save_CheckedChanged(sender As Object, e As EventArgs) Handles ckb_attribute1_save.CheckedChanged
        writeLineTextFile(fileConfig, 51, sender.checked.ToString.ToLower)
    End Sub

    Private Sub ckb_attribute1_saveRun_CheckedChanged(sender As Object, e As EventArgs) Handles ckb_attribute1_saveRun.CheckedChanged
        writeLineTextFile(fileConfig, 52, sender.checked.ToString.ToLower)
    End Sub

    Private Sub ckb_attribute2_run_CheckedChanged(sender As Object, e As EventArgs) Handles ckb_attribute2_run.CheckedChanged
        writeLineTextFile(fileConfig, 53, sender.checked.ToString.ToLower)
    End Sub

    Private Sub ckb_attribute2_save_CheckedChanged(sender As Object, e As EventArgs) Handles ckb_attribute2_save.CheckedChanged
        writeLineTextFile(fileConfig, 54, sender.checked.ToString.ToLower)
    End Sub

    Private Sub ckb_attribute2_saveRun_CheckedChanged(sender As Object, e As EventArgs) Handles ckb_attribute2_saveRun.CheckedChanged
        writeLineTextFile(fileConfig, 55, sender.checked.ToString.ToLower)
    End Sub

    Private Sub ckb_rssNewsActive_CheckedChanged(sender As Object, e As EventArgs) Handles ckb_rssNewsActive.CheckedChanged
        writeLineTextFile(fileConfig, 31, sender.checked.ToString.ToLower)
        pnl_rssNews.Enabled = sender.checked
        If Not tb_rssNewsUpdateTime.Text = "" Then
            ' For example, "30" minutes gives 1,800,000 ms. Text that is not a whole number makes
            ' CInt throw.
            frm_main.tmr_rssGetFeedNews.Interval = 60000 * CInt(tb_rssNewsUpdateTime.Text)
        End If
        frm_main.tmr_rssGetFeedNews.Enabled = sender.checked
    End Sub

    Private Sub lbl_rssNewsSaveSetting_Click(sender As Object, e As EventArgs) Handles lbl_rssNewsSaveSetting.Click
        ' A time that is not a positive whole number goes back to the saved one.
        Dim minutes As Integer
        If Not Integer.TryParse(tb_rssNewsUpdateTime.Text, minutes) OrElse minutes < 1 Then tb_rssNewsUpdateTime.Text = readLineTextFile(fileConfig, 33)
        ' Only the URL and the interval are saved here. Other news options are edited in
        ' formRssNewsConfig.
        writeLineTextFile(fileConfig, 32, tb_rssNewsUrl.Text)
        writeLineTextFile(fileConfig, 33, tb_rssNewsUpdateTime.Text)
        MsgBox(readLineTextFile(langPath, 67))
        ' The saved message appears before the timer is changed. The same minutes-to-milliseconds
        ' rule as the series feed applies here.
        If ckb_rssNewsActive.Checked And Not tb_rssNewsUpdateTime.Text = "" Then
            frm_main.tmr_rssGetFeedNews.Interval = CInt(tb_rssNewsUpdateTime.Text) * 60000
            frm_main.tmr_rssGetFeedNews.Enabled = True
        End If

    End Sub

    Private Sub lbl_rssNewsAdvanced_Click(sender As Object, e As EventArgs) Handles lbl_rssNewsAdvanced.Click
        ' Opens modally, so the options form waits until that dialog closes.
        formRssNewsConfig.ShowDialog()
    End Sub

    Private Sub bt_fSystemPath_Click(sender As Object, e As EventArgs) Handles bt_fSystemPath.Click
        Dim fbd As New FolderBrowserDialog
        If fbd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            tb_fSystemPath.Text = fbd.SelectedPath
            writeLineTextFile(fileConfig, 64, fbd.SelectedPath)
        End If

    End Sub

    Private Sub ckb_fSystemMonitor_CheckedChanged(sender As Object, e As EventArgs) Handles ckb_fSystemMonitor.CheckedChanged
        writeLineTextFile(fileConfig, 62, sender.checked.ToString.ToLower)
        frm_main.tmr_fSystemMonitor.Enabled = sender.checked.ToString.ToLower
    End Sub

    Private Sub ckb_fSystemMatchSound_CheckedChanged(sender As Object, e As EventArgs) Handles ckb_fSystemMatchSound.CheckedChanged
        writeLineTextFile(fileConfig, 63, sender.checked.ToString.ToLower)
    End Sub

    ''' <summary>
    ''' This handler does nothing. The separation text is saved only by bt_saveAllMediaFiles_Click.
    ''' </summary>
    Private Sub tb_fSystemSeparation_TextChanged(sender As Object, e As EventArgs) Handles tb_fSystemSeparation.TextChanged

    End Sub

    ''' <summary>
    ''' Saves all media monitoring text fields and substitutes defaults for an empty path, an empty
    ''' type list or invalid minutes. It then applies the minutes to frm_main.tmr_fSystemMonitor.
    ''' </summary>
    Private Sub bt_saveAllMediaFiles_Click(sender As Object, e As EventArgs) Handles bt_saveAllMediaFiles.Click
        ' An empty path falls back to the application folder, and that value is also put back in
        ' the box.
        If tb_fSystemPath.Text = "" Then
            writeLineTextFile(fileConfig, 64, Application.StartupPath)
            tb_fSystemPath.Text = Application.StartupPath
        Else : writeLineTextFile(fileConfig, 64, tb_fSystemPath.Text)
        End If
        ' The separation text is saved exactly as typed, even when it is empty.
        writeLineTextFile(fileConfig, 65, tb_fSystemSeparation.Text)
        ' An empty type list is saved as "avi".
        If tb_fSystemTypes.Text = "" Then
            writeLineTextFile(fileConfig, 61, "avi")
        Else : writeLineTextFile(fileConfig, 61, tb_fSystemTypes.Text)
        End If
        Dim min As Integer
        ' Values from 1 to 4 only show a warning and are still saved. Non-integer input, zero or a
        ' negative value is replaced by "60" both on disk and in the box.
        If Integer.TryParse(tb_fSystemMin.Text, min) AndAlso min > 0 Then
            ' For example, "3" shows message 97 but is still saved as "3", which gives a 180,000
            ' ms interval.
            If min < 5 Then
                MsgBox(readLineTextFile(langPath, 97))
            End If
            writeLineTextFile(fileConfig, 25, tb_fSystemMin.Text)
        Else : writeLineTextFile(fileConfig, 25, "60")
            tb_fSystemMin.Text = "60"
        End If
        ' The text is coerced to a number, e.g. "60" gives 3,600,000 ms. Interval is set even when
        ' monitoring is off.
        frm_main.tmr_fSystemMonitor.Interval = tb_fSystemMin.Text * 60000

    End Sub
End Class
