<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_main
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.tbl_main = New System.Windows.Forms.TableLayoutPanel()
        Me.tbl_series = New System.Windows.Forms.TableLayoutPanel()
        Me.flp_seriesControls1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.bt_addSerie = New System.Windows.Forms.Button()
        Me.bt_removeSerie = New System.Windows.Forms.Button()
        Me.bt_updateDb = New System.Windows.Forms.Button()
        Me.bt_actorsImages = New System.Windows.Forms.Button()
        Me.bt_notifications = New System.Windows.Forms.Button()
        Me.flp_seriesControls2 = New System.Windows.Forms.FlowLayoutPanel()
        Me.bt_allSeries = New System.Windows.Forms.Button()
        Me.bt_toSee = New System.Windows.Forms.Button()
        Me.bt_today = New System.Windows.Forms.Button()
        Me.bt_next7 = New System.Windows.Forms.Button()
        Me.ckb_series_seeArchived = New System.Windows.Forms.CheckBox()
        Me.pb_serieFilters = New System.Windows.Forms.PictureBox()
        Me.panel_wait = New System.Windows.Forms.Panel()
        Me.lbl_wait = New System.Windows.Forms.Label()
        Me.prg_wait = New System.Windows.Forms.ProgressBar()
        Me.tbl_main_middleView = New System.Windows.Forms.TableLayoutPanel()
        Me.flp_leftSide = New System.Windows.Forms.FlowLayoutPanel()
        Me.pnl_middleView = New System.Windows.Forms.Panel()
        Me.tbl_serieActorsImages = New SO_v5.serieActorsImages()
        Me.pnl_episodeDetails = New SO_v5.episodeDetails()
        Me.tbl_rightSide = New System.Windows.Forms.TableLayoutPanel()
        Me.flp_rightSideButtons = New System.Windows.Forms.FlowLayoutPanel()
        Me.bt_fileSystem = New System.Windows.Forms.Button()
        Me.bt_topMenu_rss = New System.Windows.Forms.Button()
        Me.bt_topMenu_openRSSNews = New System.Windows.Forms.Button()
        Me.bt_topMenu_discover = New System.Windows.Forms.Button()
        Me.bt_options = New System.Windows.Forms.Button()
        Me.bt_onTop = New System.Windows.Forms.Button()
        Me.lbl_waitRight = New System.Windows.Forms.Label()
        Me.prg_waitRight = New System.Windows.Forms.ProgressBar()
        Me.pnl_rightView = New System.Windows.Forms.Panel()
        Me.pnl_fileSystemMain = New System.Windows.Forms.Panel()
        Me.trv_files = New System.Windows.Forms.TreeView()
        Me.cms_Copy = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsm_copyNode = New System.Windows.Forms.ToolStripMenuItem()
        Me.pnl_rssSeries = New System.Windows.Forms.Panel()
        Me.lb_rssSeries = New System.Windows.Forms.ListBox()
        Me.pnl_discoverMain = New System.Windows.Forms.Panel()
        Me.flp_discoverMiddle = New System.Windows.Forms.FlowLayoutPanel()
        Me.flp_discoverMenu = New System.Windows.Forms.FlowLayoutPanel()
        Me.bt_airingToday = New System.Windows.Forms.Button()
        Me.bt_discoverRecent = New System.Windows.Forms.Button()
        Me.bt_discoverAdvanced = New System.Windows.Forms.Button()
        Me.flp_bottomBar = New System.Windows.Forms.FlowLayoutPanel()
        Me.bt_bottom_soNews = New System.Windows.Forms.Button()
        Me.bt_bottom_rssSeries = New System.Windows.Forms.Button()
        Me.bt_bottom_rssNews = New System.Windows.Forms.Button()
        Me.tmr_refreshToken = New System.Windows.Forms.Timer(Me.components)
        Me.tmr_updateSeries = New System.Windows.Forms.Timer(Me.components)
        Me.tmr_rssGetSO = New System.Windows.Forms.Timer(Me.components)
        Me.tmr_rssGetFeed = New System.Windows.Forms.Timer(Me.components)
        Me.tmr_rssGetFeedNews = New System.Windows.Forms.Timer(Me.components)
        Me.tmr_fSystemMonitor = New System.Windows.Forms.Timer(Me.components)
        Me.ni_tray = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.tbl_main.SuspendLayout()
        Me.tbl_series.SuspendLayout()
        Me.flp_seriesControls1.SuspendLayout()
        Me.flp_seriesControls2.SuspendLayout()
        CType(Me.pb_serieFilters, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panel_wait.SuspendLayout()
        Me.tbl_main_middleView.SuspendLayout()
        Me.tbl_rightSide.SuspendLayout()
        Me.flp_rightSideButtons.SuspendLayout()
        Me.pnl_rightView.SuspendLayout()
        Me.pnl_fileSystemMain.SuspendLayout()
        Me.cms_Copy.SuspendLayout()
        Me.pnl_rssSeries.SuspendLayout()
        Me.pnl_discoverMain.SuspendLayout()
        Me.flp_discoverMenu.SuspendLayout()
        Me.flp_bottomBar.SuspendLayout()
        Me.SuspendLayout()
        '
        'tbl_main
        '
        Me.tbl_main.ColumnCount = 1
        Me.tbl_main.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tbl_main.Controls.Add(Me.tbl_series, 0, 0)
        Me.tbl_main.Controls.Add(Me.tbl_main_middleView, 0, 1)
        Me.tbl_main.Controls.Add(Me.flp_bottomBar, 0, 2)
        Me.tbl_main.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbl_main.Name = "tbl_main"
        Me.tbl_main.RowCount = 3
        Me.tbl_main.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.AutoSize))
        Me.tbl_main.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tbl_main.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        '
        'tbl_series
        '
        Me.tbl_series.AutoSize = True
        Me.tbl_series.ColumnCount = 1
        Me.tbl_series.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tbl_series.Controls.Add(Me.flp_seriesControls1, 0, 0)
        Me.tbl_series.Controls.Add(Me.flp_seriesControls2, 0, 1)
        Me.tbl_series.Controls.Add(Me.panel_wait, 0, 2)
        Me.tbl_series.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbl_series.Name = "tbl_series"
        Me.tbl_series.RowCount = 3
        Me.tbl_series.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.AutoSize))
        Me.tbl_series.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.AutoSize))
        Me.tbl_series.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.AutoSize))
        '
        'flp_seriesControls1
        '
        Me.flp_seriesControls1.AutoSize = True
        Me.flp_seriesControls1.Controls.Add(Me.bt_addSerie)
        Me.flp_seriesControls1.Controls.Add(Me.bt_removeSerie)
        Me.flp_seriesControls1.Controls.Add(Me.bt_updateDb)
        Me.flp_seriesControls1.Controls.Add(Me.bt_actorsImages)
        Me.flp_seriesControls1.Controls.Add(Me.bt_notifications)
        Me.flp_seriesControls1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flp_seriesControls1.Name = "flp_seriesControls1"
        '
        'bt_addSerie
        '
        Me.bt_addSerie.AutoSize = True
        Me.bt_addSerie.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_addSerie.Name = "bt_addSerie"
        Me.bt_addSerie.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'bt_removeSerie
        '
        Me.bt_removeSerie.AutoSize = True
        Me.bt_removeSerie.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_removeSerie.Name = "bt_removeSerie"
        Me.bt_removeSerie.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'bt_updateDb
        '
        Me.bt_updateDb.AutoSize = True
        Me.bt_updateDb.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_updateDb.Name = "bt_updateDb"
        Me.bt_updateDb.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'bt_actorsImages
        '
        Me.bt_actorsImages.AutoSize = True
        Me.bt_actorsImages.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_actorsImages.Name = "bt_actorsImages"
        Me.bt_actorsImages.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'bt_notifications
        '
        Me.bt_notifications.AutoSize = True
        Me.bt_notifications.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_notifications.Name = "bt_notifications"
        Me.bt_notifications.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'flp_seriesControls2
        '
        Me.flp_seriesControls2.AutoSize = True
        Me.flp_seriesControls2.Controls.Add(Me.bt_allSeries)
        Me.flp_seriesControls2.Controls.Add(Me.bt_toSee)
        Me.flp_seriesControls2.Controls.Add(Me.bt_today)
        Me.flp_seriesControls2.Controls.Add(Me.bt_next7)
        Me.flp_seriesControls2.Controls.Add(Me.ckb_series_seeArchived)
        Me.flp_seriesControls2.Controls.Add(Me.pb_serieFilters)
        Me.flp_seriesControls2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flp_seriesControls2.Name = "flp_seriesControls2"
        '
        'bt_allSeries
        '
        Me.bt_allSeries.AutoSize = True
        Me.bt_allSeries.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_allSeries.Name = "bt_allSeries"
        '
        'bt_toSee
        '
        Me.bt_toSee.AutoSize = True
        Me.bt_toSee.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_toSee.Name = "bt_toSee"
        '
        'bt_today
        '
        Me.bt_today.AutoSize = True
        Me.bt_today.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_today.Name = "bt_today"
        '
        'bt_next7
        '
        Me.bt_next7.AutoSize = True
        Me.bt_next7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_next7.Name = "bt_next7"
        '
        'ckb_series_seeArchived
        '
        Me.ckb_series_seeArchived.AutoSize = True
        Me.ckb_series_seeArchived.Name = "ckb_series_seeArchived"
        '
        'pb_serieFilters
        '
        Me.pb_serieFilters.Name = "pb_serieFilters"
        Me.pb_serieFilters.Size = New System.Drawing.Size(20, 20)
        Me.pb_serieFilters.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        '
        'panel_wait
        '
        Me.panel_wait.Controls.Add(Me.prg_wait)
        Me.panel_wait.Controls.Add(Me.lbl_wait)
        Me.panel_wait.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panel_wait.Name = "panel_wait"
        Me.panel_wait.Size = New System.Drawing.Size(535, 46)
        Me.panel_wait.Visible = False
        '
        'lbl_wait
        '
        Me.lbl_wait.Dock = System.Windows.Forms.DockStyle.Top
        Me.lbl_wait.Name = "lbl_wait"
        Me.lbl_wait.Size = New System.Drawing.Size(535, 20)
        '
        'prg_wait
        '
        Me.prg_wait.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.prg_wait.Name = "prg_wait"
        Me.prg_wait.Size = New System.Drawing.Size(535, 20)
        '
        'tbl_main_middleView
        '
        Me.tbl_main_middleView.ColumnCount = 3
        Me.tbl_main_middleView.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 538.0!))
        Me.tbl_main_middleView.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tbl_main_middleView.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tbl_main_middleView.Controls.Add(Me.flp_leftSide, 0, 0)
        Me.tbl_main_middleView.Controls.Add(Me.pnl_middleView, 1, 0)
        Me.tbl_main_middleView.Controls.Add(Me.tbl_rightSide, 2, 0)
        Me.tbl_main_middleView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbl_main_middleView.Name = "tbl_main_middleView"
        Me.tbl_main_middleView.RowCount = 1
        Me.tbl_main_middleView.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        '
        'flp_leftSide
        '
        Me.flp_leftSide.AutoScroll = True
        Me.flp_leftSide.Dock = System.Windows.Forms.DockStyle.Left
        Me.flp_leftSide.Name = "flp_leftSide"
        Me.flp_leftSide.Size = New System.Drawing.Size(535, 500)
        '
        'pnl_middleView
        '
        Me.pnl_middleView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnl_middleView.Name = "pnl_middleView"
        '
        'tbl_serieActorsImages
        '
        Me.tbl_serieActorsImages.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbl_serieActorsImages.Name = "tbl_serieActorsImages"
        Me.tbl_serieActorsImages.Visible = False
        '
        'pnl_episodeDetails
        '
        Me.pnl_episodeDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnl_episodeDetails.Name = "pnl_episodeDetails"
        Me.pnl_episodeDetails.Visible = False
        '
        'tbl_rightSide
        '
        Me.tbl_rightSide.ColumnCount = 1
        Me.tbl_rightSide.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tbl_rightSide.Controls.Add(Me.flp_rightSideButtons, 0, 0)
        Me.tbl_rightSide.Controls.Add(Me.lbl_waitRight, 0, 1)
        Me.tbl_rightSide.Controls.Add(Me.prg_waitRight, 0, 2)
        Me.tbl_rightSide.Controls.Add(Me.pnl_rightView, 0, 3)
        Me.tbl_rightSide.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbl_rightSide.Name = "tbl_rightSide"
        Me.tbl_rightSide.RowCount = 4
        Me.tbl_rightSide.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.AutoSize))
        Me.tbl_rightSide.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.AutoSize))
        Me.tbl_rightSide.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.AutoSize))
        Me.tbl_rightSide.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        '
        'flp_rightSideButtons
        '
        Me.flp_rightSideButtons.AutoSize = True
        Me.flp_rightSideButtons.Controls.Add(Me.bt_fileSystem)
        Me.flp_rightSideButtons.Controls.Add(Me.bt_topMenu_rss)
        Me.flp_rightSideButtons.Controls.Add(Me.bt_topMenu_openRSSNews)
        Me.flp_rightSideButtons.Controls.Add(Me.bt_topMenu_discover)
        Me.flp_rightSideButtons.Controls.Add(Me.bt_options)
        Me.flp_rightSideButtons.Controls.Add(Me.bt_onTop)
        Me.flp_rightSideButtons.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flp_rightSideButtons.Name = "flp_rightSideButtons"
        '
        'bt_fileSystem
        '
        Me.bt_fileSystem.AutoSize = True
        Me.bt_fileSystem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_fileSystem.Name = "bt_fileSystem"
        Me.bt_fileSystem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'bt_topMenu_rss
        '
        Me.bt_topMenu_rss.AutoSize = True
        Me.bt_topMenu_rss.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_topMenu_rss.Name = "bt_topMenu_rss"
        Me.bt_topMenu_rss.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'bt_topMenu_openRSSNews
        '
        Me.bt_topMenu_openRSSNews.AutoSize = True
        Me.bt_topMenu_openRSSNews.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_topMenu_openRSSNews.Name = "bt_topMenu_openRSSNews"
        Me.bt_topMenu_openRSSNews.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'bt_topMenu_discover
        '
        Me.bt_topMenu_discover.AutoSize = True
        Me.bt_topMenu_discover.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_topMenu_discover.Name = "bt_topMenu_discover"
        Me.bt_topMenu_discover.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'bt_options
        '
        Me.bt_options.AutoSize = True
        Me.bt_options.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_options.Name = "bt_options"
        Me.bt_options.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'bt_onTop
        '
        Me.bt_onTop.AutoSize = True
        Me.bt_onTop.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_onTop.Name = "bt_onTop"
        Me.bt_onTop.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'lbl_waitRight
        '
        Me.lbl_waitRight.AutoSize = True
        Me.lbl_waitRight.Name = "lbl_waitRight"
        Me.lbl_waitRight.Visible = False
        '
        'prg_waitRight
        '
        Me.prg_waitRight.Dock = System.Windows.Forms.DockStyle.Fill
        Me.prg_waitRight.Name = "prg_waitRight"
        Me.prg_waitRight.Size = New System.Drawing.Size(300, 20)
        Me.prg_waitRight.Visible = False
        '
        'pnl_rightView
        '
        Me.pnl_rightView.Controls.Add(Me.pnl_fileSystemMain)
        Me.pnl_rightView.Controls.Add(Me.pnl_rssSeries)
        Me.pnl_rightView.Controls.Add(Me.pnl_discoverMain)
        Me.pnl_rightView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnl_rightView.Name = "pnl_rightView"
        '
        'pnl_fileSystemMain
        '
        Me.pnl_fileSystemMain.Controls.Add(Me.trv_files)
        Me.pnl_fileSystemMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnl_fileSystemMain.Name = "pnl_fileSystemMain"
        Me.pnl_fileSystemMain.Visible = False
        '
        'trv_files
        '
        Me.trv_files.ContextMenuStrip = Me.cms_Copy
        Me.trv_files.Dock = System.Windows.Forms.DockStyle.Fill
        Me.trv_files.Name = "trv_files"
        '
        'cms_Copy
        '
        Me.cms_Copy.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsm_copyNode})
        Me.cms_Copy.Name = "cms_Copy"
        '
        'tsm_copyNode
        '
        Me.tsm_copyNode.Name = "tsm_copyNode"
        Me.tsm_copyNode.Text = "Copy"
        '
        'pnl_rssSeries
        '
        Me.pnl_rssSeries.Controls.Add(Me.lb_rssSeries)
        Me.pnl_rssSeries.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnl_rssSeries.Name = "pnl_rssSeries"
        '
        'lb_rssSeries
        '
        Me.lb_rssSeries.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lb_rssSeries.HorizontalScrollbar = True
        Me.lb_rssSeries.Name = "lb_rssSeries"
        '
        'pnl_discoverMain
        '
        Me.pnl_discoverMain.Controls.Add(Me.flp_discoverMiddle)
        Me.pnl_discoverMain.Controls.Add(Me.flp_discoverMenu)
        Me.pnl_discoverMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnl_discoverMain.Name = "pnl_discoverMain"
        Me.pnl_discoverMain.Visible = False
        '
        'flp_discoverMiddle
        '
        Me.flp_discoverMiddle.AutoScroll = True
        Me.flp_discoverMiddle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flp_discoverMiddle.Name = "flp_discoverMiddle"
        '
        'flp_discoverMenu
        '
        Me.flp_discoverMenu.AutoSize = True
        Me.flp_discoverMenu.Controls.Add(Me.bt_airingToday)
        Me.flp_discoverMenu.Controls.Add(Me.bt_discoverRecent)
        Me.flp_discoverMenu.Controls.Add(Me.bt_discoverAdvanced)
        Me.flp_discoverMenu.Dock = System.Windows.Forms.DockStyle.Top
        Me.flp_discoverMenu.Name = "flp_discoverMenu"
        '
        'bt_airingToday
        '
        Me.bt_airingToday.AutoSize = True
        Me.bt_airingToday.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_airingToday.Name = "bt_airingToday"
        '
        'bt_discoverRecent
        '
        Me.bt_discoverRecent.AutoSize = True
        Me.bt_discoverRecent.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_discoverRecent.Name = "bt_discoverRecent"
        '
        'bt_discoverAdvanced
        '
        Me.bt_discoverAdvanced.AutoSize = True
        Me.bt_discoverAdvanced.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_discoverAdvanced.Name = "bt_discoverAdvanced"
        '
        'flp_bottomBar
        '
        Me.flp_bottomBar.Controls.Add(Me.bt_bottom_soNews)
        Me.flp_bottomBar.Controls.Add(Me.bt_bottom_rssSeries)
        Me.flp_bottomBar.Controls.Add(Me.bt_bottom_rssNews)
        Me.flp_bottomBar.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flp_bottomBar.Name = "flp_bottomBar"
        '
        'bt_bottom_soNews
        '
        Me.bt_bottom_soNews.AutoSize = True
        Me.bt_bottom_soNews.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_bottom_soNews.Name = "bt_bottom_soNews"
        '
        'bt_bottom_rssSeries
        '
        Me.bt_bottom_rssSeries.AutoSize = True
        Me.bt_bottom_rssSeries.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_bottom_rssSeries.Name = "bt_bottom_rssSeries"
        '
        'bt_bottom_rssNews
        '
        Me.bt_bottom_rssNews.AutoSize = True
        Me.bt_bottom_rssNews.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_bottom_rssNews.Name = "bt_bottom_rssNews"
        '
        'tmr_refreshToken
        '
        Me.tmr_refreshToken.Interval = 72000000
        '
        'tmr_rssGetSO
        '
        Me.tmr_rssGetSO.Interval = 3600000
        '
        'ni_tray
        '
        Me.ni_tray.Text = "SO"
        '
        'frm_main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1280, 768)
        Me.Controls.Add(Me.tbl_main)
        Me.Name = "frm_main"
        Me.Text = "Series Organizer"
        Me.tbl_main.ResumeLayout(False)
        Me.tbl_main.PerformLayout()
        Me.tbl_series.ResumeLayout(False)
        Me.tbl_series.PerformLayout()
        Me.flp_seriesControls1.ResumeLayout(False)
        Me.flp_seriesControls1.PerformLayout()
        Me.flp_seriesControls2.ResumeLayout(False)
        Me.flp_seriesControls2.PerformLayout()
        CType(Me.pb_serieFilters, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panel_wait.ResumeLayout(False)
        Me.tbl_main_middleView.ResumeLayout(False)
        Me.tbl_rightSide.ResumeLayout(False)
        Me.tbl_rightSide.PerformLayout()
        Me.flp_rightSideButtons.ResumeLayout(False)
        Me.flp_rightSideButtons.PerformLayout()
        Me.pnl_rightView.ResumeLayout(False)
        Me.pnl_fileSystemMain.ResumeLayout(False)
        Me.cms_Copy.ResumeLayout(False)
        Me.pnl_rssSeries.ResumeLayout(False)
        Me.pnl_discoverMain.ResumeLayout(False)
        Me.pnl_discoverMain.PerformLayout()
        Me.flp_discoverMenu.ResumeLayout(False)
        Me.flp_discoverMenu.PerformLayout()
        Me.flp_bottomBar.ResumeLayout(False)
        Me.flp_bottomBar.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents tbl_main As TableLayoutPanel
    Friend WithEvents tbl_series As TableLayoutPanel
    Friend WithEvents flp_seriesControls1 As FlowLayoutPanel
    Friend WithEvents bt_addSerie As Button
    Friend WithEvents bt_removeSerie As Button
    Friend WithEvents bt_updateDb As Button
    Friend WithEvents bt_actorsImages As Button
    Friend WithEvents bt_notifications As Button
    Friend WithEvents flp_seriesControls2 As FlowLayoutPanel
    Friend WithEvents bt_allSeries As Button
    Friend WithEvents bt_toSee As Button
    Friend WithEvents bt_today As Button
    Friend WithEvents bt_next7 As Button
    Friend WithEvents ckb_series_seeArchived As CheckBox
    Friend WithEvents pb_serieFilters As PictureBox
    Friend WithEvents panel_wait As Panel
    Friend WithEvents lbl_wait As Label
    Friend WithEvents prg_wait As ProgressBar
    Friend WithEvents tbl_main_middleView As TableLayoutPanel
    Friend WithEvents flp_leftSide As FlowLayoutPanel
    Friend WithEvents pnl_middleView As Panel
    Friend WithEvents tbl_serieActorsImages As serieActorsImages
    Friend WithEvents pnl_episodeDetails As episodeDetails
    Friend WithEvents tbl_rightSide As TableLayoutPanel
    Friend WithEvents flp_rightSideButtons As FlowLayoutPanel
    Friend WithEvents bt_fileSystem As Button
    Friend WithEvents bt_topMenu_rss As Button
    Friend WithEvents bt_topMenu_openRSSNews As Button
    Friend WithEvents bt_topMenu_discover As Button
    Friend WithEvents bt_options As Button
    Friend WithEvents bt_onTop As Button
    Friend WithEvents lbl_waitRight As Label
    Friend WithEvents prg_waitRight As ProgressBar
    Friend WithEvents pnl_rightView As Panel
    Friend WithEvents pnl_fileSystemMain As Panel
    Friend WithEvents trv_files As TreeView
    Friend WithEvents cms_Copy As ContextMenuStrip
    Friend WithEvents tsm_copyNode As ToolStripMenuItem
    Friend WithEvents pnl_rssSeries As Panel
    Friend WithEvents lb_rssSeries As ListBox
    Friend WithEvents pnl_discoverMain As Panel
    Friend WithEvents flp_discoverMiddle As FlowLayoutPanel
    Friend WithEvents flp_discoverMenu As FlowLayoutPanel
    Friend WithEvents bt_airingToday As Button
    Friend WithEvents bt_discoverRecent As Button
    Friend WithEvents bt_discoverAdvanced As Button
    Friend WithEvents flp_bottomBar As FlowLayoutPanel
    Friend WithEvents bt_bottom_soNews As Button
    Friend WithEvents bt_bottom_rssSeries As Button
    Friend WithEvents bt_bottom_rssNews As Button
    Friend WithEvents tmr_refreshToken As Timer
    Friend WithEvents tmr_updateSeries As Timer
    Friend WithEvents tmr_rssGetSO As Timer
    Friend WithEvents tmr_rssGetFeed As Timer
    Friend WithEvents tmr_rssGetFeedNews As Timer
    Friend WithEvents tmr_fSystemMonitor As Timer
    Friend WithEvents ni_tray As NotifyIcon
End Class
