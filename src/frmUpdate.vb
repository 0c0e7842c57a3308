' Checks for a newer release of the running application and downloads it. btnControlla_Click calls
' CheckUpdate, which fills NewVersion from the tagged update page, and only a non-empty version
' enables btnDownload. btnDownload_Click builds the file URL from ScreenNetUri and
' NewVersion.FileName and hands it to the shared WebClient1, whose events drive ProgressBar1,
' lblSize and btnAnnulla. The target path comes from My.Settings.FolderNameDownload, and
' ScegliFile asks for it through a save dialog. Closing the form, or confirming in btnAnnulla,
' cancels a running download.
Imports System
Imports System.Windows.Forms
Imports System.IO

Public Class frmUpdate
    Private VersionCurrent As String = My.Application.Info.Version.ToString
    ''' <summary>
    ''' Opening tag around the version data on the update page; CheckUpdate derives the closing tag
    ''' from it.
    ''' </summary>
    Private myTag As String = "<ScreenNetTag>"
    Private sizeOfUpdate As Long = 0

    ''' <summary>
    ''' The download, cancel and close handlers all share this one client, and WithEvents wires its
    ''' progress and completion handlers below.
    ''' </summary>
    Private WithEvents WebClient1 As New System.Net.WebClient

    ''' <summary>
    ''' Version and file name of the newest release; Version stays "" until a page gives them.
    ''' </summary>
    Private Structure stVersion
        Dim Version As String
        Dim FileName As String
    End Structure
    Private NewVersion As stVersion

    ''' <summary>
    ''' Reads the update page at ScreenNetUri and takes "version|file name" from between myTag and
    ''' its closing tag. A page that can't be read or holds no tag leaves Version "".
    ''' </summary>
    Private Sub CheckUpdate()
        NewVersion.Version = ""
        NewVersion.FileName = ""
        Try
            Dim pagina As String = New System.Net.WebClient().DownloadString(mySession.ScreenNetUri)
            Dim inizio As Integer = pagina.IndexOf(myTag)
            ' Inserting "/" at index 1 turns the tag into its closing form, so <ScreenNetTag>
            ' becomes </ScreenNetTag>.
            Dim fine As Integer = pagina.IndexOf(myTag.Insert(1, "/"))
            ' If the opening tag is missing, or the closing tag is missing or comes before it,
            ' both fields stay empty.
            If inizio < 0 OrElse fine < inizio Then Exit Sub
            ' For a page holding <ScreenNetTag> 1.2.3 | setup.zip </ScreenNetTag>, the text
            ' between the tags splits into " 1.2.3 " and " setup.zip ".
            Dim parti() As String = pagina.Substring(inizio + myTag.Length, fine - inizio - myTag.Length).Split("|"c)
            ' The last part is the file name and the first is the version, so text with no "|"
            ' gives both fields the same value.
            NewVersion.FileName = parti(UBound(parti)).Trim
            NewVersion.Version = parti(0).Trim
        Catch ex As Exception
        End Try
    End Sub

    Private Sub frmUpdate_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        PictureBox1.Image = My.Resources.Go.ToBitmap
        lblVersionCurrentText.Text = Lingua.LS2(lblVersionCurrentText) & " " & VersionCurrent
        lblVersionNewText.Text = Lingua.LS2(lblVersionNewText) & " ?.?.?"
        btnControlla.Visible = True
        ' Pumps pending messages and repaints so the labels show before the window is raised.
        My.Application.DoEvents()
        Me.Refresh()
        Me.BringToFront()
        ' Turning TopMost on and then off raises the window above others without keeping it always
        ' on top.
        TopMost = True
        TopLevel = True
        TopMost = False

        '
        ' Traduzione stringe
        '
        Text = Lingua.LS2(Me, 8)
        grpInfo.Text = Lingua.LS2(grpInfo)
        grpSavew.Text = Lingua.LS2(grpSavew)
        grpNote.Text = Lingua.LS2(grpNote)
        Label1.Text = Lingua.LS2(Label1)
        lblInfo.Text = Lingua.LS2(lblInfo, 100) & Environment.NewLine & Lingua.LS2(lblInfo, 102)

        If txtToSave.Text = "" Then
            txtToSave.Text = My.Application.Info.DirectoryPath
        End If
    End Sub

    Private Sub btnDownload_Click(sender As System.Object, e As System.EventArgs) Handles btnDownload.Click
        ' A download already running goes on; WebClient takes one at a time.
        If WebClient1.IsBusy Then Return
        If txtToSave.Text = "" Then
            txtToSave.Text = My.Application.Info.DirectoryPath
        End If

        ' The download target is taken from this setting.
        Dim fi As New System.IO.FileInfo(My.Settings.FolderNameDownload)
        Try
            ' If the setting's parent folder is missing, or the setting names an existing folder,
            ' the user picks a file and must click again. Any error here, such as an invalid path,
            ' ends the click without a message.
            If Not fi.Directory.Exists Then
                txtToSave.Text = ScegliFile()
                Return
            Else
                If Directory.Exists(fi.FullName) Then
                    txtToSave.Text = ScegliFile()
                    Return
                End If
            End If
        Catch ex As Exception
            Return
        End Try

        Dim myUrl As String
        ' Path.Combine joins the parts, so the URL is ScreenNetUri, then "download", then the file
        ' name found by CheckUpdate.
        myUrl = Path.Combine(mySession.ScreenNetUri, "download")
        myUrl = Path.Combine(myUrl, NewVersion.FileName)

        Dim UriUpdate As New Uri(myUrl)
        ' Returns at once; WebClient raises the progress and completion events on the UI thread.
        WebClient1.DownloadFileAsync(UriUpdate, My.Settings.FolderNameDownload)

    End Sub

    Private Sub WebClient1_DownloadFileCompleted(sender As Object, e As System.ComponentModel.AsyncCompletedEventArgs) Handles WebClient1.DownloadFileCompleted
        ' Both outcomes reset the bar; only an error, not a cancel, deletes the target and shows a
        ' message.
        If e.Cancelled Then
            ProgressBar1.Value = 0
        Else
            ProgressBar1.Value = 0
            ' A failed download shows why and leaves no partial file behind.
            If e.Error IsNot Nothing Then
                File.Delete(My.Settings.FolderNameDownload)
                MsgBox(e.Error.Message)
            End If
        End If
    End Sub


    Private Sub frmUpdate_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Stops a download that is still running when the form closes.
        WebClient1.CancelAsync()
    End Sub

    Private Sub WebClient1_DownloadProgressChanged(sender As Object, e As System.Net.DownloadProgressChangedEventArgs) Handles WebClient1.DownloadProgressChanged
        ProgressBar1.Value = e.ProgressPercentage

        ' The button reads Annulla while bytes arrive and Esci after a cancel, when the next click
        ' closes the form.
        btnAnnulla.Text = "Annulla"
        ' Shows the received and total byte counts with digit grouping and no decimals.
        lblSize.Text = FormatNumber(e.BytesReceived, 0, TriState.False, TriState.UseDefault, TriState.True) & " bytes di " & FormatNumber(e.TotalBytesToReceive, 0, TriState.False, TriState.False, TriState.True)
        lblSize.Visible = True
    End Sub

    Private Sub btnAnnulla_Click(sender As Object, e As System.EventArgs) Handles btnAnnulla.Click
        ' While a download runs, the click asks for confirmation and then cancels; when idle, it
        ' closes the form with a Cancel result.
        If WebClient1.IsBusy Then
            If MsgBox("Si vuole interrompere il download?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Download...") = MsgBoxResult.No Then
                Return
            End If

            WebClient1.CancelAsync()
            btnAnnulla.Text = "Esci"
        Else
            DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Opens in the setting's parent folder, suggesting NewVersion.FileName, and returns the chosen
    ''' path, or the current setting on Cancel. An empty setting is first replaced by the
    ''' application folder.
    ''' </summary>
    Private Function ScegliFile() As String
        If My.Settings.FolderNameDownload = "" Then
            My.Settings.FolderNameDownload = My.Application.Info.DirectoryPath
        End If

        Dim dSave As New System.Windows.Forms.SaveFileDialog, FilePath As String = Nothing
        With dSave
            .Reset()
            Dim fi As New System.IO.FileInfo(My.Settings.FolderNameDownload)
            .InitialDirectory = fi.Directory.ToString
            .Filter = "Tutti i file  (*.*)|*.*"
            .FileName = NewVersion.FileName
            Select Case .ShowDialog
                Case Windows.Forms.DialogResult.Cancel
                    FilePath = My.Settings.FolderNameDownload
                Case Windows.Forms.DialogResult.OK
                    FilePath = .FileName
            End Select
        End With
        dSave.Dispose()
        Return FilePath
    End Function

    Private Sub btnBrowse_Click(sender As System.Object, e As System.EventArgs) Handles btnBrowse.Click
        txtToSave.Text = ScegliFile()
    End Sub

    Private Sub btnControlla_Click(sender As Object, e As System.EventArgs) Handles btnControlla.Click
        ' The button stays disabled, with a wait cursor, while CheckUpdate blocks the UI thread on
        ' the page download.
        CType(sender, Button).Enabled = False
        Cursor = Cursors.WaitCursor
        CheckUpdate()

        lblVersionNewText.Text = Lingua.LS2(lblVersionNewText) & " " & NewVersion.Version
        Cursor = Cursors.Default
        CType(sender, Button).Enabled = True

        ' Only a found version enables the download; a later check that finds none leaves the
        ' button as it was.
        If NewVersion.Version <> "" Then
            btnDownload.Enabled = True
        End If


    End Sub

    Private Sub lblLink_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblLink.LinkClicked
        ' The label text must be an absolute URI, which is then opened by the system's default
        ' handler.
        Dim sito As Uri = New System.Uri(lblLink.Text)
        Diagnostics.Process.Start(sito.AbsoluteUri)

    End Sub
End Class
