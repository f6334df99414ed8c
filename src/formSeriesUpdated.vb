''' <summary>
''' Shows the series names queued in the shared tempSeriesUpdated collection in a themed list box,
''' then empties that collection so each name appears only once. Loading brings the window to the
''' front and into the taskbar, and closing clears the list.
''' </summary>
Public Class formSeriesUpdated
    Private Sub formSeriesUpdated_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Activate()
        Visible = True
        ShowInTaskbar = True
        BringToFront()
    End Sub
    Sub showSeriesUpdated()
        lb_seriesUpdated.Items.Clear()
        BackColor = theme_middleView_backColor
        lb_seriesUpdated.BackColor = theme_middleView_backColor
        Text = readLineTextFile(langPath, 47)

        lb_seriesUpdated.BackColor = theme_middleView_backColor
        lb_seriesUpdated.ForeColor = theme_middleView_bt_textColor
        For Each s In tempSeriesUpdated
            lb_seriesUpdated.Items.Add(s.seriesName)
        Next
        tempSeriesUpdated.Clear()
    End Sub

    Private Sub formSeriesUpdated_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        lb_seriesUpdated.Items.Clear()
    End Sub
End Class
