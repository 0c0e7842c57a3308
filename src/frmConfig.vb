''' <summary>
''' Impostazioni del programma: output, cartella, nome ed estensione predefiniti, attesa e tasti
''' rapidi. I controlli sono legati a My.Settings; OK salva, Annulla rimette i valori di prima.
''' </summary>
Public Class frmConfig

    ''' <summary>
    ''' Le impostazioni che il dialogo modifica, con i valori all'apertura.
    ''' </summary>
    Private Originali As New Dictionary(Of String, Object)
    ''' <summary>
    ''' NomiTasti and TestiTasti follow the same index order, 0 to 4, as the tasti array in Load and
    ''' the ImpostaTasto calls in FormClosing.
    ''' </summary>
    Private ReadOnly NomiTasti() As String = {"FullScreen", "ActiveWindow", "Area", "Rectangle", "LastRegion"}
    Private ReadOnly TestiTasti() As String = {"Schermo intero", "Finestra attiva", "Area", "Rettangolo", "Ultima regione"}
    ''' <summary>
    ''' The bound 4 gives five elements per array, one row for each shortcut, filled in Load.
    ''' </summary>
    Friend chkCtrl(4) As CheckBox
    Friend chkShift(4) As CheckBox
    Friend cbTasto(4) As ComboBox

    Private Sub frmConfig_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        picImg.Image = My.Resources.Schermo.ToBitmap
        For Each nome As String In New String() {"ShowCaptured", "SendToClipboard", "Autosave", "AutoSavePrompt", "FolderNameDefault", "FileNameDefault", _
            "CounterStorico", "CounterLast", "ExtensionDefault", "WaitTime", "IncludeProgram", "SilentStartUp", "EnableHotKeys"}
            ' The bound controls change these settings while the dialog is open, so this copy is
            ' written back on any close other than OK. The shortcuts are not in this list because
            ' they are stored only on OK.
            Originali(nome) = My.Settings(nome)
        Next
        ' This order must match NomiTasti, so that row i edits the right shortcut.
        Dim tasti() As stKeys = {HotKeys.FullScreen, HotKeys.ActiveWindow, HotKeys.Area, HotKeys.Recta, HotKeys.LastRegion}
        For i As Integer = 0 To 4
            ' Rows are 24 px apart. The controls have slightly different Y offsets so that the
            ' label, check boxes and combo line up.
            Dim lbl As New Label With {.AutoSize = True, .Location = New Point(15, 24 + i * 24), .Tag = 51 + i, .Text = TestiTasti(i)}
            chkCtrl(i) = New CheckBox With {.AutoSize = True, .Location = New Point(130, 22 + i * 24), .Text = "Ctrl", .Name = "chkCtrl" & NomiTasti(i)}
            chkShift(i) = New CheckBox With {.AutoSize = True, .Location = New Point(200, 22 + i * 24), .Text = "Shift", .Name = "chkShift" & NomiTasti(i)}
            cbTasto(i) = New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .Location = New Point(280, 20 + i * 24), .Size = New Size(80, 21), .Name = "cbTasto" & NomiTasti(i)}
            ' I tasti che RegisterGlobalHotKey accetta: A-Z e F1-F12.
            cbTasto(i).Items.Add(Keys.None)
            For k As Keys = Keys.A To Keys.Z : cbTasto(i).Items.Add(k) : Next
            For k As Keys = Keys.F1 To Keys.F12 : cbTasto(i).Items.Add(k) : Next
            ' Each check box reflects one bit, so modifiers MOD_CONTROL Or MOD_SHIFT tick both
            ' boxes.
            chkCtrl(i).Checked = (tasti(i).htModifiers And MOD_CONTROL) <> 0
            chkShift(i).Checked = (tasti(i).htModifiers And MOD_SHIFT) <> 0
            cbTasto(i).SelectedItem = tasti(i).hotKeyChar
            ' A key missing from the list leaves SelectedIndex at -1. The row then falls back to
            ' item 0, Keys.None.
            If cbTasto(i).SelectedIndex < 0 Then cbTasto(i).SelectedIndex = 0
            grpHotKeys.Controls.AddRange(New Control() {lbl, chkCtrl(i), chkShift(i), cbTasto(i)})
        Next
        Text = LS2(Me, 1, "Config", Nothing)
        TraduciControlli(Me)
    End Sub

    ''' <summary>
    ''' st is ByRef, so the HotKeys field passed in is updated in place.
    ''' </summary>
    Private Sub ImpostaTasto(ByRef st As stKeys, ByVal i As Integer)
        ' With both boxes checked, the modifiers become MOD_CONTROL Or MOD_SHIFT. With neither
        ' checked, they are 0.
        st.htModifiers = IIf(chkCtrl(i).Checked, MOD_CONTROL, 0) Or IIf(chkShift(i).Checked, MOD_SHIFT, 0)
        st.hotKeyChar = cbTasto(i).SelectedItem
    End Sub

    Private Sub frmConfig_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Me.DialogResult = Windows.Forms.DialogResult.OK Then
            ImpostaTasto(HotKeys.FullScreen, 0)
            ImpostaTasto(HotKeys.ActiveWindow, 1)
            ImpostaTasto(HotKeys.Area, 2)
            ImpostaTasto(HotKeys.Recta, 3)
            ImpostaTasto(HotKeys.LastRegion, 4)
            My.Settings.Save()
            ' VisualizzaShortKeys refreshes the shortcut labels and registers or unregisters the
            ' global hotkeys from the new values.
            If TypeOf Owner Is frmScreenNet Then CType(Owner, frmScreenNet).VisualizzaShortKeys()
        Else
            ' This covers Cancel and closing from the title bar, since both leave DialogResult
            ' other than OK.
            For Each voce As KeyValuePair(Of String, Object) In Originali
                My.Settings(voce.Key) = voce.Value
            Next
        End If
    End Sub

    Private Sub btnFolder_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFolder.Click
        FolderBrowserDialog1.SelectedPath = txtFolderNameDefault.Text
        ' The chosen folder goes straight into My.Settings, so a later Cancel puts the old folder
        ' back.
        If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then My.Settings.FolderNameDefault = FolderBrowserDialog1.SelectedPath
    End Sub

    Private Sub btnHelpName_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHelpName.Click
        Dim frm As New frmHelpName
        frm.ShowDialog(Me)
        ' A form shown with ShowDialog is not disposed on close, so it is disposed here.
        frm.Dispose()
    End Sub

    Private Sub chkCounterStorico_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCounterStorico.CheckedChanged
        nmCounter.Enabled = chkCounterStorico.Checked
    End Sub

End Class
