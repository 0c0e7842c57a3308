Partial Class frmScreenNet
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmScreenNet))
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.btnOpen = New System.Windows.Forms.ToolStripButton()
        Me.btnHelp = New System.Windows.Forms.ToolStripButton()
        Me.btnSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnCattura = New System.Windows.Forms.ToolStripSplitButton()
        Me.btnScreen = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnActive = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnArea = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnWallpaper = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnLastRegion = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnRegionSetup = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnRegion = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnExplorer = New System.Windows.Forms.ToolStripButton()
        Me.btnSeparaImmagini = New System.Windows.Forms.ToolStripSeparator()
        Me.btnZoomIn = New System.Windows.Forms.ToolStripButton()
        Me.btnZoomOut = New System.Windows.Forms.ToolStripButton()
        Me.btnSeparaBtnImmagine = New System.Windows.Forms.ToolStripSeparator()
        Me.btnUndo = New System.Windows.Forms.ToolStripButton()
        Me.btnEdit = New System.Windows.Forms.ToolStripSplitButton()
        Me.btnEditColor = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnText = New System.Windows.Forms.ToolStripSplitButton()
        Me.btnTextConfig = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnEsci = New System.Windows.Forms.ToolStripButton()
        Me.btnDownload = New System.Windows.Forms.ToolStripButton()
        Me.mnStrip = New System.Windows.Forms.MenuStrip()
        Me.mnFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnApri = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnSaveAs = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnPageSetup = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnSeparaRecent = New System.Windows.Forms.ToolStripSeparator()
        Me.mnLast1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnLast2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnLast3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnLast4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnSeparaEsci = New System.Windows.Forms.ToolStripSeparator()
        Me.mnEsci = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnModifica = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnUndo = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnRedo = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnCut = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnPaste = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnPasteNew = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnOption = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnAbilitaHotKeys = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnOnTop = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnConfig = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnLng = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnLngItaliano = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnLngEnglish = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnCattura = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnScreen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnArea = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnActive = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnRegion = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnLastRegion = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnRegionSetup = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnWallpaper = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnMultiCapture = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnAutosave = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnAutoSavePrompt = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnCaptureProgram = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnHomePage = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnFeedBack = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnDona = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnCheckForUpdate = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnWindow = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnWindowRiduciTutte = New System.Windows.Forms.ToolStripMenuItem()
        Me.ctmNotify = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnVisualizzaNotify = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnScreenNotify = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnAreaNotify = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnRegionNotify = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnLastRegionNotify = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnCaptureWindowNotify = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnActiveNotify = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnCaptureDeskTopNotify = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnOptionNotify = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnOutputScreenNotify = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnOutputClipboardNotify = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnAutoSaveNotify = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnAutosavePromptNotify = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnMultiCaptureNotify = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnConfigNotify = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnAboutNotify = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnEsciNotify = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.tsInfo = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsImageZoom = New System.Windows.Forms.ToolStripDropDownButton()
        Me.tsZ10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsZ25 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsZoom50 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsZoom100 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsZ150 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsZ200 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsZ300 = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsFitToScreen = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsImageSize = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsImageColor = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsImageRes = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ntfIcon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.pnlPenna = New System.Windows.Forms.Panel()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.dlgPrintPreview = New System.Windows.Forms.PrintPreviewDialog()
        Me.SetupPage = New System.Windows.Forms.PageSetupDialog()
        Me.ToolStrip2.SuspendLayout()
        Me.mnStrip.SuspendLayout()
        Me.ctmNotify.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip2
        '
        Me.ToolStrip2.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnOpen, Me.btnHelp, Me.btnSave, Me.ToolStripSeparator2, Me.btnCattura, Me.btnExplorer, Me.btnSeparaImmagini, Me.btnZoomIn, Me.btnZoomOut, Me.btnSeparaBtnImmagine, Me.btnUndo, Me.btnEdit, Me.btnText, Me.ToolStripSeparator5, Me.btnEsci, Me.btnDownload})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(673, 39)
        Me.ToolStrip2.TabIndex = 21
        Me.ToolStrip2.Text = "Cattura..."
        '
        'btnOpen
        '
        Me.btnOpen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnOpen.Image = CType(resources.GetObject("btnOpen.Image"), System.Drawing.Image)
        Me.btnOpen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Size = New System.Drawing.Size(36, 36)
        Me.btnOpen.Text = "&Open"
        Me.btnOpen.ToolTipText = "Apre un immagine"
        '
        'btnHelp
        '
        Me.btnHelp.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btnHelp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(32, 36)
        Me.btnHelp.Text = "He&lp"
        Me.btnHelp.ToolTipText = "Informazioni"
        '
        'btnSave
        '
        Me.btnSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSave.Image = CType(resources.GetObject("btnSave.Image"), System.Drawing.Image)
        Me.btnSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(36, 36)
        Me.btnSave.Text = "Salva"
        Me.btnSave.ToolTipText = "Salva l'immagine corrente"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 39)
        '
        'btnCattura
        '
        Me.btnCattura.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnCattura.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnScreen, Me.btnActive, Me.btnArea, Me.btnWallpaper, Me.btnLastRegion, Me.btnRegion})
        Me.btnCattura.Image = CType(resources.GetObject("btnCattura.Image"), System.Drawing.Image)
        Me.btnCattura.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnCattura.Name = "btnCattura"
        Me.btnCattura.Size = New System.Drawing.Size(48, 36)
        Me.btnCattura.Text = "Cattura..."
        '
        'btnScreen
        '
        Me.btnScreen.Image = CType(resources.GetObject("btnScreen.Image"), System.Drawing.Image)
        Me.btnScreen.Name = "btnScreen"
        Me.btnScreen.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
                    Or System.Windows.Forms.Keys.I), System.Windows.Forms.Keys)
        Me.btnScreen.Size = New System.Drawing.Size(212, 22)
        Me.btnScreen.Text = "Schermo intero"
        '
        'btnActive
        '
        Me.btnActive.Image = CType(resources.GetObject("btnActive.Image"), System.Drawing.Image)
        Me.btnActive.Name = "btnActive"
        Me.btnActive.Size = New System.Drawing.Size(212, 22)
        Me.btnActive.Text = "Finestra attiva"
        '
        'btnArea
        '
        Me.btnArea.Image = CType(resources.GetObject("btnArea.Image"), System.Drawing.Image)
        Me.btnArea.Name = "btnArea"
        Me.btnArea.Size = New System.Drawing.Size(212, 22)
        Me.btnArea.Text = "Area"
        '
        'btnWallpaper
        '
        Me.btnWallpaper.Image = CType(resources.GetObject("btnWallpaper.Image"), System.Drawing.Image)
        Me.btnWallpaper.Name = "btnWallpaper"
        Me.btnWallpaper.Size = New System.Drawing.Size(212, 22)
        Me.btnWallpaper.Text = "Sfondo Desktop"
        '
        'btnLastRegion
        '
        Me.btnLastRegion.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnRegionSetup})
        Me.btnLastRegion.Image = CType(resources.GetObject("btnLastRegion.Image"), System.Drawing.Image)
        Me.btnLastRegion.Name = "btnLastRegion"
        Me.btnLastRegion.Size = New System.Drawing.Size(212, 22)
        Me.btnLastRegion.Text = "Ultima selezione"
        '
        'btnRegionSetup
        '
        Me.btnRegionSetup.Name = "btnRegionSetup"
        Me.btnRegionSetup.Size = New System.Drawing.Size(133, 22)
        Me.btnRegionSetup.Text = "Configura..."
        Me.btnRegionSetup.Visible = False
        '
        'btnRegion
        '
        Me.btnRegion.Image = CType(resources.GetObject("btnRegion.Image"), System.Drawing.Image)
        Me.btnRegion.Name = "btnRegion"
        Me.btnRegion.Size = New System.Drawing.Size(212, 22)
        Me.btnRegion.Text = "Rettangolo fisso"
        '
        'btnExplorer
        '
        Me.btnExplorer.Image = CType(resources.GetObject("btnExplorer.Image"), System.Drawing.Image)
        Me.btnExplorer.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExplorer.Name = "btnExplorer"
        Me.btnExplorer.Size = New System.Drawing.Size(83, 36)
        Me.btnExplorer.Text = "Explorer"
        Me.btnExplorer.ToolTipText = "Esplora desktop"
        Me.btnExplorer.Visible = False
        '
        'btnSeparaImmagini
        '
        Me.btnSeparaImmagini.Name = "btnSeparaImmagini"
        Me.btnSeparaImmagini.Size = New System.Drawing.Size(6, 39)
        '
        'btnZoomIn
        '
        Me.btnZoomIn.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnZoomIn.Image = CType(resources.GetObject("btnZoomIn.Image"), System.Drawing.Image)
        Me.btnZoomIn.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnZoomIn.Name = "btnZoomIn"
        Me.btnZoomIn.Size = New System.Drawing.Size(36, 36)
        Me.btnZoomIn.Text = "Zoom +"
        Me.btnZoomIn.ToolTipText = "Aumenta il livello di zoom"
        '
        'btnZoomOut
        '
        Me.btnZoomOut.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnZoomOut.Image = CType(resources.GetObject("btnZoomOut.Image"), System.Drawing.Image)
        Me.btnZoomOut.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnZoomOut.Name = "btnZoomOut"
        Me.btnZoomOut.Size = New System.Drawing.Size(36, 36)
        Me.btnZoomOut.Text = "Zoom -"
        Me.btnZoomOut.ToolTipText = "Diminuisce il livello di zoom"
        '
        'btnSeparaBtnImmagine
        '
        Me.btnSeparaBtnImmagine.Name = "btnSeparaBtnImmagine"
        Me.btnSeparaBtnImmagine.Size = New System.Drawing.Size(6, 39)
        '
        'btnUndo
        '
        Me.btnUndo.Image = CType(resources.GetObject("btnUndo.Image"), System.Drawing.Image)
        Me.btnUndo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnUndo.Name = "btnUndo"
        Me.btnUndo.Size = New System.Drawing.Size(78, 36)
        Me.btnUndo.Text = "Annulla"
        Me.btnUndo.ToolTipText = "Annulla operazione"
        '
        'btnEdit
        '
        Me.btnEdit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnEdit.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnEditColor})
        Me.btnEdit.Image = CType(resources.GetObject("btnEdit.Image"), System.Drawing.Image)
        Me.btnEdit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(48, 36)
        Me.btnEdit.Text = "Cattura..."
        Me.btnEdit.ToolTipText = "Pennello..."
        '
        'btnEditColor
        '
        Me.btnEditColor.BackColor = System.Drawing.SystemColors.Control
        Me.btnEditColor.Name = "btnEditColor"
        Me.btnEditColor.Size = New System.Drawing.Size(133, 22)
        Me.btnEditColor.Text = "Configura..."
        '
        'btnText
        '
        Me.btnText.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnText.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnTextConfig})
        Me.btnText.Image = CType(resources.GetObject("btnText.Image"), System.Drawing.Image)
        Me.btnText.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnText.Name = "btnText"
        Me.btnText.Size = New System.Drawing.Size(48, 36)
        Me.btnText.Text = "Inserisci testo"
        '
        'btnTextConfig
        '
        Me.btnTextConfig.BackColor = System.Drawing.SystemColors.Control
        Me.btnTextConfig.Name = "btnTextConfig"
        Me.btnTextConfig.Size = New System.Drawing.Size(133, 22)
        Me.btnTextConfig.Text = "Configura..."
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 39)
        '
        'btnEsci
        '
        Me.btnEsci.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnEsci.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnEsci.Name = "btnEsci"
        Me.btnEsci.Size = New System.Drawing.Size(23, 36)
        Me.btnEsci.Text = "E&xit"
        Me.btnEsci.ToolTipText = "Esce dal programma"
        '
        'btnDownload
        '
        Me.btnDownload.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.btnDownload.Image = CType(resources.GetObject("btnDownload.Image"), System.Drawing.Image)
        Me.btnDownload.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnDownload.Name = "btnDownload"
        Me.btnDownload.Size = New System.Drawing.Size(116, 36)
        Me.btnDownload.Text = "Aggiornamento"
        Me.btnDownload.ToolTipText = "Aggiornamento disponibile"
        '
        'mnStrip
        '
        Me.mnStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnFile, Me.mnModifica, Me.mnOption, Me.mnCattura, Me.mnHelp, Me.mnWindow})
        Me.mnStrip.Location = New System.Drawing.Point(0, 0)
        Me.mnStrip.Name = "mnStrip"
        Me.mnStrip.ShowItemToolTips = True
        Me.mnStrip.Size = New System.Drawing.Size(673, 24)
        Me.mnStrip.TabIndex = 22
        Me.mnStrip.Text = "MenuStrip1"
        '
        'mnFile
        '
        Me.mnFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnApri, Me.ToolStripSeparator10, Me.mnSave, Me.mnSaveAs, Me.mnPageSetup, Me.mnSeparaRecent, Me.mnLast1, Me.mnLast2, Me.mnLast3, Me.mnLast4, Me.mnSeparaEsci, Me.mnEsci})
        Me.mnFile.Name = "mnFile"
        Me.mnFile.Size = New System.Drawing.Size(35, 20)
        Me.mnFile.Text = "File"
        '
        'mnApri
        '
        Me.mnApri.Name = "mnApri"
        Me.mnApri.Size = New System.Drawing.Size(152, 22)
        Me.mnApri.Text = "Apri"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(149, 6)
        '
        'mnSave
        '
        Me.mnSave.Image = CType(resources.GetObject("mnSave.Image"), System.Drawing.Image)
        Me.mnSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.mnSave.Name = "mnSave"
        Me.mnSave.Size = New System.Drawing.Size(152, 22)
        Me.mnSave.Text = "&Save"
        '
        'mnSaveAs
        '
        Me.mnSaveAs.Name = "mnSaveAs"
        Me.mnSaveAs.Size = New System.Drawing.Size(152, 22)
        Me.mnSaveAs.Text = "Save &As"
        '
        'mnPageSetup
        '
        Me.mnPageSetup.Name = "mnPageSetup"
        Me.mnPageSetup.Size = New System.Drawing.Size(152, 22)
        Me.mnPageSetup.Text = "Page setup..."
        '
        'mnSeparaRecent
        '
        Me.mnSeparaRecent.Name = "mnSeparaRecent"
        Me.mnSeparaRecent.Size = New System.Drawing.Size(149, 6)
        '
        'mnLast1
        '
        Me.mnLast1.Name = "mnLast1"
        Me.mnLast1.Size = New System.Drawing.Size(152, 22)
        Me.mnLast1.Text = "1."
        '
        'mnLast2
        '
        Me.mnLast2.Name = "mnLast2"
        Me.mnLast2.Size = New System.Drawing.Size(152, 22)
        Me.mnLast2.Text = "2."
        '
        'mnLast3
        '
        Me.mnLast3.Name = "mnLast3"
        Me.mnLast3.Size = New System.Drawing.Size(152, 22)
        Me.mnLast3.Text = "3."
        '
        'mnLast4
        '
        Me.mnLast4.Name = "mnLast4"
        Me.mnLast4.Size = New System.Drawing.Size(152, 22)
        Me.mnLast4.Text = "4."
        '
        'mnSeparaEsci
        '
        Me.mnSeparaEsci.Name = "mnSeparaEsci"
        Me.mnSeparaEsci.Size = New System.Drawing.Size(149, 6)
        '
        'mnEsci
        '
        Me.mnEsci.Name = "mnEsci"
        Me.mnEsci.Size = New System.Drawing.Size(152, 22)
        Me.mnEsci.Text = "Esci"
        '
        'mnModifica
        '
        Me.mnModifica.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnUndo, Me.mnRedo, Me.toolStripSeparator6, Me.mnCut, Me.mnCopy, Me.mnPaste, Me.mnPasteNew})
        Me.mnModifica.MergeAction = System.Windows.Forms.MergeAction.MatchOnly
        Me.mnModifica.Name = "mnModifica"
        Me.mnModifica.Size = New System.Drawing.Size(58, 20)
        Me.mnModifica.Text = "&Modifica"
        '
        'mnUndo
        '
        Me.mnUndo.Enabled = False
        Me.mnUndo.Name = "mnUndo"
        Me.mnUndo.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.mnUndo.Size = New System.Drawing.Size(139, 22)
        Me.mnUndo.Text = "&Undo"
        '
        'mnRedo
        '
        Me.mnRedo.Enabled = False
        Me.mnRedo.Name = "mnRedo"
        Me.mnRedo.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys)
        Me.mnRedo.Size = New System.Drawing.Size(139, 22)
        Me.mnRedo.Text = "&Redo"
        '
        'toolStripSeparator6
        '
        Me.toolStripSeparator6.Name = "toolStripSeparator6"
        Me.toolStripSeparator6.Size = New System.Drawing.Size(136, 6)
        '
        'mnCut
        '
        Me.mnCut.Enabled = False
        Me.mnCut.Image = CType(resources.GetObject("mnCut.Image"), System.Drawing.Image)
        Me.mnCut.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.mnCut.Name = "mnCut"
        Me.mnCut.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.mnCut.Size = New System.Drawing.Size(139, 22)
        Me.mnCut.Text = "Cu&t"
        '
        'mnCopy
        '
        Me.mnCopy.Enabled = False
        Me.mnCopy.Image = CType(resources.GetObject("mnCopy.Image"), System.Drawing.Image)
        Me.mnCopy.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.mnCopy.Name = "mnCopy"
        Me.mnCopy.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.mnCopy.Size = New System.Drawing.Size(139, 22)
        Me.mnCopy.Text = "&Copy"
        '
        'mnPaste
        '
        Me.mnPaste.Enabled = False
        Me.mnPaste.Image = CType(resources.GetObject("mnPaste.Image"), System.Drawing.Image)
        Me.mnPaste.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.mnPaste.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.mnPaste.MergeIndex = 2
        Me.mnPaste.Name = "mnPaste"
        Me.mnPaste.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.mnPaste.Size = New System.Drawing.Size(139, 22)
        Me.mnPaste.Text = "&Paste"
        '
        'mnPasteNew
        '
        Me.mnPasteNew.Enabled = False
        Me.mnPasteNew.MergeAction = System.Windows.Forms.MergeAction.Insert
        Me.mnPasteNew.Name = "mnPasteNew"
        Me.mnPasteNew.Size = New System.Drawing.Size(139, 22)
        Me.mnPasteNew.Text = "Paste as new"
        '
        'mnOption
        '
        Me.mnOption.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnAbilitaHotKeys, Me.mnOnTop, Me.mnConfig, Me.ToolStripSeparator1, Me.mnLng})
        Me.mnOption.Name = "mnOption"
        Me.mnOption.Size = New System.Drawing.Size(54, 20)
        Me.mnOption.Text = "Opzioni"
        '
        'mnAbilitaHotKeys
        '
        Me.mnAbilitaHotKeys.Checked = True
        Me.mnAbilitaHotKeys.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnAbilitaHotKeys.Name = "mnAbilitaHotKeys"
        Me.mnAbilitaHotKeys.Size = New System.Drawing.Size(149, 22)
        Me.mnAbilitaHotKeys.Text = "Attiva Hot Keys"
        '
        'mnOnTop
        '
        Me.mnOnTop.Name = "mnOnTop"
        Me.mnOnTop.Size = New System.Drawing.Size(149, 22)
        Me.mnOnTop.Text = "On Top"
        '
        'mnConfig
        '
        Me.mnConfig.Name = "mnConfig"
        Me.mnConfig.Size = New System.Drawing.Size(149, 22)
        Me.mnConfig.Text = "Configura..."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(146, 6)
        '
        'mnLng
        '
        Me.mnLng.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnLngItaliano, Me.mnLngEnglish})
        Me.mnLng.Name = "mnLng"
        Me.mnLng.Size = New System.Drawing.Size(149, 22)
        Me.mnLng.Text = "Lingua"
        '
        'mnLngItaliano
        '
        Me.mnLngItaliano.Checked = True
        Me.mnLngItaliano.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnLngItaliano.Name = "mnLngItaliano"
        Me.mnLngItaliano.Size = New System.Drawing.Size(110, 22)
        Me.mnLngItaliano.Text = "Italiano"
        '
        'mnLngEnglish
        '
        Me.mnLngEnglish.Name = "mnLngEnglish"
        Me.mnLngEnglish.Size = New System.Drawing.Size(110, 22)
        Me.mnLngEnglish.Text = "English"
        '
        'mnCattura
        '
        Me.mnCattura.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnScreen, Me.mnArea, Me.mnActive, Me.mnRegion, Me.mnLastRegion, Me.mnWallpaper, Me.ToolStripMenuItem2, Me.mnMultiCapture, Me.mnAutosave, Me.mnAutoSavePrompt, Me.mnCaptureProgram})
        Me.mnCattura.Name = "mnCattura"
        Me.mnCattura.Size = New System.Drawing.Size(56, 20)
        Me.mnCattura.Text = "Cattura"
        '
        'mnScreen
        '
        Me.mnScreen.Name = "mnScreen"
        Me.mnScreen.Size = New System.Drawing.Size(242, 22)
        Me.mnScreen.Text = "Schermo intero"
        '
        'mnArea
        '
        Me.mnArea.Name = "mnArea"
        Me.mnArea.Size = New System.Drawing.Size(242, 22)
        Me.mnArea.Text = "Area"
        '
        'mnActive
        '
        Me.mnActive.Name = "mnActive"
        Me.mnActive.Size = New System.Drawing.Size(242, 22)
        Me.mnActive.Text = "Finestra attiva"
        '
        'mnRegion
        '
        Me.mnRegion.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem4})
        Me.mnRegion.Name = "mnRegion"
        Me.mnRegion.Size = New System.Drawing.Size(242, 22)
        Me.mnRegion.Text = "Rettangolo"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(133, 22)
        Me.ToolStripMenuItem4.Text = "Configura..."
        '
        'mnLastRegion
        '
        Me.mnLastRegion.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnRegionSetup})
        Me.mnLastRegion.Enabled = False
        Me.mnLastRegion.Name = "mnLastRegion"
        Me.mnLastRegion.Size = New System.Drawing.Size(242, 22)
        Me.mnLastRegion.Text = "Ultima regione..."
        '
        'mnRegionSetup
        '
        Me.mnRegionSetup.Name = "mnRegionSetup"
        Me.mnRegionSetup.Size = New System.Drawing.Size(133, 22)
        Me.mnRegionSetup.Text = "Configura..."
        '
        'mnWallpaper
        '
        Me.mnWallpaper.Name = "mnWallpaper"
        Me.mnWallpaper.Size = New System.Drawing.Size(242, 22)
        Me.mnWallpaper.Text = "Sfondo Desktop"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(239, 6)
        '
        'mnMultiCapture
        '
        Me.mnMultiCapture.Name = "mnMultiCapture"
        Me.mnMultiCapture.Size = New System.Drawing.Size(242, 22)
        Me.mnMultiCapture.Text = "Acquisizione multipla"
        '
        'mnAutosave
        '
        Me.mnAutosave.Checked = My.MySettings.Default.Autosave
        Me.mnAutosave.Name = "mnAutosave"
        Me.mnAutosave.Size = New System.Drawing.Size(242, 22)
        Me.mnAutosave.Text = "Salvataggio automatico"
        '
        'mnAutoSavePrompt
        '
        Me.mnAutoSavePrompt.Checked = My.MySettings.Default.AutoSavePrompt
        Me.mnAutoSavePrompt.Name = "mnAutoSavePrompt"
        Me.mnAutoSavePrompt.Size = New System.Drawing.Size(242, 22)
        Me.mnAutoSavePrompt.Text = "Salvataggio automatico (conferma)"
        '
        'mnCaptureProgram
        '
        Me.mnCaptureProgram.Checked = My.MySettings.Default.IncludeProgram
        Me.mnCaptureProgram.Name = "mnCaptureProgram"
        Me.mnCaptureProgram.Size = New System.Drawing.Size(242, 22)
        Me.mnCaptureProgram.Text = "Includi finestra programma"
        '
        'mnHelp
        '
        Me.mnHelp.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.mnHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnHomePage, Me.mnFeedBack, Me.mnDona, Me.mnCheckForUpdate, Me.toolStripSeparator8, Me.mnAbout})
        Me.mnHelp.Name = "mnHelp"
        Me.mnHelp.Size = New System.Drawing.Size(40, 20)
        Me.mnHelp.Text = "&Help"
        '
        'mnHomePage
        '
        Me.mnHomePage.Name = "mnHomePage"
        Me.mnHomePage.Size = New System.Drawing.Size(181, 22)
        Me.mnHomePage.Text = "Sito web di ScreenNet"
        '
        'mnFeedBack
        '
        Me.mnFeedBack.Name = "mnFeedBack"
        Me.mnFeedBack.Size = New System.Drawing.Size(181, 22)
        Me.mnFeedBack.Text = "Invia un suggerimento"
        '
        'mnDona
        '
        Me.mnDona.Name = "mnDona"
        Me.mnDona.Size = New System.Drawing.Size(181, 22)
        Me.mnDona.Text = "Donazioni"
        '
        'mnCheckForUpdate
        '
        Me.mnCheckForUpdate.Name = "mnCheckForUpdate"
        Me.mnCheckForUpdate.Size = New System.Drawing.Size(181, 22)
        Me.mnCheckForUpdate.Text = "Check for update..."
        '
        'toolStripSeparator8
        '
        Me.toolStripSeparator8.Name = "toolStripSeparator8"
        Me.toolStripSeparator8.Size = New System.Drawing.Size(178, 6)
        '
        'mnAbout
        '
        Me.mnAbout.Name = "mnAbout"
        Me.mnAbout.Size = New System.Drawing.Size(181, 22)
        Me.mnAbout.Text = "&About..."
        '
        'mnWindow
        '
        Me.mnWindow.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnWindowRiduciTutte})
        Me.mnWindow.Name = "mnWindow"
        Me.mnWindow.Size = New System.Drawing.Size(58, 20)
        Me.mnWindow.Text = "Finestre"
        '
        'mnWindowRiduciTutte
        '
        Me.mnWindowRiduciTutte.Name = "mnWindowRiduciTutte"
        Me.mnWindowRiduciTutte.Size = New System.Drawing.Size(131, 22)
        Me.mnWindowRiduciTutte.Text = "Riduci Tutte"
        '
        'ctmNotify
        '
        Me.ctmNotify.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnVisualizzaNotify, Me.ToolStripMenuItem5, Me.mnScreenNotify, Me.mnAreaNotify, Me.mnRegionNotify, Me.mnLastRegionNotify, Me.mnCaptureWindowNotify, Me.mnActiveNotify, Me.mnCaptureDeskTopNotify, Me.ToolStripSeparator4, Me.mnOptionNotify, Me.mnConfigNotify, Me.mnAboutNotify, Me.ToolStripMenuItem1, Me.mnEsciNotify})
        Me.ctmNotify.Name = "ctmNotify"
        Me.ctmNotify.Size = New System.Drawing.Size(151, 286)
        '
        'mnVisualizzaNotify
        '
        Me.mnVisualizzaNotify.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.mnVisualizzaNotify.Name = "mnVisualizzaNotify"
        Me.mnVisualizzaNotify.Size = New System.Drawing.Size(150, 22)
        Me.mnVisualizzaNotify.Text = "Visualizza"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(147, 6)
        '
        'mnScreenNotify
        '
        Me.mnScreenNotify.Name = "mnScreenNotify"
        Me.mnScreenNotify.Size = New System.Drawing.Size(150, 22)
        Me.mnScreenNotify.Text = "Schermo intero"
        '
        'mnAreaNotify
        '
        Me.mnAreaNotify.Name = "mnAreaNotify"
        Me.mnAreaNotify.Size = New System.Drawing.Size(150, 22)
        Me.mnAreaNotify.Text = "Area"
        '
        'mnRegionNotify
        '
        Me.mnRegionNotify.Name = "mnRegionNotify"
        Me.mnRegionNotify.Size = New System.Drawing.Size(150, 22)
        Me.mnRegionNotify.Text = "Rettangolo"
        '
        'mnLastRegionNotify
        '
        Me.mnLastRegionNotify.Name = "mnLastRegionNotify"
        Me.mnLastRegionNotify.Size = New System.Drawing.Size(150, 22)
        Me.mnLastRegionNotify.Text = "Ultima regione"
        '
        'mnCaptureWindowNotify
        '
        Me.mnCaptureWindowNotify.Name = "mnCaptureWindowNotify"
        Me.mnCaptureWindowNotify.Size = New System.Drawing.Size(150, 22)
        Me.mnCaptureWindowNotify.Text = "Finestra singola"
        Me.mnCaptureWindowNotify.Visible = False
        '
        'mnActiveNotify
        '
        Me.mnActiveNotify.Name = "mnActiveNotify"
        Me.mnActiveNotify.Size = New System.Drawing.Size(150, 22)
        Me.mnActiveNotify.Text = "Finestra attiva"
        '
        'mnCaptureDeskTopNotify
        '
        Me.mnCaptureDeskTopNotify.Name = "mnCaptureDeskTopNotify"
        Me.mnCaptureDeskTopNotify.Size = New System.Drawing.Size(150, 22)
        Me.mnCaptureDeskTopNotify.Text = "Sfondo Desktop"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(147, 6)
        '
        'mnOptionNotify
        '
        Me.mnOptionNotify.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnOutputScreenNotify, Me.mnOutputClipboardNotify, Me.mnAutoSaveNotify, Me.mnAutosavePromptNotify, Me.ToolStripSeparator3, Me.mnMultiCaptureNotify})
        Me.mnOptionNotify.Name = "mnOptionNotify"
        Me.mnOptionNotify.Size = New System.Drawing.Size(150, 22)
        Me.mnOptionNotify.Text = "Invia a..."
        '
        'mnOutputScreenNotify
        '
        Me.mnOutputScreenNotify.Name = "mnOutputScreenNotify"
        Me.mnOutputScreenNotify.Size = New System.Drawing.Size(242, 22)
        Me.mnOutputScreenNotify.Text = "ScreenNet"
        '
        'mnOutputClipboardNotify
        '
        Me.mnOutputClipboardNotify.Name = "mnOutputClipboardNotify"
        Me.mnOutputClipboardNotify.Size = New System.Drawing.Size(242, 22)
        Me.mnOutputClipboardNotify.Text = "Appunti"
        '
        'mnAutoSaveNotify
        '
        Me.mnAutoSaveNotify.Checked = My.MySettings.Default.Autosave
        Me.mnAutoSaveNotify.Name = "mnAutoSaveNotify"
        Me.mnAutoSaveNotify.Size = New System.Drawing.Size(242, 22)
        Me.mnAutoSaveNotify.Text = "Salvataggio automatico"
        '
        'mnAutosavePromptNotify
        '
        Me.mnAutosavePromptNotify.Checked = My.MySettings.Default.AutoSavePrompt
        Me.mnAutosavePromptNotify.Name = "mnAutosavePromptNotify"
        Me.mnAutosavePromptNotify.Size = New System.Drawing.Size(242, 22)
        Me.mnAutosavePromptNotify.Text = "Salvataggio automatico (conferma)"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(239, 6)
        '
        'mnMultiCaptureNotify
        '
        Me.mnMultiCaptureNotify.Name = "mnMultiCaptureNotify"
        Me.mnMultiCaptureNotify.Size = New System.Drawing.Size(242, 22)
        Me.mnMultiCaptureNotify.Text = "Acquisizione multipla"
        '
        'mnConfigNotify
        '
        Me.mnConfigNotify.Name = "mnConfigNotify"
        Me.mnConfigNotify.Size = New System.Drawing.Size(150, 22)
        Me.mnConfigNotify.Text = "Configura..."
        '
        'mnAboutNotify
        '
        Me.mnAboutNotify.Name = "mnAboutNotify"
        Me.mnAboutNotify.Size = New System.Drawing.Size(150, 22)
        Me.mnAboutNotify.Text = "About..."
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(147, 6)
        '
        'mnEsciNotify
        '
        Me.mnEsciNotify.Name = "mnEsciNotify"
        Me.mnEsciNotify.Size = New System.Drawing.Size(150, 22)
        Me.mnEsciNotify.Text = "Esci"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsInfo, Me.tsImageZoom, Me.tsImageSize, Me.tsImageColor, Me.tsImageRes})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 226)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.StatusStrip1.Size = New System.Drawing.Size(673, 22)
        Me.StatusStrip1.TabIndex = 24
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'tsInfo
        '
        Me.tsInfo.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.tsInfo.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.tsInfo.Name = "tsInfo"
        Me.tsInfo.Size = New System.Drawing.Size(295, 17)
        Me.tsInfo.Spring = True
        Me.tsInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tsImageZoom
        '
        Me.tsImageZoom.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsImageZoom.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsZ10, Me.tsZ25, Me.tsZoom50, Me.ToolStripMenuItem7, Me.tsZoom100, Me.tsZ150, Me.tsZ200, Me.tsZ300, Me.tsFitToScreen})
        Me.tsImageZoom.Name = "tsImageZoom"
        Me.tsImageZoom.Size = New System.Drawing.Size(13, 20)
        Me.tsImageZoom.Tag = "25"
        '
        'tsZ10
        '
        Me.tsZ10.Name = "tsZ10"
        Me.tsZ10.Size = New System.Drawing.Size(109, 22)
        Me.tsZ10.Tag = "10"
        Me.tsZ10.Text = "10 %"
        '
        'tsZ25
        '
        Me.tsZ25.Name = "tsZ25"
        Me.tsZ25.Size = New System.Drawing.Size(109, 22)
        Me.tsZ25.Text = "25 %"
        '
        'tsZoom50
        '
        Me.tsZoom50.Name = "tsZoom50"
        Me.tsZoom50.Size = New System.Drawing.Size(109, 22)
        Me.tsZoom50.Tag = "50"
        Me.tsZoom50.Text = "50 %"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(109, 22)
        Me.ToolStripMenuItem7.Tag = "75"
        Me.ToolStripMenuItem7.Text = "75 %"
        '
        'tsZoom100
        '
        Me.tsZoom100.Name = "tsZoom100"
        Me.tsZoom100.Size = New System.Drawing.Size(109, 22)
        Me.tsZoom100.Tag = "100"
        Me.tsZoom100.Text = "100 %"
        '
        'tsZ150
        '
        Me.tsZ150.Name = "tsZ150"
        Me.tsZ150.Size = New System.Drawing.Size(109, 22)
        Me.tsZ150.Tag = "150"
        Me.tsZ150.Text = "150 %"
        '
        'tsZ200
        '
        Me.tsZ200.Name = "tsZ200"
        Me.tsZ200.Size = New System.Drawing.Size(109, 22)
        Me.tsZ200.Tag = "200"
        Me.tsZ200.Text = "200 %"
        '
        'tsZ300
        '
        Me.tsZ300.Name = "tsZ300"
        Me.tsZ300.Size = New System.Drawing.Size(109, 22)
        Me.tsZ300.Tag = "300"
        Me.tsZ300.Text = "300 %"
        '
        'tsFitToScreen
        '
        Me.tsFitToScreen.Name = "tsFitToScreen"
        Me.tsFitToScreen.Size = New System.Drawing.Size(109, 22)
        Me.tsFitToScreen.Tag = "-1"
        Me.tsFitToScreen.Text = "Stretch"
        '
        'tsImageSize
        '
        Me.tsImageSize.AutoSize = False
        Me.tsImageSize.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.tsImageSize.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.tsImageSize.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsImageSize.Name = "tsImageSize"
        Me.tsImageSize.Size = New System.Drawing.Size(100, 17)
        '
        'tsImageColor
        '
        Me.tsImageColor.AutoSize = False
        Me.tsImageColor.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.tsImageColor.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.tsImageColor.Name = "tsImageColor"
        Me.tsImageColor.Size = New System.Drawing.Size(100, 17)
        '
        'tsImageRes
        '
        Me.tsImageRes.AutoSize = False
        Me.tsImageRes.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.tsImageRes.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me.tsImageRes.Name = "tsImageRes"
        Me.tsImageRes.Size = New System.Drawing.Size(150, 17)
        '
        'ntfIcon
        '
        Me.ntfIcon.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.ntfIcon.BalloonTipText = "Status: attivo"
        Me.ntfIcon.BalloonTipTitle = "ScreenNet"
        Me.ntfIcon.ContextMenuStrip = Me.ctmNotify
        Me.ntfIcon.Icon = CType(resources.GetObject("ntfIcon.Icon"), System.Drawing.Icon)
        Me.ntfIcon.Text = "MultilinguaFinder"
        Me.ntfIcon.Visible = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'pnlPenna
        '
        Me.pnlPenna.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.pnlPenna.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlPenna.Location = New System.Drawing.Point(0, 185)
        Me.pnlPenna.Name = "pnlPenna"
        Me.pnlPenna.Size = New System.Drawing.Size(673, 41)
        Me.pnlPenna.TabIndex = 26
        Me.pnlPenna.Visible = False
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'dlgPrintPreview
        '
        Me.dlgPrintPreview.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.dlgPrintPreview.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.dlgPrintPreview.ClientSize = New System.Drawing.Size(400, 300)
        Me.dlgPrintPreview.Enabled = True
        Me.dlgPrintPreview.Icon = CType(resources.GetObject("dlgPrintPreview.Icon"), System.Drawing.Icon)
        Me.dlgPrintPreview.Name = "dlgPrintPreview"
        Me.dlgPrintPreview.Visible = False
        '
        'frmScreenNet
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(673, 248)
        Me.Controls.Add(Me.pnlPenna)
        Me.Controls.Add(Me.ToolStrip2)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.mnStrip)
        Me.HelpButton = True
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.mnStrip
        Me.Name = "frmScreenNet"
        Me.Text = "ScreenNet"
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.mnStrip.ResumeLayout(False)
        Me.mnStrip.PerformLayout()
        Me.ctmNotify.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
