<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAbout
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
        Me.lblNome = New System.Windows.Forms.Label
        Me.txtTesto = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        '
        'lblNome
        '
        Me.lblNome.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblNome.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblNome.Name = "lblNome"
        Me.lblNome.Size = New System.Drawing.Size(380, 30)
        '
        'txtTesto
        '
        Me.txtTesto.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtTesto.Multiline = True
        Me.txtTesto.Name = "txtTesto"
        Me.txtTesto.ReadOnly = True
        Me.txtTesto.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        '
        'frmAbout
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(480, 320)
        Me.Controls.Add(Me.txtTesto)
        Me.Controls.Add(Me.lblNome)
        Me.Name = "frmAbout"
        Me.Controls.SetChildIndex(Me.lblNome, 0)
        Me.Controls.SetChildIndex(Me.txtTesto, 0)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblNome As System.Windows.Forms.Label
    Friend WithEvents txtTesto As System.Windows.Forms.TextBox
End Class
