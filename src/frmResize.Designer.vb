<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmResize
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
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.chkProporzioni = New System.Windows.Forms.CheckBox()
        Me.grpPixel = New System.Windows.Forms.GroupBox()
        Me.optPixel = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lblH = New System.Windows.Forms.Label()
        Me.lblW = New System.Windows.Forms.Label()
        Me.grpPercent = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.numWidthPerc = New System.Windows.Forms.NumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.numHeightPerc = New System.Windows.Forms.NumericUpDown()
        Me.optPercent = New System.Windows.Forms.RadioButton()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblHNew = New System.Windows.Forms.Label()
        Me.lblWNew = New System.Windows.Forms.Label()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.grpPixel.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.grpPercent.SuspendLayout()
        CType(Me.numWidthPerc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numHeightPerc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Location = New System.Drawing.Point(79, 24)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {2560, 0, 0, 0})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(54, 20)
        Me.NumericUpDown1.TabIndex = 1
        Me.NumericUpDown1.Value = New Decimal(New Integer() {800, 0, 0, 0})
        '
        'NumericUpDown2
        '
        Me.NumericUpDown2.Location = New System.Drawing.Point(211, 24)
        Me.NumericUpDown2.Maximum = New Decimal(New Integer() {2560, 0, 0, 0})
        Me.NumericUpDown2.Name = "NumericUpDown2"
        Me.NumericUpDown2.Size = New System.Drawing.Size(54, 20)
        Me.NumericUpDown2.TabIndex = 2
        Me.NumericUpDown2.Value = New Decimal(New Integer() {600, 0, 0, 0})
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(145, 243)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(146, 29)
        Me.TableLayoutPanel1.TabIndex = 3
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(67, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(76, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Larghezza"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(164, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Altezza"
        '
        'chkProporzioni
        '
        Me.chkProporzioni.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkProporzioni.AutoSize = True
        Me.chkProporzioni.Checked = True
        Me.chkProporzioni.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkProporzioni.Location = New System.Drawing.Point(4, 220)
        Me.chkProporzioni.Name = "chkProporzioni"
        Me.chkProporzioni.Size = New System.Drawing.Size(120, 17)
        Me.chkProporzioni.TabIndex = 6
        Me.chkProporzioni.Text = "Mantieni proporzioni"
        Me.chkProporzioni.UseVisualStyleBackColor = True
        '
        'grpPixel
        '
        Me.grpPixel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpPixel.Controls.Add(Me.Label1)
        Me.grpPixel.Controls.Add(Me.NumericUpDown1)
        Me.grpPixel.Controls.Add(Me.Label2)
        Me.grpPixel.Controls.Add(Me.NumericUpDown2)
        Me.grpPixel.Location = New System.Drawing.Point(4, 80)
        Me.grpPixel.Name = "grpPixel"
        Me.grpPixel.Size = New System.Drawing.Size(292, 55)
        Me.grpPixel.TabIndex = 7
        Me.grpPixel.TabStop = False
        '
        'optPixel
        '
        Me.optPixel.AutoSize = True
        Me.optPixel.Checked = True
        Me.optPixel.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.optPixel.Location = New System.Drawing.Point(12, 80)
        Me.optPixel.Name = "optPixel"
        Me.optPixel.Size = New System.Drawing.Size(47, 17)
        Me.optPixel.TabIndex = 10
        Me.optPixel.TabStop = True
        Me.optPixel.Text = "Pixel"
        Me.optPixel.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.lblHNew)
        Me.GroupBox2.Controls.Add(Me.lblWNew)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.lblH)
        Me.GroupBox2.Controls.Add(Me.lblW)
        Me.GroupBox2.Location = New System.Drawing.Point(4, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(292, 66)
        Me.GroupBox2.TabIndex = 8
        Me.GroupBox2.TabStop = False
        '
        'lblH
        '
        Me.lblH.AutoSize = True
        Me.lblH.Location = New System.Drawing.Point(214, 16)
        Me.lblH.Name = "lblH"
        Me.lblH.Size = New System.Drawing.Size(41, 13)
        Me.lblH.TabIndex = 6
        Me.lblH.Text = "Altezza"
        '
        'lblW
        '
        Me.lblW.AutoSize = True
        Me.lblW.Location = New System.Drawing.Point(135, 16)
        Me.lblW.Name = "lblW"
        Me.lblW.Size = New System.Drawing.Size(56, 13)
        Me.lblW.TabIndex = 5
        Me.lblW.Text = "Larghezza"
        Me.lblW.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpPercent
        '
        Me.grpPercent.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpPercent.Controls.Add(Me.Label6)
        Me.grpPercent.Controls.Add(Me.Label5)
        Me.grpPercent.Controls.Add(Me.Label3)
        Me.grpPercent.Controls.Add(Me.numWidthPerc)
        Me.grpPercent.Controls.Add(Me.Label4)
        Me.grpPercent.Controls.Add(Me.numHeightPerc)
        Me.grpPercent.Location = New System.Drawing.Point(4, 150)
        Me.grpPercent.Name = "grpPercent"
        Me.grpPercent.Size = New System.Drawing.Size(292, 54)
        Me.grpPercent.TabIndex = 9
        Me.grpPercent.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(267, 25)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(15, 13)
        Me.Label6.TabIndex = 17
        Me.Label6.Text = "%"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(135, 25)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(15, 13)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "%"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 13)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "Larghezza"
        '
        'numWidthPerc
        '
        Me.numWidthPerc.Location = New System.Drawing.Point(79, 23)
        Me.numWidthPerc.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.numWidthPerc.Name = "numWidthPerc"
        Me.numWidthPerc.Size = New System.Drawing.Size(54, 20)
        Me.numWidthPerc.TabIndex = 12
        Me.numWidthPerc.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(164, 25)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 13)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "Altezza"
        '
        'numHeightPerc
        '
        Me.numHeightPerc.Location = New System.Drawing.Point(211, 23)
        Me.numHeightPerc.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.numHeightPerc.Name = "numHeightPerc"
        Me.numHeightPerc.Size = New System.Drawing.Size(54, 20)
        Me.numHeightPerc.TabIndex = 13
        Me.numHeightPerc.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'optPercent
        '
        Me.optPercent.AutoSize = True
        Me.optPercent.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.optPercent.Location = New System.Drawing.Point(13, 150)
        Me.optPercent.Name = "optPercent"
        Me.optPercent.Size = New System.Drawing.Size(82, 17)
        Me.optPercent.TabIndex = 11
        Me.optPercent.TabStop = True
        Me.optPercent.Text = "Percentuale"
        Me.optPercent.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(17, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(48, 13)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "Originale"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(197, 16)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(12, 13)
        Me.Label8.TabIndex = 8
        Me.Label8.Text = "x"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(197, 41)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(12, 13)
        Me.Label9.TabIndex = 12
        Me.Label9.Text = "x"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(17, 41)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(39, 13)
        Me.Label10.TabIndex = 11
        Me.Label10.Text = "Nuove"
        '
        'lblHNew
        '
        Me.lblHNew.AutoSize = True
        Me.lblHNew.Location = New System.Drawing.Point(214, 41)
        Me.lblHNew.Name = "lblHNew"
        Me.lblHNew.Size = New System.Drawing.Size(41, 13)
        Me.lblHNew.TabIndex = 10
        Me.lblHNew.Text = "Altezza"
        '
        'lblWNew
        '
        Me.lblWNew.AutoSize = True
        Me.lblWNew.Location = New System.Drawing.Point(135, 41)
        Me.lblWNew.Name = "lblWNew"
        Me.lblWNew.Size = New System.Drawing.Size(56, 13)
        Me.lblWNew.TabIndex = 9
        Me.lblWNew.Text = "Larghezza"
        Me.lblWNew.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmResize
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(303, 284)
        Me.Controls.Add(Me.optPercent)
        Me.Controls.Add(Me.optPixel)
        Me.Controls.Add(Me.grpPercent)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.grpPixel)
        Me.Controls.Add(Me.chkProporzioni)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmResize"
        Me.ShowInTaskbar = False
        Me.Text = "Modifica dimensioni immagine"
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.grpPixel.ResumeLayout(False)
        Me.grpPixel.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.grpPercent.ResumeLayout(False)
        Me.grpPercent.PerformLayout()
        CType(Me.numWidthPerc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numHeightPerc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chkProporzioni As System.Windows.Forms.CheckBox
    Friend WithEvents grpPixel As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents grpPercent As System.Windows.Forms.GroupBox
    Friend WithEvents optPixel As System.Windows.Forms.RadioButton
    Friend WithEvents optPercent As System.Windows.Forms.RadioButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents numWidthPerc As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents numHeightPerc As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblH As System.Windows.Forms.Label
    Friend WithEvents lblW As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblHNew As System.Windows.Forms.Label
    Friend WithEvents lblWNew As System.Windows.Forms.Label

End Class
