''' <summary>
''' Tipi, stato di sessione e funzioni condivise da tutte le form.
''' </summary>
Module modScreenNet

    Friend Enum enCapture
        FullScreen = 0
        ActiveWindow = 1
        Region = 2
    End Enum

    Friend Enum ScreenNetStatus
        Normal = 0
        Edit = 1
        Text = 2
    End Enum

    ''' <summary>
    ''' Impostazioni valide per la sessione corrente; CaricaImpostazioni le copia da My.Settings.
    ''' ScreenNetUri si legge dalla chiave ScreenNetUri della sezione ScreenNet del file INI.
    ''' </summary>
    Friend Class clsSession
        Public SaveInLocal As Boolean
        Public AutoSave As Boolean
        Public AutoSavePrompt As Boolean
        Public MultiCapture As Boolean
        Public SilentStartUp As Boolean
        Public WaitTime As Integer
        Public PenSize As Integer
        Public PenOpacity As Integer
        Public TextColor As Color
        Public PenColor As Color
        Public TextFont As Font
        Public ScreenNetUri As String = IniRead("ScreenNet", "ScreenNetUri", "", Nothing)
    End Class

    Friend mySession As New clsSession

    ''' <summary>
    ''' Legge la chiave dalla sezione del file INI; se file, sezione o chiave mancano restituisce
    ''' Predefinito. Senza nome file usa AssemblyName.ini, un nome semplice si cerca nella cartella
    ''' del programma.
    ''' </summary>
    Friend Function IniRead(ByVal Sezione As String, ByVal Chiave As String, ByVal Predefinito As String, Optional ByVal NomeFile As String = Nothing) As String
        If NomeFile Is Nothing Then NomeFile = My.Application.Info.AssemblyName & ".ini"
        Return clsIni.Read(IO.Path.Combine(My.Application.Info.DirectoryPath, NomeFile), Sezione, Chiave, Predefinito)
    End Function

    ''' <summary>
    ''' Nome di una nuova immagine. "=" indica una formula di Format: con segnaposti numerici
    ''' (# o 0) formatta il contatore, altrimenti la data e ora attuale. Contatore -1 prende il
    ''' successivo a CounterLast e lo memorizza.
    ''' </summary>
    Friend Function getName(ByVal Modello As String, ByVal Contatore As Integer) As String
        If Modello Is Nothing OrElse Not Modello.StartsWith("=") Then Return Modello
        Dim Formula As String = Modello.Substring(1)
        Dim senzaTesto As String = System.Text.RegularExpressions.Regex.Replace(Formula, """[^""]*""", "")
        If senzaTesto.IndexOfAny("#0".ToCharArray) < 0 Then Return Format(Now, Formula)
        If Contatore = -1 Then
            Contatore = My.Settings.CounterLast + 1
            My.Settings.CounterLast = Contatore
        End If
        Return Format(Contatore, Formula)
    End Function

    ''' <summary>
    ''' I controlli del contenitore; con Ricorsivo anche quelli contenuti nei suoi controlli.
    ''' </summary>
    Friend Function getControl(ByVal Contenitore As Control, ByVal Ricorsivo As Boolean, ByVal Lista As List(Of Control)) As List(Of Control)
        If Lista Is Nothing Then Lista = New List(Of Control)
        For Each c As Control In Contenitore.Controls
            Lista.Add(c)
            If Ricorsivo Then getControl(c, True, Lista)
        Next
        Return Lista
    End Function

    ''' <summary>
    ''' Riquadri, etichette e caselle con un Tag prendono il testo dalla sezione Config del file
    ''' di lingua; gli altri controlli tengono il loro.
    ''' </summary>
    Friend Sub TraduciControlli(ByVal Contenitore As Control)
        For Each c As Control In getControl(Contenitore, True, Nothing)
            If c.Tag IsNot Nothing Then
                Select Case TypeName(c)
                    Case "GroupBox", "Label", "CheckBox"
                        c.Text = LS2(c, Nothing, "Config", Nothing)
                End Select
            End If
        Next
    End Sub

    ''' <summary>
    ''' Copia dell'immagine con il testo scritto in Posizione; come filigrana il testo ha
    ''' un'ombra ed è semitrasparente.
    ''' </summary>
    Friend Function CreateText(ByVal img As Image, ByVal Testo As String, ByVal Posizione As Point, ByVal Colore As Color, ByVal Carattere As Font, ByVal Water As Boolean) As Image
        Dim bmp As New Bitmap(img)
        If Testo Is Nothing OrElse Testo = "" Then Return bmp
        If Carattere Is Nothing Then Carattere = New Font("Verdana", 16, FontStyle.Bold)
        Dim gr As Graphics = Graphics.FromImage(bmp)
        If Water Then
            gr.DrawString(Testo, Carattere, New SolidBrush(Color.FromArgb(64, 0, 0, 0)), Posizione.X + 2, Posizione.Y + 2)
            Colore = Color.FromArgb(Math.Min(CInt(Colore.A), 128), Colore)
        End If
        gr.DrawString(Testo, Carattere, New SolidBrush(Colore), Posizione.X, Posizione.Y)
        gr.Dispose()
        Return bmp
    End Function

End Module
