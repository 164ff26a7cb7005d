' Keeps related land data consistent when a land row's ISNEW or ADDRESSID column changes. Marking
' a land as new blanks the TOPONO of its buildings, their IU rows and its parcels, and blanks its
' own paper references. In a DISMEMBER operation, giving an address to an existing land copies
' that address to each new land that has none.
Partial Public Class CPXML
    Inherits Global.System.Data.DataSet

    Partial Public Class LandDataTable

        Private Sub LandDataTable_ColumnChanged(ByVal sender As Object, ByVal e As System.Data.DataColumnChangeEventArgs) Handles Me.ColumnChanged
            If e.Column.ColumnName = "ISNEW" Then
                ' The proposed value is checked before it is committed, so the clearing runs only
                ' when ISNEW is being set to true.
                If e.ProposedValue Then
                    Dim LANDID As Integer = e.Row.Item("LANDID")
                    For Each dr As DataRow In modMain._cpfile.Building.Select("LANDID=" & LANDID)
                        For Each theiu As DataRow In modMain._cpfile.IU.Select("BUILDINGID=" & dr.Item("BUILDINGID"))
                            theiu("TOPONO") = ""
                        Next
                        dr("TOPONO") = ""
                    Next

                    For Each thepar As DataRow In modMain._cpfile.Parcel.Select("LANDID=" & LANDID)
                        thepar("TOPONO") = ""
                    Next
                    e.Row("TOPONO") = ""
                    e.Row("PAPERCADNO") = ""
                    e.Row("PAPERLANDBOOKNO") = ""
                End If
                ' This runs whenever ISNEW changes, whatever the new value.
                GC.Collect()
            End If

            If e.Column.ColumnName = Me.ADDRESSIDColumn.ColumnName Then
                If frmMain.cmbOperationType.SelectedValue = "DISMEMBER" Then
                    If Not e.Row("ISNEW") Then

                        For Each il As DataRow In _cpfile.Land.Rows
                            ' Only new lands without an address are filled, so lands that already
                            ' have one keep it.
                            If il("ISNEW") And CType(il, CPXML.LandRow).IsADDRESSIDNull And Not CType(e.Row, CPXML.LandRow).IsADDRESSIDNull Then
                                Dim newaddressrow As DataRow = _cpfile.Address.NewAddressRow
                                ' The generated ID is saved first, because copying ItemArray
                                ' overwrites it. For example, a new row with ID 7 copied from
                                ' address 3 gets all of 3's fields, then ID 7 is restored, and the
                                ' land points to 7.
                                Dim NewAddressID As Integer = newaddressrow("ADDRESSID")
                                newaddressrow.ItemArray = _cpfile.Address.Select("ADDRESSID=" & e.Row("ADDRESSID"))(0).ItemArray
                                newaddressrow("ADDRESSID") = NewAddressID
                                _cpfile.Address.AddAddressRow(CType(newaddressrow, CPXML.AddressRow))
                                il("ADDRESSID") = NewAddressID
                            End If
                        Next

                    End If
                End If
            End If

        End Sub
    End Class
End Class
