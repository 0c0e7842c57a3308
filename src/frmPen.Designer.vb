<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPen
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.picColor = New System.Windows.Forms.PictureBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.numSize = New System.Windows.Forms.NumericUpDown
        Me.Label3 = New System.Windows.Forms.Label
        Me.numOpacity = New System.Windows.Forms.NumericUpDown
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog
        CType(Me.picColor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numSize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numOpacity, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(115, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Colore (doppio clic)"
        '
        'picColor
        '
        Me.picColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picColor.Location = New System.Drawing.Point(235, 15)
        Me.picColor.Name = "picColor"
        Me.picColor.Size = New System.Drawing.Size(60, 23)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(115, 55)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Spessore (pixel)"
        '
        'numSize
        '
        Me.numSize.Location = New System.Drawing.Point(235, 52)
        Me.numSize.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numSize.Name = "numSize"
        Me.numSize.Size = New System.Drawing.Size(60, 20)
        Me.numSize.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(115, 90)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Opacità (%)"
        '
        'numOpacity
        '
        Me.numOpacity.Location = New System.Drawing.Point(235, 87)
        Me.numOpacity.Name = "numOpacity"
        Me.numOpacity.Size = New System.Drawing.Size(60, 20)
        '
        'frmPen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(320, 160)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.picColor)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.numSize)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.numOpacity)
        Me.Name = "frmPen"
        Me.Text = "Penna"
        CType(Me.picColor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numSize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numOpacity, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents picColor As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents numSize As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents numOpacity As System.Windows.Forms.NumericUpDown
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
End Class
