''' <summary>
''' Shows in lblTest what getName returns for the chosen file name and a counter, and on load fills
''' the caption and help label through LS2.
''' </summary>
Public Class frmHelpName

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        If chkCounterStorico.Checked Then
            lblTest.Text = getName(cbFileNameDefault.Text, CInt(nmCounter.Value))
        Else
            ' When the box is unchecked, the fixed value 66 is used and nmCounter stays disabled.
            lblTest.Text = getName(cbFileNameDefault.Text, 66)
        End If

    End Sub

    Private Sub frmHelpName_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Text = LS2(Me, 8, "Message", Nothing)

        Dim sTesto As String = Nothing
        Dim sValore As String
        Dim i As Integer
        For i = 10 To 50
            sValore = LS2(lblHelp, i, Nothing, "")
            ' Empty entries are skipped, and each kept entry gets a leading newline, so the text
            ' starts with a line break.
            If sValore <> "" Then sTesto &= Environment.NewLine & sValore
        Next
        TraduciControlli(Me)

        ' This runs after TraduciControlli(Me), so the joined text is what the label keeps.
        lblHelp.Text = sTesto
    End Sub

    Private Sub chkCounterStorico_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCounterStorico.CheckedChanged
        nmCounter.Enabled = chkCounterStorico.Checked
    End Sub
End Class
