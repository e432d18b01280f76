' Implements a form whose grids hold note details and which checks and copies them against stored
' data. For producing and preproducing properties, the previous year's closing rows are read by
' position in ID order. They are either compared with the current opening columns, which marks
' mismatched cells red with a note, or copied into those columns. Every query filters by the same
' four values: the form-level year, company, report type, and a year-detail argument. The save
' routine replaces all stored rows for that filter with the visible sheet rows in one transaction.
' Other handlers delete data, run validations, edit cell text and remove rows.
Partial Public Class frmNotesSubclassification
    Inherits System.Windows.Forms.Form

    Private Sub AddYearFilterParameters(ByVal cmdFilter As SqlClient.SqlCommand, ByVal YearDetail As String)
        cmdFilter.Parameters.AddWithValue("@FY", If(strFY, ""))
        cmdFilter.Parameters.AddWithValue("@CompanyID", intCompanyID)
        cmdFilter.Parameters.AddWithValue("@YearDetail", If(YearDetail, ""))
        cmdFilter.Parameters.AddWithValue("@ReportType", intNatureOfReport)
    End Sub

#Region "Producing and preproducing properties"
    Private Sub btnValidateProducing_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidateProducing.Click
        ' Any runtime error, including one from the query, is logged under this handler's name and
        ' then jumps to Exit_Handler, so no result message box appears in that case.
        On Error GoTo Err_Handler:

        Dim dstGetElementDetails As New DataSet
        Dim dtbGetElementDetails As New DataTable
        Dim drowGetElementDetails As DataRow
        Dim intRowCounter As Integer = 0
        Dim ErrorMismatch As Boolean

        ' Only the closing column is read, and Order by ID fixes the row order that the positional
        ' pairing below depends on.
        StrSql = "Select [ProducingProperties-Closing] From [NotesSubclassificationFY12-DetailProducingProertiesFY12] Where FY = @FY And CompanyID = @CompanyID And YearDetail = @YearDetail And ReportType = @ReportType Order by ID"

        Dim adpGetElementDetails As New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        ' strPreviousYear becomes @YearDetail, so only the previous year's stored rows are
        ' returned.
        AddYearFilterParameters(adpGetElementDetails.SelectCommand, strPreviousYear)
        adpGetElementDetails.Fill(dstGetElementDetails, "[NotesSubclassificationFY12-DetailProducingProertiesFY12]")
        dtbGetElementDetails = dstGetElementDetails.Tables("[NotesSubclassificationFY12-DetailProducingProertiesFY12]")
        ' The array's upper bound equals the loop's last index, so each visited row has a slot for
        ' its closing value.
        ReDim dblProducingClosing(0 To sprDetailProducingProerties_Sheet1.NonEmptyRowCount - 2)

        If dtbGetElementDetails.Rows.Count > 0 Then
            ' Rows are paired by position: sheet row i is compared with the i-th previous-year row
            ' in ID order. The loop stops one short of NonEmptyRowCount, so with 5 non-empty rows
            ' only rows 0 to 3 are checked. If the previous year has fewer rows than that, the
            ' check stops after the last stored row and the result message still appears.
            For intRowCounter = 0 To sprDetailProducingProerties_Sheet1.NonEmptyRowCount - 2
                If intRowCounter >= dtbGetElementDetails.Rows.Count Then Exit For
                drowGetElementDetails = dtbGetElementDetails.Rows(intRowCounter)

                ' A DBNull closing becomes 0 before Val parses it; for example, a null cell is
                ' compared with 0, and a stored 1234.567 becomes the double 1234.567.
                dblProducingClosing(intRowCounter) = Val(IIf(IsDBNull(drowGetElementDetails("ProducingProperties-Closing")), 0, drowGetElementDetails("ProducingProperties-Closing")))

                ' The stored value is rounded to two decimals before the comparison, so with
                ' 1234.567 stored, an opening cell of 1234.57 passes and 1234.56 turns red.
                If sprDetailProducingProerties_Sheet1.Cells(intRowCounter, 1).Value <> Math.Round(dblProducingClosing(intRowCounter), 2) Then
                    sprDetailProducingProerties_Sheet1.Cells(intRowCounter, 1).BackColor = Color.Red
                    ' The note shows the unrounded previous closing, so it can differ from the
                    ' rounded figure the check used.
                    sprDetailProducingProerties_Sheet1.Cells(intRowCounter, 1).Note = "Current Year Opening should be equal to Previous Year Closing value, Previous Year Closing value for this member is '" + Val(dblProducingClosing(intRowCounter)).ToString + "'. If you want to replace Current Year Opening with Previous Year Closing, please double click on cell otherwise check your Prevoius Year Data "
                    sprDetailProducingProerties_Sheet1.Cells(intRowCounter, 1).NoteIndicatorColor = Color.Yellow
                    sprDetailProducingProerties_Sheet1.Cells(intRowCounter, 1).NoteStyle = FarPoint.Win.Spread.NoteStyle.FloatingNote
                    ErrorMismatch = True
                Else
                    sprDetailProducingProerties_Sheet1.Cells(intRowCounter, 1).BackColor = Color.White
                    sprDetailProducingProerties_Sheet1.Cells(intRowCounter, 1).Note = ""
                End If
            Next
        End If

        ' ErrorMismatch starts False, so when the previous year has no rows the loop is skipped
        ' and the success message is shown.
        If ErrorMismatch = False Then
            MsgBox("Data Validation Successful")
        Else
            MsgBox("Data Validation Unsuccessful, Mismatch cell shown with red color & error shown in FootNote of that cell")
        End If

Exit_Handler:
        Exit Sub

Err_Handler:
        Errors.LogError(Err.Description, "frmNotesSubclassification-btnValidateProducing_Click")
        Resume Exit_Handler
    End Sub

    ''' <summary>
    ''' Runs the same check as the producing handler on two opening columns: column 1 against the
    ''' gross closing and column 8 against the depletion closing.
    ''' </summary>
    Private Sub btnValidatePreProducing_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidatePreProducing.Click
        On Error GoTo Err_Handler:

        Dim dstGetElementDetails As New DataSet
        Dim dtbGetElementDetails As New DataTable
        Dim drowGetElementDetails As DataRow
        Dim intRowCounter As Integer = 0
        Dim ErrorMismatch As Boolean

        ' Both closing columns come from one row per member, so one row index drives both
        ' comparisons.
        StrSql = "Select [GrossPreproducingProperties-Closing], [DepletionPreproducingProperties-Closing] From [NotesSubclassificationFY12-DisclosurePreproducingPropertiesFY12] Where FY = @FY And CompanyID = @CompanyID And YearDetail = @YearDetail And ReportType = @ReportType Order by ID"

        Dim adpGetElementDetails As New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        AddYearFilterParameters(adpGetElementDetails.SelectCommand, strPreviousYear)
        adpGetElementDetails.Fill(dstGetElementDetails, "[NotesSubclassificationFY12-DisclosurePreproducingPropertiesFY12]")
        dtbGetElementDetails = dstGetElementDetails.Tables("[NotesSubclassificationFY12-DisclosurePreproducingPropertiesFY12]")
        ' These bounds run to NonEmptyRowCount - 1, unlike the producing check, so the last
        ' non-empty sheet row is also compared here.
        ReDim dblPreProducingClosingGross(0 To SprDisclosurePreproducingPropertiesThird_Sheet1.NonEmptyRowCount - 1)
        ReDim dblPreProducingClosingDepletion(0 To SprDisclosurePreproducingPropertiesThird_Sheet1.NonEmptyRowCount - 1)

        If dtbGetElementDetails.Rows.Count > 0 Then
            ' Stopping at the previous-year row count keeps Rows(intRowCounter) in range when the
            ' sheet has more rows than were stored.
            For intRowCounter = 0 To SprDisclosurePreproducingPropertiesThird_Sheet1.NonEmptyRowCount - 1
                If intRowCounter >= dtbGetElementDetails.Rows.Count Then Exit For
                drowGetElementDetails = dtbGetElementDetails.Rows(intRowCounter)
                dblPreProducingClosingGross(intRowCounter) = Val(IIf(IsDBNull(drowGetElementDetails("GrossPreproducingProperties-Closing")), 0, drowGetElementDetails("GrossPreproducingProperties-Closing")))
                dblPreProducingClosingDepletion(intRowCounter) = Val(IIf(IsDBNull(drowGetElementDetails("DepletionPreproducingProperties-Closing")), 0, drowGetElementDetails("DepletionPreproducingProperties-Closing")))

                ' Gross and depletion are checked independently, so a row can have one, both or
                ' neither cell marked red, and either mismatch sets the overall failure.
                If SprDisclosurePreproducingPropertiesThird_Sheet1.Cells(intRowCounter, 1).Value <> Math.Round(dblPreProducingClosingGross(intRowCounter), 2) Then
                    SprDisclosurePreproducingPropertiesThird_Sheet1.Cells(intRowCounter, 1).BackColor = Color.Red
                    SprDisclosurePreproducingPropertiesThird_Sheet1.Cells(intRowCounter, 1).Note = "Current Year Opening should be equal to Previous Year Closing value, Previous Year Closing value for this member is '" + Val(dblPreProducingClosingGross(intRowCounter)).ToString + "'. If you want to replace Current Year Opening with Previous Year Closing, please double click on cell otherwise check your Prevoius Year Data "
                    SprDisclosurePreproducingPropertiesThird_Sheet1.Cells(intRowCounter, 1).NoteIndicatorColor = Color.Yellow
                    SprDisclosurePreproducingPropertiesThird_Sheet1.Cells(intRowCounter, 1).NoteStyle = FarPoint.Win.Spread.NoteStyle.FloatingNote
                    ErrorMismatch = True
                Else
                    SprDisclosurePreproducingPropertiesThird_Sheet1.Cells(intRowCounter, 1).BackColor = Color.White
                    SprDisclosurePreproducingPropertiesThird_Sheet1.Cells(intRowCounter, 1).Note = ""
                End If
                ' Column 8 holds the depletion opening; a matching cell has its red colour and any
                ' old note cleared, so a rerun after correcting values clears earlier marks.
                If SprDisclosurePreproducingPropertiesThird_Sheet1.Cells(intRowCounter, 8).Value <> Math.Round(dblPreProducingClosingDepletion(intRowCounter), 2) Then
                    SprDisclosurePreproducingPropertiesThird_Sheet1.Cells(intRowCounter, 8).BackColor = Color.Red
                    SprDisclosurePreproducingPropertiesThird_Sheet1.Cells(intRowCounter, 8).Note = "Current Year Opening should be equal to Previous Year Closing value, Previous Year Closing value for this member is '" + Val(dblPreProducingClosingDepletion(intRowCounter)).ToString + "'. If you want to replace Current Year Opening with Previous Year Closing, please double click on cell otherwise check your Prevoius Year Data "
                    SprDisclosurePreproducingPropertiesThird_Sheet1.Cells(intRowCounter, 8).NoteIndicatorColor = Color.Yellow
                    SprDisclosurePreproducingPropertiesThird_Sheet1.Cells(intRowCounter, 8).NoteStyle = FarPoint.Win.Spread.NoteStyle.FloatingNote
                    ErrorMismatch = True
                Else
                    SprDisclosurePreproducingPropertiesThird_Sheet1.Cells(intRowCounter, 8).BackColor = Color.White
                    SprDisclosurePreproducingPropertiesThird_Sheet1.Cells(intRowCounter, 8).Note = ""
                End If
            Next
        End If

        If ErrorMismatch = False Then
            MsgBox("Data Validation Successful")
        Else
            MsgBox("Data Validation Unsuccessful, Mismatch cell shown with red color & Error shown in FootNote of that cell")
        End If

Exit_Handler:
        Exit Sub

Err_Handler:
        Errors.LogError(Err.Description, "frmNotesSubclassification-btnValidateProducing_Click")
        Resume Exit_Handler
    End Sub

    ''' <summary>
    ''' Copies the previous year's producing closings into the opening column, using the same query
    ''' and positional pairing that btnValidateProducing_Click checks against.
    ''' </summary>
    Private Sub PopulateOpeningProducingElement()
        On Error GoTo Err_Handler:

        Dim dstGetElement As New DataSet
        Dim dtbGetElement As New DataTable
        Dim drowGetElement As DataRow
        Dim intRow As Integer

        StrSql = "Select [ProducingProperties-Closing] From [NotesSubclassificationFY12-DetailProducingProertiesFY12] Where FY = @FY And CompanyID = @CompanyID And YearDetail = @YearDetail And ReportType = @ReportType Order by ID"

        Dim sqlGetElement As New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        AddYearFilterParameters(sqlGetElement.SelectCommand, strPreviousYear)
        ' The table name given to Fill is the one read back on the next line; the two must match
        ' or Tables returns Nothing.
        sqlGetElement.Fill(dstGetElement, "Table")

        dtbGetElement = dstGetElement.Tables("Table")
        If dtbGetElement.Rows.Count > 0 Then
            ' This overwrites column 1 with the previous-year closing for all but the last
            ' non-empty row, pairing rows by position in ID order. A table with fewer rows than
            ' the sheet fills only as many rows as it has.
            For intRow = 0 To sprDetailProducingProerties_Sheet1.NonEmptyRowCount - 2
                If intRow >= dtbGetElement.Rows.Count Then Exit For
                drowGetElement = dtbGetElement.Rows(intRow)

                ' A null closing is written as 0, so the cell shows 0 rather than being left
                ' blank.
                sprDetailProducingProerties_Sheet1.Cells(intRow, 1).Value = Val(IIf(IsDBNull(drowGetElement("ProducingProperties-Closing")), 0, drowGetElement("ProducingProperties-Closing")))

            Next
        End If

Exit_Handler:
        Exit Sub

Err_Handler:
        Errors.LogError(Err.Description, "frmNotesSubclassification-PopulateOpeningProducingElement")
        Resume Exit_Handler
    End Sub


    ''' <summary>
    ''' Copies previous-year gross and depletion closings into columns 1 and 8, the same columns
    ''' btnValidatePreProducing_Click compares.
    ''' </summary>
    Private Sub PopulateOpeningPreproducingElement()
        On Error GoTo Err_Handler:

        Dim dstGetElement As New DataSet
        Dim dtbGetElement As New DataTable
        Dim drowGetElement As DataRow
        Dim intRow As Integer

        StrSql = "Select [GrossPreproducingProperties-Closing], [DepletionPreproducingProperties-Closing] From [NotesSubclassificationFY12-DisclosurePreproducingPropertiesFY12] Where FY = @FY And CompanyID = @CompanyID And YearDetail = @YearDetail And ReportType = @ReportType Order by ID"

        Dim sqlGetElement As New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        AddYearFilterParameters(sqlGetElement.SelectCommand, strPreviousYear)
        sqlGetElement.Fill(dstGetElement, "Table")
        dtbGetElement = dstGetElement.Tables("Table")
        If dtbGetElement.Rows.Count > 0 Then
            ' The bound NonEmptyRowCount - 2 leaves the last non-empty row untouched, while the
            ' preproducing check runs through NonEmptyRowCount - 1.
            For intRow = 0 To SprDisclosurePreproducingPropertiesThird_Sheet1.NonEmptyRowCount - 2
                If intRow >= dtbGetElement.Rows.Count Then Exit For
                drowGetElement = dtbGetElement.Rows(intRow)

                SprDisclosurePreproducingPropertiesThird_Sheet1.Cells(intRow, 1).Value = Val(IIf(IsDBNull(drowGetElement("GrossPreproducingProperties-Closing")), 0, drowGetElement("GrossPreproducingProperties-Closing")))
                ' Both columns are filled from the same row, so gross and depletion openings
                ' always come from the same previous-year member row.
                SprDisclosurePreproducingPropertiesThird_Sheet1.Cells(intRow, 8).Value = Val(IIf(IsDBNull(drowGetElement("DepletionPreproducingProperties-Closing")), 0, drowGetElement("DepletionPreproducingProperties-Closing")))

            Next
        End If

Exit_Handler:
        Exit Sub

Err_Handler:
        Errors.LogError(Err.Description, "frmNotesSubclassification-PopulateOpeningPreproducingElement")
        Resume Exit_Handler
    End Sub
#End Region
#Region "Refresh and loans and advances"
    ''' <summary>
    ''' Copies the note text box into the active cell only after the user confirms; Cancel leaves
    ''' the sheet unchanged.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        If MsgBox("This will assign the text to specified Cell! Are you sure you want to assign the changed text.", MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub

        ' Only a cell whose back colour is PeachPuff receives the text, and only then is
        ' blnDataChange set, so any other active cell is silently skipped.
        If sprNotesSubclassification_Sheet1.Cells(sprNotesSubclassification_Sheet1.ActiveRowIndex, sprNotesSubclassification_Sheet1.ActiveColumnIndex).BackColor = Color.PeachPuff Then
            sprNotesSubclassification_Sheet1.Cells(sprNotesSubclassification_Sheet1.ActiveRowIndex, sprNotesSubclassification_Sheet1.ActiveColumnIndex).Text = txtNotetext.Text
            blnDataChange = True
        End If
    End Sub

    ''' <summary>
    ''' Writes the visible rows of a sheet to TableNameToSave, mapping each column through its
    ''' header Tag. The FY argument goes into YearDetail and the FY filter takes strFY.
    ''' MemberNameCol picks a column whose text becomes MemberName; the default -1 matches no
    ''' column.
    ''' </summary>
    Private Sub SaveHoriZontalSpreadDetailsWithHeaderLoanAndAdvance(ByRef Spread As FarPoint.Win.Spread.SheetView, ByVal FY As String, ByVal TableNameToSave As String, Optional ByVal MemberNameCol As Integer = -1)
        On Error GoTo Err_Handler

        Dim adpSpreadGetElement As SqlClient.SqlDataAdapter
        Dim dstSpreadGetElement As New DataSet
        Dim dtbSpreadGetElement As New DataTable
        Dim drowSpreadGetElement As DataRow
        Dim ColIndex As Integer
        Dim RowIndex As Integer
        Dim trnSave As SqlClient.SqlTransaction = Nothing

        ' Callers can read blnSaved afterwards; it turns True only after the commit succeeds.
        blnSaved = False
        ' A closed or broken connection is replaced with a new one, and cnDraleTix then refers to
        ' that new connection for every later caller.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        ' The Delete runs before the Select with the same filter, so the Select always returns an
        ' empty table that still carries the column schema. Every row added below is therefore an
        ' insert, and the sheet fully replaces what was stored for this company, year and report
        ' type. The Delete and the inserts share one transaction, so if anything fails later the
        ' deleted rows are restored, the error is only logged, and blnSaved stays False.
        StrSql = "Delete From " + TableNameToSave + " Where CompanyID = @CompanyID And YearDetail = @YearDetail And FY = @FY And ReportType = @ReportType"
        trnSave = cnDraleTix.BeginTransaction()
        Dim cmdInsert As New SqlClient.SqlCommand(StrSql, cnDraleTix)
        ' A command run on a connection with a pending local transaction must have that
        ' transaction assigned, so this line and the matching ones for the select and insert
        ' commands are required.
        cmdInsert.Transaction = trnSave
        AddYearFilterParameters(cmdInsert, FY)
        cmdInsert.ExecuteNonQuery()

        StrSql = "Select * From " + TableNameToSave + " Where CompanyID = @CompanyID And YearDetail = @YearDetail And FY = @FY And ReportType = @ReportType"
        adpSpreadGetElement = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        AddYearFilterParameters(adpSpreadGetElement.SelectCommand, FY)
        ' The select joins the transaction and sees the delete above, which is why it returns no
        ' rows.
        adpSpreadGetElement.SelectCommand.Transaction = trnSave
        adpSpreadGetElement.Fill(dstSpreadGetElement, TableNameToSave)
        dtbSpreadGetElement = dstSpreadGetElement.Tables(TableNameToSave)

        ' NonEmptyRowCount limits the loop to the used area; rows hidden in the row header are
        ' skipped and never stored.
        For RowIndex = 0 To Spread.NonEmptyRowCount - 1
            If Not Spread.RowHeader.Rows(RowIndex).Visible Then Continue For

            drowSpreadGetElement = dtbSpreadGetElement.NewRow
            ' The four key fields are set on every new row, so the inserted rows match the filter
            ' that the delete and later reads use.
            drowSpreadGetElement("CompanyID") = intCompanyID
            drowSpreadGetElement("FY") = strFY
            drowSpreadGetElement("YearDetail") = FY
            drowSpreadGetElement("ReportType") = intNatureOfReport
            ' Each column is skipped when it is hidden, holds buttons or, cell by cell, has the
            ' grey back colour, so none of those values are written.
            For ColIndex = 0 To Spread.ColumnCount - 1
                If Not Spread.ColumnHeader.Columns(ColIndex).Visible Then Continue For
                If TypeOf (Spread.Columns.Get(ColIndex).CellType) Is FarPoint.Win.Spread.CellType.ButtonCellType Then Continue For
                If Spread.Cells(RowIndex, ColIndex).BackColor = Color.FromArgb(224, 224, 224) Then Continue For 'when text is hidden from preparers

                ' Columns not tinted 192,192,255 are stored under the database column named by the
                ' header Tag, so each visible data column's Tag must name a column of the target
                ' table.
                If Spread.Columns.Get(ColIndex).BackColor <> Color.FromArgb(192, 192, 255) Then
                    If ColIndex = MemberNameCol Then
                        drowSpreadGetElement("MemberName") = Trim(Spread.Cells(RowIndex, ColIndex).Text)
                    Else
                        ' Rich-text columns store the cell's Value rather than its displayed Text;
                        ' all other column types store Text.
                        If TypeOf (Spread.Columns.Get(ColIndex).CellType) Is FarPoint.Win.Spread.CellType.RichTextCellType Then
                            drowSpreadGetElement(Spread.ColumnHeader.Columns(ColIndex).Tag) = Spread.Cells(RowIndex, ColIndex).Value
                        Else
                            drowSpreadGetElement(Spread.ColumnHeader.Columns(ColIndex).Tag) = Spread.Cells(RowIndex, ColIndex).Text
                        End If
                    End If
                Else 'if backcolor is 192,192,255 then treated as Member Name
                    ' The cell Tag takes priority for MemberName, and the visible text is used
                    ' only when the Tag is empty or Nothing.
                    If (Trim(Spread.Cells(RowIndex, ColIndex).Tag) = Nothing Or Spread.Cells(RowIndex, ColIndex).Tag = "") Then
                        drowSpreadGetElement("MemberName") = Trim(Spread.Cells(RowIndex, ColIndex).Text)
                    Else
                        drowSpreadGetElement("MemberName") = Trim(Spread.Cells(RowIndex, ColIndex).Tag)
                    End If
                End If
            Next ColIndex
            ' A row whose MemberName is empty is not added, so blank sheet rows inside the
            ' non-empty range are dropped.
            If drowSpreadGetElement("MemberName") <> "" Then dtbSpreadGetElement.Rows.Add(drowSpreadGetElement)
        Next RowIndex

        Dim cmbUpdate As New SqlClient.SqlCommandBuilder
        ' The builder derives its insert from the Select * query, so its column list follows the
        ' table schema that Fill loaded.
        cmbUpdate = New SqlClient.SqlCommandBuilder(adpSpreadGetElement)
        adpSpreadGetElement.InsertCommand = cmbUpdate.GetInsertCommand()
        adpSpreadGetElement.InsertCommand.Transaction = trnSave
        adpSpreadGetElement.Update(dtbSpreadGetElement)
        ' Commit makes the delete and all inserts permanent together; until then other readers see
        ' neither.
        trnSave.Commit()

        blnSaved = True

Exit_Handler:
        Exit Sub

Err_Handler:
        Errors.LogError(Err.Description, "SaveHoriZontalSpreadDetailsWithHeader")
        ' After a commit or rollback the transaction's Connection is Nothing, so this check avoids
        ' a second rollback. It also covers trnSave still being Nothing when the error came before
        ' BeginTransaction.
        If trnSave IsNot Nothing AndAlso trnSave.Connection IsNot Nothing Then trnSave.Rollback()
        Resume Exit_Handler
    End Sub

    ''' <summary>
    ''' Blanks every column's text from row k down to the last non-empty row; k defaults to 0, which
    ''' clears the whole used area.
    ''' </summary>
    Private Sub ClearSpread1(ByRef Spread As FarPoint.Win.Spread.SheetView, Optional ByVal k As Integer = 0)
        'Clears the cell range in Spread

        Dim i As Integer
        Dim j As Integer

        ' The loop bound is read once when the loop starts, so clearing cells does not shrink the
        ' range already being walked.
        For i = k To (Spread.NonEmptyRowCount - 1)
            For j = 0 To Spread.ColumnCount - 1
                Spread.Cells(i, j).Text = ""
            Next j
        Next i
    End Sub
#End Region
#Region "Delete and validate"
    ''' <summary>
    ''' Each delete button passes its own sheet, DiscloserFY, its matching table name and an integer
    ''' to DeleteTableDetails; the producing and preproducing tables are the ones the validate and
    ''' populate routines read.
    ''' </summary>
    Private Sub btnDeleteLongTermTradeReceivables_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteLongTermTradeReceivables.Click
        DeleteTableDetails(SprLongTermTradeReceivables_Sheet1, DiscloserFY, "NotesSubclassificationFY12-DetailsLongTermTradeReceivablesFY12", 1)
    End Sub

    Private Sub btnDeleteDetailProducingProerties_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteDetailProducingProerties.Click
        DeleteTableDetails(sprDetailProducingProerties_Sheet1, DiscloserFY, "NotesSubclassificationFY12-DetailProducingProertiesFY12", 1)
    End Sub

    Private Sub btnDeletePreproducingProperties_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeletePreproducingProperties.Click
        DeleteTableDetails(SprDisclosurePreproducingPropertiesThird_Sheet1, DiscloserFY, "NotesSubclassificationFY12-DisclosurePreproducingPropertiesFY12", 1)
    End Sub

    Private Sub btnDeleteLoansAndAdvances_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteLoansAndAdvances.Click
        DeleteTableDetails(sprLoansAndAdvances_Sheet1, DiscloserFY, "NotesSubclassificationFY12-LoansAndAdvancesFY12", 0)
    End Sub

    ''' <summary>
    ''' Checks that the current-year cash figure agrees across three tables: cash flow, cash flow
    ''' notes and this form's own notes. It either lists all three in the error form or reports
    ''' success.
    ''' </summary>
    Private Sub btnValidateData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidateData.Click
        If blnValidateData = True Then
            ' When a validation is active, the cell in column 0 of ActiveSheet is recoloured. Its
            ' row number comes from column 4 of the active row in frmValidation's grid.
            ActiveSheet.Cells(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value, 0).BackColor = Color.FromArgb(192, 192, 255)
        End If

        Dim cmd As New SqlClient.SqlCommand
        'Validation
        'Cash And Cash Equivalents Balance Notes to Account-CashAndBankBalances
        StrSql = "select * from CashFlowIndirectMethod where CompanyID = @CompanyID and FY = @FY and ReportType = @ReportType and ElementName = 'CashAndCashEquivalentsCashFlowStatement-Closing'"
        cmd = New SqlClient.SqlCommand(StrSql, cnDraleTix)
        cmd.Parameters.AddWithValue("@CompanyID", intCompanyID)
        cmd.Parameters.AddWithValue("@FY", If(strFY, ""))
        cmd.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        Dim fetchvalue As SqlClient.SqlDataReader
        ' Each query takes only its first matching row; if none matches, both amounts stay 0 and
        ' take part in the comparison as 0.
        fetchvalue = cmd.ExecuteReader
        Dim BSCashFlowCYAmount As Double
        Dim BSCashFlowPYAmount As Double
        If fetchvalue.Read = True Then
            BSCashFlowCYAmount = Val(fetchvalue.Item("CYAmount").ToString())
            BSCashFlowPYAmount = Val(fetchvalue.Item("PYAmount").ToString())
        End If
        ' Each reader is closed before the next ExecuteReader because, by default, a connection
        ' serves one open reader at a time.
        fetchvalue.Close()

        StrSql = "select * from NotesCashFlowStatementAndBalance where CompanyID = @CompanyID and FY = @FY and ReportType = @ReportType and ElementName = 'CashAndCashEquivalents'"
        cmd = New SqlClient.SqlCommand(StrSql, cnDraleTix)
        cmd.Parameters.AddWithValue("@CompanyID", intCompanyID)
        cmd.Parameters.AddWithValue("@FY", If(strFY, ""))
        cmd.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        fetchvalue = cmd.ExecuteReader
        Dim NCFCYAmount As Double
        Dim NCFPYAmount As Double
        If fetchvalue.Read = True Then
            NCFCYAmount = Val(fetchvalue.Item("CYAmount").ToString())
            NCFPYAmount = Val(fetchvalue.Item("PYAmount").ToString())
        End If
        fetchvalue.Close()

        StrSql = "select * from NotesSubclassificationFY12 where CompanyID = @CompanyID and FY = @FY and ReportType = @ReportType and ElementName = 'CashAndBankBalances'"
        cmd = New SqlClient.SqlCommand(StrSql, cnDraleTix)
        cmd.Parameters.AddWithValue("@CompanyID", intCompanyID)
        cmd.Parameters.AddWithValue("@FY", If(strFY, ""))
        cmd.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        fetchvalue = cmd.ExecuteReader
        Dim NotesCYAmount As Double
        Dim NotesPYAmount As Double
        If fetchvalue.Read = True Then
            NotesCYAmount = Val(fetchvalue.Item("CYAmount").ToString())
            NotesPYAmount = Val(fetchvalue.Item("PYAmount").ToString())
        End If
        fetchvalue.Close()

        ' Only current-year amounts are compared, and any differing pair fails; for example, 500,
        ' 500 and 450 open the error form, while the previous-year amounts are only displayed.
        If (BSCashFlowCYAmount <> NCFCYAmount) Or (NCFCYAmount <> NotesCYAmount) Or (BSCashFlowCYAmount <> NotesCYAmount) Then
            ' Rows 0 to 2 of the error grid each hold one source, with its section and label in
            ' columns 0 and 1 and its current and previous amounts in columns 2 and 3.
            frmError.sprvalidation_Sheet1.Cells(0, 0).Text = "[200600] Notes - Subclassification and notes on liabilities and assets"
            frmError.sprvalidation_Sheet1.Cells(0, 1).Text = "Cash And Bank Balances"
            frmError.sprvalidation_Sheet1.Cells(0, 2).Text = NotesCYAmount
            frmError.sprvalidation_Sheet1.Cells(0, 3).Text = NotesPYAmount
            frmError.sprvalidation_Sheet1.Cells(1, 0).Text = "[100400] Statement of Cash Flow, Indirect Method"
            frmError.sprvalidation_Sheet1.Cells(1, 1).Text = "Equivalents Cash Flow Statement-Closing"
            frmError.sprvalidation_Sheet1.Cells(1, 2).Text = BSCashFlowCYAmount
            frmError.sprvalidation_Sheet1.Cells(1, 3).Text = BSCashFlowPYAmount
            frmError.sprvalidation_Sheet1.Cells(2, 0).Text = "[202700] Notes - Cash Flow Statements"
            frmError.sprvalidation_Sheet1.Cells(2, 1).Text = "Cash And Cash Equivalents"
            frmError.sprvalidation_Sheet1.Cells(2, 2).Text = NCFCYAmount
            frmError.sprvalidation_Sheet1.Cells(2, 3).Text = NCFPYAmount

            frmError.Show()
        Else
            MsgBox("Sheet Validated Successfully")
        End If
    End Sub

    ''' <summary>
    ''' Closes the validation form, runs ValidateBSDetailTable on the long-term trade receivables
    ''' sheet, then shows the validation form and brings it to the front.
    ''' </summary>
    Private Sub btnValidateDataPrintLongTermTradeReceivables_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidateDataPrintLongTermTradeReceivables.Click
        If blnValidateData = True Then
            ActiveSheet.Cells(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value, 0).BackColor = Color.FromArgb(192, 192, 255)
        End If
        ' The validation form is closed before the run and shown again afterwards, so it reappears
        ' above this form once the check is done.
        frmValidation.Close()
        ValidateBSDetailTable(SprLongTermTradeReceivables_Sheet1, DiscloserFY)
        frmValidation.Show()
        frmValidation.BringToFront()
    End Sub

    ''' <summary>
    ''' Refuses to validate when the first data cell of the loans and advances sheet is blank.
    ''' Otherwise it runs the same close, validate and show sequence as the trade receivables
    ''' button.
    ''' </summary>
    Private Sub btnValidateDataPrintLoansAndAdvances_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidateDataPrintLoansAndAdvances.Click
        If (sprLoansAndAdvances_Sheet1.Cells(0, 1).Text = "") Then
            MsgBox("Please Enter Data and then Validate")
            Exit Sub
        Else
            If blnValidateData = True Then
                ' Here the highlighted cell's row and column come from columns 4 and 5 of the
                ' validation grid's active row, and it is reset to white.
                ActiveSheet.Cells(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value, frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 5).Value).BackColor = Color.White
            End If
            frmValidation.Close()
            ValidateBSDetailTable(sprLoansAndAdvances_Sheet1, DiscloserFY)
            frmValidation.Show()
            frmValidation.BringToFront()
        End If
    End Sub
#End Region
#Region "Delete Row"
    ''' <summary>
    ''' Removes the active row only while the loans and advances grid has focus; the stored rows
    ''' change only on the next save, which replaces them with what the sheet shows.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        If Me.ActiveControl.Equals(sprLoansAndAdvances) Then
            sprLoansAndAdvances_Sheet1.ActiveRow.Remove()
        End If
    End Sub
#End Region
End Class
