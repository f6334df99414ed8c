<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class serieActorsImages
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.components = New System.ComponentModel.Container()
        Me.tbl_serieDetailsPics = New System.Windows.Forms.TableLayoutPanel()
        Me.flp_serieDetailsActorsMain = New System.Windows.Forms.FlowLayoutPanel()
        Me.flp_serieDetailsBanners = New System.Windows.Forms.FlowLayoutPanel()
        Me.flp_serieDetailsSeasons = New System.Windows.Forms.FlowLayoutPanel()
        Me.rtb_serieComments = New System.Windows.Forms.RichTextBox()
        Me.tmr_changeImages = New System.Windows.Forms.Timer(Me.components)
        Me.tbl_serieDetailsPics.SuspendLayout()
        Me.SuspendLayout()
        '
        'tbl_serieDetailsPics
        '
        Me.tbl_serieDetailsPics.ColumnCount = 1
        Me.tbl_serieDetailsPics.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tbl_serieDetailsPics.Controls.Add(Me.flp_serieDetailsActorsMain, 0, 0)
        Me.tbl_serieDetailsPics.Controls.Add(Me.flp_serieDetailsBanners, 0, 1)
        Me.tbl_serieDetailsPics.Controls.Add(Me.flp_serieDetailsSeasons, 0, 2)
        Me.tbl_serieDetailsPics.Controls.Add(Me.rtb_serieComments, 0, 3)
        Me.tbl_serieDetailsPics.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbl_serieDetailsPics.Name = "tbl_serieDetailsPics"
        Me.tbl_serieDetailsPics.RowCount = 4
        Me.tbl_serieDetailsPics.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.tbl_serieDetailsPics.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tbl_serieDetailsPics.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.tbl_serieDetailsPics.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        '
        'flp_serieDetailsActorsMain
        '
        Me.flp_serieDetailsActorsMain.AutoScroll = True
        Me.flp_serieDetailsActorsMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flp_serieDetailsActorsMain.Name = "flp_serieDetailsActorsMain"
        '
        'flp_serieDetailsBanners
        '
        Me.flp_serieDetailsBanners.AutoScroll = True
        Me.flp_serieDetailsBanners.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flp_serieDetailsBanners.Name = "flp_serieDetailsBanners"
        '
        'flp_serieDetailsSeasons
        '
        Me.flp_serieDetailsSeasons.AutoScroll = True
        Me.flp_serieDetailsSeasons.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flp_serieDetailsSeasons.Name = "flp_serieDetailsSeasons"
        '
        'rtb_serieComments
        '
        Me.rtb_serieComments.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtb_serieComments.Name = "rtb_serieComments"
        Me.rtb_serieComments.ReadOnly = True
        '
        'tmr_changeImages
        '
        Me.tmr_changeImages.Interval = 5000
        '
        'serieActorsImages
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.tbl_serieDetailsPics)
        Me.Name = "serieActorsImages"
        Me.Size = New System.Drawing.Size(500, 600)
        Me.tbl_serieDetailsPics.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents tbl_serieDetailsPics As TableLayoutPanel
    Friend WithEvents flp_serieDetailsActorsMain As FlowLayoutPanel
    Friend WithEvents flp_serieDetailsBanners As FlowLayoutPanel
    Friend WithEvents flp_serieDetailsSeasons As FlowLayoutPanel
    Friend WithEvents rtb_serieComments As RichTextBox
    Friend WithEvents tmr_changeImages As Timer
End Class
