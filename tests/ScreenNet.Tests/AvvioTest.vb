Public Class AvvioTest

    <Fact>
    Sub LaFinestraPrincipaleSiApreConMenuEBarre()
        Dim frm = Principale()
        Assert.True(frm.IsMdiContainer)
        Assert.True(frm.mnStrip.Visible AndAlso frm.ToolStrip2.Visible AndAlso frm.StatusStrip1.Visible)
        Assert.True(frm.ntfIcon.Visible)
        Assert.NotNull(frm.Icon)
    End Sub

End Class
