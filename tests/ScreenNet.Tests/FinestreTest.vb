Imports ScreenNet

Public Class FinestreTest

    ''' <summary>
    ''' Opens the Window menu before searching it, then matches an item by Name or by Text, so one
    ''' helper finds both the fixed commands and the entries titled with a child window's caption.
    ''' </summary>
    Private Function Voce(ByVal frm As frmScreenNet, ByVal testo As String) As ToolStripItem
        ApriMenu(frm.mnWindow)
        Return frm.mnWindow.DropDownItems.Cast(Of ToolStripItem).First(Function(v) v.Name = testo OrElse v.Text = testo)
    End Function

    <Fact>
    Sub AffiancaSovrapponiRiduciScegliEChiudi()
        Dim frm = Principale()
        Dim a = NuovaImmagine(frm, 40, 30)
        Dim b = NuovaImmagine(frm, 40, 30)
        ' Vertical tiling puts the two same-size children side by side: same top and height,
        ' different left. Horizontal tiling below stacks them instead, so the coordinate that
        ' differs swaps.
        Voce(frm, "mnWindowsVertical").PerformClick()
        Assert.Equal(a.Height, b.Height)
        Assert.NotEqual(a.Left, b.Left)
        Assert.Equal(a.Top, b.Top)
        Voce(frm, "mnWindowsOrizzontal").PerformClick()
        Assert.Equal(a.Left, b.Left)
        Assert.NotEqual(a.Top, b.Top)
        Voce(frm, "mnWindowsSovrapponi").PerformClick()
        Assert.NotEqual(a.Location, b.Location)
        Voce(frm, "mnWindowsDisponi").PerformClick()

        ' Riduci minimizes both children. Picking one entry by its caption restores only that
        ' window and leaves the other minimized.
        Voce(frm, "mnWindowRiduci").PerformClick()
        Assert.True(a.WindowState = FormWindowState.Minimized AndAlso b.WindowState = FormWindowState.Minimized)
        Voce(frm, a.Text).PerformClick()
        Assert.Equal(FormWindowState.Normal, a.WindowState)
        Assert.Equal(FormWindowState.Minimized, b.WindowState)
        ' The designer's own Riduci tutte only minimizes.
        frm.mnWindowRiduciTutte.PerformClick()
        Assert.True(a.WindowState = FormWindowState.Minimized AndAlso b.WindowState = FormWindowState.Minimized)
        Assert.Equal(2, frm.MdiChildren.Length)

        ' Once Chiudi has closed every child, the item is looked up again and must be disabled,
        ' since no window is left to close.
        Voce(frm, "mnWindowChiudi").PerformClick()
        Assert.Empty(frm.MdiChildren)
        Assert.False(Voce(frm, "mnWindowChiudi").Enabled)
    End Sub

    <Fact>
    Sub LIconaNascondeEMostraLaFinestraEOffreCattureEOpzioni()
        Dim frm = Principale()
        frm.WindowState = FormWindowState.Normal
        ' The icon's double click is raised by calling the handler through Chiama. Attendi then
        ' lets the queued UI work run before the taskbar state is read.
        Chiama(frm, "ntfIcon_MouseDoubleClick", frm.ntfIcon, New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0))
        Attendi()
        ' Mono raises no ClientSizeChanged on minimizing, so the window leaves the taskbar but
        ' frmScreenNet_ClientSizeChanged does not hide it there.
        Assert.False(frm.ShowInTaskbar)
        frm.mnVisualizzaNotify.PerformClick()
        Attendi()
        Assert.True(frm.Visible AndAlso frm.ShowInTaskbar)
        Assert.Equal(FormWindowState.Normal, frm.WindowState)

        ' Autosave is off, showing captures is on and the stored region is 30×20, so repeating the
        ' last region from the tray menu must open exactly one image window of that size.
        ScreenNet.My.MySettings.Default.Autosave = False
        ScreenNet.My.MySettings.Default.ShowCaptured = True
        ScreenNet.My.MySettings.Default.CapturedRec = New Rectangle(0, 0, 30, 20)
        frm.mnLastRegionNotify.PerformClick()
        Assert.Equal(New Size(30, 20), frm.MdiChildren.Cast(Of frmImage).Single.PictureBox1.Image.Size)
        Using d As New Dialoghi
            ' Quando scripts Cancel on the frmConfig opened by the tray's configuration item, and
            ' Finiti is asserted after the click to confirm that this dialog was met.
            d.Quando(Of frmConfig)(Sub(f) f.Cancel_Button.PerformClick())
            frm.mnConfigNotify.PerformClick()
            Assert.True(d.Finiti)
        End Using
    End Sub

End Class
