Imports ScreenNet

''' <summary>
''' Checks the program's start and shutdown: the main window's layout, settings and hotkeys written
''' to the INI file on close and read back on the next Show, settings kept through Save, Reload and
''' Upgrade, and clsIni's reading with defaults. Tests take the shared main form from Principale,
''' and one closes and reopens that same default instance, so they lean on running one at a time.
''' </summary>
Public Class AvvioTest

    <Fact>
    Sub LaFinestraPrincipaleSiApreConMenuEBarre()
        Dim frm = Principale()
        Assert.True(frm.IsMdiContainer)
        Assert.True(frm.mnStrip.Visible AndAlso frm.ToolStrip2.Visible AndAlso frm.StatusStrip1.Visible)
        Assert.True(frm.ntfIcon.Visible)
        Assert.NotNull(frm.Icon)
    End Sub

    <Fact>
    Sub AllaChiusuraIniEImpostazioniTornanoAlRiavvio()
        Dim frm = Principale()
        frm.WindowState = FormWindowState.Normal
        frm.Size = New Size(700, 500)
        ScreenNet.My.MySettings.Default.FileNameDefault = "=""Riavvio""###"
        ScreenNet.My.MySettings.Default.Language = "English"
        ScreenNet.My.MySettings.Default.Autosave = True
        HotKeys.FullScreen.htModifiers = MOD_CONTROL
        HotKeys.FullScreen.hotKeyChar = Keys.F5
        frm.Close()
        ' The INI file sits beside the entry assembly and takes its name, so under the test runner
        ' it is the runner's name with .ini.
        Dim ini = Path.Combine(Cartella, Path.GetFileNameWithoutExtension(Reflection.Assembly.GetEntryAssembly.Location) & ".ini")
        ' The hotkey is stored as its modifiers and its key code joined by a plus sign, here Ctrl
        ' and F5.
        Assert.Equal("2+116", clsIni.Read(ini, "ShortKey", "FullScreen", ""))
        Assert.Equal("700", clsIni.Read(ini, "ScreenNet", "LastW", ""))

        ' Next start: values changed meanwhile come back from the INI file.
        ScreenNet.My.MySettings.Default.FileNameDefault = "altro"
        ScreenNet.My.MySettings.Default.Language = "Italian"
        ScreenNet.My.MySettings.Default.Autosave = False
        ScreenNet.My.MySettings.Default.LastSize = New Size(300, 300)
        HotKeys.FullScreen.hotKeyChar = Keys.None
        Try
            frm = ScreenNet.My.MyProject.Forms.frmScreenNet
            frm.Show()
            Assert.Equal("=""Riavvio""###", ScreenNet.My.MySettings.Default.FileNameDefault)
            Assert.Equal("English", ScreenNet.My.MySettings.Default.Language)
            Assert.True(ScreenNet.My.MySettings.Default.Autosave)
            Assert.Equal(New Size(700, 500), frm.Size)
            ' The menu can show Ctr+F5 only if the hotkey written at close was read back, since
            ' hotKeyChar was cleared above.
            Assert.Equal("Ctr+F5", frm.mnScreen.ShortcutKeyDisplayString)
            Assert.Equal("Full screen", frm.mnScreen.Text)
        Finally
            HotKeys.FullScreen.hotKeyChar = Keys.None
            ScreenNet.My.MySettings.Default.Language = "Italian"
            ScreenNet.My.MySettings.Default.Autosave = False
            ' Italian is put back both in the settings and in the menus, since other tests compare
            ' Italian message texts.
            Chiama(frm, "LinguaCambia", "Italian", False)
        End Try
    End Sub

    <Fact>
    Sub LeImpostazioniNonCambiateSopravvivonoAlSalvataggio()
        Dim s = ScreenNet.My.MySettings.Default
        s.LastText = "Prova"
        s.Save()
        s.Reload()
        s.PenSize = 7
        ' PenSize is changed only in memory before Upgrade, so the asserts show that Upgrade keeps
        ' unsaved values as well as saved ones.
        s.Upgrade()
        s.Save()
        s.Reload()
        Assert.Equal("Prova", s.LastText)
        Assert.Equal(7, s.PenSize)
    End Sub

    <Fact>
    Sub IniReadDaIlPredefinitoDoveFileSezioneOChiaveMancano()
        Dim ini = Path.GetTempFileName()
        clsIni.Write(ini, "Uno", "A", "1")
        clsIni.Write(ini, "Due", "A", "2")
        clsIni.Write(ini, "Uno", "B", "3")
        ' The lower-case section and key reach the same entry as Uno/A, so this write replaces 1
        ' with 4.
        clsIni.Write(ini, "uno", "a", "4")
        Assert.Equal("4", clsIni.Read(ini, "Uno", "A", "x"))
        Assert.Equal("3", clsIni.Read(ini, "UNO", "b", "x"))
        Assert.Equal("2", clsIni.Read(ini, "Due", "A", "x"))
        Assert.Equal("x", clsIni.Read(ini, "Tre", "A", "x"))
        Assert.Equal("x", clsIni.Read(ini, "Due", "B", "x"))
        Assert.Equal("x", clsIni.Read(ini & ".manca", "Uno", "A", "x"))
        ' Two section headers and three keys make five lines, which shows that the
        ' case-insensitive write replaced the key instead of adding one.
        Assert.Equal(5, File.ReadAllLines(ini).Length)
    End Sub

End Class
