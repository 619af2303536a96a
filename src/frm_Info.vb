''' <summary>
''' Shows the product name, version and company of the program.
''' </summary>
Public Class frm_Info

    Private Sub frm_Info_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lbl_Produkt.Text = My.Application.Info.ProductName
        lbl_Version.Text = "Version " & My.Application.Info.Version.ToString(2)
        lbl_Firma.Text = My.Application.Info.CompanyName
    End Sub

End Class
