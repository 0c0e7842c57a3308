Imports ScreenNet

''' <summary>
''' Image-window tests for effects, turns, resizing, zoom, text and closing unsaved work. Each test
''' builds a fresh main window with Principale and a test image with NuovaImmagine, and the asserts
''' expect red at its top-left pixels.
''' </summary>
Public Class ImmagineTest

    <Fact>
    Sub EffettiCambianoIPixelEAnnullaLiToglie()
        Dim frm = Principale()
        Dim img = NuovaImmagine(frm, 40, 30)
        ' Grey scale must make pixel (5,5) a grey with equal channels, strictly between black and
        ' white. The window's own Undo then has to bring the red back.
        img.mnScalaGrigio.PerformClick()
        Dim c = Pixel(img, 5, 5)
        Assert.True(c.R = c.G AndAlso c.G = c.B AndAlso c.R > 0 AndAlso c.R < 255)
        img.UndoToolStripMenuItem.PerformClick()
        Assert.Equal(Color.Red.ToArgb, Pixel(img, 5, 5).ToArgb)

        ' The negative of red (255,0,0) is (0,255,255), which is Cyan. This time the main
        ' toolbar's Undo button reverts it, so both Undo paths act on the same history.
        img.mnNegative.PerformClick()
        Assert.Equal(Color.Cyan.ToArgb, Pixel(img, 5, 5).ToArgb)
        frm.btnUndo.PerformClick()
        Assert.Equal(Color.Red.ToArgb, Pixel(img, 5, 5).ToArgb)

        img.mnSepia.PerformClick()
        ' Pixel (35,25) lies in the bottom-right quarter, where sepia is expected to keep red and
        ' green at 255 and lower only blue.
        c = Pixel(img, 35, 25)
        Assert.True(c.R = 255 AndAlso c.G = 255 AndAlso c.B < 255)
        img.UndoToolStripMenuItem.PerformClick()

        ' The shadow adds 25 pixels to each dimension, so 40×30 becomes 65×55. Undoing it gives
        ' back 40×30 and leaves the toolbar Undo disabled, because no step is left.
        img.mnShadow.PerformClick()
        Assert.Equal(New Size(65, 55), img.PictureBox1.Image.Size)
        img.UndoToolStripMenuItem.PerformClick()
        Assert.Equal(New Size(40, 30), img.PictureBox1.Image.Size)
        Assert.False(frm.btnUndo.Enabled)
        ' At the base image the window's Undo gives it back as it was opened.
        img.Undo(img.UndoToolStripMenuItem, EventArgs.Empty)
        Assert.Equal(Color.Red.ToArgb, Pixel(img, 5, 5).ToArgb)
    End Sub

    <Fact>
    Sub RuotaSpostaIQuartiEScambiaLeDimensioni()
        ' libgdiplus ignores the flips on the image window's bitmap, so under Mono only the turns
        ' are seen; the flips go through the same handler.
        Dim frm = Principale()
        Dim img = NuovaImmagine(frm, 40, 30)
        ' A quarter turn swaps the sides, so 40×30 becomes 30×40.
        img.Ruota90DX.PerformClick()
        Assert.Equal(New Size(30, 40), img.PictureBox1.Image.Size)
        ' Turned right, the bottom-left blue quarter is now at the top left.
        Assert.Equal(Color.Blue.ToArgb, Pixel(img, 2, 2).ToArgb)
        ' One right turn followed by two left turns nets one left turn from the start. That moves
        ' the original top-right corner to the top left, where Lime is expected.
        img.mnRuota90SX.PerformClick()
        img.mnRuota90SX.PerformClick()
        Assert.Equal(Color.Lime.ToArgb, Pixel(img, 2, 2).ToArgb)
    End Sub

    <Fact>
    Sub RidimensionaInPixelConProporzioniEInPercentuale()
        Dim frm = Principale()
        Dim img = NuovaImmagine(frm, 40, 30)
        Using d As New Dialoghi
            ' The dialog opens with the current width of 40. Setting 80 doubles the height as
            ' well, 30 to 60, because proportions are kept.
            d.Quando(Of frmResize)(Sub(f)
                                       Assert.Equal(40D, f.NumericUpDown1.Value)
                                       f.NumericUpDown1.Value = 80
                                       f.OK_Button.PerformClick()
                                   End Sub)
            img.mnResize.PerformClick()
        End Using
        Assert.Equal(New Size(80, 60), img.PictureBox1.Image.Size)
        Using d As New Dialoghi
            d.Quando(Of frmResize)(Sub(f)
                                       ' In percent mode only the width percentage is set. 25 % of
                                       ' 80×60 gives 20×15, so the height follows the width.
                                       f.optPercent.Checked = True
                                       f.numWidthPerc.Value = 25
                                       f.OK_Button.PerformClick()
                                   End Sub)
            img.mnResize.PerformClick()
        End Using
        Assert.Equal(New Size(20, 15), img.PictureBox1.Image.Size)
        Using d As New Dialoghi
            ' Cancel must leave the 20×15 image unchanged.
            d.Quando(Of frmResize)(Sub(f) f.Cancel_Button.PerformClick())
            img.mnResize.PerformClick()
        End Using
        Assert.Equal(New Size(20, 15), img.PictureBox1.Image.Size)
    End Sub

    <Fact>
    Sub ZoomDaPulsantiListaRotellaETastierino()
        Dim frm = Principale()
        Dim img = NuovaImmagine(frm, 100, 80)
        ' At 100 % the picture box is as wide as the 100-pixel image, so its width reads as the
        ' zoom percent. Zoom in then steps it to 110.
        frm.tsZoom100.PerformClick()
        Assert.Equal(100, img.PictureBox1.Width)
        frm.btnZoomIn.PerformClick()
        Assert.Equal(110, img.PictureBox1.Width)
        ' ToolStripMenuItem7 is expected to set 75 % and show "75 %". A forward wheel notch (delta
        ' 120) then moves 75 to 80, and keypad plus moves 80 to 90.
        frm.ToolStripMenuItem7.PerformClick()
        Assert.Equal(75, img.PictureBox1.Width)
        Assert.Equal("75 %", frm.tsImageZoom.Text)
        Evento(img, "OnMouseWheel", New MouseEventArgs(MouseButtons.None, 0, 5, 5, 120))
        Assert.Equal(80, img.PictureBox1.Width)
        Evento(img, "OnKeyUp", New KeyEventArgs(Keys.Add))
        Assert.Equal(90, img.PictureBox1.Width)
        ' Keypad minus and the zoom-out button each step down by 10, from 90 to 70, which is why a
        ' single assert follows both.
        Evento(img, "OnKeyUp", New KeyEventArgs(Keys.Subtract))
        frm.btnZoomOut.PerformClick()
        Assert.Equal(70, img.PictureBox1.Width)
        ' tsZ200 sets 200 %, so the box width doubles to 200.
        frm.tsZ200.PerformClick()
        Assert.Equal(200, img.PictureBox1.Width)
    End Sub

    <Fact>
    Sub IlTestoSegueIlMouseEUnClicLoFissa()
        Dim frm = Principale()
        Dim img = NuovaImmagine(frm, 200, 100)
        frm.tsZoom100.PerformClick()
        ' A half-transparent blue and a bold 32-point Verdana are stored first, so the text dialog
        ' can be checked for offering them.
        Dim colore = Color.FromArgb(128, 0, 0, 255)
        ScreenNet.My.MySettings.Default.TextColor = colore
        Dim carattere As New Font("Verdana", 32.0!, FontStyle.Bold)
        ScreenNet.My.MySettings.Default.TextFont = carattere
        Using d As New Dialoghi
            d.Quando(Of frmTesto)(Sub(f)
                                      f.TextBox1.Text = "ScreenNet"
                                      ' Button2 leads to the font dialog that the second Quando
                                      ' answers. After it, the colour swatch must still show the
                                      ' stored colour.
                                      f.Button2.PerformClick()
                                      Assert.Equal(colore.ToArgb, f.picColor.BackColor.ToArgb)
                                      f.btnOk.PerformClick()
                                  End Sub)
            ' Mono's font dialog: the font is confirmed, the colour left as offered.
            d.Quando(Of Form)(Sub(f) f.Controls.OfType(Of Button).First(Function(b) b.Text = "OK").PerformClick())
            frm.btnTextConfig.PerformClick()
            Assert.True(d.Finiti)
        End Using
        Assert.Equal("ScreenNet", ScreenNet.My.MySettings.Default.LastText)
        Assert.Equal(colore.ToArgb, ScreenNet.My.MySettings.Default.TextColor.ToArgb)
        ' Without Verdana, Mono's dialog gives back a small font of its own; the text below keeps
        ' the program's default one.
        ScreenNet.My.MySettings.Default.TextFont = carattere
        ' Confirming the dialog leaves the image in text mode, where mouse moves only preview the
        ' text.
        Assert.Equal(ScreenNetStatus.Text, img.Status)
        Dim prima = New Bitmap(img.PictureBox1.Image)
        ' The first move previews at x=110 and the second at x=10. The click at (10,10) fixes the
        ' text there and returns the window to normal.
        Evento(img.PictureBox1, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 110, 10, 0))
        Evento(img.PictureBox1, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, 10, 10, 0))
        Evento(img.PictureBox1, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 10, 10, 0))
        Assert.Equal(ScreenNetStatus.Normal, img.Status)
        Dim dopo = CType(img.PictureBox1.Image, Bitmap)
        ' Row 25 across the first 100 columns is compared with the copy taken before the click,
        ' and at least one pixel must differ where the 32-point text lies below y=10.
        Dim diversi = Enumerable.Range(0, 100).Count(Function(x) dopo.GetPixel(x, 25).ToArgb <> prima.GetPixel(x, 25).ToArgb)
        Assert.True(diversi > 0)
        ' Only the last preview stays: nothing was drawn where the mouse passed first.
        Assert.Equal(prima.GetPixel(195, 60).ToArgb, dopo.GetPixel(195, 60).ToArgb)
        ' The window's Undo removes the fixed text. The direct Undo call that follows, now at the
        ' base image, must keep pixel (20,25) as it was.
        img.UndoToolStripMenuItem.PerformClick()
        Assert.Equal(prima.GetPixel(20, 25).ToArgb, Pixel(img, 20, 25).ToArgb)
        img.Undo(img.UndoToolStripMenuItem, EventArgs.Empty)
        Assert.Equal(prima.GetPixel(20, 25).ToArgb, Pixel(img, 20, 25).ToArgb)
    End Sub

    <Fact>
    Sub ChiudereUnImmagineNonSalvataChiedeDiSalvare()
        Dim frm = Principale()
        ' With autosave off, a region capture gives an image marked Changed. Closing it asks to
        ' save: Cancel keeps the window, and No closes and disposes it.
        ScreenNet.My.MySettings.Default.Autosave = False
        ScreenNet.My.MySettings.Default.ShowCaptured = True
        ScreenNet.My.MySettings.Default.CapturedRec = New Rectangle(0, 0, 30, 20)
        ApriMenu(frm.mnCattura)
        frm.mnLastRegion.PerformClick()
        Dim img = frm.MdiChildren.Cast(Of frmImage).Single
        Assert.True(img.Changed)
        Using d As New Dialoghi
            d.Messaggio(DialogResult.Cancel)
            img.Close()
            ' Exactly one message must be shown, and it must contain the unsaved-image notice.
            Assert.Contains("non è stata salvata", d.Messaggi.Single)
        End Using
        Assert.False(img.IsDisposed)
        Using d As New Dialoghi
            d.Messaggio(DialogResult.No)
            img.Close()
        End Using
        Assert.True(img.IsDisposed)
    End Sub

End Class
