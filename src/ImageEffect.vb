' Recolors an image in place by building a 5×5 GDI+ ColorMatrix for each effect and handing it to
' one shared routine, which redraws a copy of the image onto itself through ImageAttributes. Each
' public function returns True when drawing succeeded and False if any exception occurred.
Imports System.Drawing.Imaging
Module ImageEffect

    Public Function translate(ByVal img As Image, _
                   ByVal red As Single, ByVal green As Single, _
                   ByVal blue As Single, _
                   Optional ByVal alpha As Single = 0.0) As Boolean
        ' Offsets arrive in 0–255 units but the matrix works on components scaled 0–1, so red = 51
        ' becomes 0.2 and lifts a red of 0.5 to 0.7; results past 1 are clamped.
        Dim r As Single = red / 255.0!
        Dim g As Single = green / 255.0!
        Dim b As Single = blue / 255.0!
        Dim a As Single = alpha / 255.0!

        ' Make the ColorMatrix.
        Dim cm As ColorMatrix = New ColorMatrix(New Single()() { _
            New Single() {1, 0, 0, 0, 0}, _
            New Single() {0, 1, 0, 0, 0}, _
            New Single() {0, 0, 1, 0, 0}, _
            New Single() {0, 0, 0, 1, 0}, _
            New Single() {r, g, b, a, 1}})

        ' Draw the image adjusted.
        Return draw_adjusted_image(img, cm)
    End Function
    ''' <summary>
    ''' A copy is needed as the draw source because the Graphics writes into img itself; any
    ''' failure, such as a pixel format that Graphics.FromImage rejects, returns False.
    ''' </summary>
    Private Function draw_adjusted_image( _
ByVal img As Image, ByVal cm As ColorMatrix) As Boolean
        ' Make some attributes telling GDI+
        ' to adjust the image.
        Try
            Dim obm As New Bitmap(img)
            Dim attributes As New ImageAttributes()
            Dim rect As New Rectangle(0, 0, img.Width, img.Height)
            Dim gr As Graphics = Graphics.FromImage(img)
            attributes.SetColorMatrix(cm)
            gr.DrawImage(obm, rect, 0, 0, img.Width, img.Height, _
                GraphicsUnit.Pixel, attributes)
            gr.Dispose()
            obm.Dispose() : attributes.Dispose()
            Return True
        Catch ex As Exception
            Return False
        End Try

    End Function
    Public Function grayscale(ByRef img As Image) As Boolean
        ' Every output channel gets 0.299R + 0.587G + 0.114B; the weights sum to 1, so white stays
        ' white and pure red becomes gray 0.299.
        Dim cm As ColorMatrix = New ColorMatrix(New Single()() { _
            New Single() {0.299, 0.299, 0.299, 0, 0}, _
            New Single() {0.587, 0.587, 0.587, 0, 0}, _
            New Single() {0.114, 0.114, 0.114, 0, 0}, _
            New Single() {0, 0, 0, 1, 0}, _
            New Single() {0, 0, 0, 0, 1}})
        Return draw_adjusted_image(img, cm)
    End Function
    Public Function negative(ByRef img As Image) As Boolean

        ' The -1 scales plus the bottom row of 1s give 1 minus the value for each channel, so 0.2
        ' becomes 0.8, while alpha is kept.
        Dim cm As ColorMatrix = New ColorMatrix(New Single()() { _
            New Single() {-1, 0, 0, 0, 0}, _
            New Single() {0, -1, 0, 0, 0}, _
            New Single() {0, 0, -1, 0, 0}, _
            New Single() {0, 0, 0, 1, 0}, _
            New Single() {1, 1, 1, 0, 1}})


        Return draw_adjusted_image(img, cm)
    End Function


    Public Function Sepia(ByRef img As Image) As Boolean
        Dim cm As ColorMatrix = New ColorMatrix(New Single()() { _
            New Single() {0.393, 0.349, 0.272, 0, 0}, _
            New Single() {0.769, 0.686, 0.534, 0, 0}, _
            New Single() {0.189, 0.168, 0.131, 0, 0}, _
            New Single() {0, 0, 0, 1, 0}, _
            New Single() {0, 0, 0, 0, 1}})

        Return draw_adjusted_image(img, cm)
    End Function

End Module
