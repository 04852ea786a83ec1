' Stores license values in an XML file in the ZallaFen subfolder of the user's local application
' data folder, and creates that file with empty fields the first time it is accessed. Callers pass
' logical names such as NLicenza or GUID, and ConvertiNomeNodo maps these to the element names
' actually stored. mLeggiDatoXml and mScriviDatoXml then search the children of every element
' whose tag matches the given parent name. Each call reloads the whole file from disk, and writes
' save it back. Errors are shown in a message box instead of being raised to the caller.
Imports System.IO
Imports System.Xml
Module basGestioneFileXMLLicenza

    ''' <summary>
    ''' File name shared by all three methods, always joined to the same folder path.
    ''' </summary>
    Dim NomeFileXML As String = "backupdi2017.xml"
    ''' <summary>
    ''' Tag of the element created under the root to hold the fields, so callers pass this value as
    ''' NomeNodoPadre.
    ''' </summary>
    Dim NomeElementoXML As String = "DI2017"

    'legge il Dato nel file xml della licenza
    Public Function mLeggiDatoXml(ByVal NomeNodoPadre As String, ByVal NomeNodo As String) As String
        Dim NodoPadre As XmlNode
        Dim UnNodo As XmlNode
        Dim XmlDoc As XmlDocument
        Dim i As Integer
        Dim ElencoNodi As XmlNodeList
        Dim Cartella As String = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\ZallaFen\"
        Dim Risultato As String = ""

        ' An unmapped name becomes "", and since no element has an empty name, the result then
        ' stays "".
        NomeNodo = ConvertiNomeNodo(NomeNodo)


        Try
            If File.Exists(Cartella & NomeFileXML) = False Then
                ' Creating the file first means a first read returns "" for each field instead of
                ' failing on Load.
                CreaFileXmlLicenza()
            End If

            XmlDoc = New XmlDocument()
            XmlDoc.Load(Cartella & NomeFileXML)
            ' The parent tag is matched case-sensitively, while the child match below ignores
            ' case. Exit For only leaves the inner loop, so if two DI2017 elements both hold
            ' Codbackup, the second one's text is returned.
            ElencoNodi = XmlDoc.GetElementsByTagName(NomeNodoPadre)
            For i = 0 To ElencoNodi.Count - 1
                NodoPadre = ElencoNodi.Item(i)
                For Each UnNodo In NodoPadre.ChildNodes
                    If UCase((UnNodo.Name)) = UCase(NomeNodo) Then
                        Risultato = UnNodo.InnerText
                        Exit For
                    End If
                Next
            Next
        Catch ex As Exception
            ' A failure such as malformed XML leaves Risultato as "" after the message is shown.
            MsgBox(ex.Message)
        End Try
        Return Risultato
    End Function

    Public Sub mScriviDatoXml(ByVal NomeNodoPadre As String, ByVal NomeNodo As String, ByVal Valore As String)
        Dim NodoPadre As XmlNode
        Dim UnNodo As XmlNode
        Dim XmlDoc As XmlDocument
        Dim Cartella As String
        Dim i As Integer
        Dim ElencoNodi As XmlNodeList
        Try

            ' With an unmapped name nothing matches, but the file is still saved unchanged.
            NomeNodo = ConvertiNomeNodo(NomeNodo)
            Cartella = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\ZallaFen\"

            If File.Exists(Cartella & NomeFileXML) = False Then
                CreaFileXmlLicenza()
            End If

            ' Checked again because CreaFileXmlLicenza returns without writing anything when the
            ' folder cannot be created.
            If File.Exists(Cartella & NomeFileXML) = False Then
                MsgBox("Impossibile trovare la cartella " & Cartella, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Controllo:")
                Exit Sub
            End If

            XmlDoc = New XmlDocument()
            XmlDoc.Load(Cartella & NomeFileXML)
            ElencoNodi = XmlDoc.GetElementsByTagName(NomeNodoPadre)
            For i = 0 To ElencoNodi.Count - 1
                NodoPadre = ElencoNodi.Item(i)
                For Each UnNodo In NodoPadre.ChildNodes
                    If UCase((UnNodo.Name)) = UCase(NomeNodo) Then
                        ' Only the first matching child of each parent is set, but this happens
                        ' under every matching parent.
                        UnNodo.InnerText = Valore
                        Exit For
                    End If
                Next
            Next
            XmlDoc.Save(Cartella & NomeFileXML)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Public Sub CreaFileXmlLicenza()
        Dim xmlDoc As New XmlDocument
        Dim nd As XmlNode = xmlDoc.CreateNode("element", NomeElementoXML, "")
        Dim Cartella As String = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\ZallaFen\"
        Dim Codbackup As XmlNode
        Dim Ripristino As XmlNode
        Dim Codripristino As XmlNode
        Dim RagSoc As XmlNode
        Dim Ultimoristino As XmlNode
        Dim Nristino As XmlNode
        Dim CodripristinoNullo As XmlNode


        ' A creation error is only reported, so the check that follows decides whether to
        ' continue.
        If Directory.Exists(Cartella) = False Then
            Try
                Directory.CreateDirectory(Cartella)
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
        If Directory.Exists(Cartella) = False Then
            MsgBox("Impossibile trovare la cartella " & Cartella, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Controllo:")
            Exit Sub
        End If

        'creo il file xml e gli inserisco il tag xml

        Dim XmlDeclaration = xmlDoc.CreateXmlDeclaration("1.0", "utf-8", "")
        Dim root = xmlDoc.CreateElement("ZallaFen")

        ' DocumentElement is still Nothing here, so the declaration is appended and becomes the
        ' first node, ahead of the root added next.
        xmlDoc.InsertBefore(XmlDeclaration, xmlDoc.DocumentElement)
        xmlDoc.AppendChild(root)

        Codbackup = xmlDoc.CreateElement("Codbackup")
        Codbackup.InnerText = ""
        Ripristino = xmlDoc.CreateElement("Ripristino")
        Ripristino.InnerText = ""
        Codripristino = xmlDoc.CreateElement("Codripristino")
        Codripristino.InnerText = ""
        RagSoc = xmlDoc.CreateElement("RS")
        RagSoc.InnerText = ""
        Ultimoristino = xmlDoc.CreateElement("Ultimoristino")
        Ultimoristino.InnerText = ""
        Nristino = xmlDoc.CreateElement("Nristino")
        Nristino.InnerText = ""
        CodripristinoNullo = xmlDoc.CreateElement("CodripristinoNullo")
        CodripristinoNullo.InnerText = ""


        'creao il DI2017
        root.AppendChild(nd)


        Codbackup = xmlDoc.CreateElement("Codbackup")
        Codbackup.InnerText = ""
        nd.AppendChild(Codbackup)
        Ripristino = xmlDoc.CreateElement("Ripristino")
        Ripristino.InnerText = ""
        nd.AppendChild(Ripristino)
        Codripristino = xmlDoc.CreateElement("Codripristino")
        Codripristino.InnerText = ""
        nd.AppendChild(Codripristino)
        RagSoc = xmlDoc.CreateElement("RS")
        RagSoc.InnerText = ""
        nd.AppendChild(RagSoc)
        Ultimoristino = xmlDoc.CreateElement("Ultimoristino")
        Ultimoristino.InnerText = ""
        nd.AppendChild(Ultimoristino)
        Nristino = xmlDoc.CreateElement("Nristino")
        Nristino.InnerText = ""
        nd.AppendChild(Nristino)

        CodripristinoNullo = xmlDoc.CreateElement("CodripristinoNullo")
        CodripristinoNullo.InnerText = ""
        nd.AppendChild(CodripristinoNullo)

        ' Overwrites any existing file, which is why callers invoke this only when the file is
        ' missing.
        xmlDoc.Save(Cartella & NomeFileXML)
    End Sub

    ''' <summary>
    ''' Case-sensitive mapping from logical names to stored element names. For example, "GUID" gives
    ''' "Ripristino", while "guid" or any unknown name gives "".
    ''' </summary>
    Public Function ConvertiNomeNodo(ByVal NomeNodo As String) As String
        ConvertiNomeNodo = ""
        Select Case NomeNodo
            Case "NLicenza" : ConvertiNomeNodo = "Codbackup"
            Case "GUID" : ConvertiNomeNodo = "Ripristino"
            Case "CodiceMacchina" : ConvertiNomeNodo = "Codripristino"
            Case "DataUltimoControllo" : ConvertiNomeNodo = "Ultimoristino"
            Case "ControlloN" : ConvertiNomeNodo = "Nristino"
            Case "RagSocLicenza" : ConvertiNomeNodo = "RS"
            Case "CodiceMacchinaNullo" : ConvertiNomeNodo = "CodripristinoNullo"
        End Select
    End Function
End Module
