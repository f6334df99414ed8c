<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_serieConfig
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
        Me.pnl_rssConfig = New System.Windows.Forms.Panel()
        Me.ckb_overrideSaveRun = New System.Windows.Forms.CheckBox()
        Me.lbl_SaveSerieRSS = New System.Windows.Forms.Label()
        Me.ckb_showRssNotification = New System.Windows.Forms.CheckBox()
        Me.tb_notKeywordsRss = New System.Windows.Forms.TextBox()
        Me.lbl_rssNotKeywords = New System.Windows.Forms.Label()
        Me.tb_keywordsRss = New System.Windows.Forms.TextBox()
        Me.lbl_rssKeywords = New System.Windows.Forms.Label()
        Me.ckb_followRss = New System.Windows.Forms.CheckBox()
        Me.lbl_editLink1 = New System.Windows.Forms.Label()
        Me.lbl_editLink2 = New System.Windows.Forms.Label()
        Me.rtb_serieComments = New System.Windows.Forms.RichTextBox()
        Me.lbl_serieComments = New System.Windows.Forms.Label()
        Me.lbl_saveComments = New System.Windows.Forms.Label()
        Me.pnl_rssConfig.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnl_rssConfig
        '
        Me.pnl_rssConfig.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnl_rssConfig.Controls.Add(Me.ckb_overrideSaveRun)
        Me.pnl_rssConfig.Controls.Add(Me.lbl_SaveSerieRSS)
        Me.pnl_rssConfig.Controls.Add(Me.ckb_showRssNotification)
        Me.pnl_rssConfig.Controls.Add(Me.tb_notKeywordsRss)
        Me.pnl_rssConfig.Controls.Add(Me.lbl_rssNotKeywords)
        Me.pnl_rssConfig.Controls.Add(Me.tb_keywordsRss)
        Me.pnl_rssConfig.Controls.Add(Me.lbl_rssKeywords)
        Me.pnl_rssConfig.Location = New System.Drawing.Point(277, 62)
        Me.pnl_rssConfig.Margin = New System.Windows.Forms.Padding(4)
        Me.pnl_rssConfig.Name = "pnl_rssConfig"
        Me.pnl_rssConfig.Size = New System.Drawing.Size(267, 289)
        Me.pnl_rssConfig.TabIndex = 37
        '
        'ckb_overrideSaveRun
        '
        Me.ckb_overrideSaveRun.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckb_overrideSaveRun.Location = New System.Drawing.Point(7, 164)
        Me.ckb_overrideSaveRun.Margin = New System.Windows.Forms.Padding(4)
        Me.ckb_overrideSaveRun.Name = "ckb_overrideSaveRun"
        Me.ckb_overrideSaveRun.Size = New System.Drawing.Size(248, 49)
        Me.ckb_overrideSaveRun.TabIndex = 34
        Me.ckb_overrideSaveRun.Text = "OverrideSaveRun"
        Me.ckb_overrideSaveRun.UseVisualStyleBackColor = True
        '
        'lbl_SaveSerieRSS
        '
        Me.lbl_SaveSerieRSS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_SaveSerieRSS.Location = New System.Drawing.Point(4, 235)
        Me.lbl_SaveSerieRSS.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_SaveSerieRSS.Name = "lbl_SaveSerieRSS"
        Me.lbl_SaveSerieRSS.Size = New System.Drawing.Size(251, 32)
        Me.lbl_SaveSerieRSS.TabIndex = 33
        Me.lbl_SaveSerieRSS.Text = "SAVE CHANGES"
        Me.lbl_SaveSerieRSS.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ckb_showRssNotification
        '
        Me.ckb_showRssNotification.BackColor = System.Drawing.SystemColors.Control
        Me.ckb_showRssNotification.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckb_showRssNotification.Location = New System.Drawing.Point(7, 107)
        Me.ckb_showRssNotification.Margin = New System.Windows.Forms.Padding(4)
        Me.ckb_showRssNotification.Name = "ckb_showRssNotification"
        Me.ckb_showRssNotification.Size = New System.Drawing.Size(248, 49)
        Me.ckb_showRssNotification.TabIndex = 18
        Me.ckb_showRssNotification.Text = "Show notification when one element is found"
        Me.ckb_showRssNotification.UseVisualStyleBackColor = False
        '
        'tb_notKeywordsRss
        '
        Me.tb_notKeywordsRss.Location = New System.Drawing.Point(7, 77)
        Me.tb_notKeywordsRss.Margin = New System.Windows.Forms.Padding(4)
        Me.tb_notKeywordsRss.Name = "tb_notKeywordsRss"
        Me.tb_notKeywordsRss.Size = New System.Drawing.Size(248, 22)
        Me.tb_notKeywordsRss.TabIndex = 25
        '
        'lbl_rssNotKeywords
        '
        Me.lbl_rssNotKeywords.AutoSize = True
        Me.lbl_rssNotKeywords.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_rssNotKeywords.Location = New System.Drawing.Point(4, 56)
        Me.lbl_rssNotKeywords.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_rssNotKeywords.Name = "lbl_rssNotKeywords"
        Me.lbl_rssNotKeywords.Size = New System.Drawing.Size(95, 17)
        Me.lbl_rssNotKeywords.TabIndex = 24
        Me.lbl_rssNotKeywords.Text = "Not Keywords"
        '
        'tb_keywordsRss
        '
        Me.tb_keywordsRss.Location = New System.Drawing.Point(7, 30)
        Me.tb_keywordsRss.Margin = New System.Windows.Forms.Padding(4)
        Me.tb_keywordsRss.Name = "tb_keywordsRss"
        Me.tb_keywordsRss.Size = New System.Drawing.Size(248, 22)
        Me.tb_keywordsRss.TabIndex = 22
        '
        'lbl_rssKeywords
        '
        Me.lbl_rssKeywords.AutoSize = True
        Me.lbl_rssKeywords.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_rssKeywords.Location = New System.Drawing.Point(4, 9)
        Me.lbl_rssKeywords.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_rssKeywords.Name = "lbl_rssKeywords"
        Me.lbl_rssKeywords.Size = New System.Drawing.Size(69, 17)
        Me.lbl_rssKeywords.TabIndex = 21
        Me.lbl_rssKeywords.Text = "Keywords"
        '
        'ckb_followRss
        '
        Me.ckb_followRss.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ckb_followRss.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckb_followRss.Location = New System.Drawing.Point(277, 5)
        Me.ckb_followRss.Margin = New System.Windows.Forms.Padding(4)
        Me.ckb_followRss.Name = "ckb_followRss"
        Me.ckb_followRss.Size = New System.Drawing.Size(267, 49)
        Me.ckb_followRss.TabIndex = 36
        Me.ckb_followRss.Text = "Follow Serie on RSS"
        Me.ckb_followRss.UseVisualStyleBackColor = False
        '
        'lbl_editLink1
        '
        Me.lbl_editLink1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.lbl_editLink1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_editLink1.Location = New System.Drawing.Point(2, 3)
        Me.lbl_editLink1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_editLink1.Name = "lbl_editLink1"
        Me.lbl_editLink1.Size = New System.Drawing.Size(267, 49)
        Me.lbl_editLink1.TabIndex = 41
        Me.lbl_editLink1.Text = "Edit Link 1"
        Me.lbl_editLink1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_editLink2
        '
        Me.lbl_editLink2.BackColor = System.Drawing.SystemColors.ControlLight
        Me.lbl_editLink2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_editLink2.Location = New System.Drawing.Point(2, 57)
        Me.lbl_editLink2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_editLink2.Name = "lbl_editLink2"
        Me.lbl_editLink2.Size = New System.Drawing.Size(267, 49)
        Me.lbl_editLink2.TabIndex = 42
        Me.lbl_editLink2.Text = "Edit Link 2"
        Me.lbl_editLink2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'rtb_serieComments
        '
        Me.rtb_serieComments.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.rtb_serieComments.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtb_serieComments.Location = New System.Drawing.Point(4, 167)
        Me.rtb_serieComments.Margin = New System.Windows.Forms.Padding(4)
        Me.rtb_serieComments.Name = "rtb_serieComments"
        Me.rtb_serieComments.Size = New System.Drawing.Size(265, 147)
        Me.rtb_serieComments.TabIndex = 44
        Me.rtb_serieComments.Text = ""
        '
        'lbl_serieComments
        '
        Me.lbl_serieComments.BackColor = System.Drawing.SystemColors.ControlLight
        Me.lbl_serieComments.Location = New System.Drawing.Point(1, 114)
        Me.lbl_serieComments.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_serieComments.Name = "lbl_serieComments"
        Me.lbl_serieComments.Size = New System.Drawing.Size(268, 49)
        Me.lbl_serieComments.TabIndex = 45
        Me.lbl_serieComments.Text = "Serie Comments:"
        Me.lbl_serieComments.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_saveComments
        '
        Me.lbl_saveComments.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_saveComments.Location = New System.Drawing.Point(2, 318)
        Me.lbl_saveComments.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lbl_saveComments.Name = "lbl_saveComments"
        Me.lbl_saveComments.Size = New System.Drawing.Size(267, 37)
        Me.lbl_saveComments.TabIndex = 46
        Me.lbl_saveComments.Text = "Save Comments"
        Me.lbl_saveComments.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frm_serieConfig
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(550, 359)
        Me.Controls.Add(Me.lbl_saveComments)
        Me.Controls.Add(Me.rtb_serieComments)
        Me.Controls.Add(Me.lbl_serieComments)
        Me.Controls.Add(Me.lbl_editLink2)
        Me.Controls.Add(Me.lbl_editLink1)
        Me.Controls.Add(Me.pnl_rssConfig)
        Me.Controls.Add(Me.ckb_followRss)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frm_serieConfig"
        Me.Text = "frm_serieConfig"
        Me.pnl_rssConfig.ResumeLayout(False)
        Me.pnl_rssConfig.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnl_rssConfig As Panel
    Friend WithEvents lbl_SaveSerieRSS As Label
    Friend WithEvents ckb_showRssNotification As CheckBox
    Friend WithEvents tb_notKeywordsRss As TextBox
    Friend WithEvents lbl_rssNotKeywords As Label
    Friend WithEvents tb_keywordsRss As TextBox
    Friend WithEvents lbl_rssKeywords As Label
    Friend WithEvents ckb_followRss As CheckBox
    Friend WithEvents lbl_editLink1 As Label
    Friend WithEvents lbl_editLink2 As Label
    Friend WithEvents rtb_serieComments As RichTextBox
    Friend WithEvents lbl_serieComments As Label
    Friend WithEvents lbl_saveComments As Label
    Friend WithEvents ckb_overrideSaveRun As CheckBox
End Class
