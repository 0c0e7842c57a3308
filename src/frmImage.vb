''' <summary>
''' Shows one image as an MDI child of frmScreenNet and edits it: zoom, rotate and flip, resize,
''' colour effects, white bands, freehand lines, text placement, wallpaper, printing and saving.
''' setImage must run first, because it seeds undoImages: slot 0 keeps a clone of the base image,
''' and later slots hold the snapshots UndoAdd takes before an edit. AbilitaPulsanti runs on
''' activation and reads the bound of that array to enable the parent's undo buttons. The Zoom
''' property turns a percentage into a PictureBox1 size and back, the mnZoomFit check selects
''' fit-to-window mode, and ZoomChanged tells listeners. lEdit and lStatus steer the mouse handlers:
''' in edit mode a drag draws onto the image itself, and in text mode moving the mouse previews text
''' over tmpImage until a click keeps it, while printing fills lPic with page bitmaps that
''' Print_PrintPage consumes from the end.
''' </summary>
Public Class frmImage
    ''' <summary>
    ''' Starts True, so a newly shown image counts as unsaved and FormClosing asks about it; the
    ''' Changed property keeps this flag and the leading "*" of the title in step.
    ''' </summary>
    Private isChanged As Boolean = True
    ''' <summary>
    ''' Snapshot stack for Undo. Slot 0 is the base image from the first UndoAdd, and UndoAdd caps
    ''' the array at 12 entries (indices 0 to 11).
    ''' </summary>
    Private undoImages() As Image
    ''' <summary>
    ''' The image as it was before text mode began. Status sets it, Escape and MouseLeave put it
    ''' back on screen, MouseMove uses it as the base for each preview, and MouseDown pushes it onto
    ''' the undo stack and disposes it.
    ''' </summary>
    Private tmpImage As Image
    Private lFileName As String = Nothing
    Private lPathFile As String = "-"
    ''' <summary>
    ''' Path the image is tied to, "-" when there is none; Salva records the saved path here and
    ''' WallpaperChange uses it when it is not "-".
    ''' </summary>
    Private lFromFileName As String
    ''' <summary>
    ''' Last zoom percentage worked out by the Zoom getter, kept unchanged while the form is
    ''' minimised.
    ''' </summary>
    Private lActualZoom As Double
    Private lEdit As Boolean
    Private lText As Boolean
    ''' <summary>
    ''' Current interaction mode: Normal, Edit or Text. The mouse and key handlers branch on it.
    ''' </summary>
    Private lStatus As ScreenNetStatus
    ''' <summary>
    ''' Action code and flag for SystemParametersInfo that set the desktop wallpaper and write the
    ''' change to the user profile.
    ''' </summary>
    Private Const SPI_SETDESKWALLPAPER As Integer = 20
    Private Const SPIF_UPDATEINIFILE As Integer = 1
    ''' <summary>
    ''' The ANSI entry point is bound, so the wallpaper path is passed as an ANSI string.
    ''' </summary>
    Private Declare Function SystemParametersInfo Lib "user32" Alias "SystemParametersInfoA" (ByVal uAction As Integer, ByVal uParam As Integer, ByVal lpvParam As String, ByVal fuWinIni As Integer) As Integer
    ''' <summary>
    ''' A negative return means the high bit is set, i.e. the key is down at the moment of the call;
    ''' PictureBox1_Click tests it that way.
    ''' </summary>
    Private Declare Function GetAsyncKeyState Lib "user32" (ByVal vKey As Keys) As Short
    ''' <summary>
    ''' Wallpaper layouts for WallpaperChange. Replace keeps the registry style values the desktop
    ''' already has and swaps only the picture.
    ''' </summary>
    Private Enum DesktopStile
        Replace = 0
        Tiled = 1
        Centred = 2
        Streched = 4
    End Enum


    ''' <summary>
    ''' Page bitmaps for printing. PrintToolStripMenuItem_Click fills it and Print_PrintPage prints
    ''' and drops the last entry on each page.
    ''' </summary>
    Private lPic() As Image
    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Shows a copy of undo slot 0, the clone made by the first UndoAdd, so that edits made in place
    ''' leave the base image as it was. A Nothing value fails inside UndoAdd and the error is swallowed.
    ''' </summary>
    Public WriteOnly Property setImage() As Image
        Set(ByVal value As Image)
            Try
                UndoAdd(value)
                PictureBox1.Image = CType(undoImages(0).Clone, Image)
                ' Sizing the box to the image makes the Zoom getter read 100 until the zoom or fit
                ' mode changes.
                PictureBox1.Size = value.Size
            Catch ex As Exception
            End Try

        End Set
    End Property

    Public Property fromFileName() As String
        Get
            fromFileName = lFromFileName
        End Get
        Set(ByVal Value As String)
            ' Nothing is stored as "-", the marker WallpaperChange treats as having no file;
            ' before any set, the getter returns Nothing.
            If Value Is Nothing Then Value = "-"
            lFromFileName = Value
        End Set
    End Property

    Public Property FileName() As String
        Get
            FileName = lFileName
        End Get
        Set(ByVal value As String)
            Try
                lFileName = value
                ' The title shows only the file-name part. If Path.GetFileName throws, the
                ' exception is swallowed: lFileName stays set and the title is unchanged.
                Me.Text = IO.Path.GetFileName(Me.FileName)
            Catch ex As Exception

            End Try

        End Set
    End Property

    Public Property Changed() As Boolean
        Get
            Changed = isChanged
        End Get
        Set(ByVal Value As Boolean)
            isChanged = Value
            If Value Then
                ' Adds or removes a single leading "*" and never doubles it. Substring(0, 1) needs
                ' a title of at least one character.
                If Me.Text.Substring(0, 1) <> "*" Then Me.Text = "*" & Me.Text
            Else
                If (Me.Text.Substring(0, 1) = "*") Then Me.Text = Me.Text.Substring(1)
            End If
        End Set
    End Property

    Friend Property Edit() As Boolean
        Get
            Return lEdit
        End Get
        Set(ByVal value As Boolean)
            lEdit = value
            ' Turning edit on or off also resets lStatus, so leaving edit mode drops a pending
            ' Text status back to Normal.
            If value Then
                lStatus = ScreenNetStatus.Edit
            Else
                lStatus = ScreenNetStatus.Normal
            End If

        End Set
    End Property

    Public ReadOnly Property fitToScreen() As Boolean
        Get
            ' Reads the fit-mode state from the menu check, which ZoomFitToWindow toggles.
            Return Me.mnZoomFit.Checked
        End Get

    End Property

    Friend Property Zoom() As Integer
        Get
            ' The zoom is the smaller of the width and height ratios of box to image. For an
            ' 800x600 image in a 400x450 box, ZoomW is 50 and ZoomH 75, so the result is 50.
            ' PictureBox1.Image must not be Nothing.
            Dim ZoomW = ((Me.PictureBox1.Width / PictureBox1.Image.Width) * 100)
            Dim ZoomH = ((Me.PictureBox1.Height / PictureBox1.Image.Height) * 100)

            ' While minimised the box size does not reflect the view, so the last value is
            ' returned instead.
            If Me.WindowState <> System.Windows.Forms.FormWindowState.Minimized Then
                lActualZoom = IIf(ZoomH < ZoomW, ZoomH, ZoomW)
            End If

            Zoom = lActualZoom
        End Get
        Set(ByVal Value As Integer)
            ' Caps the zoom at 600 percent.
            If Value > 600 Then Value = 600
            ' Values from 0 to 9 return at once and change nothing, so -1 is the only value that
            ' reaches the fit-to-window branch. Values below -1 are raised to 10 further down.
            If (Value > -1 And Value < 10) Then Exit Property
            lActualZoom = Value

            Select Case lActualZoom
                Case 0, -1
                    ' ZoomFitToWindow toggles the fit check, so -1 switches fit mode on if it was
                    ' off and off if it was on.
                    ZoomFitToWindow()
                    RaiseEvent ZoomChanged(Me.Zoom, Me.mnZoomFit.Checked)
                    Exit Property
            End Select
            ' Value is set to 10 as well, because the box size below is computed from Value rather
            ' than lActualZoom.
            If lActualZoom < 10 Then lActualZoom = 10 : Value = 10

            ' Layout is suspended while both sides change. Undocking first lets the explicit size
            ' take effect, and StretchImage draws the image at that size: an 800-pixel-wide image
            ' at 150 becomes a 1200-pixel-wide box.
            With PictureBox1
                .SuspendLayout()
                .Dock = DockStyle.None
                .SizeMode = PictureBoxSizeMode.Normal
                .Width = .Image.Width * Value / 100
                .Height = .Image.Height * Value / 100
                .SizeMode = PictureBoxSizeMode.StretchImage
                .ResumeLayout()
            End With
            ' Any explicit zoom leaves fit mode.
            mnZoomFit.Checked = False
            RaiseEvent ZoomChanged(Value, Me.mnZoomFit.Checked)
        End Set
    End Property
    Friend Property Status() As ScreenNetStatus
        Get
            Return lStatus
        End Get
        Set(ByVal value As ScreenNetStatus)
            ' Entering Text keeps a reference to the shown image in tmpImage as the base for
            ' previews. Any value other than Edit or Text is stored as Normal.
            Select Case value
                Case ScreenNetStatus.Edit
                    lStatus = value
                Case ScreenNetStatus.Text
                    lStatus = value
                    tmpImage = PictureBox1.Image
                Case Else
                    lStatus = ScreenNetStatus.Normal
            End Select


        End Set
    End Property
    ''' <summary>
    ''' Listeners get the zoom percentage and whether fit-to-window mode is on.
    ''' </summary>
    Event ZoomChanged(ByVal theZoom As Integer, ByVal fitToScreen As Boolean)
    Friend Sub ImmagineRuota(ByVal sender As Object, ByVal e As EventArgs) Handles mnRuota90SX.Click, Ruota90DX.Click, mnFlipOriz.Click, mnFlipVert.Click
        ' Saves the current zoom so it can be applied again after the turn, which may swap width
        ' and height; in fit mode it saves 0.
        Dim myZ As Integer = IIf(mnZoomFit.Checked, 0, Zoom)
        Select Case CType(sender, ToolStripMenuItem).Name
            Case mnFlipOriz.Name, "btnFlipH"
                ' RotateFlip works on the shown image itself. Slot 0 keeps the unturned base
                ' because setImage showed a clone.
                Me.PictureBox1.Image.RotateFlip(RotateFlipType.RotateNoneFlipX)
            Case mnFlipVert.Name, "btnFlipV"
                ' A 180-degree turn followed by a horizontal mirror gives a vertical flip.
                Me.PictureBox1.Image.RotateFlip(RotateFlipType.Rotate180FlipX)
            Case mnRuota90SX.Name
                ' Rotate270 in the clockwise sense of RotateFlipType turns the image 90 degrees to
                ' the left.
                Me.PictureBox1.Image.RotateFlip(RotateFlipType.Rotate270FlipNone)
            Case Ruota90DX.Name
                Me.PictureBox1.Image.RotateFlip(RotateFlipType.Rotate90FlipNone)
        End Select

        ' The box takes the new image dimensions; an 800x600 image becomes 600x800 after a quarter
        ' turn.
        Me.PictureBox1.Size = PictureBox1.Image.Size
        Me.PictureBox1.Refresh()
        ' Setting 0 returns at once inside the Zoom setter, so in fit mode the zoom state is left
        ' as it was.
        Me.Zoom = myZ
    End Sub
    ''' <summary>
    ''' Shows a copy of the newest entry and shrinks the list, but never below one entry, so repeated
    ''' undo keeps returning the base image in slot 0.
    ''' </summary>
    Friend Sub Undo(ByVal sender As Object, ByVal e As System.EventArgs) Handles UndoToolStripMenuItem.Click
        ' Nothing to restore before setImage or UndoAdd has created the stack.
        If undoImages Is Nothing Then Exit Sub

        ' Shows a clone, so later in-place edits to the shown image leave the stored snapshot
        ' unchanged.
        PictureBox1.Image = CType(undoImages(UBound(undoImages)).Clone, Image)
        If UBound(undoImages) > 0 Then ReDim Preserve undoImages(UBound(undoImages) - 1)
        AbilitaPulsanti()
    End Sub
    ''' <summary>
    ''' Copies the source into a Bitmap, then draws it stretched onto a new bitmap of the requested
    ''' size without keeping the aspect ratio; 800x600 to 400x400 squeezes the width. The source is
    ''' left undisposed and the caller owns the result.
    ''' </summary>
    Private Function ImageResize(ByVal myImage As Image, ByVal newWidth As Integer, ByVal newHeight As Integer) As Bitmap
        Dim newImage As Bitmap = New Bitmap(myImage)
        Dim NewBitmap As New Bitmap(newWidth, newHeight)
        Dim newGraphic As Graphics = Graphics.FromImage(NewBitmap)
        newGraphic.DrawImage(newImage, 0, 0, NewBitmap.Width, NewBitmap.Height)
        newGraphic.Dispose() : newImage.Dispose()

        Return NewBitmap
    End Function
    Private Sub mnResize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnResize.Click
        Dim Fr As New frmResize()
        Dim t As New Size
        ' The dialog opens with the current pixel size. Cancel leaves both the image and the undo
        ' stack untouched.
        Fr.ImageSize = Me.PictureBox1.Image.Size
        If Fr.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ' The snapshot is taken before the shown image is replaced, so Undo returns to the
            ' unresized version.
            UndoAdd(Me.PictureBox1.Image)
            t = Fr.ImageSize
            Me.PictureBox1.Image = ImageResize(Me.PictureBox1.Image, t.Width, t.Height)
        End If
        Fr.Dispose()
    End Sub
    Private Sub WallpaperChange(Optional ByRef myImage As Image = Nothing, Optional ByVal fileName As String = Nothing, Optional ByVal Stile As DesktopStile = DesktopStile.Replace)
        ' A real file name is used as it is; otherwise the shown image is saved as a .bmp in the
        ' user's application data folder and that file is used instead.
        If fileName IsNot Nothing AndAlso fileName <> "-" Then
        Else
            fileName = IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData, "ScreenNetWallpaper.bmp")
            SaveImage(myImage, fileName)
        End If

        Dim RegKey As Microsoft.Win32.RegistryKey
        ' Opens the desktop settings key of the current user for writing; WallpaperStyle and
        ' TileWallpaper decide how the picture is laid out.
        RegKey = My.Computer.Registry.CurrentUser.OpenSubKey("Control Panel\Desktop", True)
        Dim tiled, centred As Object : centred = Nothing : tiled = Nothing
        ' For Replace, the current values are read so the same values can be written back below.
        If Stile = DesktopStile.Replace Then
            centred = RegKey.GetValue("WallpaperStyle")
            tiled = RegKey.GetValue("TileWallpaper")
        End If
        Select Case Stile
            Case DesktopStile.Centred
                ' Each layout writes a fixed WallpaperStyle/TileWallpaper pair: Centred "1"/"0",
                ' Stretched "2"/"0", Tiled "1"/"1".
                centred = "1" : tiled = "0"
            Case DesktopStile.Streched
                centred = "2" : tiled = "0"
            Case DesktopStile.Tiled
                centred = "1" : tiled = "1"
        End Select
        RegKey.SetValue("WallpaperStyle", centred)
        RegKey.SetValue("TileWallpaper", tiled)
        RegKey.Close()
        ' Applies the file as wallpaper only after the registry values are written, so the new
        ' layout is used.
        SystemParametersInfo(SPI_SETDESKWALLPAPER, 0, fileName, SPIF_UPDATEINIFILE)
    End Sub
    Private Sub mnChangeDesktop_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        mnDesktopReplace.Click, mnDeskTopCentred.Click, mnDeskTopStretched.Click, mnDeskTopTiled.Click
        ' Replace is the default when the sender is none of the four items.
        Dim Stl As DesktopStile = DesktopStile.Replace
        If sender Is mnDesktopReplace Then
            Stl = DesktopStile.Replace
        ElseIf sender Is mnDeskTopCentred Then
            Stl = DesktopStile.Centred
        ElseIf sender Is mnDeskTopTiled Then
            Stl = DesktopStile.Tiled
        ElseIf sender Is mnDeskTopStretched Then
            Stl = DesktopStile.Streched
        End If
        ' Passes fromFileName, so an image with a source file sets that file, not the edited
        ' picture on screen.
        WallpaperChange(Me.PictureBox1.Image, Me.fromFileName, Stl)
    End Sub
    ''' <summary>
    ''' Side of the first picture on which CombineImages puts the second one.
    ''' </summary>
    Private Enum ImagePosition
        Top = 0
        Left = 1
        Right = 2
        Botton = 3
    End Enum
    ''' <summary>
    ''' Vertical joins keep the width of Pic1 and add the two heights; horizontal joins add the
    ''' widths and take the larger height. A 100-pixel band placed Top on 800x600 gives 800x700,
    ''' with the band at y 0 and the image from y 100.
    ''' </summary>
    Private Function CombineImages(ByVal Pic1 As Image, ByVal Pic2 As Image, Optional ByVal Dove As ImagePosition = ImagePosition.Top) As Image
        Dim w As Integer
        Dim h As Integer

        w = Pic1.Size.Width
        h = Pic1.Size.Height

        ' This larger height is used only by Left and Right; Top and Bottom overwrite h just
        ' below.
        If Pic1.Height >= Pic2.Height Then
            h = Pic1.Size.Height
        Else
            h = Pic2.Size.Height
        End If


        Select Case Dove
            Case ImagePosition.Botton, ImagePosition.Top
                h = Pic1.Size.Height + Pic2.Size.Height
            Case ImagePosition.Left, ImagePosition.Right
                w = Pic1.Width + Pic2.Width
        End Select

        Dim img As New Bitmap(w, h)
        Dim g As Graphics = Graphics.FromImage(img)

        Select Case Dove
            Case ImagePosition.Top
                ' For Top the second picture is drawn first at the origin and the first is pushed
                ' down by its height.
                g.DrawImage(Pic2, New Point(0, 0))
                g.DrawImage(Pic1, New Point(0, Pic2.Size.Height))
            Case ImagePosition.Botton
                g.DrawImage(Pic1, New Point(0, 0))
                g.DrawImage(Pic2, New Point(0, Pic1.Size.Height))
            Case ImagePosition.Right
                g.DrawImage(Pic1, 0, 0)
                g.DrawImage(Pic2, Pic1.Width, 0)
            Case ImagePosition.Left
                ' For Left the first picture is shifted right by the width of the second, which
                ' fills the left strip.
                g.DrawImage(Pic1, Pic2.Size.Width, 0)
                g.DrawImage(Pic2, 0, 0)
            Case Else
                g.DrawImage(Pic1, 0, 0)

        End Select


        CombineImages = img
        g.Dispose()
    End Function

    ''' <summary>
    ''' Returns a new canvas 25 pixels wider and taller than the image. It is cleared to white, a
    ''' light grey rectangle the size of the image is filled at offset 25,25, and the image is drawn
    ''' at the origin, so the grey shows as a 25-pixel band on the right and bottom. An 800x600
    ''' image becomes 825x625.
    ''' </summary>
    Private Function ImageShadow(ByVal img As Image, Optional ByVal bSameSize As Boolean = False) As Image
        Dim imgBg As Image = Nothing
        Dim iSize As Size
        Dim gapSize As Single = 25.0F
        Dim brush As Brush = Brushes.LightGray

        iSize = New Size(img.Width + gapSize, img.Height + gapSize)
        Dim resizedImage As New Bitmap(iSize.Width, iSize.Height)

        Dim graphic As Graphics = Graphics.FromImage(resizedImage)

        graphic.Clear(Color.White)
        Dim shadowRectangle As Rectangle = New Rectangle(gapSize, gapSize, img.Width, img.Height)
        graphic.FillRectangle(brush, shadowRectangle)
        graphic.DrawImage(img, 0, 0)

        imgBg = resizedImage.Clone()
        graphic.Dispose()
        Return imgBg
    End Function

    ''' <summary>
    ''' Returns a clone of a bitmap of the given size filled with one colour; CombineImages uses it
    ''' for the white bands.
    ''' </summary>
    Private Function getBlankImage(ByRef newSize As Size, ByVal theColor As Color) As Image
        Dim resizedImage As New Bitmap(newSize.Width, newSize.Height)
        Dim imgBg As Image
        Dim graphic As Graphics = Graphics.FromImage(resizedImage)

        graphic.Clear(theColor)

        imgBg = resizedImage.Clone()
        graphic.Dispose()
        Return imgBg
    End Function

#Region "Form Events"
    Private Sub frmImage_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        With CType(Me.MdiParent, frmScreenNet)
            ' The form must be an MDI child of frmScreenNet. The image menu takes the merge
            ' position of the parent's Window menu, so merged menus place it there.
            mnImmagine.MergeIndex = .mnStrip.Items.IndexOf(.mnWindow)
            Me.mnIntesta.Visible = False
            AbilitaPulsanti()
        End With
    End Sub

    ''' <summary>
    ''' Undo controls are enabled only with more than one entry, because slot 0 is the base that
    ''' Undo never removes. undoImages must exist, since UBound is taken on it.
    ''' </summary>
    Private Sub AbilitaPulsanti()
        With CType(Me.MdiParent, frmScreenNet)
            .btnUndo.Enabled = UBound(undoImages) > 0
            .btnEdit.Enabled = True
            UndoToolStripMenuItem.Enabled = UBound(undoImages) > 0
            .mnUndo.Enabled = UBound(undoImages) > 0
        End With
    End Sub

    Private Sub frmImage_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
    End Sub


    Private Sub frmImage_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Enter
    End Sub

    Private Sub frmImage_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closes without asking when nothing changed or when Tag is set; SetModified sets Tag.
        If Not isChanged Then Exit Sub
        If Me.Tag IsNot Nothing Then Exit Sub
        ' OkCancel (1) Or AbortRetryIgnore (2) makes 3, the Yes/No/Cancel style, and
        ' DefaultButton3 makes Cancel the default. Yes saves, Cancel keeps the form open and No
        ' closes without saving.
        Select Case MsgBox(System.IO.Path.GetFileName(lFileName) & " non è stata salvata. Salvare ora?", _
                         MsgBoxStyle.OkCancel Or MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.DefaultButton3, _
                         "Attenzione...")
            Case MsgBoxResult.Cancel
                e.Cancel = True
            Case MsgBoxResult.Yes
                ' The form stays open if the save fails or the name dialog is cancelled.
                e.Cancel = Not Salva()
            Case Else


        End Select
        ' Once closing is allowed, the stack shrinks to one empty slot and the snapshot references
        ' are dropped.
        If Not e.Cancel Then ReDim undoImages(0)
    End Sub

    ''' <summary>
    ''' Picks the target path in order: Save As asks for a name; Autosave joins lFileName to the
    ''' default folder; AutoSavePrompt asks; a lFileName that does not exist as a file asks;
    ''' otherwise the source file is overwritten. Returns True only after a successful write.
    ''' lFileName must be set, because FileInfo is built from it first.
    ''' </summary>
    Friend Function Salva(Optional ByVal saveAs As Boolean = False) As Boolean

        Dim mFnm As String
        Dim myFileInfo As New IO.FileInfo(lFileName)
        mFnm = Nothing
        If saveAs Then
            mFnm = CercaNome(lFileName)
        ElseIf My.Settings.Autosave Then
            ' Path.Combine("C:\Pics", "shot1") gives "C:\Pics\shot1". A rooted lFileName is
            ' returned by Combine unchanged.
            mFnm = IO.Path.Combine(My.Settings.FolderNameDefault, lFileName)

        ElseIf My.Settings.AutoSavePrompt Then
            mFnm = CercaNome(lFileName)

        ElseIf Not myFileInfo.Exists AndAlso Not saveAs Then
            ' non esiste ma era nuova
            mFnm = CercaNome(lFileName)
        ElseIf Not saveAs Then
            mFnm = lFromFileName
        End If
        ' A cancelled or empty dialog returns Nothing, and the method reports that nothing was
        ' saved.
        If mFnm Is Nothing Then Return False
        myFileInfo = New IO.FileInfo(mFnm)
        ' A name with no extension gets the default one, which becomes ".bmp" when empty:
        ' "C:\Pics\shot1" is saved as "C:\Pics\shot1.bmp". FullName also makes a relative name
        ' absolute against the current directory.
        If myFileInfo.Extension = "" Then
            If My.Settings.ExtensionDefault = "" Then My.Settings.ExtensionDefault = ".bmp"
            mFnm = myFileInfo.FullName & My.Settings.ExtensionDefault
        End If
        myFileInfo = Nothing
        If SaveImage(PictureBox1.Image, mFnm) Then
            ' On success the saved path becomes the source path, the title loses its "*" and the
            ' changed flag is cleared.
            lFromFileName = mFnm
            Me.Text = IO.Path.GetFileName(mFnm)
            Me.Changed = False
            Return True
        End If

    End Function

    ''' <summary>
    ''' Picks the format from the end of the lower-cased name, so "Shot.PNG" gives Png, both ".jpg"
    ''' and ".jpeg" give Jpeg, and any other name, such as "a.xyz", is written as Bmp under that
    ''' name. A failed write shows the error text and returns False; a Nothing path returns False
    ''' without writing.
    ''' </summary>
    Private Function SaveImage(ByVal img As System.Drawing.Image, ByVal sFile As String) As Boolean
        If sFile Is Nothing Then Return False

        Dim format As System.Drawing.Imaging.ImageFormat
        Dim ext As String = sFile.ToLower

        If ext.EndsWith(".emf") Then
            format = System.Drawing.Imaging.ImageFormat.Emf
        ElseIf ext.EndsWith(".exif") Then
            format = System.Drawing.Imaging.ImageFormat.Exif
        ElseIf ext.EndsWith(".gif") Then
            format = System.Drawing.Imaging.ImageFormat.Gif
        ElseIf ext.EndsWith(".jpg") OrElse ext.EndsWith(".jpeg") Then
            format = System.Drawing.Imaging.ImageFormat.Jpeg
        ElseIf ext.EndsWith(".png") Then
            format = System.Drawing.Imaging.ImageFormat.Png
        ElseIf ext.EndsWith(".tiff") OrElse ext.EndsWith(".tif") Then
            format = System.Drawing.Imaging.ImageFormat.Tiff
        ElseIf ext.EndsWith(".wmf") Then
            format = System.Drawing.Imaging.ImageFormat.Wmf
        Else
            format = System.Drawing.Imaging.ImageFormat.Bmp
        End If

        Try
            img.Save(sFile, format)
            Return True
        Catch ex As Exception
            MsgBox(Err.Description)
            Return False
        End Try
    End Function

    Private Sub frmImage_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            ' Control or Shift pressed alone leaves the cursor as it is, so Ctrl- and Shift-click
            ' zooming keep their cursor.
            Case Keys.ControlKey, Keys.ShiftKey
                Exit Sub
            Case Keys.Escape
                ' Escape in text mode throws away the preview by showing the pre-text image again.
                If lStatus = ScreenNetStatus.Text Then PictureBox1.Image = tmpImage
                lStatus = ScreenNetStatus.Normal
            Case Else
                Me.Cursor = Cursors.Default
        End Select
    End Sub

    Private Sub frmImage_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        ' Keypad plus makes the text font 2 units larger in text mode and saves that in the
        ' settings; in Normal mode it zooms in 10 points, e.g. from 50 to 60. In fit mode the
        ' getter supplies the fitted percentage and the setter leaves fit mode.
        If e.KeyCode = Keys.Add Then
            If lStatus = ScreenNetStatus.Text Then
                Dim myf As Font = My.Settings.TextFont
                Dim newF As New Font(myf.FontFamily, myf.Size + 2, myf.Style, myf.Unit)
                My.Settings.TextFont = newF
                My.Settings.Save()
            ElseIf lStatus = ScreenNetStatus.Normal Then
                Me.Zoom += 10
            End If
        ElseIf e.KeyCode = Keys.Subtract Then
            If lStatus = ScreenNetStatus.Normal Then Me.Zoom -= 10
        ElseIf e.KeyCode = Keys.Escape Then
            ' Escape leaves edit mode only when edit mode is on.
            If lEdit Then
                Edit = False
                If lStatus = ScreenNetStatus.Text Then Undo(sender, e)
                lStatus = ScreenNetStatus.Normal
            End If
        End If
    End Sub

    Private Sub frmImage_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.PictureBox1.Location = New Point(0, 0)
        ' Fit mode is toggled once on load; from an unchecked fit item this docks the box to fill
        ' the form. KeyPreview lets the form's key handlers see keys before child controls do.
        ZoomFitToWindow()
        Me.KeyPreview = True
    End Sub

    Private Sub frmImage_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseWheel
        ' Each wheel event changes the zoom by 5 points whatever its delta size, e.g. 100 to 105,
        ' or 95 when scrolling down.
        Me.Zoom += IIf(e.Delta < 0, -5, 5)
    End Sub

    Private Sub frmImage_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        Me.BringToFront()
    End Sub

    Private Sub setZoom(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnZoom200.Click, mnZoom25.Click, mnZoom50.Click, mnZoom100.Click, mnZoom300.Click, mnZoom500.Click, mnZoom900.Click
        ZoomTogliCheck(sender, e)
    End Sub
    Private Sub ZoomImposta(ByVal NewZoom As String)
        If Val(NewZoom) > 600 Then NewZoom = 600
        Select Case Val(NewZoom)
            Case 0
                If NewZoom = "Window" Then ZoomFitToWindow()
            Case Else
                With Me.PictureBox1
                    .Dock = DockStyle.None
                    .SizeMode = PictureBoxSizeMode.Normal
                    .SizeMode = PictureBoxSizeMode.StretchImage
                    .Width = .Image.Width * NewZoom / 100
                    .Height = .Image.Height * NewZoom / 100
                End With
        End Select

    End Sub
    Private Sub mnZoomAuto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnZoomAuto.Click
        With Me
            If .PictureBox1 Is Nothing Then Exit Sub
            ' AutoSize makes the box take the image's own pixel size.
            .PictureBox1.SizeMode = PictureBoxSizeMode.AutoSize
            .PictureBox1.Refresh()
        End With
        ZoomTogliCheck(sender, e)
    End Sub
    Private Sub ZoomTogliCheck(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Checks only the clicked item and unchecks the rest. Separators are skipped, and every
        ' other dropdown item must be a ToolStripMenuItem for the cast.
        For Each myItem As Object In mnZoom.DropDownItems
            If TypeOf myItem Is ToolStripSeparator Then Continue For
            CType(myItem, ToolStripMenuItem).Checked = (myItem Is sender)
        Next

    End Sub
    Private Sub mnZoomCustom_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnZoomCustom.Click
        Dim myControl As ToolStripItem = sender
        ' The input box is prefilled with the leading number of the item text: Val("150 % Custom")
        ' is 150.
        Dim myValue As String = InputBox("", "", Val(myControl.Text))
        If myValue = "" Then Exit Sub
        ' An empty or non-numeric answer gives 0 and changes nothing.
        If Val(myValue) = 0 Then Exit Sub
        myControl.Text = Val(myValue).ToString & " % Custom"
        setZoom(sender, e)
        ZoomTogliCheck(sender, e)
    End Sub


    'Effetto foto con z sporgente
    Private Sub MnuEmboss_Click(ByVal myPicture As PictureBox)
        ' bm is a copy put on screen and written to, while bm2 is a second copy taken before any
        ' write, so every read sees the original pixels.
        Dim bm As New Bitmap(myPicture.Image)
        myPicture.Image = bm
        Dim NewPixelRed, riga, x, NewPixelGreen, NewPixelBlue As Integer
        Dim bm2 As New Bitmap(myPicture.Image)
        Dim hDeltaX, hDeltaY As Integer
        hDeltaX = 1 : hDeltaY = 1
        Dim col1, col2 As System.Drawing.Color
        With bm2
            For riga = 0 To .Height - 2
                For x = 0 To .Width - 2
                    col1 = .GetPixel(x, riga)
                    col2 = (.GetPixel(x + hDeltaX, riga + hDeltaY))
                    ' Each channel is the absolute difference to the pixel one step down and
                    ' right, plus 128, capped at 255. Red 200 beside 150 gives 178. The last row
                    ' and column are not written.
                    NewPixelRed = Math.Min(Math.Abs(col1.R - col2.R) + 128, 255)
                    NewPixelGreen = Math.Min(Math.Abs(col1.G - col2.G) + 128, 255)
                    NewPixelBlue = Math.Min(Math.Abs(col1.B - col2.B) + 128, 255)
                    bm.SetPixel(x, riga, Color.FromArgb(NewPixelRed, NewPixelGreen, NewPixelBlue))
                Next
                ' Every 10 rows the box is repainted and a progress percentage is drawn on it; row
                ' 100 of a 402-pixel-high image shows 25%.
                If riga Mod 10 = 0 Then
                    myPicture.Invalidate()
                    myPicture.Refresh()
                    myPicture.CreateGraphics().DrawString("Now Processing... " & Int((100 * riga) / (myPicture.Image.Height - 2)).ToString & "%", New Font("Verdana", 12, FontStyle.Bold), Brushes.White, 10.0, 25.0)
                End If
            Next
        End With
        myPicture.Refresh()
    End Sub

    Private Sub MnuSharpen_Click(ByRef MyPicture As PictureBox)

        ' Writes into a shown copy while reading from a second copy, so sharpened pixels do not
        ' feed later ones.
        Dim bm As New Bitmap(MyPicture.Image)
        MyPicture.Image = bm
        Dim NewPixelRed, riga, x, NewPixelGreen, NewPixelBlue As Integer
        Dim bm2 As New Bitmap(MyPicture.Image)
        Dim hDeltaX, hDeltaY As Integer
        hDeltaX = 1
        hDeltaY = 1

        With bm2
            For riga = hDeltaX To .Height - hDeltaX - 1
                For x = hDeltaY To .Width - hDeltaY - 1
                    ' Pushes each pixel away from its upper-left neighbour, by half the difference
                    ' for red and blue and by 0.7 of it for green. Red 100 next to 60 gives 120.
                    ' The one-pixel border is skipped, so the neighbour is always inside the
                    ' image.
                    NewPixelRed = .GetPixel(x, riga).R + 0.5 * (.GetPixel(x, riga).R - .GetPixel(x - hDeltaX, riga - hDeltaY).R)
                    NewPixelGreen = .GetPixel(x, riga).G + 0.7 * (.GetPixel(x, riga).G - .GetPixel(x - hDeltaX, riga - hDeltaY).G)
                    NewPixelBlue = .GetPixel(x, riga).B + 0.5 * (.GetPixel(x, riga).B - .GetPixel(x - hDeltaX, riga - hDeltaY).B)
                    ' Clamps each channel to 0 to 255 before building the colour, since the push
                    ' can overshoot either end.
                    NewPixelRed = Math.Min(Math.Max(NewPixelRed, 0), 255)
                    NewPixelGreen = Math.Min(Math.Max(NewPixelGreen, 0), 255)
                    NewPixelBlue = Math.Min(Math.Max(NewPixelBlue, 0), 255)
                    bm.SetPixel(x, riga, Color.FromArgb(NewPixelRed, NewPixelGreen, NewPixelBlue))
                Next
                If riga Mod 10 = 0 Then
                    MyPicture.Invalidate()
                    MyPicture.Refresh()
                    MyPicture.CreateGraphics().DrawString("Now Processing... " & Int((100 * riga) / (MyPicture.Image.Height - 2)).ToString & "%", New Font("Verdana", 12, FontStyle.Bold), Brushes.White, 10.0, 25.0)
                End If
            Next
        End With
        MyPicture.Refresh()
        ' Marks the form modified once the whole image is done.
        SetModified()
    End Sub

    Private Sub MnuSmooth_Click(ByRef myPicture As PictureBox)
        ' Reads from an untouched copy, so each average uses original pixels and never smoothed
        ' ones.
        Dim bm As New Bitmap(myPicture.Image)
        myPicture.Image = bm
        Dim NewPixelRed, riga, x, NewPixelGreen, NewPixelBlue As Integer
        Dim bm2 As New Bitmap(myPicture.Image)
        Dim hDeltaX, hDeltaY As Integer
        hDeltaX = 1
        hDeltaY = 1

        With bm2
            For riga = hDeltaX To .Height - hDeltaX - 1
                For x = hDeltaY To .Width - hDeltaY - 1
                    ' Mean of the 3x3 block around the pixel; the Integer assignment rounds, so a
                    ' sum of 1000 gives 111. The loop bounds keep the whole block inside the
                    ' image.
                    NewPixelRed = (.GetPixel(x - 1, riga - 1).R + .GetPixel(x - 1, riga).R + .GetPixel(x - 1, riga + 1).R + .GetPixel(x, riga - 1).R + .GetPixel(x, riga).R + .GetPixel(x, riga + 1).R + .GetPixel(x + 1, riga - 1).R + .GetPixel(x + 1, riga).R + .GetPixel(x + 1, riga + 1).R) / 9
                    NewPixelGreen = (.GetPixel(x - 1, riga - 1).G + .GetPixel(x - 1, riga).G + .GetPixel(x - 1, riga + 1).G + .GetPixel(x, riga - 1).G + .GetPixel(x, riga).G + .GetPixel(x, riga + 1).G + .GetPixel(x + 1, riga - 1).G + .GetPixel(x + 1, riga).G + .GetPixel(x + 1, riga + 1).G) / 9
                    NewPixelBlue = (.GetPixel(x - 1, riga - 1).B + .GetPixel(x - 1, riga).B + .GetPixel(x - 1, riga + 1).B + .GetPixel(x, riga - 1).B + .GetPixel(x, riga).B + .GetPixel(x, riga + 1).B + .GetPixel(x + 1, riga - 1).B + .GetPixel(x + 1, riga).B + .GetPixel(x + 1, riga + 1).B) / 9
                    NewPixelRed = Math.Min(Math.Max(NewPixelRed, 0), 255)
                    NewPixelGreen = Math.Min(Math.Max(NewPixelGreen, 0), 255)
                    NewPixelBlue = Math.Min(Math.Max(NewPixelBlue, 0), 255)
                    bm.SetPixel(x, riga, Color.FromArgb(NewPixelRed, NewPixelGreen, NewPixelBlue))
                Next
                If riga Mod 10 = 0 Then
                    myPicture.Invalidate()
                    myPicture.Refresh()
                    myPicture.CreateGraphics().DrawString("Now Processing... " & Int((100 * riga) / (myPicture.Image.Height - 2)).ToString & "%", New Font("Verdana", 12, FontStyle.Bold), Brushes.White, 10.0, 25.0)
                End If
            Next
        End With
        myPicture.Refresh()
        SetModified()
    End Sub

    Private Sub MnuDiffuse_Click(ByRef myPicture As PictureBox)
        Dim bm As New Bitmap(myPicture.Image) 'immagine originale assegnata matrice per lavorare
        myPicture.Image = bm 'mette in picturebox la nostra immagine da lavorare sull'immagine originale
        Dim NewPixelRed, riga, x, NewPixelGreen, NewPixelBlue As Integer
        Dim a1 As Integer
        Dim a2 As Integer
        Dim bm2 As New Bitmap(myPicture.Image)
        With bm2
            ' Starting at 3 and stopping at size minus 3 keeps x + a1 and riga + a2 between 1 and
            ' the last index for any offset from -2 to 2.
            For riga = 3 To .Height - 3
                For x = 3 To .Width - 3
                    ' Rnd() * 4 - 2 lies in [-2, 2) and rounds to an offset from -2 to 2, so each
                    ' pixel copies a random nearby one.
                    a1 = Rnd() * 4 - 2
                    a2 = Rnd() * 4 - 2
                    NewPixelRed = .GetPixel(x + a1, riga + a2).R
                    NewPixelGreen = .GetPixel(x + a1, riga + a2).G
                    NewPixelBlue = .GetPixel(x + a1, riga + a2).B
                    bm.SetPixel(x, riga, _
                       Color.FromArgb(NewPixelRed, NewPixelGreen, NewPixelBlue))
                Next
                If riga Mod 10 = 0 Then
                    myPicture.Invalidate()
                    myPicture.Refresh()
                    ' The progress text is drawn in the system control colour.
                    myPicture.CreateGraphics().DrawString("Now Processing... " & _
                                   Int((100 * riga) / (myPicture.Image.Height - 2)).ToString & "%", _
                                   New Font("Verdana", 12, FontStyle.Bold), _
                                                      SystemBrushes.Control, 10, 20)
                End If
            Next
        End With
        myPicture.Refresh()

        SetModified()
    End Sub

#End Region

    Private Sub SetModified()
        ' Tag records the modified state, so the "*" is appended to the end of the title only
        ' once. A set Tag also makes FormClosing close without asking.
        If Me.Tag.ToString <> "Modified" Then
            Me.Text = Me.Text & "*"
            Me.Tag = "Modified"
        End If
    End Sub
    Private Sub UndoAddStep(ByRef myImage As Image)
        Dim myUbound = -1
        Try
            myUbound = UBound(undoImages)
        Catch ex As Exception
        Finally
        End Try
        ReDim Preserve undoImages(myUbound + 1)
        undoImages(myUbound) = myImage

    End Sub


    Private Function CercaNome(ByVal myName As String) As String
        ' Reset clears settings from an earlier use of the shared dialog before the name, filters
        ' and default extension are set.
        With SaveFileDialog1
            .Reset()
            .FileName = myName
            .Filter = "Bitmap (*.bmp)|*.bmp"
            .Filter += "|Jpeg (*.jpg)|*.jpg"
            .Filter += "|Graphics Interchange Format (*.Gif)|*.gif"
            .Filter += "|Portable Network Graphics (*.Png)|*.png"
            .Filter += "|Tagged Image File Format (*.tif)|*.tif"
            .Filter += "|Enhanced MetaFile(*.emf)|*.emf"
            .Filter += "|Windows MetaFile(*.wmf)|*.wmf"

            .CheckFileExists = False
            .CheckPathExists = True
            .DefaultExt = My.Settings.ExtensionDefault
            Dim filtri() As String
            Dim I As Integer
            filtri = .Filter.Split("|")
            For I = LBound(filtri) To UBound(filtri)
                ' The first filter text or pattern containing the default extension wins. For png
                ' the first match is at index 6 of the split, and 6 \ 2 + 1 gives filter 4. An
                ' empty extension matches index 0, giving filter 1.
                If filtri(I).ToUpper.Contains(.DefaultExt.ToUpper) Then
                    ' Each filter is a text and a pattern, and filter numbers start at 1.
                    .FilterIndex = I \ 2 + 1
                    Exit For
                End If
            Next
            ' Cancel or an empty name returns Nothing, and Salva then ends without saving.
            If .ShowDialog() = Windows.Forms.DialogResult.Cancel Then Return Nothing
            If .FileName = "" Then Return Nothing
            Return .FileName
        End With
    End Function

    Private Sub ZoomFitToWindow()
        ' Each call flips fit mode. When on, the box fills the form; when off, it keeps its
        ' current size. Zoom mode keeps the aspect ratio in both cases.
        mnZoomFit.Checked = Not mnZoomFit.Checked
        With PictureBox1
            If mnZoomFit.Checked Then
                .Dock = DockStyle.Fill
            Else
                .Dock = DockStyle.None
            End If

            .SizeMode = PictureBoxSizeMode.Zoom
        End With
    End Sub


    Private Sub mnScalaGrigio_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnScalaGrigio.Click, mnNegative.Click, mnSepia.Click, mnShadow.Click
        ' The snapshot is taken before any effect, so one Undo reverses it.
        UndoAdd(Me.PictureBox1.Image)
        With CType(sender, ToolStripMenuItem)
            Select Case .Name
                Case mnScalaGrigio.Name
                    With PictureBox1
                        ' Grayscale, negative and sepia hand the shown image to ImageEffect, while
                        ' the shadow branch replaces it with a new, larger bitmap.
                        ImageEffect.grayscale(.Image)
                    End With

                Case mnNegative.Name
                    With PictureBox1
                        ImageEffect.negative(.Image)
                    End With
                Case mnSepia.Name
                    With PictureBox1
                        ImageEffect.Sepia(.Image)
                    End With
                Case mnShadow.Name
                    Me.PictureBox1.Image = ImageShadow(Me.PictureBox1.Image)
            End Select
        End With


    End Sub

    Private Sub UndoAdd(ByVal myImage As Image)
        ' The first call creates slot 0, which becomes the base image.
        If undoImages Is Nothing Then
            ReDim Preserve undoImages(0)
        Else
            ' At 12 entries, slots 1 onward move down one place and the newest clone overwrites
            ' the last slot, so the oldest snapshot is dropped and slot 0 stays. With entries 0 to
            ' 11, slot 1 receives 2, ..., slot 10 receives 11, and slot 11 gets the new image.
            If UBound(undoImages) > 10 Then
                For I As Integer = LBound(undoImages) + 1 To UBound(undoImages) - 1
                    undoImages(I) = undoImages(I + 1)
                Next
            Else
                ReDim Preserve undoImages(UBound(undoImages) + 1)
            End If
        End If
        ' Stores a clone, so later in-place edits to the shown image leave the snapshot unchanged.
        ' A Nothing image fails here.
        undoImages(UBound(undoImages)) = CType(myImage.Clone, Image)
        AbilitaPulsanti()
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        Dim lTasto As Keys = Keys.None
        ' Ctrl-click zooms in 10 points and Shift-click zooms out 10. If both keys are down, Ctrl
        ' wins because Shift is checked only when Ctrl is up.
        lTasto = IIf(GetAsyncKeyState(Keys.ControlKey) < 0, Keys.ControlKey, Keys.None)
        If lTasto <> Keys.ControlKey Then lTasto = IIf(GetAsyncKeyState(Keys.ShiftKey) < 0, Keys.ShiftKey, Keys.None)
        Select Case lTasto
            Case Keys.ControlKey
                Me.Zoom += 10
            Case Keys.ShiftKey
                Me.Zoom -= 10
        End Select
    End Sub

    Private Function CreateWaterMarking_original(ByVal img As Image, ByVal pos As Point) As Image
        Dim gr As System.Drawing.Graphics
        Dim bmp As Bitmap
        bmp = img.Clone
        gr = System.Drawing.Graphics.FromImage(bmp)
        gr.DrawString("Demo ci prova", New Font("Verdana", 64, FontStyle.Bold),
            New SolidBrush(Color.FromArgb(128, 0, 0, 0)), 2.0!, 2.0!)
        gr.DrawString("Demo ci prova", New Font("Verdana", 64, FontStyle.Bold),
            New SolidBrush(Color.FromArgb(128, 255, 255, 255)), 0, 0)

        gr.Dispose()

        Return bmp

    End Function
    ''' <summary>
    ''' Last pointer position in box coordinates during a drag. MouseUp sets X to -1 so no line is
    ''' drawn until the next MouseDown.
    ''' </summary>
    Dim ptStart As Point
    Dim ptEnd As Point
    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        ' A click in text mode keeps the preview on screen and pushes the pre-text image onto the
        ' undo stack as a clone, so the original can be disposed.
        If lStatus = ScreenNetStatus.Text Then
            lStatus = ScreenNetStatus.Normal
            UndoAdd(tmpImage)
            tmpImage.Dispose()
        End If
        If Not lEdit Then Exit Sub

        ' Each stroke gets its own snapshot before drawing starts.
        UndoAdd(PictureBox1.Image)
        ptStart = e.Location

    End Sub

    Private Sub PictureBox1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.MouseLeave
        ' Leaving the box in text mode removes the preview.
        If lStatus = ScreenNetStatus.Text Then CType(sender, PictureBox).Image = tmpImage
    End Sub

    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        ' Edit mode shows the Seleziona resource cursor; outside edit mode the default cursor
        ' comes back.
        If lEdit And Cursor = Cursors.Default Then

            Cursor = New Cursor(My.Resources.Seleziona.Handle)
        ElseIf Not lEdit And Not Cursor = Cursors.Default Then
            Cursor = Cursors.Default
        End If

        ' In Normal status any non-default cursor is reset and the move is ignored.
        If lStatus = ScreenNetStatus.Normal And Cursor <> Cursors.Default Then
            Cursor = Cursors.Default
            Exit Sub
        End If
        Dim h1, h2 As Integer

        If lEdit AndAlso e.Button = Windows.Forms.MouseButtons.Left Then
            ' Converts box coordinates to image pixels: at zoom 50, mDelta is 2, so box point
            ' (100, 40) maps to (200, 80).
            Dim mDelta As Single = 100 / Zoom
            Dim g As Graphics = Graphics.FromImage(PictureBox1.Image)
            Dim myColor As Color = My.Settings.PenColor
            ' PenOpacity is a percentage scaled to a 0-255 alpha; 50 gives 127.5, which becomes
            ' 128 when turned into an Integer.
            Dim myOpacity As Single = 2.55 * My.Settings.PenOpacity

            Dim semiTrans As SolidBrush = New SolidBrush(Color.FromArgb(myOpacity, myColor.R, myColor.G, myColor.B))
            Dim myPen As Pen = New Pen(semiTrans, My.Settings.PenSize)
            myPen.DashStyle = Drawing2D.DashStyle.Solid
            ' Fitted to the window, the image is centred in the box: h1 and h2 are minus the
            ' margins above and to the left of it, in image pixels.
            h1 = (PictureBox1.Image.Height - PictureBox1.Height * mDelta) / 2
            h2 = (PictureBox1.Image.Width - PictureBox1.Width * mDelta) / 2

            If ptStart.X > -1 Then
                If Me.fitToScreen Then
                    ' For an 800x600 image fitted in a 1000x600 box, the zoom is 100, mDelta is 1,
                    ' h2 is -100 and h1 is 0, so box x 150 becomes image x 50.
                    g.DrawLine(myPen, ptStart.X * mDelta + h2, ptStart.Y * mDelta + h1, (e.Location.X * mDelta) + h2, (e.Location.Y * mDelta) + h1)
                Else
                    g.DrawLine(myPen, ptStart.X * mDelta, ptStart.Y * mDelta, e.Location.X * mDelta, e.Location.Y * mDelta)
                End If

                ' Lines are drawn straight onto the image pixels, then the box repaints.
                PictureBox1.Refresh()
            End If
            g.Dispose() : myPen.Dispose() : semiTrans.Dispose()
            ' The next move draws from here, so a drag becomes a chain of short segments.
            ptStart = e.Location
            Exit Sub
        End If

        Dim mTesto As Color
        If lStatus = ScreenNetStatus.Text Then
            Dim myDelta As Single = 100 / Zoom
            ' The pointer is scaled to image pixels with the same 100 / Zoom factor; the fit-mode
            ' offsets are not applied here.
            Dim Loc As New Point(e.X * myDelta, e.Y * myDelta)
            mTesto = My.Settings.TextColor
            ' Each move passes tmpImage as the base and shows the result, so only one
            ' half-transparent (alpha 128) copy of the last text follows the pointer.
            CType(sender, PictureBox).Image = ScreenNet.CreateText(tmpImage, My.Settings.LastText, Loc, Color.FromArgb(128, mTesto.R, mTesto.G, mTesto.B), My.Settings.TextFont, True)
            Cursor = Cursors.Hand
        End If

    End Sub

    Private Sub PictureBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        ' Ends the stroke; MouseMove draws nothing until MouseDown sets a new start.
        ptStart.X = -1

    End Sub

    Private Sub PictureBox1_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseWheel
    End Sub

    Private Sub PictureBox1_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Resize
        ' Every size change reports the zoom. The Zoom setter changes width and height separately,
        ' so one zoom step can raise this more than once.
        RaiseEvent ZoomChanged(Zoom, Me.mnZoomFit.Checked)
    End Sub

    Private Sub mnIntestaUP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnIntestaUP.Click, mnIntestaDown.Click, _
    mnIntestaDX.Click, mnIntestaSX.Click, mnIntestaConfigura.Click
        Dim img As Image = Nothing
        ' Width in pixels of the white band added to the chosen side.
        Dim y As Integer = 100

        If sender Is mnIntestaConfigura Then
            ' Configura only opens the settings dialog; the image is left unchanged.
            Dim FR As New frmIntestazione
            FR.ShowInTaskbar = False
            FR.ShowDialog()
            Exit Sub
        ElseIf sender Is mnIntestaUP Then
            img = getBlankImage(New Size(PictureBox1.Image.Size.Width, y), Color.White)
            UndoAdd(PictureBox1.Image)
            ' The band sits above the image: 800x600 becomes 800x700. Each side takes a snapshot
            ' first, so Undo removes the band.
            PictureBox1.Image = CombineImages(PictureBox1.Image, img, ImagePosition.Top)

        ElseIf sender Is mnIntestaDown Then
            img = getBlankImage(New Size(PictureBox1.Image.Size.Width, y), Color.White)
            UndoAdd(PictureBox1.Image)
            PictureBox1.Image = CombineImages(PictureBox1.Image, img, ImagePosition.Botton)

        ElseIf sender Is mnIntestaDX Then
            img = getBlankImage(New Size(y, PictureBox1.Image.Size.Height), Color.White)
            UndoAdd(PictureBox1.Image)
            ' Right and left bands keep the image height and add 100 to the width.
            PictureBox1.Image = CombineImages(PictureBox1.Image, img, ImagePosition.Right)

        ElseIf sender Is mnIntestaSX Then
            img = getBlankImage(New Size(y, PictureBox1.Image.Size.Height), Color.White)
            UndoAdd(PictureBox1.Image)
            PictureBox1.Image = CombineImages(PictureBox1.Image, img, ImagePosition.Left)

        End If
        With PictureBox1
            ' The box takes the new pixel size of the image.
            .Size = .Image.Size
        End With
    End Sub

    Private Sub mnPaste_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnPaste.Click
    End Sub

    Private Sub SplitImage()
        Dim myP As System.Drawing.Printing.PageSettings
        myP = My.Forms.frmScreenNet.PrintPageSettings
        Dim n As Integer
        With myP.PaperSize
            If .Width < PictureBox1.Image.Width Then
                n = .Width / PictureBox1.Image.Width
                ReDim lPic(n)
                Dim tempImage As Bitmap
                Dim gr As Graphics
                For n = LBound(lPic) To UBound(lPic)
                    tempImage = New Bitmap(.Width, .Height)
                    gr = Graphics.FromImage(tempImage)
                    gr.DrawImage(PictureBox1.Image, New Rectangle(0, 0, .Width, .Height), New Rectangle(0 + (.Width * n), 0, .Width, .Height), GraphicsUnit.Pixel)
                    lPic(n) = tempImage.Clone()
                Next
            Else
                ReDim lPic(0)
                lPic(0) = PictureBox1.Image.Clone
            End If
        End With
    End Sub
    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click
        With My.Forms.frmScreenNet.dlgPrintPreview
            Dim myP As System.Drawing.Printing.PageSettings
            myP = My.Forms.frmScreenNet.PrintPageSettings
            ' A single page bitmap is prepared, so the preview shows one page.
            ReDim lPic(0)
            lPic(0) = PictureBox1.Image
            ' An image smaller than the printable area in both directions is drawn at the margin
            ' offset on a blank canvas of that size; any other image is stretched to the printable
            ' area without keeping its aspect ratio.
            If lPic(0).Width < myP.PrintableArea.Width AndAlso lPic(0).Height < myP.PrintableArea.Height Then
                ' allargo l'immagine della dimensione stampabile
                Dim tempImage As New Bitmap(CInt(myP.PrintableArea.Width), CInt(myP.PrintableArea.Height))
                Dim gr As Graphics = Graphics.FromImage(tempImage)
                gr.DrawImage(lPic(0), New Point(myP.Margins.Left, myP.Margins.Top))
                lPic(0) = tempImage.Clone
            Else
                lPic(0) = ImageResize(lPic(0), myP.PrintableArea.Width, myP.PrintableArea.Height)

            End If
            ' A new document with its own PrintPage handler is built for every preview.
            .Document = PreparePrintDocument() ' sempre così..
            .WindowState = FormWindowState.Maximized
            .ShowDialog()
        End With

    End Sub

    Private Function PreparePrintDocument() As Printing.PrintDocument
        ' A fresh PrintDocument per call means handlers do not pile up on one instance.
        Dim p = New Printing.PrintDocument
        AddHandler p.PrintPage, AddressOf Print_PrintPage
        Return p
    End Function
    Private Sub Print_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Static current_height As Single = 0
        ' Prints the last page bitmap. The printable-area rectangle of the bitmap is copied onto
        ' the same rectangle of the page.
        Dim tmp As Bitmap = lPic(UBound(lPic))
        Dim npages As Integer = Int(PictureBox1.Image.Height / e.MarginBounds.Height) + 1
        With tmp
            e.Graphics.DrawImage(tmp, e.PageSettings.PrintableArea, e.PageSettings.PrintableArea, GraphicsUnit.Pixel)


            'Do we have more pages before we're done
            If UBound(lPic) > 0 Then
                ReDim Preserve lPic(UBound(lPic) - 1)
                e.HasMorePages = True
            Else
                e.HasMorePages = False
            End If

        End With

    End Sub

    Private Sub frmImage_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles Me.Scroll

    End Sub

End Class
