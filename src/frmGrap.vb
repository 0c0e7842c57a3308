''' <summary>
''' Sovrapposizione a tutto schermo per scegliere un'area: si trascina con il tasto sinistro sopra
''' l'immagine di sfondo, il rilascio chiude. theRec è in coordinate dello schermo; Esc chiude con
''' theRec vuoto.
''' </summary>
Public Class frmGrap
    Inherits System.Windows.Forms.Form

    Public theRec As Rectangle
    Private ptInizio As Point
    Private inTrascina As Boolean

    Public Sub New()
        Me.Name = "frmGrap"
        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        Me.StartPosition = FormStartPosition.Manual
        Me.ShowInTaskbar = False
        Me.DoubleBuffered = True
        Me.Cursor = Cursors.Cross
    End Sub

    Private Sub frmGrap_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Me.MouseDown
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
        ptInizio = e.Location
        inTrascina = True
    End Sub

    Private Sub frmGrap_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Me.MouseMove
        If Not inTrascina Then Exit Sub
        ' Rettangolo valido in qualunque direzione si trascini.
        theRec = RectangleToScreen(Rectangle.FromLTRB(Math.Min(ptInizio.X, e.X), Math.Min(ptInizio.Y, e.Y), Math.Max(ptInizio.X, e.X), Math.Max(ptInizio.Y, e.Y)))
        Invalidate()
    End Sub

    Private Sub frmGrap_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Me.MouseUp
        If Not inTrascina Then Exit Sub
        frmGrap_MouseMove(sender, e)
        inTrascina = False
        Close()
    End Sub

    Private Sub frmGrap_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles Me.Paint
        If inTrascina Then e.Graphics.DrawRectangle(Pens.Red, RectangleToClient(theRec))
    End Sub

    Private Sub frmGrap_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            theRec = Rectangle.Empty
            inTrascina = False
            Close()
        End If
    End Sub

End Class
