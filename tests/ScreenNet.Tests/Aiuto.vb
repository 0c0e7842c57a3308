Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Acts on the dialogs that a job opens while it runs: each step waits for the next new form that
''' fits it (a modal form, a message box, a file dialog), then acts on it.
''' </summary>
Friend Class Dialoghi
    Implements IDisposable

    Private ReadOnly passi As New Queue(Of KeyValuePair(Of Func(Of Form, Boolean), Action(Of Form)))
    Private ReadOnly visti As New HashSet(Of Form)
    Private ReadOnly orfani As New Dictionary(Of Form, DateTime)
    Private errore As Exception
    Private WithEvents orologio As New Timer With {.Interval = 50}
    Public ReadOnly Messaggi As New List(Of String)

    Sub New()
        For Each f As Form In Application.OpenForms : visti.Add(f) : Next
        orologio.Start()
    End Sub

    Function Quando(Of T As Form)(ByVal azione As Action(Of T)) As Dialoghi
        passi.Enqueue(New KeyValuePair(Of Func(Of Form, Boolean), Action(Of Form))(Function(f) TypeOf f Is T, Sub(f) azione(CType(f, T))))
        Return Me
    End Function

    ''' <summary>A message box: its text is kept in Messaggi and it closes with the answer.</summary>
    Function Messaggio(Optional ByVal risposta As DialogResult = DialogResult.OK) As Dialoghi
        passi.Enqueue(New KeyValuePair(Of Func(Of Form, Boolean), Action(Of Form))(
            Function(f) f.GetType.Name = "MessageBoxForm",
            Sub(f)
                Messaggi.Add(f.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f))
                f.DialogResult = risposta
            End Sub))
        Return Me
    End Function

    ''' <summary>A file dialog of Mono: the file name is typed into its box and Open or Save pressed.</summary>
    Function File(ByVal nome As String) As Dialoghi
        passi.Enqueue(New KeyValuePair(Of Func(Of Form, Boolean), Action(Of Form))(
            Function(f) f.GetType.Name = "DialogForm",
            Sub(f)
                Dim casella = f.Controls.OfType(Of ComboBox).First(Function(c) c.GetType Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown)
                casella.Text = nome
                Dim conferma = f.Controls.OfType(Of Button).First(Function(b) b.Text = "Open" OrElse b.Text = "Save")
                conferma.PerformClick()
            End Sub))
        Return Me
    End Function

    ReadOnly Property Finiti As Boolean
        Get
            Return passi.Count = 0
        End Get
    End Property

    Private Sub orologio_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles orologio.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
            If visti.Contains(f) OrElse Not f.Visible Then Continue For
            If passi.Count > 0 AndAlso passi.Peek.Key(f) Then
                visti.Add(f)
                Dim azione As Action(Of Form) = passi.Dequeue().Value
                ' Mono does not tick a timer again while its Tick runs, so the step runs after this
                ' Tick returns; a dialog it opens is then handled by the next ticks.
                f.BeginInvoke(New MethodInvoker(Sub()
                                                    Try
                                                        azione(f)
                                                    Catch ex As Exception
                                                        ' The form closes and Dispose throws, so the test fails.
                                                        If errore Is Nothing Then errore = ex
                                                        f.Close()
                                                    End Try
                                                End Sub))
                Exit For
            End If
            ' A form that no step expects is closed after a while, so the test fails instead of
            ' waiting for ever.
            If Not orfani.ContainsKey(f) Then orfani(f) = Now
            If (Now - orfani(f)).TotalSeconds > 10 Then
                visti.Add(f)
                Messaggi.Add("non atteso: " & f.GetType.Name)
                f.BeginInvoke(New MethodInvoker(Sub() f.Close()))
            End If
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        orologio.Dispose()
        If errore IsNot Nothing Then Throw New Exception("A dialog step failed", errore)
    End Sub
End Class

Friend Module Aiuto

    ''' <summary>The program's folder as the program sees it (the runner's folder).</summary>
    Function Cartella() As String
        Return Path.GetDirectoryName(Assembly.GetEntryAssembly().Location)
    End Function

    ''' <summary>A path of its own in the temporary folder, for a file or a folder, ending in estensione; nothing is created.</summary>
    Function PercorsoTemporaneo(Optional ByVal estensione As String = "") As String
        Return Path.Combine(Path.GetTempPath, "sn_" & Guid.NewGuid.ToString("N") & estensione)
    End Function

    ''' <summary>Pumps messages for a while, so that shown forms paint and timers run.</summary>
    Sub Attendi(Optional ByVal ms As Integer = 300)
        Dim fine = Now.AddMilliseconds(ms)
        While Now < fine
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
    End Sub

    ''' <summary>Calls a private handler of a form, as its Handles clause would.</summary>
    Sub Chiama(ByVal oggetto As Object, ByVal nome As String, ParamArray argomenti() As Object)
        oggetto.GetType.GetMethod(nome, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).Invoke(oggetto, argomenti)
    End Sub

    ''' <summary>An image of its own: four coloured quarters, w by h.</summary>
    Function Immagine(ByVal w As Integer, ByVal h As Integer) As Bitmap
        Dim bmp As New Bitmap(w, h)
        Using g = Graphics.FromImage(bmp)
            g.FillRectangle(Brushes.Red, 0, 0, w \ 2, h \ 2)
            g.FillRectangle(Brushes.Lime, w \ 2, 0, w - w \ 2, h \ 2)
            g.FillRectangle(Brushes.Blue, 0, h \ 2, w \ 2, h - h \ 2)
            g.FillRectangle(Brushes.White, w \ 2, h \ 2, w - w \ 2, h - h \ 2)
        End Using
        Return bmp
    End Function

    ''' <summary>The main window, shown, with no image window left from another test.</summary>
    Function Principale() As ScreenNet.frmScreenNet
        Dim frm = ScreenNet.My.MyProject.Forms.frmScreenNet
        If Not frm.Visible Then frm.Show()
        ScreenNet.My.MySettings.Default.Language = "Italian"
        For Each c In frm.MdiChildren
            c.Tag = "chiusa"
            c.Dispose()
        Next
        Attendi(100)
        Return frm
    End Function

End Module

Friend Module AiutoImmagini

    ''' <summary>Raises a control's event through its protected On method, as Windows Forms does.</summary>
    Sub Evento(ByVal controllo As Control, ByVal metodo As String, ByVal argomenti As EventArgs)
        GetType(Control).GetMethod(metodo, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(controllo, New Object() {argomenti})
    End Sub

    ''' <summary>Opens an image of its own, w by h, as a file dropped on the main window.</summary>
    Function NuovaImmagine(ByVal frm As ScreenNet.frmScreenNet, ByVal w As Integer, ByVal h As Integer) As ScreenNet.frmImage
        Dim nome = PercorsoTemporaneo(".png")
        Immagine(w, h).Save(nome, Imaging.ImageFormat.Png)
        Dim dati As New DataObject(DataFormats.FileDrop, New String() {nome})
        Chiama(frm, "frmScreenNet_DragDrop", frm, New DragEventArgs(dati, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
        Dim img = frm.MdiChildren.Cast(Of ScreenNet.frmImage).Last
        img.Activate()
        Attendi(200)
        Return img
    End Function

    ''' <summary>Opens and closes a menu, as the user does before clicking one of its items.</summary>
    Sub ApriMenu(ByVal menu As ToolStripDropDownItem)
        menu.ShowDropDown()
        menu.HideDropDown()
    End Sub

    Function Pixel(ByVal img As ScreenNet.frmImage, ByVal x As Integer, ByVal y As Integer) As Color
        Return CType(img.PictureBox1.Image, Bitmap).GetPixel(x, y)
    End Function

End Module
