''' <summary>
''' Lets the user search series by name, preview a selected result and add it through addSerie. A
''' search fills tempSeriesName from getSeriesByName and fills the list box from it. Selecting and
''' adding then match the list box text against that list by name. While the form is open, the main
''' form's TopMost flag is cleared, and topMostCheck records whether to restore it on closing.
''' </summary>
Public Class form_addSeries
    ''' <summary>
    ''' Results of the last search, Nothing until a search has run or when getSeriesByName returns
    ''' Nothing.
    ''' </summary>
    Private tempSeriesName As List(Of serieName)
    ''' <summary>
    ''' True only when the main form was topmost at load, so TopMost is restored only in that case.
    ''' </summary>
    Private topMostCheck As Boolean

    Private Sub form_addSeries_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        topMostCheck = False
        If frm_main.TopMost Then
            frm_main.TopMost = False
            topMostCheck = True
        End If
        BackColor = theme_middleView_backColor
        For Each ac As Control In Me.Controls
            ac.BackColor = theme_middleView_bt_backColor
            ac.ForeColor = theme_middleView_bt_textColor
        Next
        tempSeriesName = Nothing
        tb_searchSerie.Clear()
        lb_seriesName.Items.Clear()
        rtb_overview.Text = ""
        Dim s As New System.IO.FileStream(Application.StartupPath & "\data\imgs\emptyBanner.jpg", IO.FileMode.Open, IO.FileAccess.Read)
        ' The image is copied, as one read from a stream needs it open.
        pb_banner.Image = New Bitmap(Image.FromStream(s))
        s.Close()

        ' Each caption reads its own line of the language file at langPath.
        Text = readLineTextFile(langPath, 71)
        bt_searchSerie.Text = readLineTextFile(langPath, 72)
        bt_addExit.Text = readLineTextFile(langPath, 73)
        bt_cancel.Text = readLineTextFile(langPath, 74)
    End Sub

    Private Sub bt_cancel_Click(sender As Object, e As EventArgs) Handles bt_cancel.Click
        Me.Close()
        If topMostCheck Then
            frm_main.TopMost = True
        End If
    End Sub

    Sub bt_searchSerie_Click(sender As Object, e As EventArgs) Handles bt_searchSerie.Click
        lb_seriesName.Items.Clear()
        ' Empty search text leaves the list cleared and keeps the previous tempSeriesName.
        If tb_searchSerie.Text <> "" Then
            Try
                ' Removes a leftover search temp file before querying; a failure here is reported
                ' through showError, but the search still runs.
                If My.Computer.FileSystem.FileExists(Application.StartupPath & "\data\temp\searchTemp.xml") Then
                    My.Computer.FileSystem.DeleteFile(Application.StartupPath & "\data\temp\searchTemp.xml")
                End If
            Catch ex As Exception
                showError("999", ex)
            End Try
            tempSeriesName = getSeriesByName(tb_searchSerie.Text)
            If Not IsNothing(tempSeriesName) Then
                For Each s In tempSeriesName
                    lb_seriesName.Items.Add(s.seriesName)
                Next
            End If
        End If

    End Sub

    Private Sub lb_seriesName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lb_seriesName.SelectedIndexChanged
        ' Matches by display name, so when several results share a name, each match rewrites the
        ' banner and overview and the last one wins.
        For Each ser As serieName In tempSeriesName
            If ser.seriesName = lb_seriesName.Text Then
                If ser.banner <> "" Then
                    ' The banner value is appended to a base location read from the config file
                    ' and loaded by the PictureBox from there.
                    pb_banner.ImageLocation = readLineTextFile(fileConfig, 67) & ser.banner
                Else
                    Dim s As New System.IO.FileStream(Application.StartupPath & "\data\imgs\emptyBanner.jpg", System.IO.FileMode.Open, System.IO.FileAccess.Read)
                    pb_banner.Image = New Bitmap(Image.FromStream(s))
                    s.Close()
                End If
                rtb_overview.Clear()
                ' Builds labelled lines for first aired, network and status, then a blank line and
                ' the overview, each label taken from the language file.
                rtb_overview.Text += readLineTextFile(langPath, 26) & ": " & ser.firstAired & vbNewLine & readLineTextFile(langPath, 27) & ": " & ser.network & vbNewLine & readLineTextFile(langPath, 25) & ": " & ser.status & vbNewLine & vbNewLine &
                                     readLineTextFile(langPath, 32) & ": " & ser.overview
            End If
        Next

    End Sub

    Private Sub tb_searchSerie_KeyDown(sender As Object, e As KeyEventArgs) Handles tb_searchSerie.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Stops the Enter key from reaching the text box, so it only triggers the search.
            e.SuppressKeyPress = True
            bt_searchSerie.PerformClick()
        End If
    End Sub

    Private Sub bt_addExit_Click(sender As Object, e As EventArgs) Handles bt_addExit.Click
        If Not IsNothing(tempSeriesName) Then
            Dim check As Boolean = False
            Dim serieId As String = ""
            ' With duplicate names, the id of the last matching result is kept.
            For Each ser As serieName In tempSeriesName
                If ser.seriesName = lb_seriesName.Text And check = False Then
                    serieId = ser.id
                End If
            Next
            For Each s2 In seriesList
                If s2.id = serieId Then
                    check = True
                End If
            Next
            ' An id already in seriesList is rejected, and with nothing selected serieId stays
            ' empty and nothing is added.
            If check = True Then
                showError("0", "Already Exists!")
            ElseIf serieId <> "" Then

                addSerie(serieId)

            End If
        End If
    End Sub

    Private Sub bt_watchTrailer_Click(sender As Object, e As EventArgs)
        If lb_seriesName.Items.Count > 0 Then
            If lb_seriesName.Text <> "" Then

            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs on every close path, including the title bar button, so the main form regains TopMost
    ''' however the dialog ends.
    ''' </summary>
    Private Sub form_addSeries_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        If topMostCheck Then
            frm_main.TopMost = True
        End If

    End Sub
End Class
