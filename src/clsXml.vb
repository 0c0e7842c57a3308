''' <summary>
''' Reads, appends to and deletes elements in XML files, each method loading a fresh XmlDocument
''' with external resolution turned off and showing any exception in a message box instead of
''' rethrowing it. The two editing methods take the file name without its extension, save the edited
''' document as a sibling ending in "2.xml", then copy that over the ".xml" original.
''' </summary>
Public Class clsXml

    ''' <summary>
    ''' The matching node list is returned through ByRef, so if loading fails the caller's variable
    ''' keeps its previous value.
    ''' </summary>
    Public Sub LeggiNodoXml(ByRef xmlNodo As System.Xml.XmlNodeList, ByVal StrNomeFile As String, ByVal StrNodoDaLeggere As String)
        Try
            Dim Doc As New System.Xml.XmlDocument
            Dim Reader As New System.Xml.XmlTextReader(StrNomeFile)
            Reader.WhitespaceHandling = System.Xml.WhitespaceHandling.None
            Reader.XmlResolver = Nothing
            Doc.Load(Reader)
            ' GetElementsByTagName matches elements by name at any depth, in document order.
            xmlNodo = Doc.GetElementsByTagName(StrNodoDaLeggere)
            Reader.Close()
            Reader = Nothing
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Public Sub InserisciNodoXml(ByVal StrNuovoValore As String, ByVal StrNomeFile As String, ByVal StrNodo As String, ByVal StrRadice As String)
        Try
            Dim NewXmlChild As Xml.XmlElement
            Dim Doc As New Xml.XmlDocument
            Doc.XmlResolver = Nothing
            Doc.Load(StrNomeFile + ".xml")
            Dim Nodes As Xml.XmlNodeList = Doc.GetElementsByTagName(StrRadice)
            NewXmlChild = Doc.CreateElement(StrNodo)
            Dim TextNode As Xml.XmlText = Doc.CreateTextNode(StrNuovoValore)
            NewXmlChild.AppendChild(TextNode)
            ' Only the first element named StrRadice gets the new child; if there is none,
            ' Nodes(0) throws and the message box appears.
            Nodes(0).AppendChild(NewXmlChild)
            Doc.Save(StrNomeFile + "2.xml")
            System.IO.File.Copy(StrNomeFile + "2.xml", StrNomeFile + ".xml", True)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Public Sub EliminaNodoXml(ByVal IntPosizione As Integer, ByVal StrNomeFile As String, ByVal StrNodoDaEliminare As String, ByVal StrRadice As String)
        Try
            Dim Doc As New System.Xml.XmlDocument()
            Doc.XmlResolver = Nothing
            Doc.Load(StrNomeFile + ".xml")
            Dim Nodes As Xml.XmlNodeList = Doc.GetElementsByTagName(StrNodoDaEliminare)
            Dim Radice As Xml.XmlNodeList = Doc.GetElementsByTagName(StrRadice)
            ' IntPosizione is a zero-based index over every element with that name, and
            ' RemoveChild succeeds only when that element is a direct child of the first root
            ' match.
            Radice(0).RemoveChild(Nodes(IntPosizione))
            Doc.Save(StrNomeFile + "2.xml")
            System.IO.File.Copy(StrNomeFile + "2.xml", StrNomeFile + ".xml", True)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
