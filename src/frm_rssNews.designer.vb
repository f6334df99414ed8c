<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_rssNews
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_rssNews))
        Me.wb_rssNews = New System.Windows.Forms.WebBrowser()
        Me.SuspendLayout()
        '
        'wb_rssNews
        '
        Me.wb_rssNews.Dock = System.Windows.Forms.DockStyle.Fill
        Me.wb_rssNews.Location = New System.Drawing.Point(0, 0)
        Me.wb_rssNews.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wb_rssNews.Name = "wb_rssNews"
        Me.wb_rssNews.ScriptErrorsSuppressed = True
        Me.wb_rssNews.Size = New System.Drawing.Size(862, 643)
        Me.wb_rssNews.TabIndex = 0
        '
        'frm_rssNews
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(862, 643)
        Me.Controls.Add(Me.wb_rssNews)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frm_rssNews"
        Me.Text = "Rss News"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents wb_rssNews As WebBrowser
End Class
