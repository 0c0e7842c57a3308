''' <summary>
''' Cornice da spostare e ridimensionare sopra la zona da catturare. La conferma memorizza in
''' CapturedRec il rettangolo dello schermo incorniciato da pnlArea e mette Tag a True.
''' </summary>
Public Class frmRegion

    Private Sub Conferma(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnConferma.Click, pnlArea.DoubleClick
        My.Settings.CapturedRec = pnlArea.RectangleToScreen(pnlArea.ClientRectangle)
        Me.Tag = True
        ' Nasconde la cornice e lascia ridisegnare lo schermo prima della cattura.
        Me.Hide()
        Application.DoEvents()
        Me.Close()
    End Sub

    Private Sub frmRegion_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

End Class
