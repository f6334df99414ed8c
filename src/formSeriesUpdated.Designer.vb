<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class formSeriesUpdated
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formSeriesUpdated))
        Me.lb_seriesUpdated = New System.Windows.Forms.ListBox()
        Me.SuspendLayout()
        '
        'lb_seriesUpdated
        '
        Me.lb_seriesUpdated.FormattingEnabled = True
        Me.lb_seriesUpdated.HorizontalScrollbar = True
        Me.lb_seriesUpdated.Location = New System.Drawing.Point(0, 0)
        Me.lb_seriesUpdated.Name = "lb_seriesUpdated"
        Me.lb_seriesUpdated.Size = New System.Drawing.Size(332, 394)
        Me.lb_seriesUpdated.TabIndex = 0
        '
        'formSeriesUpdated
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(331, 395)
        Me.Controls.Add(Me.lb_seriesUpdated)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "formSeriesUpdated"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "formSeriesUpdated"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lb_seriesUpdated As ListBox
End Class
