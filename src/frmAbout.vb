''' <summary>
''' Nome e versione del programma con i testi msgAbout, License e Readme.
''' </summary>
Public Class frmAbout

    Private Sub frmAbout_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Text = My.Application.Info.ProductName
        picImg.Image = My.Resources.Schermo.ToBitmap
        Cancel_Button.Visible = False
        lblNome.Text = My.Application.Info.ProductName & " " & My.Application.Info.Version.ToString
        txtTesto.Text = My.Resources.msgAbout & Environment.NewLine & Environment.NewLine & My.Resources.License & Environment.NewLine & Environment.NewLine & My.Resources.Readme
        txtTesto.Select(0, 0)
    End Sub

End Class
