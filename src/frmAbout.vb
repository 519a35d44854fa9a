Public Class frmAbout

    Private Sub frmAbout_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Name and version come from the project file, through the assembly's attributes.
        lbl_product.Text = My.Application.Info.ProductName & " " & My.Application.Info.Version.ToString(2)
    End Sub

    Private Sub btn_ok_Click(sender As Object, e As EventArgs) Handles btn_ok.Click
        Me.Close()
    End Sub
End Class
