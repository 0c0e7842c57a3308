Imports ScreenNet

''' <summary>
''' Tests the configuration dialog and the file name formula. Values accepted with OK reach the
''' settings and later captures, while Cancel leaves them as they were. A capture with no output
''' warns and opens the dialog, hotkeys chosen there show in the menus, and the name help and
''' getName work out formulas. Each dialog is answered by a Dialoghi step queued before the click
''' that opens it, so steps for further forms go in the order those forms appear.
''' </summary>
Public Class ConfigTest

    <Fact>
    Sub OkTieneCartellaNomeEstensioneEAttesaAnnullaNonCambiaNulla()
        Dim frm = Principale()
        Dim cartella = PercorsoTemporaneo()
        Directory.CreateDirectory(cartella)
        With ScreenNet.My.MySettings.Default
            .ShowCaptured = True
            .Autosave = False
            .WaitTime = 300
            .FolderNameDefault = Path.GetTempPath
        End With
        Using d As New Dialoghi
            ' The dialog first shows the current settings, then takes a new folder, name,
            ' extension and wait, with autosave on.
            d.Quando(Of frmConfig)(Sub(f)
                                       Assert.Equal("300", f.nmWaitTime.Text)
                                       Assert.Equal(Path.GetTempPath, f.txtFolderNameDefault.Text)
                                       f.txtFolderNameDefault.Text = cartella
                                       f.cbFileNameDefault.Text = "Prova"
                                       f.cbExtensionDefault.Text = ".bmp"
                                       f.nmWaitTime.Value = 400
                                       f.chkAutosave.Checked = True
                                       f.OK_Button.PerformClick()
                                   End Sub)
            frm.mnConfig.PerformClick()
            Assert.True(d.Finiti)
        End Using
        Assert.Equal(400, ScreenNet.My.MySettings.Default.WaitTime)
        ' A small saved region lets Last region capture at once; with autosave on, the file goes
        ' to the new folder.
        ScreenNet.My.MySettings.Default.CapturedRec = New Rectangle(0, 0, 12, 8)
        ApriMenu(frm.mnCattura)
        frm.mnLastRegion.PerformClick()
        ' A name with no leading = is used as it is, and .bmp picks the BMP format, as the format
        ' check shows.
        Using salvata = Image.FromFile(Path.Combine(cartella, "Prova.bmp"))
            Assert.Equal(Imaging.ImageFormat.Bmp.Guid, salvata.RawFormat.Guid)
        End Using

        Using d As New Dialoghi
            ' Every change made before Cancel must be dropped: the folder, autosave and the
            ' hotkey's key.
            d.Quando(Of frmConfig)(Sub(f)
                                       f.txtFolderNameDefault.Text = "/altrove"
                                       f.chkAutosave.Checked = False
                                       f.cbTasto(0).SelectedItem = Keys.F9
                                       f.Cancel_Button.PerformClick()
                                   End Sub)
            frm.mnConfig.PerformClick()
        End Using
        Assert.Equal(cartella, ScreenNet.My.MySettings.Default.FolderNameDefault)
        Assert.True(ScreenNet.My.MySettings.Default.Autosave)
        Assert.NotEqual(Keys.F9, HotKeys.FullScreen.hotKeyChar)
        ' Autosave is turned off again so later tests do not write files.
        ScreenNet.My.MySettings.Default.Autosave = False
    End Sub

    <Fact>
    Sub SenzaOutputLaCatturaAvvisaEApreLaConfigurazione()
        Dim frm = Principale()
        With ScreenNet.My.MySettings.Default
            ' With showing, clipboard and autosave all off, a capture has nowhere to go.
            .ShowCaptured = False
            .SendToClipboard = False
            .Autosave = False
            .AutoSavePrompt = False
            .CapturedRec = New Rectangle(0, 0, 12, 8)
        End With
        Try
            Using d As New Dialoghi
                ' The message comes first and the dialog after it, which is the order the steps
                ' are queued in.
                d.Messaggio().Quando(Of frmConfig)(Sub(f) f.Cancel_Button.PerformClick())
                frm.mnLastRegionNotify.PerformClick()
                Assert.True(d.Finiti)
                Assert.Equal("Non è stato impostato nessun Output valido!", d.Messaggi.Single)
            End Using
            Assert.Empty(frm.MdiChildren)
        Finally
            ScreenNet.My.MySettings.Default.ShowCaptured = True
        End Try
    End Sub

    <Fact>
    Sub UnTastoRapidoCompareNeiMenuERegistrarloAvvisaSottoMono()
        Dim frm = Principale()
        ScreenNet.My.MySettings.Default.EnableHotKeys = False
        Using d As New Dialoghi
            d.Quando(Of frmConfig)(Sub(f)
                                       ' Row 0 is the full screen hotkey and row 4 the Last region
                                       ' one, as the asserts below show.
                                       f.chkCtrl(0).Checked = True
                                       f.chkShift(0).Checked = False
                                       f.cbTasto(0).SelectedItem = Keys.F5
                                       f.chkShift(4).Checked = True
                                       f.cbTasto(4).SelectedItem = Keys.L
                                       f.OK_Button.PerformClick()
                                   End Sub)
            frm.mnConfig.PerformClick()
        End Using
        Try
            Assert.Equal("Ctr+F5", frm.mnScreen.ShortcutKeyDisplayString)
            Assert.Equal("Ctr+F5", frm.btnScreen.ShortcutKeyDisplayString)
            Assert.Equal("Shift+L", frm.mnLastRegion.ShortcutKeyDisplayString)
            Assert.Equal(MOD_CONTROL, HotKeys.FullScreen.htModifiers)
            ' Windows' hotkey API is not to be had under Mono: turning hotkeys on shows its error.
            Using d As New Dialoghi
                ' Two message boxes are expected when hotkeys are turned on; only the first one's
                ' text is checked.
                d.Messaggio().Messaggio()
                frm.mnAbilitaHotKeys.PerformClick()
                Assert.Equal(2, d.Messaggi.Count)
                Assert.StartsWith("Impossibile registrare il tasto di scelta rapida", d.Messaggi.FirstOrDefault)
            End Using
        Finally
            ' Hotkeys and their keys are cleared so that the next tests' menus show no shortcut.
            ScreenNet.My.MySettings.Default.EnableHotKeys = False
            HotKeys.FullScreen.hotKeyChar = Keys.None
            HotKeys.LastRegion.hotKeyChar = Keys.None
        End Try
    End Sub

    <Fact>
    Sub LAiutoDelNomeProvaLaFormula()
        Principale()
        ScreenNet.My.MySettings.Default.CounterStorico = True
        ScreenNet.My.MySettings.Default.CounterLast = 7
        Dim risultati As New List(Of String)
        Using d As New Dialoghi
            ' The name help opens from the config dialog and is owned by it, so its step closes
            ' both, the help first.
            d.Quando(Of frmConfig)(Sub(f) f.btnHelpName.PerformClick()) _
             .Quando(Of frmHelpName)(Sub(f)
                                         f.cbFileNameDefault.Text = "=""ScreenNet""###"
                                         f.Button1.PerformClick()
                                         risultati.Add(f.lblTest.Text)
                                         f.cbFileNameDefault.Text = "=yyyy-MM-dd hhmmss"
                                         f.Button1.PerformClick()
                                         risultati.Add(f.lblTest.Text)
                                         f.Cancel_Button.PerformClick()
                                         CType(f.Owner, frmConfig).Cancel_Button.PerformClick()
                                     End Sub)
            ScreenNet.My.MyProject.Forms.frmScreenNet.mnConfig.PerformClick()
            Assert.True(d.Finiti)
        End Using
        ' The preview shows the stored counter 7 as it is, while getName below advances 41 to 42.
        Assert.Equal("ScreenNet7", risultati(0))
        Dim ora = DateTime.ParseExact(risultati(1), "yyyy-MM-dd hhmmss", Nothing)
        ' hh is the 12-hour clock, so the parsed time may be off by 12 hours; the check accepts
        ' anything within 0.1 hour of a multiple of 12.
        Assert.True(Math.Abs((ora - Now).TotalHours Mod 12) < 0.1 OrElse Math.Abs((ora - Now).TotalHours Mod 12) > 11.9)
    End Sub

    <Fact>
    Sub GetNameDistingueFormulaContatoreENomeSemplice()
        ScreenNet.My.MySettings.Default.CounterLast = 41
        ' With -1 the counter is read, advanced from 41 to 42, stored, and put in place of ###.
        Assert.Equal("Scatto42", getName("=""Scatto""###", -1))
        Assert.Equal(42, ScreenNet.My.MySettings.Default.CounterLast)
        ' An explicit number, 5, is padded to the 000 pattern and leaves the stored counter at 42.
        Assert.Equal("Scatto005", getName("=""Scatto""000", 5))
        Assert.Equal("Nome fisso", getName("Nome fisso", -1))
        Assert.Equal(42, ScreenNet.My.MySettings.Default.CounterLast)
        ' A formula with no quoted text is a date format applied to the current time.
        Assert.Equal(Format(Now, "yyyy"), getName("=yyyy", -1))
    End Sub

End Class
