''' <summary>
''' Lets the user edit a line of text with its font, colour and watermark flag, shows a live
''' preview, and stores the choices in application settings. Load copies the saved settings into
''' theFont, theColor and the controls. Each later edit (the text, the checkbox, the font dialog or
''' the colour dialog) calls Preview, which redraws from a fresh white image the size of picPreview.
''' OK writes the fields back to settings only when the text is not empty, and Cancel just closes.
''' Double-clicking the form resets the stored font and colour defaults.
''' </summary>
Public Class frmTesto

    ''' <summary>
    ''' These starting values are replaced in frmTesto_Load before the first Preview runs.
    ''' </summary>
    Dim theFont As Font = My.Settings.TextFont
    Dim theColor As Color = Color.Red

    Private Sub TextBox1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyUp
        If e.KeyCode = Keys.Enter Then

        End If
    End Sub

    Private Sub Preview()
        Dim ptDraw As New Point(0, 0)
        Dim ptText As New Point(2, 2)

        ' The old preview bitmap is disposed before it is replaced, so repeated redraws do not
        ' pile up images.
        If picPreview.Image IsNot Nothing Then picPreview.Image.Dispose()
        picPreview.Image = getBlankImage(Me.picPreview, Color.White)
        ' The blank image is kept here so it can be disposed after picPreview.Image is set to the
        ' result of CreateText.
        Dim vuota As Image = picPreview.Image
        picPreview.Image = CreateText(picPreview.Image, TextBox1.Text, _
         ptDraw, theColor, theFont, chkWater.Checked)
        vuota.Dispose()

        ' Shows the name and point size, for example "Verdana, 32".
        lblFont.Text = theFont.Name & ", " & theFont.Size
    End Sub

    Private Function getBlankImage(ByRef picBox As PictureBox, ByVal theColor As Color) As Image

        Dim theImage As New Bitmap(picBox.Width, picBox.Height)
        Dim g As Graphics

        g = Graphics.FromImage(theImage)
        g.Clear(theColor)

        ' A clone is returned because theImage and g are disposed right after this line.
        getBlankImage = theImage.Clone
        g.Dispose()
        theImage.Dispose()

    End Function

    Private Sub frmTesto_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.DoubleClick
        RipristinaDefault()
    End Sub

    Private Sub RipristinaDefault()
        ' Alpha 128 makes the default black half transparent. Only the settings change here;
        ' theFont and theColor keep their current values.
        My.Settings.TextColor = System.Drawing.Color.FromArgb(128, 0, 0, 0)
        My.Settings.TextFont = New System.Drawing.Font("Verdana", 32.0!, System.Drawing.FontStyle.Bold)
        My.Settings.Save()
    End Sub

    Private Sub frmTesto_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TextBox1.Text = My.Settings.LastText
        theFont = My.Settings.TextFont
        theColor = My.Settings.TextColor
        picColor.BackColor = theColor
        chkWater.Checked = My.Settings.TextWater
        Preview()
    End Sub


    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        Preview()
    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
     Handles btnOk.Click, btnAnnulla.Click
        If sender Is btnOk Then
            ' Settings are saved only for non-empty text, but OK still closes the dialog with
            ' DialogResult.OK.
            If Not TextBox1.Text = "" Then
                My.Settings.LastText = TextBox1.Text
                My.Settings.TextFont = theFont
                My.Settings.TextColor = theColor
                My.Settings.TextWater = chkWater.Checked
                My.Settings.Save()
            End If
            Me.DialogResult = Windows.Forms.DialogResult.OK
        ElseIf sender Is btnAnnulla Then
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
        End If
        Me.Close()
    End Sub

    Private Sub ScegliFont(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        With FontDialog1
            .Font = theFont
            .FontMustExist = True
            .ShowColor = True
            .Color = theColor
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                theFont = .Font
                ' ShowColor is on, so the colour picked with the font also becomes the text
                ' colour. The dialog has no alpha, so the text keeps its own transparency.
                theColor = Color.FromArgb(theColor.A, .Color)
                picColor.BackColor = theColor
                Preview()
            End If
        End With
    End Sub

    Private Sub chkWater_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkWater.CheckedChanged
        Preview()
    End Sub

    Private Sub picColor_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles picColor.DoubleClick
        With ColorDialog1
            ' The dialog starts from the swatch colour, which every path that changes theColor
            ' also sets.
            .Color = picColor.BackColor
            .SolidColorOnly = False
            .AnyColor = True
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                picColor.BackColor = .Color
                theColor = .Color
                Preview()
            End If
        End With
    End Sub
End Class
