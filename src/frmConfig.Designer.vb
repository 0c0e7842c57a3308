<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConfig
    Inherits frmDialog

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.grpOutput = New System.Windows.Forms.GroupBox
        Me.chkShowCaptured = New System.Windows.Forms.CheckBox
        Me.chkSendToClipboard = New System.Windows.Forms.CheckBox
        Me.chkAutosave = New System.Windows.Forms.CheckBox
        Me.chkAutoSavePrompt = New System.Windows.Forms.CheckBox
        Me.grpFile = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cbFileNameDefault = New System.Windows.Forms.ComboBox
        Me.btnHelpName = New System.Windows.Forms.Button
        Me.chkCounterStorico = New System.Windows.Forms.CheckBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.nmCounter = New System.Windows.Forms.NumericUpDown
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtFolderNameDefault = New System.Windows.Forms.TextBox
        Me.btnFolder = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.cbExtensionDefault = New System.Windows.Forms.ComboBox
        Me.grpVarie = New System.Windows.Forms.GroupBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.nmWaitTime = New System.Windows.Forms.NumericUpDown
        Me.chkIncludeProgram = New System.Windows.Forms.CheckBox
        Me.chkSilentStartUp = New System.Windows.Forms.CheckBox
        Me.chkEnableHotKeys = New System.Windows.Forms.CheckBox
        Me.grpHotKeys = New System.Windows.Forms.GroupBox
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        CType(Me.nmCounter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmWaitTime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpOutput.SuspendLayout()
        Me.grpFile.SuspendLayout()
        Me.grpVarie.SuspendLayout()
        Me.grpHotKeys.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpOutput
        '
        Me.grpOutput.Controls.Add(Me.chkShowCaptured)
        Me.grpOutput.Controls.Add(Me.chkSendToClipboard)
        Me.grpOutput.Controls.Add(Me.chkAutosave)
        Me.grpOutput.Controls.Add(Me.chkAutoSavePrompt)
        Me.grpOutput.Location = New System.Drawing.Point(110, 8)
        Me.grpOutput.Size = New System.Drawing.Size(470, 70)
        Me.grpOutput.Tag = 10
        Me.grpOutput.Text = "Output"
        Me.grpOutput.Name = "grpOutput"
        '
        'chkShowCaptured
        '
        Me.chkShowCaptured.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "ShowCaptured", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chkShowCaptured.AutoSize = True
        Me.chkShowCaptured.Location = New System.Drawing.Point(15, 20)
        Me.chkShowCaptured.Tag = 11
        Me.chkShowCaptured.Text = "Visualizza immagine"
        Me.chkShowCaptured.Name = "chkShowCaptured"
        '
        'chkSendToClipboard
        '
        Me.chkSendToClipboard.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "SendToClipboard", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chkSendToClipboard.AutoSize = True
        Me.chkSendToClipboard.Location = New System.Drawing.Point(240, 20)
        Me.chkSendToClipboard.Tag = 12
        Me.chkSendToClipboard.Text = "Copia negli appunti"
        Me.chkSendToClipboard.Name = "chkSendToClipboard"
        '
        'chkAutosave
        '
        Me.chkAutosave.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "Autosave", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chkAutosave.AutoSize = True
        Me.chkAutosave.Location = New System.Drawing.Point(15, 43)
        Me.chkAutosave.Tag = 13
        Me.chkAutosave.Text = "Salvataggio automatico"
        Me.chkAutosave.Name = "chkAutosave"
        '
        'chkAutoSavePrompt
        '
        Me.chkAutoSavePrompt.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "AutoSavePrompt", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chkAutoSavePrompt.AutoSize = True
        Me.chkAutoSavePrompt.Location = New System.Drawing.Point(240, 43)
        Me.chkAutoSavePrompt.Tag = 14
        Me.chkAutoSavePrompt.Text = "Chiedi dove salvare"
        Me.chkAutoSavePrompt.Name = "chkAutoSavePrompt"
        '
        'grpFile
        '
        Me.grpFile.Controls.Add(Me.Label2)
        Me.grpFile.Controls.Add(Me.cbFileNameDefault)
        Me.grpFile.Controls.Add(Me.btnHelpName)
        Me.grpFile.Controls.Add(Me.chkCounterStorico)
        Me.grpFile.Controls.Add(Me.Label7)
        Me.grpFile.Controls.Add(Me.nmCounter)
        Me.grpFile.Controls.Add(Me.Label3)
        Me.grpFile.Controls.Add(Me.txtFolderNameDefault)
        Me.grpFile.Controls.Add(Me.btnFolder)
        Me.grpFile.Controls.Add(Me.Label4)
        Me.grpFile.Controls.Add(Me.cbExtensionDefault)
        Me.grpFile.Location = New System.Drawing.Point(110, 84)
        Me.grpFile.Size = New System.Drawing.Size(470, 135)
        Me.grpFile.Tag = 40
        Me.grpFile.Text = "Nome file"
        Me.grpFile.Name = "grpFile"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(15, 24)
        Me.Label2.Tag = 46
        Me.Label2.Text = "Nome predefinito"
        Me.Label2.Name = "Label2"
        '
        'cbFileNameDefault
        '
        Me.cbFileNameDefault.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "FileNameDefault", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cbFileNameDefault.Items.AddRange(New Object() {"=yyyy-MM-dd hhmmss", "=""ScreenNet""###", "ScreenNet"})
        Me.cbFileNameDefault.Location = New System.Drawing.Point(130, 20)
        Me.cbFileNameDefault.Size = New System.Drawing.Size(270, 21)
        Me.cbFileNameDefault.Name = "cbFileNameDefault"
        '
        'btnHelpName
        '
        Me.btnHelpName.Location = New System.Drawing.Point(410, 19)
        Me.btnHelpName.Size = New System.Drawing.Size(45, 23)
        Me.btnHelpName.Text = "?"
        Me.btnHelpName.Name = "btnHelpName"
        '
        'chkCounterStorico
        '
        Me.chkCounterStorico.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "CounterStorico", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chkCounterStorico.AutoSize = True
        Me.chkCounterStorico.Location = New System.Drawing.Point(15, 52)
        Me.chkCounterStorico.Tag = 44
        Me.chkCounterStorico.Text = "Storico contatori"
        Me.chkCounterStorico.Name = "chkCounterStorico"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(240, 53)
        Me.Label7.Tag = 42
        Me.Label7.Text = "Ultimo contatore"
        Me.Label7.Name = "Label7"
        '
        'nmCounter
        '
        Me.nmCounter.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "CounterLast", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.nmCounter.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.nmCounter.Location = New System.Drawing.Point(380, 50)
        Me.nmCounter.Size = New System.Drawing.Size(75, 20)
        Me.nmCounter.Name = "nmCounter"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(15, 82)
        Me.Label3.Tag = 20
        Me.Label3.Text = "Cartella"
        Me.Label3.Name = "Label3"
        '
        'txtFolderNameDefault
        '
        Me.txtFolderNameDefault.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "FolderNameDefault", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.txtFolderNameDefault.Location = New System.Drawing.Point(130, 78)
        Me.txtFolderNameDefault.Size = New System.Drawing.Size(270, 20)
        Me.txtFolderNameDefault.Name = "txtFolderNameDefault"
        '
        'btnFolder
        '
        Me.btnFolder.Location = New System.Drawing.Point(410, 77)
        Me.btnFolder.Size = New System.Drawing.Size(45, 23)
        Me.btnFolder.Text = "..."
        Me.btnFolder.Name = "btnFolder"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(15, 109)
        Me.Label4.Tag = 22
        Me.Label4.Text = "Estensione"
        Me.Label4.Name = "Label4"
        '
        'cbExtensionDefault
        '
        Me.cbExtensionDefault.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "ExtensionDefault", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cbExtensionDefault.Items.AddRange(New Object() {".bmp", ".jpg", ".gif", ".png", ".tif", ".emf", ".wmf"})
        Me.cbExtensionDefault.Location = New System.Drawing.Point(130, 105)
        Me.cbExtensionDefault.Size = New System.Drawing.Size(75, 21)
        Me.cbExtensionDefault.Name = "cbExtensionDefault"
        '
        'grpVarie
        '
        Me.grpVarie.Controls.Add(Me.Label5)
        Me.grpVarie.Controls.Add(Me.nmWaitTime)
        Me.grpVarie.Controls.Add(Me.chkIncludeProgram)
        Me.grpVarie.Controls.Add(Me.chkSilentStartUp)
        Me.grpVarie.Controls.Add(Me.chkEnableHotKeys)
        Me.grpVarie.Location = New System.Drawing.Point(110, 225)
        Me.grpVarie.Size = New System.Drawing.Size(470, 70)
        Me.grpVarie.Tag = 30
        Me.grpVarie.Text = "Varie"
        Me.grpVarie.Name = "grpVarie"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(15, 22)
        Me.Label5.Tag = 31
        Me.Label5.Text = "Attesa (ms)"
        Me.Label5.Name = "Label5"
        '
        'nmWaitTime
        '
        Me.nmWaitTime.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "WaitTime", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.nmWaitTime.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.nmWaitTime.Increment = New Decimal(New Integer() {100, 0, 0, 0})
        Me.nmWaitTime.Location = New System.Drawing.Point(130, 19)
        Me.nmWaitTime.Size = New System.Drawing.Size(75, 20)
        Me.nmWaitTime.Name = "nmWaitTime"
        '
        'chkIncludeProgram
        '
        Me.chkIncludeProgram.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "IncludeProgram", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chkIncludeProgram.AutoSize = True
        Me.chkIncludeProgram.Location = New System.Drawing.Point(240, 20)
        Me.chkIncludeProgram.Tag = 32
        Me.chkIncludeProgram.Text = "Includi il programma"
        Me.chkIncludeProgram.Name = "chkIncludeProgram"
        '
        'chkSilentStartUp
        '
        Me.chkSilentStartUp.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "SilentStartUp", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chkSilentStartUp.AutoSize = True
        Me.chkSilentStartUp.Location = New System.Drawing.Point(15, 45)
        Me.chkSilentStartUp.Tag = 33
        Me.chkSilentStartUp.Text = "Avvio nascosto"
        Me.chkSilentStartUp.Name = "chkSilentStartUp"
        '
        'chkEnableHotKeys
        '
        Me.chkEnableHotKeys.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "EnableHotKeys", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chkEnableHotKeys.AutoSize = True
        Me.chkEnableHotKeys.Location = New System.Drawing.Point(240, 45)
        Me.chkEnableHotKeys.Tag = 34
        Me.chkEnableHotKeys.Text = "Abilita tasti rapidi"
        Me.chkEnableHotKeys.Name = "chkEnableHotKeys"
        '
        'grpHotKeys
        '
        Me.grpHotKeys.Location = New System.Drawing.Point(110, 301)
        Me.grpHotKeys.Size = New System.Drawing.Size(470, 150)
        Me.grpHotKeys.Tag = 50
        Me.grpHotKeys.Text = "Tasti rapidi"
        Me.grpHotKeys.Name = "grpHotKeys"
        '
        'frmConfig
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(590, 490)
        Me.Controls.Add(Me.grpOutput)
        Me.Controls.Add(Me.grpFile)
        Me.Controls.Add(Me.grpVarie)
        Me.Controls.Add(Me.grpHotKeys)
        Me.Name = "frmConfig"
        Me.Text = "Configurazione"
        Me.Controls.SetChildIndex(Me.grpOutput, 0)
        Me.Controls.SetChildIndex(Me.grpFile, 0)
        Me.Controls.SetChildIndex(Me.grpVarie, 0)
        Me.Controls.SetChildIndex(Me.grpHotKeys, 0)
        CType(Me.nmCounter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmWaitTime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpOutput.ResumeLayout(False)
        Me.grpOutput.PerformLayout()
        Me.grpFile.ResumeLayout(False)
        Me.grpFile.PerformLayout()
        Me.grpVarie.ResumeLayout(False)
        Me.grpVarie.PerformLayout()
        Me.grpHotKeys.ResumeLayout(False)
        Me.grpHotKeys.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpOutput As System.Windows.Forms.GroupBox
    Friend WithEvents chkShowCaptured As System.Windows.Forms.CheckBox
    Friend WithEvents chkSendToClipboard As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutosave As System.Windows.Forms.CheckBox
    Friend WithEvents chkAutoSavePrompt As System.Windows.Forms.CheckBox
    Friend WithEvents grpFile As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cbFileNameDefault As System.Windows.Forms.ComboBox
    Friend WithEvents btnHelpName As System.Windows.Forms.Button
    Friend WithEvents chkCounterStorico As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents nmCounter As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtFolderNameDefault As System.Windows.Forms.TextBox
    Friend WithEvents btnFolder As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cbExtensionDefault As System.Windows.Forms.ComboBox
    Friend WithEvents grpVarie As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents nmWaitTime As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkIncludeProgram As System.Windows.Forms.CheckBox
    Friend WithEvents chkSilentStartUp As System.Windows.Forms.CheckBox
    Friend WithEvents chkEnableHotKeys As System.Windows.Forms.CheckBox
    Friend WithEvents grpHotKeys As System.Windows.Forms.GroupBox
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
End Class
