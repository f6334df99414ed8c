<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_errorLog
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
		Me.components = New System.ComponentModel.Container()
		Me.tb_logFilePath = New System.Windows.Forms.TextBox()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.bt_logOpenFile = New System.Windows.Forms.Button()
		Me.tb_logRefresh = New System.Windows.Forms.TextBox()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.rtb_logFileDisplay = New System.Windows.Forms.RichTextBox()
		Me.bt_logRefreshStart = New System.Windows.Forms.Button()
		Me.bt_logRefreshStop = New System.Windows.Forms.Button()
		Me.tmr_logRefresh = New System.Windows.Forms.Timer(Me.components)
		Me.ofd_logFile = New System.Windows.Forms.OpenFileDialog()
		Me.Panel1 = New System.Windows.Forms.Panel()
		Me.bt_clearFileLog = New System.Windows.Forms.Button()
		Me.Panel1.SuspendLayout()
		Me.SuspendLayout()
		'
		'tb_logFilePath
		'
		Me.tb_logFilePath.Location = New System.Drawing.Point(101, 4)
		Me.tb_logFilePath.Name = "tb_logFilePath"
		Me.tb_logFilePath.ReadOnly = True
		Me.tb_logFilePath.Size = New System.Drawing.Size(397, 22)
		Me.tb_logFilePath.TabIndex = 0
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.Location = New System.Drawing.Point(4, 9)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(91, 17)
		Me.Label1.TabIndex = 1
		Me.Label1.Text = "Log File Path"
		'
		'bt_logOpenFile
		'
		Me.bt_logOpenFile.Location = New System.Drawing.Point(504, 3)
		Me.bt_logOpenFile.Name = "bt_logOpenFile"
		Me.bt_logOpenFile.Size = New System.Drawing.Size(101, 25)
		Me.bt_logOpenFile.TabIndex = 2
		Me.bt_logOpenFile.Text = "Open log file"
		Me.bt_logOpenFile.UseVisualStyleBackColor = True
		'
		'tb_logRefresh
		'
		Me.tb_logRefresh.Location = New System.Drawing.Point(186, 35)
		Me.tb_logRefresh.Name = "tb_logRefresh"
		Me.tb_logRefresh.Size = New System.Drawing.Size(149, 22)
		Me.tb_logRefresh.TabIndex = 3
		'
		'Label2
		'
		Me.Label2.AutoSize = True
		Me.Label2.Location = New System.Drawing.Point(4, 38)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(173, 17)
		Me.Label2.TabIndex = 5
		Me.Label2.Text = "Log Refresh (millseconds)"
		'
		'rtb_logFileDisplay
		'
		Me.rtb_logFileDisplay.Dock = System.Windows.Forms.DockStyle.Fill
		Me.rtb_logFileDisplay.Font = New System.Drawing.Font("Lucida Sans Typewriter", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.rtb_logFileDisplay.Location = New System.Drawing.Point(0, 0)
		Me.rtb_logFileDisplay.Name = "rtb_logFileDisplay"
		Me.rtb_logFileDisplay.ReadOnly = True
		Me.rtb_logFileDisplay.Size = New System.Drawing.Size(691, 716)
		Me.rtb_logFileDisplay.TabIndex = 6
		Me.rtb_logFileDisplay.Text = ""
		'
		'bt_logRefreshStart
		'
		Me.bt_logRefreshStart.Location = New System.Drawing.Point(340, 35)
		Me.bt_logRefreshStart.Name = "bt_logRefreshStart"
		Me.bt_logRefreshStart.Size = New System.Drawing.Size(129, 27)
		Me.bt_logRefreshStart.TabIndex = 7
		Me.bt_logRefreshStart.Text = "Start Log Refresh"
		Me.bt_logRefreshStart.UseVisualStyleBackColor = True
		'
		'bt_logRefreshStop
		'
		Me.bt_logRefreshStop.Location = New System.Drawing.Point(477, 35)
		Me.bt_logRefreshStop.Name = "bt_logRefreshStop"
		Me.bt_logRefreshStop.Size = New System.Drawing.Size(130, 27)
		Me.bt_logRefreshStop.TabIndex = 8
		Me.bt_logRefreshStop.Text = "Stop Log Refresh"
		Me.bt_logRefreshStop.UseVisualStyleBackColor = True
		'
		'tmr_logRefresh
		'
		Me.tmr_logRefresh.Interval = 5000
		'
		'ofd_logFile
		'
		Me.ofd_logFile.DefaultExt = "txt"
		Me.ofd_logFile.FileName = "logFile.txt"
		'
		'Panel1
		'
		Me.Panel1.Controls.Add(Me.bt_clearFileLog)
		Me.Panel1.Controls.Add(Me.Label1)
		Me.Panel1.Controls.Add(Me.bt_logRefreshStop)
		Me.Panel1.Controls.Add(Me.tb_logFilePath)
		Me.Panel1.Controls.Add(Me.bt_logRefreshStart)
		Me.Panel1.Controls.Add(Me.bt_logOpenFile)
		Me.Panel1.Controls.Add(Me.tb_logRefresh)
		Me.Panel1.Controls.Add(Me.Label2)
		Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
		Me.Panel1.Location = New System.Drawing.Point(0, 0)
		Me.Panel1.Name = "Panel1"
		Me.Panel1.Size = New System.Drawing.Size(691, 67)
		Me.Panel1.TabIndex = 9
		'
		'bt_clearFileLog
		'
		Me.bt_clearFileLog.Location = New System.Drawing.Point(611, 5)
		Me.bt_clearFileLog.Name = "bt_clearFileLog"
		Me.bt_clearFileLog.Size = New System.Drawing.Size(68, 57)
		Me.bt_clearFileLog.TabIndex = 9
		Me.bt_clearFileLog.Text = "Clear file"
		Me.bt_clearFileLog.UseVisualStyleBackColor = True
		'
		'frm_errorLog
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(691, 716)
		Me.Controls.Add(Me.Panel1)
		Me.Controls.Add(Me.rtb_logFileDisplay)
		Me.Name = "frm_errorLog"
		Me.Text = "ErrorLog"
		Me.Panel1.ResumeLayout(False)
		Me.Panel1.PerformLayout()
		Me.ResumeLayout(False)

	End Sub

	Friend WithEvents tb_logFilePath As TextBox
	Friend WithEvents Label1 As Label
	Friend WithEvents bt_logOpenFile As Button
	Friend WithEvents tb_logRefresh As TextBox
	Friend WithEvents Label2 As Label
	Friend WithEvents rtb_logFileDisplay As RichTextBox
	Friend WithEvents bt_logRefreshStart As Button
	Friend WithEvents bt_logRefreshStop As Button
	Friend WithEvents tmr_logRefresh As Timer
	Friend WithEvents ofd_logFile As System.Windows.Forms.OpenFileDialog
	Friend WithEvents Panel1 As Panel
	Friend WithEvents bt_clearFileLog As Button
End Class
