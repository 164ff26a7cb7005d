''' <summary>
''' Keeps the application's shared state: the lookup tables in _nomenclator, the settings in _setari
''' and the loaded document in _cpfile. ReadNomenclator loads the county, administrative unit,
''' locality and dictionary tables from XML files in the Data folder beside the executable, then
''' adds a person-type table built in code. CorrectAddress filters those administrative units by
''' SIRUTA, so ReadNomenclator must run first. GetSettings fills _setari from config.xml, creating
''' that file from defaults through SaveOptions when it is absent, and SaveOptions writes _setari
''' back. Delimiters move between memory and file as comma-separated character codes, converted by
''' SaveDelimitatori and PopulateDelimitatori.
''' </summary>
Public Module modMain
    Public _cpfile As CPXML
    Public _nomenclator As DataSet
    Public _setari As Setari
    Public Const areadecimals = 0
    Public Const coorddecimals = 3
    Public booExtentOK As Boolean = True
    ''' <summary>
    ''' Filled by GetSettings and written out by SaveOptions; NumarLucrare is stored in the file
    ''' under the same element name, and SerieLicenta is stored as SerieAutorizat.
    ''' </summary>
    Public Structure Setari
        Dim NumeAutorizat As String
        Dim SerieLicenta As String
        Dim NumarLucrare As Integer
        Dim Delimitatori() As String
        Dim ShowTips As String
        Dim VersionsFileFTPLocation As String
        Dim AutoUpdate As String
    End Structure

    ''' <summary>
    ''' Builds a new DataSet on every call, so any earlier table references held elsewhere keep
    ''' pointing at the old tables.
    ''' </summary>
    Public Sub ReadNomenclator()
        'functia de citire a nomenclatoarelor
        _nomenclator = New DataSet
        Dim tblJudet As New DataTable("County")
        Dim tblUA As New DataTable("AdministrativeUnit")
        Dim tblLoc As New DataTable("Locality")
        Dim tblDict As New DataTable("Dictionary")
        Dim tblPersType As DataTable 'tipul persoanei: fizica sau juridica

        Dim xtr As Xml.XmlReader
        ' The schema is read first so that column types can be changed before any rows load; an
        ' XmlReader is forward-only, so the file is opened a second time for the data.
        xtr = System.Xml.XmlReader.Create(Application.StartupPath & "\Data\County.xml")
        tblJudet.ReadXmlSchema(xtr)
        xtr.Close()
        ' Setting Int32 here makes the rows hold integers, so filters such as "SIRUTA=123" compare
        ' numbers rather than text.
        tblJudet.Columns("SIRUTA").DataType = System.Type.GetType("System.Int32")
        tblJudet.Columns("COUNTYID").DataType = System.Type.GetType("System.Int32")
        xtr = System.Xml.XmlReader.Create(Application.StartupPath & "\Data\County.xml")
        tblJudet.ReadXml(xtr)
        xtr.Close()

        ' Administrativeunit.xml is preferred and Admin.xml is the fallback; the same test is
        ' repeated before the data pass, so both passes read the same file.
        If System.IO.File.Exists(Application.StartupPath & "\Data\Administrativeunit.xml") Then
            xtr = System.Xml.XmlReader.Create(Application.StartupPath & "\Data\Administrativeunit.xml")
        Else
            xtr = System.Xml.XmlReader.Create(Application.StartupPath & "\Data\Admin.xml")
        End If
        tblUA.ReadXmlSchema(xtr)
        xtr.Close()
        tblUA.Columns("SIRUTA").DataType = System.Type.GetType("System.Int32")
        tblUA.Columns("ADMINISTRATIVEUNITID").DataType = System.Type.GetType("System.Int32")
        tblUA.Columns("COUNTYID").DataType = System.Type.GetType("System.Int32")

        If System.IO.File.Exists(Application.StartupPath & "\Data\Administrativeunit.xml") Then
            xtr = System.Xml.XmlReader.Create(Application.StartupPath & "\Data\Administrativeunit.xml")
        Else
            xtr = System.Xml.XmlReader.Create(Application.StartupPath & "\Data\Admin.xml")
        End If
        tblUA.ReadXml(xtr)
        xtr.Close()

        xtr = System.Xml.XmlReader.Create(Application.StartupPath & "\Data\Locality.xml")
        tblLoc.ReadXmlSchema(xtr)
        xtr.Close()
        tblLoc.Columns("SIRUTA").DataType = System.Type.GetType("System.Int32")
        tblLoc.Columns("LOCALITYID").DataType = System.Type.GetType("System.Int32")
        tblLoc.Columns("ADMINISTRATIVEUNITID").DataType = System.Type.GetType("System.Int32")
        xtr = System.Xml.XmlReader.Create(Application.StartupPath & "\Data\Locality.xml")
        tblLoc.ReadXml(xtr)
        xtr.Close()

        ' Dictionary keeps the column types from its own schema, which ReadMDBtoXML writes into
        ' the file.
        xtr = System.Xml.XmlReader.Create(Application.StartupPath & "\Data\Dictionary.xml")
        tblDict.ReadXmlSchema(xtr)
        xtr.Close()
        xtr = System.Xml.XmlReader.Create(Application.StartupPath & "\Data\Dictionary.xml")
        tblDict.ReadXml(xtr)
        xtr.Close()
        'intializarea dataseturilor
        _nomenclator.Tables.Add(tblJudet)
        _nomenclator.Tables.Add(tblUA)
        _nomenclator.Tables.Add(tblLoc)
        _nomenclator.Tables.Add(tblDict)

        'populam datasetul
        Dim tipText As Type = GetType(System.String)
        Dim tipBool As Type = GetType(System.Boolean)
        'tabel care spune daca persoana e fizica sau juridica
        tblPersType = New DataTable("Persontype")
        With tblPersType
            Dim colDenumire As DataColumn = New DataColumn("Denumire", tipText)
            Dim colValoare As DataColumn = New DataColumn("Valoare", tipBool)
            .Columns.Add(colDenumire)
            .Columns.Add(colValoare)
            'setez randurile
            Dim newRow As DataRow
            newRow = tblPersType.NewRow
            newRow(0) = "Fizica"
            newRow(1) = True
            tblPersType.Rows.Add(newRow)
            newRow = tblPersType.NewRow
            newRow(0) = "Juridica"
            newRow(1) = False
            tblPersType.Rows.Add(newRow)

            _nomenclator.Tables.Add(tblPersType)
        End With


    End Sub

    ''' <summary>
    ''' Writes every _setari field to config.xml as child elements of a GenerareCP root; the element
    ''' names must match the ones GetSettings looks for.
    ''' </summary>
    Public Sub SaveOptions()
        Dim xml As New Xml.XmlDocument()
        Dim nod As Xml.XmlElement
        Dim xmldecl As Xml.XmlDeclaration
        'se creeaza un fisier xml de configurararea aplicatiei 
        xmldecl = xml.CreateXmlDeclaration("1.0", "UTF-8", "yes")
        xml.AppendChild(xmldecl)

        Dim xmlelem As Xml.XmlElement

        xmlelem = xml.CreateElement("GenerareCP")
        nod = xml.CreateElement("NumeAutorizat")
        nod.InnerText = _setari.NumeAutorizat
        xmlelem.AppendChild(nod)
        nod = xml.CreateElement("SerieAutorizat")
        nod.InnerText = _setari.SerieLicenta
        xmlelem.AppendChild(nod)
        nod = xml.CreateElement("NumarLucrare")
        ' NumarLucrare is an Integer and is turned into text by implicit conversion when it is
        ' assigned to InnerText.
        nod.InnerText = _setari.NumarLucrare
        xmlelem.AppendChild(nod)
        nod = xml.CreateElement("Delimitatori")
        ' Stores the delimiters as codes rather than as raw characters, so whitespace delimiters
        ' survive in the element text.
        nod.InnerText = SaveDelimitatori()
        xmlelem.AppendChild(nod)
        nod = xml.CreateElement("ShowTips")
        nod.InnerText = _setari.ShowTips
        xmlelem.AppendChild(nod)
        xml.AppendChild(xmlelem)
        nod = xml.CreateElement("VersionsFileFTPLocation")
        nod.InnerText = _setari.VersionsFileFTPLocation
        xmlelem.AppendChild(nod)
        xml.AppendChild(xmlelem)
        nod = xml.CreateElement("AutoUpdate")
        nod.InnerText = _setari.AutoUpdate
        xmlelem.AppendChild(nod)
        xml.AppendChild(xmlelem)
        If System.IO.File.Exists(Application.StartupPath & "\config.xml") Then
            ' Setting the attributes to Archive alone replaces all existing attributes, which
            ' clears the read-only flag so that the writer can overwrite the file.
            If New System.IO.FileInfo(Application.StartupPath & "\config.xml").IsReadOnly Then
                System.IO.File.SetAttributes(Application.StartupPath & "\config.xml", System.IO.FileAttributes.Archive)
            End If
        End If
        Dim xtw As Xml.XmlTextWriter
        xtw = New Xml.XmlTextWriter(Application.StartupPath & "\config.xml", System.Text.Encoding.UTF8)
        xml.WriteTo(xtw)
        xtw.Close()

    End Sub
    ''' <summary>
    ''' Switching to en-US first makes the later IsNumeric and CInt calls, and any number formatting
    ''' in the program, follow that culture.
    ''' </summary>
    Public Sub GetSettings()

        My.Application.ChangeCulture("en-US")

        If Not System.IO.File.Exists(Application.StartupPath & "\config.xml") Then
            'fisierul de configurare lipseste, folosim setarile default 
            'default pentru cititor
            Call PopulateDelimitatori("32,32&32,32&32&32,9,35,124,58,59,115") 'setarile by default (in caz ca nu exista fisier .config)
            SaveOptions()
            GetSettings()
            Exit Sub
        End If

        ' =========================================================================
        ' read options from config.xml
        ' =========================================================================
        Dim xtr As Xml.XmlTextReader
        ' Holds the last recognised element; unrecognised elements leave it unchanged, so a text
        ' node is credited to the most recent known element.
        Dim intPosition As Integer = -1
        Dim strNumeAutorizat, strSerieAutorizat, strNumarLucrare, strDelimitatori, strShowTips, strAutoUpdate, strVersionsFileFTPLocation As String
        strNumeAutorizat = ""
        strSerieAutorizat = ""
        strNumarLucrare = ""
        strDelimitatori = ""
        ' An empty element produces no Text node, so ShowTips and AutoUpdate keep "1" and the
        ' other fields keep "" when the file has no value for them.
        strShowTips = "1"
        strAutoUpdate = "1"
        strVersionsFileFTPLocation = ""

        xtr = New Xml.XmlTextReader(Application.StartupPath & "\config.xml")
        ' With no resolver, the reader does not fetch external resources such as DTDs that are
        ' referenced from the file.
        xtr.XmlResolver = Nothing

        Try
            While xtr.Read
                Select Case xtr.NodeType
                    Case Xml.XmlNodeType.Element
                        If xtr.Name = "NumeAutorizat" Then
                            intPosition = 0
                        ElseIf xtr.Name = "SerieAutorizat" Then
                            intPosition = 1
                        ElseIf xtr.Name = "NumarLucrare" Then
                            intPosition = 2
                        ElseIf xtr.Name = "Delimitatori" Then
                            intPosition = 3
                        ElseIf xtr.Name = "ShowTips" Then
                            intPosition = 4
                        ElseIf xtr.Name = "VersionsFileFTPLocation" Then
                            intPosition = 5
                        ElseIf xtr.Name = "AutoUpdate" Then
                            intPosition = 6
                        End If

                    Case Xml.XmlNodeType.Text
                        If intPosition = 0 Then
                            strNumeAutorizat = xtr.Value
                        ElseIf intPosition = 1 Then
                            strSerieAutorizat = xtr.Value
                        ElseIf intPosition = 2 Then
                            strNumarLucrare = xtr.Value
                        ElseIf intPosition = 3 Then
                            strDelimitatori = xtr.Value
                        ElseIf intPosition = 4 Then
                            strShowTips = xtr.Value
                        ElseIf intPosition = 5 Then
                            strVersionsFileFTPLocation = xtr.Value
                        ElseIf intPosition = 6 Then
                            strAutoUpdate = xtr.Value
                        End If
                End Select
            End While
        Finally
            If Not xtr Is Nothing Then
                xtr.Close()
            End If
        End Try
        _setari.NumeAutorizat = strNumeAutorizat
        _setari.SerieLicenta = strSerieAutorizat
        ' A non-numeric or empty work number leaves _setari.NumarLucrare at its previous value,
        ' which is 0 on the first load.
        If IsNumeric(strNumarLucrare) Then
            _setari.NumarLucrare = CInt(strNumarLucrare)
        End If
        _setari.ShowTips = strShowTips
        _setari.VersionsFileFTPLocation = strVersionsFileFTPLocation
        _setari.AutoUpdate = strAutoUpdate
        Call PopulateDelimitatori(strDelimitatori)
        ' =========================================================================
    End Sub

    ''' <summary>
    ''' Inverse of PopulateDelimitatori: a one-character delimiter becomes its Asc code, a longer
    ''' one becomes its codes joined by "&amp;", and items are joined by ",". For example, "ab" and
    ''' "c" give "97&amp;98,99".
    ''' </summary>
    Public Function SaveDelimitatori() As String
        Dim strDelimitatori As String = ""
        Dim I As Integer
        Dim j As Integer
        Dim strDelim As String
        For I = 0 To _setari.Delimitatori.Length - 1
            strDelim = _setari.Delimitatori(I)
            If Len(strDelim) > 1 Then
                ' A literal {TAB} entry, matched without regard to case, is written as the single
                ' code 9 rather than as the codes of its five characters.
                If UCase(strDelim) = "{TAB}" Then
                    strDelimitatori = strDelimitatori & 9
                Else
                    For j = 0 To strDelim.Length - 1
                        strDelimitatori = strDelimitatori & Asc(strDelim(j))
                        If j <> strDelim.Length - 1 Then
                            strDelimitatori = strDelimitatori & "&"
                        End If
                    Next
                End If
            Else
                ' Only non-empty strings are expected here, because Asc needs at least one
                ' character.
                strDelimitatori = strDelimitatori & Asc(strDelim)
            End If
            If I <> _setari.Delimitatori.Length - 1 Then
                strDelimitatori = strDelimitatori & ","
            End If
        Next
        SaveDelimitatori = strDelimitatori
    End Function

    ''' <summary>
    ''' Each comma-separated item becomes one delimiter, and "32&amp;32" becomes a two-character
    ''' delimiter. Every code goes through CInt and Chr, so each item must be an integer. An empty
    ''' list gives no delimiter.
    ''' </summary>
    Private Sub PopulateDelimitatori(ByVal delimitatori As String)
        Dim dels() As String = Split(delimitatori, ",")
        ' Split on an empty string returns one empty item, which CInt could not convert, so the
        ' list is replaced by an empty array.
        If delimitatori = "" Then dels = New String() {}
        ' With no items this resizes to bound -1, giving an empty array rather than Nothing, so
        ' SaveDelimitatori's loop over Length still works.
        ReDim _setari.Delimitatori(dels.Length - 1)
        Dim I As Integer
        Dim strDel As String
        For I = 0 To dels.Length - 1
            strDel = ""
            If Split(dels(I), "&").Length > 1 Then
                Dim J As Integer
                For J = 0 To Split(dels(I), "&").Length - 1
                    strDel = strDel & Chr(CInt(Split(dels(I), "&")(J)))
                Next
                _setari.Delimitatori(I) = strDel
            Else
                ' Code 9 is stored as vbTab; SaveDelimitatori writes the tab back as 9, so the
                ' value round-trips.
                If dels(I) = "9" Then
                    strDel = vbTab
                Else
                    strDel = Chr(CInt(dels(I)))
                End If
                _setari.Delimitatori(I) = strDel
            End If
        Next
    End Sub


    ''' <summary>
    ''' Copies the Dictionary table from the Access database through the Jet OLE DB provider; Fill
    ''' opens and closes the connection itself.
    ''' </summary>
    Public Sub ReadMDBtoXML()

        Dim strDB As String
        strDB = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Application.StartupPath & "\Data\db1.mdb"
        Dim cnDB = New System.Data.OleDb.OleDbConnection(strDB)
        Dim cmd = New System.Data.OleDb.OleDbCommand("SELECT * FROM Dictionary", cnDB)

        Dim daDict = New System.Data.OleDb.OleDbDataAdapter(cmd)
        Dim tblDict As New DataTable
        daDict.Fill(tblDict)
        tblDict.TableName = "Dictionary"

        ' WriteSchema embeds the schema in the file, and ReadNomenclator relies on it when it
        ' calls ReadXmlSchema on Dictionary.xml.
        tblDict.WriteXml(Application.StartupPath & "\Data\Dictionary.xml", XmlWriteMode.WriteSchema)


    End Sub

    ''' <summary>
    ''' Changes only the NumarLucrare node in config.xml and leaves _setari.NumarLucrare unchanged
    ''' in memory; it expects the file and node that SaveOptions writes.
    ''' </summary>
    Public Sub incrementeazaNrLucrare()
        'citesc config.xml
        Dim configFile As New Xml.XmlDocument()
        configFile.XmlResolver = Nothing

        configFile.Load(Application.StartupPath & "\config.xml")
        Dim nod As Xml.XmlNode
        nod = configFile.SelectSingleNode("GenerareCP/NumarLucrare")
        ' The stored value is the counter on frmMain plus one; for example, a counter of 4 saves
        ' 5.
        nod.InnerText = frmMain.intFisierCounter + 1
        If New System.IO.FileInfo(Application.StartupPath & "\config.xml").IsReadOnly Then
            System.IO.File.SetAttributes(Application.StartupPath & "\config.xml", System.IO.FileAttributes.Archive)
        End If
        configFile.Save(Application.StartupPath & "\config.xml")

    End Sub

    Public Sub CorrectAddress()
        ' Needs both _cpfile and _nomenclator to be loaded before it is called.
        For Each add As CPXML.AddressRow In _cpfile.Address
            ' Rows whose SIRUTA is null or empty are skipped, so a filter is never built with a
            ' missing value.
            If Not add.IsSIRUTANull AndAlso add.SIRUTA <> "" Then
                ' SIRUTA is joined directly into the filter text, so it must be numeric text that
                ' can be compared with the Int32 column; when a row matches, that code is also
                ' copied into SIRSUP.
                If _nomenclator.Tables("Administrativeunit").Select("SIRUTA=" & add.SIRUTA).Length > 0 Then
                    add.SIRSUP = add.SIRUTA
                End If
            End If
        Next
    End Sub

End Module
