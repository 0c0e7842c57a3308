Imports ScreenNet

''' <summary>
''' Drives region capture end to end. A borderless window painted with known quarters is put on
''' screen, and the region form that each capture opens is answered through Dialoghi. The captured
''' image is then checked pixel by pixel against that window's background. Prepara sets things so a
''' capture opens only an image window, and Conferma moves the region form over the target before
''' confirming. Other tests cover setup without capture, multiple capture, the drag form frmGrap and
''' the wallpaper menu.
''' </summary>
Public Class CatturaTest

    ''' <summary>A window of its own on screen, showing Immagine(300, 240), to capture.</summary>
    Private Function Bersaglio() As Form
        ' Borderless and placed by hand, so the region confirmed at 540,330 falls inside its 300
        ' by 240 area.
        Dim f As New Form With {.FormBorderStyle = FormBorderStyle.None, .StartPosition = FormStartPosition.Manual,
                                .Location = New Point(500, 300), .Size = New Size(300, 240), .BackgroundImage = Immagine(300, 240), .ShowInTaskbar = False}
        f.Show()
        Attendi(500)
        Return f
    End Function

    ''' <summary>
    ''' Shows each capture in a window and turns off autosave, its prompt and the clipboard, so a
    ''' capture opens no other dialog.
    ''' </summary>
    Private Sub Prepara()
        With ScreenNet.My.MySettings.Default
            .ShowCaptured = True
            .Autosave = False
            .AutoSavePrompt = False
            .SendToClipboard = False
            .WaitTime = 200
            .IncludeProgram = True
        End With
    End Sub

    Private Sub Conferma(ByVal f As frmRegion)
        f.Location = New Point(540, 330)
        Attendi(300)
        f.btnConferma.PerformClick()
    End Sub

    Private Sub UgualeAlBersaglio(ByVal bersaglio As Form, ByVal img As Image)
        Dim rec = ScreenNet.My.MySettings.Default.CapturedRec
        Dim origine = bersaglio.PointToScreen(Point.Empty)
        Assert.Equal(rec.Size, img.Size)
        Dim atteso = CType(bersaglio.BackgroundImage, Bitmap)
        For Each p In {New Point(0, 0), New Point(rec.Width - 1, rec.Height - 1), New Point(rec.Width \ 2, rec.Height \ 2), New Point(5, rec.Height - 5)}
            ' rec is in screen coordinates and origine is the target's client origin, so
            ' subtracting gives the spot in the background image; with rec.X 540 and origine.X
            ' 500, capture column 0 maps to image column 40.
            Assert.Equal(atteso.GetPixel(rec.X - origine.X + p.X, rec.Y - origine.Y + p.Y).ToArgb, CType(img, Bitmap).GetPixel(p.X, p.Y).ToArgb)
        Next
    End Sub

    <Fact>
    Sub RettangoloCatturaIPixelIncorniciatiEUltimaRegioneLiRipete()
        Dim frm = Principale()
        Prepara()
        Dim b = Bersaglio()
        Try
            Using d As New Dialoghi
                d.Quando(Of frmRegion)(AddressOf Conferma)
                ApriMenu(frm.mnCattura)
                frm.mnRegion.PerformClick()
                ' Finiti is checked right after the click, so the region form must have been
                ' answered before PerformClick returned.
                Assert.True(d.Finiti)
            End Using
            Dim rec = ScreenNet.My.MySettings.Default.CapturedRec
            Assert.True(rec.Width > 100 AndAlso rec.Height > 50)
            UgualeAlBersaglio(b, frm.MdiChildren.Cast(Of frmImage).Single.PictureBox1.Image)
            ApriMenu(frm.mnCattura)
            Assert.True(frm.mnLastRegion.Enabled)
            frm.mnLastRegion.PerformClick()
            UgualeAlBersaglio(b, frm.MdiChildren.Cast(Of frmImage).Last.PictureBox1.Image)
            Assert.Equal(2, frm.MdiChildren.Length)
        Finally
            b.Dispose()
        End Try
    End Sub

    <Fact>
    Sub SenzaRegioneUltimaRegioneEDisabilitata()
        Dim frm = Principale()
        ' An empty saved region must leave both Last region entries disabled, in the menu and on
        ' the toolbar drop-down.
        ScreenNet.My.MySettings.Default.CapturedRec = Rectangle.Empty
        ApriMenu(frm.mnCattura)
        Assert.False(frm.mnLastRegion.Enabled)
        ApriMenu(frm.btnCattura)
        Assert.False(frm.btnLastRegion.Enabled)
    End Sub

    <Fact>
    Sub ConfiguraImpostaLaRegioneSenzaCatturareEscNonCatturaNulla()
        Dim frm = Principale()
        Prepara()
        ScreenNet.My.MySettings.Default.CapturedRec = Rectangle.Empty
        Using d As New Dialoghi
            d.Quando(Of frmRegion)(AddressOf Conferma)
            frm.mnRegionSetup.PerformClick()
            ' The wait gives the timer-driven step time to answer the region form before Finiti is
            ' checked.
            Attendi(1500)
            Assert.True(d.Finiti)
        End Using
        Assert.True(ScreenNet.My.MySettings.Default.CapturedRec.Width > 0)
        Dim impostata = ScreenNet.My.MySettings.Default.CapturedRec
        Using d As New Dialoghi
            ' Esc on the region form must cancel: no image window opens and the saved region stays
            ' as set.
            d.Quando(Of frmRegion)(Sub(f) Evento(f, "OnKeyDown", New KeyEventArgs(Keys.Escape)))
            ApriMenu(frm.mnCattura)
            frm.mnRegion.PerformClick()
            Assert.True(d.Finiti)
        End Using
        Assert.Empty(frm.MdiChildren)
        Assert.Equal(impostata, ScreenNet.My.MySettings.Default.CapturedRec)
    End Sub

    <Fact>
    Sub AcquisizioneMultiplaRiparteDopoUnaCatturaRiuscita()
        Dim frm = Principale()
        Prepara()
        Dim b = Bersaglio()
        ApriMenu(frm.mnCattura)
        frm.mnMultiCapture.PerformClick()
        Try
            Using d As New Dialoghi
                ' With multiple capture on, a successful capture opens the region form again; the
                ' second step closes it to end the run.
                d.Quando(Of frmRegion)(AddressOf Conferma).Quando(Of frmRegion)(Sub(f) f.Close())
                ApriMenu(frm.mnCattura)
                frm.mnRegion.PerformClick()
                Assert.True(d.Finiti)
            End Using
            Assert.Single(frm.MdiChildren)
        Finally
            ' Multiple capture is a toggle, so clicking it again turns it off for later tests.
            ApriMenu(frm.mnCattura)
            frm.mnMultiCapture.PerformClick()
            ApriMenu(frm.mnCattura)
            b.Dispose()
        End Try
    End Sub

    <Fact>
    Sub LAreaSiTrascinaInOgniVersoEscLaAnnulla()
        Dim g As New frmGrap With {.Location = Point.Empty, .Size = New Size(400, 300), .BackgroundImage = Immagine(400, 300)}
        g.Show()
        Attendi()
        Evento(g, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 60, 50, 0))
        Evento(g, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 30, 40, 0))
        Evento(g, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 10, 20, 0))
        ' Dragging up and left from 60,50 to 10,20 must give the normalised rectangle at 10,20
        ' sized 50 by 30, in screen coordinates.
        Dim atteso = g.RectangleToScreen(New Rectangle(10, 20, 50, 30))
        Evento(g, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 10, 20, 0))
        Assert.Equal(atteso, g.theRec)
        Assert.False(g.Visible)

        g = New frmGrap With {.Location = Point.Empty, .Size = New Size(400, 300)}
        g.Show()
        Evento(g, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 60, 50, 0))
        Evento(g, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 100, 90, 0))
        ' Esc during a drag leaves an empty rectangle and hides the form.
        Evento(g, "OnKeyDown", New KeyEventArgs(Keys.Escape))
        Assert.Equal(0, g.theRec.Width)
        Assert.False(g.Visible)
    End Sub

    <Fact>
    Sub SfondoDesktopApreIlFileDelRegistroOAvvisa()
        Dim frm = Principale()
        Prepara()
        Dim png = PercorsoTemporaneo(".png")
        Immagine(64, 48).Save(png, Imaging.ImageFormat.Png)
        ' The wallpaper menu takes its file from this value under the current user's desktop key.
        Dim chiave = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Control Panel\Desktop")
        chiave.SetValue("Wallpaper", png)
        frm.mnWallpaper.PerformClick()
        Dim img = frm.MdiChildren.Cast(Of frmImage).Single
        Assert.Equal(png, img.FileName)
        Assert.Equal(New Size(64, 48), img.PictureBox1.Image.Size)

        ' A path that does not exist must give the message and open no second window.
        chiave.SetValue("Wallpaper", png & ".manca")
        Using d As New Dialoghi
            d.Messaggio()
            frm.mnWallpaper.PerformClick()
            Assert.Equal("Impossibile recuperare l'immagine del Desktop!", d.Messaggi.Single)
        End Using
        Assert.Single(frm.MdiChildren)
    End Sub

End Class
