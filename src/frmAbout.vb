''' <summary>
''' About box: product name, version and copyright from the product constants.
''' </summary>
Public Class frmAbout

    Private Sub frmAbout_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = "About " & ProductInfo.AppTitle
        lblProduct.Text = ProductInfo.AppName
        lblVersion.Text = "Version " & ProductInfo.AppVersion
        lblCopyright.Text = ProductInfo.CopyInfo & vbCrLf & ProductInfo.CopyrightText
    End Sub

    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        Me.Close()
    End Sub
End Class
