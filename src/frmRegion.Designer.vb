<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRegion
    Inherits System.Windows.Forms.Form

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
        Me.pnlArea = New System.Windows.Forms.Panel
        Me.btnConferma = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'pnlArea
        '
        Me.pnlArea.BackColor = System.Drawing.Color.Fuchsia
        Me.pnlArea.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlArea.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlArea.Location = New System.Drawing.Point(0, 0)
        Me.pnlArea.Name = "pnlArea"
        Me.pnlArea.Size = New System.Drawing.Size(200, 127)
        '
        'btnConferma
        '
        Me.btnConferma.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnConferma.Location = New System.Drawing.Point(0, 127)
        Me.btnConferma.Name = "btnConferma"
        Me.btnConferma.Size = New System.Drawing.Size(200, 23)
        Me.btnConferma.Text = "Cattura"
        '
        'frmRegion
        '
        Me.AcceptButton = Me.btnConferma
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(200, 150)
        Me.Controls.Add(Me.pnlArea)
        Me.Controls.Add(Me.btnConferma)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.KeyPreview = True
        Me.MinimumSize = New System.Drawing.Size(200, 150)
        Me.Name = "frmRegion"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Regione"
        Me.TopMost = True
        Me.TransparencyKey = System.Drawing.Color.Fuchsia
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlArea As System.Windows.Forms.Panel
    Friend WithEvents btnConferma As System.Windows.Forms.Button
End Class
