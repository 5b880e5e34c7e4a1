''' <summary>
''' Shows the application's product name and version from its assembly info, and closes when OK is
''' clicked.
''' </summary>
Public Class frmAbout

    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblProduct.Text = My.Application.Info.ProductName
        ' Version.ToString() shows all four parts: major.minor.build.revision.
        lblVersion.Text = "Versão " & My.Application.Info.Version.ToString()
    End Sub

    Private Sub BttOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BttOK.Click
        Me.Close()
    End Sub
End Class
