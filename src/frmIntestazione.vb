' A form that previews a header strip. Each checkbox change, colour pick or form load calls
' Preview, which rebuilds the whole image. Preview joins the checked computer name, user, date and
' time into a small line, places the sample text below it, and swaps the result into PictureBox1.
' The picBorder, picFontColor and picSfondo swatches hold their colours in BackColor, and Preview
' reads the background and font colours from there.
Option Explicit On
Imports System.Drawing.Graphics
Public Class frmIntestazione

    Private Sub frmIntestazione_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub

    Private Sub frmIntestazione_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' A default item is selected before the first render, so the combo never starts empty.
        cbPosition.SelectedIndex = 0
        Preview()
    End Sub

    Private Sub GroupBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Preview()
    End Sub

    Private Sub GroupBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox2.Click

    End Sub
    Private Sub Preview()
        Dim Template As Bitmap
        Dim g As System.Drawing.Graphics
        Dim i1, i2 As Integer
        Dim sTesto As String = Nothing
        Dim s2 As String = "Testo di esempio"
        i1 = 0 : i2 = 0
        Dim fFont As New Font("Verdana", 16, FontStyle.Bold)
        ' The info line takes vertical space only when at least one field is checked. Otherwise i2
        ' stays 0 and the sample text starts at the top.
        If chkData.Checked Or chkOra.Checked Or chkPc.Checked Or chkUser.Checked Then
            Dim FFont2 As New Font("Verdana", 10, FontStyle.Bold)
            i2 = FFont2.Height
            FFont2.Dispose()

        End If
        ' The box height is the info line plus two heights of the 16pt font. For example, i2 = 16
        ' and fFont.Height = 26 give i1 = 68.
        i1 = i2 + (fFont.Height * 2)
        Template = New Bitmap(PictureBox1.Width, i1 * 14)

        g = Graphics.FromImage(Template)
        g.Clear(picSfondo.BackColor)
        g.Dispose()
        PictureBox1.Height = i1
        fFont.Dispose()
        fFont = New Font("Verdana", 10, FontStyle.Bold)
        If chkPc.Checked Then
            ' A comma is added only after earlier text, so the fields appear in the order PC,
            ' user, date, time. If nothing is checked, sTesto stays Nothing.
            If sTesto IsNot Nothing Then sTesto += ", "
            sTesto += My.Computer.Name
        End If
        If chkUser.Checked Then
            If sTesto IsNot Nothing Then sTesto += ", "
            sTesto += My.User.Name
        End If
        If chkData.Checked Then
            If sTesto IsNot Nothing Then sTesto += ", "
            sTesto += Format(DateTime.Now, "dd/MM/yyyy")
        End If
        If chkOra.Checked Then
            If sTesto IsNot Nothing Then sTesto += ", "
            sTesto += Format(DateTime.Now, "HH:mm:ss")
        End If

        Template = CreateText(Template, sTesto, New Point(0, 0), Color.Black, fFont, False)
        fFont.Dispose()
        ' Drawing at y = i2 places the sample text just below the info line.
        Template = CreateText(Template, s2, New Point(0, i2), picFontColor.BackColor, Nothing, False)
        ' The old bitmap is released before it is replaced, because each call creates a new one.
        If PictureBox1.Image IsNot Nothing Then PictureBox1.Image.Dispose()
        PictureBox1.Image = Template


    End Sub
    Private Sub chkData_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkData.CheckedChanged, chkPc.CheckedChanged, chkOra.CheckedChanged, chkUser.CheckedChanged
        Preview()
    End Sub
    ''' <summary>
    ''' One handler serves all three swatches. The swatch is taken from sender, and its BackColor
    ''' seeds the dialog.
    ''' </summary>
    Private Sub ColoreImposta(ByVal sender As Object, ByVal e As System.EventArgs) Handles picBorder.DoubleClick, picFontColor.DoubleClick, picSfondo.DoubleClick
        Dim pic As PictureBox = CType(sender, PictureBox)
        With ColorDialog1
            .Color = pic.BackColor
            .SolidColorOnly = False
            .AnyColor = True

            ' The swatch changes and the preview redraws only when the dialog returns OK.
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                pic.BackColor = .Color
                Preview()
            End If
        End With


    End Sub

End Class
