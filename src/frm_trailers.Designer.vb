<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_trailers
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frm_trailers))
        Me.lb_trailers = New System.Windows.Forms.ListBox()
        Me.wb_trailers = New System.Windows.Forms.WebBrowser()
        Me.SuspendLayout()
        '
        'lb_trailers
        '
        Me.lb_trailers.Dock = System.Windows.Forms.DockStyle.Left
        Me.lb_trailers.FormattingEnabled = True
        Me.lb_trailers.HorizontalScrollbar = True
        Me.lb_trailers.ItemHeight = 16
        Me.lb_trailers.Location = New System.Drawing.Point(0, 0)
        Me.lb_trailers.Margin = New System.Windows.Forms.Padding(4)
        Me.lb_trailers.Name = "lb_trailers"
        Me.lb_trailers.Size = New System.Drawing.Size(229, 569)
        Me.lb_trailers.TabIndex = 0
        '
        'wb_trailers
        '
        Me.wb_trailers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.wb_trailers.Location = New System.Drawing.Point(229, 0)
        Me.wb_trailers.Margin = New System.Windows.Forms.Padding(4)
        Me.wb_trailers.MinimumSize = New System.Drawing.Size(27, 25)
        Me.wb_trailers.Name = "wb_trailers"
        Me.wb_trailers.ScriptErrorsSuppressed = True
        Me.wb_trailers.Size = New System.Drawing.Size(711, 569)
        Me.wb_trailers.TabIndex = 2
        '
        'frm_trailers
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(940, 569)
        Me.Controls.Add(Me.wb_trailers)
        Me.Controls.Add(Me.lb_trailers)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frm_trailers"
        Me.Text = "frm_trailers"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lb_trailers As ListBox
    Friend WithEvents wb_trailers As WebBrowser
End Class
