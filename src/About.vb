''' <summary>
''' Fills the about box from the assembly information: title for the caption and title label, plus
''' version and description.
''' </summary>
Public Class About
    Private Sub About_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Text = My.Application.Info.Title
        lbl_title.Text = My.Application.Info.Title
        lbl_version.Text = My.Application.Info.Version.ToString
        lbl_description.Text = My.Application.Info.Description
    End Sub
End Class
