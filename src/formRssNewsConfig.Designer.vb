<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class formRssNewsConfig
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
        Me.tbl_rssNewsConfig = New System.Windows.Forms.TableLayoutPanel()
        Me.ckb_showRssNotification = New System.Windows.Forms.CheckBox()
        Me.lbl_rssNewsChannel = New System.Windows.Forms.Label()
        Me.tb_rssNewsChannel = New System.Windows.Forms.TextBox()
        Me.lbl_rssNewsNameSpace = New System.Windows.Forms.Label()
        Me.tb_rssNewsNameSpace = New System.Windows.Forms.TextBox()
        Me.lbl_rssNewsNameSpaceLink = New System.Windows.Forms.Label()
        Me.tb_rssNewsNameSpaceLink = New System.Windows.Forms.TextBox()
        Me.lbl_rssNewsElements = New System.Windows.Forms.Label()
        Me.tb_rssNewsElements = New System.Windows.Forms.TextBox()
        Me.lbl_bodyWidth = New System.Windows.Forms.Label()
        Me.tb_bodyWidth = New System.Windows.Forms.TextBox()
        Me.lbl_bodyHeight = New System.Windows.Forms.Label()
        Me.tb_bodyHeight = New System.Windows.Forms.TextBox()
        Me.lbl_imgWidth = New System.Windows.Forms.Label()
        Me.tb_imgWidth = New System.Windows.Forms.TextBox()
        Me.lbl_imgHeight = New System.Windows.Forms.Label()
        Me.tb_imgHeight = New System.Windows.Forms.TextBox()
        Me.ckb_useStyle = New System.Windows.Forms.CheckBox()
        Me.bt_saveRssNewsConfig = New System.Windows.Forms.Button()
        Me.tbl_rssNewsConfig.SuspendLayout()
        Me.SuspendLayout()
        '
        'tbl_rssNewsConfig
        '
        Me.tbl_rssNewsConfig.ColumnCount = 2
        Me.tbl_rssNewsConfig.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 150.0!))
        Me.tbl_rssNewsConfig.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tbl_rssNewsConfig.Controls.Add(Me.ckb_showRssNotification, 1, 0)
        Me.tbl_rssNewsConfig.Controls.Add(Me.lbl_rssNewsChannel, 0, 1)
        Me.tbl_rssNewsConfig.Controls.Add(Me.tb_rssNewsChannel, 1, 1)
        Me.tbl_rssNewsConfig.Controls.Add(Me.lbl_rssNewsNameSpace, 0, 2)
        Me.tbl_rssNewsConfig.Controls.Add(Me.tb_rssNewsNameSpace, 1, 2)
        Me.tbl_rssNewsConfig.Controls.Add(Me.lbl_rssNewsNameSpaceLink, 0, 3)
        Me.tbl_rssNewsConfig.Controls.Add(Me.tb_rssNewsNameSpaceLink, 1, 3)
        Me.tbl_rssNewsConfig.Controls.Add(Me.lbl_rssNewsElements, 0, 4)
        Me.tbl_rssNewsConfig.Controls.Add(Me.tb_rssNewsElements, 1, 4)
        Me.tbl_rssNewsConfig.Controls.Add(Me.lbl_bodyWidth, 0, 5)
        Me.tbl_rssNewsConfig.Controls.Add(Me.tb_bodyWidth, 1, 5)
        Me.tbl_rssNewsConfig.Controls.Add(Me.lbl_bodyHeight, 0, 6)
        Me.tbl_rssNewsConfig.Controls.Add(Me.tb_bodyHeight, 1, 6)
        Me.tbl_rssNewsConfig.Controls.Add(Me.lbl_imgWidth, 0, 7)
        Me.tbl_rssNewsConfig.Controls.Add(Me.tb_imgWidth, 1, 7)
        Me.tbl_rssNewsConfig.Controls.Add(Me.lbl_imgHeight, 0, 8)
        Me.tbl_rssNewsConfig.Controls.Add(Me.tb_imgHeight, 1, 8)
        Me.tbl_rssNewsConfig.Controls.Add(Me.ckb_useStyle, 1, 9)
        Me.tbl_rssNewsConfig.Controls.Add(Me.bt_saveRssNewsConfig, 1, 10)
        Me.tbl_rssNewsConfig.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbl_rssNewsConfig.Name = "tbl_rssNewsConfig"
        Me.tbl_rssNewsConfig.RowCount = 11
        '
        'ckb_showRssNotification
        '
        Me.ckb_showRssNotification.AutoSize = True
        Me.ckb_showRssNotification.Name = "ckb_showRssNotification"
        Me.ckb_showRssNotification.Text = "Show notification"
        '
        'tb_rssNewsChannel
        '
        Me.tb_rssNewsChannel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tb_rssNewsChannel.Name = "tb_rssNewsChannel"
        '
        'lbl_rssNewsChannel
        '
        Me.lbl_rssNewsChannel.AutoSize = True
        Me.lbl_rssNewsChannel.Name = "lbl_rssNewsChannel"
        Me.lbl_rssNewsChannel.Text = "Items path"
        '
        'tb_rssNewsNameSpace
        '
        Me.tb_rssNewsNameSpace.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tb_rssNewsNameSpace.Name = "tb_rssNewsNameSpace"
        '
        'lbl_rssNewsNameSpace
        '
        Me.lbl_rssNewsNameSpace.AutoSize = True
        Me.lbl_rssNewsNameSpace.Name = "lbl_rssNewsNameSpace"
        Me.lbl_rssNewsNameSpace.Text = "Namespace"
        '
        'tb_rssNewsNameSpaceLink
        '
        Me.tb_rssNewsNameSpaceLink.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tb_rssNewsNameSpaceLink.Name = "tb_rssNewsNameSpaceLink"
        '
        'lbl_rssNewsNameSpaceLink
        '
        Me.lbl_rssNewsNameSpaceLink.AutoSize = True
        Me.lbl_rssNewsNameSpaceLink.Name = "lbl_rssNewsNameSpaceLink"
        Me.lbl_rssNewsNameSpaceLink.Text = "Namespace link"
        '
        'tb_rssNewsElements
        '
        Me.tb_rssNewsElements.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tb_rssNewsElements.Name = "tb_rssNewsElements"
        '
        'lbl_rssNewsElements
        '
        Me.lbl_rssNewsElements.AutoSize = True
        Me.lbl_rssNewsElements.Name = "lbl_rssNewsElements"
        Me.lbl_rssNewsElements.Text = "Elements ([a][b])"
        '
        'tb_bodyWidth
        '
        Me.tb_bodyWidth.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tb_bodyWidth.Name = "tb_bodyWidth"
        '
        'lbl_bodyWidth
        '
        Me.lbl_bodyWidth.AutoSize = True
        Me.lbl_bodyWidth.Name = "lbl_bodyWidth"
        Me.lbl_bodyWidth.Text = "Page width %"
        '
        'tb_bodyHeight
        '
        Me.tb_bodyHeight.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tb_bodyHeight.Name = "tb_bodyHeight"
        '
        'lbl_bodyHeight
        '
        Me.lbl_bodyHeight.AutoSize = True
        Me.lbl_bodyHeight.Name = "lbl_bodyHeight"
        Me.lbl_bodyHeight.Text = "Page height %"
        '
        'tb_imgWidth
        '
        Me.tb_imgWidth.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tb_imgWidth.Name = "tb_imgWidth"
        '
        'lbl_imgWidth
        '
        Me.lbl_imgWidth.AutoSize = True
        Me.lbl_imgWidth.Name = "lbl_imgWidth"
        Me.lbl_imgWidth.Text = "Image width %"
        '
        'tb_imgHeight
        '
        Me.tb_imgHeight.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tb_imgHeight.Name = "tb_imgHeight"
        '
        'lbl_imgHeight
        '
        Me.lbl_imgHeight.AutoSize = True
        Me.lbl_imgHeight.Name = "lbl_imgHeight"
        Me.lbl_imgHeight.Text = "Image height %"
        '
        'ckb_useStyle
        '
        Me.ckb_useStyle.AutoSize = True
        Me.ckb_useStyle.Name = "ckb_useStyle"
        Me.ckb_useStyle.Text = "Use sizes"
        '
        'bt_saveRssNewsConfig
        '
        Me.bt_saveRssNewsConfig.AutoSize = True
        Me.bt_saveRssNewsConfig.Name = "bt_saveRssNewsConfig"
        Me.bt_saveRssNewsConfig.Text = "Save"
        '
        'formRssNewsConfig
        '
        Me.ClientSize = New System.Drawing.Size(480, 330)
        Me.Controls.Add(Me.tbl_rssNewsConfig)
        Me.Name = "formRssNewsConfig"
        Me.Text = "RSS News"
        Me.tbl_rssNewsConfig.ResumeLayout(False)
        Me.tbl_rssNewsConfig.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents tbl_rssNewsConfig As TableLayoutPanel
    Friend WithEvents ckb_showRssNotification As CheckBox
    Friend WithEvents lbl_rssNewsChannel As Label
    Friend WithEvents tb_rssNewsChannel As TextBox
    Friend WithEvents lbl_rssNewsNameSpace As Label
    Friend WithEvents tb_rssNewsNameSpace As TextBox
    Friend WithEvents lbl_rssNewsNameSpaceLink As Label
    Friend WithEvents tb_rssNewsNameSpaceLink As TextBox
    Friend WithEvents lbl_rssNewsElements As Label
    Friend WithEvents tb_rssNewsElements As TextBox
    Friend WithEvents lbl_bodyWidth As Label
    Friend WithEvents tb_bodyWidth As TextBox
    Friend WithEvents lbl_bodyHeight As Label
    Friend WithEvents tb_bodyHeight As TextBox
    Friend WithEvents lbl_imgWidth As Label
    Friend WithEvents tb_imgWidth As TextBox
    Friend WithEvents lbl_imgHeight As Label
    Friend WithEvents tb_imgHeight As TextBox
    Friend WithEvents ckb_useStyle As CheckBox
    Friend WithEvents bt_saveRssNewsConfig As Button
End Class
