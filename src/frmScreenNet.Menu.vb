' Runs the main window's menus, toolbar buttons and tray-icon menu: capture options, recent files,
' opening images, MDI window layout, language switching, updates and help. Option handlers such as
' MenuCheckChange write straight into My.Settings and save at once. DropDownOpening and Paint
' handlers then copy those settings back into the check marks, so the main-menu and tray copies of
' each item stay in step. Images opened from the dialog or from the recent list pass through
' Autosave, which builds an image window and applies the save, clipboard and display settings.
' MemorizzaLastFile keeps a pipe-separated list of at most four recent paths, which
' mnStrip_MenuActivate turns into menu items.
Partial Public Class frmScreenNet
    Inherits System.Windows.Forms.Form

    '----------------------
    'MENUS

#Region " menu "

    '------------------------------------
    'MENU CONFIGURA
    Private Sub mnConfig_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnConfig.Click, mnConfigNotify.Click
        ' Looks for an open configuration window first, so a second click brings the existing one
        ' forward instead of stacking another modal dialog.
        Dim mioFrm As frmConfig = Nothing
        For Each frm As Form In My.Application.OpenForms
            If frm.Name Is My.Forms.frmConfig.Name Then
                mioFrm = frm
                Exit For
            End If
        Next
        If mioFrm IsNot Nothing Then
            mioFrm.WindowState = FormWindowState.Normal
            mioFrm.Activate()
        Else
            ' ShowDialog(Me) makes this form the owner, which is how mnVisualizzaNotify_Click
            ' later finds the dialog in OwnedForms. A modal form is not disposed when it closes,
            ' so it is disposed here after ShowDialog returns.
            mioFrm = New frmConfig
            mioFrm.ShowInTaskbar = False
            mioFrm.ShowDialog(Me)
            mioFrm.Dispose()
        End If
    End Sub
    Private Sub MenuConfigura()
        ' The last-region commands are enabled only once a stored capture rectangle has a positive
        ' width. The toolbar, main-menu and tray items are chained so all three agree.
        btnLastRegion.Enabled = My.Settings.CapturedRec.Width > 0
        mnLastRegion.Enabled = btnLastRegion.Enabled
        mnLastRegionNotify.Enabled = mnLastRegion.Enabled
    End Sub
    Private Sub MenuCheckChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnAutoSaveNotify.Click, mnAutosavePromptNotify.Click, mnMultiCaptureNotify.Click, mnOutputClipboardNotify.Click, mnOutputScreenNotify.Click, mnAutosave.Click, mnAutoSavePrompt.Click, mnMultiCapture.Click
        'inverte lo stato finchè non esco
        Dim mioMenu As ToolStripMenuItem = sender
        ' The click flips the check mark itself, and every setting below is read from this new
        ' state rather than from the old setting.
        mioMenu.Checked = Not mioMenu.Checked
        'processa
        If sender Is mnAutosave OrElse sender Is mnAutoSaveNotify Then
            My.Settings.Autosave = mioMenu.Checked
            ' Autosave and AutoSavePrompt are kept mutually exclusive: checking one clears the
            ' other setting. The other item's check mark is only refreshed when MenuCheckImposta
            ' runs on the next menu opening.
            If mioMenu.Checked Then My.Settings.AutoSavePrompt = False
        ElseIf sender Is mnAutoSavePrompt OrElse sender Is mnAutosavePromptNotify Then
            My.Settings.AutoSavePrompt = mioMenu.Checked
            If mioMenu.Checked Then My.Settings.Autosave = False
        End If
        Select Case mioMenu.Name
            Case mnMultiCapture.Name, mnMultiCaptureNotify.Name
                ' Multi-capture lives in the session, not in settings, and is toggled rather than
                ' copied from Checked. It therefore flips once per click whichever of its two menu
                ' items was used.
                mySession.MultiCapture = Not mySession.MultiCapture
            Case mnOutputScreenNotify.Name
                My.Settings.ShowCaptured = mioMenu.Checked
            Case mnOutputClipboardNotify.Name
                My.Settings.SendToClipboard = mioMenu.Checked
        End Select
        ' Saved on every click, so a change survives even if the program ends without a normal
        ' shutdown.
        My.Settings.Save()
    End Sub
    Private Sub MenuCheckImposta(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnCattura.DropDownOpening, mnOptionNotify.DropDownOpening
        ' Runs just before either capture dropdown opens and reloads every check mark from the
        ' session and settings. This is what brings the twin main-menu and tray items back into
        ' step after MenuCheckChange changed only one of them.
        mnMultiCapture.Checked = mySession.MultiCapture
        mnMultiCaptureNotify.Checked = mnMultiCapture.Checked
        mnLastRegion.Enabled = My.Settings.CapturedRec.Width > 0
        mnOutputClipboardNotify.Checked = My.Settings.SendToClipboard
        mnOutputScreenNotify.Checked = My.Settings.ShowCaptured
        mnAutosave.Checked = My.Settings.Autosave
        mnAutoSaveNotify.Checked = mnAutosave.Checked
        mnAutoSavePrompt.Checked = My.Settings.AutoSavePrompt
        mnAutosavePromptNotify.Checked = mnAutoSavePrompt.Checked
    End Sub

    'abilita shortkeys
    Private Sub mnAbilitaHotKeys_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnAbilitaHotKeys.Click
        mnAbilitaHotKeys.Checked = Not mnAbilitaHotKeys.Checked

        ' The setting follows the new check state, and VisualizzaShortKeys is then called to
        ' refresh the shortcut display.
        My.Settings.EnableHotKeys = mnAbilitaHotKeys.Checked
        VisualizzaShortKeys()
    End Sub

    'OPZIONI
    Private Sub mnOption_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles mnOption.Paint
        ' Re-reading the setting on each paint keeps the check mark correct even when the setting
        ' was changed elsewhere.
        mnAbilitaHotKeys.Checked = My.Settings.EnableHotKeys
    End Sub

    'menu FINESTRA

    Private Sub mnWindowRiduciTutte_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnWindowRiduciTutte.Click
        'form di dialogo
        Dim frmForm As Form
        ' MdiChildren returns an array, so the loop is unaffected by windows changing state or
        ' closing during it. The same holds for the close-all loop below.
        For Each frmForm In MdiChildren
            frmForm.WindowState = FormWindowState.Minimized
        Next
    End Sub
    Private Sub mnWindowChiudiTutte_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        'form di dialogo
        Dim frmForm As Form
        For Each frmForm In MdiChildren
            frmForm.Close()
        Next
    End Sub
    Private Sub mnWindowSeleziona_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'form di dialogo
        Dim frmForm As Form
        For Each frmForm In MyBase.MdiChildren
            ' Children are matched by title, because the Window menu items carry only the child's
            ' Text. With two children of the same title, the first one found is restored.
            If frmForm.Text = CType(sender, ToolStripMenuItem).Text Then
                frmForm.WindowState = FormWindowState.Normal
                frmForm.BringToFront()
                Exit Sub
            End If
        Next
    End Sub
    Private Sub mnWindow_DropDownOpening(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnWindow.DropDownOpening
        Dim oVoce As ToolStripItem = Nothing
        ' The Window menu is rebuilt from scratch on every opening, so its child list always
        ' matches the current MDI children. The old items and their handlers are dropped together
        ' with them.
        mnWindow.DropDownItems.Clear()

        oVoce = mnWindow.DropDownItems.Add("Affianca Orizzontalmente")
        ' These Name values are the keys that WindowsDisponi switches on; renaming one here
        ' without changing the matching Case leaves that item doing nothing.
        oVoce.Name = "mnWindowsOrizzontal"
        AddHandler oVoce.Click, AddressOf WindowsDisponi

        oVoce = mnWindow.DropDownItems.Add("Affianca Verticalmente")
        oVoce.Name = "mnWindowsVertical"
        AddHandler oVoce.Click, AddressOf WindowsDisponi

        oVoce = mnWindow.DropDownItems.Add("Sovrapponi")
        oVoce.Name = "mnWindowsSovrapponi"
        AddHandler oVoce.Click, AddressOf WindowsDisponi

        oVoce = mnWindow.DropDownItems.Add("Disponi Icone")
        oVoce.Name = "mnWindowsDisponi"
        AddHandler oVoce.Click, AddressOf WindowsDisponi

        oVoce = mnWindow.DropDownItems.Add("-") 'separatore


        oVoce = mnWindow.DropDownItems.Add("Riduci tutte")
        oVoce.Name = "mnWindowRiduci"
        AddHandler oVoce.Click, AddressOf mnWindowRiduciTutte_Click
        ' UBound of an empty array is -1, so minimize-all and close-all are disabled when no child
        ' window is open.
        oVoce.Enabled = UBound(MdiChildren) > -1
        oVoce = mnWindow.DropDownItems.Add("Chiudi tutte")
        oVoce.Name = "mnWindowChiudi"
        oVoce.Image = My.Resources.Delete.ToBitmap
        AddHandler oVoce.Click, AddressOf mnWindowChiudiTutte_Click
        oVoce.Enabled = UBound(MdiChildren) > -1

        ' The second separator is added only when child entries will follow it.
        If UBound(MdiChildren) > -1 Then
            oVoce = mnWindow.DropDownItems.Add("-") 'separatore
        End If
        'form di dialogo
        Dim frmForm As Form
        For Each frmForm In MdiChildren
            oVoce = mnWindow.DropDownItems.Add(frmForm.Text)
            AddHandler oVoce.Click, AddressOf mnWindowSeleziona_Click
        Next
    End Sub
#End Region

    Private Function getActiveForm() As Form
        Dim mioForm As Form
        For Each mioForm In Me.MdiChildren
            ' Returns the first child whose Focused property is true, or Nothing when no child has
            ' focus.
            If mioForm.Focused Then
                Return mioForm
            End If
        Next
        Return Nothing
    End Function

    'NOTIFY BUTTON
    Private Sub mnVisualizzaNotify_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnVisualizzaNotify.Click
        'verifica se ci sono Dialog aperti
        Dim frmD As Form = Nothing
        ' A configuration dialog opened by mnConfig_Click is owned by this form. While one is
        ' open, the tray command activates that dialog instead of showing or hiding the main
        ' window.
        For Each frmOwned As Form In Me.OwnedForms
            If TypeOf frmOwned Is frmConfig Then
                frmD = frmOwned
                Exit For
            End If
        Next

        If frmD Is Nothing Then
            ' Hidden, or left out of the taskbar, counts as "in the tray": the window is restored
            ' and put back in the taskbar. Otherwise it is minimized and taken out of the taskbar,
            ' which is the state the test above detects next time.
            If Not Me.Visible Or Not Me.ShowInTaskbar Then
                Me.Visible = True
                Me.WindowState = FormWindowState.Normal
                Me.BringToFront()
                Me.Show()
                Me.ShowInTaskbar = True
            Else
                'se minimizzato
                Me.WindowState = FormWindowState.Minimized
                Me.ShowInTaskbar = False
            End If
        Else
            frmD.Activate()
        End If

    End Sub
    Private Sub ntfIcon_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ntfIcon.MouseDoubleClick
        ' A double click on the tray icon does exactly what the tray show/hide item does.
        mnVisualizzaNotify_Click(mnVisualizzaNotify, e)
    End Sub
    Private Sub btnExplorer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExplorer.Click
        Dim trovato As Boolean = False

        ' Acts as a toggle: an explorer window already owned by this form is disposed and the
        ' click ends there. Otherwise a new one is created.
        For Each frmRm As Form In Me.OwnedForms
            If frmRm.Name Is "frmExplorer" Then
                frmRm.Dispose()
                trovato = True
            End If
        Next
        If trovato Then
            Exit Sub
        End If
        Dim frmExplorer As New frmExplorer
        ' Setting Owner is what lets the loop above find this window on the next click.
        frmExplorer.Owner = Me
        frmExplorer.Show()
    End Sub

    Private Sub WindowsDisponi(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Dispatches on the Name given to each item when mnWindow_DropDownOpening built the menu.
        Select Case CType(sender, ToolStripMenuItem).Name
            Case "mnWindowsOrizzontal"
                Me.LayoutMdi(MdiLayout.TileHorizontal)
            Case "mnWindowsVertical"
                Me.LayoutMdi(MdiLayout.TileVertical)
            Case "mnWindowsDisponi"
                Me.LayoutMdi(MdiLayout.ArrangeIcons)
            Case "mnWindowsSovrapponi"
                Me.LayoutMdi(MdiLayout.Cascade)
        End Select
    End Sub

    ''' <summary>
    ''' Every image gets an image window from NuovaForm; the settings then decide whether it is
    ''' saved, copied to the clipboard, and kept visible.
    ''' </summary>
    Private Sub Autosave(ByRef myImage As Drawing.Image, Optional ByVal fromFileName As String = Nothing)
        If myImage Is Nothing Then Exit Sub
        'nuova finestra
        Dim frm As frmImage = NuovaForm(myImage, fromFileName)
        frm.fromFileName = fromFileName
        'se option AutoSave Allora salva
        If Not My.Settings.ShowCaptured AndAlso My.Settings.Autosave Then
            frm.Salva(False)
            MemorizzaLastFile(fromFileName)
        ElseIf My.Settings.Autosave Then
            frm.Salva(False)
        ElseIf My.Settings.AutoSavePrompt Then
            frm.Salva(False)
        End If
        If My.Settings.SendToClipboard Then My.Computer.Clipboard.SetImage(myImage)
        ' When captured images are not to be shown, the window served only as a vehicle for saving
        ' and copying, and is disposed straight away.
        If Not My.Settings.ShowCaptured Then frm.Dispose()
    End Sub
    Private Sub MemorizzaLastFile(ByVal mioFile As String, Optional ByVal bRemove As Boolean = False)
        Dim str As String = My.Settings.LastFiles
        ' The recent list is one settings string with paths separated by "|". An empty string
        ' splits into a single empty entry.
        Dim aLast() As String = str.Split("|")
        Dim myStrDef As String = Nothing
        If bRemove Then
            ' In removal mode, every entry except those equal to mioFile is rejoined. For example
            ' "a|b|c" with "b" removed becomes "a|c". VB treats a Nothing string as equal to "",
            ' so the first kept entry gets no leading pipe.
            For i As Integer = LBound(aLast) To UBound(aLast)
                If Not mioFile = aLast(i) Then
                    If Not myStrDef = "" Then myStrDef = myStrDef & "|"
                    myStrDef = myStrDef & aLast(i)
                End If
            Next
            My.Settings.LastFiles = myStrDef
            My.Settings.Save()
            Exit Sub
        End If
        ' Builds the old entries, minus empty ones and any copy of the new path, as a string in
        ' which each entry starts with "|". The new path is then put in front, which moves a
        ' reopened file to the top.
        For i As Integer = LBound(aLast) To UBound(aLast)
            Dim mystr As String = aLast(i)
            If Not mystr = "" Then
                'elimino il duplicato
                If mystr = mioFile Then Continue For
                myStrDef = myStrDef & "|" & aLast(i)
            End If
        Next
        str = mioFile & myStrDef
        aLast = str.Split("|")
        ' The list is capped at four entries, indices 0 to 3. For example "e" added to "a|b|c|d"
        ' gives "e|a|b|c|d", and the last entry is dropped, leaving "e|a|b|c".
        If UBound(aLast) > 3 Then
            ReDim Preserve aLast(3)
        End If
        My.Settings.LastFiles = Join(aLast, "|")
        My.Settings.Save()
    End Sub


    Private Function ApriFile() As String
        Dim dlgApri As OpenFileDialog = OpenFileDialog1
        dlgApri.Reset()
        ' Filter strings alternate description and pattern, and FilterIndex is 1-based, so index 1
        ' selects "all files".
        dlgApri.Filter = "Tutti i files (*.*)|*.*"
        dlgApri.Filter = dlgApri.Filter & "|Bitmap (*.bmp)|*.bmp|Jpeg (*.jpg)|*.jpg|Gif (*.Gif)|*.gif|Portable Network Graphics (*.Png)|*.png"
        dlgApri.Filter = dlgApri.Filter & "|Tagged Image File Format (*.tif)|*.tif"
        dlgApri.FilterIndex = 1
        dlgApri.CheckFileExists = True
        dlgApri.CheckPathExists = True
        dlgApri.DefaultExt = "*.*"
        Select Case dlgApri.ShowDialog
            ' Returns Nothing on cancel or abort, and also when the dialog closes with an empty
            ' file name. Callers test for Nothing only.
            Case Windows.Forms.DialogResult.Cancel, Windows.Forms.DialogResult.Abort
                Return Nothing
            Case Else
                If Not dlgApri.FileName = "" Then
                    Return dlgApri.FileName
                End If
        End Select
        Return Nothing
    End Function


    Private Sub mnApri_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnApri.Click, btnOpen.Click
        'inietta file
        Dim MioFile As String = ApriFile()
        If MioFile Is Nothing Then Exit Sub
        Dim img As Image = Nothing
        Try
            ' Any load error, such as a file that is not an image, is caught and its message
            ' shown, so nothing reaches Autosave. Image.FromFile keeps the file open for as long
            ' as the image lives.
            img = Image.FromFile(MioFile)
            Autosave(img, MioFile)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub mnLingua_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnLngItaliano.Click, mnLngEnglish.Click
        Dim mnVoce As ToolStripMenuItem = sender
        ' The item's visible text is stored as the language name and passed on as the language
        ' key.
        My.Settings.Language = mnVoce.Text
        'di seguito solo per evidenziare il menu selezionato
        Dim obj As Object
        For Each obj In mnLng.DropDownItems
            If TypeOf obj Is ToolStripMenuItem Then
                ' Radio-style marking: only the clicked language item stays checked, and non-menu
                ' items such as separators are skipped.
                CType(obj, ToolStripMenuItem).Checked = obj Is mnVoce
            End If
        Next
        ' GetAsyncKeyState returns nonzero while Ctrl is held, and that state is passed as the
        ' bWrite argument.
        LinguaCambia(mnVoce.Text, GetAsyncKeyState(Keys.ControlKey) <> 0)
    End Sub

    Private Sub LinguaCambia(ByVal myLng As String, Optional ByVal bWrite As Boolean = False)
        Dim mList As ToolStripItem() = getAllMenu(True)
        Dim mioMenu As ToolStripMenuItem
        For Each mioMenu In mList
            ' The first element of the array returned by LS3 becomes the new text. Items from
            ' getAllMenu(True) are looked up under "Menu" and those from getAllMenu(False) under
            ' "Button", each keyed by the control name, with the current text passed alongside.
            Dim testi() As String = Lingua.LS3(Nothing, mioMenu.Name, "Menu", mioMenu.Text)
            mioMenu.Text = testi(0)
            mioMenu.ToolTipText = Nothing
        Next
        mList = getAllMenu(False)

        Dim mBtn As ToolStripItem
        For i As Integer = LBound(mList) To UBound(mList)
            mBtn = mList(i)
            Dim testi As String() = Lingua.LS3(Nothing, mBtn.Name, "Button", mBtn.Text)
            mBtn.Text = testi(0)
            mBtn.ToolTipText = ""
        Next

        ' Tooltips are cleared above and then turned off for this toolbar as a whole.
        ToolStrip2.ShowItemToolTips = False

        ' Notification
        mnEsciNotify.Text = mnEsci.Text
        mnEsciNotify.ToolTipText = ""
        mnAboutNotify.Text = mnAbout.Text
        mnConfigNotify.Text = mnConfig.Text
        'menu cattura
        mnCaptureDeskTopNotify.Text = mnWallpaper.Text
        mnScreenNotify.Text = mnScreen.Text
        mnLastRegionNotify.Text = mnLastRegion.Text
        mnRegionNotify.Text = mnRegion.Text
        mnActiveNotify.Text = mnActive.Text
    End Sub

    'menu AID
    Private Sub mnCheckForUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnCheckForUpdate.Click, btnDownload.Click
        ' Lets pending UI messages, such as the menu closing, run before the update check.
        Application.DoEvents()
        ' An unreachable deployment server makes the check throw; the user is told why.
        Try
            CheckUpdateAvailability()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub CheckUpdateAvailability()
        Dim FileToCheck As String = Nothing

        If My.Application.IsNetworkDeployed Then
            ' Runs only for a ClickOnce-deployed copy. The size is shown in whole KB by
            ' truncation, for example 250000 bytes gives Int(244.14) = 244 KB.
            If My.Application.Deployment.CheckForUpdate = True Then
                Dim di As System.Deployment.Application.UpdateCheckInfo = My.Application.Deployment.CheckForDetailedUpdate()
                Dim iSize As Long = di.UpdateSizeBytes
                If MsgBox(getMessage(30, "Message") & vbCrLf & "(" & getMessage(31, "Message") & Int(iSize / 1024).ToString & " KB)", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, getMessage(35, "Message")) = MsgBoxResult.Yes Then
                    My.Application.Deployment.Update()
                    If MsgBox(getMessage(42, "Message") & vbCrLf & getMessage(43, "Message"), MsgBoxStyle.YesNo, Nothing) = MsgBoxResult.Yes Then
                        ' The update takes effect only after a restart, so the user is offered one
                        ' right away.
                        Application.Restart()
                    End If
                End If
            Else
                MsgBox(getMessage(45, "Message"))
                Me.Show() 'visualizza il form principale
            End If
        Else ' local (debug)
            ' When the program was not network-deployed, a separate update form is shown modally
            ' instead.
            Dim frm As New frmUpdate
            frm.ShowInTaskbar = False
            frm.StartPosition = FormStartPosition.CenterScreen
            frm.ShowDialog()
        End If
    End Sub

    Private Sub mnAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click, mnAbout.Click, mnAboutNotify.Click
        Dim frm As New frmAbout
        frm.Opacity = 0.85
        ' ShowInTaskbar is false while the main window sits in the tray, so the About box is
        ' centered on the screen rather than on a hidden parent.
        If Me.ShowInTaskbar Then
            frm.StartPosition = FormStartPosition.CenterParent
        Else
            frm.StartPosition = FormStartPosition.CenterScreen
        End If

        frm.ShowDialog()
        frm.Dispose()
    End Sub
    Private Sub mnHelpClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnDona.Click, _
mnFeedBack.Click, mnHomePage.Click
        If sender Is mnHomePage Then
            System.Diagnostics.Process.Start(mySession.ScreenNetUri)
        ElseIf sender Is mnDona Then
            ' The donation page is reached by appending "dona.html" to the site address held by
            ' the session.
            Dim u As New Uri(IO.Path.Combine(mySession.ScreenNetUri, "dona.html"))
            System.Diagnostics.Process.Start(u.ToString)
        ElseIf sender Is mnFeedBack Then
            System.Diagnostics.Process.Start("mailto:feedback@contact.example?Subject=ScreenNet - Feedback&Body=My feedBack:")
        End If
    End Sub

    Private Sub DesktopFromFile()
        'dal BMP di windowsApri il wallpaper (è una bitmap)
        Dim key As Microsoft.Win32.RegistryKey = Nothing
        Dim path As String = Nothing
        ' The current user's desktop wallpaper path is read from the registry value "Wallpaper"
        ' under Control Panel\Desktop.
        key = My.Computer.Registry.CurrentUser.OpenSubKey("Control Panel\Desktop", False)
        path = key.GetValue("Wallpaper")
        key.Close()

        Try 'apro il file dal sistema
            ' A missing or unreadable wallpaper file makes FromFile throw, and a message is shown.
            ' This image goes to NuovaForm directly, without the save and clipboard handling of
            ' Autosave.
            Dim img As Image = Image.FromFile(path)
            If img IsNot Nothing Then
                Dim frm As frmImage = NuovaForm(img, path)
                frm.fromFileName = path
            End If
            Exit Sub
        Catch ex As Exception
            MsgBox(getMessage(10, "Message"))
        End Try
    End Sub

    Private Sub mnStrip_MenuActivate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnStrip.MenuActivate
        ' A never-set LastFiles is replaced by "" so Split below always has a string to work on.
        If My.Settings.LastFiles Is Nothing Then My.Settings.LastFiles = ""
        Dim str As String = My.Settings.LastFiles
        Dim aLast() As String = str.Split("|")
        mnLast1.Visible = False
        mnLast2.Visible = False
        mnLast3.Visible = False
        mnLast4.Visible = False
        mnSeparaRecent.Visible = False
        ' An empty list splits into one empty entry, so all recent items and the separator stay
        ' hidden.
        If aLast(0) = "" Then Exit Sub
        For i As Integer = LBound(aLast) To UBound(aLast)
            ' Entries map to the four fixed menu items by position. MemorizzaLastFile caps the
            ' list at four, and any index beyond 3 matches no Case.
            Select Case i
                Case 0
                    mnLast1.Text = aLast(i)
                    mnLast1.Visible = True
                Case 1
                    mnLast2.Text = aLast(i)
                    mnLast2.Visible = True
                Case 2
                    mnLast3.Text = aLast(i)
                    mnLast3.Visible = True
                Case 3
                    mnLast4.Text = aLast(i)
                    mnLast4.Visible = True
            End Select
        Next
        mnSeparaRecent.Visible = True
    End Sub
    Private Sub mnLast1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnLast1.Click, _
mnLast2.Click, mnLast3.Click, mnLast4.Click
        'uso sender
        Dim myBtn As ToolStripMenuItem = sender
        Dim img As Image = Nothing
        ' The item text is the full path. A file that no longer exists is reported and removed
        ' from the recent list, so it is gone the next time the menu opens.
        If Not IO.File.Exists(myBtn.Text) Then
            'inietta file
            MsgBox(getMessage(20, "Message"))
            MemorizzaLastFile(myBtn.Text, True)
            Exit Sub
        End If
        Try
            img = Image.FromFile(myBtn.Text)
            Autosave(img, myBtn.Text)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub


    Private Sub btnCattura_DropDownOpening(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCattura.DropDownOpening
        Dim mMenu As ToolStripMenuItem

        For Each mMenu In btnCattura.DropDownItems
            Select Case mMenu.Name
                ' The toolbar dropdown copies shortcut keys from the matching main-menu items so
                ' both show the same keys. The last-region item matches a Case that does nothing,
                ' so its own shortcut is left unchanged.
                Case btnActive.Name : mMenu.ShortcutKeys = mnActive.ShortcutKeys
                Case btnScreen.Name : mMenu.ShortcutKeys = mnScreen.ShortcutKeys
                Case btnArea.Name : mMenu.ShortcutKeys = mnArea.ShortcutKeys
                Case btnLastRegion.Name
                Case btnWallpaper.Name : mMenu.ShortcutKeys = mnWallpaper.ShortcutKeys
            End Select
        Next

        btnLastRegion.Enabled = My.Settings.CapturedRec.Width > 0
    End Sub

#Region "ZOOM e COMBO"
    Private Sub btnZoom_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        ' Enter routes to the click handler with the same sender, which changes the zoom only when
        ' that sender is one of the two zoom buttons.
        If e.KeyCode = Keys.Enter Then
            btnZoom_Click(sender, e)
        End If
    End Sub
    Private Sub btnZoom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZoomOut.Click, btnZoomIn.Click
        'provvede a scalare a 100, 50, oppure incrementare o devrementare se è inserito un valore
        'recupero form attivo
        Dim frm As frmImage = activeFrm
        If frm Is Nothing Then Exit Sub
        ' Zoom moves in steps of 10 on the active image window; with no active window nothing
        ' happens.
        If sender Is btnZoomIn Then frm.Zoom = frm.Zoom + 10
        If sender Is btnZoomOut Then frm.Zoom = frm.Zoom - 10

    End Sub

    Private Sub mnHideProgram_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnCaptureProgram.Click
        ' The option is toggled in settings and the check mark follows the new value.
        My.Settings.IncludeProgram = Not My.Settings.IncludeProgram
        mnCaptureProgram.Checked = My.Settings.IncludeProgram
    End Sub

    Private Sub tsZoom100_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsZoom100.Click, tsZ10.Click, tsZ25.Click, tsZoom50.Click, ToolStripMenuItem7.Click, tsZ150.Click, tsZ200.Click, tsZ300.Click, tsFitToScreen.Click
        Dim frm As frmImage = activeFrm
        If frm Is Nothing Then Exit Sub
        ' Each zoom item carries its level in Tag, read with Val. A Tag that does not start with a
        ' number yields 0.
        frm.Zoom = Val(sender.tag)
    End Sub
    Private Sub tsImageZoom_DropDownOpened(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsImageZoom.DropDownOpened
        Dim frm As frmImage = activeFrm
        If frm Is Nothing Then Exit Sub
        ' The fit-to-screen check mark is taken from the active image window each time the zoom
        ' dropdown opens.
        tsFitToScreen.Checked = frm.fitToScreen
    End Sub

#End Region

    Private Sub btnUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUndo.Click
        Dim frm As frmImage = activeFrm
        If frm Is Nothing Then Exit Sub
        ' Undo is delegated to the image window's own undo handler, passing its menu item as
        ' sender.
        frm.Undo(frm.UndoToolStripMenuItem, e)

    End Sub

    Private Sub btnEdit_ButtonClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEdit.ButtonClick
        Dim frm As frmImage = activeFrm
        If frm Is Nothing Then Exit Sub
        ' Edit mode is a per-window flag, flipped on the active image window.
        frm.Edit = Not frm.Edit

    End Sub

    Private Sub ctmNotify_Closed(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripDropDownClosedEventArgs) Handles ctmNotify.Closed

    End Sub


    Private Sub ctmNotify_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ctmNotify.Opening
        ' Windows parks minimized windows near -32000, so the window counts as shown only when it
        ' is visible and not minimized. The item then reads "Nascondi", otherwise "Visualizza",
        ' each translated through LS3.
        If Me.Visible And Me.Location.X > -32000 Then
            mnVisualizzaNotify.Text = Lingua.LS3(Nothing, "Nascondi", "Menu", "Nascondi")(0)
        Else
            mnVisualizzaNotify.Text = Lingua.LS3(Nothing, "Visualizza", "Menu", "Visualizza")(0)
        End If

    End Sub

    Private Sub mnCaptureScreenNotify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnScreenNotify.Click, mnLastRegionNotify.Click, mnRegionNotify.Click, mnAreaNotify.Click, mnLastRegion.Click
        Dim mNome As ToolStripMenuItem = Nothing
        ' Each tray or menu capture command is mapped to the toolbar button that does the same
        ' capture, and that button is passed to CatturaImmagine. A sender matching none of these
        ' tests leaves mNome as Nothing.
        If sender Is mnScreenNotify Then mNome = btnScreen
        If sender Is mnAreaNotify Then mNome = btnArea
        If sender Is mnCaptureDeskTopNotify Then mNome = btnWallpaper
        If sender Is mnRegionNotify Then mNome = btnRegion
        If sender Is mnLastRegionNotify OrElse sender Is mnLastRegion Then mNome = btnLastRegion
        CatturaImmagine(mNome, e)
    End Sub
End Class
