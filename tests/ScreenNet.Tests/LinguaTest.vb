Imports ScreenNet

Public Class LinguaTest

    ''' <summary>Closes the main window and starts it again, as a restart of the program does.</summary>
    Private Function Riavvia(ByVal frm As frmScreenNet) As frmScreenNet
        ' The My.Forms default instance is recreated once the old one is disposed, so reading it
        ' after Close gives a new main window. Attendi lets that window finish showing.
        frm.Close()
        frm = ScreenNet.My.MyProject.Forms.frmScreenNet
        frm.Show()
        Attendi()
        Return frm
    End Function

    Private Sub Scegli(ByVal frm As frmScreenNet, ByVal lingua As String)
        ' The drop-down is opened only to reach the language items, and it is closed again before
        ' the click.
        frm.mnLng.ShowDropDown()
        Dim voce = frm.mnLng.DropDownItems.Cast(Of ToolStripItem).Single(Function(v) v.Text = lingua)
        frm.mnLng.HideDropDown()
        ' The click ends in GetAsyncKeyState, which user32 serves and Mono has not: the choice is
        ' stored and applied at the next start.
        Assert.ThrowsAny(Of Exception)(Sub() voce.PerformClick())
        Assert.Equal(lingua, ScreenNet.My.MySettings.Default.Language)
    End Sub

    Private Function Descrizione(ByVal frm As frmScreenNet, ByVal voce As ToolStripItem) As String
        ' Hover is raised through reflection because OnMouseHover is protected. The main window's
        ' status label is expected to show the item's description afterwards.
        GetType(ToolStripItem).GetMethod("OnMouseHover", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(voce, New Object() {EventArgs.Empty})
        Return frm.tsInfo.Text
    End Function

    <Fact>
    Sub IlMenuLinguaElencaIFileLngConLeBandiere()
        Dim frm = Principale()
        ApriMenu(frm.mnLng)
        Dim voci = frm.mnLng.DropDownItems.Cast(Of ToolStripMenuItem).ToList
        ' The names are compared sorted so that menu order does not matter. Every entry needs an
        ' image, and Italian must be checked as the current language.
        Assert.Equal({"English", "Italian"}, voci.Select(Function(v) v.Text).OrderBy(Function(t) t))
        Assert.All(voci, Sub(v) Assert.NotNull(v.Image))
        Assert.True(voci.Single(Function(v) v.Text = "Italian").Checked)
    End Sub

    <Fact>
    Sub IngleseDopoIlRiavvioEPoiDiNuovoItaliano()
        Dim frm = Principale()
        Try
            ' English is stored but applies only after Riavvia. The Finally block restores Italian
            ' and showing captures for the tests that follow.
            Scegli(frm, "English")
            frm = Riavvia(frm)
            Assert.Equal("Configure...", frm.mnConfig.Text)
            Assert.Equal("Open", frm.btnOpen.Text)
            ' Calling the tray menu's Opening handler sets the caption of its show/hide item,
            ' which is expected to read Hide here.
            Chiama(frm, "ctmNotify_Opening", frm.ctmNotify, New ComponentModel.CancelEventArgs)
            Assert.Equal("Hide", frm.mnVisualizzaNotify.Text)
            Assert.Equal("Outputs, file name, folder and hotkeys", Descrizione(frm, frm.mnConfig))
            Assert.Equal("Open an image file", Descrizione(frm, frm.btnOpen))
            ' With both showing and autosave off, the last-region capture has no output. One
            ' message is expected, and the frmConfig that follows is answered with Cancel.
            ScreenNet.My.MySettings.Default.ShowCaptured = False
            ScreenNet.My.MySettings.Default.Autosave = False
            ScreenNet.My.MySettings.Default.CapturedRec = New Rectangle(0, 0, 5, 5)
            Using d As New Dialoghi
                d.Messaggio().Quando(Of frmConfig)(Sub(f) f.Cancel_Button.PerformClick())
                frm.mnLastRegionNotify.PerformClick()
                Assert.Equal("No valid output has been set!", d.Messaggi.Single)
            End Using

            Scegli(frm, "Italian")
            frm = Riavvia(frm)
            Assert.Equal("Configura...", frm.mnConfig.Text)
            Assert.Equal("Output, nome file, cartella e tasti rapidi", Descrizione(frm, frm.mnConfig))
        Finally
            ScreenNet.My.MySettings.Default.ShowCaptured = True
            ScreenNet.My.MySettings.Default.Language = "Italian"
        End Try
    End Sub

    <Fact>
    Sub LAiutoDelNomeHaIlSuoTestoInEntrambeLeLingue()
        Principale()
        ' Each row gives a language, the expected start of the help text and Label7's expected
        ' caption. The trimmed help must have 6 lines in both languages.
        For Each prova In {New String() {"English", "= at the start means a formula", "Last counter"}, New String() {"Italian", "= all'inizio indica che si sta inserendo una formula", "Ultimo contatore"}}
            ScreenNet.My.MySettings.Default.Language = prova(0)
            Dim f As New frmHelpName
            f.Show()
            Assert.StartsWith(prova(1), f.lblHelp.Text.Trim)
            Assert.Equal(6, f.lblHelp.Text.Trim.Split(New String() {Environment.NewLine}, StringSplitOptions.None).Length)
            Assert.Equal(prova(2), f.Label7.Text)
            f.Dispose()
        Next
        ' Italian is restored so that later tests start from it.
        ScreenNet.My.MySettings.Default.Language = "Italian"
    End Sub

    <Fact>
    Sub ModificaEUndoHannoITestiSuCuiSiFondeLaFinestraImmagine()
        Dim frm = Principale()
        Try
            ' For each language the main window is restarted so the language applies. The image
            ' window's Edit and Undo captions must then match the main menu's, ignoring case.
            For Each lingua In {"English", "Italian"}
                ScreenNet.My.MySettings.Default.Language = lingua
                frm = Riavvia(frm)
                Dim img = NuovaImmagine(frm, 40, 30)
                Assert.Equal(img.EditToolStripMenuItem.Text, frm.mnModifica.Text, ignoreCase:=True)
                Assert.Equal(img.UndoToolStripMenuItem.Text, frm.mnUndo.Text, ignoreCase:=True)
                ' Mono's merge takes the main menu's Undo out but does not put the window's in, so no click reaches it: the texts are checked.
                Assert.DoesNotContain(frm.mnUndo, frm.mnModifica.DropDownItems.Cast(Of ToolStripItem))
            Next
        Finally
            ScreenNet.My.MySettings.Default.Language = "Italian"
        End Try
    End Sub

End Class
