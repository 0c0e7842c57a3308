Imports ScreenNet

Public Class PennaTest

    Private Sub Traccia(ByVal img As frmImage, ByVal y As Integer)
        ' Presses at x=2, moves in 2-pixel steps from 4 to 16 and releases at 16, all on row y in
        ' picture-box coordinates, which draws one horizontal stroke.
        Evento(img.PictureBox1, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 2, y, 0))
        For x = 4 To 16 Step 2
            Evento(img.PictureBox1, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, x, y, 0))
        Next
        Evento(img.PictureBox1, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 16, y, 0))
    End Sub

    ''' <summary>A blue pen of the given size and opacity, as frmPen would store it.</summary>
    Private Sub PennaBlu(ByVal spessore As Integer, ByVal opacita As Integer)
        With ScreenNet.My.MySettings.Default
            .PenColor = Color.Blue
            .PenSize = spessore
            .PenOpacity = opacita
        End With
    End Sub

    <Fact>
    Sub LaPennaDisegnaColColoreScelto_AnnullaToglieIlTratto()
        Dim frm = Principale()
        ' The pen is size 4 at full opacity, and the 100×80 image is shown at 200 %, so box
        ' coordinates are twice the image ones.
        PennaBlu(4, 100)
        Dim img = NuovaImmagine(frm, 100, 80)
        frm.tsZ200.PerformClick()
        ' PerformButtonClick clicks the button part of the split button, which toggles edit mode
        ' on.
        frm.btnEdit.PerformButtonClick()
        Assert.True(img.Edit)
        Traccia(img, 10)
        ' At 200 % the box point (10, 10) is the image pixel (5, 5).
        Assert.Equal(Color.Blue.ToArgb, Pixel(img, 5, 5).ToArgb)
        ' Image row 15 is box row 30, well away from the stroke on box row 10, so it must still be
        ' red.
        Assert.Equal(Color.Red.ToArgb, Pixel(img, 5, 15).ToArgb)
        img.UndoToolStripMenuItem.PerformClick()
        Assert.Equal(Color.Red.ToArgb, Pixel(img, 5, 5).ToArgb)

        Using d As New Dialoghi
            ' The pen dialog must open with the stored size 4. Choosing lime and OK stores the new
            ' colour.
            d.Quando(Of frmPen)(Sub(f)
                                    Assert.Equal(4D, f.numSize.Value)
                                    f.picColor.BackColor = Color.Lime
                                    f.numOpacity.Value = 100
                                    f.OK_Button.PerformClick()
                                End Sub)
            frm.btnEditColor.PerformClick()
            Assert.True(d.Finiti)
        End Using
        ' The stroke on box row 20 falls on image row 10.
        Traccia(img, 20)
        Assert.Equal(Color.Lime.ToArgb, Pixel(img, 5, 10).ToArgb)

        Using d As New Dialoghi
            ' Cancel must discard both the yellow colour and size 30, leaving lime and 4 in the
            ' settings.
            d.Quando(Of frmPen)(Sub(f)
                                    f.picColor.BackColor = Color.Yellow
                                    f.numSize.Value = 30
                                    f.Cancel_Button.PerformClick()
                                End Sub)
            frm.btnEditColor.PerformClick()
        End Using
        Assert.Equal(Color.Lime.ToArgb, ScreenNet.My.MySettings.Default.PenColor.ToArgb)
        Assert.Equal(4, ScreenNet.My.MySettings.Default.PenSize)
        ' A second click toggles edit mode off again.
        frm.btnEdit.PerformButtonClick()
        Assert.False(img.Edit)
    End Sub

    <Fact>
    Sub LaPennaSemitrasparenteMescolaIlColore()
        Dim frm = Principale()
        ' At 50 % opacity, blue over red gives roughly half of each channel, so R and B are
        ' expected between 100 and 160. At 100 % zoom, pixel (10,10) lies on the stroke.
        PennaBlu(4, 50)
        Dim img = NuovaImmagine(frm, 100, 80)
        frm.tsZoom100.PerformClick()
        frm.btnEdit.PerformButtonClick()
        Traccia(img, 10)
        Dim c = Pixel(img, 10, 10)
        Assert.True(c.R > 100 AndAlso c.R < 160 AndAlso c.B > 100 AndAlso c.B < 160)
        frm.btnEdit.PerformButtonClick()
    End Sub

    <Fact>
    Sub AdattataAllaFinestraLaPennaDisegnaSottoIlPuntatore()
        Dim frm = Principale()
        PennaBlu(20, 100)
        Dim img = NuovaImmagine(frm, 1600, 400)
        ' Fit to screen is clicked only if it is not already on. Attendi(100) lets the layout
        ' settle before the box size is read.
        If Not img.fitToScreen Then frm.tsFitToScreen.PerformClick()
        Attendi(100)
        Assert.True(img.fitToScreen)
        frm.btnEdit.PerformButtonClick()
        ' The image is centred in the box, with empty bands above and below it.
        Dim scala = Math.Min(img.PictureBox1.Width / 1600, img.PictureBox1.Height / 400)
        Dim y = CInt(100 * scala + (img.PictureBox1.Height - 400 * scala) / 2)
        Evento(img.PictureBox1, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, CInt(150 * scala), y, 0))
        Evento(img.PictureBox1, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, CInt(250 * scala), y, 0))
        Evento(img.PictureBox1, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, CInt(250 * scala), y, 0))
        ' The stroke runs from image x 150 to 250 at image row 100, so the 20-wide pen must cover
        ' pixel (200,100).
        Assert.Equal(Color.Blue.ToArgb, Pixel(img, 200, 100).ToArgb)
        frm.btnEdit.PerformButtonClick()
    End Sub

    <Fact>
    Sub AboutMostraNomeVersioneETesti()
        Dim frm = Principale()
        Using d As New Dialoghi
            d.Quando(Of frmAbout)(Sub(f)
                                      ' Opacity is compared to 2 decimal places. The name label
                                      ' must read the product name, a space and the version, and
                                      ' the text box must contain the license, the about message
                                      ' and the readme.
                                      Assert.Equal(0.85, f.Opacity, 2)
                                      Assert.Equal(ScreenNet.My.MyProject.Application.Info.ProductName & " " & ScreenNet.My.MyProject.Application.Info.Version.ToString, f.lblNome.Text)
                                      Assert.Contains(ScreenNet.My.Resources.License, f.txtTesto.Text)
                                      Assert.Contains(ScreenNet.My.Resources.msgAbout, f.txtTesto.Text)
                                      Assert.Contains(ScreenNet.My.Resources.Readme, f.txtTesto.Text)
                                      f.OK_Button.PerformClick()
                                  End Sub)
            frm.mnAbout.PerformClick()
            Assert.True(d.Finiti)
        End Using
    End Sub

End Class
