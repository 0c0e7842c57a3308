' Manages the main capture window and its MDI preview children: it grabs screen pixels under a
' rectangle, outlines a window directly on the screen, and opens each captured or dropped image in
' a new frmImage child. NuovaForm wires every child to three handlers, which refresh the status
' bar, toggle the image toolbar, and record the last activated child in activeFrm. Load and
' FormClosing bracket the form's life: startup order is graphics, then settings, then bounds, then
' window state, then language. Closing disposes the tray icon and owned forms, then saves settings
' and the INI file.
Partial Public Class frmScreenNet
    Inherits System.Windows.Forms.Form
#Region "WindowUnderCursor"

    ''' <summary>
    ''' Fills a 128-space buffer through the three-argument GetClassName call and keeps only as many
    ''' characters as it reports written. For example, a return of 6 keeps the first 6 characters
    ''' and drops the padding.
    ''' </summary>
    Private Function GetClassName(ByVal hHandle As String) As String
        Dim sBuffer As String
        Dim initLen As Integer

        sBuffer = Space(128)
        initLen = GetClassName(hHandle, sBuffer, 128)
        sBuffer = sBuffer.Substring(0, initLen)

        Return sBuffer
    End Function

    ''' <summary>
    ''' Get the window under the cursor.
    ''' </summary>
    Private Function getWindowUnderCursor() As Integer
        ' Cursor.Position is read at call time in screen coordinates, which is what
        ' WindowFromPoint expects.
        Dim updatedCursorPosition = Cursor.Position
        Dim hWnd = WindowFromPoint(updatedCursorPosition.X, updatedCursorPosition.Y)
        Return hWnd
    End Function

    ''' <summary>
    ''' Draw a rectangle around the active window
    ''' </summary>
    Private Sub DrawWindowRect(ByVal hWnd As Integer)
        Dim rect As Rectangle = New Rectangle()
        GetWindowRect(hWnd, rect)

        ' A device context for handle zero covers the whole screen, so the red frame is painted
        ' over every window rather than inside this form.
        Dim myScreen = GetDC(IntPtr.Zero)
        Try
            Dim myGraph = Drawing.Graphics.FromHdc(myScreen)
            ' The inner Try disposes the Graphics before the outer Finally releases the DC it was
            ' built on, even if drawing throws.
            Try
                ' Converts the edge values read back from rect into the width and height that
                ' DrawRectangle needs.
                Dim currentRect = New Rectangle(rect.Left, rect.Top, rect.Right - rect.Left, rect.Bottom - rect.Top)
                myGraph.DrawRectangle(Pens.Red, currentRect)
            Finally
                myGraph.Dispose()
            End Try
        Finally
            ReleaseDC(IntPtr.Zero, myScreen)
        End Try

    End Sub

    ''' <summary>Within the selected window, capture the injected rectangle.</summary>
    Private Function CaptureRegion(winRec As Drawing.Rectangle) As Bitmap
        ' The bitmap is exactly the region's size, so a zero width or height makes the Bitmap
        ' constructor throw.
        Dim myScreenShot As New Bitmap(winRec.Width, winRec.Height)
        Dim graphicImage As Graphics = System.Drawing.Graphics.FromImage(myScreenShot)
        ' Copies screen pixels starting at winRec's screen position into the bitmap's origin; the
        ' caller owns and must dispose the returned bitmap.
        graphicImage.CopyFromScreen(winRec.X, winRec.Y, 0, 0, winRec.Size, CopyPixelOperation.SourceCopy)
        graphicImage.Dispose()
        Return myScreenShot
    End Function
#End Region
#Region "Gestione Form e MDI"
    ''' <summary>
    ''' Creare una nuova finestra mdi con l'immagine caricata. Se fromFileName nullo, file non salvato e non collegato ad un file
    ''' </summary>
    Private Function NuovaForm(ByRef myImage As System.Drawing.Image, Optional ByVal fromFileName As String = Nothing) As System.Windows.Forms.Form

        Dim frm As New frmImage
        frm.MdiParent = Me
        frm.Icon = Icon
        ' These handlers keep the status bar and image toolbar in step with whichever child is
        ' active.
        AddHandler frm.FormClosing, AddressOf mdiChild_Closing
        AddHandler frm.Activated, AddressOf mdiChild_Activated
        AddHandler frm.ZoomChanged, AddressOf mdiChild_ZoomChanged


        frm.setImage = myImage
        Dim fName = getName(My.Settings.FileNameDefault, -1)
        frm.FileName = fName
        ' With Autosave on and ShowCaptured off, the child is created but stays hidden, though it
        ' is still returned.
        If My.Settings.ShowCaptured OrElse (Not My.Settings.Autosave) Then
            frm.Show()
        End If
        ' A loaded file replaces the generated default name, so the child is linked to its source
        ' path.
        If fromFileName IsNot Nothing Then

            frm.FileName = fromFileName
        End If
        ' A new capture counts as unsaved only when Autosave is off, while a loaded file always
        ' starts unchanged.
        If fromFileName Is Nothing Then
            frm.Changed = (Not My.Settings.Autosave)
        Else
            frm.Changed = False
        End If
        Return frm

    End Function

    Private Sub mdiChild_Closing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs)

        ' If an earlier handler already cancelled the close, the toolbar is left as it is.
        If e.Cancel Then
            Exit Sub
        End If
        ' Hides the image tools on every child close; mdiChild_Activated shows them again when a
        ' child with an image gains focus.
        ToolBarImmagine(False)

    End Sub

    ''' <summary>Mostra zoom e dimensioni dell'immagine contenuta nell'anteprima corrente.</summary>
    Private Sub mdiChild_Activated(sender As Object, e As System.EventArgs)

        ' The cast assumes the sender is a frmImage, which holds because only NuovaForm attaches
        ' this handler.
        Dim frm As frmImage = DirectCast(sender, frmImage)
        ' With no image, the status bar, toolbar and activeFrm all keep their previous state.
        If frm.PictureBox1.Image Is Nothing Then
            Exit Sub
        End If

        Dim pBox = frm.PictureBox1
        tsImageSize.Text = "Size: " & pBox.Image.Width & " x " & pBox.Image.Height
        ' Shows bits per pixel, for example 32 for a 32bpp ARGB image.
        tsImageColor.Text = "Colors: " & Image.GetPixelFormatSize(pBox.Image.PixelFormat).ToString
        tsImageRes.Text = "Image resolution: " & pBox.Image.HorizontalResolution & " * " & pBox.Image.VerticalResolution

        ' Reuses the zoom handler so activation shows the child's current zoom and fit state.
        mdiChild_ZoomChanged(frm.Zoom, frm.fitToScreen)

        ToolBarImmagine(True)

        activeFrm = frm
    End Sub

    ''' <summary>Mostra lo zoom dell'immagine contenuta nell'anteprima corrente</summary>
    Private Sub mdiChild_ZoomChanged(theZoom As Integer, fitToScreen As Boolean)
        tsImageZoom.Text = theZoom.ToString & " %"
        tsFitToScreen.Checked = fitToScreen
    End Sub

    Private Sub ToolBarImmagine(ByVal bVisible As Boolean)
        btnSeparaImmagini.Visible = bVisible
        btnZoomIn.Visible = bVisible
        btnZoomOut.Visible = bVisible
        btnSeparaBtnImmagine.Visible = bVisible
        btnUndo.Visible = bVisible
        btnText.Visible = bVisible
        btnEdit.Visible = bVisible
    End Sub

    Private Function getNewName() As String
        ' The counter is incremented before use, so if it starts at 0 the first name is NewFile_1.
        nForms += 1
        Return "NewFile_" & nForms
    End Function

    Private Sub frmScreenNet_ClientSizeChanged(sender As Object, e As EventArgs) Handles Me.ClientSizeChanged
        ' When minimized, the window leaves the taskbar and is hidden, so it is reachable only
        ' through the tray icon.
        ShowInTaskbar = Not (WindowState = FormWindowState.Minimized)

        If WindowState = FormWindowState.Minimized Then Me.Hide()

        ' Exit Sub stops a minimized window from also reaching the Normal check; a maximized
        ' window skips both calls.
        If WindowState = FormWindowState.Minimized Then VisualizzaShortKeys() : Exit Sub
        If WindowState = FormWindowState.Normal Then VisualizzaShortKeys()
    End Sub

    Private Sub frmScreenNet_DragDrop(sender As Object, e As DragEventArgs) Handles Me.DragDrop
        Try
            ' Only the first dropped file is opened; a missing file or unreadable format falls
            ' into the Catch and shows a message.
            Dim fileName = DirectCast(e.Data.GetData(DataFormats.FileDrop), Array)(0).ToString
            Dim aImg As Image = Image.FromFile(fileName)
            NuovaForm(aImg, fileName)
        Catch ex As Exception
            MessageBox.Show("Errore durante il Drag & Drop del file. Verificare che il formato sia riconosciuto!")
        End Try


    End Sub

    Private Sub frmScreenNet_DragEnter(sender As Object, e As DragEventArgs) Handles Me.DragEnter
        ' Drops that are not files keep the default effect, so DragDrop is not raised for them.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        End If
    End Sub

    Private Sub frmScreenNet_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Disposing the tray icon removes it from the notification area immediately.
        ntfIcon.Dispose()

        For Each mnu As Windows.Forms.ToolStripMenuItem In getAllMenu(True)
            RemoveHandler mnu.MouseHover, AddressOf Menu_MouseHover
            RemoveHandler mnu.MouseLeave, AddressOf Menu_MouseLeave
        Next
        ' Bounds are saved only in Normal state, so minimized or maximized bounds never overwrite
        ' the restore size.
        If WindowState = FormWindowState.Normal Then
            My.Settings.LastSize = Me.Size
            My.Settings.LastLocation = Me.Location
        End If
        For Each frm As System.Windows.Forms.Form In Me.OwnedForms
            frm.Dispose()
        Next
        ' Settings are saved before FileIniSave writes the INI file.
        My.Settings.Save()
        FileIniSave()
    End Sub

    Private Sub frmScreenNet_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        GraficaForm()
        ToolBarImmagine(False)
        ' The Updated flag is saved right after Upgrade, so the upgrade runs only once per
        ' settings store.
        If My.Settings.Updated = False Then
            My.Settings.Upgrade()
            My.Settings.Updated = True
            My.Settings.Save()
        End If
        FileIniLoad()
        VisualizzaShortKeys()
        CheckSettings()
        CaricaImpostazioni()
        ' Bounds are restored after the settings and INI file are loaded, so the stored values are
        ' current.
        Me.Size = My.Settings.LastSize
        Me.Location = My.Settings.LastLocation
        ' A negative saved X is treated as having no usable position, and the window is centred
        ' instead.
        If My.Settings.LastLocation.X < 0 Then Me.StartPosition = FormStartPosition.CenterScreen
        If mySession.SilentStartUp = False Then
            Me.WindowState = FormWindowState.Normal
        Else
            ' Starting minimized triggers ClientSizeChanged, which hides the form to the tray.
            Me.WindowState = FormWindowState.Minimized
        End If

        HelpButton = True
        mnOnTop.Visible = False

        For Each mnu As Windows.Forms.ToolStripMenuItem In getAllMenu(True)
            AddHandler mnu.MouseHover, AddressOf Menu_MouseHover
            AddHandler mnu.MouseLeave, AddressOf Menu_MouseLeave
        Next

        For Each mnu As Windows.Forms.ToolStripItem In getAllMenu(False)
            AddHandler mnu.MouseHover, AddressOf Menu_MouseHover
            AddHandler mnu.MouseLeave, AddressOf Menu_MouseLeave
        Next
        ' Language is applied last, after every menu item exists and has its handlers attached.
        LinguaCambia(My.Settings.Language, False)
    End Sub

#End Region
#Region "Grafica"
    Private Sub GraficaForm()
        'Schermo 
        Icon = My.Resources.Schermo
        Text = ProductName & " - " & ProductVersion
        btnActive.Image = My.Resources.ActiveWindow.ToBitmap
        mnApri.Image = My.Resources.Open.ToBitmap
        btnWallpaper.Image = My.Resources.DeskTop.ToBitmap
        btnEsci.Image = My.Resources.Esci.ToBitmap
        btnExplorer.Image = My.Resources.Explorer.ToBitmap
        btnUndo.Image = My.Resources.undo.ToBitmap
        btnText.Image = My.Resources.Testo.ToBitmap
        btnEdit.Image = My.Resources.Seleziona.ToBitmap

        btnArea.Image = My.Resources.Area.ToBitmap
        btnLastRegion.Image = My.Resources.LastRegion.ToBitmap
        btnRegion.Image = My.Resources.Rectangle.ToBitmap
        btnOpen.Image = My.Resources.Open.ToBitmap
        btnHelp.Image = My.Resources.Help.ToBitmap
        btnSave.Image = My.Resources.Save.ToBitmap
        btnScreen.Image = My.Resources.Screen2.ToBitmap
        btnZoomIn.Image = My.Resources.Zoom_Plus.ToBitmap
        btnZoomOut.Image = My.Resources.Zoom_Min.ToBitmap
        btnDownload.Image = My.Resources.Download.ToBitmap
        ' Clamping to 0 keeps the DropDownItems index valid, so the capture button shows the icon
        ' of the last capture item used.
        If My.Settings.LastCaptured < 0 Then My.Settings.LastCaptured = 0
        btnCattura.Image = btnCattura.DropDownItems(My.Settings.LastCaptured).Image
        For Each mnu As System.Windows.Forms.ToolStripItem In ToolStrip2.Items
            ' Items that have an image show only the image; items without one keep their text.
            If Not mnu.Image Is Nothing Then mnu.DisplayStyle = ToolStripItemDisplayStyle.Image
        Next
        ' Menu and tray items reuse the toolbar bitmaps, so each action has the same icon
        ' everywhere.
        mnAbout.Image = btnHelp.Image
        mnEsci.Image = btnEsci.Image
        mnScreen.Image = btnScreen.Image
        mnActive.Image = btnActive.Image
        mnActiveNotify.Image = mnActive.Image
        mnLastRegion.Image = btnLastRegion.Image
        mnRegion.Image = btnRegion.Image
        mnWallpaper.Image = btnWallpaper.Image
        mnArea.Image = btnArea.Image
        mnSave.Image = btnSave.Image
        mnCheckForUpdate.Image = My.Resources.Go.ToBitmap
        mnDona.Image = My.Resources.PayPal

        ntfIcon.Icon = Me.Icon
        ntfIcon.Text = My.Application.Info.ProductName
        mnScreenNotify.Image = mnScreen.Image
        mnCaptureDeskTopNotify.Image = mnWallpaper.Image
        mnAreaNotify.Image = mnArea.Image
        mnLastRegionNotify.Image = mnLastRegion.Image
        mnRegionNotify.Image = mnRegion.Image

    End Sub


#End Region

End Class
