' Drives the capture and settings side of the main form. FileIniLoad reads an INI file beside the
' executable into My.Settings, the session object and the five HotKeys entries; FileIniSave writes
' them back through IniWrite in a format that ShortKeyGet can parse again. VisualizzaShortKeys
' turns the HotKeys entries into shortcut text on matching menu items, notify items and buttons,
' then registers or unregisters them as global hotkeys. CatturaImmagine handles every capture
' command: it hides or minimizes the form, waits, and then captures. Successful images go to
' Autosave. The form's visibility and window state are restored afterwards.
Option Explicit On
Imports System.IO

Partial Public Class frmScreenNet
    Inherits System.Windows.Forms.Form

    Private Sub FileIniLoad()
        ' The INI file sits in the application directory and is named after the assembly, the same
        ' default path IniWrite uses.
        Dim myFI As New FileInfo(Path.Combine(My.Application.Info.DirectoryPath, My.Application.Info.AssemblyName & ".ini"))
        ' With no INI file, only SaveInLocal is forced off and every other setting keeps its
        ' current value.
        If Not myFI.Exists Then
            mySession.SaveInLocal = False
            Exit Sub
        End If
        mySession.SaveInLocal = IniRead("ScreenNet", "SaveInLocal", True, Nothing)
        My.Settings.FileNameDefault = IniRead("ScreenNet", "FileNameDefault", My.Application.Info.AssemblyName, Nothing)
        My.Settings.Autosave = IniRead("ScreenNet", "Autosave", False, Nothing)
        ' The current form size is passed as the default, so a missing LastW or LastH keeps
        ' today's width or height.
        My.Settings.LastSize = New Size(IniRead("ScreenNet", "LastW", Me.Width.ToString, Nothing), IniRead("ScreenNet", "LastH", Me.Height.ToString, Nothing))
        My.Settings.SilentStartUp = IniRead("ScreenNet", "SilentStartUp", False, Nothing)
        My.Settings.EnableHotKeys = IniRead("ScreenNet", "EnableHotKeys", False, Nothing)
        My.Settings.Language = IniRead("ScreenNet", "Language", "Italian", Nothing)
        Dim parts() As String = Nothing
        ' Each shortcut is stored as "modifiers+keycode", so splitting on '+' yields one or two
        ' parts; an empty value yields a single empty part.
        parts = IniRead("ShortKey", "FullScreen", "", Nothing).Split("+"c)
        ShortKeyGet(HotKeys.FullScreen, parts)
        parts = IniRead("ShortKey", "ActiveWindow", "", Nothing).Split("+"c)
        ShortKeyGet(HotKeys.ActiveWindow, parts)
        parts = IniRead("ShortKey", "Area", "", Nothing).Split("+"c)
        ShortKeyGet(HotKeys.Area, parts)
        parts = IniRead("ShortKey", "Rectangle", "", Nothing).Split("+"c)
        ShortKeyGet(HotKeys.Recta, parts)
        parts = IniRead("ShortKey", "LastRegion", "", Nothing).Split("+"c)
        ShortKeyGet(HotKeys.LastRegion, parts)
    End Sub
    ''' <summary>
    ''' Parses one split shortcut into the given structure. With a single part, the modifiers become
    ''' 0 and that part is tried as the key. For example, "6+80" gives modifiers 6 and key 80.
    ''' </summary>
    Private Sub ShortKeyGet(ByRef st As stKeys, ByVal myStr() As String)
        If UBound(myStr) = 0 Then
            st.htModifiers = 0 'enKeyModif.None
        Else
            st.htModifiers = myStr(0)
        End If
        ' The key code is always the last part. A non-numeric or empty part leaves hotKeyChar
        ' unchanged, so an empty INI entry keeps the previous key.
        If IsNumeric(myStr(UBound(myStr))) Then
            st.hotKeyChar = Int(myStr(UBound(myStr)))
        End If
    End Sub
    ''' <summary>
    ''' The same block runs once per hotkey: it builds a label from the Control and Shift bits and
    ''' the key name, then assigns it to the menu, notify menu and toolbar entries for that action.
    ''' </summary>
    Friend Sub VisualizzaShortKeys()
        Dim tmp As String = ""
        If (HotKeys.FullScreen.htModifiers And MOD_CONTROL) Then tmp = tmp & "Ctr+"
        If (HotKeys.FullScreen.htModifiers And MOD_SHIFT) Then tmp = tmp & "Shift+"
        ' An unassigned key clears the whole label, so modifiers without a key show nothing.
        If HotKeys.FullScreen.hotKeyChar = Keys.None Then
            tmp = ""
        Else
            tmp = tmp & HotKeys.FullScreen.hotKeyChar.ToString
        End If
        mnScreen.ShortcutKeyDisplayString = tmp
        mnScreenNotify.ShortcutKeyDisplayString = tmp
        btnScreen.ShortcutKeyDisplayString = tmp
        tmp = ""
        If (HotKeys.ActiveWindow.htModifiers And MOD_CONTROL) Then tmp = tmp & "Ctr+"
        If (HotKeys.ActiveWindow.htModifiers And MOD_SHIFT) Then tmp = tmp & "Shift+"
        If HotKeys.ActiveWindow.hotKeyChar = Keys.None Then
            tmp = ""
        Else
            tmp = tmp & HotKeys.ActiveWindow.hotKeyChar.ToString
        End If
        mnActive.ShortcutKeyDisplayString = tmp
        mnActiveNotify.ShortcutKeyDisplayString = tmp
        btnActive.ShortcutKeyDisplayString = tmp
        tmp = ""
        If (HotKeys.Area.htModifiers And MOD_CONTROL) Then tmp = tmp & "Ctr+"
        If (HotKeys.Area.htModifiers And MOD_SHIFT) Then tmp = tmp & "Shift+"
        If HotKeys.Area.hotKeyChar = Keys.None Then
            tmp = ""
        Else
            tmp = tmp & HotKeys.Area.hotKeyChar.ToString
        End If
        mnArea.ShortcutKeyDisplayString = tmp
        mnAreaNotify.ShortcutKeyDisplayString = tmp
        btnArea.ShortcutKeyDisplayString = tmp

        tmp = ""
        If (HotKeys.LastRegion.htModifiers And MOD_CONTROL) Then tmp = tmp & "Ctr+"
        If (HotKeys.LastRegion.htModifiers And MOD_SHIFT) Then tmp = tmp & "Shift+"
        If HotKeys.LastRegion.hotKeyChar = Keys.None Then
            tmp = ""
        Else
            tmp = tmp & HotKeys.LastRegion.hotKeyChar.ToString
        End If
        mnLastRegion.ShortcutKeyDisplayString = tmp
        mnLastRegionNotify.ShortcutKeyDisplayString = tmp
        btnLastRegion.ShortcutKeyDisplayString = tmp
        tmp = ""
        If (HotKeys.Recta.htModifiers And MOD_CONTROL) Then tmp = tmp & "Ctr+"
        If (HotKeys.Recta.htModifiers And MOD_SHIFT) Then tmp = tmp & "Shift+"
        If HotKeys.Recta.hotKeyChar = Keys.None Then
            tmp = ""
        Else
            tmp = tmp & HotKeys.Recta.hotKeyChar.ToString
        End If
        mnRegion.ShortcutKeyDisplayString = tmp
        mnRegionNotify.ShortcutKeyDisplayString = tmp
        btnRegion.ShortcutKeyDisplayString = tmp
        ' Registration uses this form's handle, so the hotkeys are tied to this window; the same
        ' call also serves to drop all five when hotkeys are disabled.
        If My.Settings.EnableHotKeys Then
            RegisterGlobalHotKey(HotKeys.ActiveWindow, Me.Handle)
            RegisterGlobalHotKey(HotKeys.Area, Me.Handle)
            RegisterGlobalHotKey(HotKeys.FullScreen, Me.Handle)
            RegisterGlobalHotKey(HotKeys.LastRegion, Me.Handle)
            RegisterGlobalHotKey(HotKeys.Recta, Me.Handle)
        Else
            UnregisterGlobalHotKey(HotKeys.ActiveWindow, Me.Handle)
            UnregisterGlobalHotKey(HotKeys.Area, Me.Handle)
            UnregisterGlobalHotKey(HotKeys.FullScreen, Me.Handle)
            UnregisterGlobalHotKey(HotKeys.LastRegion, Me.Handle)
            UnregisterGlobalHotKey(HotKeys.Recta, Me.Handle)
        End If
    End Sub

    Private Sub FileIniSave()
        IniWrite("ScreenNet", "FileNameDefault", My.Settings.FileNameDefault)
        IniWrite("ScreenNet", "LastW", My.Settings.LastSize.Width.ToString)
        IniWrite("ScreenNet", "LastH", My.Settings.LastSize.Height.ToString)
        IniWrite("ScreenNet", "SaveInLocal", mySession.SaveInLocal.ToString)
        IniWrite("ScreenNet", "Autosave", My.Settings.Autosave.ToString)
        IniWrite("ScreenNet", "SilentStartUp", My.Settings.SilentStartUp.ToString)
        IniWrite("ScreenNet", "EnableHotKeys", My.Settings.EnableHotKeys.ToString)
        IniWrite("ScreenNet", "Language", My.Settings.Language)

        ' Unassigned keys are written as an empty string, which ShortKeyGet reads back as
        ' modifiers 0 with no key change.
        Dim tmp As String = ""
        If HotKeys.FullScreen.hotKeyChar <> Keys.None Then
            ' The key is written as its integer code, not its name, so IsNumeric in ShortKeyGet
            ' accepts it on reload.
            tmp = HotKeys.FullScreen.htModifiers & "+" & Int(HotKeys.FullScreen.hotKeyChar)
        Else
            tmp = ""
        End If
        IniWrite("ShortKey", "FullScreen", tmp)
        If HotKeys.ActiveWindow.hotKeyChar <> Keys.None Then
            tmp = HotKeys.ActiveWindow.htModifiers & "+" & Int(HotKeys.ActiveWindow.hotKeyChar)
        Else
            tmp = ""
        End If
        IniWrite("ShortKey", "ActiveWindow", tmp)

        If HotKeys.Recta.hotKeyChar <> Keys.None Then
            tmp = HotKeys.Recta.htModifiers & "+" & Int(HotKeys.Recta.hotKeyChar)
        Else
            tmp = ""
        End If
        IniWrite("ShortKey", "Rectangle", tmp)

        If HotKeys.Area.hotKeyChar <> Keys.None Then
            tmp = HotKeys.Area.htModifiers & "+" & Int(HotKeys.Area.hotKeyChar)
        Else
            tmp = ""
        End If
        IniWrite("ShortKey", "Area", tmp)
        If HotKeys.LastRegion.hotKeyChar <> Keys.None Then
            tmp = HotKeys.LastRegion.htModifiers & "+" & Int(HotKeys.LastRegion.hotKeyChar)
        Else
            tmp = ""
        End If
        IniWrite("ShortKey", "LastRegion", tmp)

    End Sub
    ''' <summary>
    ''' Writes one key through clsIni. An optional nomeFile replaces only the file name, still
    ''' inside the application directory. Any exception is swallowed and reported as False;
    ''' FileIniSave ignores the result.
    ''' </summary>
    Private Function IniWrite(ByVal mySes As String, ByVal myKey As String, ByVal Valore As String, Optional ByVal nomeFile As String = Nothing) As Boolean
        Dim myFI As New FileInfo(Path.Combine(My.Application.Info.DirectoryPath, My.Application.Info.AssemblyName & ".ini"))
        If Not nomeFile Is Nothing Then myFI = New FileInfo(Path.Combine(My.Application.Info.DirectoryPath, nomeFile))
        Try
            clsIni.Write(myFI.FullName, mySes, myKey, Valore)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' The added item is named "mnScreen" so that CatturaImmagine's name-based Select Case hides
    ''' the form for it exactly as for mnScreen.
    ''' </summary>
    Private Sub MakeNotifyArea()
        Dim nMnScreen As ToolStripMenuItem = ctmNotify.Items.Add(mnScreen.Text, mnScreen.Image)
        nMnScreen.Name = "mnScreen"
        AddHandler nMnScreen.Click, AddressOf CatturaImmagine
    End Sub
    Private Function PrevInstance() As Integer
        ' Returns the highest index of processes sharing this process name: 0 when only this
        ' instance runs, 1 when two run. A value above 0 therefore means another copy is active.
        Return UBound(Process.GetProcessesByName(Process.GetCurrentProcess.ProcessName))
    End Function
    ''' <summary>
    ''' Replaces empty or out-of-range settings with defaults so later code can rely on a folder, an
    ''' extension, a non-zero wait time and a non-negative counter.
    ''' </summary>
    Private Sub CheckSettings()
        If My.Settings.FolderNameDefault = "" Then My.Settings.FolderNameDefault = My.Computer.FileSystem.SpecialDirectories.MyPictures
        If My.Settings.ExtensionDefault = "" Then My.Settings.ExtensionDefault = ".bmp"
        If My.Settings.WaitTime = 0 Then My.Settings.WaitTime = 500
        If My.Settings.CounterLast < 0 Then My.Settings.CounterLast = 0

        Try
            ' The default pen colour is yellow at alpha 128, about half transparent.
            If My.Settings.PenColor = Nothing Then My.Settings.PenColor = Color.FromArgb(128, Color.Yellow.R, Color.Yellow.G, Color.Yellow.B)
            If My.Settings.PenSize < 1 Then My.Settings.PenSize = 10
            If My.Settings.PenOpacity = 0 Then My.Settings.PenOpacity = 75
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        If mySession.ScreenNetUri = "" Then mySession.ScreenNetUri = "http://www.sitoautore.example/screennet"
    End Sub
    ''' <summary>
    ''' Copies persisted settings into the session object. MultiCapture is always reset to False, so
    ''' multi-capture never survives a restart through this path.
    ''' </summary>
    Private Sub CaricaImpostazioni()
        mySession.AutoSave = My.Settings.Autosave
        mySession.AutoSavePrompt = My.Settings.AutoSavePrompt
        mySession.MultiCapture = False
        mySession.WaitTime = My.Settings.WaitTime
        mySession.SilentStartUp = My.Settings.SilentStartUp
        mySession.TextColor = My.Settings.TextColor
        mySession.TextFont = My.Settings.TextFont
        mySession.PenSize = My.Settings.PenSize
        mySession.PenColor = My.Settings.PenColor
        mySession.PenOpacity = My.Settings.PenOpacity

    End Sub
    ''' <summary>
    ''' Child and owned forms are disposed first so none stays open. ExitThread then ends the
    ''' message loop even if other forms remain.
    ''' </summary>
    Private Sub ChiudiProgramma(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnEsci.Click, mnEsciNotify.Click, btnEsci.Click
        'chiude tutti gli eventuali child aperti
        For Each mdi As Form In Me.MdiChildren
            mdi.Dispose()
        Next
        'chiude tutti gli eventuali owned aperti
        For Each own As Form In Me.OwnedForms
            own.Dispose()
        Next
        Me.Close()
        Application.ExitThread()
    End Sub
    ''' <summary>
    ''' Lets the user pick an area on a frozen full-screen image. frmGrap is shown modally over a
    ''' screenshot of the whole screen, and its theRec is read only after the dialog closes.
    ''' </summary>
    Private Sub btnArea_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnArea.Click
        Dim myFrm As frmGrap
        Dim myRec As Rectangle
        Me.KeyPreview = False
        myFrm = New frmGrap()
        oldState = Me.WindowState
        Application.DoEvents()
        With myFrm
            .Size = Screen.PrimaryScreen.Bounds.Size
            .Top = -1
            .Left = -1
            .KeyPreview = True
            .BackgroundImage = CaptureScreen(enCapture.FullScreen)
            .TopLevel = True
            .TopMost = True
            .Select()
            .ShowDialog()
        End With
        myRec = myFrm.theRec
        ' The background screenshot is disposed explicitly because it is not needed once theRec is
        ' read.
        myFrm.BackgroundImage.Dispose()
        myFrm.Dispose()
        If Not My.Settings.IncludeProgram Then Me.Hide()
        ' The pause lets the hidden form disappear from the screen before the region is grabbed.
        Threading.Thread.Sleep(My.Settings.WaitTime)
        Application.DoEvents()
        Dim myBmp As Image = Nothing
        ' A zero width means nothing was selected. In that case no capture happens and CapturedRec
        ' keeps the previous region for LastRegion.
        If myRec.Width > 0 Then myBmp = CaptureRegion(myRec)
        If myRec.Width > 0 Then My.Settings.CapturedRec = myRec
        ' In multi-capture mode the method calls itself before showing the form or saving. Each
        ' earlier bitmap is saved only as the recursion unwinds, newest first.
        If mnMultiCapture.Checked And myRec.Width > 0 Then btnArea_Click(sender, e)
        Threading.Thread.Sleep(My.Settings.WaitTime)
        Me.Show()
        Me.Focus()
        If Not myBmp Is Nothing Then Autosave(myBmp, Nothing) : myBmp.Dispose()
    End Sub
    ''' <summary>
    ''' Central handler for all capture commands. It picks the capture type by comparing the sender
    ''' with known controls or their names.
    ''' </summary>
    Private Sub CatturaImmagine(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnScreen.Click, mnActive.Click, btnCattura.ButtonClick, _
    btnScreen.Click, btnActive.Click, btnArea.Click, btnWallpaper.Click, btnLastRegion.Click, mnWallpaper.Click, mnActiveNotify.Click, _
    mnCaptureDeskTopNotify.Click, btnRegion.Click, mnRegion.Click, mnRegionNotify.Click
        Dim myBmp As Image = Nothing
        Dim Attesa As Integer = My.Settings.WaitTime
        ' Very short waits are raised: a WaitTime of 100 becomes 500, while 300 is kept.
        If Attesa < 200 Then Attesa = 500
        Dim success As Boolean = False
        ' If no output (clipboard, preview, autosave or prompted save) is enabled, a capture would
        ' be lost, so the configuration dialog opens instead.
        If Not My.Settings.SendToClipboard And Not My.Settings.ShowCaptured And Not My.Settings.Autosave And Not My.Settings.AutoSavePrompt Then
            MsgBox(getMessage(50, "Message"))
            mnConfig_Click(sender, e)
            Exit Sub
        End If
        ' IndexOf later stores -1 for senders outside the drop-down; resetting negatives here
        ' keeps the DropDownItems lookup in range.
        If My.Settings.LastCaptured < 0 Then My.Settings.LastCaptured = 0
        ' A click on the split button's main part repeats the last drop-down item used.
        If sender Is btnCattura Then sender = btnCattura.DropDownItems(My.Settings.LastCaptured)
        btnCattura.HideDropDown()
        Dim myRegioni As frmRegion
        If Not My.Settings.IncludeProgram Then
            Select Case sender.name
                Case btnScreen.Name, mnScreen.Name, btnArea.Name : Me.Hide()
                ' The previous window state is kept in Tag so the end of this method can restore
                ' it after capturing the active window.
                Case mnActive.Name, btnActive.Name : Me.Tag = WindowState : Me.WindowState = FormWindowState.Minimized
            End Select
            Threading.Thread.Sleep(My.Settings.WaitTime)
            Application.DoEvents()
        End If

        Threading.Thread.Sleep(Attesa)
        If sender Is btnScreen OrElse sender Is mnScreen Or sender.name = mnScreenNotify.Name Then
            myBmp = CaptureScreen(enCapture.FullScreen)
        ElseIf sender Is btnActive OrElse sender Is mnActive OrElse sender Is mnActiveNotify Then
            myBmp = CaptureScreen(enCapture.ActiveWindow)
        ElseIf sender Is btnArea OrElse sender Is mnAreaNotify Then
            ' The area path saves its own images, so myBmp stays Nothing here and success remains
            ' False.
            btnArea_Click(sender, e)
        ElseIf sender Is btnWallpaper OrElse sender Is mnWallpaper OrElse sender.name = mnCaptureDeskTopNotify.Name Then
            DesktopFromFile()
        ElseIf sender Is btnLastRegion OrElse sender Is mnLastRegion OrElse sender.name = mnLastRegionNotify.Name Then
            If My.Settings.CapturedRec.Width > 0 Then myBmp = CaptureRegion(My.Settings.CapturedRec)
        ElseIf sender Is btnRegion OrElse sender Is mnRegion OrElse sender Is mnRegionNotify Then
            myRegioni = New frmRegion
            myRegioni.Size = myRegioni.MinimumSize
            ' The dialog is centred on the cursor. With a 200x100 minimum size and the cursor at
            ' (500,400), it opens at (400,350).
            myRegioni.Location = New Point(System.Windows.Forms.Cursor.Position.X - myRegioni.Width / 2, System.Windows.Forms.Cursor.Position.Y - myRegioni.Height / 2)
            myRegioni.ShowDialog()
            ' A Tag of True marks a confirmed region; the capture then uses the stored
            ' CapturedRec, not a value returned by the dialog.
            If myRegioni.Tag = True Then myBmp = CaptureRegion(My.Settings.CapturedRec)
            myRegioni.Dispose()
        End If
        success = Not (myBmp Is Nothing)
        If Not myBmp Is Nothing Then
            Autosave(myBmp, Nothing) : myBmp.Dispose()
        End If
        My.Settings.LastCaptured = btnCattura.DropDownItems.IndexOf(sender)
        btnCattura.Image = sender.image
        If success = True Then
            ' Multi-capture repeats only after a successful capture and not for the excluded
            ' one-shot sources listed below.
            If mnMultiCapture.Checked OrElse mnMultiCaptureNotify.Checked Then
                Select Case sender.name
                    Case btnLastRegion.Name, btnScreen.Name, mnScreen.Name, btnWallpaper.Name, btnActive.Name
                    Case Else : CatturaImmagine(sender, e)
                End Select
            End If
        End If
        Threading.Thread.Sleep(Attesa)
        ' A hidden form is shown again. With notify multi-capture the form is left as it is.
        ' Otherwise a saved window state is restored and Tag is cleared for the next capture.
        If Not Me.Visible Then
            Me.Visible = True
        ElseIf mnMultiCaptureNotify.Checked Then
            'niente
        Else
            If Not Me.Tag Is Nothing AndAlso Me.Tag.ToString <> "" AndAlso WindowState <> CType(Me.Tag, FormWindowState) Then
                WindowState = Me.Tag
            End If
            Me.Tag = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Saves the active image window; passing whether Save As was chosen lets frmImage decide
    ''' whether to ask for a name. Only a successful save updates the recent-file record.
    ''' </summary>
    Private Sub SalvaImmagine(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click, mnSaveAs.Click, mnSave.Click
        Dim frm As frmImage = getActiveForm()
        If frm Is Nothing Then Exit Sub
        If frm.Salva(sender Is mnSaveAs) Then
            MemorizzaLastFile(frm.fromFileName, False)
        End If

    End Sub
End Class
