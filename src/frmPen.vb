''' <summary>
''' Colore, spessore e opacità della penna di frmImage. OK li salva, Annulla non cambia nulla.
''' </summary>
Public Class frmPen

    Private Sub frmPen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        picImg.Image = My.Resources.Pencil.ToBitmap
        ' Alpha is forced to 255 so the swatch always looks opaque. Transparency is set only
        ' through numOpacity.
        picColor.BackColor = Color.FromArgb(255, My.Settings.PenColor)
        numSize.Value = Math.Max(My.Settings.PenSize, 1)
        ' Stored values are clamped: a size below 1 becomes 1, and an opacity of 150 becomes 100.
        numOpacity.Value = Math.Min(Math.Max(My.Settings.PenOpacity, 0), 100)
    End Sub

    Private Sub picColor_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles picColor.DoubleClick
        ColorDialog1.Color = picColor.BackColor
        If ColorDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then picColor.BackColor = ColorDialog1.Color
    End Sub

    Private Sub frmPen_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Any close other than OK leaves the settings untouched.
        If Me.DialogResult <> Windows.Forms.DialogResult.OK Then Exit Sub
        ' The color is read from the swatch, so it is saved with alpha 255.
        My.Settings.PenColor = picColor.BackColor
        My.Settings.PenSize = numSize.Value
        My.Settings.PenOpacity = numOpacity.Value
        My.Settings.Save()
    End Sub

End Class
