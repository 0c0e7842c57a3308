''' <summary>
''' Finestra di esplorazione aperta solo da btnExplorer_Click; il pulsante è nascosto, così in
''' questa versione la finestra non si raggiunge.
''' </summary>
Public Class frmExplorer
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Me.Name = "frmExplorer"
        Me.Text = "Explorer"
    End Sub

End Class
