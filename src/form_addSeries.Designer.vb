<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class form_addSeries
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
        Me.tb_searchSerie = New System.Windows.Forms.TextBox()
        Me.bt_searchSerie = New System.Windows.Forms.Button()
        Me.lb_seriesName = New System.Windows.Forms.ListBox()
        Me.pb_banner = New System.Windows.Forms.PictureBox()
        Me.rtb_overview = New System.Windows.Forms.RichTextBox()
        Me.bt_addExit = New System.Windows.Forms.Button()
        Me.bt_cancel = New System.Windows.Forms.Button()
        CType(Me.pb_banner, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tb_searchSerie
        '
        Me.tb_searchSerie.Location = New System.Drawing.Point(5, 7)
        Me.tb_searchSerie.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.tb_searchSerie.Name = "tb_searchSerie"
        Me.tb_searchSerie.Size = New System.Drawing.Size(407, 22)
        Me.tb_searchSerie.TabIndex = 0
        '
        'bt_searchSerie
        '
        Me.bt_searchSerie.Location = New System.Drawing.Point(419, 6)
        Me.bt_searchSerie.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.bt_searchSerie.Name = "bt_searchSerie"
        Me.bt_searchSerie.Size = New System.Drawing.Size(347, 25)
        Me.bt_searchSerie.TabIndex = 2
        Me.bt_searchSerie.Text = "Procurar"
        Me.bt_searchSerie.UseVisualStyleBackColor = True
        '
        'lb_seriesName
        '
        Me.lb_seriesName.FormattingEnabled = True
        Me.lb_seriesName.ItemHeight = 16
        Me.lb_seriesName.Location = New System.Drawing.Point(5, 38)
        Me.lb_seriesName.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.lb_seriesName.Name = "lb_seriesName"
        Me.lb_seriesName.Size = New System.Drawing.Size(407, 212)
        Me.lb_seriesName.TabIndex = 1
        '
        'pb_banner
        '
        Me.pb_banner.Location = New System.Drawing.Point(5, 262)
        Me.pb_banner.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.pb_banner.Name = "pb_banner"
        Me.pb_banner.Size = New System.Drawing.Size(760, 140)
        Me.pb_banner.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pb_banner.TabIndex = 3
        Me.pb_banner.TabStop = False
        '
        'rtb_overview
        '
        Me.rtb_overview.Location = New System.Drawing.Point(419, 38)
        Me.rtb_overview.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.rtb_overview.Name = "rtb_overview"
        Me.rtb_overview.ReadOnly = True
        Me.rtb_overview.Size = New System.Drawing.Size(345, 212)
        Me.rtb_overview.TabIndex = 5
        Me.rtb_overview.Text = ""
        '
        'bt_addExit
        '
        Me.bt_addExit.Location = New System.Drawing.Point(231, 407)
        Me.bt_addExit.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.bt_addExit.Name = "bt_addExit"
        Me.bt_addExit.Size = New System.Drawing.Size(128, 50)
        Me.bt_addExit.TabIndex = 3
        Me.bt_addExit.Text = "Adicionar e Sair"
        Me.bt_addExit.UseVisualStyleBackColor = True
        '
        'bt_cancel
        '
        Me.bt_cancel.Location = New System.Drawing.Point(381, 407)
        Me.bt_cancel.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.bt_cancel.Name = "bt_cancel"
        Me.bt_cancel.Size = New System.Drawing.Size(128, 50)
        Me.bt_cancel.TabIndex = 4
        Me.bt_cancel.Text = "Cancelar"
        Me.bt_cancel.UseVisualStyleBackColor = True
        '
        'form_addSeries
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(779, 498)
        Me.ControlBox = False
        Me.Controls.Add(Me.bt_cancel)
        Me.Controls.Add(Me.bt_addExit)
        Me.Controls.Add(Me.rtb_overview)
        Me.Controls.Add(Me.pb_banner)
        Me.Controls.Add(Me.lb_seriesName)
        Me.Controls.Add(Me.bt_searchSerie)
        Me.Controls.Add(Me.tb_searchSerie)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Name = "form_addSeries"
        Me.ShowInTaskbar = False
        Me.Text = "Adicionar Série"
        CType(Me.pb_banner, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tb_searchSerie As TextBox
    Friend WithEvents bt_searchSerie As Button
    Friend WithEvents lb_seriesName As ListBox
    Friend WithEvents pb_banner As PictureBox
    Friend WithEvents rtb_overview As RichTextBox
    Friend WithEvents bt_addExit As Button
    Friend WithEvents bt_cancel As Button
End Class
