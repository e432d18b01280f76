' Copies previously saved rows from a SQL Server table back into a FarPoint Spread sheet. All
' three routines share the module's connection cnDraleTix, the StrSql buffer, intCompanyID,
' intNatureOfReport and the flag blnLoadFromSave. Each routine clears that flag on entry and sets
' it True only after a non-empty result has been copied without error. The two vertical loaders
' walk the grid rows and look up each row's column-0 tag among the saved ElementName values. The
' horizontal loader instead walks the saved rows, placing each on the next grid row and reading
' the database column named by each cell's tag.
Imports FarPoint.Win.Spread
Imports System.Data.SqlClient

Partial Module DRALETIX

    ''' <summary>
    ''' Fills column 1 from CYAmount and column 2 from PYAmount, plus their cell notes from
    ''' FootNotesCY and FootNotesPY. Each value comes from the saved row whose ElementName equals
    ''' the row's column-0 tag. TableNameToSave is pasted into the SQL text as written, so the later
    ''' name tests need the exact string, including any brackets such as
    ''' "[DisclosuresAuditorsReport]".
    ''' </summary>
    Public Sub LoadVerticleSpreadDetails(ByRef Spread As SheetView, TableNameToSave As String)
        On Error GoTo Herr
        Dim Dset As DataSet = New DataSet
        Dim dTable As DataTable = New DataTable
        Dim DataAdapter As SqlClient.SqlDataAdapter
        Dim I As Integer
        Dim ElementName As String
        ' Cleared first, so an empty result or a jump to Herr leaves the flag False.
        blnLoadFromSave = False
        ' Accessing State needs cnDraleTix to be set beforehand. A Closed or Broken connection is
        ' replaced by a fresh one from strRegConnectionString rather than reopened.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        ' Only FY is passed as a parameter. CompanyID and ReportType are appended as numeric text,
        ' and rows come back in ID order.
        StrSql = "Select * From " & TableNameToSave & " Where CompanyID =" & intCompanyID.ToString & " And FY =@FY And ReportType = " _
            & intNatureOfReport.ToString & " Order by ID"
        DataAdapter = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        ' A Nothing strFY is sent as an empty string rather than as a database null.
        DataAdapter.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        DataAdapter.Fill(Dset, TableNameToSave)
        dTable = Dset.Tables(TableNameToSave)
        ' With no saved rows, the sub returns before touching the grid, so cells keep whatever
        ' they held.
        If dTable.Rows.Count > 0 Then
            ' Only rows up to the last non-empty row are visited, and trailing blank rows are
            ' never cleared.
            For I = 0 To Spread.NonEmptyRowCount - 1
                ' Rows whose value cell is gray (224,224,224) are skipped entirely and left
                ' unchanged.
                If Spread.Cells(I, 1).BackColor <> Color.FromArgb(224, 224, 224) Then
                    ' A row with no tag makes this call fail and jumps to Herr, leaving rows
                    ' already filled as they are and the flag False.
                    ElementName = Spread.Cells(I, 0).Tag.Trim
                    ' The name is quoted into a DataTable filter. If several saved rows share a
                    ' name, only the first, index 0, is used.
                    If dTable.Select("ElementName ='" & ElementName & "'").Length > 0 Then


                        ' Rich text cells take their content through Value, and other cells
                        ' through Text.
                        If TypeOf Spread.Cells(I, 1).CellType Is FarPoint.Win.Spread.CellType.RichTextCellType Then


                            ' For the auditors' report table, the first grid row's current-year
                            ' text goes into the form's rich text box instead of cell (0,1).
                            ' Column 2 is still filled.
                            If TableNameToSave = "[DisclosuresAuditorsReport]" And I = 0 Then
                                ' IIf evaluates both arms, and a DBNull amount becomes an empty
                                ' string.
                                FrmDisclosuresAuditorsReport.rtxtDisclosure.Rtf = IIf(IsDBNull(dTable.Select("ElementName ='" & ElementName & "'")(0).Item("CYAmount")) = True, "", dTable.Select("ElementName ='" & ElementName & "'")(0).Item("CYAmount"))
                                Spread.Cells(I, 2).Value = IIf(IsDBNull(dTable.Select("ElementName ='" & ElementName & "'")(0).Item("PYAmount")) = True, "", dTable.Select("ElementName ='" & ElementName & "'")(0).Item("PYAmount"))

                            Else
                                Spread.Cells(I, 1).Value = IIf(IsDBNull(dTable.Select("ElementName ='" & ElementName & "'")(0).Item("CYAmount")) = True, "", dTable.Select("ElementName ='" & ElementName & "'")(0).Item("CYAmount"))
                                Spread.Cells(I, 2).Value = IIf(IsDBNull(dTable.Select("ElementName ='" & ElementName & "'")(0).Item("PYAmount")) = True, "", dTable.Select("ElementName ='" & ElementName & "'")(0).Item("PYAmount"))
                            End If

                        Else
                            Spread.Cells(I, 1).Text = IIf(IsDBNull(dTable.Select("ElementName ='" & ElementName & "'")(0).Item("CYAmount")) = True, "", dTable.Select("ElementName ='" & ElementName & "'")(0).Item("CYAmount"))
                            Spread.Cells(I, 2).Text = IIf(IsDBNull(dTable.Select("ElementName ='" & ElementName & "'")(0).Item("PYAmount")) = True, "", dTable.Select("ElementName ='" & ElementName & "'")(0).Item("PYAmount"))
                        End If



                        ' Notes are written for every matched row whatever its cell type. A DBNull
                        ' footnote gives an empty note.
                        Spread.Cells(I, 1).Note = IIf(IsDBNull(dTable.Select("ElementName ='" & ElementName & "'")(0).Item("FootNotesCY")) = True, "", dTable.Select("ElementName ='" & ElementName & "'")(0).Item("FootNotesCY"))
                        Spread.Cells(I, 2).Note = IIf(IsDBNull(dTable.Select("ElementName ='" & ElementName & "'")(0).Item("FootNotesPY")) = True, "", dTable.Select("ElementName ='" & ElementName & "'")(0).Item("FootNotesPY"))

                    Else
                        ' With no saved row under the grid's tag, two tables retry under a second
                        ' spelling. For example, a grid tag "SalaryToManager" is looked up as
                        ' "SalaryToManagers". Only the local variable changes, and the cell tag
                        ' keeps its text.
                        If TableNameToSave = "NotesSubclassificationAndNotesOnIncomeAndExpensesFY12" Then
                            Select Case ElementName
                                Case "InterestOnIncomeTaxRefund"
                                    ElementName = "InterestAndIncomeTaxRefund"
                                Case "SalaryToManager"
                                    ElementName = "SalaryToManagers"
                                Case "CommissionToManager"
                                    ElementName = "CommissionToManagers"
                                Case "OtherBenefitsToManager"
                                    ElementName = "OtherBenefitsToManagers"
                                Case "RemunerationToManager"
                                    ElementName = "RemunerationToManagers"
                            End Select

                            If dTable.Select("ElementName ='" & ElementName & "'").Length > 0 Then

                                If TypeOf Spread.Cells(I, 1).CellType Is FarPoint.Win.Spread.CellType.RichTextCellType Then
                                    Spread.Cells(I, 1).Value = IIf(IsDBNull(dTable.Select("ElementName ='" & ElementName & "'")(0).Item("CYAmount")) = True, "", dTable.Select("ElementName ='" & ElementName & "'")(0).Item("CYAmount"))
                                    Spread.Cells(I, 2).Value = IIf(IsDBNull(dTable.Select("ElementName ='" & ElementName & "'")(0).Item("PYAmount")) = True, "", dTable.Select("ElementName ='" & ElementName & "'")(0).Item("PYAmount"))
                                Else
                                    Spread.Cells(I, 1).Text = IIf(IsDBNull(dTable.Select("ElementName ='" & ElementName & "'")(0).Item("CYAmount")) = True, "", dTable.Select("ElementName ='" & ElementName & "'")(0).Item("CYAmount"))
                                    Spread.Cells(I, 2).Text = IIf(IsDBNull(dTable.Select("ElementName ='" & ElementName & "'")(0).Item("PYAmount")) = True, "", dTable.Select("ElementName ='" & ElementName & "'")(0).Item("PYAmount"))

                                End If
                                Spread.Cells(I, 1).Note = IIf(IsDBNull(dTable.Select("ElementName ='" & ElementName & "'")(0).Item("FootNotesCY")) = True, "", dTable.Select("ElementName ='" & ElementName & "'")(0).Item("FootNotesCY"))
                                Spread.Cells(I, 2).Note = IIf(IsDBNull(dTable.Select("ElementName ='" & ElementName & "'")(0).Item("FootNotesPY")) = True, "", dTable.Select("ElementName ='" & ElementName & "'")(0).Item("FootNotesPY"))
                            Else
                                ' Still unmatched, the row's values and notes are blanked so
                                ' nothing from an earlier load remains.
                                Spread.Cells(I, 1).Text = ""
                                Spread.Cells(I, 2).Text = ""
                                Spread.Cells(I, 1).Note = ""
                                Spread.Cells(I, 2).Note = ""
                            End If
                        ElseIf TableNameToSave = "NotesProvisionsAndContingencies" Then
                            ' DeferredTaxAssetDepreciation is the only remapped name for this
                            ' table.
                            If ElementName = "DeferredTaxAssetDepreciation" Then
                                ElementName = "DeferredTaxAssetFixedAssets"
                            End If
                            If dTable.Select("ElementName ='" & ElementName & "'").Length > 0 Then
                                If TypeOf Spread.Cells(I, 1).CellType Is FarPoint.Win.Spread.CellType.RichTextCellType Then
                                    Spread.Cells(I, 1).Value = IIf(IsDBNull(dTable.Select("ElementName ='" & ElementName & "'")(0).Item("CYAmount")) = True, "", dTable.Select("ElementName ='" & ElementName & "'")(0).Item("CYAmount"))
                                    Spread.Cells(I, 2).Value = IIf(IsDBNull(dTable.Select("ElementName ='" & ElementName & "'")(0).Item("PYAmount")) = True, "", dTable.Select("ElementName ='" & ElementName & "'")(0).Item("PYAmount"))
                                Else
                                    Spread.Cells(I, 1).Text = IIf(IsDBNull(dTable.Select("ElementName ='" & ElementName & "'")(0).Item("CYAmount")) = True, "", dTable.Select("ElementName ='" & ElementName & "'")(0).Item("CYAmount"))
                                    Spread.Cells(I, 2).Text = IIf(IsDBNull(dTable.Select("ElementName ='" & ElementName & "'")(0).Item("PYAmount")) = True, "", dTable.Select("ElementName ='" & ElementName & "'")(0).Item("PYAmount"))

                                End If
                                Spread.Cells(I, 1).Note = IIf(IsDBNull(dTable.Select("ElementName ='" & ElementName & "'")(0).Item("FootNotesCY")) = True, "", dTable.Select("ElementName ='" & ElementName & "'")(0).Item("FootNotesCY"))
                                Spread.Cells(I, 2).Note = IIf(IsDBNull(dTable.Select("ElementName ='" & ElementName & "'")(0).Item("FootNotesPY")) = True, "", dTable.Select("ElementName ='" & ElementName & "'")(0).Item("FootNotesPY"))
                            Else
                                Spread.Cells(I, 1).Text = ""
                                Spread.Cells(I, 2).Text = ""
                                Spread.Cells(I, 1).Note = ""
                                Spread.Cells(I, 2).Note = ""
                            End If
                        Else
                            ' In every other table, an unmatched row is blanked without any retry.
                            Spread.Cells(I, 1).Text = ""
                            Spread.Cells(I, 2).Text = ""
                            Spread.Cells(I, 1).Note = ""
                            Spread.Cells(I, 2).Note = ""
                        End If
                    End If
                End If
            Next
        Else
            Exit Sub
        End If
        ' Reached only when the result was non-empty and the whole loop ran without error.
        blnLoadFromSave = True
        Exit Sub
Herr:
        ' The error is logged under this routine's name and the sub ends normally, so callers see
        ' no exception, only blnLoadFromSave still False.
        LogError(Err.Description, "LoadVerticleSpreadDetails")
    End Sub

    ''' <summary>
    ''' Loads the save made for strPreviousYear and writes only column 2 and its note, using that
    ''' year's CYAmount and FootNotesCY. Column 1 is never written.
    ''' </summary>
    Public Sub LoadVerticleSpreadDetailsPY(ByRef Spread As SheetView, TableNameToSave As String)
        On Error GoTo Herr
        Dim Dset As DataSet = New DataSet
        Dim dTable As DataTable = New DataTable
        Dim DataAdapter As SqlClient.SqlDataAdapter
        Dim I As Integer
        Dim ElementName As String
        blnLoadFromSave = False
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        StrSql = "Select * From " & TableNameToSave & " Where CompanyID =" & intCompanyID.ToString & " And FY =@FY And ReportType = " _
         & intNatureOfReport.ToString & " Order by ID"
        DataAdapter = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        ' Selecting by strPreviousYear here, instead of strFY, is the only change to the query.
        DataAdapter.SelectCommand.Parameters.AddWithValue("@FY", If(strPreviousYear, ""))
        DataAdapter.Fill(Dset, TableNameToSave)
        dTable = Dset.Tables(TableNameToSave)
        If dTable.Rows.Count > 0 Then
            For I = 0 To Spread.NonEmptyRowCount - 1
                If Spread.Cells(I, 1).BackColor <> Color.FromArgb(224, 224, 224) Then
                    ElementName = Spread.Cells(I, 0).Tag.Trim
                    ' Unlike the current-year loader, there is no retry under other spellings
                    ' here; any unmatched name falls straight to clearing.
                    If dTable.Select("ElementName ='" & ElementName & "'").Length > 0 Then
                        If TypeOf Spread.Cells(I, 1).CellType Is FarPoint.Win.Spread.CellType.RichTextCellType Then
                            Spread.Cells(I, 2).Value = IIf(IsDBNull(dTable.Select("ElementName ='" & ElementName & "'")(0).Item("CYAmount")) = True, "", dTable.Select("ElementName ='" & ElementName & "'")(0).Item("CYAmount"))
                        Else
                            ' For plain cells, this year's saved CYAmount becomes the grid's
                            ' previous-year column 2, and column 1 is left as it was. Rich text
                            ' cells above are filled the same way through Value.
                            Spread.Cells(I, 2).Text = IIf(IsDBNull(dTable.Select("ElementName ='" & ElementName & "'")(0).Item("CYAmount")) = True, "", dTable.Select("ElementName ='" & ElementName & "'")(0).Item("CYAmount"))

                        End If
                        Spread.Cells(I, 2).Note = IIf(IsDBNull(dTable.Select("ElementName ='" & ElementName & "'")(0).Item("FootNotesCY")) = True, "", dTable.Select("ElementName ='" & ElementName & "'")(0).Item("FootNotesCY"))

                    Else
                        ' Only the previous-year cell and note are cleared, and column 1 keeps its
                        ' current-year value.
                        Spread.Cells(I, 2).Text = ""
                        Spread.Cells(I, 2).Note = ""
                    End If
                End If
            Next
        Else
            Exit Sub
        End If
        blnLoadFromSave = True
        Exit Sub
Herr:
        LogError(Err.Description, "LoadVerticleSpreadDetailsPY")
    End Sub


    ''' <summary>
    ''' Places each saved row of TableNameToSave on its own grid row, matching on YearDetail (the FY
    ''' argument) and FY (strFY). Each cell's tag must name a column of that table.
    ''' </summary>
    Public Sub LoadHorizontalSpreadDetails(ByRef Spread As SheetView, FY As String, TableNameToSave As String)
        On Error GoTo Herr
        Dim Dset As DataSet = New DataSet
        Dim dTable As DataTable = New DataTable
        Dim DataAdapter As SqlClient.SqlDataAdapter
        Dim I As Integer, J As Integer
        Dim drow As DataRow
        Dim ElementName As String
        ' The grid row pointer moves on its own, apart from the data row index I, so grid rows can
        ' be skipped.
        Dim CurrntRow As Integer = 0

        blnLoadFromSave = False
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        StrSql = "Select * From " & TableNameToSave & " Where CompanyID =" & intCompanyID.ToString & " And YearDetail =@YearDetail And FY =@FY And ReportType = " _
            & intNatureOfReport.ToString & " Order by ID"
        DataAdapter = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        DataAdapter.SelectCommand.Parameters.AddWithValue("@YearDetail", If(FY, ""))
        DataAdapter.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        DataAdapter.Fill(Dset, TableNameToSave)
        dTable = Dset.Tables(TableNameToSave)
        CurrntRow = 0
        If dTable.Rows.Count > 0 Then
            For I = 0 To dTable.Rows.Count - 1
                drow = dTable.Rows(I)
                ' The loop only advances CurrntRow and then exits; no data is copied here.
                While (True)
                    ' For three tables holding fewer saved rows than the limit shown (21, 3, 21),
                    ' grid rows are passed over until the column-0 tag equals the row's
                    ' MemberName. For example, with two saved impairment rows, if the first one's
                    ' MemberName matches grid row 1, row 0 is skipped and the data lands on row 1.
                    ' Other tables fill grid rows in order.
                    If TableNameToSave = "NotesAdditionalInformationDetailsOfGoodsPurchasedFY12" And dTable.Rows.Count < 21 Then
                        If Spread.Cells(CurrntRow, 0).Tag.ToString.Trim <> drow.Item("MemberName").ToString Then
                            CurrntRow = CurrntRow + 1
                            Continue While
                        End If
                    ElseIf TableNameToSave = "DetailsOfImpairmentLossAndReversalOfImpairmentLossFY12" And dTable.Rows.Count < 3 Then
                        If Spread.Cells(CurrntRow, 0).Tag.ToString.Trim <> drow.Item("MemberName").ToString Then
                            CurrntRow = CurrntRow + 1
                            Continue While
                        End If
                    ElseIf TableNameToSave = "DetailsOfImpairmentOfAssetsInPrimarySegmentDisclosureFormatFY12" And dTable.Rows.Count < 21 Then
                        If Spread.Cells(CurrntRow, 0).Tag.ToString.Trim <> drow.Item("MemberName").ToString Then
                            CurrntRow = CurrntRow + 1
                            Continue While
                        End If
                    End If
                    Exit While
                End While
                ' When the pointer runs past the last grid row, one row is appended and given the
                ' tags of the row above it. For example, RowCount 5 with CurrntRow 5 becomes
                ' RowCount 6, with row 5 copying row 4's tags so its columns still name database
                ' fields.
                If CurrntRow > Spread.RowCount - 1 Then
                    Spread.RowCount = Spread.RowCount + 1
                    For J = 0 To Spread.ColumnCount - 1

                        Spread.Cells(Spread.RowCount - 1, J).Tag = Trim(Spread.Cells(Spread.RowCount - 2, J).Tag)
                    Next
                End If
                For J = 0 To Spread.ColumnCount - 1
                    ' Gray (224,224,224) and lavender (192,192,255) cells are not written.
                    If Spread.Cells(CurrntRow, J).BackColor <> Color.FromArgb(224, 224, 224) AndAlso Spread.Cells(CurrntRow, J).BackColor <> Color.FromArgb(192, 192, 255) Then
                        ' The tag is used as a column name of the saved row. A tag that names no
                        ' column raises an error and ends the load through Herr.
                        ElementName = Spread.Cells(CurrntRow, J).Tag.Trim
                        If TypeOf Spread.Cells(CurrntRow, J).CellType Is FarPoint.Win.Spread.CellType.RichTextCellType Then
                            ' A DBNull field is shown as an empty string, set through Value for
                            ' rich text and through Text for other cells.
                            Spread.Cells(CurrntRow, J).Value = IIf(IsDBNull(drow.Item(ElementName)) = True, "", drow.Item(ElementName))

                        Else
                            Spread.Cells(CurrntRow, J).Text = IIf(IsDBNull(drow.Item(ElementName)) = True, "", drow.Item(ElementName))
                        End If
                    End If
                Next
                ' Each saved row takes one grid row, so the next saved row starts on the row
                ' below, or further down after the skip loop.
                CurrntRow = CurrntRow + 1
            Next

        Else
            ' An empty result leaves the grid untouched and the flag False.
            Exit Sub
        End If
        blnLoadFromSave = True
        Exit Sub
Herr:
        ' A logged failure leaves the rows already copied in place and blnLoadFromSave False.
        LogError(Err.Description, "LoadHorizontalSpreadDetails")
    End Sub

End Module
