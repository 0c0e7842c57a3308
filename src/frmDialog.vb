''' <summary>
''' Base delle finestre di dialogo: immagine a sinistra, OK e Annulla in basso a destra.
''' </summary>
Public Class frmDialog

    Private Sub frmDialog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Mono does not move the anchored buttons when a derived dialog sets its own ClientSize, so
        ' they are placed at the bottom right here, where frmIntestazione's designer puts them.
        Cancel_Button.Location = New Point(ClientSize.Width - Cancel_Button.Width - 15, ClientSize.Height - Cancel_Button.Height - 10)
        OK_Button.Location = New Point(Cancel_Button.Left - OK_Button.Width - 6, Cancel_Button.Top)
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
