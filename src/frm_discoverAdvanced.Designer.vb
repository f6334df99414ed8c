<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_discoverAdvanced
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
        Me.flp_genres = New System.Windows.Forms.FlowLayoutPanel()
        Me.lbl_aired = New System.Windows.Forms.Label()
        Me.cmb_year = New System.Windows.Forms.ComboBox()
        Me.lbl_ratingAverage = New System.Windows.Forms.Label()
        Me.cmb_voteAverage = New System.Windows.Forms.ComboBox()
        Me.lbl_withGenres = New System.Windows.Forms.Label()
        Me.bt_searchSeries = New System.Windows.Forms.Button()
        Me.bt_checkAll = New System.Windows.Forms.Button()
        Me.bt_uncheckAll = New System.Windows.Forms.Button()
        Me.ckb_lockResults = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'flp_genres
        '
        Me.flp_genres.AutoScroll = True
        Me.flp_genres.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.flp_genres.Location = New System.Drawing.Point(3, 54)
        Me.flp_genres.Name = "flp_genres"
        Me.flp_genres.Size = New System.Drawing.Size(620, 115)
        Me.flp_genres.TabIndex = 0
        '
        'lbl_aired
        '
        Me.lbl_aired.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.lbl_aired.Location = New System.Drawing.Point(316, 3)
        Me.lbl_aired.Name = "lbl_aired"
        Me.lbl_aired.Size = New System.Drawing.Size(190, 23)
        Me.lbl_aired.TabIndex = 1
        Me.lbl_aired.Text = "Aired:"
        Me.lbl_aired.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_year
        '
        Me.cmb_year.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_year.FormattingEnabled = True
        Me.cmb_year.Location = New System.Drawing.Point(512, 4)
        Me.cmb_year.Name = "cmb_year"
        Me.cmb_year.Size = New System.Drawing.Size(110, 21)
        Me.cmb_year.TabIndex = 2
        '
        'lbl_ratingAverage
        '
        Me.lbl_ratingAverage.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.lbl_ratingAverage.Location = New System.Drawing.Point(3, 3)
        Me.lbl_ratingAverage.Name = "lbl_ratingAverage"
        Me.lbl_ratingAverage.Size = New System.Drawing.Size(190, 23)
        Me.lbl_ratingAverage.TabIndex = 3
        Me.lbl_ratingAverage.Text = "Rating Average >="
        Me.lbl_ratingAverage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_voteAverage
        '
        Me.cmb_voteAverage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_voteAverage.FormattingEnabled = True
        Me.cmb_voteAverage.Location = New System.Drawing.Point(195, 4)
        Me.cmb_voteAverage.Name = "cmb_voteAverage"
        Me.cmb_voteAverage.Size = New System.Drawing.Size(110, 21)
        Me.cmb_voteAverage.TabIndex = 4
        '
        'lbl_withGenres
        '
        Me.lbl_withGenres.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.lbl_withGenres.Location = New System.Drawing.Point(3, 28)
        Me.lbl_withGenres.Name = "lbl_withGenres"
        Me.lbl_withGenres.Size = New System.Drawing.Size(620, 23)
        Me.lbl_withGenres.TabIndex = 5
        Me.lbl_withGenres.Text = "With genres:"
        Me.lbl_withGenres.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'bt_searchSeries
        '
        Me.bt_searchSeries.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bt_searchSeries.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_searchSeries.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.bt_searchSeries.Location = New System.Drawing.Point(3, 200)
        Me.bt_searchSeries.Name = "bt_searchSeries"
        Me.bt_searchSeries.Size = New System.Drawing.Size(619, 25)
        Me.bt_searchSeries.TabIndex = 25
        Me.bt_searchSeries.Text = "Search for Series"
        Me.bt_searchSeries.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bt_searchSeries.UseVisualStyleBackColor = True
        '
        'bt_checkAll
        '
        Me.bt_checkAll.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bt_checkAll.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_checkAll.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.bt_checkAll.Location = New System.Drawing.Point(3, 172)
        Me.bt_checkAll.Name = "bt_checkAll"
        Me.bt_checkAll.Size = New System.Drawing.Size(308, 25)
        Me.bt_checkAll.TabIndex = 26
        Me.bt_checkAll.Text = "Check All"
        Me.bt_checkAll.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bt_checkAll.UseVisualStyleBackColor = True
        '
        'bt_uncheckAll
        '
        Me.bt_uncheckAll.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.bt_uncheckAll.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.bt_uncheckAll.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.bt_uncheckAll.Location = New System.Drawing.Point(314, 172)
        Me.bt_uncheckAll.Name = "bt_uncheckAll"
        Me.bt_uncheckAll.Size = New System.Drawing.Size(308, 25)
        Me.bt_uncheckAll.TabIndex = 27
        Me.bt_uncheckAll.Text = "Uncheck all"
        Me.bt_uncheckAll.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.bt_uncheckAll.UseVisualStyleBackColor = True
        '
        'ckb_lockResults
        '
        Me.ckb_lockResults.Location = New System.Drawing.Point(3, 227)
        Me.ckb_lockResults.Name = "ckb_lockResults"
        Me.ckb_lockResults.Size = New System.Drawing.Size(620, 25)
        Me.ckb_lockResults.TabIndex = 28
        Me.ckb_lockResults.Text = "Lock results if more then 50 are found (Unchecking might bring a big load time to" &
    " get the series)"
        Me.ckb_lockResults.UseVisualStyleBackColor = True
        '
        'frm_discoverAdvanced
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(626, 254)
        Me.Controls.Add(Me.ckb_lockResults)
        Me.Controls.Add(Me.bt_uncheckAll)
        Me.Controls.Add(Me.bt_checkAll)
        Me.Controls.Add(Me.bt_searchSeries)
        Me.Controls.Add(Me.lbl_withGenres)
        Me.Controls.Add(Me.cmb_voteAverage)
        Me.Controls.Add(Me.lbl_ratingAverage)
        Me.Controls.Add(Me.cmb_year)
        Me.Controls.Add(Me.lbl_aired)
        Me.Controls.Add(Me.flp_genres)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frm_discoverAdvanced"
        Me.Text = "form_toDraw"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents flp_genres As FlowLayoutPanel
    Friend WithEvents lbl_aired As Label
    Friend WithEvents cmb_year As ComboBox
    Friend WithEvents lbl_ratingAverage As Label
    Friend WithEvents cmb_voteAverage As ComboBox
    Friend WithEvents lbl_withGenres As Label
    Friend WithEvents bt_searchSeries As Button
    Friend WithEvents bt_checkAll As Button
    Friend WithEvents bt_uncheckAll As Button
    Friend WithEvents ckb_lockResults As CheckBox
End Class
