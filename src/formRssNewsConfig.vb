''' <summary>
''' Edits the RSS news lines of the config that the options dialog leaves out: 34 notification, 35
''' items path, 36 and 37 namespace, 38 elements, 39 to 42 page and image sizes, 43 use sizes.
''' </summary>
Public Class formRssNewsConfig
    Private Sub formRssNewsConfig_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Any text other than true, in any case, leaves the box unchecked; the save writes
        ' lowercase true or false back, so a round trip normalises the line.
        ckb_showRssNotification.Checked = readLineTextFile(fileConfig, 34).ToLower = "true"
        tb_rssNewsChannel.Text = readLineTextFile(fileConfig, 35)
        tb_rssNewsNameSpace.Text = readLineTextFile(fileConfig, 36)
        tb_rssNewsNameSpaceLink.Text = readLineTextFile(fileConfig, 37)
        tb_rssNewsElements.Text = readLineTextFile(fileConfig, 38)
        tb_bodyWidth.Text = readLineTextFile(fileConfig, 39)
        tb_bodyHeight.Text = readLineTextFile(fileConfig, 40)
        tb_imgWidth.Text = readLineTextFile(fileConfig, 41)
        tb_imgHeight.Text = readLineTextFile(fileConfig, 42)
        ckb_useStyle.Checked = readLineTextFile(fileConfig, 43).ToLower = "true"
        ' The button caption comes from the language file rather than the config.
        bt_saveRssNewsConfig.Text = readLineTextFile(langPath, 59)
    End Sub

    ''' <summary>
    ''' Each box is written back exactly as typed, so nothing here checks that the sizes are
    ''' numbers.
    ''' </summary>
    Private Sub bt_saveRssNewsConfig_Click(sender As Object, e As EventArgs) Handles bt_saveRssNewsConfig.Click
        writeLineTextFile(fileConfig, 34, ckb_showRssNotification.Checked.ToString.ToLower)
        writeLineTextFile(fileConfig, 35, tb_rssNewsChannel.Text)
        writeLineTextFile(fileConfig, 36, tb_rssNewsNameSpace.Text)
        writeLineTextFile(fileConfig, 37, tb_rssNewsNameSpaceLink.Text)
        writeLineTextFile(fileConfig, 38, tb_rssNewsElements.Text)
        writeLineTextFile(fileConfig, 39, tb_bodyWidth.Text)
        writeLineTextFile(fileConfig, 40, tb_bodyHeight.Text)
        writeLineTextFile(fileConfig, 41, tb_imgWidth.Text)
        writeLineTextFile(fileConfig, 42, tb_imgHeight.Text)
        writeLineTextFile(fileConfig, 43, ckb_useStyle.Checked.ToString.ToLower)
        MsgBox(readLineTextFile(langPath, 67))
    End Sub
End Class
