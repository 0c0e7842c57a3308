<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUpdate
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.grpSavew = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.txtToSave = New System.Windows.Forms.TextBox()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lblVersionCurrentText = New System.Windows.Forms.Label()
        Me.lblVersionNewText = New System.Windows.Forms.Label()
        Me.grpInfo = New System.Windows.Forms.GroupBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.btnDownload = New System.Windows.Forms.Button()
        Me.btnAnnulla = New System.Windows.Forms.Button()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.grpNote = New System.Windows.Forms.GroupBox()
        Me.btnControlla = New System.Windows.Forms.Button()
        Me.lblLink = New System.Windows.Forms.LinkLabel()
        Me.lblSize = New System.Windows.Forms.Label()
        Me.grpSavew.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpInfo.SuspendLayout()
        Me.grpNote.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpSavew
        '
        Me.grpSavew.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpSavew.Controls.Add(Me.lblSize)
        Me.grpSavew.Controls.Add(Me.Label1)
        Me.grpSavew.Controls.Add(Me.btnBrowse)
        Me.grpSavew.Controls.Add(Me.txtToSave)
        Me.grpSavew.Controls.Add(Me.ProgressBar1)
        Me.grpSavew.Location = New System.Drawing.Point(11, 201)
        Me.grpSavew.Name = "grpSavew"
        Me.grpSavew.Size = New System.Drawing.Size(428, 123)
        Me.grpSavew.TabIndex = 8
        Me.grpSavew.TabStop = False
        Me.grpSavew.Tag = "16"
        Me.grpSavew.Text = "Download file"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(186, 13)
        Me.Label1.TabIndex = 12
        Me.Label1.Tag = "18"
        Me.Label1.Text = "Selezionare il percorso di destinazione"
        '
        'btnBrowse
        '
        Me.btnBrowse.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBrowse.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBrowse.Location = New System.Drawing.Point(388, 45)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(29, 23)
        Me.btnBrowse.TabIndex = 11
        Me.btnBrowse.Text = "..."
        Me.btnBrowse.UseVisualStyleBackColor = True
        '
        'txtToSave
        '
        Me.txtToSave.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtToSave.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "FolderNameDownload", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtToSave.Location = New System.Drawing.Point(9, 48)
        Me.txtToSave.Name = "txtToSave"
        Me.txtToSave.ReadOnly = True
        Me.txtToSave.Size = New System.Drawing.Size(373, 20)
        Me.txtToSave.TabIndex = 1
        Me.txtToSave.Text = My.MySettings.Default.FolderNameDownload
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBar1.Location = New System.Drawing.Point(9, 77)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(408, 23)
        Me.ProgressBar1.TabIndex = 0
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(16, 20)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(54, 54)
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'lblVersionCurrentText
        '
        Me.lblVersionCurrentText.AutoSize = True
        Me.lblVersionCurrentText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersionCurrentText.Location = New System.Drawing.Point(76, 31)
        Me.lblVersionCurrentText.Name = "lblVersionCurrentText"
        Me.lblVersionCurrentText.Size = New System.Drawing.Size(99, 13)
        Me.lblVersionCurrentText.TabIndex = 3
        Me.lblVersionCurrentText.Tag = "10"
        Me.lblVersionCurrentText.Text = "Versione attuale"
        '
        'lblVersionNewText
        '
        Me.lblVersionNewText.AutoSize = True
        Me.lblVersionNewText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersionNewText.Location = New System.Drawing.Point(76, 61)
        Me.lblVersionNewText.Name = "lblVersionNewText"
        Me.lblVersionNewText.Size = New System.Drawing.Size(120, 13)
        Me.lblVersionNewText.TabIndex = 4
        Me.lblVersionNewText.Tag = "12"
        Me.lblVersionNewText.Text = "Versione disponibile"
        '
        'grpInfo
        '
        Me.grpInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpInfo.Controls.Add(Me.TextBox1)
        Me.grpInfo.Controls.Add(Me.PictureBox1)
        Me.grpInfo.Controls.Add(Me.lblVersionCurrentText)
        Me.grpInfo.Controls.Add(Me.lblVersionNewText)
        Me.grpInfo.Location = New System.Drawing.Point(11, 12)
        Me.grpInfo.Name = "grpInfo"
        Me.grpInfo.Size = New System.Drawing.Size(428, 91)
        Me.grpInfo.TabIndex = 9
        Me.grpInfo.TabStop = False
        Me.grpInfo.Tag = "14"
        Me.grpInfo.Text = "Verifica versione"
        '
        'TextBox1
        '
        Me.TextBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox1.Location = New System.Drawing.Point(278, 9)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox1.Size = New System.Drawing.Size(141, 76)
        Me.TextBox1.TabIndex = 11
        Me.TextBox1.Visible = False
        '
        'btnDownload
        '
        Me.btnDownload.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDownload.Enabled = False
        Me.btnDownload.Location = New System.Drawing.Point(20, 331)
        Me.btnDownload.Name = "btnDownload"
        Me.btnDownload.Size = New System.Drawing.Size(92, 23)
        Me.btnDownload.TabIndex = 3
        Me.btnDownload.Tag = "20"
        Me.btnDownload.Text = "Download"
        '
        'btnAnnulla
        '
        Me.btnAnnulla.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAnnulla.Location = New System.Drawing.Point(338, 331)
        Me.btnAnnulla.Name = "btnAnnulla"
        Me.btnAnnulla.Size = New System.Drawing.Size(92, 23)
        Me.btnAnnulla.TabIndex = 10
        Me.btnAnnulla.Tag = "22"
        Me.btnAnnulla.Text = "Annulla"
        Me.btnAnnulla.UseVisualStyleBackColor = True
        '
        'lblInfo
        '
        Me.lblInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfo.Location = New System.Drawing.Point(3, 16)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(402, 54)
        Me.lblInfo.TabIndex = 11
        Me.lblInfo.Tag = "12"
        Me.lblInfo.Text = "Il controllo della versione viene effettuato scaricando un piccolo file di testo " & _
            "nel quale sono riportate le informazioni sull'utima versione disponibile."
        '
        'grpNote
        '
        Me.grpNote.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpNote.Controls.Add(Me.lblInfo)
        Me.grpNote.Controls.Add(Me.lblLink)
        Me.grpNote.Location = New System.Drawing.Point(20, 109)
        Me.grpNote.Name = "grpNote"
        Me.grpNote.Size = New System.Drawing.Size(408, 86)
        Me.grpNote.TabIndex = 12
        Me.grpNote.TabStop = False
        Me.grpNote.Tag = "104"
        Me.grpNote.Text = "Informazioni sul download"
        '
        'btnControlla
        '
        Me.btnControlla.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnControlla.Location = New System.Drawing.Point(170, 331)
        Me.btnControlla.Name = "btnControlla"
        Me.btnControlla.Size = New System.Drawing.Size(98, 23)
        Me.btnControlla.TabIndex = 13
        Me.btnControlla.Tag = "20"
        Me.btnControlla.Text = "Controlla"
        Me.btnControlla.Visible = False
        '
        'lblLink
        '
        Me.lblLink.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblLink.Location = New System.Drawing.Point(3, 70)
        Me.lblLink.Name = "lblLink"
        Me.lblLink.Size = New System.Drawing.Size(402, 13)
        Me.lblLink.TabIndex = 12
        Me.lblLink.TabStop = True
        Me.lblLink.Text = "http://www.jaltazo.it/screennet"
        Me.lblLink.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSize
        '
        Me.lblSize.AutoSize = True
        Me.lblSize.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSize.Location = New System.Drawing.Point(49, 103)
        Me.lblSize.Name = "lblSize"
        Me.lblSize.Size = New System.Drawing.Size(27, 13)
        Me.lblSize.TabIndex = 13
        Me.lblSize.Text = "Size"
        Me.lblSize.Visible = False
        '
        'frmUpdate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(452, 366)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnControlla)
        Me.Controls.Add(Me.grpNote)
        Me.Controls.Add(Me.btnAnnulla)
        Me.Controls.Add(Me.btnDownload)
        Me.Controls.Add(Me.grpSavew)
        Me.Controls.Add(Me.grpInfo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmUpdate"
        Me.Text = "Aggiornamenti automatici"
        Me.grpSavew.ResumeLayout(False)
        Me.grpSavew.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpInfo.ResumeLayout(False)
        Me.grpInfo.PerformLayout()
        Me.grpNote.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpSavew As System.Windows.Forms.GroupBox
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblVersionCurrentText As System.Windows.Forms.Label
    Friend WithEvents lblVersionNewText As System.Windows.Forms.Label
    Friend WithEvents grpInfo As System.Windows.Forms.GroupBox
    Friend WithEvents btnDownload As System.Windows.Forms.Button
    Friend WithEvents btnAnnulla As System.Windows.Forms.Button
    Friend WithEvents txtToSave As System.Windows.Forms.TextBox
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents grpNote As System.Windows.Forms.GroupBox
    Friend WithEvents btnControlla As System.Windows.Forms.Button
    Friend WithEvents lblLink As System.Windows.Forms.LinkLabel
    Friend WithEvents lblSize As System.Windows.Forms.Label

End Class
