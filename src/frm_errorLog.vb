''' <summary>
''' Shows a plain-text log file in the rich text box, scrolled to its end. The file is reloaded on
''' load, after a new file is picked in the open-file dialog, and on each timer tick. The timer runs
''' only between Start and Stop clicks. Load writes "5000" into the refresh box, which sets the
''' timer interval to 5000 ms.
''' </summary>
Public Class frm_errorLog

	Private logFilePath As String = Application.StartupPath + "\data\errorLog.txt"
	Private logRefreshRate As Integer = 5
	Private Sub frm_errorLog_Load(sender As Object, e As EventArgs) Handles MyBase.Load
		tb_logFilePath.Text = logFilePath
		ofd_logFile.FileName = logFilePath

		tb_logRefresh.Text = "5000"
		logFileLoadRefresh()
	End Sub

	Private Sub bt_logRefreshStart_Click(sender As Object, e As EventArgs) Handles bt_logRefreshStart.Click
		tmr_logRefresh.Start()
	End Sub

	Private Sub bt_logRefreshStop_Click(sender As Object, e As EventArgs) Handles bt_logRefreshStop.Click
		tmr_logRefresh.Stop()
	End Sub

	Private Sub tmr_logRefresh_Tick(sender As Object, e As EventArgs) Handles tmr_logRefresh.Tick
		logFileLoadRefresh()
	End Sub

	Private Sub bt_logOpenFile_Click(sender As Object, e As EventArgs) Handles bt_logOpenFile.Click
		If ofd_logFile.ShowDialog = DialogResult.OK Then
			logFilePath = ofd_logFile.FileName
			tb_logFilePath.Text = logFilePath
			logFileLoadRefresh()
		End If
	End Sub
	Private Sub logFileLoadRefresh()
		' A missing file leaves the box showing its previous contents.
		If IO.File.Exists(logFilePath) Then
			rtb_logFileDisplay.Clear()
			Try
				rtb_logFileDisplay.LoadFile(logFilePath, RichTextBoxStreamType.PlainText)
				rtb_logFileDisplay.SelectionStart = Me.rtb_logFileDisplay.Text.Length
				Me.rtb_logFileDisplay.ScrollToCaret()
			Catch ex As Exception
				visuals.showError("in debug window", ex)
			End Try
		End If
	End Sub

	Private Sub tb_logRefresh_TextChanged(sender As Object, e As EventArgs) Handles tb_logRefresh.TextChanged
		Dim newRate As Integer
		If tb_logRefresh.Text <> "" AndAlso Integer.TryParse(tb_logRefresh.Text, newRate) AndAlso newRate > 0 Then
			logRefreshRate = newRate
		End If
		' Empty, non-numeric or non-positive text keeps the last accepted rate, so typing "abc"
		' after "5000" leaves the interval at 5000.
		tmr_logRefresh.Interval = logRefreshRate
	End Sub

	Private Sub bt_clearFileLog_Click(sender As Object, e As EventArgs) Handles bt_clearFileLog.Click
		Try
			' Create truncates the file to zero length, and Close releases the handle so later
			' reloads can open it.
			IO.File.Create(logFilePath).Close()

		Catch ex As Exception
			visuals.showError("in clearFilelog debug window", ex)
		End Try

	End Sub
End Class
