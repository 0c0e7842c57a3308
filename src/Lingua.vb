''' <summary>
''' Looks up display text for a control in a per-language .lng file and turns § markers into line
''' breaks; LS2 returns one string and LS3 splits on | into an array of strings. When they are
''' omitted, both take the section from the form's name, the key from the control's Tag and the
''' default from its Text.
''' </summary>
Module Lingua

    Friend Function LS2(ByVal myObj As Control, Optional ByVal key As String = Nothing, Optional ByVal Section As String = Nothing, Optional ByVal def As String = Nothing) As String
        ' Get label from language
        Dim testo, riga As String
        Dim righe() As String
        Dim valore As String
        Dim i As Integer

        If Section Is Nothing Then
            ' Form names are expected to start with a three-letter prefix that is dropped, so a
            ' form named frmMain reads section Main.
            Section = myObj.FindForm.Name.Substring(3) ' frm
        End If

        If Section Is Nothing Then Section = "ScreenNet"
        If key Is Nothing Then key = myObj.Tag
        testo = Nothing
        If def Is Nothing Then def = myObj.Text
        valore = IniRead(Section, key, def, My.Settings.Language & ".lng")
        ' Each § in the stored text becomes a line break, so "Save§file" returns two lines.
        righe = valore.Split("§"c)
        For i = 0 To righe.Length - 1
            riga = righe(i)
            If testo IsNot Nothing Then testo = testo & Environment.NewLine
            testo = testo & riga
        Next

        Return testo

    End Function
    Friend Function LS3(ByVal myObj As Control, Optional ByVal key As String = Nothing, Optional ByVal Section As String = Nothing, Optional ByVal def As String = Nothing) As String()

        ' Get label from language
        Dim valore As String
        Dim voci() As String
        Dim i As Integer
        Dim testo, riga As String

        If Section Is Nothing Then
            Section = myObj.FindForm.Name.Substring(3) ' frm
        End If

        If Section Is Nothing Then Section = "ScreenNet"
        If key Is Nothing Then key = myObj.Tag
        If def Is Nothing Then def = myObj.Text


        valore = IniRead(Section, key, def, My.Settings.Language & ".lng")
        ' | separates entries, so "Yes|No§way" yields {"Yes", "No" + newline + "way"}.
        voci = valore.Split("|")
        For i = LBound(voci) To UBound(voci)
            testo = Nothing
            For Each riga In voci(i).Split("§"c)
                If testo IsNot Nothing Then testo = testo & Environment.NewLine
                testo = testo & riga
            Next
            voci(i) = testo
        Next
        Return voci
    End Function

End Module
