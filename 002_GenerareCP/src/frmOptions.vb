Imports System.IO
Imports System.Xml
Public Class frmOptions
    Private _doc As XmlDocument = New XmlDocument()
    Private _numeautorizat As String = ""
    Private _serieautorizat As String = ""
    Private _numarlucrare As String = ""
    Private _delimitatori As String = ""
    Private _showtips As String = "1"
    Private _autoupdate As String = "1"
    Private _versionsFileFTPLocation As String = ""
    Private Sub frmOptions_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim xmlreader As XmlTextReader = New XmlTextReader(Application.StartupPath & "\config.xml")
        ' With no resolver, external DTDs and entities referenced by the file are not fetched.
        xmlreader.XmlResolver = Nothing
        ' tag holds the last recognised element, and the next text node goes to its field. It is
        ' not reset on end tags or unknown elements. A missing element leaves the default, which
        ' is "1" for ShowTips and AutoUpdate and "" otherwise.
        Dim tag As Integer = -1
        Try
            Do While (xmlreader.Read())
                Select Case xmlreader.NodeType
                    Case XmlNodeType.Element
                        If xmlreader.Name = "NumeAutorizat" Then
                            tag = 0
                        ElseIf xmlreader.Name = "SerieAutorizat" Then
                            tag = 1
                        ElseIf xmlreader.Name = "NumarLucrare" Then
                            tag = 2
                        ElseIf xmlreader.Name = "Delimitatori" Then
                            tag = 3
                        ElseIf xmlreader.Name = "ShowTips" Then
                            tag = 4
                        ElseIf xmlreader.Name = "VersionsFileFTPLocation" Then
                            tag = 5
                        ElseIf xmlreader.Name = "AutoUpdate" Then
                            tag = 6
                        End If
                    Case XmlNodeType.Text
                        If tag = 0 Then
                            _numeautorizat = xmlreader.Value
                        ElseIf tag = 1 Then
                            _serieautorizat = xmlreader.Value
                        ElseIf tag = 2 Then
                            _numarlucrare = xmlreader.Value
                        ElseIf tag = 3 Then
                            _delimitatori = xmlreader.Value
                        ElseIf tag = 4 Then
                            _showtips = xmlreader.Value
                        ElseIf tag = 5 Then
                            _versionsFileFTPLocation = xmlreader.Value
                        ElseIf tag = 6 Then
                            _autoupdate = xmlreader.Value
                        End If
                End Select
            Loop
        Finally
            If Not (xmlreader Is Nothing) Then
                xmlreader.Close()
            End If
        End Try

        txtLicensedName.Text = _numeautorizat
        txtLicenseNumber.Text = _serieautorizat
        txtWorkNumber.Text = _numarlucrare
        txtupdateurl.Text = _versionsFileFTPLocation
        PopulateDelimitatori(_delimitatori)
    End Sub
    Private Sub PopulateDelimitatori(ByVal delimitatori As String)
        ' Delimitatori is stored as comma-separated ASCII codes, and a multi-character delimiter
        ' joins its codes with "&". For example "9,59,32&45" lists '{Tab}', ';' and ' -'. Each
        ' piece goes through Chr, so every piece must be numeric.
        Dim da() As String = Split(delimitatori, ",", , CompareMethod.Binary)
        lstDelimiters.Items.Clear()

        Dim temp As String
        For i As Integer = 0 To da.Length - 1
            If da(i) = "" Then Continue For
            ' Each entry is wrapped in single quotes so spaces stay visible. SaveOptions strips
            ' exactly the first and last character.
            temp = "'"
            If Split(da(i), "&").Length > 1 Then
                For j As Integer = 0 To Split(da(i), "&").Length - 1
                    temp += Chr(Split(da(i), "&")(j))
                Next
                temp += "'"
            Else
                ' Code 9 is shown as the {Tab} placeholder because a real tab is invisible in the
                ' list. SaveOptions compares with UCase, so this "{Tab}" and the "{TAB}" from
                ' cmdAdd both save back as 9.
                If da(i) = "9" Then
                    temp += "{Tab}" & "'"
                Else
                    temp += Chr(da(i)) & "'"
                End If
            End If
            lstDelimiters.Items.Add(temp)
        Next
    End Sub
    Public Sub SaveOptions()
        Dim _docnew As XmlDocument = New XmlDocument()
        Dim xmlnode As XmlElement
        Dim DelimitatoriSiruluString As String
        Dim DelimitatoriSirulSplit() As String
        Dim asciicode As String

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
        ' CInt throws on non-numeric text, so callers must validate first, as cmdOk_Click does.
        ' The throw comes before config.xml is written, leaving the file unchanged but the earlier
        ' _setari values already updated.
        _setari.NumarLucrare = CInt(txtWorkNumber.Text)
        frmMain.intFisierCounter = txtWorkNumber.Text


        xmlnode = _docnew.CreateElement("Delimitatori")
        DelimitatoriSiruluString = ""
        For i As Integer = 0 To lstDelimiters.Items.Count - 1
            ' This removes the quotes added for display. For example "';'" becomes ";" and "' -'"
            ' becomes " -".
            asciicode = Strings.Left(lstDelimiters.Items(i), lstDelimiters.Items(i).ToString.Length - 1)
            asciicode = Strings.Right(asciicode, asciicode.Length - 1)
            ' Several characters are written as their Asc codes joined by "&". A single character
            ' is written as one code, which mirrors the format PopulateDelimitatori reads.
            If Len(asciicode) > 1 Then
                If UCase(asciicode) = "{TAB}" Then
                    DelimitatoriSiruluString = DelimitatoriSiruluString & 9
                Else
                    For j As Integer = 0 To asciicode.Length - 1
                        DelimitatoriSiruluString = DelimitatoriSiruluString & Asc(asciicode(j))
                        If Not j = asciicode.Length - 1 Then
                            DelimitatoriSiruluString = DelimitatoriSiruluString & "&"
                        End If
                    Next
                End If
            Else
                DelimitatoriSiruluString = DelimitatoriSiruluString & Asc(asciicode)
            End If

            ' The comma goes only between entries, so no trailing separator is written.
            If Not i = lstDelimiters.Items.Count - 1 Then
                DelimitatoriSiruluString = DelimitatoriSiruluString & ","
            End If
        Next
        ReDim DelimitatoriSirulSplit(lstDelimiters.Items.Count - 1)
        For i As Integer = 0 To lstDelimiters.Items.Count - 1
            asciicode = Strings.Left(lstDelimiters.Items(i), lstDelimiters.Items(i).ToString.Length - 1)
            asciicode = Strings.Right(asciicode, asciicode.Length - 1)
            If UCase(asciicode) = "{TAB}" Then
                DelimitatoriSirulSplit(i) = Chr(9)
            Else
                DelimitatoriSirulSplit(i) = asciicode
            End If
        Next

        xmlnode.InnerText = DelimitatoriSiruluString
        root.AppendChild(xmlnode)

        xmlnode = _docnew.CreateElement("ShowTips")
        ' ShowTips cannot be edited here. It is written back as read at load so rewriting the file
        ' does not drop it.
        xmlnode.InnerText = _showtips
        _setari.ShowTips = _showtips
        root.AppendChild(xmlnode)
        _docnew.AppendChild(root)

        xmlnode = _docnew.CreateElement("VersionsFileFTPLocation")
        _setari.VersionsFileFTPLocation = txtupdateurl.Text
        xmlnode.InnerText = _setari.VersionsFileFTPLocation
        root.AppendChild(xmlnode)
        _docnew.AppendChild(root)

        xmlnode = _docnew.CreateElement("AutoUpdate")
        xmlnode.InnerText = _setari.AutoUpdate
        root.AppendChild(xmlnode)
        _docnew.AppendChild(root)

        ' The read-only flag is cleared so XmlTextWriter can overwrite the file. Setting Archive
        ' replaces all the file's other attributes.
        If New IO.FileInfo(Application.StartupPath & "\config.xml").IsReadOnly Then
            IO.File.SetAttributes(Application.StartupPath & "\config.xml", IO.FileAttributes.Archive)
        End If


        Dim writer As New XmlTextWriter(Application.StartupPath & "\config.xml", System.Text.Encoding.UTF8)
        _docnew.WriteTo(writer)
        writer.Close()
    End Sub

    Private Sub cmdAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        If Not txtDelimiter.Text = "" Then
            ' Duplicates are matched on the quoted text exactly as it appears in the list, and a
            ' tab is matched against its placeholder.
            If lstDelimiters.Items.IndexOf("'" & txtDelimiter.Text & "'") >= 0 OrElse (txtDelimiter.Text = Chr(9) AndAlso (lstDelimiters.Items.IndexOf("'{TAB}'") >= 0 OrElse lstDelimiters.Items.IndexOf("'{Tab}'") >= 0)) Then
                MsgBox("Delimitatorul exita in lista!", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Setari delimitatori")
            Else
                ' A tab typed into the box, which AcceptsTab allows, is stored as the {TAB}
                ' placeholder.
                If txtDelimiter.Text = Chr(9) Then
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
            lstDelimiters.Items.RemoveAt(lstDelimiters.SelectedIndex)
        End If
    End Sub

    Private Sub txtWorkNumber_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWorkNumber.TextChanged
        ' This fires on every edit, so clearing the box also raises the message.
        If Not IsNumeric(txtWorkNumber.Text) Then
            MsgBox("Valoarea introdusa nu este numerica.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Numar lucrare")
        Else

        End If
    End Sub
    ''' <summary>
    ''' This returns the text of the first element with that name anywhere in config.xml. If the
    ''' element is absent, ReadElementContentAsString throws.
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
        ' This checks the values loaded from the file, not the text boxes. Cancel cannot close the
        ' form until a saved configuration has both name and series.
        If _numeautorizat = "" Or _serieautorizat = "" Then
            MsgBox("Pentru a putea continua in procesarea fisierelor cp, va rugam completati numele si seria autorizatului!", MsgBoxStyle.Exclamation + MsgBoxStyle.DefaultButton1)
        Else
            Me.Close()
        End If
    End Sub

End Class
