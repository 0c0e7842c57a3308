''' <summary>
''' Dialog for choosing a new image size in pixels or as a percentage of the original, optionally
''' keeping proportions. Setting ImageSize stores the original size and seeds the pixel boxes and
''' labels. Change handlers then update the other dimension or the computed pixel labels. Reading
''' ImageSize returns the pixel boxes or the percentage labels, depending on the selected option.
''' </summary>
Public Class frmResize

    Dim lSize As Size


    Friend Property ImageSize() As Size
        Get
            Dim res As New Size
            If optPixel.Checked Then
                res = New Size(NumericUpDown1.Value, NumericUpDown2.Value)
            ElseIf optPercent.Checked Then
                res = New Size(lblWNew.Text, lblHNew.Text)
            End If
            ' With neither option checked, res stays 0x0, so the stored original size is returned.
            If res.Width = 0 OrElse res.Height = 0 Then Return lSize
            Return res
        End Get
        Set(ByVal value As Size)
            ' Dimensioni dell'immagine da ridimensionare: base per proporzioni e percentuali.
            lSize = value
            ' Maximum is raised before Value is assigned, since a Value above Maximum throws
            ' ArgumentOutOfRangeException.
            NumericUpDown1.Maximum = Math.Max(NumericUpDown1.Maximum, value.Width)
            NumericUpDown2.Maximum = Math.Max(NumericUpDown2.Maximum, value.Height)
            NumericUpDown1.Value = value.Width
            NumericUpDown2.Value = value.Height
            lblW.Text = value.Width : lblWNew.Text = value.Width
            lblH.Text = value.Height : lblHNew.Text = value.Height
        End Set
    End Property

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub


    Private Sub NumericUpDown1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown1.ValueChanged
        ' The Visible check ignores changes made while the setter seeds values before the dialog
        ' is shown.
        If Not Visible OrElse Not chkProporzioni.Checked Then Return
        If sender Is NumericUpDown1 Then
            ' For example, with an 800x600 original and width 400, the ratio is 0.5, so height
            ' becomes 300.
            Dim lperc As Decimal = NumericUpDown1.Value / lSize.Width
            NumericUpDown2.Value = lSize.Height * lperc
        End If
    End Sub

    Private Sub optPixel_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optPixel.CheckedChanged, optPercent.CheckedChanged
        grpPixel.Enabled = sender Is optPixel
        grpPercent.Enabled = sender Is optPercent
    End Sub

    Private Sub numHeightPerc_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numWidthPerc.ValueChanged, numHeightPerc.ValueChanged
        If Not Visible Then Return
        If chkProporzioni.Checked Then
            Dim num As NumericUpDown = sender
            If sender Is numHeightPerc Then
                ' Setting the other box fires this handler again, but with an equal value, so it
                ' stops there.
                numWidthPerc.Value = num.Value
            Else
                numHeightPerc.Value = num.Value
            End If
        End If
        ' Fix truncates toward zero: 601 at 50% gives 300.
        lblHNew.Text = Fix(lSize.Height * numHeightPerc.Value / 100)
        lblWNew.Text = Fix(lSize.Width * numWidthPerc.Value / 100)
    End Sub
End Class
