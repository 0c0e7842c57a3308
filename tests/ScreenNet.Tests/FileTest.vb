Imports ScreenNet

''' <summary>
''' Tests opening, recent files and saving: an image opened through the file dialog, dropped on the
''' window or pasted, a recent file that has gone, Save As in the format of its extension, and
''' autosave with a counter formula. FileImmagine writes a 40 by 30 picture of quarters to a fresh
''' temporary path, and Immagini lists the image windows open in the main window.
''' </summary>
Public Class FileTest

    Private Function FileImmagine(ByVal ext As String, ByVal formato As Imaging.ImageFormat) As String
        Dim nome = PercorsoTemporaneo(ext)
        Immagine(40, 30).Save(nome, formato)
        Return nome
    End Function

    Private Function Immagini(ByVal frm As frmScreenNet) As List(Of frmImage)
        Return frm.MdiChildren.Cast(Of frmImage).ToList
    End Function

    <Fact>
    Sub ApriTrascinaEIncollaApronoUnaFinestraImmagine()
        Dim frm = Principale()
        ScreenNet.My.MySettings.Default.Autosave = False
        ScreenNet.My.MySettings.Default.ShowCaptured = True
        Dim png = FileImmagine(".png", Imaging.ImageFormat.Png)
        Using d As New Dialoghi
            ' The dialog step types the path into Mono's file box and presses Open.
            d.File(png)
            frm.mnApri.PerformClick()
            Assert.True(d.Finiti)
        End Using
        Assert.Single(Immagini(frm))
        Assert.Equal(png, Immagini(frm)(0).FileName)
        Assert.Equal(New Size(40, 30), Immagini(frm)(0).PictureBox1.Image.Size)

        Dim jpg = FileImmagine(".jpg", Imaging.ImageFormat.Jpeg)
        Dim dati As New DataObject(DataFormats.FileDrop, New String() {jpg})
        ' The drop goes through the form's own DragDrop handler, which adds a second window.
        Chiama(frm, "frmScreenNet_DragDrop", frm, New DragEventArgs(dati, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
        Assert.Equal(2, Immagini(frm).Count)

        ' Mono's clipboard answers ContainsImage but gives no image back, so under Mono only the
        ' menu's half of Paste as new is seen: the item is enabled while the clipboard holds one.
        Clipboard.SetImage(Immagine(25, 15))
        ApriMenu(frm.mnModifica)
        Assert.True(frm.mnPasteNew.Enabled)
        ' Only the enabled state is checked; the click just must not throw.
        frm.mnPasteNew.PerformClick()
    End Sub

    <Fact>
    Sub UnFileRecenteCheNonEsistePiuSiToglieConIlSuoMessaggio()
        Dim frm = Principale()
        Dim bmp = FileImmagine(".bmp", Imaging.ImageFormat.Bmp)
        ' Recent files are one string split at |, and the first entry names a file that does not
        ' exist.
        ScreenNet.My.MySettings.Default.LastFiles = "/manca/a.png|" & bmp & "|c|d|e"
        ' The menu entries are filled when the menu is activated, so mnLast4 shows the fourth
        ' entry, d.
        Chiama(frm, "mnStrip_MenuActivate", frm, EventArgs.Empty)
        Assert.True(frm.mnLast4.Available AndAlso frm.mnLast4.Text = "d")
        Using d As New Dialoghi
            d.Messaggio()
            frm.mnLast1.PerformClick()
            Assert.Equal("Il file specificato non esiste più!", d.Messaggi.Single)
        End Using
        ' The missing entry is dropped and the rest move up, so the bmp file is now first.
        Assert.Equal(bmp & "|c|d|e", ScreenNet.My.MySettings.Default.LastFiles)
        Chiama(frm, "mnStrip_MenuActivate", frm, EventArgs.Empty)
        ' After the menu is filled again, the first entry opens the bmp file.
        frm.mnLast1.PerformClick()
        Assert.Equal(bmp, Immagini(frm).Single.FileName)
    End Sub

    <Fact>
    Sub SalvaScriveNelFormatoDellEstensioneEMemorizzaIlFile()
        Dim frm = Principale()
        ScreenNet.My.MySettings.Default.Autosave = False
        ScreenNet.My.MySettings.Default.AutoSavePrompt = False
        ScreenNet.My.MySettings.Default.LastFiles = ""
        ScreenNet.My.MySettings.Default.ShowCaptured = True
        ScreenNet.My.MySettings.Default.CapturedRec = New Rectangle(10, 10, 20, 10)
        ApriMenu(frm.mnCattura)
        frm.mnLastRegion.PerformClick()
        Dim img = Immagini(frm).Single
        img.Activate()
        Attendi()
        Dim jpg = PercorsoTemporaneo(".jpg")
        Using d As New Dialoghi
            d.File(jpg)
            ' Save As takes the format from the .jpg extension, clears Changed and makes the file
            ' the only recent entry, since the list was emptied above.
            frm.mnSaveAs.PerformClick()
            Assert.True(d.Finiti)
        End Using
        Using salvata = Image.FromFile(jpg)
            Assert.Equal(Imaging.ImageFormat.Jpeg.Guid, salvata.RawFormat.Guid)
        End Using
        Assert.False(img.Changed)
        Assert.Equal(jpg, ScreenNet.My.MySettings.Default.LastFiles)
    End Sub

    <Fact>
    Sub ConAutosaveLaCatturaFiniseNellaCartellaConNomeEdEstensione()
        Dim frm = Principale()
        Dim cartella = PercorsoTemporaneo()
        Directory.CreateDirectory(cartella)
        With ScreenNet.My.MySettings.Default
            .Autosave = True
            .ShowCaptured = True
            .SendToClipboard = False
            .FolderNameDefault = cartella
            .FileNameDefault = "=""Cattura""###"
            ' With the counter at 6, the formula names the capture Cattura7.
            .CounterLast = 6
            .ExtensionDefault = ".png"
            .CapturedRec = New Rectangle(0, 0, 50, 40)
        End With
        Try
            ApriMenu(frm.mnCattura)
            frm.mnLastRegion.PerformClick()
            Dim salvata = Path.Combine(cartella, "Cattura7.png")
            Assert.True(File.Exists(salvata))
            Using img = Image.FromFile(salvata)
                ' The saved image keeps the size of the captured region, 50 by 40.
                Assert.Equal(New Size(50, 40), img.Size)
                Assert.Equal(Imaging.ImageFormat.Png.Guid, img.RawFormat.Guid)
            End Using
        Finally
            ' Autosave is turned off again so later tests do not write files.
            ScreenNet.My.MySettings.Default.Autosave = False
        End Try
    End Sub

End Class
