Public Class frm_serieConfig
    Private Sub frm_serieConfig_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.BackColor = theme_middleView_backColor
        Me.ForeColor = theme_middleView_bt_textColor

        Me.Text = readLineTextFile(langPath, 87) 'serie config

        Dim serieObj As Serie
        ' Me.Controls holds only the form's direct children, so controls nested inside containers
        ' are not reached by this loop; the two checkboxes below are themed separately.
        For Each ctrl In Me.Controls
            ctrl.backColor = theme_middleView_bt_backColor
            ctrl.ForeColor = theme_middleView_bt_textColor
        Next
        ckb_showRssNotification.BackColor = theme_middleView_bt_backColor
        ckb_showRssNotification.ForeColor = theme_middleView_bt_textColor
        ckb_overrideSaveRun.BackColor = theme_middleView_bt_backColor
        ckb_overrideSaveRun.ForeColor = theme_middleView_bt_textColor

        ' The record supplies the comments text, and the config supplies the flags and keyword
        ' strings.
        serieObj = getSerie(selectedSerieId)

        Dim serieConfig As serieConfig = getSerieConfig(selectedSerieId)

        ' Assigning Checked raises CheckedChanged whenever the value actually changes, so loading
        ' can run the handlers below, which write the loaded value back to the same config line.
        ' The panel's Enabled state is kept in step with the follow flag.
        If serieConfig.followRss = True Then
            ckb_followRss.Checked = True
            pnl_rssConfig.Enabled = True
        Else
            ckb_followRss.Checked = False
            pnl_rssConfig.Enabled = False
        End If

        If serieConfig.showRssNotification = True Then
            ckb_showRssNotification.Checked = True
        Else
            ckb_showRssNotification.Checked = False
        End If
        If serieConfig.overrideSaveAndRun = True Then
            ckb_overrideSaveRun.Checked = True
        Else
            ckb_overrideSaveRun.Checked = False
        End If

        tb_keywordsRss.Text = serieConfig.RssKeywords
        tb_notKeywordsRss.Text = serieConfig.RssNotKeywords

        rtb_serieComments.Clear()
        rtb_serieComments.Text = serieObj.comments

        ' Captions come from the language file by line index, so the order of lines in that file
        ' must stay fixed.
        ckb_followRss.Text = readLineTextFile(langPath, 50)
        ckb_showRssNotification.Text = readLineTextFile(langPath, 51)

        lbl_rssKeywords.Text = readLineTextFile(langPath, 53)
        lbl_rssNotKeywords.Text = readLineTextFile(langPath, 54)
        lbl_SaveSerieRSS.Text = readLineTextFile(langPath, 59)
        lbl_editLink1.Text = readLineTextFile(langPath, 19) & " 1"
        lbl_editLink2.Text = readLineTextFile(langPath, 19) & " 2"
        lbl_serieComments.Text = readLineTextFile(langPath, 101) & ":"
        lbl_saveComments.Text = readLineTextFile(langPath, 59)
        ckb_overrideSaveRun.Text = readLineTextFile(langPath, 124)

    End Sub

    Private Sub lbl_SaveSerieRSS_Click(sender As Object, e As EventArgs) Handles lbl_SaveSerieRSS.Click
        Dim serieConfig As serieConfig = getSerieConfig(selectedSerieId)

        If Not IsNothing(tb_keywordsRss.Text) Then
            writeLineTextFile(serieConfig.serieConfigFile, 4, tb_keywordsRss.Text)
        Else
            writeLineTextFile(serieConfig.serieConfigFile, 4, "")
        End If

        If Not IsNothing(tb_notKeywordsRss.Text) Then
            writeLineTextFile(serieConfig.serieConfigFile, 5, tb_notKeywordsRss.Text)
        Else
            writeLineTextFile(serieConfig.serieConfigFile, 5, "")
        End If
        ' Confirms the save with a localized message.
        MsgBox(readLineTextFile(langPath, 67))
    End Sub

    Private Sub ckb_serieArchived_CheckedChanged(sender As Object, e As EventArgs)
        If selectedSerieId = 0 Then
        Else
            Dim SerieObj As Serie = getSerie(selectedSerieId)
            If sender.checked = True Then
                SerieObj.arquived = "true"
            Else
                SerieObj.arquived = "false"
            End If
            writeSerieToXml(SerieObj)
        End If
    End Sub

    Private Sub ckb_followRss_CheckedChanged(sender As Object, e As EventArgs) Handles ckb_followRss.CheckedChanged
        If selectedSerieId = 0 Then
        Else
            Dim serieConfig As serieConfig = getSerieConfig(selectedSerieId)
            If sender.checked = True Then
                writeLineTextFile(serieConfig.serieConfigFile, 1, "true")
                pnl_rssConfig.Enabled = True
            Else
                writeLineTextFile(serieConfig.serieConfigFile, 1, "false")
                pnl_rssConfig.Enabled = False
            End If
        End If
    End Sub

    Private Sub ckb_showRssNotification_CheckedChanged(sender As Object, e As EventArgs) Handles ckb_showRssNotification.CheckedChanged
        If selectedSerieId = 0 Then
        Else
            Dim serieConfig As serieConfig = getSerieConfig(selectedSerieId)
            If sender.checked = True Then
                writeLineTextFile(serieConfig.serieConfigFile, 2, "true")
            Else
                writeLineTextFile(serieConfig.serieConfigFile, 2, "false")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Prompts with the current link as the default, so it can be edited in place. If both the
    ''' input and the stored link are empty, an error is shown. If the input is empty but a link
    ''' already exists (for example after Cancel, which makes InputBox return ""), nothing is saved.
    ''' </summary>
    Private Sub lbl_editLink1_Click(sender As Object, e As EventArgs) Handles lbl_editLink1.Click
        If Not selectedSerieId = "" Then
            Dim serieObj As Serie = getSerie(selectedSerieId)
            Dim userInput As String = InputBox(readLineTextFile(Application.StartupPath & "\data\lang\" & readLineTextFile(fileConfig, 1) & ".txt", 33), "Link1", serieObj.userLink1)
            If userInput = "" And serieObj.userLink1 = "" Then
                showError("999", "Please insert a valid link!")
            Else
                If Not userInput = "" Then
                    Dim setStart As Boolean = False
                    If userInput.Contains("https://") Then
                        setStart = True
                        serieObj.userLink1 = userInput
                    Else
                        If userInput.Contains("http") And Not setStart = True Then
                            serieObj.userLink1 = userInput
                        Else
                            serieObj.userLink1 = "http://" & userInput
                        End If
                    End If
                    writeSerieToXml(serieObj)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same flow as the first link handler, applied to userLink2.
    ''' </summary>
    Private Sub lbl_editLink2_Click(sender As Object, e As EventArgs) Handles lbl_editLink2.Click
        If Not selectedSerieId = "" Then
            Dim serieObj As Serie = getSerie(selectedSerieId)
            Dim userInput As String = InputBox(readLineTextFile(Application.StartupPath & "\data\lang\" & readLineTextFile(fileConfig, 1) & ".txt", 33), "Link2", serieObj.userLink2)
            If userInput = "" And serieObj.userLink2 = "" Then
                showError("999", "Please insert a valid link!")
            Else
                If Not userInput = "" Then
                    Dim setStart As Boolean = False
                    If userInput.Contains("https://") Then
                        setStart = True
                        serieObj.userLink2 = userInput
                    Else
                        If userInput.Contains("http") And Not setStart = True Then
                            serieObj.userLink2 = userInput
                        Else
                            serieObj.userLink2 = "http://" & userInput
                        End If
                    End If
                    writeSerieToXml(serieObj)
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Saves the edited comments into the serie record. The main form's comments box is then
    ''' refreshed as well, with the localized label and ": " in front of the text.
    ''' </summary>
    Private Sub lbl_saveComments_Click(sender As Object, e As EventArgs) Handles lbl_saveComments.Click
        Dim serieObj As Serie
        serieObj = getSerie(selectedSerieId)
        serieObj.comments = rtb_serieComments.Text
        writeSerieToXml(serieObj)
        frm_main.tbl_serieActorsImages.rtb_serieComments.Text = readLineTextFile(langPath, 101) & ": " & serieObj.comments
        MsgBox(readLineTextFile(langPath, 67)) 'gravado com sucesso


    End Sub

    ''' <summary>
    ''' One handler serves all four clickable labels, so the hover effect is the same on each.
    ''' </summary>
    Private Sub lbl_SaveSerieRSS_MouseHover(sender As Object, e As EventArgs) Handles lbl_SaveSerieRSS.MouseHover, lbl_editLink1.MouseHover, lbl_editLink2.MouseHover, lbl_saveComments.MouseHover
        lb_MouseHover(sender, e)
    End Sub

    Private Sub lbl_SaveSerieRSS_MouseLeave(sender As Object, e As EventArgs) Handles lbl_SaveSerieRSS.MouseLeave, lbl_editLink2.MouseLeave, lbl_editLink1.MouseLeave, lbl_saveComments.MouseLeave
        lb_MouseLeave(sender, e)
    End Sub

    Private Sub ckb_overrideSaveRun_CheckedChanged(sender As Object, e As EventArgs) Handles ckb_overrideSaveRun.CheckedChanged
        If selectedSerieId = 0 Then
        Else
            Dim serieConfig As serieConfig = getSerieConfig(selectedSerieId)
            If sender.checked = True Then
                writeLineTextFile(serieConfig.serieConfigFile, 3, "true")
            Else
                writeLineTextFile(serieConfig.serieConfigFile, 3, "false")
            End If
        End If
    End Sub
End Class
