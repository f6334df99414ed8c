<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class episodeDetails
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.components = New System.ComponentModel.Container()
        Me.tbl_episodeDetails = New System.Windows.Forms.TableLayoutPanel()
        Me.rtb_episodeComments = New System.Windows.Forms.RichTextBox()
        Me.lbl_episodeComments = New System.Windows.Forms.Label()
        Me.pb_episodeBanner = New System.Windows.Forms.PictureBox()
        Me.rtb_episodeDetails = New System.Windows.Forms.RichTextBox()
        Me.bt_episodeImdb = New System.Windows.Forms.Label()
        Me.lbl_saveEpComments = New System.Windows.Forms.Label()
        Me.rtb_episodeOverview = New System.Windows.Forms.RichTextBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.cms_Copy = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsm_Copy = New System.Windows.Forms.ToolStripMenuItem()
        Me.tbl_episodeDetails.SuspendLayout()
        CType(Me.pb_episodeBanner, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.cms_Copy.SuspendLayout()
        Me.SuspendLayout()
        '
        'tbl_episodeDetails
        '
        Me.tbl_episodeDetails.AutoSize = True
        Me.tbl_episodeDetails.ColumnCount = 1
        Me.tbl_episodeDetails.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tbl_episodeDetails.Controls.Add(Me.TableLayoutPanel1, 0, 1)
        Me.tbl_episodeDetails.Controls.Add(Me.rtb_episodeComments, 0, 4)
        Me.tbl_episodeDetails.Controls.Add(Me.lbl_episodeComments, 0, 3)
        Me.tbl_episodeDetails.Controls.Add(Me.pb_episodeBanner, 0, 0)
        Me.tbl_episodeDetails.Controls.Add(Me.bt_episodeImdb, 0, 2)
        Me.tbl_episodeDetails.Controls.Add(Me.lbl_saveEpComments, 0, 5)
        Me.tbl_episodeDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbl_episodeDetails.Location = New System.Drawing.Point(0, 0)
        Me.tbl_episodeDetails.Name = "tbl_episodeDetails"
        Me.tbl_episodeDetails.RowCount = 6
        Me.tbl_episodeDetails.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 60.1432!))
        Me.tbl_episodeDetails.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 39.8568!))
        Me.tbl_episodeDetails.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.tbl_episodeDetails.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tbl_episodeDetails.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 49.0!))
        Me.tbl_episodeDetails.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 29.0!))
        Me.tbl_episodeDetails.Size = New System.Drawing.Size(641, 540)
        Me.tbl_episodeDetails.TabIndex = 33
        '
        'rtb_episodeComments
        '
        Me.rtb_episodeComments.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.rtb_episodeComments.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtb_episodeComments.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtb_episodeComments.Location = New System.Drawing.Point(4, 465)
        Me.rtb_episodeComments.Margin = New System.Windows.Forms.Padding(4)
        Me.rtb_episodeComments.Name = "rtb_episodeComments"
        Me.rtb_episodeComments.Size = New System.Drawing.Size(633, 41)
        Me.rtb_episodeComments.TabIndex = 32
        Me.rtb_episodeComments.Text = ""
        '
        'lbl_episodeComments
        '
        Me.lbl_episodeComments.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl_episodeComments.Location = New System.Drawing.Point(4, 441)
        Me.lbl_episodeComments.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_episodeComments.Name = "lbl_episodeComments"
        Me.lbl_episodeComments.Size = New System.Drawing.Size(633, 20)
        Me.lbl_episodeComments.TabIndex = 31
        Me.lbl_episodeComments.Text = "Episode Comments"
        Me.lbl_episodeComments.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pb_episodeBanner
        '
        Me.pb_episodeBanner.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pb_episodeBanner.Location = New System.Drawing.Point(4, 4)
        Me.pb_episodeBanner.Margin = New System.Windows.Forms.Padding(4)
        Me.pb_episodeBanner.Name = "pb_episodeBanner"
        Me.pb_episodeBanner.Size = New System.Drawing.Size(633, 244)
        Me.pb_episodeBanner.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pb_episodeBanner.TabIndex = 22
        Me.pb_episodeBanner.TabStop = False
        '
        'rtb_episodeDetails
        '
        Me.rtb_episodeDetails.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.rtb_episodeDetails.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtb_episodeDetails.ContextMenuStrip = Me.cms_Copy
        Me.rtb_episodeDetails.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtb_episodeDetails.Location = New System.Drawing.Point(4, 4)
        Me.rtb_episodeDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.rtb_episodeDetails.Name = "rtb_episodeDetails"
        Me.rtb_episodeDetails.ReadOnly = True
        Me.rtb_episodeDetails.Size = New System.Drawing.Size(309, 153)
        Me.rtb_episodeDetails.TabIndex = 23
        Me.rtb_episodeDetails.Text = ""
        '
        'bt_episodeImdb
        '
        Me.bt_episodeImdb.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.bt_episodeImdb.Dock = System.Windows.Forms.DockStyle.Fill
        Me.bt_episodeImdb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt_episodeImdb.Location = New System.Drawing.Point(4, 419)
        Me.bt_episodeImdb.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.bt_episodeImdb.Name = "bt_episodeImdb"
        Me.bt_episodeImdb.Size = New System.Drawing.Size(633, 22)
        Me.bt_episodeImdb.TabIndex = 25
        Me.bt_episodeImdb.Text = "IMDB"
        Me.bt_episodeImdb.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_saveEpComments
        '
        Me.lbl_saveEpComments.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.lbl_saveEpComments.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbl_saveEpComments.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_saveEpComments.Location = New System.Drawing.Point(4, 510)
        Me.lbl_saveEpComments.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_saveEpComments.Name = "lbl_saveEpComments"
        Me.lbl_saveEpComments.Size = New System.Drawing.Size(633, 30)
        Me.lbl_saveEpComments.TabIndex = 30
        Me.lbl_saveEpComments.Text = "SaveEpComments"
        Me.lbl_saveEpComments.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'rtb_episodeOverview
        '
        Me.rtb_episodeOverview.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.rtb_episodeOverview.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtb_episodeOverview.ContextMenuStrip = Me.cms_Copy
        Me.rtb_episodeOverview.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtb_episodeOverview.Location = New System.Drawing.Point(321, 4)
        Me.rtb_episodeOverview.Margin = New System.Windows.Forms.Padding(4)
        Me.rtb_episodeOverview.Name = "rtb_episodeOverview"
        Me.rtb_episodeOverview.ReadOnly = True
        Me.rtb_episodeOverview.Size = New System.Drawing.Size(310, 153)
        Me.rtb_episodeOverview.TabIndex = 35
        Me.rtb_episodeOverview.Text = ""
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.rtb_episodeOverview, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.rtb_episodeDetails, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 255)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(635, 161)
        Me.TableLayoutPanel1.TabIndex = 36
        '
        'cms_Copy
        '
        Me.cms_Copy.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.cms_Copy.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsm_Copy})
        Me.cms_Copy.Name = "cms_Copy"
        Me.cms_Copy.Size = New System.Drawing.Size(176, 56)
        '
        'tsm_Copy
        '
        Me.tsm_Copy.Name = "tsm_Copy"
        Me.tsm_Copy.Size = New System.Drawing.Size(175, 24)
        Me.tsm_Copy.Text = "Copy"
        '
        'episodeDetails
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.tbl_episodeDetails)
        Me.Name = "episodeDetails"
        Me.Size = New System.Drawing.Size(641, 540)
        Me.tbl_episodeDetails.ResumeLayout(False)
        CType(Me.pb_episodeBanner, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.cms_Copy.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents tbl_episodeDetails As TableLayoutPanel
    Friend WithEvents rtb_episodeComments As RichTextBox
    Friend WithEvents lbl_episodeComments As Label
    Friend WithEvents pb_episodeBanner As PictureBox
    Friend WithEvents rtb_episodeDetails As RichTextBox
    Friend WithEvents bt_episodeImdb As Label
    Friend WithEvents lbl_saveEpComments As Label
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents rtb_episodeOverview As RichTextBox
    Friend WithEvents cms_Copy As ContextMenuStrip
    Friend WithEvents tsm_Copy As ToolStripMenuItem
End Class
