Public Class formColorPicker
    Private Sub formColorPicker_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        'load main theme form 1
        flp_mainBackColor.BackColor = theme_mainBackColor

        'load top menu
        flp_topMenu_backcolor.BackColor = theme_topMenu_backColor
        flp_topMenu_btTextcolor.BackColor = theme_topMenu_bt_textColor
        flp_topMenu_btBackcolor.BackColor = theme_topMenu_bt_backColor
        flp_topMenu_btHovercolor.BackColor = theme_topMenu_bt_onHoverColor
        flp_topMenu_btPresscolor.BackColor = theme_topMenu_bt_onPressColor
        ' Checkbox values are booleans rather than colours; on save they become the text "true" or
        ' "false", not an ARGB number.
        ckb_topMenu_btBorders.Checked = theme_topMenu_bt_border
        ckb_topMenu_iconsLeft.Checked = theme_topMenu_iconsLeft
        ckb_topMenu_iconsRight.Checked = theme_topMenu_iconsRight

        'load serie filter
        flp_serieFilter_backColor.BackColor = theme_serieFilter_backColor
        flp_serieFilter_bt_textColor.BackColor = theme_serieFilter_bt_textColor
        flp_serieFilter_bt_backColor.BackColor = theme_serieFilter_bt_backColor
        flp_serieFilter_bt_onHover.BackColor = theme_serieFilter_bt_onHoverColor
        flp_serieFilter_bt_OnPress.BackColor = theme_serieFilter_bt_onPressColor
        ckb_serieFilter_bt_border.Checked = theme_serieFilter_bt_border

        'load panel series
        pnl_flp_leftSide.BackColor = theme_panelSerie_container_backColor
        flp_panelSeries_backcolor.BackColor = theme_panelSerie_backColor
        flp_panelSeries_serieNormal.BackColor = theme_panelSerie_normalTextColor
        flp_panelSeries_serieToday.BackColor = theme_panelSerie_todayTextColor
        flp_panelSeries_serieEnded.BackColor = theme_panelSerie_endedColor
        flp_panelSeries_btBackcolor.BackColor = theme_panelSerie_bt_backColor
        flp_panelSeries_btTextcolor.BackColor = theme_panelSerie_bt_textColor
        flp_panelSeries_btHovercolor.BackColor = theme_panelSerie_bt_onHoverColor

        'load center view
        flp_middleView_backcolor.BackColor = theme_middleView_backColor
        flp_middleView_btTextcolor.BackColor = theme_middleView_bt_textColor
        flp_middleView_btBackcolor.BackColor = theme_middleView_bt_backColor
        flp_middleView_btHovercolor.BackColor = theme_middleView_bt_onHoverColor
        flp_middleView_btPresscolor.BackColor = theme_middleView_bt_onPressColor
        ckb_middleView_btBorders.Checked = theme_middleView_bt_border


        'load bottom bar
        flp_bottomBar_backcolor.BackColor = theme_bottomBar_backColor
        flp_bottomBar_btTextcolor.BackColor = theme_bottomBar_bt_textColor
        flp_bottomBar_btBackcolor.BackColor = theme_bottomBar_bt_backColor
        flp_bottomBar_btHovercolor.BackColor = theme_bottomBar_bt_onHoverColor
        flp_bottomBar_btPresscolor.BackColor = theme_bottomBar_bt_onPressColor
        ckb_bottomBar_btBorders.Checked = theme_bottomBar_bt_border

        ' The preview handler is called directly, with EventArgs.Empty, so the mock controls match
        ' the loaded theme before any click; that handler never reads sender or e.
        bt_testTheme_Click(bt_testTheme, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Each swatch's BackColor is read and applied to the matching mock control; text colours are
    ''' kept as a swatch BackColor and applied as ForeColor. Nothing is written to the theme_*
    ''' globals or to the file here, so leaving the form without saving discards the edits.
    ''' </summary>
    Private Sub bt_testTheme_Click(sender As Object, e As EventArgs) Handles bt_testTheme.Click

        'mainApp background
        pnl_mainApp.BackColor = flp_mainBackColor.BackColor

        ' Only the background of the top strip is themed; its buttons are set below.
        With flp_test_Top
            'set top menu background color
            .BackColor = flp_topMenu_backcolor.BackColor
        End With

        'set top menu bt_left (menu)
        With bt_test_topLeft
            ' The icon flag only changes the caption by adding an "(img)" prefix; no image is
            ' assigned in the preview.
            If ckb_topMenu_iconsLeft.Checked = True Then
                .Text = "(img) Left Menu Button"
            Else
                .Text = "Left Menu Button"
            End If

            .ForeColor = flp_topMenu_btTextcolor.BackColor
            .BackColor = flp_topMenu_btBackcolor.BackColor
            .FlatAppearance.MouseOverBackColor = flp_topMenu_btHovercolor.BackColor
            .FlatAppearance.MouseDownBackColor = flp_topMenu_btPresscolor.BackColor
            ' IIf returns Object, which is converted to the Integer BorderSize; a checked box
            ' gives a 1-pixel flat border, while an unchecked one gives 0, which hides the border.
            .FlatAppearance.BorderSize = IIf(ckb_topMenu_btBorders.Checked = True, 1, 0)
        End With

        'set right menu bt
        pnl_rightMenu.BackColor = flp_topMenu_backcolor.BackColor
        ' The right menu button reads the same five top-menu swatches and the same border flag as
        ' the left button, so the two always share colours; only their icon flags differ.
        With bt_rightMenu
            If ckb_topMenu_iconsRight.Checked = True Then
                .Text = "(img) Right Menu Button"
            Else
                .Text = "Right Menu Button"
            End If

            .ForeColor = flp_topMenu_btTextcolor.BackColor
            .BackColor = flp_topMenu_btBackcolor.BackColor
            .FlatAppearance.MouseOverBackColor = flp_topMenu_btHovercolor.BackColor
            .FlatAppearance.MouseDownBackColor = flp_topMenu_btPresscolor.BackColor
            .FlatAppearance.BorderSize = IIf(ckb_topMenu_btBorders.Checked = True, 1, 0)
        End With

        ' The series filter button gets the same five properties as the With-block buttons, just
        ' written out against bt_serieFilter each time.
        pnl_serieFilter.BackColor = flp_serieFilter_backColor.BackColor
        bt_serieFilter.ForeColor = flp_serieFilter_bt_textColor.BackColor
        bt_serieFilter.BackColor = flp_serieFilter_bt_backColor.BackColor
        bt_serieFilter.FlatAppearance.MouseOverBackColor = flp_serieFilter_bt_onHover.BackColor
        bt_serieFilter.FlatAppearance.MouseDownBackColor = flp_serieFilter_bt_OnPress.BackColor
        bt_serieFilter.FlatAppearance.BorderSize = IIf(ckb_serieFilter_bt_border.Checked = True, 1, 0)

        'set panel series background color
        flp_leftSide.BackColor = pnl_flp_leftSide.BackColor
        ' The test panel and every label inside it share one background, so the labels don't show
        ' a different colour from the panel.
        pnl_test_serie.BackColor = flp_panelSeries_backcolor.BackColor
        ' The loop requires pnl_test_serie to hold only Label children, because each child is cast
        ' to Label as it is enumerated.
        For Each lbl As Label In pnl_test_serie.Controls
            lbl.BackColor = flp_panelSeries_backcolor.BackColor
        Next

        ' The three labels show the normal, today and ended series text colours, each taken from
        ' its own swatch.
        lbl_test_serieNormal.ForeColor = flp_panelSeries_serieNormal.BackColor
        lbl_test_serieToday.ForeColor = flp_panelSeries_serieToday.BackColor
        lbl_test_serieEnded.ForeColor = flp_panelSeries_serieEnded.BackColor

        ' No MouseOverBackColor or MouseDownBackColor is set for this button; its hover colour is
        ' applied instead by the MouseHover and MouseLeave handlers below.
        bt_test_serie.BackColor = flp_panelSeries_btBackcolor.BackColor
        bt_test_serie.ForeColor = flp_panelSeries_btTextcolor.BackColor

        ' The middle view panel only takes a background here; its button is themed next.
        flp_test_middle.BackColor = flp_middleView_backcolor.BackColor

        'set middle view general button
        With bt_test_middle
            ' The caption is fixed because the middle view has no icon flag, unlike the top menu
            ' buttons.
            .Text = "Center Window General Button"

            .ForeColor = flp_middleView_btTextcolor.BackColor
            .BackColor = flp_middleView_btBackcolor.BackColor
            .FlatAppearance.MouseOverBackColor = flp_middleView_btHovercolor.BackColor
            .FlatAppearance.MouseDownBackColor = flp_middleView_btPresscolor.BackColor
            .FlatAppearance.BorderSize = IIf(ckb_middleView_btBorders.Checked = True, 1, 0)
        End With

        ' The bottom bar follows the same pattern as the middle view: background first, then one
        ' button with five colour properties.
        flp_test_bottom.BackColor = flp_bottomBar_backcolor.BackColor

        'set bottom bar bt
        With bt_test_bottom
            .Text = "Bottom Feed Button"

            .ForeColor = flp_bottomBar_btTextcolor.BackColor
            .BackColor = flp_bottomBar_btBackcolor.BackColor
            .FlatAppearance.MouseOverBackColor = flp_bottomBar_btHovercolor.BackColor
            .FlatAppearance.MouseDownBackColor = flp_bottomBar_btPresscolor.BackColor
            .FlatAppearance.BorderSize = IIf(ckb_bottomBar_btBorders.Checked = True, 1, 0)
        End With

    End Sub

    ''' <summary>
    ''' The hover colour is read from the swatch when the event fires, so a swatch change shows up
    ''' on the next hover even without re-running the preview. The sender is late-bound, so
    ''' backcolor resolves to BackColor at run time.
    ''' </summary>
    Private Sub bt_test_serie_MouseHover(sender As Object, e As EventArgs) Handles bt_test_serie.MouseHover
        sender.backcolor = flp_panelSeries_btHovercolor.BackColor
    End Sub

    Private Sub bt_test_serie_MouseLeave(sender As Object, e As EventArgs) Handles bt_test_serie.MouseLeave
        ' The button goes back to the back-colour swatch, matching what the preview last set,
        ' unless that swatch has changed since.
        sender.backcolor = flp_panelSeries_btBackcolor.BackColor
    End Sub

    ''' <summary>
    ''' One handler serves all 29 colour swatches; the checkboxes are not in the list. The sender is
    ''' used late-bound, so every control listed here must expose BackColor.
    ''' </summary>
    Private Sub colorSwatch_DoubleClick(sender As Object, e As EventArgs) Handles pnl_flp_leftSide.DoubleClick,
                                                                                             flp_bottomBar_backcolor.DoubleClick,
                                                                                             flp_bottomBar_btHovercolor.DoubleClick,
                                                                                             flp_bottomBar_btPresscolor.DoubleClick,
                                                                                             flp_bottomBar_btTextcolor.DoubleClick,
                                                                                             flp_bottomBar_btBackcolor.DoubleClick,
                                                                                             flp_middleView_btTextcolor.DoubleClick,
                                                                                             flp_mainBackColor.DoubleClick,
                                                                                             flp_middleView_btPresscolor.DoubleClick,
                                                                                             flp_middleView_btHovercolor.DoubleClick,
                                                                                             flp_middleView_btBackcolor.DoubleClick,
                                                                                             flp_middleView_backcolor.DoubleClick,
                                                                                             flp_panelSeries_backcolor.DoubleClick,
                                                                                             flp_panelSeries_btBackcolor.DoubleClick,
                                                                                             flp_panelSeries_btHovercolor.DoubleClick,
                                                                                             flp_panelSeries_btTextcolor.DoubleClick,
                                                                                             flp_panelSeries_serieNormal.DoubleClick,
                                                                                             flp_panelSeries_serieEnded.DoubleClick,
                                                                                             flp_panelSeries_serieToday.DoubleClick,
                                                                                             flp_topMenu_backcolor.DoubleClick,
                                                                                             flp_topMenu_btPresscolor.DoubleClick,
                                                                                             flp_topMenu_btHovercolor.DoubleClick,
                                                                                             flp_topMenu_btBackcolor.DoubleClick,
                                                                                             flp_topMenu_btTextcolor.DoubleClick,
                                                                                             flp_serieFilter_backColor.DoubleClick,
                                                                                             flp_serieFilter_bt_textColor.DoubleClick,
                                                                                             flp_serieFilter_bt_backColor.DoubleClick,
                                                                                             flp_serieFilter_bt_onHover.DoubleClick,
                                                                                             flp_serieFilter_bt_OnPress.DoubleClick

        Dim myColor = New ColorDialog()
        ' Seeding the dialog with the swatch's current colour means the dialog opens on the
        ' existing value, so pressing OK without choosing keeps that colour.
        myColor.Color = sender.BackColor

        'show color dialog
        If myColor.ShowDialog() = DialogResult.OK Then
            ' Only OK changes the swatch; Cancel or closing the dialog leaves it as it was. The
            ' preview is not refreshed here.
            sender.backcolor = myColor.Color
        End If

    End Sub

    ''' <summary>
    ''' Each value goes to a fixed line number, so the order and numbering here must stay in step
    ''' with the code that reads the theme file. Colours are stored as signed Int32 ARGB text, so
    ''' opaque white (A, R, G and B all 255) becomes "-1", and opaque black becomes "-16777216".
    ''' </summary>
    Private Sub bt_saveTheme_Click(sender As Object, e As EventArgs) Handles bt_saveTheme.Click

        'write all colors to theme file
        '   read more in visuals.vb

        'write main colors
        writeLineTextFile(themePath, 1, flp_mainBackColor.BackColor.ToArgb.ToString)

        'write top menu colors
        writeLineTextFile(themePath, 2, flp_topMenu_backcolor.BackColor.ToArgb.ToString)
        writeLineTextFile(themePath, 3, flp_topMenu_btTextcolor.BackColor.ToArgb.ToString)
        writeLineTextFile(themePath, 4, flp_topMenu_btBackcolor.BackColor.ToArgb.ToString)
        writeLineTextFile(themePath, 5, flp_topMenu_btHovercolor.BackColor.ToArgb.ToString)
        writeLineTextFile(themePath, 6, flp_topMenu_btPresscolor.BackColor.ToArgb.ToString)
        ' Boolean.ToString gives "True" or "False"; ToLower turns these into "true" or "false" in
        ' the file.
        writeLineTextFile(themePath, 7, ckb_topMenu_btBorders.Checked.ToString.ToLower)
        writeLineTextFile(themePath, 8, ckb_topMenu_iconsLeft.Checked.ToString.ToLower)
        writeLineTextFile(themePath, 9, ckb_topMenu_iconsRight.Checked.ToString.ToLower)

        'serie filter
        writeLineTextFile(themePath, 10, flp_serieFilter_backColor.BackColor.ToArgb.ToString)
        writeLineTextFile(themePath, 11, flp_serieFilter_bt_textColor.BackColor.ToArgb.ToString)
        writeLineTextFile(themePath, 12, flp_serieFilter_bt_backColor.BackColor.ToArgb.ToString)
        writeLineTextFile(themePath, 13, flp_serieFilter_bt_onHover.BackColor.ToArgb.ToString)
        writeLineTextFile(themePath, 14, flp_serieFilter_bt_OnPress.BackColor.ToArgb.ToString)
        writeLineTextFile(themePath, 15, ckb_serieFilter_bt_border.Checked.ToString.ToLower)

        'write panel series colors
        writeLineTextFile(themePath, 16, pnl_flp_leftSide.BackColor.ToArgb.ToString)
        writeLineTextFile(themePath, 17, flp_panelSeries_backcolor.BackColor.ToArgb.ToString)
        writeLineTextFile(themePath, 18, flp_panelSeries_serieNormal.BackColor.ToArgb.ToString)
        writeLineTextFile(themePath, 19, flp_panelSeries_serieToday.BackColor.ToArgb.ToString)
        writeLineTextFile(themePath, 20, flp_panelSeries_serieEnded.BackColor.ToArgb.ToString)
        writeLineTextFile(themePath, 21, flp_panelSeries_btBackcolor.BackColor.ToArgb.ToString)
        writeLineTextFile(themePath, 22, flp_panelSeries_btTextcolor.BackColor.ToArgb.ToString)
        writeLineTextFile(themePath, 23, flp_panelSeries_btHovercolor.BackColor.ToArgb.ToString)

        'write middle view colors
        writeLineTextFile(themePath, 24, flp_middleView_backcolor.BackColor.ToArgb.ToString)
        writeLineTextFile(themePath, 25, flp_middleView_btTextcolor.BackColor.ToArgb.ToString)
        writeLineTextFile(themePath, 26, flp_middleView_btBackcolor.BackColor.ToArgb.ToString)
        writeLineTextFile(themePath, 27, flp_middleView_btHovercolor.BackColor.ToArgb.ToString)
        writeLineTextFile(themePath, 28, flp_middleView_btPresscolor.BackColor.ToArgb.ToString)
        writeLineTextFile(themePath, 29, ckb_middleView_btBorders.Checked.ToString.ToLower)

        'write bottom bar colors
        writeLineTextFile(themePath, 30, flp_bottomBar_backcolor.BackColor.ToArgb.ToString)
        writeLineTextFile(themePath, 31, flp_bottomBar_btTextcolor.BackColor.ToArgb.ToString)
        writeLineTextFile(themePath, 32, flp_bottomBar_btBackcolor.BackColor.ToArgb.ToString)
        writeLineTextFile(themePath, 33, flp_bottomBar_btHovercolor.BackColor.ToArgb.ToString)
        writeLineTextFile(themePath, 34, flp_bottomBar_btPresscolor.BackColor.ToArgb.ToString)
        writeLineTextFile(themePath, 35, ckb_bottomBar_btBorders.Checked.ToString.ToLower)


        'theme saved
        MsgBox(readLineTextFile(langPath, 42))

        'reload theme
        loadScreen()

    End Sub
End Class
