<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formOptions
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formOptions))
        Me.tab_options = New System.Windows.Forms.TabControl()
        Me.tab_general = New System.Windows.Forms.TabPage()
        Me.ckb_checkForUpdates = New System.Windows.Forms.CheckBox()
        Me.cb_updateHours = New System.Windows.Forms.ComboBox()
        Me.lbl_hh = New System.Windows.Forms.Label()
        Me.lbl_theme = New System.Windows.Forms.Label()
        Me.cb_theme = New System.Windows.Forms.ComboBox()
        Me.bt_overrideLastUpdate = New System.Windows.Forms.Button()
        Me.lbl_overrideText = New System.Windows.Forms.Label()
        Me.bt_colorPicker = New System.Windows.Forms.Button()
        Me.ckb_seeUpdatedSeries = New System.Windows.Forms.CheckBox()
        Me.ckb_checkSONews = New System.Windows.Forms.CheckBox()
        Me.lbl_language = New System.Windows.Forms.Label()
        Me.cb_language = New System.Windows.Forms.ComboBox()
        Me.ckb_changeImages = New System.Windows.Forms.CheckBox()
        Me.ckb_updateHours = New System.Windows.Forms.CheckBox()
        Me.ckb_getInternetImg = New System.Windows.Forms.CheckBox()
        Me.ckb_minimizeToTray = New System.Windows.Forms.CheckBox()
        Me.lbl_aboutSO = New System.Windows.Forms.Label()
        Me.lbl_telroLorSoftware = New System.Windows.Forms.Label()
        Me.tab_rssSeriesOptions = New System.Windows.Forms.TabPage()
        Me.ckb_rssActive = New System.Windows.Forms.CheckBox()
        Me.pnl_rssSeries = New System.Windows.Forms.Panel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.tb_elementToMatch = New System.Windows.Forms.TextBox()
        Me.tb_rssSeparationChar = New System.Windows.Forms.TextBox()
        Me.ckb_rss_MatchEpisodes = New System.Windows.Forms.CheckBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ckb_attribute2_save = New System.Windows.Forms.CheckBox()
        Me.tb_attribute2_id = New System.Windows.Forms.TextBox()
        Me.tb_attribute2_path = New System.Windows.Forms.TextBox()
        Me.ckb_attribute2_saveRun = New System.Windows.Forms.CheckBox()
        Me.ckb_attribute2_run = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.tb_rssNameSpace = New System.Windows.Forms.TextBox()
        Me.lbl_2 = New System.Windows.Forms.Label()
        Me.tb_rssNameSpaceLink = New System.Windows.Forms.TextBox()
        Me.lbl_3 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ckb_element2_run = New System.Windows.Forms.CheckBox()
        Me.ckb_element2_saveRun = New System.Windows.Forms.CheckBox()
        Me.ckb_element2_save = New System.Windows.Forms.CheckBox()
        Me.tb_element2_id = New System.Windows.Forms.TextBox()
        Me.tb_element2_path = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ckb_attribute1_save = New System.Windows.Forms.CheckBox()
        Me.ckb_attribute1_saveRun = New System.Windows.Forms.CheckBox()
        Me.ckb_attribute1_run = New System.Windows.Forms.CheckBox()
        Me.tb_attribute1_id = New System.Windows.Forms.TextBox()
        Me.tb_attribute1_path = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ckb_element1_run = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ckb_element1_saveRun = New System.Windows.Forms.CheckBox()
        Me.ckb_element1_save = New System.Windows.Forms.CheckBox()
        Me.tb_element1_id = New System.Windows.Forms.TextBox()
        Me.tb_element1_path = New System.Windows.Forms.TextBox()
        Me.lbl_rssUrl = New System.Windows.Forms.Label()
        Me.ckb_attributesRss = New System.Windows.Forms.CheckBox()
        Me.lbl_rssChannel = New System.Windows.Forms.Label()
        Me.lbl_rssUpdateTime = New System.Windows.Forms.Label()
        Me.tb_attributeToMatch = New System.Windows.Forms.TextBox()
        Me.tb_rssUpdateTime = New System.Windows.Forms.TextBox()
        Me.tb_rssUrl = New System.Windows.Forms.TextBox()
        Me.tb_rssChannel = New System.Windows.Forms.TextBox()
        Me.ckb_RSSplaySound = New System.Windows.Forms.CheckBox()
        Me.bt_rssAutoUpdate = New System.Windows.Forms.Button()
        Me.lbl_rssSaveSettings = New System.Windows.Forms.Button()
        Me.tab_rssNews = New System.Windows.Forms.TabPage()
        Me.pnl_rssNews = New System.Windows.Forms.Panel()
        Me.lbl_rssNewsSaveSetting = New System.Windows.Forms.Button()
        Me.lbl_rssNewsAdvanced = New System.Windows.Forms.Button()
        Me.tb_rssNewsUpdateTime = New System.Windows.Forms.TextBox()
        Me.lbl_rssNewsUrl = New System.Windows.Forms.Label()
        Me.tb_rssNewsUrl = New System.Windows.Forms.TextBox()
        Me.lbl_rssNewsUpdateTime = New System.Windows.Forms.Label()
        Me.ckb_rssNewsActive = New System.Windows.Forms.CheckBox()
        Me.tab_fileSystem = New System.Windows.Forms.TabPage()
        Me.bt_saveAllMediaFiles = New System.Windows.Forms.Button()
        Me.tb_fSystemMin = New System.Windows.Forms.TextBox()
        Me.lbl_fSystemMin = New System.Windows.Forms.Label()
        Me.lbl_fSystemTypes = New System.Windows.Forms.Label()
        Me.tb_fSystemTypes = New System.Windows.Forms.TextBox()
        Me.ckb_fSystemMonitor = New System.Windows.Forms.CheckBox()
        Me.ckb_fSystemMatchSound = New System.Windows.Forms.CheckBox()
        Me.lbl_fSystemSeparation = New System.Windows.Forms.Label()
        Me.tb_fSystemSeparation = New System.Windows.Forms.TextBox()
        Me.bt_fSystemPath = New System.Windows.Forms.Button()
        Me.tb_fSystemPath = New System.Windows.Forms.TextBox()
        Me.tab_options.SuspendLayout()
        Me.tab_general.SuspendLayout()
        Me.tab_rssSeriesOptions.SuspendLayout()
        Me.pnl_rssSeries.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.tab_rssNews.SuspendLayout()
        Me.pnl_rssNews.SuspendLayout()
        Me.tab_fileSystem.SuspendLayout()
        Me.SuspendLayout()
        '
        'tab_options
        '
        Me.tab_options.Controls.Add(Me.tab_general)
        Me.tab_options.Controls.Add(Me.tab_rssSeriesOptions)
        Me.tab_options.Controls.Add(Me.tab_rssNews)
        Me.tab_options.Controls.Add(Me.tab_fileSystem)
        Me.tab_options.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tab_options.Location = New System.Drawing.Point(0, 0)
        Me.tab_options.Name = "tab_options"
        Me.tab_options.SelectedIndex = 0
        Me.tab_options.Size = New System.Drawing.Size(978, 472)
        Me.tab_options.TabIndex = 45
        '
        'tab_general
        '
        Me.tab_general.Controls.Add(Me.ckb_checkForUpdates)
        Me.tab_general.Controls.Add(Me.cb_updateHours)
        Me.tab_general.Controls.Add(Me.lbl_hh)
        Me.tab_general.Controls.Add(Me.lbl_theme)
        Me.tab_general.Controls.Add(Me.cb_theme)
        Me.tab_general.Controls.Add(Me.bt_overrideLastUpdate)
        Me.tab_general.Controls.Add(Me.lbl_overrideText)
        Me.tab_general.Controls.Add(Me.bt_colorPicker)
        Me.tab_general.Controls.Add(Me.ckb_seeUpdatedSeries)
        Me.tab_general.Controls.Add(Me.ckb_checkSONews)
        Me.tab_general.Controls.Add(Me.lbl_language)
        Me.tab_general.Controls.Add(Me.cb_language)
        Me.tab_general.Controls.Add(Me.ckb_changeImages)
        Me.tab_general.Controls.Add(Me.ckb_updateHours)
        Me.tab_general.Controls.Add(Me.ckb_getInternetImg)
        Me.tab_general.Controls.Add(Me.ckb_minimizeToTray)
        Me.tab_general.Controls.Add(Me.lbl_aboutSO)
        Me.tab_general.Controls.Add(Me.lbl_telroLorSoftware)
        Me.tab_general.Location = New System.Drawing.Point(4, 25)
        Me.tab_general.Name = "tab_general"
        Me.tab_general.Padding = New System.Windows.Forms.Padding(3)
        Me.tab_general.Size = New System.Drawing.Size(970, 443)
        Me.tab_general.TabIndex = 0
        Me.tab_general.Text = "General"
        Me.tab_general.UseVisualStyleBackColor = True
        '
        'ckb_checkForUpdates
        '
        Me.ckb_checkForUpdates.BackColor = System.Drawing.Color.Transparent
        Me.ckb_checkForUpdates.Location = New System.Drawing.Point(337, 93)
        Me.ckb_checkForUpdates.Margin = New System.Windows.Forms.Padding(4)
        Me.ckb_checkForUpdates.Name = "ckb_checkForUpdates"
        Me.ckb_checkForUpdates.Size = New System.Drawing.Size(301, 25)
        Me.ckb_checkForUpdates.TabIndex = 57
        Me.ckb_checkForUpdates.Text = "Check for SO Updates"
        Me.ckb_checkForUpdates.UseVisualStyleBackColor = False
        '
        'cb_updateHours
        '
        Me.cb_updateHours.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cb_updateHours.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_updateHours.FormattingEnabled = True
        Me.cb_updateHours.Location = New System.Drawing.Point(337, 32)
        Me.cb_updateHours.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.cb_updateHours.Name = "cb_updateHours"
        Me.cb_updateHours.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cb_updateHours.Size = New System.Drawing.Size(100, 24)
        Me.cb_updateHours.TabIndex = 55
        '
        'lbl_hh
        '
        Me.lbl_hh.BackColor = System.Drawing.Color.Transparent
        Me.lbl_hh.Location = New System.Drawing.Point(444, 34)
        Me.lbl_hh.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_hh.Name = "lbl_hh"
        Me.lbl_hh.Size = New System.Drawing.Size(31, 18)
        Me.lbl_hh.TabIndex = 56
        Me.lbl_hh.Text = "HH"
        Me.lbl_hh.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_theme
        '
        Me.lbl_theme.BackColor = System.Drawing.Color.Transparent
        Me.lbl_theme.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_theme.Location = New System.Drawing.Point(4, 60)
        Me.lbl_theme.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_theme.Name = "lbl_theme"
        Me.lbl_theme.Size = New System.Drawing.Size(301, 25)
        Me.lbl_theme.TabIndex = 39
        Me.lbl_theme.Text = "Theme"
        Me.lbl_theme.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cb_theme
        '
        Me.cb_theme.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cb_theme.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_theme.FormattingEnabled = True
        Me.cb_theme.Location = New System.Drawing.Point(4, 89)
        Me.cb_theme.Margin = New System.Windows.Forms.Padding(4)
        Me.cb_theme.Name = "cb_theme"
        Me.cb_theme.Size = New System.Drawing.Size(301, 24)
        Me.cb_theme.TabIndex = 40
        '
        'bt_overrideLastUpdate
        '
        Me.bt_overrideLastUpdate.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bt_overrideLastUpdate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_overrideLastUpdate.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.bt_overrideLastUpdate.Location = New System.Drawing.Point(7, 405)
        Me.bt_overrideLastUpdate.Margin = New System.Windows.Forms.Padding(4)
        Me.bt_overrideLastUpdate.Name = "bt_overrideLastUpdate"
        Me.bt_overrideLastUpdate.Size = New System.Drawing.Size(954, 34)
        Me.bt_overrideLastUpdate.TabIndex = 53
        Me.bt_overrideLastUpdate.Text = "override"
        Me.bt_overrideLastUpdate.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bt_overrideLastUpdate.UseVisualStyleBackColor = True
        '
        'lbl_overrideText
        '
        Me.lbl_overrideText.BackColor = System.Drawing.Color.Transparent
        Me.lbl_overrideText.Location = New System.Drawing.Point(4, 367)
        Me.lbl_overrideText.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_overrideText.Name = "lbl_overrideText"
        Me.lbl_overrideText.Size = New System.Drawing.Size(957, 34)
        Me.lbl_overrideText.TabIndex = 41
        Me.lbl_overrideText.Text = "Click this button once when upgrading from SO3. This will override the last updat" &
    "e for the series and episodes so they're all updated once to grab all the necess" &
    "ary information for SO 5"
        '
        'bt_colorPicker
        '
        Me.bt_colorPicker.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bt_colorPicker.BackColor = System.Drawing.Color.Transparent
        Me.bt_colorPicker.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_colorPicker.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.bt_colorPicker.Location = New System.Drawing.Point(4, 117)
        Me.bt_colorPicker.Margin = New System.Windows.Forms.Padding(4)
        Me.bt_colorPicker.Name = "bt_colorPicker"
        Me.bt_colorPicker.Size = New System.Drawing.Size(301, 30)
        Me.bt_colorPicker.TabIndex = 52
        Me.bt_colorPicker.Text = "Color Picker"
        Me.bt_colorPicker.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bt_colorPicker.UseVisualStyleBackColor = False
        '
        'ckb_seeUpdatedSeries
        '
        Me.ckb_seeUpdatedSeries.BackColor = System.Drawing.Color.Transparent
        Me.ckb_seeUpdatedSeries.Location = New System.Drawing.Point(337, 60)
        Me.ckb_seeUpdatedSeries.Margin = New System.Windows.Forms.Padding(4)
        Me.ckb_seeUpdatedSeries.Name = "ckb_seeUpdatedSeries"
        Me.ckb_seeUpdatedSeries.Size = New System.Drawing.Size(301, 25)
        Me.ckb_seeUpdatedSeries.TabIndex = 43
        Me.ckb_seeUpdatedSeries.Text = "See Updated Series after updating"
        Me.ckb_seeUpdatedSeries.UseVisualStyleBackColor = False
        '
        'ckb_checkSONews
        '
        Me.ckb_checkSONews.BackColor = System.Drawing.Color.Transparent
        Me.ckb_checkSONews.Location = New System.Drawing.Point(337, 126)
        Me.ckb_checkSONews.Margin = New System.Windows.Forms.Padding(4)
        Me.ckb_checkSONews.Name = "ckb_checkSONews"
        Me.ckb_checkSONews.Size = New System.Drawing.Size(301, 25)
        Me.ckb_checkSONews.TabIndex = 51
        Me.ckb_checkSONews.Text = "Check for SO News"
        Me.ckb_checkSONews.UseVisualStyleBackColor = False
        '
        'lbl_language
        '
        Me.lbl_language.BackColor = System.Drawing.Color.Transparent
        Me.lbl_language.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_language.Location = New System.Drawing.Point(4, 3)
        Me.lbl_language.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_language.Name = "lbl_language"
        Me.lbl_language.Size = New System.Drawing.Size(301, 25)
        Me.lbl_language.TabIndex = 44
        Me.lbl_language.Text = "Language"
        Me.lbl_language.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cb_language
        '
        Me.cb_language.BackColor = System.Drawing.SystemColors.ControlLight
        Me.cb_language.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cb_language.FormattingEnabled = True
        Me.cb_language.Location = New System.Drawing.Point(4, 32)
        Me.cb_language.Margin = New System.Windows.Forms.Padding(4)
        Me.cb_language.Name = "cb_language"
        Me.cb_language.Size = New System.Drawing.Size(301, 24)
        Me.cb_language.TabIndex = 45
        '
        'ckb_changeImages
        '
        Me.ckb_changeImages.BackColor = System.Drawing.Color.Transparent
        Me.ckb_changeImages.Location = New System.Drawing.Point(337, 180)
        Me.ckb_changeImages.Margin = New System.Windows.Forms.Padding(4)
        Me.ckb_changeImages.Name = "ckb_changeImages"
        Me.ckb_changeImages.Size = New System.Drawing.Size(301, 25)
        Me.ckb_changeImages.TabIndex = 49
        Me.ckb_changeImages.Text = "Auto switch available images"
        Me.ckb_changeImages.UseVisualStyleBackColor = False
        '
        'ckb_updateHours
        '
        Me.ckb_updateHours.BackColor = System.Drawing.Color.Transparent
        Me.ckb_updateHours.Location = New System.Drawing.Point(337, 3)
        Me.ckb_updateHours.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ckb_updateHours.Name = "ckb_updateHours"
        Me.ckb_updateHours.Size = New System.Drawing.Size(301, 25)
        Me.ckb_updateHours.TabIndex = 46
        Me.ckb_updateHours.Text = "Update Hours"
        Me.ckb_updateHours.UseVisualStyleBackColor = False
        '
        'ckb_getInternetImg
        '
        Me.ckb_getInternetImg.BackColor = System.Drawing.Color.Transparent
        Me.ckb_getInternetImg.Location = New System.Drawing.Point(337, 153)
        Me.ckb_getInternetImg.Margin = New System.Windows.Forms.Padding(4)
        Me.ckb_getInternetImg.Name = "ckb_getInternetImg"
        Me.ckb_getInternetImg.Size = New System.Drawing.Size(301, 25)
        Me.ckb_getInternetImg.TabIndex = 48
        Me.ckb_getInternetImg.Text = "Get Internet Images"
        Me.ckb_getInternetImg.UseVisualStyleBackColor = False
        '
        'ckb_minimizeToTray
        '
        Me.ckb_minimizeToTray.BackColor = System.Drawing.Color.Transparent
        Me.ckb_minimizeToTray.Location = New System.Drawing.Point(4, 153)
        Me.ckb_minimizeToTray.Margin = New System.Windows.Forms.Padding(4)
        Me.ckb_minimizeToTray.Name = "ckb_minimizeToTray"
        Me.ckb_minimizeToTray.Size = New System.Drawing.Size(301, 25)
        Me.ckb_minimizeToTray.TabIndex = 47
        Me.ckb_minimizeToTray.Text = "Minimize SO to tray"
        Me.ckb_minimizeToTray.UseVisualStyleBackColor = False
        '
        'lbl_aboutSO
        '
        Me.lbl_aboutSO.BackColor = System.Drawing.SystemColors.ControlLight
        Me.lbl_aboutSO.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_aboutSO.Location = New System.Drawing.Point(4, 182)
        Me.lbl_aboutSO.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_aboutSO.Name = "lbl_aboutSO"
        Me.lbl_aboutSO.Size = New System.Drawing.Size(304, 165)
        Me.lbl_aboutSO.TabIndex = 42
        Me.lbl_aboutSO.Text = "About SO 5"
        Me.lbl_aboutSO.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_telroLorSoftware
        '
        Me.lbl_telroLorSoftware.BackColor = System.Drawing.SystemColors.ControlLight
        Me.lbl_telroLorSoftware.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_telroLorSoftware.Location = New System.Drawing.Point(334, 215)
        Me.lbl_telroLorSoftware.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_telroLorSoftware.Name = "lbl_telroLorSoftware"
        Me.lbl_telroLorSoftware.Size = New System.Drawing.Size(304, 132)
        Me.lbl_telroLorSoftware.TabIndex = 50
        Me.lbl_telroLorSoftware.Text = "TelroLor Software"
        Me.lbl_telroLorSoftware.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tab_rssSeriesOptions
        '
        Me.tab_rssSeriesOptions.Controls.Add(Me.ckb_rssActive)
        Me.tab_rssSeriesOptions.Controls.Add(Me.pnl_rssSeries)
        Me.tab_rssSeriesOptions.Controls.Add(Me.ckb_RSSplaySound)
        Me.tab_rssSeriesOptions.Controls.Add(Me.bt_rssAutoUpdate)
        Me.tab_rssSeriesOptions.Controls.Add(Me.lbl_rssSaveSettings)
        Me.tab_rssSeriesOptions.Location = New System.Drawing.Point(4, 25)
        Me.tab_rssSeriesOptions.Name = "tab_rssSeriesOptions"
        Me.tab_rssSeriesOptions.Padding = New System.Windows.Forms.Padding(3)
        Me.tab_rssSeriesOptions.Size = New System.Drawing.Size(970, 443)
        Me.tab_rssSeriesOptions.TabIndex = 1
        Me.tab_rssSeriesOptions.Text = "RSS Series"
        Me.tab_rssSeriesOptions.UseVisualStyleBackColor = True
        '
        'ckb_rssActive
        '
        Me.ckb_rssActive.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ckb_rssActive.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckb_rssActive.Location = New System.Drawing.Point(4, 4)
        Me.ckb_rssActive.Margin = New System.Windows.Forms.Padding(4)
        Me.ckb_rssActive.Name = "ckb_rssActive"
        Me.ckb_rssActive.Size = New System.Drawing.Size(221, 31)
        Me.ckb_rssActive.TabIndex = 46
        Me.ckb_rssActive.Text = "RSS Feed"
        Me.ckb_rssActive.UseVisualStyleBackColor = False
        '
        'pnl_rssSeries
        '
        Me.pnl_rssSeries.Controls.Add(Me.Label12)
        Me.pnl_rssSeries.Controls.Add(Me.Label10)
        Me.pnl_rssSeries.Controls.Add(Me.Label9)
        Me.pnl_rssSeries.Controls.Add(Me.tb_elementToMatch)
        Me.pnl_rssSeries.Controls.Add(Me.tb_rssSeparationChar)
        Me.pnl_rssSeries.Controls.Add(Me.ckb_rss_MatchEpisodes)
        Me.pnl_rssSeries.Controls.Add(Me.GroupBox4)
        Me.pnl_rssSeries.Controls.Add(Me.GroupBox1)
        Me.pnl_rssSeries.Controls.Add(Me.GroupBox5)
        Me.pnl_rssSeries.Controls.Add(Me.GroupBox3)
        Me.pnl_rssSeries.Controls.Add(Me.GroupBox2)
        Me.pnl_rssSeries.Controls.Add(Me.lbl_rssUrl)
        Me.pnl_rssSeries.Controls.Add(Me.ckb_attributesRss)
        Me.pnl_rssSeries.Controls.Add(Me.lbl_rssChannel)
        Me.pnl_rssSeries.Controls.Add(Me.lbl_rssUpdateTime)
        Me.pnl_rssSeries.Controls.Add(Me.tb_attributeToMatch)
        Me.pnl_rssSeries.Controls.Add(Me.tb_rssUpdateTime)
        Me.pnl_rssSeries.Controls.Add(Me.tb_rssUrl)
        Me.pnl_rssSeries.Controls.Add(Me.tb_rssChannel)
        Me.pnl_rssSeries.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnl_rssSeries.Location = New System.Drawing.Point(3, 42)
        Me.pnl_rssSeries.Name = "pnl_rssSeries"
        Me.pnl_rssSeries.Size = New System.Drawing.Size(963, 392)
        Me.pnl_rssSeries.TabIndex = 46
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(3, 131)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(475, 25)
        Me.Label12.TabIndex = 54
        Me.Label12.Text = "Elements to grab and comands:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(3, 95)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(334, 25)
        Me.Label10.TabIndex = 80
        Me.Label10.Text = "Main element to match"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(3, 63)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(394, 22)
        Me.Label9.TabIndex = 79
        Me.Label9.Text = "Separation Char"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tb_elementToMatch
        '
        Me.tb_elementToMatch.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb_elementToMatch.Location = New System.Drawing.Point(345, 98)
        Me.tb_elementToMatch.Margin = New System.Windows.Forms.Padding(4)
        Me.tb_elementToMatch.Name = "tb_elementToMatch"
        Me.tb_elementToMatch.Size = New System.Drawing.Size(159, 22)
        Me.tb_elementToMatch.TabIndex = 19
        '
        'tb_rssSeparationChar
        '
        Me.tb_rssSeparationChar.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb_rssSeparationChar.Location = New System.Drawing.Point(405, 63)
        Me.tb_rssSeparationChar.Margin = New System.Windows.Forms.Padding(4)
        Me.tb_rssSeparationChar.Name = "tb_rssSeparationChar"
        Me.tb_rssSeparationChar.Size = New System.Drawing.Size(99, 22)
        Me.tb_rssSeparationChar.TabIndex = 77
        '
        'ckb_rss_MatchEpisodes
        '
        Me.ckb_rss_MatchEpisodes.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ckb_rss_MatchEpisodes.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckb_rss_MatchEpisodes.Location = New System.Drawing.Point(6, 34)
        Me.ckb_rss_MatchEpisodes.Margin = New System.Windows.Forms.Padding(4)
        Me.ckb_rss_MatchEpisodes.Name = "ckb_rss_MatchEpisodes"
        Me.ckb_rss_MatchEpisodes.Size = New System.Drawing.Size(498, 25)
        Me.ckb_rss_MatchEpisodes.TabIndex = 75
        Me.ckb_rss_MatchEpisodes.Text = "Try to match to unseen episodes only (works with element1 value)"
        Me.ckb_rss_MatchEpisodes.UseVisualStyleBackColor = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Controls.Add(Me.Label6)
        Me.GroupBox4.Controls.Add(Me.ckb_attribute2_save)
        Me.GroupBox4.Controls.Add(Me.tb_attribute2_id)
        Me.GroupBox4.Controls.Add(Me.tb_attribute2_path)
        Me.GroupBox4.Controls.Add(Me.ckb_attribute2_saveRun)
        Me.GroupBox4.Controls.Add(Me.ckb_attribute2_run)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(485, 273)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(473, 108)
        Me.GroupBox4.TabIndex = 49
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Attribute2"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(7, 79)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(37, 17)
        Me.Label7.TabIndex = 69
        Me.Label7.Text = "Path"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(5, 23)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(69, 17)
        Me.Label6.TabIndex = 68
        Me.Label6.Text = "Attribute2"
        '
        'ckb_attribute2_save
        '
        Me.ckb_attribute2_save.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ckb_attribute2_save.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckb_attribute2_save.Location = New System.Drawing.Point(5, 44)
        Me.ckb_attribute2_save.Margin = New System.Windows.Forms.Padding(4)
        Me.ckb_attribute2_save.Name = "ckb_attribute2_save"
        Me.ckb_attribute2_save.Size = New System.Drawing.Size(284, 25)
        Me.ckb_attribute2_save.TabIndex = 70
        Me.ckb_attribute2_save.Text = "Try to Save Attribute2 value"
        Me.ckb_attribute2_save.UseVisualStyleBackColor = False
        '
        'tb_attribute2_id
        '
        Me.tb_attribute2_id.Location = New System.Drawing.Point(89, 18)
        Me.tb_attribute2_id.Margin = New System.Windows.Forms.Padding(4)
        Me.tb_attribute2_id.Name = "tb_attribute2_id"
        Me.tb_attribute2_id.Size = New System.Drawing.Size(132, 22)
        Me.tb_attribute2_id.TabIndex = 69
        '
        'tb_attribute2_path
        '
        Me.tb_attribute2_path.Location = New System.Drawing.Point(77, 77)
        Me.tb_attribute2_path.Margin = New System.Windows.Forms.Padding(4)
        Me.tb_attribute2_path.Name = "tb_attribute2_path"
        Me.tb_attribute2_path.Size = New System.Drawing.Size(389, 22)
        Me.tb_attribute2_path.TabIndex = 71
        '
        'ckb_attribute2_saveRun
        '
        Me.ckb_attribute2_saveRun.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ckb_attribute2_saveRun.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckb_attribute2_saveRun.Location = New System.Drawing.Point(297, 44)
        Me.ckb_attribute2_saveRun.Margin = New System.Windows.Forms.Padding(4)
        Me.ckb_attribute2_saveRun.Name = "ckb_attribute2_saveRun"
        Me.ckb_attribute2_saveRun.Size = New System.Drawing.Size(169, 25)
        Me.ckb_attribute2_saveRun.TabIndex = 72
        Me.ckb_attribute2_saveRun.Text = "Try to Run Saved"
        Me.ckb_attribute2_saveRun.UseVisualStyleBackColor = False
        '
        'ckb_attribute2_run
        '
        Me.ckb_attribute2_run.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ckb_attribute2_run.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckb_attribute2_run.Location = New System.Drawing.Point(225, 13)
        Me.ckb_attribute2_run.Margin = New System.Windows.Forms.Padding(4)
        Me.ckb_attribute2_run.Name = "ckb_attribute2_run"
        Me.ckb_attribute2_run.Size = New System.Drawing.Size(241, 25)
        Me.ckb_attribute2_run.TabIndex = 74
        Me.ckb_attribute2_run.Text = "Try to Run Attribute2 value"
        Me.ckb_attribute2_run.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.tb_rssNameSpace)
        Me.GroupBox1.Controls.Add(Me.lbl_2)
        Me.GroupBox1.Controls.Add(Me.tb_rssNameSpaceLink)
        Me.GroupBox1.Controls.Add(Me.lbl_3)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(517, 34)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(435, 88)
        Me.GroupBox1.TabIndex = 47
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "NameSpace"
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(2, 19)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(192, 25)
        Me.Label11.TabIndex = 81
        Me.Label11.Text = "<rss version=""x.y"" xmlns:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tb_rssNameSpace
        '
        Me.tb_rssNameSpace.Location = New System.Drawing.Point(202, 20)
        Me.tb_rssNameSpace.Margin = New System.Windows.Forms.Padding(4)
        Me.tb_rssNameSpace.Name = "tb_rssNameSpace"
        Me.tb_rssNameSpace.Size = New System.Drawing.Size(226, 22)
        Me.tb_rssNameSpace.TabIndex = 36
        '
        'lbl_2
        '
        Me.lbl_2.AutoSize = True
        Me.lbl_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_2.Location = New System.Drawing.Point(4, 61)
        Me.lbl_2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_2.Name = "lbl_2"
        Me.lbl_2.Size = New System.Drawing.Size(23, 17)
        Me.lbl_2.TabIndex = 37
        Me.lbl_2.Text = "="""
        '
        'tb_rssNameSpaceLink
        '
        Me.tb_rssNameSpaceLink.Location = New System.Drawing.Point(35, 59)
        Me.tb_rssNameSpaceLink.Margin = New System.Windows.Forms.Padding(4)
        Me.tb_rssNameSpaceLink.Name = "tb_rssNameSpaceLink"
        Me.tb_rssNameSpaceLink.Size = New System.Drawing.Size(362, 22)
        Me.tb_rssNameSpaceLink.TabIndex = 38
        '
        'lbl_3
        '
        Me.lbl_3.AutoSize = True
        Me.lbl_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_3.Location = New System.Drawing.Point(405, 64)
        Me.lbl_3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_3.Name = "lbl_3"
        Me.lbl_3.Size = New System.Drawing.Size(23, 17)
        Me.lbl_3.TabIndex = 39
        Me.lbl_3.Text = """>"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label5)
        Me.GroupBox5.Controls.Add(Me.Label4)
        Me.GroupBox5.Controls.Add(Me.ckb_element2_run)
        Me.GroupBox5.Controls.Add(Me.ckb_element2_saveRun)
        Me.GroupBox5.Controls.Add(Me.ckb_element2_save)
        Me.GroupBox5.Controls.Add(Me.tb_element2_id)
        Me.GroupBox5.Controls.Add(Me.tb_element2_path)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(8, 273)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(470, 108)
        Me.GroupBox5.TabIndex = 50
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Element2"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(7, 81)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(37, 17)
        Me.Label5.TabIndex = 68
        Me.Label5.Text = "Path"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(7, 20)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(71, 17)
        Me.Label4.TabIndex = 54
        Me.Label4.Text = "Element 2"
        '
        'ckb_element2_run
        '
        Me.ckb_element2_run.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ckb_element2_run.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckb_element2_run.Location = New System.Drawing.Point(225, 16)
        Me.ckb_element2_run.Margin = New System.Windows.Forms.Padding(4)
        Me.ckb_element2_run.Name = "ckb_element2_run"
        Me.ckb_element2_run.Size = New System.Drawing.Size(238, 25)
        Me.ckb_element2_run.TabIndex = 60
        Me.ckb_element2_run.Text = "Try to Run element2 value"
        Me.ckb_element2_run.UseVisualStyleBackColor = False
        '
        'ckb_element2_saveRun
        '
        Me.ckb_element2_saveRun.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ckb_element2_saveRun.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckb_element2_saveRun.Location = New System.Drawing.Point(288, 48)
        Me.ckb_element2_saveRun.Margin = New System.Windows.Forms.Padding(4)
        Me.ckb_element2_saveRun.Name = "ckb_element2_saveRun"
        Me.ckb_element2_saveRun.Size = New System.Drawing.Size(175, 25)
        Me.ckb_element2_saveRun.TabIndex = 58
        Me.ckb_element2_saveRun.Text = "Try to Run Saved"
        Me.ckb_element2_saveRun.UseVisualStyleBackColor = False
        '
        'ckb_element2_save
        '
        Me.ckb_element2_save.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ckb_element2_save.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckb_element2_save.Location = New System.Drawing.Point(10, 48)
        Me.ckb_element2_save.Margin = New System.Windows.Forms.Padding(4)
        Me.ckb_element2_save.Name = "ckb_element2_save"
        Me.ckb_element2_save.Size = New System.Drawing.Size(270, 25)
        Me.ckb_element2_save.TabIndex = 56
        Me.ckb_element2_save.Text = "Try to Save Element2 value"
        Me.ckb_element2_save.UseVisualStyleBackColor = False
        '
        'tb_element2_id
        '
        Me.tb_element2_id.Location = New System.Drawing.Point(86, 20)
        Me.tb_element2_id.Margin = New System.Windows.Forms.Padding(4)
        Me.tb_element2_id.Name = "tb_element2_id"
        Me.tb_element2_id.Size = New System.Drawing.Size(132, 22)
        Me.tb_element2_id.TabIndex = 55
        '
        'tb_element2_path
        '
        Me.tb_element2_path.Location = New System.Drawing.Point(67, 79)
        Me.tb_element2_path.Margin = New System.Windows.Forms.Padding(4)
        Me.tb_element2_path.Name = "tb_element2_path"
        Me.tb_element2_path.Size = New System.Drawing.Size(395, 22)
        Me.tb_element2_path.TabIndex = 57
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.ckb_attribute1_save)
        Me.GroupBox3.Controls.Add(Me.ckb_attribute1_saveRun)
        Me.GroupBox3.Controls.Add(Me.ckb_attribute1_run)
        Me.GroupBox3.Controls.Add(Me.tb_attribute1_id)
        Me.GroupBox3.Controls.Add(Me.tb_attribute1_path)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(485, 159)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(475, 108)
        Me.GroupBox3.TabIndex = 48
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Attribute1"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(7, 82)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(37, 17)
        Me.Label3.TabIndex = 54
        Me.Label3.Text = "Path"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(7, 23)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(69, 17)
        Me.Label8.TabIndex = 61
        Me.Label8.Text = "Attribute1"
        '
        'ckb_attribute1_save
        '
        Me.ckb_attribute1_save.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ckb_attribute1_save.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckb_attribute1_save.Location = New System.Drawing.Point(10, 53)
        Me.ckb_attribute1_save.Margin = New System.Windows.Forms.Padding(4)
        Me.ckb_attribute1_save.Name = "ckb_attribute1_save"
        Me.ckb_attribute1_save.Size = New System.Drawing.Size(281, 25)
        Me.ckb_attribute1_save.TabIndex = 63
        Me.ckb_attribute1_save.Text = "Try to Save Attribute1 value"
        Me.ckb_attribute1_save.UseVisualStyleBackColor = False
        '
        'ckb_attribute1_saveRun
        '
        Me.ckb_attribute1_saveRun.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ckb_attribute1_saveRun.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckb_attribute1_saveRun.Location = New System.Drawing.Point(299, 53)
        Me.ckb_attribute1_saveRun.Margin = New System.Windows.Forms.Padding(4)
        Me.ckb_attribute1_saveRun.Name = "ckb_attribute1_saveRun"
        Me.ckb_attribute1_saveRun.Size = New System.Drawing.Size(169, 25)
        Me.ckb_attribute1_saveRun.TabIndex = 65
        Me.ckb_attribute1_saveRun.Text = "Try to Run Saved"
        Me.ckb_attribute1_saveRun.UseVisualStyleBackColor = False
        '
        'ckb_attribute1_run
        '
        Me.ckb_attribute1_run.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ckb_attribute1_run.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckb_attribute1_run.Location = New System.Drawing.Point(227, 20)
        Me.ckb_attribute1_run.Margin = New System.Windows.Forms.Padding(4)
        Me.ckb_attribute1_run.Name = "ckb_attribute1_run"
        Me.ckb_attribute1_run.Size = New System.Drawing.Size(241, 25)
        Me.ckb_attribute1_run.TabIndex = 67
        Me.ckb_attribute1_run.Text = "Try to Run Attribute1 value"
        Me.ckb_attribute1_run.UseVisualStyleBackColor = False
        '
        'tb_attribute1_id
        '
        Me.tb_attribute1_id.Location = New System.Drawing.Point(91, 18)
        Me.tb_attribute1_id.Margin = New System.Windows.Forms.Padding(4)
        Me.tb_attribute1_id.Name = "tb_attribute1_id"
        Me.tb_attribute1_id.Size = New System.Drawing.Size(132, 22)
        Me.tb_attribute1_id.TabIndex = 62
        '
        'tb_attribute1_path
        '
        Me.tb_attribute1_path.Location = New System.Drawing.Point(79, 80)
        Me.tb_attribute1_path.Margin = New System.Windows.Forms.Padding(4)
        Me.tb_attribute1_path.Name = "tb_attribute1_path"
        Me.tb_attribute1_path.Size = New System.Drawing.Size(389, 22)
        Me.tb_attribute1_path.TabIndex = 64
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.ckb_element1_run)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.ckb_element1_saveRun)
        Me.GroupBox2.Controls.Add(Me.ckb_element1_save)
        Me.GroupBox2.Controls.Add(Me.tb_element1_id)
        Me.GroupBox2.Controls.Add(Me.tb_element1_path)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(8, 159)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(470, 108)
        Me.GroupBox2.TabIndex = 47
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Element1"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(7, 20)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(71, 17)
        Me.Label1.TabIndex = 47
        Me.Label1.Text = "Element 1"
        '
        'ckb_element1_run
        '
        Me.ckb_element1_run.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ckb_element1_run.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckb_element1_run.Location = New System.Drawing.Point(222, 16)
        Me.ckb_element1_run.Margin = New System.Windows.Forms.Padding(4)
        Me.ckb_element1_run.Name = "ckb_element1_run"
        Me.ckb_element1_run.Size = New System.Drawing.Size(241, 25)
        Me.ckb_element1_run.TabIndex = 53
        Me.ckb_element1_run.Text = "Try to Run element1 value"
        Me.ckb_element1_run.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 81)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 17)
        Me.Label2.TabIndex = 52
        Me.Label2.Text = "Path:"
        '
        'ckb_element1_saveRun
        '
        Me.ckb_element1_saveRun.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ckb_element1_saveRun.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckb_element1_saveRun.Location = New System.Drawing.Point(294, 48)
        Me.ckb_element1_saveRun.Margin = New System.Windows.Forms.Padding(4)
        Me.ckb_element1_saveRun.Name = "ckb_element1_saveRun"
        Me.ckb_element1_saveRun.Size = New System.Drawing.Size(169, 25)
        Me.ckb_element1_saveRun.TabIndex = 51
        Me.ckb_element1_saveRun.Text = "Try to Run Saved"
        Me.ckb_element1_saveRun.UseVisualStyleBackColor = False
        '
        'ckb_element1_save
        '
        Me.ckb_element1_save.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ckb_element1_save.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckb_element1_save.Location = New System.Drawing.Point(7, 48)
        Me.ckb_element1_save.Margin = New System.Windows.Forms.Padding(4)
        Me.ckb_element1_save.Name = "ckb_element1_save"
        Me.ckb_element1_save.Size = New System.Drawing.Size(279, 25)
        Me.ckb_element1_save.TabIndex = 49
        Me.ckb_element1_save.Text = "Try to Save Element1 value"
        Me.ckb_element1_save.UseVisualStyleBackColor = False
        '
        'tb_element1_id
        '
        Me.tb_element1_id.Location = New System.Drawing.Point(86, 18)
        Me.tb_element1_id.Margin = New System.Windows.Forms.Padding(4)
        Me.tb_element1_id.Name = "tb_element1_id"
        Me.tb_element1_id.Size = New System.Drawing.Size(132, 22)
        Me.tb_element1_id.TabIndex = 48
        '
        'tb_element1_path
        '
        Me.tb_element1_path.Location = New System.Drawing.Point(74, 79)
        Me.tb_element1_path.Margin = New System.Windows.Forms.Padding(4)
        Me.tb_element1_path.Name = "tb_element1_path"
        Me.tb_element1_path.Size = New System.Drawing.Size(389, 22)
        Me.tb_element1_path.TabIndex = 50
        '
        'lbl_rssUrl
        '
        Me.lbl_rssUrl.BackColor = System.Drawing.SystemColors.ControlLight
        Me.lbl_rssUrl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_rssUrl.Location = New System.Drawing.Point(1, 4)
        Me.lbl_rssUrl.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_rssUrl.Name = "lbl_rssUrl"
        Me.lbl_rssUrl.Size = New System.Drawing.Size(97, 25)
        Me.lbl_rssUrl.TabIndex = 12
        Me.lbl_rssUrl.Text = "RSS URL:"
        Me.lbl_rssUrl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ckb_attributesRss
        '
        Me.ckb_attributesRss.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckb_attributesRss.Location = New System.Drawing.Point(538, 133)
        Me.ckb_attributesRss.Margin = New System.Windows.Forms.Padding(4)
        Me.ckb_attributesRss.Name = "ckb_attributesRss"
        Me.ckb_attributesRss.Size = New System.Drawing.Size(117, 25)
        Me.ckb_attributesRss.TabIndex = 43
        Me.ckb_attributesRss.Text = "Attributes"
        Me.ckb_attributesRss.UseVisualStyleBackColor = True
        '
        'lbl_rssChannel
        '
        Me.lbl_rssChannel.BackColor = System.Drawing.SystemColors.ControlLight
        Me.lbl_rssChannel.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_rssChannel.Location = New System.Drawing.Point(374, 3)
        Me.lbl_rssChannel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_rssChannel.Name = "lbl_rssChannel"
        Me.lbl_rssChannel.Size = New System.Drawing.Size(140, 25)
        Me.lbl_rssChannel.TabIndex = 13
        Me.lbl_rssChannel.Text = "RSS Channel:"
        Me.lbl_rssChannel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_rssUpdateTime
        '
        Me.lbl_rssUpdateTime.BackColor = System.Drawing.SystemColors.ControlLight
        Me.lbl_rssUpdateTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_rssUpdateTime.Location = New System.Drawing.Point(662, 3)
        Me.lbl_rssUpdateTime.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_rssUpdateTime.Name = "lbl_rssUpdateTime"
        Me.lbl_rssUpdateTime.Size = New System.Drawing.Size(195, 25)
        Me.lbl_rssUpdateTime.TabIndex = 9
        Me.lbl_rssUpdateTime.Text = "RSS Update Time (min)"
        Me.lbl_rssUpdateTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tb_attributeToMatch
        '
        Me.tb_attributeToMatch.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb_attributeToMatch.Location = New System.Drawing.Point(665, 133)
        Me.tb_attributeToMatch.Margin = New System.Windows.Forms.Padding(4)
        Me.tb_attributeToMatch.Name = "tb_attributeToMatch"
        Me.tb_attributeToMatch.Size = New System.Drawing.Size(146, 22)
        Me.tb_attributeToMatch.TabIndex = 44
        '
        'tb_rssUpdateTime
        '
        Me.tb_rssUpdateTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb_rssUpdateTime.Location = New System.Drawing.Point(865, 5)
        Me.tb_rssUpdateTime.Margin = New System.Windows.Forms.Padding(4)
        Me.tb_rssUpdateTime.Name = "tb_rssUpdateTime"
        Me.tb_rssUpdateTime.Size = New System.Drawing.Size(87, 22)
        Me.tb_rssUpdateTime.TabIndex = 14
        '
        'tb_rssUrl
        '
        Me.tb_rssUrl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb_rssUrl.Location = New System.Drawing.Point(105, 4)
        Me.tb_rssUrl.Margin = New System.Windows.Forms.Padding(4)
        Me.tb_rssUrl.Name = "tb_rssUrl"
        Me.tb_rssUrl.Size = New System.Drawing.Size(255, 22)
        Me.tb_rssUrl.TabIndex = 8
        '
        'tb_rssChannel
        '
        Me.tb_rssChannel.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tb_rssChannel.Location = New System.Drawing.Point(522, 4)
        Me.tb_rssChannel.Margin = New System.Windows.Forms.Padding(4)
        Me.tb_rssChannel.Name = "tb_rssChannel"
        Me.tb_rssChannel.Size = New System.Drawing.Size(133, 22)
        Me.tb_rssChannel.TabIndex = 10
        '
        'ckb_RSSplaySound
        '
        Me.ckb_RSSplaySound.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ckb_RSSplaySound.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckb_RSSplaySound.Location = New System.Drawing.Point(232, 7)
        Me.ckb_RSSplaySound.Margin = New System.Windows.Forms.Padding(4)
        Me.ckb_RSSplaySound.Name = "ckb_RSSplaySound"
        Me.ckb_RSSplaySound.Size = New System.Drawing.Size(209, 25)
        Me.ckb_RSSplaySound.TabIndex = 78
        Me.ckb_RSSplaySound.Text = "Play sound on match"
        Me.ckb_RSSplaySound.UseVisualStyleBackColor = False
        '
        'bt_rssAutoUpdate
        '
        Me.bt_rssAutoUpdate.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_rssAutoUpdate.Location = New System.Drawing.Point(633, 4)
        Me.bt_rssAutoUpdate.Margin = New System.Windows.Forms.Padding(4)
        Me.bt_rssAutoUpdate.Name = "bt_rssAutoUpdate"
        Me.bt_rssAutoUpdate.Size = New System.Drawing.Size(333, 36)
        Me.bt_rssAutoUpdate.TabIndex = 40
        Me.bt_rssAutoUpdate.Text = "Auto Fill and update all series to be followed"
        Me.bt_rssAutoUpdate.UseVisualStyleBackColor = True
        '
        'lbl_rssSaveSettings
        '
        Me.lbl_rssSaveSettings.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.lbl_rssSaveSettings.BackColor = System.Drawing.SystemColors.ControlLight
        Me.lbl_rssSaveSettings.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl_rssSaveSettings.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_rssSaveSettings.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lbl_rssSaveSettings.Location = New System.Drawing.Point(449, 6)
        Me.lbl_rssSaveSettings.Margin = New System.Windows.Forms.Padding(4)
        Me.lbl_rssSaveSettings.Name = "lbl_rssSaveSettings"
        Me.lbl_rssSaveSettings.Size = New System.Drawing.Size(180, 33)
        Me.lbl_rssSaveSettings.TabIndex = 42
        Me.lbl_rssSaveSettings.Text = "Save All"
        Me.lbl_rssSaveSettings.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.lbl_rssSaveSettings.UseVisualStyleBackColor = False
        '
        'tab_rssNews
        '
        Me.tab_rssNews.Controls.Add(Me.pnl_rssNews)
        Me.tab_rssNews.Controls.Add(Me.ckb_rssNewsActive)
        Me.tab_rssNews.Location = New System.Drawing.Point(4, 25)
        Me.tab_rssNews.Name = "tab_rssNews"
        Me.tab_rssNews.Padding = New System.Windows.Forms.Padding(3)
        Me.tab_rssNews.Size = New System.Drawing.Size(970, 443)
        Me.tab_rssNews.TabIndex = 2
        Me.tab_rssNews.Text = "RSS News"
        Me.tab_rssNews.UseVisualStyleBackColor = True
        '
        'pnl_rssNews
        '
        Me.pnl_rssNews.Controls.Add(Me.lbl_rssNewsSaveSetting)
        Me.pnl_rssNews.Controls.Add(Me.lbl_rssNewsAdvanced)
        Me.pnl_rssNews.Controls.Add(Me.tb_rssNewsUpdateTime)
        Me.pnl_rssNews.Controls.Add(Me.lbl_rssNewsUrl)
        Me.pnl_rssNews.Controls.Add(Me.tb_rssNewsUrl)
        Me.pnl_rssNews.Controls.Add(Me.lbl_rssNewsUpdateTime)
        Me.pnl_rssNews.Location = New System.Drawing.Point(7, 44)
        Me.pnl_rssNews.Margin = New System.Windows.Forms.Padding(4)
        Me.pnl_rssNews.Name = "pnl_rssNews"
        Me.pnl_rssNews.Size = New System.Drawing.Size(409, 210)
        Me.pnl_rssNews.TabIndex = 19
        '
        'lbl_rssNewsSaveSetting
        '
        Me.lbl_rssNewsSaveSetting.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.lbl_rssNewsSaveSetting.BackColor = System.Drawing.SystemColors.ControlLight
        Me.lbl_rssNewsSaveSetting.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl_rssNewsSaveSetting.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lbl_rssNewsSaveSetting.Location = New System.Drawing.Point(5, 170)
        Me.lbl_rssNewsSaveSetting.Margin = New System.Windows.Forms.Padding(4)
        Me.lbl_rssNewsSaveSetting.Name = "lbl_rssNewsSaveSetting"
        Me.lbl_rssNewsSaveSetting.Size = New System.Drawing.Size(400, 33)
        Me.lbl_rssNewsSaveSetting.TabIndex = 40
        Me.lbl_rssNewsSaveSetting.Text = "Save"
        Me.lbl_rssNewsSaveSetting.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.lbl_rssNewsSaveSetting.UseVisualStyleBackColor = False
        '
        'lbl_rssNewsAdvanced
        '
        Me.lbl_rssNewsAdvanced.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.lbl_rssNewsAdvanced.BackColor = System.Drawing.SystemColors.ControlLight
        Me.lbl_rssNewsAdvanced.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lbl_rssNewsAdvanced.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lbl_rssNewsAdvanced.Location = New System.Drawing.Point(5, 133)
        Me.lbl_rssNewsAdvanced.Margin = New System.Windows.Forms.Padding(4)
        Me.lbl_rssNewsAdvanced.Name = "lbl_rssNewsAdvanced"
        Me.lbl_rssNewsAdvanced.Size = New System.Drawing.Size(400, 33)
        Me.lbl_rssNewsAdvanced.TabIndex = 39
        Me.lbl_rssNewsAdvanced.Text = "Auto/Advanced"
        Me.lbl_rssNewsAdvanced.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.lbl_rssNewsAdvanced.UseVisualStyleBackColor = False
        '
        'tb_rssNewsUpdateTime
        '
        Me.tb_rssNewsUpdateTime.Location = New System.Drawing.Point(144, 101)
        Me.tb_rssNewsUpdateTime.Margin = New System.Windows.Forms.Padding(4)
        Me.tb_rssNewsUpdateTime.Name = "tb_rssNewsUpdateTime"
        Me.tb_rssNewsUpdateTime.Size = New System.Drawing.Size(99, 22)
        Me.tb_rssNewsUpdateTime.TabIndex = 14
        '
        'lbl_rssNewsUrl
        '
        Me.lbl_rssNewsUrl.BackColor = System.Drawing.SystemColors.ControlLight
        Me.lbl_rssNewsUrl.Location = New System.Drawing.Point(4, 4)
        Me.lbl_rssNewsUrl.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_rssNewsUrl.Name = "lbl_rssNewsUrl"
        Me.lbl_rssNewsUrl.Size = New System.Drawing.Size(400, 31)
        Me.lbl_rssNewsUrl.TabIndex = 12
        Me.lbl_rssNewsUrl.Text = "RSS URL:"
        Me.lbl_rssNewsUrl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tb_rssNewsUrl
        '
        Me.tb_rssNewsUrl.Location = New System.Drawing.Point(4, 36)
        Me.tb_rssNewsUrl.Margin = New System.Windows.Forms.Padding(4)
        Me.tb_rssNewsUrl.Name = "tb_rssNewsUrl"
        Me.tb_rssNewsUrl.Size = New System.Drawing.Size(399, 22)
        Me.tb_rssNewsUrl.TabIndex = 8
        '
        'lbl_rssNewsUpdateTime
        '
        Me.lbl_rssNewsUpdateTime.BackColor = System.Drawing.SystemColors.ControlLight
        Me.lbl_rssNewsUpdateTime.Location = New System.Drawing.Point(4, 66)
        Me.lbl_rssNewsUpdateTime.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_rssNewsUpdateTime.Name = "lbl_rssNewsUpdateTime"
        Me.lbl_rssNewsUpdateTime.Size = New System.Drawing.Size(400, 31)
        Me.lbl_rssNewsUpdateTime.TabIndex = 9
        Me.lbl_rssNewsUpdateTime.Text = "RSS Update Time (min)"
        Me.lbl_rssNewsUpdateTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ckb_rssNewsActive
        '
        Me.ckb_rssNewsActive.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ckb_rssNewsActive.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckb_rssNewsActive.Location = New System.Drawing.Point(7, 10)
        Me.ckb_rssNewsActive.Margin = New System.Windows.Forms.Padding(4)
        Me.ckb_rssNewsActive.Name = "ckb_rssNewsActive"
        Me.ckb_rssNewsActive.Size = New System.Drawing.Size(408, 31)
        Me.ckb_rssNewsActive.TabIndex = 20
        Me.ckb_rssNewsActive.Text = "RSS Feed"
        Me.ckb_rssNewsActive.UseVisualStyleBackColor = False
        '
        'tab_fileSystem
        '
        Me.tab_fileSystem.Controls.Add(Me.bt_saveAllMediaFiles)
        Me.tab_fileSystem.Controls.Add(Me.tb_fSystemMin)
        Me.tab_fileSystem.Controls.Add(Me.lbl_fSystemMin)
        Me.tab_fileSystem.Controls.Add(Me.lbl_fSystemTypes)
        Me.tab_fileSystem.Controls.Add(Me.tb_fSystemTypes)
        Me.tab_fileSystem.Controls.Add(Me.ckb_fSystemMonitor)
        Me.tab_fileSystem.Controls.Add(Me.ckb_fSystemMatchSound)
        Me.tab_fileSystem.Controls.Add(Me.lbl_fSystemSeparation)
        Me.tab_fileSystem.Controls.Add(Me.tb_fSystemSeparation)
        Me.tab_fileSystem.Controls.Add(Me.bt_fSystemPath)
        Me.tab_fileSystem.Controls.Add(Me.tb_fSystemPath)
        Me.tab_fileSystem.Location = New System.Drawing.Point(4, 25)
        Me.tab_fileSystem.Name = "tab_fileSystem"
        Me.tab_fileSystem.Padding = New System.Windows.Forms.Padding(3)
        Me.tab_fileSystem.Size = New System.Drawing.Size(970, 443)
        Me.tab_fileSystem.TabIndex = 3
        Me.tab_fileSystem.Text = "Media Files"
        Me.tab_fileSystem.UseVisualStyleBackColor = True
        '
        'bt_saveAllMediaFiles
        '
        Me.bt_saveAllMediaFiles.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bt_saveAllMediaFiles.BackColor = System.Drawing.SystemColors.ControlLight
        Me.bt_saveAllMediaFiles.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_saveAllMediaFiles.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_saveAllMediaFiles.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.bt_saveAllMediaFiles.Location = New System.Drawing.Point(587, 12)
        Me.bt_saveAllMediaFiles.Margin = New System.Windows.Forms.Padding(4)
        Me.bt_saveAllMediaFiles.Name = "bt_saveAllMediaFiles"
        Me.bt_saveAllMediaFiles.Size = New System.Drawing.Size(98, 174)
        Me.bt_saveAllMediaFiles.TabIndex = 87
        Me.bt_saveAllMediaFiles.Text = "Save"
        Me.bt_saveAllMediaFiles.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bt_saveAllMediaFiles.UseVisualStyleBackColor = False
        '
        'tb_fSystemMin
        '
        Me.tb_fSystemMin.Location = New System.Drawing.Point(510, 92)
        Me.tb_fSystemMin.Name = "tb_fSystemMin"
        Me.tb_fSystemMin.Size = New System.Drawing.Size(70, 22)
        Me.tb_fSystemMin.TabIndex = 86
        '
        'lbl_fSystemMin
        '
        Me.lbl_fSystemMin.Location = New System.Drawing.Point(362, 94)
        Me.lbl_fSystemMin.Name = "lbl_fSystemMin"
        Me.lbl_fSystemMin.Size = New System.Drawing.Size(142, 23)
        Me.lbl_fSystemMin.TabIndex = 85
        Me.lbl_fSystemMin.Text = "Every (min):"
        '
        'lbl_fSystemTypes
        '
        Me.lbl_fSystemTypes.BackColor = System.Drawing.SystemColors.ControlLight
        Me.lbl_fSystemTypes.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_fSystemTypes.Location = New System.Drawing.Point(11, 53)
        Me.lbl_fSystemTypes.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_fSystemTypes.Name = "lbl_fSystemTypes"
        Me.lbl_fSystemTypes.Size = New System.Drawing.Size(244, 22)
        Me.lbl_fSystemTypes.TabIndex = 84
        Me.lbl_fSystemTypes.Text = "File Types (;)"
        Me.lbl_fSystemTypes.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tb_fSystemTypes
        '
        Me.tb_fSystemTypes.Location = New System.Drawing.Point(284, 53)
        Me.tb_fSystemTypes.Name = "tb_fSystemTypes"
        Me.tb_fSystemTypes.Size = New System.Drawing.Size(296, 22)
        Me.tb_fSystemTypes.TabIndex = 83
        '
        'ckb_fSystemMonitor
        '
        Me.ckb_fSystemMonitor.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ckb_fSystemMonitor.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckb_fSystemMonitor.Location = New System.Drawing.Point(9, 88)
        Me.ckb_fSystemMonitor.Margin = New System.Windows.Forms.Padding(4)
        Me.ckb_fSystemMonitor.Name = "ckb_fSystemMonitor"
        Me.ckb_fSystemMonitor.Size = New System.Drawing.Size(346, 31)
        Me.ckb_fSystemMonitor.TabIndex = 81
        Me.ckb_fSystemMonitor.Text = "Auto monitor folder changes"
        Me.ckb_fSystemMonitor.UseVisualStyleBackColor = False
        '
        'ckb_fSystemMatchSound
        '
        Me.ckb_fSystemMatchSound.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ckb_fSystemMatchSound.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckb_fSystemMatchSound.Location = New System.Drawing.Point(7, 161)
        Me.ckb_fSystemMatchSound.Margin = New System.Windows.Forms.Padding(4)
        Me.ckb_fSystemMatchSound.Name = "ckb_fSystemMatchSound"
        Me.ckb_fSystemMatchSound.Size = New System.Drawing.Size(571, 25)
        Me.ckb_fSystemMatchSound.TabIndex = 82
        Me.ckb_fSystemMatchSound.Text = "Try to match unseen episodes and play a sound"
        Me.ckb_fSystemMatchSound.UseVisualStyleBackColor = False
        '
        'lbl_fSystemSeparation
        '
        Me.lbl_fSystemSeparation.BackColor = System.Drawing.SystemColors.ControlLight
        Me.lbl_fSystemSeparation.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_fSystemSeparation.Location = New System.Drawing.Point(7, 132)
        Me.lbl_fSystemSeparation.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_fSystemSeparation.Name = "lbl_fSystemSeparation"
        Me.lbl_fSystemSeparation.Size = New System.Drawing.Size(487, 22)
        Me.lbl_fSystemSeparation.TabIndex = 80
        Me.lbl_fSystemSeparation.Text = "Separation Char"
        Me.lbl_fSystemSeparation.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tb_fSystemSeparation
        '
        Me.tb_fSystemSeparation.Location = New System.Drawing.Point(503, 132)
        Me.tb_fSystemSeparation.Name = "tb_fSystemSeparation"
        Me.tb_fSystemSeparation.Size = New System.Drawing.Size(77, 22)
        Me.tb_fSystemSeparation.TabIndex = 44
        '
        'bt_fSystemPath
        '
        Me.bt_fSystemPath.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bt_fSystemPath.BackColor = System.Drawing.SystemColors.ControlLight
        Me.bt_fSystemPath.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_fSystemPath.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_fSystemPath.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.bt_fSystemPath.Location = New System.Drawing.Point(9, 7)
        Me.bt_fSystemPath.Margin = New System.Windows.Forms.Padding(4)
        Me.bt_fSystemPath.Name = "bt_fSystemPath"
        Me.bt_fSystemPath.Size = New System.Drawing.Size(180, 33)
        Me.bt_fSystemPath.TabIndex = 43
        Me.bt_fSystemPath.Text = "Media files Path"
        Me.bt_fSystemPath.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bt_fSystemPath.UseVisualStyleBackColor = False
        '
        'tb_fSystemPath
        '
        Me.tb_fSystemPath.Location = New System.Drawing.Point(196, 12)
        Me.tb_fSystemPath.Name = "tb_fSystemPath"
        Me.tb_fSystemPath.Size = New System.Drawing.Size(384, 22)
        Me.tb_fSystemPath.TabIndex = 0
        '
        'formOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(978, 472)
        Me.Controls.Add(Me.tab_options)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "formOptions"
        Me.Text = "Options"
        Me.tab_options.ResumeLayout(False)
        Me.tab_general.ResumeLayout(False)
        Me.tab_rssSeriesOptions.ResumeLayout(False)
        Me.pnl_rssSeries.ResumeLayout(False)
        Me.pnl_rssSeries.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.tab_rssNews.ResumeLayout(False)
        Me.pnl_rssNews.ResumeLayout(False)
        Me.pnl_rssNews.PerformLayout()
        Me.tab_fileSystem.ResumeLayout(False)
        Me.tab_fileSystem.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tab_options As System.Windows.Forms.TabControl
    Friend WithEvents tab_general As System.Windows.Forms.TabPage
    Friend WithEvents cb_updateHours As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_hh As System.Windows.Forms.Label
    Friend WithEvents lbl_theme As System.Windows.Forms.Label
    Friend WithEvents cb_theme As System.Windows.Forms.ComboBox
    Friend WithEvents bt_overrideLastUpdate As System.Windows.Forms.Button
    Friend WithEvents lbl_overrideText As System.Windows.Forms.Label
    Friend WithEvents bt_colorPicker As System.Windows.Forms.Button
    Friend WithEvents ckb_seeUpdatedSeries As System.Windows.Forms.CheckBox
    Friend WithEvents ckb_checkSONews As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_language As System.Windows.Forms.Label
    Friend WithEvents cb_language As System.Windows.Forms.ComboBox
    Friend WithEvents ckb_changeImages As System.Windows.Forms.CheckBox
    Friend WithEvents ckb_updateHours As System.Windows.Forms.CheckBox
    Friend WithEvents ckb_getInternetImg As System.Windows.Forms.CheckBox
    Friend WithEvents ckb_minimizeToTray As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_aboutSO As System.Windows.Forms.Label
    Friend WithEvents lbl_telroLorSoftware As System.Windows.Forms.Label
    Friend WithEvents tab_rssSeriesOptions As System.Windows.Forms.TabPage
    Friend WithEvents ckb_rssActive As System.Windows.Forms.CheckBox
    Friend WithEvents pnl_rssSeries As System.Windows.Forms.Panel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents tb_elementToMatch As System.Windows.Forms.TextBox
    Friend WithEvents tb_rssSeparationChar As System.Windows.Forms.TextBox
    Friend WithEvents ckb_rss_MatchEpisodes As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ckb_attribute2_save As System.Windows.Forms.CheckBox
    Friend WithEvents tb_attribute2_id As System.Windows.Forms.TextBox
    Friend WithEvents tb_attribute2_path As System.Windows.Forms.TextBox
    Friend WithEvents ckb_attribute2_saveRun As System.Windows.Forms.CheckBox
    Friend WithEvents ckb_attribute2_run As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents tb_rssNameSpace As System.Windows.Forms.TextBox
    Friend WithEvents lbl_2 As System.Windows.Forms.Label
    Friend WithEvents tb_rssNameSpaceLink As System.Windows.Forms.TextBox
    Friend WithEvents lbl_3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ckb_element2_run As System.Windows.Forms.CheckBox
    Friend WithEvents ckb_element2_saveRun As System.Windows.Forms.CheckBox
    Friend WithEvents ckb_element2_save As System.Windows.Forms.CheckBox
    Friend WithEvents tb_element2_id As System.Windows.Forms.TextBox
    Friend WithEvents tb_element2_path As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ckb_attribute1_save As System.Windows.Forms.CheckBox
    Friend WithEvents ckb_attribute1_saveRun As System.Windows.Forms.CheckBox
    Friend WithEvents ckb_attribute1_run As System.Windows.Forms.CheckBox
    Friend WithEvents tb_attribute1_id As System.Windows.Forms.TextBox
    Friend WithEvents tb_attribute1_path As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ckb_element1_run As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ckb_element1_saveRun As System.Windows.Forms.CheckBox
    Friend WithEvents ckb_element1_save As System.Windows.Forms.CheckBox
    Friend WithEvents tb_element1_id As System.Windows.Forms.TextBox
    Friend WithEvents tb_element1_path As System.Windows.Forms.TextBox
    Friend WithEvents lbl_rssUrl As System.Windows.Forms.Label
    Friend WithEvents ckb_attributesRss As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_rssChannel As System.Windows.Forms.Label
    Friend WithEvents lbl_rssUpdateTime As System.Windows.Forms.Label
    Friend WithEvents tb_attributeToMatch As System.Windows.Forms.TextBox
    Friend WithEvents tb_rssUpdateTime As System.Windows.Forms.TextBox
    Friend WithEvents tb_rssUrl As System.Windows.Forms.TextBox
    Friend WithEvents tb_rssChannel As System.Windows.Forms.TextBox
    Friend WithEvents ckb_RSSplaySound As System.Windows.Forms.CheckBox
    Friend WithEvents bt_rssAutoUpdate As System.Windows.Forms.Button
    Friend WithEvents lbl_rssSaveSettings As System.Windows.Forms.Button
    Friend WithEvents tab_rssNews As System.Windows.Forms.TabPage
    Friend WithEvents pnl_rssNews As System.Windows.Forms.Panel
    Friend WithEvents lbl_rssNewsSaveSetting As System.Windows.Forms.Button
    Friend WithEvents lbl_rssNewsAdvanced As System.Windows.Forms.Button
    Friend WithEvents tb_rssNewsUpdateTime As System.Windows.Forms.TextBox
    Friend WithEvents lbl_rssNewsUrl As System.Windows.Forms.Label
    Friend WithEvents tb_rssNewsUrl As System.Windows.Forms.TextBox
    Friend WithEvents lbl_rssNewsUpdateTime As System.Windows.Forms.Label
    Friend WithEvents ckb_rssNewsActive As System.Windows.Forms.CheckBox
    Friend WithEvents ckb_checkForUpdates As System.Windows.Forms.CheckBox
    Friend WithEvents tab_fileSystem As System.Windows.Forms.TabPage
    Friend WithEvents lbl_fSystemTypes As System.Windows.Forms.Label
    Friend WithEvents tb_fSystemTypes As System.Windows.Forms.TextBox
    Friend WithEvents ckb_fSystemMonitor As System.Windows.Forms.CheckBox
    Friend WithEvents ckb_fSystemMatchSound As System.Windows.Forms.CheckBox
    Friend WithEvents lbl_fSystemSeparation As System.Windows.Forms.Label
    Friend WithEvents tb_fSystemSeparation As System.Windows.Forms.TextBox
    Friend WithEvents bt_fSystemPath As System.Windows.Forms.Button
    Friend WithEvents tb_fSystemPath As System.Windows.Forms.TextBox
    Friend WithEvents tb_fSystemMin As System.Windows.Forms.TextBox
    Friend WithEvents lbl_fSystemMin As System.Windows.Forms.Label
    Friend WithEvents bt_saveAllMediaFiles As System.Windows.Forms.Button
End Class
