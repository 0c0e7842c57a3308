Module Lingua

    ''' <summary>
    ''' Reads the entry from the Language setting's ".lng" file; each "§" becomes a line break, so
    ''' "Save§file" gives two lines.
    ''' </summary>
    Friend Function LS2(ByVal myObj As Control, Optional ByVal key As String = Nothing, Optional ByVal Section As String = Nothing, Optional ByVal def As String = Nothing) As String
        ' Get label from language
        Dim str1, Str2 As String
        Dim st1() As String
        Dim st2 As String
        Dim ii As Integer

        If Section Is Nothing Then
            ' Drops the first three characters of the form name, so shorter names throw.
            Section = myObj.FindForm.Name.Substring(3) ' frm
        End If

        If Section Is Nothing Then Section = "ScreenNet"
        If key Is Nothing Then key = myObj.Tag
        str1 = Nothing
        ' With no entry the control's current Text is used, split the same way.
        If def Is Nothing Then def = myObj.Text
        st2 = IniRead(Section, key, def, My.Settings.Language & ".lng")
        st1 = st2.Split("§"c)
        For ii = 0 To st1.Length - 1
            Str2 = st1(ii)
            If str1 IsNot Nothing Then str1 = str1 & Environment.NewLine
            str1 = str1 & Str2
        Next

        Return str1

    End Function
    ''' <summary>
    ''' Splits the entry on "|" into one string per item, then turns "§" into line breaks in each;
    ''' "A|B§C" gives "A" and "B", newline, "C".
    ''' </summary>
    Friend Function LS3(ByVal myObj As Control, Optional ByVal key As String = Nothing, Optional ByVal Section As String = Nothing, Optional ByVal def As String = Nothing) As String()

        ' Get label from language
        Dim st2 As String
        Dim st3() As String
        Dim ii As Integer
        Dim str1, str2 As String

        If Section Is Nothing Then
            Section = myObj.FindForm.Name.Substring(3) ' frm
        End If

        If Section Is Nothing Then Section = "ScreenNet"
        If key Is Nothing Then key = myObj.Tag
        If def Is Nothing Then def = myObj.Text


        st2 = IniRead(Section, key, def, My.Settings.Language & ".lng")
        st3 = st2.Split("|")
        For ii = LBound(st3) To UBound(st3)
            str1 = Nothing
            For Each str2 In st3(ii).Split("§"c)
                If str1 IsNot Nothing Then str1 = str1 & Environment.NewLine
                str1 = str1 & str2
            Next
            st3(ii) = str1
        Next
        Return st3
    End Function

End Module
