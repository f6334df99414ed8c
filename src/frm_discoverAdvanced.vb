''' <summary>
''' Builds an advanced TV discover filter dialog and starts the search from it. On load it takes
''' captions from the language file by line number and fills the rating list with 0 to 9. It fills
''' the year list with "All" followed by years, and adds one checkbox per TV genre fetched from the
''' API. Controls are themed, and every genre starts checked. The two check buttons toggle all genre
''' boxes, and the search button calls the API's discover routine and closes the form.
''' </summary>
Public Class frm_discoverAdvanced
    Private Sub frm_discoverAdvanced_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.Text = readLineTextFile(langPath, 114)
        Me.BackColor = theme_middleView_backColor


        lbl_ratingAverage.Text = readLineTextFile(langPath, 115)


        For i As Integer = 0 To 9
            cmb_voteAverage.Items.Add(i)
        Next
        cmb_voteAverage.SelectedIndex = 0
        ' "All" goes in first, so index 0 at the later SelectedIndex line selects it. Years follow
        ' newest first, e.g. in 2025 index 1 is 2025.
        cmb_year.Items.Add("All")
        lbl_aired.Text = readLineTextFile(langPath, 116)


        For i As Integer = Date.Now.Year To 1950 Step -1
            cmb_year.Items.Add(i)
        Next
        cmb_year.SelectedIndex = 0
        lbl_withGenres.Text = readLineTextFile(langPath, 117)

        Dim tvSeriesObject_genres As List(Of Genres) = api_theMovieDb.getTvGenres
        ' When the genre fetch returns Nothing, no checkboxes are created, and both check buttons
        ' then loop over an empty panel.
        If Not IsNothing(tvSeriesObject_genres) Then
            For Each genre As Genres In tvSeriesObject_genres
                Dim cb As New CheckBox
                cb.Text = genre.name
                ' Tag keeps the numeric genre id, so a checked box maps back to an API id rather
                ' than its display name.
                cb.Tag = genre.id
                cb.BackColor = theme_middleView_bt_backColor
                cb.ForeColor = theme_middleView_bt_textColor
                flp_genres.Controls.Add(cb)
            Next
        End If


        bt_checkAll.Text = readLineTextFile(langPath, 118)
        bt_uncheckAll.Text = readLineTextFile(langPath, 119)
        bt_searchSeries.Text = readLineTextFile(langPath, 72)


        ' This loop covers only the form's top-level controls. The genre checkboxes inside the
        ' panel already got their colors when they were created.
        For Each C In Me.Controls
            C.ForeColor = theme_middleView_bt_textColor
            C.BackColor = theme_middleView_bt_backColor
            If TypeOf C Is Button Then
                C.FlatAppearance.MouseOverBackColor = theme_middleView_bt_onHoverColor
                C.FlatAppearance.MouseDownBackColor = theme_middleView_bt_onPressColor
                ' Border width is 1 when the flag is true, otherwise 0.
                C.FlatAppearance.BorderSize = IIf(theme_bottomBar_bt_border, 1, 0)
            End If
        Next

        For Each C As CheckBox In flp_genres.Controls
            C.Checked = True
        Next
        ckb_lockResults.Text = readLineTextFile(langPath, 120)
        ckb_lockResults.Checked = True

    End Sub

    Private Sub bt_checkAll_Click(sender As Object, e As EventArgs) Handles bt_checkAll.Click
        For Each C As CheckBox In flp_genres.Controls
            C.Checked = True
        Next
    End Sub

    Private Sub bt_uncheckAll_Click(sender As Object, e As EventArgs) Handles bt_uncheckAll.Click
        For Each C As CheckBox In flp_genres.Controls
            C.Checked = False
        Next
    End Sub

    Private Sub bt_searchSeries_Click(sender As Object, e As EventArgs) Handles bt_searchSeries.Click
        ' The form closes only after this call returns.
        api_theMovieDb.discoverTv("discover_advanced")
        Me.Close()
    End Sub


End Class
