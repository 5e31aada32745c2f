Option Explicit On

''' <summary>
''' The version box that [F1] opens. The OK button closes it through its DialogResult, and it is
''' also the form's AcceptButton and CancelButton, so Enter and Esc close it too.
''' </summary>
Public Class frmAbout

    ''' <summary>
    ''' Product name, version and copyright come from the assembly's attributes.
    ''' </summary>
    Private Sub frmAbout_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        lblProductName.Text = My.Application.Info.ProductName
        lblVersion.Text = "バージョン " & My.Application.Info.Version.ToString
        lblCopyright.Text = My.Application.Info.Copyright
        lblDescription.Text = My.Resources.Description

    End Sub

End Class
