' Handles the main form's tool commands: the text and pen dialogs, pasting a clipboard image into
' a new image window, page setup, the region tool, global hotkeys and the language menu. The text
' command can run from its own button or after its settings dialog is confirmed, and it then acts
' on the active image window. Hotkey messages reach WndProc and are routed to the same capture
' routines the toolbar buttons use. User-facing text comes from getMessage, whose built-in strings
' act as fallbacks for the selected language's .lng file, and Menu_MouseHover puts per-item hint
' text in tsInfo.
Imports System.Resources
Imports ScreenNet.modHotKeys
Imports System.Drawing.Printing
Imports System.IO


Partial Public Class frmScreenNet
    Inherits System.Windows.Forms.Form


#Region " Dichiarazioni "
    '
    'Dichiarazione
    '
    Public PrintPageSettings As PageSettings = New PageSettings()

    ''' <summary>
    ''' A field initializer, so it runs while the instance is being constructed, before the
    ''' InitializeComponent call in New.
    ''' </summary>
    Private oldState As System.Windows.Forms.FormWindowState = WindowState
#End Region

    ' variabili di stato

    Private Sub btnText_ButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnText.ButtonClick, btnTextConfig.Click
        'Scegli testo
        If sender Is btnTextConfig Then
            ' Confirming the text settings dialog with OK turns sender into btnText, so the block
            ' below then switches the active image to text mode as if the button itself had been
            ' clicked. Cancelling changes nothing else.
            Dim f As frmTesto = New frmTesto()
            f.ShowDialog()
            If f.DialogResult = System.Windows.Forms.DialogResult.OK Then
                sender = btnText
            End If
            ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here
            ' after its DialogResult has been read.
            f.Dispose()
        End If

        If sender Is btnText Then
            ' With no active image window there is nothing to put into text mode.
            Dim f As frmImage = activeFrm
            If f Is Nothing Then Exit Sub

            ' The warning is message key 60; the current Zoom is then assigned back through its
            ' own property setter before the status changes.
            If f.fitToScreen Then
                MsgBox(getMessage(60, "Message"))
                f.Zoom = f.Zoom
            End If

            f.Status = ScreenNetStatus.Text
        End If
    End Sub

    Private Sub btnEditColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditColor.Click
        If sender Is btnEditColor Then
            Dim f As frmPen = New frmPen()
            f.ShowDialog()
            If f.DialogResult = System.Windows.Forms.DialogResult.OK Then
                sender = btnEdit
            End If
            f.Dispose()
        End If
    End Sub

    Private Sub mnPasteNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnPasteNew.Click
        ' The clipboard can still yield Nothing, and any failure while reading or opening the
        ' image is silently ignored.
        If My.Computer.Clipboard.ContainsImage = True Then
            Try
                Dim img As Image = My.Computer.Clipboard.GetImage()
                If img Is Nothing Then Exit Sub
                NuovaForm(img, Nothing)
            Catch ex As Exception
            End Try
        End If
    End Sub

    Private Sub mnModifica_DropDownOpening(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnModifica.DropDownOpening
        ' Re-evaluated every time the Modifica menu opens, so Paste New is enabled only while the
        ' clipboard holds an image.
        mnPasteNew.Enabled = My.Computer.Clipboard.ContainsImage()
    End Sub

    '  
    ' Show the PageSetupDialog.
    '
    Private Sub mnPageSetup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnPageSetup.Click

        Try
            ' The dialog edits the shared PrintPageSettings object, and whatever it ends up
            ' holding is stored back afterwards. Any exception is shown in a message box instead
            ' of propagating.
            SetupPage.PageSettings = PrintPageSettings
            SetupPage.AllowMargins = True
            SetupPage.EnableMetric = True
            SetupPage.ShowDialog()
            PrintPageSettings = SetupPage.PageSettings
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Enum ScreenNetOutput As Short
        Normal = 0
        ClipBoard = 1
        Email = 2
        Printer = 3
    End Enum

    Private Sub btnRegionSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegionSetup.Click, mnRegionSetup.Click, ToolStripMenuItem4.Click
        ' Each click opens a new modeless region window; three different controls share this
        ' handler.
        Dim frm As frmRegion = New frmRegion()

        frm.Show()

    End Sub

    Private lastHUnderCursor As Integer = 0

    Protected Overrides Sub WndProc(ByRef m As Message)
        ' The base handler runs first. 0x312 is WM_HOTKEY, whose WParam carries the ID the hotkey
        ' was registered with.
        MyBase.WndProc(m)

        If m.Msg = &H312 Then
            ' Only the full-screen match returns early. The other IDs are each tested in turn, so
            ' two hotkeys with the same ID would both fire.
            If HotKeys.FullScreen.hotKeyID = m.WParam Then
                CatturaImmagine(btnScreen, Nothing)
                Exit Sub
            End If

            If HotKeys.ActiveWindow.hotKeyID = m.WParam Then
                CatturaImmagine(btnActive, Nothing)
            End If

            If HotKeys.Area.hotKeyID = m.WParam Then
                ' The area capture goes through the button's click handler rather than through
                ' CatturaImmagine.
                btnArea_Click(btnArea, Nothing)
            End If

            If HotKeys.LastRegion.hotKeyID = m.WParam Then
                CatturaImmagine(btnLastRegion, Nothing)
            End If

            If HotKeys.Recta.hotKeyID = m.WParam Then
                CatturaImmagine(btnRegion, Nothing)
            End If
        End If
    End Sub

    Private Sub mnLng_DropDownOpening(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnLng.DropDownOpening
        Dim cMnItem As ToolStripMenuItem = Nothing
        Dim hasItalian As Boolean = False
        Dim LanguageName As String

        ' The list is rebuilt each time the menu opens, so .lng files added to the program folder
        ' appear without a restart.
        mnLng.DropDownItems.Clear()

        Dim DI As DirectoryInfo = New DirectoryInfo(My.Application.Info.DirectoryPath)
        For Each fi As FileInfo In DI.GetFiles("*.lng")
            ' The name is whatever comes before the first dot, e.g. "English.lng" becomes
            ' "English".
            LanguageName = fi.Name.Split(".")(0)

            cMnItem = mnLng.DropDownItems.Add(LanguageName)
            ' The check mark needs an exact, case-sensitive match with the saved setting, while
            ' the flag images below are matched case-insensitively.
            cMnItem.Checked = (cMnItem.Text = My.Settings.Language)

            Select Case cMnItem.Text.ToUpper
                Case "Italian".ToUpper, "Italiano".ToUpper
                    hasItalian = True
                    cMnItem.Image = My.Resources.Italian.ToBitmap
                Case "English".ToUpper
                    cMnItem.Image = My.Resources.English.ToBitmap
                Case "French".ToUpper
                    cMnItem.Image = My.Resources.France.ToBitmap
            End Select

            ' Every language item, whatever its name, is wired to mnLingua_Click.
            AddHandler cMnItem.Click, AddressOf mnLingua_Click
        Next
        ' An Italian entry is always offered even without a matching file; this added item is
        ' never marked as checked.
        If hasItalian = False Then
            cMnItem = mnLng.DropDownItems.Add("Italiano")
            cMnItem.Image = My.Resources.Italian.ToBitmap
            AddHandler cMnItem.Click, AddressOf mnLingua_Click
        End If
    End Sub

    ' LEGGI LE FRASI
    Private Function getMessage(ByVal Key As String, Optional ByVal Section As String = "Message") As String
        ' The literals are only defaults. A caller passing a number, such as 60, gets it converted
        ' to the string "60", and an unknown key starts from "".
        Dim s As String = ""

        Select Case Key
            Case "10"
                s = "Impossibile recuperare l'immagine del Desktop!"
            Case "20"
                s = "Il file specificato non esiste più!"
            Case "30"
                s = "Update is available for download. Start update?"
            Case "31"
                s = "Size"
            Case "35"
                s = "Check Update..."
            Case "42"
                s = "Le modifiche saranno effettive al prossimo riavvio del programma"
            Case "43"
                s = "Riavviare ora?"
            Case "45"
                s = "No updates are available for download"
            Case "50"
                s = "Non è stato impostato nessun Output valido!"
            Case "60"
                s = "Le impostazioni dell'immagine verranno cambiate."
        End Select

        ' The default is passed as the fallback to the ini lookup in the .lng file named after the
        ' current language setting.
        s = ScreenNet.IniRead(Section, Key, s, My.Settings.Language & ".lng")

        Return s
    End Function

    Private Sub Menu_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim mn As ToolStripItem = CType(sender, ToolStripItem)
        Dim t As String() = Nothing
        ' TypeName returns the runtime class name, so toolbar buttons read their hint from the
        ' "Button" section and every other item from "Menu".
        Select Case TypeName(sender)
            Case "ToolStripSplitButton", "ToolStripButton"
                t = Lingua.LS3(Nothing, mn.Name, "Button", mn.Text)
            Case Else
                t = Lingua.LS3(Nothing, mn.Name, "Menu", mn.Text)
        End Select

        ' A single-element array gives an empty hint; otherwise its last element is shown. IIf
        ' evaluates both branches, so t(UBound(t)) is always read.
        tsInfo.Text = IIf(LBound(t) = UBound(t), "", t(UBound(t)))
    End Sub

    Private Sub Menu_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        tsInfo.Text = ""
    End Sub

    Private Function getAllMenu(Optional ByVal isMenu As Boolean = True) As ToolStripItem()
        If isMenu Then
            ' Passing True returns the menu items and False returns the toolbar buttons.
            Return New ToolStripItem() { _
                mnFile, mnSave, mnSaveAs, mnPageSetup, mnEsci, _
                mnModifica, mnUndo, mnRedo, mnCut, mnPaste, mnRedo, _
                mnOption, mnAbilitaHotKeys, mnOnTop, mnConfig, mnCattura, _
                mnScreen, mnActive, mnWallpaper, mnArea, _
                mnRegion, mnLastRegion, mnLng, mnLngEnglish, mnLngItaliano, _
                mnWindow, mnWindowRiduciTutte, _
                mnAbout, mnCheckForUpdate, _
                mnDona, mnFeedBack, mnHelp, mnHomePage, mnOptionNotify, _
                mnOutputScreenNotify, mnOutputClipboardNotify, _
                mnAutoSaveNotify, mnAutosavePromptNotify, mnMultiCaptureNotify _
            }
        Else
            Return New ToolStripItem() { _
                btnOpen, btnSave, _
                btnZoomIn, btnZoomOut, btnUndo, btnEdit, btnEsci, btnHelp, _
                btnDownload, btnCattura, btnScreen, btnActive, btnArea, _
                btnWallpaper, btnLastRegion, btnRegion, btnEditColor _
            }
        End If
    End Function

End Class
