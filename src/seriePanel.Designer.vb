<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class seriePanel
    Inherits System.Windows.Forms.UserControl

    'seriePanel overrides dispose to clean up the component list.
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
    Friend WithEvents lbl__bt_serieSeasonsEpisodes As Label
    Friend WithEvents lbl__bt_serieEpToSeeUp As Label
    Friend WithEvents lbl__bt_serieConfig As Label
    Friend WithEvents lbl_serieEpNext As Label
    Friend WithEvents lbl_serieWeekday As Label
    Friend WithEvents lbl_serieEpToSee As Label
    Friend WithEvents lbl_serieName As Label
    Friend WithEvents pb_serieBanner As PictureBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(seriePanel))
        Me.lbl__bt_serieSeasonsEpisodes = New System.Windows.Forms.Label()
        Me.lbl__bt_serieEpToSeeUp = New System.Windows.Forms.Label()
        Me.lbl__bt_serieConfig = New System.Windows.Forms.Label()
        Me.lbl_serieEpNext = New System.Windows.Forms.Label()
        Me.lbl_serieWeekday = New System.Windows.Forms.Label()
        Me.lbl_serieEpToSee = New System.Windows.Forms.Label()
        Me.lbl_serieName = New System.Windows.Forms.Label()
        Me.pb_serieBanner = New System.Windows.Forms.PictureBox()
        CType(Me.pb_serieBanner, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lbl__bt_serieSeasonsEpisodes
        '
        Me.lbl__bt_serieSeasonsEpisodes.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.lbl__bt_serieSeasonsEpisodes.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl__bt_serieSeasonsEpisodes.Location = New System.Drawing.Point(371, 108)
        Me.lbl__bt_serieSeasonsEpisodes.Name = "lbl__bt_serieSeasonsEpisodes"
        Me.lbl__bt_serieSeasonsEpisodes.Padding = New System.Windows.Forms.Padding(0, 0, 0, 4)
        Me.lbl__bt_serieSeasonsEpisodes.Size = New System.Drawing.Size(305, 23)
        Me.lbl__bt_serieSeasonsEpisodes.TabIndex = 47
        Me.lbl__bt_serieSeasonsEpisodes.Text = "IMDB"
        Me.lbl__bt_serieSeasonsEpisodes.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl__bt_serieEpToSeeUp
        '
        Me.lbl__bt_serieEpToSeeUp.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.lbl__bt_serieEpToSeeUp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl__bt_serieEpToSeeUp.Location = New System.Drawing.Point(371, 82)
        Me.lbl__bt_serieEpToSeeUp.Name = "lbl__bt_serieEpToSeeUp"
        Me.lbl__bt_serieEpToSeeUp.Size = New System.Drawing.Size(305, 23)
        Me.lbl__bt_serieEpToSeeUp.TabIndex = 46
        Me.lbl__bt_serieEpToSeeUp.Text = "Mark episode to view as viewed"
        Me.lbl__bt_serieEpToSeeUp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl__bt_serieConfig
        '
        Me.lbl__bt_serieConfig.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.lbl__bt_serieConfig.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl__bt_serieConfig.Location = New System.Drawing.Point(371, 55)
        Me.lbl__bt_serieConfig.Name = "lbl__bt_serieConfig"
        Me.lbl__bt_serieConfig.Size = New System.Drawing.Size(305, 23)
        Me.lbl__bt_serieConfig.TabIndex = 44
        Me.lbl__bt_serieConfig.Text = "Serie Config/Extra"
        Me.lbl__bt_serieConfig.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_serieEpNext
        '
        Me.lbl_serieEpNext.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.lbl_serieEpNext.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_serieEpNext.Location = New System.Drawing.Point(1, 108)
        Me.lbl_serieEpNext.Name = "lbl_serieEpNext"
        Me.lbl_serieEpNext.Padding = New System.Windows.Forms.Padding(0, 0, 0, 4)
        Me.lbl_serieEpNext.Size = New System.Drawing.Size(368, 23)
        Me.lbl_serieEpNext.TabIndex = 42
        Me.lbl_serieEpNext.Text = "Next episode to air: Season 100 Episode 203 - 2018/10/10"
        Me.lbl_serieEpNext.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_serieWeekday
        '
        Me.lbl_serieWeekday.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.lbl_serieWeekday.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_serieWeekday.Location = New System.Drawing.Point(371, 28)
        Me.lbl_serieWeekday.Name = "lbl_serieWeekday"
        Me.lbl_serieWeekday.Size = New System.Drawing.Size(305, 23)
        Me.lbl_serieWeekday.TabIndex = 41
        Me.lbl_serieWeekday.Text = "Wednesday - 9PM EST"
        Me.lbl_serieWeekday.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_serieEpToSee
        '
        Me.lbl_serieEpToSee.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.lbl_serieEpToSee.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_serieEpToSee.Location = New System.Drawing.Point(3, 82)
        Me.lbl_serieEpToSee.Name = "lbl_serieEpToSee"
        Me.lbl_serieEpToSee.Size = New System.Drawing.Size(365, 23)
        Me.lbl_serieEpToSee.TabIndex = 40
        Me.lbl_serieEpToSee.Text = "Next episode to see: Season 100 Episode 203 - 2018/10/10"
        Me.lbl_serieEpToSee.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_serieName
        '
        Me.lbl_serieName.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.lbl_serieName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_serieName.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lbl_serieName.Location = New System.Drawing.Point(371, 2)
        Me.lbl_serieName.Name = "lbl_serieName"
        Me.lbl_serieName.Size = New System.Drawing.Size(305, 23)
        Me.lbl_serieName.TabIndex = 39
        Me.lbl_serieName.Text = "Two and a Half Man aaa aaa"
        Me.lbl_serieName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pb_serieBanner
        '
        Me.pb_serieBanner.InitialImage = CType(resources.GetObject("pb_serieBanner.InitialImage"), System.Drawing.Image)
        Me.pb_serieBanner.Location = New System.Drawing.Point(3, 2)
        Me.pb_serieBanner.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.pb_serieBanner.Name = "pb_serieBanner"
        Me.pb_serieBanner.Size = New System.Drawing.Size(367, 75)
        Me.pb_serieBanner.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pb_serieBanner.TabIndex = 38
        Me.pb_serieBanner.TabStop = False
        '
        'seriePanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.lbl__bt_serieSeasonsEpisodes)
        Me.Controls.Add(Me.lbl__bt_serieEpToSeeUp)
        Me.Controls.Add(Me.lbl__bt_serieConfig)
        Me.Controls.Add(Me.lbl_serieEpNext)
        Me.Controls.Add(Me.lbl_serieWeekday)
        Me.Controls.Add(Me.lbl_serieEpToSee)
        Me.Controls.Add(Me.lbl_serieName)
        Me.Controls.Add(Me.pb_serieBanner)
        Me.Margin = New System.Windows.Forms.Padding(7, 6, 7, 6)
        Me.Name = "seriePanel"
        Me.Padding = New System.Windows.Forms.Padding(0, 0, 0, 4)
        Me.Size = New System.Drawing.Size(679, 135)
        CType(Me.pb_serieBanner, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
