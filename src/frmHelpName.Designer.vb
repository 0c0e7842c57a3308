<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHelpName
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

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHelpName))
        Me.grpFile = New System.Windows.Forms.GroupBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.nmCounter = New System.Windows.Forms.NumericUpDown
        Me.chkCounterStorico = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cbFileNameDefault = New System.Windows.Forms.ComboBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.lblTest = New System.Windows.Forms.Label
        Me.lblHelp = New System.Windows.Forms.Label
        Me.pnlDescrizione = New System.Windows.Forms.Panel
        CType(Me.picImg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpFile.SuspendLayout()
        CType(Me.nmCounter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDescrizione.SuspendLayout()
        Me.SuspendLayout()
        '
        'picImg
        '
        Me.picImg.Image = CType(resources.GetObject("picImg.Image"), System.Drawing.Image)
        '
        'grpFile
        '
        Me.grpFile.Controls.Add(Me.Label7)
        Me.grpFile.Controls.Add(Me.nmCounter)
        Me.grpFile.Controls.Add(Me.chkCounterStorico)
        Me.grpFile.Controls.Add(Me.Label2)
        Me.grpFile.Controls.Add(Me.cbFileNameDefault)
        Me.grpFile.Controls.Add(Me.Button1)
        Me.grpFile.Controls.Add(Me.lblTest)
        Me.grpFile.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.grpFile.Location = New System.Drawing.Point(100, 219)
        Me.grpFile.Name = "grpFile"
        Me.grpFile.Size = New System.Drawing.Size(458, 110)
        Me.grpFile.TabIndex = 19
        Me.grpFile.TabStop = False
        Me.grpFile.Tag = 40
        Me.grpFile.Text = "Nome file"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(272, 83)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(84, 13)
        Me.Label7.TabIndex = 16
        Me.Label7.Tag = 42
        Me.Label7.Text = "Ultimo contatore"
        '
        'nmCounter
        '
        Me.nmCounter.DataBindings.Add(New System.Windows.Forms.Binding("Value", My.MySettings.Default, "CounterLast", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.nmCounter.Enabled = False
        Me.nmCounter.Location = New System.Drawing.Point(372, 78)
        Me.nmCounter.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.nmCounter.Name = "nmCounter"
        Me.nmCounter.Size = New System.Drawing.Size(56, 20)
        Me.nmCounter.TabIndex = 15
        Me.nmCounter.Value = My.MySettings.Default.CounterLast
        '
        'chkCounterStorico
        '
        Me.chkCounterStorico.AutoSize = True
        Me.chkCounterStorico.Checked = My.MySettings.Default.CounterStorico
        Me.chkCounterStorico.DataBindings.Add(New System.Windows.Forms.Binding("Checked", My.MySettings.Default, "CounterStorico", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.chkCounterStorico.Location = New System.Drawing.Point(37, 82)
        Me.chkCounterStorico.Name = "chkCounterStorico"
        Me.chkCounterStorico.Size = New System.Drawing.Size(103, 17)
        Me.chkCounterStorico.TabIndex = 10
        Me.chkCounterStorico.Tag = 44
        Me.chkCounterStorico.Text = "Storico contatori"
        Me.chkCounterStorico.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(34, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Tag = "46"
        Me.Label2.Text = "Default Name"
        '
        'cbFileNameDefault
        '
        Me.cbFileNameDefault.DataBindings.Add(New System.Windows.Forms.Binding("Text", My.MySettings.Default, "FileNameDefault", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.cbFileNameDefault.FormattingEnabled = True
        Me.cbFileNameDefault.Items.AddRange(New Object() {"=yyyy-MM-dd hhmmss", "=""ScreenNet""###", "ScreenNet"})
        Me.cbFileNameDefault.Location = New System.Drawing.Point(124, 19)
        Me.cbFileNameDefault.Name = "cbFileNameDefault"
        Me.cbFileNameDefault.Size = New System.Drawing.Size(309, 21)
        Me.cbFileNameDefault.TabIndex = 6
        Me.cbFileNameDefault.Text = My.MySettings.Default.FileNameDefault
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(37, 47)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(81, 20)
        Me.Button1.TabIndex = 8
        Me.Button1.Text = "Test formula"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'lblTest
        '
        Me.lblTest.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTest.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTest.Location = New System.Drawing.Point(124, 46)
        Me.lblTest.Name = "lblTest"
        Me.lblTest.Size = New System.Drawing.Size(309, 23)
        Me.lblTest.TabIndex = 9
        Me.lblTest.Text = "Default Name"
        Me.lblTest.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHelp
        '
        Me.lblHelp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblHelp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHelp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHelp.Location = New System.Drawing.Point(0, 0)
        Me.lblHelp.Name = "lblHelp"
        Me.lblHelp.Size = New System.Drawing.Size(458, 219)
        Me.lblHelp.TabIndex = 21
        Me.lblHelp.Text = "Indica che si sta inserendo una formula" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'pnlDescrizione
        '
        Me.pnlDescrizione.AutoScroll = True
        Me.pnlDescrizione.Controls.Add(Me.lblHelp)
        Me.pnlDescrizione.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlDescrizione.Location = New System.Drawing.Point(100, 0)
        Me.pnlDescrizione.Name = "pnlDescrizione"
        Me.pnlDescrizione.Size = New System.Drawing.Size(458, 219)
        Me.pnlDescrizione.TabIndex = 22
        '
        'frmHelpName
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(558, 363)
        Me.Controls.Add(Me.pnlDescrizione)
        Me.Controls.Add(Me.grpFile)
        Me.Name = "frmHelpName"
        Me.Controls.SetChildIndex(Me.grpFile, 0)
        Me.Controls.SetChildIndex(Me.pnlDescrizione, 0)
        CType(Me.picImg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpFile.ResumeLayout(False)
        Me.grpFile.PerformLayout()
        CType(Me.nmCounter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDescrizione.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpFile As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents nmCounter As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkCounterStorico As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cbFileNameDefault As System.Windows.Forms.ComboBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents lblTest As System.Windows.Forms.Label
    Friend WithEvents lblHelp As System.Windows.Forms.Label
    Friend WithEvents pnlDescrizione As System.Windows.Forms.Panel
End Class
