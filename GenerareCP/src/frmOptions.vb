' Loads the settings in config.xml, which sits next to the executable, into this form and lets the
' user edit them, including a list of delimiters, then writes them all back. Load reads the file
' in order: each recognised element name sets a tag, and the next text node is stored in the field
' for that tag. Delimiters are kept in the file as comma-separated character codes, and a
' multi-character delimiter joins its codes with "&". PopulateDelimitatori turns these codes into
' quoted list entries, and SaveOptions turns the entries back into codes while also copying the
' values into _setari and frmMain. GetElement reads a single element without opening the form.
Imports System.IO
Imports System.Xml
Public Class frmOptions
    Private _numeautorizat As String = ""
    Private _serieautorizat As String = ""
    Private _numarlucrare As String = ""
    Private _delimitatori As String = ""
    ''' <summary>
    ''' Defaults of "1" remain when config.xml has no ShowTips or AutoUpdate text.
    ''' </summary>
    Private _showtips As String = "1"
    Private _autoupdate As String = "1"
    Private _versionsFileFTPLocation As String = ""
    Private Sub frmOptions_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim xtr As XmlTextReader = New XmlTextReader(Application.StartupPath & "\config.xml")
        ' With no resolver, DTDs or external entities named in the file are not fetched.
        xtr.XmlResolver = Nothing
        ' -1 means no recognised element has been seen yet. Tag is never reset, so text inside an
        ' unrecognised element that follows a known one overwrites that known field.
        Dim tag As Integer = -1
        Try
            Do While (xtr.Read())
                Select Case xtr.NodeType
                    Case XmlNodeType.Element
                        If xtr.Name = "NumeAutorizat" Then
                            tag = 0
                        ElseIf xtr.Name = "SerieAutorizat" Then
                            tag = 1
                        ElseIf xtr.Name = "NumarLucrare" Then
                            tag = 2
                        ElseIf xtr.Name = "Delimitatori" Then
                            tag = 3
                        ElseIf xtr.Name = "ShowTips" Then
                            tag = 4
                        ElseIf xtr.Name = "VersionsFileFTPLocation" Then
                            tag = 5
                        ElseIf xtr.Name = "AutoUpdate" Then
                            tag = 6
                        End If
                    ' An empty element produces no text node, so its field keeps its default.
                    Case XmlNodeType.Text
                        If tag = 0 Then
                            _numeautorizat = xtr.Value
                        ElseIf tag = 1 Then
                            _serieautorizat = xtr.Value
                        ElseIf tag = 2 Then
                            _numarlucrare = xtr.Value
                        ElseIf tag = 3 Then
                            _delimitatori = xtr.Value
                        ElseIf tag = 4 Then
                            _showtips = xtr.Value
                        ElseIf tag = 5 Then
                            _versionsFileFTPLocation = xtr.Value
                        ElseIf tag = 6 Then
                            _autoupdate = xtr.Value
                        End If
                End Select
            Loop
        Finally
            If Not (xtr Is Nothing) Then
                xtr.Close()
            End If
        End Try

        txtLicensedName.Text = _numeautorizat
        txtLicenseNumber.Text = _serieautorizat
        txtWorkNumber.Text = _numarlucrare
        txtupdateurl.Text = _versionsFileFTPLocation
        PopulateDelimitatori(_delimitatori)
    End Sub
    Private Sub PopulateDelimitatori(ByVal delimitatori As String)
        ' For "44,9,13&10" the entries become "','", "'{Tab}'" and a quoted CR+LF pair. Empty
        ' pieces, such as those from an empty string or a trailing comma, are skipped. A
        ' non-numeric code makes Chr's argument conversion throw.
        Dim coduri() As String = Split(delimitatori, ",", , CompareMethod.Binary)
        lstDelimiters.Items.Clear()

        Dim afisat As String
        For i As Integer = 0 To coduri.Length - 1
            If coduri(i) = "" Then Continue For
            afisat = "'"
            If Split(coduri(i), "&").Length > 1 Then
                For j As Integer = 0 To Split(coduri(i), "&").Length - 1
                    afisat += Chr(Split(coduri(i), "&")(j))
                Next
                afisat += "'"
            Else
                ' A lone code 9 is shown as a placeholder, because a raw tab would be invisible in
                ' the list.
                If coduri(i) = "9" Then
                    afisat += "{Tab}" & "'"
                Else
                    afisat += Chr(coduri(i)) & "'"
                End If
            End If
            lstDelimiters.Items.Add(afisat)
        Next
    End Sub
    Public Sub SaveOptions()
        Dim _docnew As XmlDocument = New XmlDocument()
        Dim xmlnode As XmlElement
        Dim strDelimitatori As String
        Dim delimitator As String

        Dim xmldeclaration As XmlDeclaration
        xmldeclaration = _docnew.CreateXmlDeclaration("1.0", "UTF-8", "yes")


        _docnew.AppendChild(xmldeclaration)

        Dim root As XmlElement = _docnew.CreateElement("GenerareCP")
        xmlnode = _docnew.CreateElement("NumeAutorizat")
        xmlnode.InnerText = txtLicensedName.Text
        _setari.NumeAutorizat = txtLicensedName.Text
        root.AppendChild(xmlnode)

        xmlnode = _docnew.CreateElement("SerieAutorizat")
        xmlnode.InnerText = txtLicenseNumber.Text
        _setari.SerieLicenta = txtLicenseNumber.Text
        root.AppendChild(xmlnode)

        xmlnode = _docnew.CreateElement("NumarLucrare")
        xmlnode.InnerText = txtWorkNumber.Text
        root.AppendChild(xmlnode)
        ' CInt throws on non-numeric text, which is why cmdOk_Click runs IsNumeric before calling
        ' this.
        _setari.NumarLucrare = CInt(txtWorkNumber.Text)
        frmMain.intFisierCounter = txtWorkNumber.Text


        xmlnode = _docnew.CreateElement("Delimitatori")
        strDelimitatori = ""
        For i As Integer = 0 To lstDelimiters.Items.Count - 1
            ' These two steps strip the surrounding quotes. "';'" gives ";", saved as 59, "'ab'"
            ' is saved as "97&98", and "'{TAB}'" or "'{Tab}'" is saved as 9.
            delimitator = Strings.Left(lstDelimiters.Items(i), lstDelimiters.Items(i).ToString.Length - 1)
            delimitator = Strings.Right(delimitator, delimitator.Length - 1)
            If Len(delimitator) > 1 Then
                If UCase(delimitator) = "{TAB}" Then
                    strDelimitatori = strDelimitatori & 9
                Else
                    For j As Integer = 0 To delimitator.Length - 1
                        strDelimitatori = strDelimitatori & Asc(delimitator(j))
                        If Not j = delimitator.Length - 1 Then
                            strDelimitatori = strDelimitatori & "&"
                        End If
                    Next
                End If
            Else
                strDelimitatori = strDelimitatori & Asc(delimitator)
            End If

            ' A comma goes only between entries, matching the split in PopulateDelimitatori, which
            ' would skip an empty trailing piece anyway.
            If Not i = lstDelimiters.Items.Count - 1 Then
                strDelimitatori = strDelimitatori & ","
            End If
        Next

        xmlnode.InnerText = strDelimitatori
        root.AppendChild(xmlnode)

        xmlnode = _docnew.CreateElement("ShowTips")
        xmlnode.InnerText = _showtips
        _setari.ShowTips = _showtips
        root.AppendChild(xmlnode)
        ' Root is appended before the next two elements are added. Appending a node that is
        ' already in the tree moves it, so each repeated call still leaves a single root.
        _docnew.AppendChild(root)

        xmlnode = _docnew.CreateElement("VersionsFileFTPLocation")
        _setari.VersionsFileFTPLocation = txtupdateurl.Text
        xmlnode.InnerText = _setari.VersionsFileFTPLocation
        root.AppendChild(xmlnode)
        _docnew.AppendChild(root)

        xmlnode = _docnew.CreateElement("AutoUpdate")
        ' The saved value comes from _setari, not from the _autoupdate field read at load.
        xmlnode.InnerText = _setari.AutoUpdate
        root.AppendChild(xmlnode)
        _docnew.AppendChild(root)

        ' Replacing all attributes with Archive clears the read-only flag, so the writer below can
        ' overwrite the file.
        If New IO.FileInfo(Application.StartupPath & "\config.xml").IsReadOnly Then
            IO.File.SetAttributes(Application.StartupPath & "\config.xml", IO.FileAttributes.Archive)
        End If


        ' No formatting is set on the writer, so the XML is written without indentation.
        Dim writer As New XmlTextWriter(Application.StartupPath & "\config.xml", System.Text.Encoding.UTF8)
        _docnew.WriteTo(writer)
        writer.Close()
    End Sub

    Private Sub cmdAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        If Not txtDelimiter.Text = "" Then
            ' Duplicates are matched on the quoted text exactly as it appears in the list, and a
            ' tab is matched against its placeholder.
            If lstDelimiters.Items.IndexOf("'" & txtDelimiter.Text & "'") >= 0 OrElse (txtDelimiter.Text = vbTab AndAlso (lstDelimiters.Items.IndexOf("'{TAB}'") >= 0 OrElse lstDelimiters.Items.IndexOf("'{Tab}'") >= 0)) Then
                MsgBox("Delimitatorul exita in lista!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Setari delimitatori")
            Else
                ' A tab gets the upper-case placeholder, which SaveOptions maps back to code 9.
                If txtDelimiter.Text = vbTab Then
                    lstDelimiters.Items.Add("'" & "{TAB}" & "'")
                Else
                    lstDelimiters.Items.Add("'" & txtDelimiter.Text & "'")
                End If
                txtDelimiter.Text = ""
            End If
        Else
            MsgBox("Nu ati precizat delimitatorul.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Setari delimitatori")
        End If
    End Sub

    Private Sub cmdOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOk.Click
        ' Saving happens only when the name and series are filled in and the work number is
        ' numeric. Otherwise the form stays open with the edits intact.
        If txtLicensedName.Text = "" Or txtLicenseNumber.Text = "" Then
            MsgBox("Pentru a putea continua in procesarea fisierelor cp, va rugam completati numele si seria autorizatului!", MsgBoxStyle.Exclamation + MsgBoxStyle.DefaultButton1)
        ElseIf Not IsNumeric(txtWorkNumber.Text) Then
            MsgBox("Valoarea introdusa nu este numerica.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Numar lucrare")
        Else
            SaveOptions()
            Me.Close()
        End If
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        If lstDelimiters.SelectedIndex > -1 Then
            ' With nothing selected, SelectedIndex is -1 and the click does nothing.
            lstDelimiters.Items.RemoveAt(lstDelimiters.SelectedIndex)
        End If
    End Sub

    Private Sub txtWorkNumber_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWorkNumber.TextChanged
        ' This runs on every change, including when Load fills the box from config.xml and when
        ' the user clears it. An empty or non-numeric stored value therefore shows the message as
        ' the form opens.
        If Not IsNumeric(txtWorkNumber.Text) Then
            MsgBox("Valoarea introdusa nu este numerica.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Numar lucrare")
        Else

        End If
    End Sub
    ''' <summary>
    ''' Returns the text of the first element with the given name anywhere in config.xml. If no such
    ''' element exists, the reader ends up off an element and ReadElementContentAsString throws.
    ''' </summary>
    Public Shared Function GetElement(ByVal elementname As String) As String
        Dim result As String = ""
        Dim reader As XmlReader = XmlReader.Create(Application.StartupPath & "\config.xml")
        Try
            reader.ReadToFollowing(elementname)
            result = reader.ReadElementContentAsString(elementname, "")
        Finally
            reader.Close()
        End Try
        Return result
    End Function


    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        ' The check uses the values loaded from the file, not the text boxes. Cancel therefore
        ' closes only when saved settings already exist, and any edits are discarded.
        If _numeautorizat = "" Or _serieautorizat = "" Then
            MsgBox("Pentru a putea continua in procesarea fisierelor cp, va rugam completati numele si seria autorizatului!", MsgBoxStyle.Exclamation + MsgBoxStyle.DefaultButton1)
        Else
            Me.Close()
        End If
    End Sub

End Class
