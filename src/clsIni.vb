''' <summary>
''' File INI in testo semplice: righe [Sezione] e Chiave=Valore; sezioni e chiavi senza
''' distinzione tra maiuscole e minuscole.
''' </summary>
Public Class clsIni

    ''' <summary>
    ''' Each line is trimmed, and every section header sets inSezione. The first key that matches in
    ''' any section with that name wins, and its value starts after the first "=". For example,
    ''' "a=b=c" read as key a gives "b=c". Predefinito is returned when the file, section or key is
    ''' missing.
    ''' </summary>
    Public Shared Function Read(ByVal NomeFile As String, ByVal Sezione As String, ByVal Chiave As String, ByVal Predefinito As String) As String
        If Not IO.File.Exists(NomeFile) Then Return Predefinito
        Dim inSezione As Boolean = False
        For Each riga As String In IO.File.ReadAllLines(NomeFile)
            riga = riga.Trim
            If riga.StartsWith("[") AndAlso riga.EndsWith("]") Then
                ' The header text is trimmed before the case-insensitive compare, so "[ Foo ]"
                ' matches section "foo".
                inSezione = String.Equals(riga.Substring(1, riga.Length - 2).Trim, Sezione, StringComparison.OrdinalIgnoreCase)
            ElseIf inSezione AndAlso riga.Contains("=") Then
                Dim p As Integer = riga.IndexOf("="c)
                If String.Equals(riga.Substring(0, p).Trim, Chiave, StringComparison.OrdinalIgnoreCase) Then Return riga.Substring(p + 1).Trim
            End If
        Next
        Return Predefinito
    End Function

    ''' <summary>
    ''' Scrive la chiave, creando il file e la sezione se mancano.
    ''' </summary>
    Public Shared Sub Write(ByVal NomeFile As String, ByVal Sezione As String, ByVal Chiave As String, ByVal Valore As String)
        Dim righe As New List(Of String)
        If IO.File.Exists(NomeFile) Then righe.AddRange(IO.File.ReadAllLines(NomeFile))
        Dim inizio As Integer = -1
        ' fine defaults to the end of the file, where a key is added when its section is the last
        ' one.
        Dim fine As Integer = righe.Count
        For i As Integer = 0 To righe.Count - 1
            Dim riga As String = righe(i).Trim
            If riga.StartsWith("[") AndAlso riga.EndsWith("]") Then
                ' A header after the matched section closes it, so only the first section with
                ' this name is searched.
                If inizio >= 0 Then fine = i : Exit For
                If String.Equals(riga.Substring(1, riga.Length - 2).Trim, Sezione, StringComparison.OrdinalIgnoreCase) Then inizio = i
            ElseIf inizio >= 0 AndAlso riga.Contains("=") AndAlso String.Equals(riga.Substring(0, riga.IndexOf("="c)).Trim, Chiave, StringComparison.OrdinalIgnoreCase) Then
                ' The whole line is rewritten, so the key takes the casing passed in and loses the
                ' old spacing.
                righe(i) = Chiave & "=" & Valore
                IO.File.WriteAllLines(NomeFile, righe)
                Exit Sub
            End If
        Next
        If inizio < 0 Then
            righe.Add("[" & Sezione & "]")
            fine = righe.Count
        End If
        ' Example: for lines "[A]", "x=1", "[B]", writing y in A gives inizio 0 and fine 2, so
        ' "y=…" goes just before "[B]".
        righe.Insert(fine, Chiave & "=" & Valore)
        IO.File.WriteAllLines(NomeFile, righe)
    End Sub

End Class
