<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImage
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImage))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.ctMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.mnStrip = New System.Windows.Forms.MenuStrip
        Me.mnFile = New System.Windows.Forms.ToolStripMenuItem
        Me.mnSave = New System.Windows.Forms.ToolStripMenuItem
        Me.mnSaveAs = New System.Windows.Forms.ToolStripMenuItem
        Me.mnSeparaPrint = New System.Windows.Forms.ToolStripSeparator
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintPreviewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnImmagine = New System.Windows.Forms.ToolStripMenuItem
        Me.mnZoom = New System.Windows.Forms.ToolStripMenuItem
        Me.mnZoomFit = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me.mnZoomAuto = New System.Windows.Forms.ToolStripMenuItem
        Me.mnZoom25 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnZoom50 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnZoom100 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnZoom200 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnZoom300 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnZoom500 = New System.Windows.Forms.ToolStripMenuItem
        Me.mnZoom900 = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnZoomCustom = New System.Windows.Forms.ToolStripMenuItem
        Me.mnEffetti = New System.Windows.Forms.ToolStripMenuItem
        Me.mnSmooth = New System.Windows.Forms.ToolStripMenuItem
        Me.mnDiffuse = New System.Windows.Forms.ToolStripMenuItem
        Me.mnScalaGrigio = New System.Windows.Forms.ToolStripMenuItem
        Me.mnNegative = New System.Windows.Forms.ToolStripMenuItem
        Me.mnSepia = New System.Windows.Forms.ToolStripMenuItem
        Me.mnShadow = New System.Windows.Forms.ToolStripMenuItem
        Me.RuotaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnRuota90SX = New System.Windows.Forms.ToolStripMenuItem
        Me.Ruota90DX = New System.Windows.Forms.ToolStripMenuItem
        Me.mnFlip = New System.Windows.Forms.ToolStripMenuItem
        Me.mnFlipOriz = New System.Windows.Forms.ToolStripMenuItem
        Me.mnFlipVert = New System.Windows.Forms.ToolStripMenuItem
        Me.mnResize = New System.Windows.Forms.ToolStripMenuItem
        Me.mnChangeDesktop = New System.Windows.Forms.ToolStripMenuItem
        Me.mnDesktopReplace = New System.Windows.Forms.ToolStripMenuItem
        Me.mnDeskTopCentred = New System.Windows.Forms.ToolStripMenuItem
        Me.mnDeskTopStretched = New System.Windows.Forms.ToolStripMenuItem
        Me.mnDeskTopTiled = New System.Windows.Forms.ToolStripMenuItem
        Me.EditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UndoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RedoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.toolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.CutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CopyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.mnPaste = New System.Windows.Forms.ToolStripMenuItem
        Me.mnIntesta = New System.Windows.Forms.ToolStripMenuItem
        Me.mnIntestaUP = New System.Windows.Forms.ToolStripMenuItem
        Me.mnIntestaDown = New System.Windows.Forms.ToolStripMenuItem
        Me.mnIntestaDX = New System.Windows.Forms.ToolStripMenuItem
        Me.mnIntestaSX = New System.Windows.Forms.ToolStripMenuItem
        Me.mnIntestaConfigura = New System.Windows.Forms.ToolStripMenuItem
        Me.picTesto = New System.Windows.Forms.PictureBox
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.mnStrip.SuspendLayout()
        CType(Me.picTesto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.ContextMenuStrip = Me.ctMenu
        Me.PictureBox1.Location = New System.Drawing.Point(12, 39)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(198, 149)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'ctMenu
        '
        Me.ctMenu.Name = "ctMenu"
        Me.ctMenu.Size = New System.Drawing.Size(61, 4)
        '
        'mnStrip
        '
        Me.mnStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnFile, Me.mnImmagine, Me.EditToolStripMenuItem, Me.mnIntesta})
        Me.mnStrip.Location = New System.Drawing.Point(0, 0)
        Me.mnStrip.Name = "mnStrip"
        Me.mnStrip.Size = New System.Drawing.Size(292, 24)
        Me.mnStrip.TabIndex = 1
        Me.mnStrip.Text = "MenuStrip1"
        Me.mnStrip.Visible = False
        '
        'mnFile
        '
        Me.mnFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnSave, Me.mnSaveAs, Me.mnSeparaPrint, Me.PrintToolStripMenuItem, Me.PrintPreviewToolStripMenuItem})
        Me.mnFile.MergeAction = System.Windows.Forms.MergeAction.MatchOnly
        Me.mnFile.Name = "mnFile"
        Me.mnFile.Size = New System.Drawing.Size(35, 20)
        Me.mnFile.Text = "File"
        '
        'mnSave
        '
        Me.mnSave.Image = CType(resources.GetObject("mnSave.Image"), System.Drawing.Image)
        Me.mnSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.mnSave.Name = "mnSave"
        Me.mnSave.Size = New System.Drawing.Size(152, 22)
        Me.mnSave.Text = "&Save img"
        Me.mnSave.Visible = False
        '
        'mnSaveAs
        '
        Me.mnSaveAs.Name = "mnSaveAs"
        Me.mnSaveAs.Size = New System.Drawing.Size(152, 22)
        Me.mnSaveAs.Text = "Save img &As"
        Me.mnSaveAs.Visible = False
        '
        'mnSeparaPrint
        '
        Me.mnSeparaPrint.MergeAction = System.Windows.Forms.MergeAction.Insert
        Me.mnSeparaPrint.MergeIndex = 4
        Me.mnSeparaPrint.Name = "mnSeparaPrint"
        Me.mnSeparaPrint.Size = New System.Drawing.Size(149, 6)
        '
        'PrintToolStripMenuItem
        '
        Me.PrintToolStripMenuItem.Image = CType(resources.GetObject("PrintToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PrintToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrintToolStripMenuItem.MergeAction = System.Windows.Forms.MergeAction.Insert
        Me.PrintToolStripMenuItem.MergeIndex = 5
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        Me.PrintToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.PrintToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.PrintToolStripMenuItem.Text = "&Print"
        '
        'PrintPreviewToolStripMenuItem
        '
        Me.PrintPreviewToolStripMenuItem.Enabled = False
        Me.PrintPreviewToolStripMenuItem.Image = CType(resources.GetObject("PrintPreviewToolStripMenuItem.Image"), System.Drawing.Image)
        Me.PrintPreviewToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.PrintPreviewToolStripMenuItem.MergeIndex = 6
        Me.PrintPreviewToolStripMenuItem.Name = "PrintPreviewToolStripMenuItem"
        Me.PrintPreviewToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.PrintPreviewToolStripMenuItem.Text = "Print Pre&view"
        '
        'mnImmagine
        '
        Me.mnImmagine.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnZoom, Me.mnEffetti, Me.RuotaToolStripMenuItem, Me.mnFlip, Me.mnResize, Me.mnChangeDesktop})
        Me.mnImmagine.MergeAction = System.Windows.Forms.MergeAction.Insert
        Me.mnImmagine.MergeIndex = 3
        Me.mnImmagine.Name = "mnImmagine"
        Me.mnImmagine.Size = New System.Drawing.Size(65, 20)
        Me.mnImmagine.Text = "Immagine"
        '
        'mnZoom
        '
        Me.mnZoom.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnZoomFit, Me.ToolStripSeparator5, Me.mnZoomAuto, Me.mnZoom25, Me.mnZoom50, Me.mnZoom100, Me.mnZoom200, Me.mnZoom300, Me.mnZoom500, Me.mnZoom900, Me.ToolStripSeparator1, Me.mnZoomCustom})
        Me.mnZoom.Name = "mnZoom"
        Me.mnZoom.Size = New System.Drawing.Size(186, 22)
        Me.mnZoom.Text = "Zoom"
        Me.mnZoom.Visible = False
        '
        'mnZoomFit
        '
        Me.mnZoomFit.Name = "mnZoomFit"
        Me.mnZoomFit.Size = New System.Drawing.Size(145, 22)
        Me.mnZoomFit.Text = "Fit to window"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(142, 6)
        '
        'mnZoomAuto
        '
        Me.mnZoomAuto.Checked = True
        Me.mnZoomAuto.CheckState = System.Windows.Forms.CheckState.Checked
        Me.mnZoomAuto.Name = "mnZoomAuto"
        Me.mnZoomAuto.Size = New System.Drawing.Size(145, 22)
        Me.mnZoomAuto.Text = "Auto"
        '
        'mnZoom25
        '
        Me.mnZoom25.Name = "mnZoom25"
        Me.mnZoom25.Size = New System.Drawing.Size(145, 22)
        Me.mnZoom25.Text = "25 %"
        '
        'mnZoom50
        '
        Me.mnZoom50.Name = "mnZoom50"
        Me.mnZoom50.Size = New System.Drawing.Size(145, 22)
        Me.mnZoom50.Text = "50 %"
        '
        'mnZoom100
        '
        Me.mnZoom100.Name = "mnZoom100"
        Me.mnZoom100.Size = New System.Drawing.Size(145, 22)
        Me.mnZoom100.Text = "100 %"
        '
        'mnZoom200
        '
        Me.mnZoom200.Name = "mnZoom200"
        Me.mnZoom200.Size = New System.Drawing.Size(145, 22)
        Me.mnZoom200.Text = "200 %"
        '
        'mnZoom300
        '
        Me.mnZoom300.Name = "mnZoom300"
        Me.mnZoom300.Size = New System.Drawing.Size(145, 22)
        Me.mnZoom300.Text = "300 %"
        '
        'mnZoom500
        '
        Me.mnZoom500.Name = "mnZoom500"
        Me.mnZoom500.Size = New System.Drawing.Size(145, 22)
        Me.mnZoom500.Text = "500 %"
        '
        'mnZoom900
        '
        Me.mnZoom900.Name = "mnZoom900"
        Me.mnZoom900.Size = New System.Drawing.Size(145, 22)
        Me.mnZoom900.Text = "900 %"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(142, 6)
        '
        'mnZoomCustom
        '
        Me.mnZoomCustom.Name = "mnZoomCustom"
        Me.mnZoomCustom.Size = New System.Drawing.Size(145, 22)
        Me.mnZoomCustom.Text = "120 % Custom"
        '
        'mnEffetti
        '
        Me.mnEffetti.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnSmooth, Me.mnDiffuse, Me.mnScalaGrigio, Me.mnNegative, Me.mnSepia, Me.mnShadow})
        Me.mnEffetti.Name = "mnEffetti"
        Me.mnEffetti.Size = New System.Drawing.Size(186, 22)
        Me.mnEffetti.Text = "Effetti"
        '
        'mnSmooth
        '
        Me.mnSmooth.Enabled = False
        Me.mnSmooth.Name = "mnSmooth"
        Me.mnSmooth.Size = New System.Drawing.Size(148, 22)
        Me.mnSmooth.Text = "Smooth"
        '
        'mnDiffuse
        '
        Me.mnDiffuse.Enabled = False
        Me.mnDiffuse.Name = "mnDiffuse"
        Me.mnDiffuse.Size = New System.Drawing.Size(148, 22)
        Me.mnDiffuse.Text = "Diffise"
        '
        'mnScalaGrigio
        '
        Me.mnScalaGrigio.Name = "mnScalaGrigio"
        Me.mnScalaGrigio.Size = New System.Drawing.Size(148, 22)
        Me.mnScalaGrigio.Text = "Scala di grigio"
        '
        'mnNegative
        '
        Me.mnNegative.Name = "mnNegative"
        Me.mnNegative.Size = New System.Drawing.Size(148, 22)
        Me.mnNegative.Text = "Negative"
        '
        'mnSepia
        '
        Me.mnSepia.Name = "mnSepia"
        Me.mnSepia.Size = New System.Drawing.Size(148, 22)
        Me.mnSepia.Text = "Sepia"
        '
        'mnShadow
        '
        Me.mnShadow.Name = "mnShadow"
        Me.mnShadow.Size = New System.Drawing.Size(148, 22)
        Me.mnShadow.Text = "Aggiungi ombra"
        '
        'RuotaToolStripMenuItem
        '
        Me.RuotaToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnRuota90SX, Me.Ruota90DX})
        Me.RuotaToolStripMenuItem.Name = "RuotaToolStripMenuItem"
        Me.RuotaToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me.RuotaToolStripMenuItem.Text = "Ruota"
        '
        'mnRuota90SX
        '
        Me.mnRuota90SX.Name = "mnRuota90SX"
        Me.mnRuota90SX.Size = New System.Drawing.Size(139, 22)
        Me.mnRuota90SX.Text = "Ruota 90° SX"
        '
        'Ruota90DX
        '
        Me.Ruota90DX.Name = "Ruota90DX"
        Me.Ruota90DX.Size = New System.Drawing.Size(139, 22)
        Me.Ruota90DX.Text = "Ruota 90° DX"
        '
        'mnFlip
        '
        Me.mnFlip.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnFlipOriz, Me.mnFlipVert})
        Me.mnFlip.Name = "mnFlip"
        Me.mnFlip.Size = New System.Drawing.Size(186, 22)
        Me.mnFlip.Text = "Capovolgi"
        '
        'mnFlipOriz
        '
        Me.mnFlipOriz.Name = "mnFlipOriz"
        Me.mnFlipOriz.Size = New System.Drawing.Size(152, 22)
        Me.mnFlipOriz.Text = "Orizzontalmente"
        '
        'mnFlipVert
        '
        Me.mnFlipVert.Name = "mnFlipVert"
        Me.mnFlipVert.Size = New System.Drawing.Size(152, 22)
        Me.mnFlipVert.Text = "Verticalmente"
        '
        'mnResize
        '
        Me.mnResize.Name = "mnResize"
        Me.mnResize.Size = New System.Drawing.Size(186, 22)
        Me.mnResize.Text = "Ridimensiona..."
        '
        'mnChangeDesktop
        '
        Me.mnChangeDesktop.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnDesktopReplace, Me.mnDeskTopCentred, Me.mnDeskTopStretched, Me.mnDeskTopTiled})
        Me.mnChangeDesktop.Name = "mnChangeDesktop"
        Me.mnChangeDesktop.Size = New System.Drawing.Size(186, 22)
        Me.mnChangeDesktop.Text = "Imposta come desktop."
        '
        'mnDesktopReplace
        '
        Me.mnDesktopReplace.Name = "mnDesktopReplace"
        Me.mnDesktopReplace.Size = New System.Drawing.Size(152, 22)
        Me.mnDesktopReplace.Text = "Come il corrente"
        '
        'mnDeskTopCentred
        '
        Me.mnDeskTopCentred.Name = "mnDeskTopCentred"
        Me.mnDeskTopCentred.Size = New System.Drawing.Size(152, 22)
        Me.mnDeskTopCentred.Text = "Centrato"
        '
        'mnDeskTopStretched
        '
        Me.mnDeskTopStretched.Name = "mnDeskTopStretched"
        Me.mnDeskTopStretched.Size = New System.Drawing.Size(152, 22)
        Me.mnDeskTopStretched.Text = "Stretched"
        '
        'mnDeskTopTiled
        '
        Me.mnDeskTopTiled.Name = "mnDeskTopTiled"
        Me.mnDeskTopTiled.Size = New System.Drawing.Size(152, 22)
        Me.mnDeskTopTiled.Text = "Affiancato"
        '
        'EditToolStripMenuItem
        '
        Me.EditToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UndoToolStripMenuItem, Me.RedoToolStripMenuItem, Me.toolStripSeparator6, Me.CutToolStripMenuItem, Me.CopyToolStripMenuItem, Me.mnPaste})
        Me.EditToolStripMenuItem.MergeAction = System.Windows.Forms.MergeAction.MatchOnly
        Me.EditToolStripMenuItem.Name = "EditToolStripMenuItem"
        Me.EditToolStripMenuItem.Size = New System.Drawing.Size(58, 20)
        Me.EditToolStripMenuItem.Text = "&Modifica"
        '
        'UndoToolStripMenuItem
        '
        Me.UndoToolStripMenuItem.Enabled = False
        Me.UndoToolStripMenuItem.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.UndoToolStripMenuItem.Name = "UndoToolStripMenuItem"
        Me.UndoToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.UndoToolStripMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.UndoToolStripMenuItem.Text = "&Undo"
        '
        'RedoToolStripMenuItem
        '
        Me.RedoToolStripMenuItem.Enabled = False
        Me.RedoToolStripMenuItem.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.RedoToolStripMenuItem.Name = "RedoToolStripMenuItem"
        Me.RedoToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Y), System.Windows.Forms.Keys)
        Me.RedoToolStripMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.RedoToolStripMenuItem.Text = "&Redo"
        '
        'toolStripSeparator6
        '
        Me.toolStripSeparator6.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.toolStripSeparator6.Name = "toolStripSeparator6"
        Me.toolStripSeparator6.Size = New System.Drawing.Size(136, 6)
        '
        'CutToolStripMenuItem
        '
        Me.CutToolStripMenuItem.Enabled = False
        Me.CutToolStripMenuItem.Image = CType(resources.GetObject("CutToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CutToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CutToolStripMenuItem.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.CutToolStripMenuItem.Name = "CutToolStripMenuItem"
        Me.CutToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.CutToolStripMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.CutToolStripMenuItem.Text = "Cu&t"
        '
        'CopyToolStripMenuItem
        '
        Me.CopyToolStripMenuItem.Enabled = False
        Me.CopyToolStripMenuItem.Image = CType(resources.GetObject("CopyToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CopyToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CopyToolStripMenuItem.MergeAction = System.Windows.Forms.MergeAction.Replace
        Me.CopyToolStripMenuItem.Name = "CopyToolStripMenuItem"
        Me.CopyToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.CopyToolStripMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.CopyToolStripMenuItem.Text = "&Copy"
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
        'mnIntesta
        '
        Me.mnIntesta.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnIntestaUP, Me.mnIntestaDown, Me.mnIntestaDX, Me.mnIntestaSX, Me.mnIntestaConfigura})
        Me.mnIntesta.MergeAction = System.Windows.Forms.MergeAction.Insert
        Me.mnIntesta.MergeIndex = 4
        Me.mnIntesta.Name = "mnIntesta"
        Me.mnIntesta.Size = New System.Drawing.Size(75, 20)
        Me.mnIntesta.Text = "Intestazioni"
        '
        'mnIntestaUP
        '
        Me.mnIntestaUP.Name = "mnIntestaUP"
        Me.mnIntestaUP.Size = New System.Drawing.Size(133, 22)
        Me.mnIntestaUP.Text = "Sopra"
        '
        'mnIntestaDown
        '
        Me.mnIntestaDown.Name = "mnIntestaDown"
        Me.mnIntestaDown.Size = New System.Drawing.Size(133, 22)
        Me.mnIntestaDown.Text = "Sotto"
        '
        'mnIntestaDX
        '
        Me.mnIntestaDX.Name = "mnIntestaDX"
        Me.mnIntestaDX.Size = New System.Drawing.Size(133, 22)
        Me.mnIntestaDX.Text = "Destra"
        '
        'mnIntestaSX
        '
        Me.mnIntestaSX.Name = "mnIntestaSX"
        Me.mnIntestaSX.Size = New System.Drawing.Size(133, 22)
        Me.mnIntestaSX.Text = "Sinistra"
        '
        'mnIntestaConfigura
        '
        Me.mnIntestaConfigura.Name = "mnIntestaConfigura"
        Me.mnIntestaConfigura.Size = New System.Drawing.Size(133, 22)
        Me.mnIntestaConfigura.Text = "Configura..."
        '
        'picTesto
        '
        Me.picTesto.BackColor = System.Drawing.Color.Transparent
        Me.picTesto.ContextMenuStrip = Me.ctMenu
        Me.picTesto.Location = New System.Drawing.Point(27, 50)
        Me.picTesto.Name = "picTesto"
        Me.picTesto.Size = New System.Drawing.Size(166, 65)
        Me.picTesto.TabIndex = 2
        Me.picTesto.TabStop = False
        Me.picTesto.Visible = False
        '
        'frmImage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(292, 266)
        Me.Controls.Add(Me.picTesto)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.mnStrip)
        Me.HelpButton = True
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.mnStrip
        Me.Name = "frmImage"
        Me.Opacity = 0.7
        Me.Text = "frmImage"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.mnStrip.ResumeLayout(False)
        Me.mnStrip.PerformLayout()
        CType(Me.picTesto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents mnStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents mnImmagine As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnZoom As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnZoomFit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnZoomAuto As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnZoom25 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnZoom50 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnZoom100 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnZoom200 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnZoom300 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnZoom500 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnZoom900 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnZoomCustom As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnEffetti As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnSmooth As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnDiffuse As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnScalaGrigio As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnNegative As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RuotaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnRuota90SX As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Ruota90DX As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnFlip As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnFlipOriz As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnFlipVert As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UndoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RedoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents toolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnSepia As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ctMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnResize As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnChangeDesktop As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnDesktopReplace As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnDeskTopCentred As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnDeskTopStretched As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnDeskTopTiled As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnShadow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnIntesta As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnIntestaUP As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnIntestaDown As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnIntestaDX As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnIntestaSX As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents picTesto As System.Windows.Forms.PictureBox
    Friend WithEvents mnIntestaConfigura As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnSaveAs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnSeparaPrint As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PrintToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintPreviewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
