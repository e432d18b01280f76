Imports System.Data.SqlClient
Imports FarPoint.Win.Spread
Imports FarPoint.Win
Imports FarPoint.Win.Spread.Model

Partial Public Class frmNotesBorrowing
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the borrowing summary grid for the current company, FY, year detail and report
    ''' type. Twelve query blocks run in a fixed order. Each block appends one row per time-period
    ''' and subclassification group, under a fixed parent member in column 1, and then merges the
    ''' text columns 4, 5, 8, 9 and 10 from the detail grid. The summary is saved at the end only if
    ''' it has content.
    ''' </summary>
    Private Sub btnBorrowingSummary_Click(sender As System.Object, e As System.EventArgs) Handles btnBorrowingSummary.Click
        ' Any runtime error jumps to PROC_ERR, which logs it and leaves. This includes a SQL
        ' convert failure on text that is not a number. Rows already written stay in the grid, and
        ' the summary save at the end is not reached.
        On Error GoTo PROC_ERR
        ' This call runs before the queries. The queries read the table named here, so they only
        ' see what this call stores from the detail grid.
        DRALETIX.SaveHoriZontalSpreadDetailsWithHeader(sprDetailsOfBorrowings_Sheet1, DiscloserFY, "[NotesBorrowingFY12 - NotesDetailsOfBorrowingFY12]", -1)
        ' i holds the last summary row written and carries across all twelve blocks, so each block
        ' appends below the previous one. L walks the detail grid rows.
        Dim i, L As Integer
        ' rdoRs is Nothing until the first ExecuteReader returns. An error raised before any
        ' query, such as in the save call at the top, reaches the error handler with rdoRs still
        ' Nothing, and the handler tests for that before it tries to close anything.
        Dim rdoRs As SqlDataReader
        Dim rdoCmd As New SqlCommand
        ' The group is hidden before it is moved, resized and filled. Nothing later in this
        ' handler sets Visible back to True.
        grpBorrowingSummary.Visible = False
        ' Fixed coordinates inside the group's container are applied on every click, so any
        ' earlier move of the group is undone here.
        grpBorrowingSummary.Top = 80
        grpBorrowingSummary.Left = 1
        ' Raises the group above sibling controls in the same container. Once it is shown, it
        ' covers any control it overlaps instead of sitting behind it.
        grpBorrowingSummary.BringToFront()
        ' The group is 20 narrower than the main form and the spread is 40 narrower than the
        ' group. For example, a main form 1200 wide gives a group of 1180 and a spread of 1140.
        grpBorrowingSummary.Width = frmMainForm.Width - 20
        ' The spread width is computed from the group width set just above, so the two assignments
        ' must stay in this order. Swapped, the spread would be sized from the group's previous
        ' width.
        sprBorrowingSummary.Width = grpBorrowingSummary.Width - 40


        ' Runs before i is reset and before any query, so whatever it does to the summary sheet
        ' happens before the twelve blocks start writing from row 0.
        ClearSpread1(sprBorrowingSummary_Sheet1)
        ' i starts at -1 because every block adds 1 before writing, so the first row written is
        ' row 0.
        i = -1

        ' Block 1 sums only the debenture members: fully, partly and non-convertible, each by
        ' holder type. Rows are grouped by time period and subclassification and labelled
        ' DebenturesMember. isnull(x,'') followed by convert to float turns a null into 0 in SQL
        ' Server. As a result, a group whose amounts are all null sums to 0, not null. Text that
        ' is not a number fails the convert, and the error ends the whole handler.
        DRALETIX.StrSql = "Select ClassificationBasedOnTimePeriodAxis, SubclassificationOfBorrowingsAxis, " & _
                        " sum(convert(float,isnull(Borrowings,'')))as Borrowings, " & _
                        "Sum(convert(float,isnull(AggregateAmountOfLoansGuaranteedByDirectors,''))) as AggregateAmountOfLoansGuaranteedByDirectors, " & _
                        "Sum(convert(float,isnull(AggregateAmountOfLoansGuaranteedByOthers,''))) as AggregateAmountOfLoansGuaranteedByOthers, " & _
                        "Sum(convert(float,isnull(OutstandingAmountOfContinuingDefaultPrincipal,''))) as OutstandingAmountOfContinuingDefaultPrincipal, " & _
                        "Sum(convert(float,isnull(OutstandingAmountOfContinuingDefaultInterest,''))) as OutstandingAmountOfContinuingDefaultInterest " & _
                        " From [NotesBorrowingFY12 - NotesDetailsOfBorrowingFY12] " & _
                        "Where CompanyID = " & DRALETIX.intCompanyID.ToString & " And FY = @FY " & _
                        "And ClassificationOfBorrowingsAxis IN('FullyConvertibleDebenturesBanksMember','FullyConvertibleDebenturesGovernmentSemiGovernmentMember','FullyConvertibleDebenturesIntercorporateMember','FullyConvertibleDebenturesOthersMember','PartlyConvertibleDebenturesBanksMember','PartlyConvertibleDebenturesGovernmentSemiGovernmentMember','PartlyConvertibleDebenturesIntercorporateMember','PartlyConvertibleDebenturesOthersMember','NonConvertibleDebenturesBanksMember','NonConvertibleDebenturesGovernmentSemiGovernmentMember','NonConvertibleDebenturesIntercorporateMember','NonConvertibleDebenturesOthersMember') " & _
                        "And YearDetail = @YearDetail And ReportType =" & DRALETIX.intNatureOfReport.ToString & _
                        " Group By ClassificationBasedOnTimePeriodAxis,  SubclassificationOfBorrowingsAxis"
        ' A new command is built for every block, so @FY and @YearDetail are each added once.
        ' Adding the same names again to a reused command would make SqlClient reject the
        ' duplicate parameter.
        rdoCmd = New SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        ' A Nothing FY is sent as an empty string. A parameter whose value is Nothing counts as
        ' not supplied, and the command would fail.
        rdoCmd.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        ' YearDetail is taken from the label text, so the label must already show the year the
        ' summary is built for.
        rdoCmd.Parameters.AddWithValue("@YearDetail", lblFY.Text)
        ' The query has no ORDER BY, so the order of groups within a block is whatever the server
        ' returns.
        rdoRs = rdoCmd.ExecuteReader
        ' Each result row becomes one summary row, so the number of rows a block adds equals its
        ' number of groups.
        Do While rdoRs.Read = True
            ' If the reader returns no groups, this line never runs. An empty block therefore
            ' leaves no gap, and the next block writes directly below the previous block's last
            ' row.
            i = i + 1
            ' A row is added when i reaches the last existing row, which leaves one blank row
            ' after the data. For example, with RowCount 5, rows 0 to 3 are written without
            ' growth; at i = 4, RowCount becomes 6. Adding one row per step is enough because i
            ' rises by exactly 1 each time.
            If i >= sprBorrowingSummary_Sheet1.RowCount - 1 Then sprBorrowingSummary_Sheet1.RowCount = sprBorrowingSummary_Sheet1.RowCount + 1
            ' Columns 0 and 2 are also the key the merge loop below matches on, so they must be
            ' filled before that loop runs.
            sprBorrowingSummary_Sheet1.Cells(i, 0).Text = IIf(IsDBNull(rdoRs("ClassificationBasedOnTimePeriodAxis")) = True, "", rdoRs("ClassificationBasedOnTimePeriodAxis"))
            ' Every row from this block gets this fixed parent member. The query groups carry no
            ' classification column of their own.
            sprBorrowingSummary_Sheet1.Cells(i, 1).Text = "DebenturesMember"
            ' A null subclassification is shown as an empty cell. The merge below then matches it
            ' against detail rows whose column 2 is also empty, because the comparison uses the
            ' displayed text only.
            sprBorrowingSummary_Sheet1.Cells(i, 2).Text = IIf(IsDBNull(rdoRs("SubclassificationOfBorrowingsAxis")) = True, "", rdoRs("SubclassificationOfBorrowingsAxis"))
            ' Borrowings is shown even when it is 0. After the isnull in the query a group sum is
            ' never null, and unlike columns 6, 7, 11 and 12 this column is not blanked on zero.
            sprBorrowingSummary_Sheet1.Cells(i, 3).Text = IIf(IsDBNull(rdoRs("Borrowings")) = True, "", rdoRs("Borrowings"))
            ' Columns 4, 5, 8, 9 and 10 must start empty. The merge below takes the first detail
            ' text as it is only when the cell is empty.
            sprBorrowingSummary_Sheet1.Cells(i, 4).Text = ""
            ' Without this reset, text left in the cell from before would be taken as an already
            ' started list, and the first detail value would be appended to it instead of
            ' replacing it.
            sprBorrowingSummary_Sheet1.Cells(i, 5).Text = ""
            ' Guarantee amounts are shown only when the sum is nonzero. A sum of 0, which includes
            ' groups whose source rows were all null, leaves the cell blank; a sum of 1500 shows
            ' as 1500.
            sprBorrowingSummary_Sheet1.Cells(i, 6).Text = IIf(Val(IIf(IsDBNull(rdoRs("AggregateAmountOfLoansGuaranteedByDirectors")) = True, "", rdoRs("AggregateAmountOfLoansGuaranteedByDirectors"))) <> 0, IIf(IsDBNull(rdoRs("AggregateAmountOfLoansGuaranteedByDirectors")) = True, "", rdoRs("AggregateAmountOfLoansGuaranteedByDirectors")), "")
            ' Same zero-to-blank rule as column 6, applied to the sum guaranteed by others. IIf
            ' evaluates both branches, so the reader column is read even when the result is blank,
            ' which costs only extra reads.
            sprBorrowingSummary_Sheet1.Cells(i, 7).Text = IIf(Val(IIf(IsDBNull(rdoRs("AggregateAmountOfLoansGuaranteedByOthers")) = True, "", rdoRs("AggregateAmountOfLoansGuaranteedByOthers"))) <> 0, IIf(IsDBNull(rdoRs("AggregateAmountOfLoansGuaranteedByOthers")) = True, "", rdoRs("AggregateAmountOfLoansGuaranteedByOthers")), "")
            sprBorrowingSummary_Sheet1.Cells(i, 8).Text = ""
            sprBorrowingSummary_Sheet1.Cells(i, 9).Text = ""
            sprBorrowingSummary_Sheet1.Cells(i, 10).Text = ""
            ' The continuing-default principal and interest columns follow the same rule: a zero
            ' sum is shown as blank.
            sprBorrowingSummary_Sheet1.Cells(i, 11).Text = IIf(Val(IIf(IsDBNull(rdoRs("OutstandingAmountOfContinuingDefaultPrincipal")) = True, "", rdoRs("OutstandingAmountOfContinuingDefaultPrincipal"))) <> 0, IIf(IsDBNull(rdoRs("OutstandingAmountOfContinuingDefaultPrincipal")) = True, "", rdoRs("OutstandingAmountOfContinuingDefaultPrincipal")), "")
            ' Only an exact 0 is blanked. A sum of -250 is nonzero and shows as -250, so negative
            ' amounts in the source table pass through unchanged.
            sprBorrowingSummary_Sheet1.Cells(i, 12).Text = IIf(Val(IIf(IsDBNull(rdoRs("OutstandingAmountOfContinuingDefaultInterest")) = True, "", rdoRs("OutstandingAmountOfContinuingDefaultInterest"))) <> 0, IIf(IsDBNull(rdoRs("OutstandingAmountOfContinuingDefaultInterest")) = True, "", rdoRs("OutstandingAmountOfContinuingDefaultInterest")), "")
            ' Scans detail rows 0 to NonEmptyRowCount - 1. With an empty detail grid the loop body
            ' never runs, and the text columns stay blank.
            For L = 0 To sprDetailsOfBorrowings_Sheet1.NonEmptyRowCount - 1
                ' A detail row contributes only when both its time period (column 0) and its
                ' subclassification (column 2) equal those of the summary row.
                If sprBorrowingSummary_Sheet1.Cells(i, 0).Text = sprDetailsOfBorrowings_Sheet1.Cells(L, 0).Text And sprBorrowingSummary_Sheet1.Cells(i, 2).Text = sprDetailsOfBorrowings_Sheet1.Cells(L, 2).Text Then
                    ' Detail column 1 holds the row's own classification. The Case list repeats
                    ' this block's IN list, so the merged text comes from the same classifications
                    ' that were summed.
                    Select Case sprDetailsOfBorrowings_Sheet1.Cells(L, 1).Text
                        ' A detail row whose column 1 holds any other member matches no Case and
                        ' adds nothing, even when its time period and subclassification match this
                        ' summary row.
                        Case "FullyConvertibleDebenturesBanksMember", "FullyConvertibleDebenturesGovernmentSemiGovernmentMember", "FullyConvertibleDebenturesIntercorporateMember", "FullyConvertibleDebenturesOthersMember", "PartlyConvertibleDebenturesBanksMember", "PartlyConvertibleDebenturesGovernmentSemiGovernmentMember", "PartlyConvertibleDebenturesIntercorporateMember", "PartlyConvertibleDebenturesOthersMember", "NonConvertibleDebenturesBanksMember", "NonConvertibleDebenturesGovernmentSemiGovernmentMember", "NonConvertibleDebenturesIntercorporateMember", "NonConvertibleDebenturesOthersMember"
                            ' Merge rule: the first text is taken as it is, and later text is
                            ' appended after ", " only when it differs from the whole string built
                            ' so far. For example, A, then B, then A gives "A, B, A", because the
                            ' third A is compared with "A, B". A blank detail cell after "A" gives
                            ' "A, ".
                            If sprBorrowingSummary_Sheet1.Cells(i, 4).Text = "" Then
                                ' The first match is copied even when it is blank. Copying an
                                ' empty cell leaves the summary cell empty, so the next matching
                                ' detail row is again treated as the first. Example: detail texts
                                ' "", "", "A" give "A".
                                sprBorrowingSummary_Sheet1.Cells(i, 4).Text = sprDetailsOfBorrowings_Sheet1.Cells(L, 4).Text
                            ElseIf sprDetailsOfBorrowings_Sheet1.Cells(L, 4).Text <> sprBorrowingSummary_Sheet1.Cells(i, 4).Text Then
                                ' The comparison uses the exact text. "A" and "A " (with a
                                ' trailing space) count as different, so both end up in the list
                                ' as "A, A ".
                                sprBorrowingSummary_Sheet1.Cells(i, 4).Text = sprBorrowingSummary_Sheet1.Cells(i, 4).Text & ", " & sprDetailsOfBorrowings_Sheet1.Cells(L, 4).Text
                            End If

                            ' Columns 5, 8, 9 and 10 each apply the same rule on their own, so
                            ' each column's list can end up a different length.
                            If sprBorrowingSummary_Sheet1.Cells(i, 5).Text = "" Then
                                ' Column 5 is tracked separately from column 4. Detail rows
                                ' "A"/"X" then "A"/"Y" (columns 4/5) give column 4 "A" and column
                                ' 5 "X, Y", because the second A equals the whole column 4 text
                                ' and is skipped.
                                sprBorrowingSummary_Sheet1.Cells(i, 5).Text = sprDetailsOfBorrowings_Sheet1.Cells(L, 5).Text
                            ElseIf sprDetailsOfBorrowings_Sheet1.Cells(L, 5).Text <> sprBorrowingSummary_Sheet1.Cells(i, 5).Text Then
                                ' Blanks are neither trimmed nor skipped when appending. Column 5
                                ' holding "X", followed by a matching detail row with an empty
                                ' cell, gives "X, ". A second empty cell is compared with "X, ",
                                ' differs, and gives "X, , ".
                                sprBorrowingSummary_Sheet1.Cells(i, 5).Text = sprBorrowingSummary_Sheet1.Cells(i, 5).Text & ", " & sprDetailsOfBorrowings_Sheet1.Cells(L, 5).Text
                            End If

                            If sprBorrowingSummary_Sheet1.Cells(i, 8).Text = "" Then
                                ' L counts up from detail row 0, so column 8 takes the first
                                ' matching value in detail-grid order. Reordering the detail grid
                                ' changes which value comes first and the order of the list.
                                sprBorrowingSummary_Sheet1.Cells(i, 8).Text = sprDetailsOfBorrowings_Sheet1.Cells(L, 8).Text
                            ElseIf sprDetailsOfBorrowings_Sheet1.Cells(L, 8).Text <> sprBorrowingSummary_Sheet1.Cells(i, 8).Text Then
                                ' Each differing value makes the list longer, with no cap. Three
                                ' distinct values P, Q and R give "P, Q, R", with two separators.
                                sprBorrowingSummary_Sheet1.Cells(i, 8).Text = sprBorrowingSummary_Sheet1.Cells(i, 8).Text & ", " & sprDetailsOfBorrowings_Sheet1.Cells(L, 8).Text
                            End If

                            If sprBorrowingSummary_Sheet1.Cells(i, 9).Text = "" Then
                                ' Column 9 applies the same rule as the columns before it. Its
                                ' starting value depends only on the first matching detail row in
                                ' this block's Case list.
                                sprBorrowingSummary_Sheet1.Cells(i, 9).Text = sprDetailsOfBorrowings_Sheet1.Cells(L, 9).Text
                            ElseIf sprDetailsOfBorrowings_Sheet1.Cells(L, 9).Text <> sprBorrowingSummary_Sheet1.Cells(i, 9).Text Then
                                sprBorrowingSummary_Sheet1.Cells(i, 9).Text = sprBorrowingSummary_Sheet1.Cells(i, 9).Text & ", " & sprDetailsOfBorrowings_Sheet1.Cells(L, 9).Text
                            End If

                            If sprBorrowingSummary_Sheet1.Cells(i, 10).Text = "" Then
                                ' A summary row whose key matches no detail row, or matches only
                                ' detail rows with members outside this Case list, keeps all five
                                ' text columns empty.
                                sprBorrowingSummary_Sheet1.Cells(i, 10).Text = sprDetailsOfBorrowings_Sheet1.Cells(L, 10).Text
                            ElseIf sprDetailsOfBorrowings_Sheet1.Cells(L, 10).Text <> sprBorrowingSummary_Sheet1.Cells(i, 10).Text Then
                                sprBorrowingSummary_Sheet1.Cells(i, 10).Text = sprBorrowingSummary_Sheet1.Cells(i, 10).Text & ", " & sprDetailsOfBorrowings_Sheet1.Cells(L, 10).Text
                            End If
                    End Select
                End If
            Next
        Loop
        ' The reader must be closed before the next ExecuteReader. SqlClient allows one open
        ' reader per connection unless MARS is enabled.
        rdoRs.Close()

        ' Block 2 uses the debenture members of block 1 plus BondsMember, labelled
        ' BondsDebenturesMember. Every debenture amount is therefore summed here, in block 1 and
        ' again in the BorrowingsMember block. Adding column 3 over the whole grid would count it
        ' several times.
        DRALETIX.StrSql = "Select ClassificationBasedOnTimePeriodAxis, SubclassificationOfBorrowingsAxis, " & _
                                " sum(convert(float,isnull(Borrowings,'')))as Borrowings, " & _
                                "Sum(convert(float,isnull(AggregateAmountOfLoansGuaranteedByDirectors,''))) as AggregateAmountOfLoansGuaranteedByDirectors, " & _
                                "Sum(convert(float,isnull(AggregateAmountOfLoansGuaranteedByOthers,''))) as AggregateAmountOfLoansGuaranteedByOthers, " & _
                                "Sum(convert(float,isnull(OutstandingAmountOfContinuingDefaultPrincipal,''))) as OutstandingAmountOfContinuingDefaultPrincipal, " & _
                                "Sum(convert(float,isnull(OutstandingAmountOfContinuingDefaultInterest,''))) as OutstandingAmountOfContinuingDefaultInterest " & _
                        " From [NotesBorrowingFY12 - NotesDetailsOfBorrowingFY12] " & _
                        "Where CompanyID = " & DRALETIX.intCompanyID.ToString & " And FY = @FY " & _
                        "And ClassificationOfBorrowingsAxis IN('BondsMember','FullyConvertibleDebenturesBanksMember','FullyConvertibleDebenturesGovernmentSemiGovernmentMember','FullyConvertibleDebenturesIntercorporateMember','FullyConvertibleDebenturesOthersMember','PartlyConvertibleDebenturesBanksMember','PartlyConvertibleDebenturesGovernmentSemiGovernmentMember','PartlyConvertibleDebenturesIntercorporateMember','PartlyConvertibleDebenturesOthersMember','NonConvertibleDebenturesBanksMember','NonConvertibleDebenturesGovernmentSemiGovernmentMember','NonConvertibleDebenturesIntercorporateMember','NonConvertibleDebenturesOthersMember') " & _
                        "And YearDetail = @YearDetail And ReportType =" & DRALETIX.intNatureOfReport.ToString & _
                        " Group By ClassificationBasedOnTimePeriodAxis,  SubclassificationOfBorrowingsAxis"
        ' Block 2 gets its own command on the same shared connection. The previous command object
        ' is replaced here and not used again.
        rdoCmd = New SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        ' AddWithValue infers the SQL type from the .NET String, so the value goes to the server
        ' as nvarchar and is compared there with the FY column.
        rdoCmd.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        rdoCmd.Parameters.AddWithValue("@YearDetail", lblFY.Text)
        ' ExecuteReader raises an error if the shared connection is not open. Control then goes to
        ' PROC_ERR, with the block 1 rows already in the grid and no summary saved.
        rdoRs = rdoCmd.ExecuteReader
        Do While rdoRs.Read = True
            ' i continues from the last block 1 row, so block 2 rows start directly after them. If
            ' block 1 returned nothing, block 2 starts at row 0.
            i = i + 1
            If i >= sprBorrowingSummary_Sheet1.RowCount - 1 Then sprBorrowingSummary_Sheet1.RowCount = sprBorrowingSummary_Sheet1.RowCount + 1
            sprBorrowingSummary_Sheet1.Cells(i, 0).Text = IIf(IsDBNull(rdoRs("ClassificationBasedOnTimePeriodAxis")) = True, "", rdoRs("ClassificationBasedOnTimePeriodAxis"))
            ' The rows here overlap the DebenturesMember rows above for the same time period and
            ' subclassification. They differ only by any BondsMember amounts.
            sprBorrowingSummary_Sheet1.Cells(i, 1).Text = "BondsDebenturesMember"
            ' GROUP BY keeps a null subclassification and an empty-text subclassification as
            ' separate groups, but both are shown here as an empty cell. Two rows in one block can
            ' therefore look as if they have the same key, and the merge fills both from the same
            ' detail rows.
            sprBorrowingSummary_Sheet1.Cells(i, 2).Text = IIf(IsDBNull(rdoRs("SubclassificationOfBorrowingsAxis")) = True, "", rdoRs("SubclassificationOfBorrowingsAxis"))
            ' Example for one key: debentures 1000 and bonds 200. The block 1 row shows 1000 and
            ' this row shows 1200, so the difference between the two rows is the bond amount.
            sprBorrowingSummary_Sheet1.Cells(i, 3).Text = IIf(IsDBNull(rdoRs("Borrowings")) = True, "", rdoRs("Borrowings"))
            sprBorrowingSummary_Sheet1.Cells(i, 4).Text = ""
            sprBorrowingSummary_Sheet1.Cells(i, 5).Text = ""
            sprBorrowingSummary_Sheet1.Cells(i, 6).Text = IIf(Val(IIf(IsDBNull(rdoRs("AggregateAmountOfLoansGuaranteedByDirectors")) = True, "", rdoRs("AggregateAmountOfLoansGuaranteedByDirectors"))) <> 0, IIf(IsDBNull(rdoRs("AggregateAmountOfLoansGuaranteedByDirectors")) = True, "", rdoRs("AggregateAmountOfLoansGuaranteedByDirectors")), "")
            sprBorrowingSummary_Sheet1.Cells(i, 7).Text = IIf(Val(IIf(IsDBNull(rdoRs("AggregateAmountOfLoansGuaranteedByOthers")) = True, "", rdoRs("AggregateAmountOfLoansGuaranteedByOthers"))) <> 0, IIf(IsDBNull(rdoRs("AggregateAmountOfLoansGuaranteedByOthers")) = True, "", rdoRs("AggregateAmountOfLoansGuaranteedByOthers")), "")
            sprBorrowingSummary_Sheet1.Cells(i, 8).Text = ""
            sprBorrowingSummary_Sheet1.Cells(i, 9).Text = ""
            sprBorrowingSummary_Sheet1.Cells(i, 10).Text = ""
            sprBorrowingSummary_Sheet1.Cells(i, 11).Text = IIf(Val(IIf(IsDBNull(rdoRs("OutstandingAmountOfContinuingDefaultPrincipal")) = True, "", rdoRs("OutstandingAmountOfContinuingDefaultPrincipal"))) <> 0, IIf(IsDBNull(rdoRs("OutstandingAmountOfContinuingDefaultPrincipal")) = True, "", rdoRs("OutstandingAmountOfContinuingDefaultPrincipal")), "")
            sprBorrowingSummary_Sheet1.Cells(i, 12).Text = IIf(Val(IIf(IsDBNull(rdoRs("OutstandingAmountOfContinuingDefaultInterest")) = True, "", rdoRs("OutstandingAmountOfContinuingDefaultInterest"))) <> 0, IIf(IsDBNull(rdoRs("OutstandingAmountOfContinuingDefaultInterest")) = True, "", rdoRs("OutstandingAmountOfContinuingDefaultInterest")), "")
            ' The detail scan repeats in full for each summary row. For example, 40 summary rows
            ' over 250 detail rows means 10000 key checks across the whole handler.
            For L = 0 To sprDetailsOfBorrowings_Sheet1.NonEmptyRowCount - 1
                ' VB's And evaluates both comparisons even when the first is False. Both are only
                ' reads of cell text, so the extra work changes no result.
                If sprBorrowingSummary_Sheet1.Cells(i, 0).Text = sprDetailsOfBorrowings_Sheet1.Cells(L, 0).Text And sprBorrowingSummary_Sheet1.Cells(i, 2).Text = sprDetailsOfBorrowings_Sheet1.Cells(L, 2).Text Then
                    Select Case sprDetailsOfBorrowings_Sheet1.Cells(L, 1).Text
                        ' This Case list includes BondsMember to match this block's IN list, so
                        ' bond rows also add their text to these summary rows.
                        Case "BondsMember", "FullyConvertibleDebenturesBanksMember", "FullyConvertibleDebenturesGovernmentSemiGovernmentMember", "FullyConvertibleDebenturesIntercorporateMember", "FullyConvertibleDebenturesOthersMember", "PartlyConvertibleDebenturesBanksMember", "PartlyConvertibleDebenturesGovernmentSemiGovernmentMember", "PartlyConvertibleDebenturesIntercorporateMember", "PartlyConvertibleDebenturesOthersMember", "NonConvertibleDebenturesBanksMember", "NonConvertibleDebenturesGovernmentSemiGovernmentMember", "NonConvertibleDebenturesIntercorporateMember", "NonConvertibleDebenturesOthersMember"
                            ' A BondsMember detail row adds its text here. Block 1 rows never pick
                            ' that text up, because their Case list does not include BondsMember.
                            If sprBorrowingSummary_Sheet1.Cells(i, 4).Text = "" Then
                                sprBorrowingSummary_Sheet1.Cells(i, 4).Text = sprDetailsOfBorrowings_Sheet1.Cells(L, 4).Text
                            ElseIf sprDetailsOfBorrowings_Sheet1.Cells(L, 4).Text <> sprBorrowingSummary_Sheet1.Cells(i, 4).Text Then
                                sprBorrowingSummary_Sheet1.Cells(i, 4).Text = sprBorrowingSummary_Sheet1.Cells(i, 4).Text & ", " & sprDetailsOfBorrowings_Sheet1.Cells(L, 4).Text
                            End If

                            If sprBorrowingSummary_Sheet1.Cells(i, 5).Text = "" Then
                                sprBorrowingSummary_Sheet1.Cells(i, 5).Text = sprDetailsOfBorrowings_Sheet1.Cells(L, 5).Text
                            ElseIf sprDetailsOfBorrowings_Sheet1.Cells(L, 5).Text <> sprBorrowingSummary_Sheet1.Cells(i, 5).Text Then
                                sprBorrowingSummary_Sheet1.Cells(i, 5).Text = sprBorrowingSummary_Sheet1.Cells(i, 5).Text & ", " & sprDetailsOfBorrowings_Sheet1.Cells(L, 5).Text
                            End If

                            If sprBorrowingSummary_Sheet1.Cells(i, 8).Text = "" Then
                                sprBorrowingSummary_Sheet1.Cells(i, 8).Text = sprDetailsOfBorrowings_Sheet1.Cells(L, 8).Text
                            ElseIf sprDetailsOfBorrowings_Sheet1.Cells(L, 8).Text <> sprBorrowingSummary_Sheet1.Cells(i, 8).Text Then
                                sprBorrowingSummary_Sheet1.Cells(i, 8).Text = sprBorrowingSummary_Sheet1.Cells(i, 8).Text & ", " & sprDetailsOfBorrowings_Sheet1.Cells(L, 8).Text
                            End If

                            If sprBorrowingSummary_Sheet1.Cells(i, 9).Text = "" Then
                                sprBorrowingSummary_Sheet1.Cells(i, 9).Text = sprDetailsOfBorrowings_Sheet1.Cells(L, 9).Text
                            ElseIf sprDetailsOfBorrowings_Sheet1.Cells(L, 9).Text <> sprBorrowingSummary_Sheet1.Cells(i, 9).Text Then
                                sprBorrowingSummary_Sheet1.Cells(i, 9).Text = sprBorrowingSummary_Sheet1.Cells(i, 9).Text & ", " & sprDetailsOfBorrowings_Sheet1.Cells(L, 9).Text
                            End If

                            If sprBorrowingSummary_Sheet1.Cells(i, 10).Text = "" Then
                                sprBorrowingSummary_Sheet1.Cells(i, 10).Text = sprDetailsOfBorrowings_Sheet1.Cells(L, 10).Text
                            ElseIf sprDetailsOfBorrowings_Sheet1.Cells(L, 10).Text <> sprBorrowingSummary_Sheet1.Cells(i, 10).Text Then
                                sprBorrowingSummary_Sheet1.Cells(i, 10).Text = sprBorrowingSummary_Sheet1.Cells(i, 10).Text & ", " & sprDetailsOfBorrowings_Sheet1.Cells(L, 10).Text
                            End If
                    End Select
                End If
            Next
        Loop
        ' Closed before block 3 runs. An error between this block's ExecuteReader and this line
        ' skips the Close and leaves the open reader for PROC_ERR to close.
        rdoRs.Close()

        ' Block 3 covers rupee and foreign currency term loans from banks, labelled
        ' TermLoansFromBanksMember.
        DRALETIX.StrSql = "Select ClassificationBasedOnTimePeriodAxis, SubclassificationOfBorrowingsAxis, " & _
                               " sum(convert(float,isnull(Borrowings,'')))as Borrowings, " & _
                               "Sum(convert(float,isnull(AggregateAmountOfLoansGuaranteedByDirectors,''))) as AggregateAmountOfLoansGuaranteedByDirectors, " & _
                               "Sum(convert(float,isnull(AggregateAmountOfLoansGuaranteedByOthers,''))) as AggregateAmountOfLoansGuaranteedByOthers, " & _
                               "Sum(convert(float,isnull(OutstandingAmountOfContinuingDefaultPrincipal,''))) as OutstandingAmountOfContinuingDefaultPrincipal, " & _
                               "Sum(convert(float,isnull(OutstandingAmountOfContinuingDefaultInterest,''))) as OutstandingAmountOfContinuingDefaultInterest " & _
                       " From [NotesBorrowingFY12 - NotesDetailsOfBorrowingFY12] " & _
                       "Where CompanyID = " & DRALETIX.intCompanyID.ToString & " And FY = @FY " & _
                       "And ClassificationOfBorrowingsAxis IN('RupeeTermLoansFromBanksMember','ForeignCurrencyTermLoansFromBanksMember') " & _
                       "And YearDetail = @YearDetail And ReportType =" & DRALETIX.intNatureOfReport.ToString & _
                       " Group By ClassificationBasedOnTimePeriodAxis,  SubclassificationOfBorrowingsAxis"
        ' Each block rebuilds DRALETIX.StrSql before this call, so the shared StrSql holds block
        ' 12's statement once the handler finishes.
        rdoCmd = New SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        rdoCmd.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        rdoCmd.Parameters.AddWithValue("@YearDetail", lblFY.Text)
        rdoRs = rdoCmd.ExecuteReader
        Do While rdoRs.Read = True
            i = i + 1
            ' The growth check runs for each row in each block. Starting from RowCount 5, writing
            ' 10 rows leaves RowCount at 11. Rows 0 to 3 fit, then each of i = 4 to 9 adds one
            ' row, so one blank row always trails the last one written.
            If i >= sprBorrowingSummary_Sheet1.RowCount - 1 Then sprBorrowingSummary_Sheet1.RowCount = sprBorrowingSummary_Sheet1.RowCount + 1
            sprBorrowingSummary_Sheet1.Cells(i, 0).Text = IIf(IsDBNull(rdoRs("ClassificationBasedOnTimePeriodAxis")) = True, "", rdoRs("ClassificationBasedOnTimePeriodAxis"))
            ' Term loans from banks and from others get separate labels in blocks 3 and 4, and are
            ' summed together again in block 5.
            sprBorrowingSummary_Sheet1.Cells(i, 1).Text = "TermLoansFromBanksMember"
            sprBorrowingSummary_Sheet1.Cells(i, 2).Text = IIf(IsDBNull(rdoRs("SubclassificationOfBorrowingsAxis")) = True, "", rdoRs("SubclassificationOfBorrowingsAxis"))
            ' A group exists only when the table holds at least one row with one of the two bank
            ' term loan members for that key. A key with no bank term loans produces no row here,
            ' rather than a row of 0.
            sprBorrowingSummary_Sheet1.Cells(i, 3).Text = IIf(IsDBNull(rdoRs("Borrowings")) = True, "", rdoRs("Borrowings"))
            sprBorrowingSummary_Sheet1.Cells(i, 4).Text = ""
            sprBorrowingSummary_Sheet1.Cells(i, 5).Text = ""
            sprBorrowingSummary_Sheet1.Cells(i, 6).Text = IIf(Val(IIf(IsDBNull(rdoRs("AggregateAmountOfLoansGuaranteedByDirectors")) = True, "", rdoRs("AggregateAmountOfLoansGuaranteedByDirectors"))) <> 0, IIf(IsDBNull(rdoRs("AggregateAmountOfLoansGuaranteedByDirectors")) = True, "", rdoRs("AggregateAmountOfLoansGuaranteedByDirectors")), "")
            sprBorrowingSummary_Sheet1.Cells(i, 7).Text = IIf(Val(IIf(IsDBNull(rdoRs("AggregateAmountOfLoansGuaranteedByOthers")) = True, "", rdoRs("AggregateAmountOfLoansGuaranteedByOthers"))) <> 0, IIf(IsDBNull(rdoRs("AggregateAmountOfLoansGuaranteedByOthers")) = True, "", rdoRs("AggregateAmountOfLoansGuaranteedByOthers")), "")
            sprBorrowingSummary_Sheet1.Cells(i, 8).Text = ""
            sprBorrowingSummary_Sheet1.Cells(i, 9).Text = ""
            sprBorrowingSummary_Sheet1.Cells(i, 10).Text = ""
            sprBorrowingSummary_Sheet1.Cells(i, 11).Text = IIf(Val(IIf(IsDBNull(rdoRs("OutstandingAmountOfContinuingDefaultPrincipal")) = True, "", rdoRs("OutstandingAmountOfContinuingDefaultPrincipal"))) <> 0, IIf(IsDBNull(rdoRs("OutstandingAmountOfContinuingDefaultPrincipal")) = True, "", rdoRs("OutstandingAmountOfContinuingDefaultPrincipal")), "")
            sprBorrowingSummary_Sheet1.Cells(i, 12).Text = IIf(Val(IIf(IsDBNull(rdoRs("OutstandingAmountOfContinuingDefaultInterest")) = True, "", rdoRs("OutstandingAmountOfContinuingDefaultInterest"))) <> 0, IIf(IsDBNull(rdoRs("OutstandingAmountOfContinuingDefaultInterest")) = True, "", rdoRs("OutstandingAmountOfContinuingDefaultInterest")), "")
            ' The loops only read the detail grid and never change it, so this bound is the same
            ' for every summary row in every block.
            For L = 0 To sprDetailsOfBorrowings_Sheet1.NonEmptyRowCount - 1
                ' Both key cells must match exactly as text. A detail row with the right time
                ' period but a different subclassification is skipped, even if its member is in
                ' the Case list.
                If sprBorrowingSummary_Sheet1.Cells(i, 0).Text = sprDetailsOfBorrowings_Sheet1.Cells(L, 0).Text And sprBorrowingSummary_Sheet1.Cells(i, 2).Text = sprDetailsOfBorrowings_Sheet1.Cells(L, 2).Text Then
                    Select Case sprDetailsOfBorrowings_Sheet1.Cells(L, 1).Text
                        ' Only these two classifications add text here, matching the IN list of
                        ' block 3.
                        Case "RupeeTermLoansFromBanksMember", "ForeignCurrencyTermLoansFromBanksMember"
                            ' The first matching bank term loan row sets column 4. A foreign
                            ' currency row matched later is appended only if its text differs from
                            ' the whole of what is already there.
                            If sprBorrowingSummary_Sheet1.Cells(i, 4).Text = "" Then
                                sprBorrowingSummary_Sheet1.Cells(i, 4).Text = sprDetailsOfBorrowings_Sheet1.Cells(L, 4).Text
                            ElseIf sprDetailsOfBorrowings_Sheet1.Cells(L, 4).Text <> sprBorrowingSummary_Sheet1.Cells(i, 4).Text Then
                                sprBorrowingSummary_Sheet1.Cells(i, 4).Text = sprBorrowingSummary_Sheet1.Cells(i, 4).Text & ", " & sprDetailsOfBorrowings_Sheet1.Cells(L, 4).Text
                            End If

                            If sprBorrowingSummary_Sheet1.Cells(i, 5).Text = "" Then
                                sprBorrowingSummary_Sheet1.Cells(i, 5).Text = sprDetailsOfBorrowings_Sheet1.Cells(L, 5).Text
                            ElseIf sprDetailsOfBorrowings_Sheet1.Cells(L, 5).Text <> sprBorrowingSummary_Sheet1.Cells(i, 5).Text Then
                                sprBorrowingSummary_Sheet1.Cells(i, 5).Text = sprBorrowingSummary_Sheet1.Cells(i, 5).Text & ", " & sprDetailsOfBorrowings_Sheet1.Cells(L, 5).Text
                            End If

                            If sprBorrowingSummary_Sheet1.Cells(i, 8).Text = "" Then
                                sprBorrowingSummary_Sheet1.Cells(i, 8).Text = sprDetailsOfBorrowings_Sheet1.Cells(L, 8).Text
                            ElseIf sprDetailsOfBorrowings_Sheet1.Cells(L, 8).Text <> sprBorrowingSummary_Sheet1.Cells(i, 8).Text Then
                                sprBorrowingSummary_Sheet1.Cells(i, 8).Text = sprBorrowingSummary_Sheet1.Cells(i, 8).Text & ", " & sprDetailsOfBorrowings_Sheet1.Cells(L, 8).Text
                            End If

                            If sprBorrowingSummary_Sheet1.Cells(i, 9).Text = "" Then
                                sprBorrowingSummary_Sheet1.Cells(i, 9).Text = sprDetailsOfBorrowings_Sheet1.Cells(L, 9).Text
                            ElseIf sprDetailsOfBorrowings_Sheet1.Cells(L, 9).Text <> sprBorrowingSummary_Sheet1.Cells(i, 9).Text Then
                                sprBorrowingSummary_Sheet1.Cells(i, 9).Text = sprBorrowingSummary_Sheet1.Cells(i, 9).Text & ", " & sprDetailsOfBorrowings_Sheet1.Cells(L, 9).Text
                            End If

                            If sprBorrowingSummary_Sheet1.Cells(i, 10).Text = "" Then
                                sprBorrowingSummary_Sheet1.Cells(i, 10).Text = sprDetailsOfBorrowings_Sheet1.Cells(L, 10).Text
                            ElseIf sprDetailsOfBorrowings_Sheet1.Cells(L, 10).Text <> sprBorrowingSummary_Sheet1.Cells(i, 10).Text Then
                                sprBorrowingSummary_Sheet1.Cells(i, 10).Text = sprBorrowingSummary_Sheet1.Cells(i, 10).Text & ", " & sprDetailsOfBorrowings_Sheet1.Cells(L, 10).Text
                            End If
                    End Select
                End If
            Next
        Loop
        rdoRs.Close()

        ' Block 4 covers rupee and foreign currency term loans from others plus
        ' OtherExternalCommercialBorrowingsMember, labelled TermLoansFromOthersMember. External
        ' commercial borrowings are therefore grouped with loans from others, not with loans from
        ' banks.
        DRALETIX.StrSql = "Select ClassificationBasedOnTimePeriodAxis, SubclassificationOfBorrowingsAxis, " & _
                                " sum(convert(float,isnull(Borrowings,'')))as Borrowings, " & _
                                "Sum(convert(float,isnull(AggregateAmountOfLoansGuaranteedByDirectors,''))) as AggregateAmountOfLoansGuaranteedByDirectors, " & _
                                "Sum(convert(float,isnull(AggregateAmountOfLoansGuaranteedByOthers,''))) as AggregateAmountOfLoansGuaranteedByOthers, " & _
                                "Sum(convert(float,isnull(OutstandingAmountOfContinuingDefaultPrincipal,''))) as OutstandingAmountOfContinuingDefaultPrincipal, " & _
                                "Sum(convert(float,isnull(OutstandingAmountOfContinuingDefaultInterest,''))) as OutstandingAmountOfContinuingDefaultInterest " & _
                        " From [NotesBorrowingFY12 - NotesDetailsOfBorrowingFY12] " & _
                        "Where CompanyID = " & DRALETIX.intCompanyID.ToString & " And FY = @FY " & _
                        "And ClassificationOfBorrowingsAxis IN('RupeeTermLoansFromOthersMember','ForeignCurrencyTermLoansFromOthersMember','OtherExternalCommercialBorrowingsMember') " & _
                        "And YearDetail = @YearDetail And ReportType =" & DRALETIX.intNatureOfReport.ToString & _
                        " Group By ClassificationBasedOnTimePeriodAxis,  SubclassificationOfBorrowingsAxis"
        rdoCmd = New SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        rdoCmd.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        rdoCmd.Parameters.AddWithValue("@YearDetail", lblFY.Text)
        ' Groups come back in no fixed order, so rows from one time period can appear between rows
        ' of another within this block.
        rdoRs = rdoCmd.ExecuteReader
        Do While rdoRs.Read = True
            i = i + 1
            If i >= sprBorrowingSummary_Sheet1.RowCount - 1 Then sprBorrowingSummary_Sheet1.RowCount = sprBorrowingSummary_Sheet1.RowCount + 1
            sprBorrowingSummary_Sheet1.Cells(i, 0).Text = IIf(IsDBNull(rdoRs("ClassificationBasedOnTimePeriodAxis")) = True, "", rdoRs("ClassificationBasedOnTimePeriodAxis"))
            ' External commercial borrowings get no label of their own. Their amounts appear only
            ' inside the rows of this block, block 5 and block 12.
            sprBorrowingSummary_Sheet1.Cells(i, 1).Text = "TermLoansFromOthersMember"
            sprBorrowingSummary_Sheet1.Cells(i, 2).Text = IIf(IsDBNull(rdoRs("SubclassificationOfBorrowingsAxis")) = True, "", rdoRs("SubclassificationOfBorrowingsAxis"))
            ' Example for one key: rupee term loans from others 300 and external commercial
            ' borrowings 50 give 350 here.
            sprBorrowingSummary_Sheet1.Cells(i, 3).Text = IIf(IsDBNull(rdoRs("Borrowings")) = True, "", rdoRs("Borrowings"))
            sprBorrowingSummary_Sheet1.Cells(i, 4).Text = ""
            sprBorrowingSummary_Sheet1.Cells(i, 5).Text = ""
            sprBorrowingSummary_Sheet1.Cells(i, 6).Text = IIf(Val(IIf(IsDBNull(rdoRs("AggregateAmountOfLoansGuaranteedByDirectors")) = True, "", rdoRs("AggregateAmountOfLoansGuaranteedByDirectors"))) <> 0, IIf(IsDBNull(rdoRs("AggregateAmountOfLoansGuaranteedByDirectors")) = True, "", rdoRs("AggregateAmountOfLoansGuaranteedByDirectors")), "")
            sprBorrowingSummary_Sheet1.Cells(i, 7).Text = IIf(Val(IIf(IsDBNull(rdoRs("AggregateAmountOfLoansGuaranteedByOthers")) = True, "", rdoRs("AggregateAmountOfLoansGuaranteedByOthers"))) <> 0, IIf(IsDBNull(rdoRs("AggregateAmountOfLoansGuaranteedByOthers")) = True, "", rdoRs("AggregateAmountOfLoansGuaranteedByOthers")), "")
            sprBorrowingSummary_Sheet1.Cells(i, 8).Text = ""
            sprBorrowingSummary_Sheet1.Cells(i, 9).Text = ""
            sprBorrowingSummary_Sheet1.Cells(i, 10).Text = ""
            sprBorrowingSummary_Sheet1.Cells(i, 11).Text = IIf(Val(IIf(IsDBNull(rdoRs("OutstandingAmountOfContinuingDefaultPrincipal")) = True, "", rdoRs("OutstandingAmountOfContinuingDefaultPrincipal"))) <> 0, IIf(IsDBNull(rdoRs("OutstandingAmountOfContinuingDefaultPrincipal")) = True, "", rdoRs("OutstandingAmountOfContinuingDefaultPrincipal")), "")
            sprBorrowingSummary_Sheet1.Cells(i, 12).Text = IIf(Val(IIf(IsDBNull(rdoRs("OutstandingAmountOfContinuingDefaultInterest")) = True, "", rdoRs("OutstandingAmountOfContinuingDefaultInterest"))) <> 0, IIf(IsDBNull(rdoRs("OutstandingAmountOfContinuingDefaultInterest")) = True, "", rdoRs("OutstandingAmountOfContinuingDefaultInterest")), "")
            For L = 0 To sprDetailsOfBorrowings_Sheet1.NonEmptyRowCount - 1
                If sprBorrowingSummary_Sheet1.Cells(i, 0).Text = sprDetailsOfBorrowings_Sheet1.Cells(L, 0).Text And sprBorrowingSummary_Sheet1.Cells(i, 2).Text = sprDetailsOfBorrowings_Sheet1.Cells(L, 2).Text Then
                    Select Case sprDetailsOfBorrowings_Sheet1.Cells(L, 1).Text
                        ' This Case list matches block 4's IN list, including the external
                        ' commercial borrowings member.
                        Case "RupeeTermLoansFromOthersMember", "ForeignCurrencyTermLoansFromOthersMember", "OtherExternalCommercialBorrowingsMember"
                            If sprBorrowingSummary_Sheet1.Cells(i, 4).Text = "" Then
                                sprBorrowingSummary_Sheet1.Cells(i, 4).Text = sprDetailsOfBorrowings_Sheet1.Cells(L, 4).Text
                            ElseIf sprDetailsOfBorrowings_Sheet1.Cells(L, 4).Text <> sprBorrowingSummary_Sheet1.Cells(i, 4).Text Then
                                sprBorrowingSummary_Sheet1.Cells(i, 4).Text = sprBorrowingSummary_Sheet1.Cells(i, 4).Text & ", " & sprDetailsOfBorrowings_Sheet1.Cells(L, 4).Text
                            End If

                            If sprBorrowingSummary_Sheet1.Cells(i, 5).Text = "" Then
                                sprBorrowingSummary_Sheet1.Cells(i, 5).Text = sprDetailsOfBorrowings_Sheet1.Cells(L, 5).Text
                            ElseIf sprDetailsOfBorrowings_Sheet1.Cells(L, 5).Text <> sprBorrowingSummary_Sheet1.Cells(i, 5).Text Then
                                sprBorrowingSummary_Sheet1.Cells(i, 5).Text = sprBorrowingSummary_Sheet1.Cells(i, 5).Text & ", " & sprDetailsOfBorrowings_Sheet1.Cells(L, 5).Text
                            End If

                            If sprBorrowingSummary_Sheet1.Cells(i, 8).Text = "" Then
                                sprBorrowingSummary_Sheet1.Cells(i, 8).Text = sprDetailsOfBorrowings_Sheet1.Cells(L, 8).Text
                            ElseIf sprDetailsOfBorrowings_Sheet1.Cells(L, 8).Text <> sprBorrowingSummary_Sheet1.Cells(i, 8).Text Then
                                sprBorrowingSummary_Sheet1.Cells(i, 8).Text = sprBorrowingSummary_Sheet1.Cells(i, 8).Text & ", " & sprDetailsOfBorrowings_Sheet1.Cells(L, 8).Text
                            End If

                            If sprBorrowingSummary_Sheet1.Cells(i, 9).Text = "" Then
                                sprBorrowingSummary_Sheet1.Cells(i, 9).Text = sprDetailsOfBorrowings_Sheet1.Cells(L, 9).Text
                            ElseIf sprDetailsOfBorrowings_Sheet1.Cells(L, 9).Text <> sprBorrowingSummary_Sheet1.Cells(i, 9).Text Then
                                sprBorrowingSummary_Sheet1.Cells(i, 9).Text = sprBorrowingSummary_Sheet1.Cells(i, 9).Text & ", " & sprDetailsOfBorrowings_Sheet1.Cells(L, 9).Text
                            End If

                            If sprBorrowingSummary_Sheet1.Cells(i, 10).Text = "" Then
                                sprBorrowingSummary_Sheet1.Cells(i, 10).Text = sprDetailsOfBorrowings_Sheet1.Cells(L, 10).Text
                            ElseIf sprDetailsOfBorrowings_Sheet1.Cells(L, 10).Text <> sprBorrowingSummary_Sheet1.Cells(i, 10).Text Then
                                sprBorrowingSummary_Sheet1.Cells(i, 10).Text = sprBorrowingSummary_Sheet1.Cells(i, 10).Text & ", " & sprDetailsOfBorrowings_Sheet1.Cells(L, 10).Text
                            End If
                    End Select
                End If
            Next
        Loop
        rdoRs.Close()

        ' Block 5 uses the union of the block 3 and block 4 lists, labelled TermLoansMember. Each
        ' term loan amount therefore appears in block 3 or block 4 and again here.
        DRALETIX.StrSql = "Select ClassificationBasedOnTimePeriodAxis, SubclassificationOfBorrowingsAxis, " & _
                                " sum(convert(float,isnull(Borrowings,'')))as Borrowings, " & _
                                "Sum(convert(float,isnull(AggregateAmountOfLoansGuaranteedByDirectors,''))) as AggregateAmountOfLoansGuaranteedByDirectors, " & _
                                "Sum(convert(float,isnull(AggregateAmountOfLoansGuaranteedByOthers,''))) as AggregateAmountOfLoansGuaranteedByOthers, " & _
                                "Sum(convert(float,isnull(OutstandingAmountOfContinuingDefaultPrincipal,''))) as OutstandingAmountOfContinuingDefaultPrincipal, " & _
                                "Sum(convert(float,isnull(OutstandingAmountOfContinuingDefaultInterest,''))) as OutstandingAmountOfContinuingDefaultInterest " & _
                        " From [NotesBorrowingFY12 - NotesDetailsOfBorrowingFY12] " & _
                        "Where CompanyID = " & DRALETIX.intCompanyID.ToString & " And FY = @FY " & _
                        "And ClassificationOfBorrowingsAxis IN('RupeeTermLoansFromBanksMember','ForeignCurrencyTermLoansFromBanksMember','RupeeTermLoansFromOthersMember','ForeignCurrencyTermLoansFromOthersMember','OtherExternalCommercialBorrowingsMember') " & _
                        "And YearDetail = @YearDetail And ReportType =" & DRALETIX.intNatureOfReport.ToString & _
                        " Group By ClassificationBasedOnTimePeriodAxis,  SubclassificationOfBorrowingsAxis"
        rdoCmd = New SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        rdoCmd.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        rdoCmd.Parameters.AddWithValue("@YearDetail", lblFY.Text)
        rdoRs = rdoCmd.ExecuteReader
        Do While rdoRs.Read = True
            i = i + 1
            If i >= sprBorrowingSummary_Sheet1.RowCount - 1 Then sprBorrowingSummary_Sheet1.RowCount = sprBorrowingSummary_Sheet1.RowCount + 1
            sprBorrowingSummary_Sheet1.Cells(i, 0).Text = IIf(IsDBNull(rdoRs("ClassificationBasedOnTimePeriodAxis")) = True, "", rdoRs("ClassificationBasedOnTimePeriodAxis"))
            ' For the same time period and subclassification, this row's sum equals the
            ' TermLoansFromBanksMember sum plus the TermLoansFromOthersMember sum, because the
            ' member lists are their union.
            sprBorrowingSummary_Sheet1.Cells(i, 1).Text = "TermLoansMember"
            sprBorrowingSummary_Sheet1.Cells(i, 2).Text = IIf(IsDBNull(rdoRs("SubclassificationOfBorrowingsAxis")) = True, "", rdoRs("SubclassificationOfBorrowingsAxis"))
            ' Example for one key: 500 in the bank row and 300 in the others row give 800 here. A
            ' key found only among bank loans gives a row equal to the bank row.
            sprBorrowingSummary_Sheet1.Cells(i, 3).Text = IIf(IsDBNull(rdoRs("Borrowings")) = True, "", rdoRs("Borrowings"))
            sprBorrowingSummary_Sheet1.Cells(i, 4).Text = ""
            sprBorrowingSummary_Sheet1.Cells(i, 5).Text = ""
            ' The zero-to-blank rule applies to the combined sum. Guarantees of 100 in a block 3
            ' row and -100 in a block 4 row for the same key sum to 0, so this cell is blank while
            ' both source rows show values.
            sprBorrowingSummary_Sheet1.Cells(i, 6).Text = IIf(Val(IIf(IsDBNull(rdoRs("AggregateAmountOfLoansGuaranteedByDirectors")) = True, "", rdoRs("AggregateAmountOfLoansGuaranteedByDirectors"))) <> 0, IIf(IsDBNull(rdoRs("AggregateAmountOfLoansGuaranteedByDirectors")) = True, "", rdoRs("AggregateAmountOfLoansGuaranteedByDirectors")), "")
            sprBorrowingSummary_Sheet1.Cells(i, 7).Text = IIf(Val(IIf(IsDBNull(rdoRs("AggregateAmountOfLoansGuaranteedByOthers")) = True, "", rdoRs("AggregateAmountOfLoansGuaranteedByOthers"))) <> 0, IIf(IsDBNull(rdoRs("AggregateAmountOfLoansGuaranteedByOthers")) = True, "", rdoRs("AggregateAmountOfLoansGuaranteedByOthers")), "")
            sprBorrowingSummary_Sheet1.Cells(i, 8).Text = ""
            sprBorrowingSummary_Sheet1.Cells(i, 9).Text = ""
            sprBorrowingSummary_Sheet1.Cells(i, 10).Text = ""
            sprBorrowingSummary_Sheet1.Cells(i, 11).Text = IIf(Val(IIf(IsDBNull(rdoRs("OutstandingAmountOfContinuingDefaultPrincipal")) = True, "", rdoRs("OutstandingAmountOfContinuingDefaultPrincipal"))) <> 0, IIf(IsDBNull(rdoRs("OutstandingAmountOfContinuingDefaultPrincipal")) = True, "", rdoRs("OutstandingAmountOfContinuingDefaultPrincipal")), "")
            sprBorrowingSummary_Sheet1.Cells(i, 12).Text = IIf(Val(IIf(IsDBNull(rdoRs("OutstandingAmountOfContinuingDefaultInterest")) = True, "", rdoRs("OutstandingAmountOfContinuingDefaultInterest"))) <> 0, IIf(IsDBNull(rdoRs("OutstandingAmountOfContinuingDefaultInterest")) = True, "", rdoRs("OutstandingAmountOfContinuingDefaultInterest")), "")
            For L = 0 To sprDetailsOfBorrowings_Sheet1.NonEmptyRowCount - 1
                If sprBorrowingSummary_Sheet1.Cells(i, 0).Text = sprDetailsOfBorrowings_Sheet1.Cells(L, 0).Text And sprBorrowingSummary_Sheet1.Cells(i, 2).Text = sprDetailsOfBorrowings_Sheet1.Cells(L, 2).Text Then
                    Select Case sprDetailsOfBorrowings_Sheet1.Cells(L, 1).Text
                        ' This Case list is the union of the block 3 and block 4 Case lists, so
                        ' the text here gathers from both.
                        Case "RupeeTermLoansFromBanksMember", "ForeignCurrencyTermLoansFromBanksMember", "RupeeTermLoansFromOthersMember", "ForeignCurrencyTermLoansFromOthersMember", "OtherExternalCommercialBorrowingsMember"
                            ' Text from bank term loans and from other term loans goes into one
                            ' list, in detail-grid order. The merged cell does not record which
                            ' source each piece came from.
                            If sprBorrowingSummary_Sheet1.Cells(i, 4).Text = "" Then
                                sprBorrowingSummary_Sheet1.Cells(i, 4).Text = sprDetailsOfBorrowings_Sheet1.Cells(L, 4).Text
                            ElseIf sprDetailsOfBorrowings_Sheet1.Cells(L, 4).Text <> sprBorrowingSummary_Sheet1.Cells(i, 4).Text Then
                                sprBorrowingSummary_Sheet1.Cells(i, 4).Text = sprBorrowingSummary_Sheet1.Cells(i, 4).Text & ", " & sprDetailsOfBorrowings_Sheet1.Cells(L, 4).Text
                            End If

                            If sprBorrowingSummary_Sheet1.Cells(i, 5).Text = "" Then
                                sprBorrowingSummary_Sheet1.Cells(i, 5).Text = sprDetailsOfBorrowings_Sheet1.Cells(L, 5).Text
                            ElseIf sprDetailsOfBorrowings_Sheet1.Cells(L, 5).Text <> sprBorrowingSummary_Sheet1.Cells(i, 5).Text Then
                                sprBorrowingSummary_Sheet1.Cells(i, 5).Text = sprBorrowingSummary_Sheet1.Cells(i, 5).Text & ", " & sprDetailsOfBorrowings_Sheet1.Cells(L, 5).Text
                            End If

                            If sprBorrowingSummary_Sheet1.Cells(i, 8).Text = "" Then
                                sprBorrowingSummary_Sheet1.Cells(i, 8).Text = sprDetailsOfBorrowings_Sheet1.Cells(L, 8).Text
                            ElseIf sprDetailsOfBorrowings_Sheet1.Cells(L, 8).Text <> sprBorrowingSummary_Sheet1.Cells(i, 8).Text Then
                                sprBorrowingSummary_Sheet1.Cells(i, 8).Text = sprBorrowingSummary_Sheet1.Cells(i, 8).Text & ", " & sprDetailsOfBorrowings_Sheet1.Cells(L, 8).Text
                            End If

                            If sprBorrowingSummary_Sheet1.Cells(i, 9).Text = "" Then
                                sprBorrowingSummary_Sheet1.Cells(i, 9).Text = sprDetailsOfBorrowings_Sheet1.Cells(L, 9).Text
                            ElseIf sprDetailsOfBorrowings_Sheet1.Cells(L, 9).Text <> sprBorrowingSummary_Sheet1.Cells(i, 9).Text Then
                                sprBorrowingSummary_Sheet1.Cells(i, 9).Text = sprBorrowingSummary_Sheet1.Cells(i, 9).Text & ", " & sprDetailsOfBorrowings_Sheet1.Cells(L, 9).Text
                            End If

                            If sprBorrowingSummary_Sheet1.Cells(i, 10).Text = "" Then
                                sprBorrowingSummary_Sheet1.Cells(i, 10).Text = sprDetailsOfBorrowings_Sheet1.Cells(L, 10).Text
                            ElseIf sprDetailsOfBorrowings_Sheet1.Cells(L, 10).Text <> sprBorrowingSummary_Sheet1.Cells(i, 10).Text Then
                                sprBorrowingSummary_Sheet1.Cells(i, 10).Text = sprBorrowingSummary_Sheet1.Cells(i, 10).Text & ", " & sprDetailsOfBorrowings_Sheet1.Cells(L, 10).Text
                            End If
                    End Select
                End If
            Next
        Loop
        rdoRs.Close()




        ' Block 6 covers loans repayable on demand from banks and from others, labelled
        ' LoansRepayableOnDemandMember.
        DRALETIX.StrSql = "Select ClassificationBasedOnTimePeriodAxis, SubclassificationOfBorrowingsAxis, " & _
                                " sum(convert(float,isnull(Borrowings,'')))as Borrowings, " & _
                                "Sum(convert(float,isnull(AggregateAmountOfLoansGuaranteedByDirectors,''))) as AggregateAmountOfLoansGuaranteedByDirectors, " & _
                                "Sum(convert(float,isnull(AggregateAmountOfLoansGuaranteedByOthers,''))) as AggregateAmountOfLoansGuaranteedByOthers, " & _
                                "Sum(convert(float,isnull(OutstandingAmountOfContinuingDefaultPrincipal,''))) as OutstandingAmountOfContinuingDefaultPrincipal, " & _
                                "Sum(convert(float,isnull(OutstandingAmountOfContinuingDefaultInterest,''))) as OutstandingAmountOfContinuingDefaultInterest " & _
                        " From [NotesBorrowingFY12 - NotesDetailsOfBorrowingFY12] " & _
                        "Where CompanyID = " & DRALETIX.intCompanyID.ToString & " And FY = @FY " & _
                        "And ClassificationOfBorrowingsAxis IN('LoansRepayableOnDemandFromBanksMember','LoansRepayableOnDemandFromOthersMember') " & _
                        "And YearDetail = @YearDetail And ReportType =" & DRALETIX.intNatureOfReport.ToString & _
                        " Group By ClassificationBasedOnTimePeriodAxis,  SubclassificationOfBorrowingsAxis"
        rdoCmd = New SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        rdoCmd.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        rdoCmd.Parameters.AddWithValue("@YearDetail", lblFY.Text)
        rdoRs = rdoCmd.ExecuteReader
        Do While rdoRs.Read = True
            i = i + 1
            If i >= sprBorrowingSummary_Sheet1.RowCount - 1 Then sprBorrowingSummary_Sheet1.RowCount = sprBorrowingSummary_Sheet1.RowCount + 1
            sprBorrowingSummary_Sheet1.Cells(i, 0).Text = IIf(IsDBNull(rdoRs("ClassificationBasedOnTimePeriodAxis")) = True, "", rdoRs("ClassificationBasedOnTimePeriodAxis"))
            ' Both on-demand members are summed under this label. These members also feed block
            ' 12, but no other block.
            sprBorrowingSummary_Sheet1.Cells(i, 1).Text = "LoansRepayableOnDemandMember"
            sprBorrowingSummary_Sheet1.Cells(i, 2).Text = IIf(IsDBNull(rdoRs("SubclassificationOfBorrowingsAxis")) = True, "", rdoRs("SubclassificationOfBorrowingsAxis"))
            sprBorrowingSummary_Sheet1.Cells(i, 3).Text = IIf(IsDBNull(rdoRs("Borrowings")) = True, "", rdoRs("Borrowings"))
            sprBorrowingSummary_Sheet1.Cells(i, 4).Text = ""
            sprBorrowingSummary_Sheet1.Cells(i, 5).Text = ""
            sprBorrowingSummary_Sheet1.Cells(i, 6).Text = IIf(Val(IIf(IsDBNull(rdoRs("AggregateAmountOfLoansGuaranteedByDirectors")) = True, "", rdoRs("AggregateAmountOfLoansGuaranteedByDirectors"))) <> 0, IIf(IsDBNull(rdoRs("AggregateAmountOfLoansGuaranteedByDirectors")) = True, "", rdoRs("AggregateAmountOfLoansGuaranteedByDirectors")), "")
            sprBorrowingSummary_Sheet1.Cells(i, 7).Text = IIf(Val(IIf(IsDBNull(rdoRs("AggregateAmountOfLoansGuaranteedByOthers")) = True, "", rdoRs("AggregateAmountOfLoansGuaranteedByOthers"))) <> 0, IIf(IsDBNull(rdoRs("AggregateAmountOfLoansGuaranteedByOthers")) = True, "", rdoRs("AggregateAmountOfLoansGuaranteedByOthers")), "")
            sprBorrowingSummary_Sheet1.Cells(i, 8).Text = ""
            sprBorrowingSummary_Sheet1.Cells(i, 9).Text = ""
            sprBorrowingSummary_Sheet1.Cells(i, 10).Text = ""
            sprBorrowingSummary_Sheet1.Cells(i, 11).Text = IIf(Val(IIf(IsDBNull(rdoRs("OutstandingAmountOfContinuingDefaultPrincipal")) = True, "", rdoRs("OutstandingAmountOfContinuingDefaultPrincipal"))) <> 0, IIf(IsDBNull(rdoRs("OutstandingAmountOfContinuingDefaultPrincipal")) = True, "", rdoRs("OutstandingAmountOfContinuingDefaultPrincipal")), "")
            sprBorrowingSummary_Sheet1.Cells(i, 12).Text = IIf(Val(IIf(IsDBNull(rdoRs("OutstandingAmountOfContinuingDefaultInterest")) = True, "", rdoRs("OutstandingAmountOfContinuingDefaultInterest"))) <> 0, IIf(IsDBNull(rdoRs("OutstandingAmountOfContinuingDefaultInterest")) = True, "", rdoRs("OutstandingAmountOfContinuingDefaultInterest")), "")
            For L = 0 To sprDetailsOfBorrowings_Sheet1.NonEmptyRowCount - 1
                If sprBorrowingSummary_Sheet1.Cells(i, 0).Text = sprDetailsOfBorrowings_Sheet1.Cells(L, 0).Text And sprBorrowingSummary_Sheet1.Cells(i, 2).Text = sprDetailsOfBorrowings_Sheet1.Cells(L, 2).Text Then
                    Select Case sprDetailsOfBorrowings_Sheet1.Cells(L, 1).Text
                        ' Only detail rows with the two on-demand members pass. A detail row with
                        ' the same key but a term loan member matches no Case and adds nothing
                        ' here.
                        Case "LoansRepayableOnDemandFromBanksMember", "LoansRepayableOnDemandFromOthersMember"
                            If sprBorrowingSummary_Sheet1.Cells(i, 4).Text = "" Then
                                sprBorrowingSummary_Sheet1.Cells(i, 4).Text = sprDetailsOfBorrowings_Sheet1.Cells(L, 4).Text
                            ElseIf sprDetailsOfBorrowings_Sheet1.Cells(L, 4).Text <> sprBorrowingSummary_Sheet1.Cells(i, 4).Text Then
                                sprBorrowingSummary_Sheet1.Cells(i, 4).Text = sprBorrowingSummary_Sheet1.Cells(i, 4).Text & ", " & sprDetailsOfBorrowings_Sheet1.Cells(L, 4).Text
                            End If

                            If sprBorrowingSummary_Sheet1.Cells(i, 5).Text = "" Then
                                sprBorrowingSummary_Sheet1.Cells(i, 5).Text = sprDetailsOfBorrowings_Sheet1.Cells(L, 5).Text
                            ElseIf sprDetailsOfBorrowings_Sheet1.Cells(L, 5).Text <> sprBorrowingSummary_Sheet1.Cells(i, 5).Text Then
                                sprBorrowingSummary_Sheet1.Cells(i, 5).Text = sprBorrowingSummary_Sheet1.Cells(i, 5).Text & ", " & sprDetailsOfBorrowings_Sheet1.Cells(L, 5).Text
                            End If

                            If sprBorrowingSummary_Sheet1.Cells(i, 8).Text = "" Then
                                sprBorrowingSummary_Sheet1.Cells(i, 8).Text = sprDetailsOfBorrowings_Sheet1.Cells(L, 8).Text
                            ElseIf sprDetailsOfBorrowings_Sheet1.Cells(L, 8).Text <> sprBorrowingSummary_Sheet1.Cells(i, 8).Text Then
                                sprBorrowingSummary_Sheet1.Cells(i, 8).Text = sprBorrowingSummary_Sheet1.Cells(i, 8).Text & ", " & sprDetailsOfBorrowings_Sheet1.Cells(L, 8).Text
                            End If

                            If sprBorrowingSummary_Sheet1.Cells(i, 9).Text = "" Then
                                sprBorrowingSummary_Sheet1.Cells(i, 9).Text = sprDetailsOfBorrowings_Sheet1.Cells(L, 9).Text
                            ElseIf sprDetailsOfBorrowings_Sheet1.Cells(L, 9).Text <> sprBorrowingSummary_Sheet1.Cells(i, 9).Text Then
                                sprBorrowingSummary_Sheet1.Cells(i, 9).Text = sprBorrowingSummary_Sheet1.Cells(i, 9).Text & ", " & sprDetailsOfBorrowings_Sheet1.Cells(L, 9).Text
                            End If

                            If sprBorrowingSummary_Sheet1.Cells(i, 10).Text = "" Then
                                sprBorrowingSummary_Sheet1.Cells(i, 10).Text = sprDetailsOfBorrowings_Sheet1.Cells(L, 10).Text
                            ElseIf sprDetailsOfBorrowings_Sheet1.Cells(L, 10).Text <> sprBorrowingSummary_Sheet1.Cells(i, 10).Text Then
                                sprBorrowingSummary_Sheet1.Cells(i, 10).Text = sprBorrowingSummary_Sheet1.Cells(i, 10).Text & ", " & sprDetailsOfBorrowings_Sheet1.Cells(L, 10).Text
                            End If
                    End Select
                End If
            Next
        Loop
        rdoRs.Close()

        'deferred
        'Defered Starts
        DRALETIX.StrSql = "Select ClassificationBasedOnTimePeriodAxis, SubclassificationOfBorrowingsAxis, " & _
                               " sum(convert(float,isnull(Borrowings,'')))as Borrowings, " & _
                               "Sum(convert(float,isnull(AggregateAmountOfLoansGuaranteedByDirectors,''))) as AggregateAmountOfLoansGuaranteedByDirectors, " & _
                               "Sum(convert(float,isnull(AggregateAmountOfLoansGuaranteedByOthers,''))) as AggregateAmountOfLoansGuaranteedByOthers, " & _
                               "Sum(convert(float,isnull(OutstandingAmountOfContinuingDefaultPrincipal,''))) as OutstandingAmountOfContinuingDefaultPrincipal, " & _
                               "Sum(convert(float,isnull(OutstandingAmountOfContinuingDefaultInterest,''))) as OutstandingAmountOfContinuingDefaultInterest " & _
                       " From [NotesBorrowingFY12 - NotesDetailsOfBorrowingFY12] " & _
                       "Where CompanyID = " & DRALETIX.intCompanyID.ToString & " And FY = @FY " & _
                       "And ClassificationOfBorrowingsAxis IN('DeferredPaymentForAcquisitionOfFixedAssetsMember','DeferredSalesTaxLoanMember','DeferredPaymentForeignSourcesMember','DeferredPaymentIndianSourcesMember') " & _
                       "And YearDetail = @YearDetail And ReportType =" & DRALETIX.intNatureOfReport.ToString & _
                       " Group By ClassificationBasedOnTimePeriodAxis,  SubclassificationOfBorrowingsAxis"
        ' The query above sums the four deferred payment members: fixed asset acquisition, sales
        ' tax loan, foreign sources and Indian sources.
        rdoCmd = New SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        rdoCmd.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        rdoCmd.Parameters.AddWithValue("@YearDetail", lblFY.Text)
        ' When none of the four deferred members exists for the company and FY, the reader has no
        ' rows, the loop body never runs and i is unchanged.
        rdoRs = rdoCmd.ExecuteReader
        'Defered Sub-classification
        Do While rdoRs.Read = True
            i = i + 1
            If i >= sprBorrowingSummary_Sheet1.RowCount - 1 Then sprBorrowingSummary_Sheet1.RowCount = sprBorrowingSummary_Sheet1.RowCount + 1
            sprBorrowingSummary_Sheet1.Cells(i, 0).Text = IIf(IsDBNull(rdoRs("ClassificationBasedOnTimePeriodAxis")) = True, "", rdoRs("ClassificationBasedOnTimePeriodAxis"))
            ' Rows from the deferred payment members above all go under this one parent member.
            sprBorrowingSummary_Sheet1.Cells(i, 1).Text = "DeferredPaymentLiabilitiesMember"
            sprBorrowingSummary_Sheet1.Cells(i, 2).Text = IIf(IsDBNull(rdoRs("SubclassificationOfBorrowingsAxis")) = True, "", rdoRs("SubclassificationOfBorrowingsAxis"))
            ' Deferred payment amounts are summed only in this block and block 12, so each
            ' deferred amount shows up in a DeferredPaymentLiabilitiesMember row and again in a
            ' BorrowingsMember row.
            sprBorrowingSummary_Sheet1.Cells(i, 3).Text = IIf(IsDBNull(rdoRs("Borrowings")) = True, "", rdoRs("Borrowings"))
            sprBorrowingSummary_Sheet1.Cells(i, 4).Text = ""
            sprBorrowingSummary_Sheet1.Cells(i, 5).Text = ""
            sprBorrowingSummary_Sheet1.Cells(i, 6).Text = IIf(Val(IIf(IsDBNull(rdoRs("AggregateAmountOfLoansGuaranteedByDirectors")) = True, "", rdoRs("AggregateAmountOfLoansGuaranteedByDirectors"))) <> 0, IIf(IsDBNull(rdoRs("AggregateAmountOfLoansGuaranteedByDirectors")) = True, "", rdoRs("AggregateAmountOfLoansGuaranteedByDirectors")), "")
            sprBorrowingSummary_Sheet1.Cells(i, 7).Text = IIf(Val(IIf(IsDBNull(rdoRs("AggregateAmountOfLoansGuaranteedByOthers")) = True, "", rdoRs("AggregateAmountOfLoansGuaranteedByOthers"))) <> 0, IIf(IsDBNull(rdoRs("AggregateAmountOfLoansGuaranteedByOthers")) = True, "", rdoRs("AggregateAmountOfLoansGuaranteedByOthers")), "")
            sprBorrowingSummary_Sheet1.Cells(i, 8).Text = ""
            sprBorrowingSummary_Sheet1.Cells(i, 9).Text = ""
            sprBorrowingSummary_Sheet1.Cells(i, 10).Text = ""
            sprBorrowingSummary_Sheet1.Cells(i, 11).Text = IIf(Val(IIf(IsDBNull(rdoRs("OutstandingAmountOfContinuingDefaultPrincipal")) = True, "", rdoRs("OutstandingAmountOfContinuingDefaultPrincipal"))) <> 0, IIf(IsDBNull(rdoRs("OutstandingAmountOfContinuingDefaultPrincipal")) = True, "", rdoRs("OutstandingAmountOfContinuingDefaultPrincipal")), "")
            sprBorrowingSummary_Sheet1.Cells(i, 12).Text = IIf(Val(IIf(IsDBNull(rdoRs("OutstandingAmountOfContinuingDefaultInterest")) = True, "", rdoRs("OutstandingAmountOfContinuingDefaultInterest"))) <> 0, IIf(IsDBNull(rdoRs("OutstandingAmountOfContinuingDefaultInterest")) = True, "", rdoRs("OutstandingAmountOfContinuingDefaultInterest")), "")
            For L = 0 To sprDetailsOfBorrowings_Sheet1.NonEmptyRowCount - 1
                If sprBorrowingSummary_Sheet1.Cells(i, 0).Text = sprDetailsOfBorrowings_Sheet1.Cells(L, 0).Text And sprBorrowingSummary_Sheet1.Cells(i, 2).Text = sprDetailsOfBorrowings_Sheet1.Cells(L, 2).Text Then
                    Select Case sprDetailsOfBorrowings_Sheet1.Cells(L, 1).Text
                        ' This Case list matches the four members of the deferred query, so only
                        ' deferred payment detail rows add text here.
                        Case "DeferredPaymentForAcquisitionOfFixedAssetsMember", "DeferredSalesTaxLoanMember", "DeferredPaymentForeignSourcesMember", "DeferredPaymentIndianSourcesMember"
                            If sprBorrowingSummary_Sheet1.Cells(i, 4).Text = "" Then
                                sprBorrowingSummary_Sheet1.Cells(i, 4).Text = sprDetailsOfBorrowings_Sheet1.Cells(L, 4).Text
                            ElseIf sprDetailsOfBorrowings_Sheet1.Cells(L, 4).Text <> sprBorrowingSummary_Sheet1.Cells(i, 4).Text Then
                                sprBorrowingSummary_Sheet1.Cells(i, 4).Text = sprBorrowingSummary_Sheet1.Cells(i, 4).Text & ", " & sprDetailsOfBorrowings_Sheet1.Cells(L, 4).Text
                            End If

                            If sprBorrowingSummary_Sheet1.Cells(i, 5).Text = "" Then
                                sprBorrowingSummary_Sheet1.Cells(i, 5).Text = sprDetailsOfBorrowings_Sheet1.Cells(L, 5).Text
                            ElseIf sprDetailsOfBorrowings_Sheet1.Cells(L, 5).Text <> sprBorrowingSummary_Sheet1.Cells(i, 5).Text Then
                                sprBorrowingSummary_Sheet1.Cells(i, 5).Text = sprBorrowingSummary_Sheet1.Cells(i, 5).Text & ", " & sprDetailsOfBorrowings_Sheet1.Cells(L, 5).Text
                            End If

                            If sprBorrowingSummary_Sheet1.Cells(i, 8).Text = "" Then
                                sprBorrowingSummary_Sheet1.Cells(i, 8).Text = sprDetailsOfBorrowings_Sheet1.Cells(L, 8).Text
                            ElseIf sprDetailsOfBorrowings_Sheet1.Cells(L, 8).Text <> sprBorrowingSummary_Sheet1.Cells(i, 8).Text Then
                                sprBorrowingSummary_Sheet1.Cells(i, 8).Text = sprBorrowingSummary_Sheet1.Cells(i, 8).Text & ", " & sprDetailsOfBorrowings_Sheet1.Cells(L, 8).Text
                            End If

                            If sprBorrowingSummary_Sheet1.Cells(i, 9).Text = "" Then
                                sprBorrowingSummary_Sheet1.Cells(i, 9).Text = sprDetailsOfBorrowings_Sheet1.Cells(L, 9).Text
                            ElseIf sprDetailsOfBorrowings_Sheet1.Cells(L, 9).Text <> sprBorrowingSummary_Sheet1.Cells(i, 9).Text Then
                                sprBorrowingSummary_Sheet1.Cells(i, 9).Text = sprBorrowingSummary_Sheet1.Cells(i, 9).Text & ", " & sprDetailsOfBorrowings_Sheet1.Cells(L, 9).Text
                            End If

                            If sprBorrowingSummary_Sheet1.Cells(i, 10).Text = "" Then
                                sprBorrowingSummary_Sheet1.Cells(i, 10).Text = sprDetailsOfBorrowings_Sheet1.Cells(L, 10).Text
                            ElseIf sprDetailsOfBorrowings_Sheet1.Cells(L, 10).Text <> sprBorrowingSummary_Sheet1.Cells(i, 10).Text Then
                                sprBorrowingSummary_Sheet1.Cells(i, 10).Text = sprBorrowingSummary_Sheet1.Cells(i, 10).Text & ", " & sprDetailsOfBorrowings_Sheet1.Cells(L, 10).Text
                            End If
                    End Select
                End If
            Next
        Loop
        rdoRs.Close()
        ' Block 8 covers deposits from directors, shareholders, intercorporate, public and others,
        ' labelled DepositsMember.
        DRALETIX.StrSql = "Select ClassificationBasedOnTimePeriodAxis, SubclassificationOfBorrowingsAxis, " & _
                               " sum(convert(float,isnull(Borrowings,'')))as Borrowings, " & _
                               "Sum(convert(float,isnull(AggregateAmountOfLoansGuaranteedByDirectors,''))) as AggregateAmountOfLoansGuaranteedByDirectors, " & _
                               "Sum(convert(float,isnull(AggregateAmountOfLoansGuaranteedByOthers,''))) as AggregateAmountOfLoansGuaranteedByOthers, " & _
                               "Sum(convert(float,isnull(OutstandingAmountOfContinuingDefaultPrincipal,''))) as OutstandingAmountOfContinuingDefaultPrincipal, " & _
                               "Sum(convert(float,isnull(OutstandingAmountOfContinuingDefaultInterest,''))) as OutstandingAmountOfContinuingDefaultInterest " & _
                       " From [NotesBorrowingFY12 - NotesDetailsOfBorrowingFY12] " & _
                       "Where CompanyID = " & DRALETIX.intCompanyID.ToString & " And FY = @FY " & _
                       "And ClassificationOfBorrowingsAxis IN('DepositsFromDirectorsMember','DepositsFromShareholdersMember','IntercorporateDepositsMember','PublicDepositsMember','DepositsFromOthersMember') " & _
                       "And YearDetail = @YearDetail And ReportType =" & DRALETIX.intNatureOfReport.ToString & _
                       " Group By ClassificationBasedOnTimePeriodAxis,  SubclassificationOfBorrowingsAxis"
        rdoCmd = New SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        rdoCmd.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        rdoCmd.Parameters.AddWithValue("@YearDetail", lblFY.Text)
        rdoRs = rdoCmd.ExecuteReader

        'deposits
        Do While rdoRs.Read = True
            i = i + 1
            If i >= sprBorrowingSummary_Sheet1.RowCount - 1 Then sprBorrowingSummary_Sheet1.RowCount = sprBorrowingSummary_Sheet1.RowCount + 1

            sprBorrowingSummary_Sheet1.Cells(i, 0).Text = IIf(IsDBNull(rdoRs("ClassificationBasedOnTimePeriodAxis")) = True, "", rdoRs("ClassificationBasedOnTimePeriodAxis"))

            ' Deposit members appear only here and in block 12, so a deposit amount is counted in
            ' a DepositsMember row and again in a BorrowingsMember row.
            sprBorrowingSummary_Sheet1.Cells(i, 1).Text = "DepositsMember"
            sprBorrowingSummary_Sheet1.Cells(i, 2).Text = IIf(IsDBNull(rdoRs("SubclassificationOfBorrowingsAxis")) = True, "", rdoRs("SubclassificationOfBorrowingsAxis"))
            sprBorrowingSummary_Sheet1.Cells(i, 3).Text = IIf(IsDBNull(rdoRs("Borrowings")) = True, "", rdoRs("Borrowings"))
            sprBorrowingSummary_Sheet1.Cells(i, 4).Text = ""
            sprBorrowingSummary_Sheet1.Cells(i, 5).Text = ""
            sprBorrowingSummary_Sheet1.Cells(i, 6).Text = IIf(Val(IIf(IsDBNull(rdoRs("AggregateAmountOfLoansGuaranteedByDirectors")) = True, "", rdoRs("AggregateAmountOfLoansGuaranteedByDirectors"))) <> 0, IIf(IsDBNull(rdoRs("AggregateAmountOfLoansGuaranteedByDirectors")) = True, "", rdoRs("AggregateAmountOfLoansGuaranteedByDirectors")), "")
            sprBorrowingSummary_Sheet1.Cells(i, 7).Text = IIf(Val(IIf(IsDBNull(rdoRs("AggregateAmountOfLoansGuaranteedByOthers")) = True, "", rdoRs("AggregateAmountOfLoansGuaranteedByOthers"))) <> 0, IIf(IsDBNull(rdoRs("AggregateAmountOfLoansGuaranteedByOthers")) = True, "", rdoRs("AggregateAmountOfLoansGuaranteedByOthers")), "")
            sprBorrowingSummary_Sheet1.Cells(i, 8).Text = ""
            sprBorrowingSummary_Sheet1.Cells(i, 9).Text = ""
            sprBorrowingSummary_Sheet1.Cells(i, 10).Text = ""
            sprBorrowingSummary_Sheet1.Cells(i, 11).Text = IIf(Val(IIf(IsDBNull(rdoRs("OutstandingAmountOfContinuingDefaultPrincipal")) = True, "", rdoRs("OutstandingAmountOfContinuingDefaultPrincipal"))) <> 0, IIf(IsDBNull(rdoRs("OutstandingAmountOfContinuingDefaultPrincipal")) = True, "", rdoRs("OutstandingAmountOfContinuingDefaultPrincipal")), "")
            sprBorrowingSummary_Sheet1.Cells(i, 12).Text = IIf(Val(IIf(IsDBNull(rdoRs("OutstandingAmountOfContinuingDefaultInterest")) = True, "", rdoRs("OutstandingAmountOfContinuingDefaultInterest"))) <> 0, IIf(IsDBNull(rdoRs("OutstandingAmountOfContinuingDefaultInterest")) = True, "", rdoRs("OutstandingAmountOfContinuingDefaultInterest")), "")
            For L = 0 To sprDetailsOfBorrowings_Sheet1.NonEmptyRowCount - 1
                If sprBorrowingSummary_Sheet1.Cells(i, 0).Text = sprDetailsOfBorrowings_Sheet1.Cells(L, 0).Text And sprBorrowingSummary_Sheet1.Cells(i, 2).Text = sprDetailsOfBorrowings_Sheet1.Cells(L, 2).Text Then
                    Select Case sprDetailsOfBorrowings_Sheet1.Cells(L, 1).Text
                        ' This Case list matches the five deposit members in the IN list above.
                        Case "DepositsFromDirectorsMember", "DepositsFromShareholdersMember", "IntercorporateDepositsMember", "PublicDepositsMember", "DepositsFromOthersMember"
                            ' Text from public, shareholder, director, intercorporate and other
                            ' deposits goes into the same cells. Identical text from two different
                            ' deposit members is kept once, unless it differs from the whole list
                            ' built so far.
                            If sprBorrowingSummary_Sheet1.Cells(i, 4).Text = "" Then
                                sprBorrowingSummary_Sheet1.Cells(i, 4).Text = sprDetailsOfBorrowings_Sheet1.Cells(L, 4).Text
                            ElseIf sprDetailsOfBorrowings_Sheet1.Cells(L, 4).Text <> sprBorrowingSummary_Sheet1.Cells(i, 4).Text Then
                                sprBorrowingSummary_Sheet1.Cells(i, 4).Text = sprBorrowingSummary_Sheet1.Cells(i, 4).Text & ", " & sprDetailsOfBorrowings_Sheet1.Cells(L, 4).Text
                            End If

                            If sprBorrowingSummary_Sheet1.Cells(i, 5).Text = "" Then
                                sprBorrowingSummary_Sheet1.Cells(i, 5).Text = sprDetailsOfBorrowings_Sheet1.Cells(L, 5).Text
                            ElseIf sprDetailsOfBorrowings_Sheet1.Cells(L, 5).Text <> sprBorrowingSummary_Sheet1.Cells(i, 5).Text Then
                                sprBorrowingSummary_Sheet1.Cells(i, 5).Text = sprBorrowingSummary_Sheet1.Cells(i, 5).Text & ", " & sprDetailsOfBorrowings_Sheet1.Cells(L, 5).Text
                            End If

                            If sprBorrowingSummary_Sheet1.Cells(i, 8).Text = "" Then
                                sprBorrowingSummary_Sheet1.Cells(i, 8).Text = sprDetailsOfBorrowings_Sheet1.Cells(L, 8).Text
                            ElseIf sprDetailsOfBorrowings_Sheet1.Cells(L, 8).Text <> sprBorrowingSummary_Sheet1.Cells(i, 8).Text Then
                                sprBorrowingSummary_Sheet1.Cells(i, 8).Text = sprBorrowingSummary_Sheet1.Cells(i, 8).Text & ", " & sprDetailsOfBorrowings_Sheet1.Cells(L, 8).Text
                            End If

                            If sprBorrowingSummary_Sheet1.Cells(i, 9).Text = "" Then
                                sprBorrowingSummary_Sheet1.Cells(i, 9).Text = sprDetailsOfBorrowings_Sheet1.Cells(L, 9).Text
                            ElseIf sprDetailsOfBorrowings_Sheet1.Cells(L, 9).Text <> sprBorrowingSummary_Sheet1.Cells(i, 9).Text Then
                                sprBorrowingSummary_Sheet1.Cells(i, 9).Text = sprBorrowingSummary_Sheet1.Cells(i, 9).Text & ", " & sprDetailsOfBorrowings_Sheet1.Cells(L, 9).Text
                            End If

                            If sprBorrowingSummary_Sheet1.Cells(i, 10).Text = "" Then
                                sprBorrowingSummary_Sheet1.Cells(i, 10).Text = sprDetailsOfBorrowings_Sheet1.Cells(L, 10).Text
                            ElseIf sprDetailsOfBorrowings_Sheet1.Cells(L, 10).Text <> sprBorrowingSummary_Sheet1.Cells(i, 10).Text Then
                                sprBorrowingSummary_Sheet1.Cells(i, 10).Text = sprBorrowingSummary_Sheet1.Cells(i, 10).Text & ", " & sprDetailsOfBorrowings_Sheet1.Cells(L, 10).Text
                            End If
                    End Select
                End If
            Next
        Loop
        rdoRs.Close()

        ' Block 9 sums loans and advances from directors and from others together, under the
        ' single label LoansAndAdvancesFromRelatedPartiesMember.
        DRALETIX.StrSql = "Select ClassificationBasedOnTimePeriodAxis, SubclassificationOfBorrowingsAxis, " & _
                               " sum(convert(float,isnull(Borrowings,'')))as Borrowings, " & _
                               "Sum(convert(float,isnull(AggregateAmountOfLoansGuaranteedByDirectors,''))) as AggregateAmountOfLoansGuaranteedByDirectors, " & _
                               "Sum(convert(float,isnull(AggregateAmountOfLoansGuaranteedByOthers,''))) as AggregateAmountOfLoansGuaranteedByOthers, " & _
                               "Sum(convert(float,isnull(OutstandingAmountOfContinuingDefaultPrincipal,''))) as OutstandingAmountOfContinuingDefaultPrincipal, " & _
                               "Sum(convert(float,isnull(OutstandingAmountOfContinuingDefaultInterest,''))) as OutstandingAmountOfContinuingDefaultInterest " & _
                       " From [NotesBorrowingFY12 - NotesDetailsOfBorrowingFY12] " & _
                       "Where CompanyID = " & DRALETIX.intCompanyID.ToString & " And FY = @FY " & _
                       "And ClassificationOfBorrowingsAxis IN('LoansAndAdvancesFromDirectorsMember','LoansAndAdvancesFromOthersMember') " & _
                       "And YearDetail = @YearDetail And ReportType =" & DRALETIX.intNatureOfReport.ToString & _
                       " Group By ClassificationBasedOnTimePeriodAxis,  SubclassificationOfBorrowingsAxis"
        rdoCmd = New SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        rdoCmd.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        rdoCmd.Parameters.AddWithValue("@YearDetail", lblFY.Text)
        rdoRs = rdoCmd.ExecuteReader

        'loans
        Do While rdoRs.Read = True
            i = i + 1
            If i >= sprBorrowingSummary_Sheet1.RowCount - 1 Then sprBorrowingSummary_Sheet1.RowCount = sprBorrowingSummary_Sheet1.RowCount + 1
            sprBorrowingSummary_Sheet1.Cells(i, 0).Text = IIf(IsDBNull(rdoRs("ClassificationBasedOnTimePeriodAxis")) = True, "", rdoRs("ClassificationBasedOnTimePeriodAxis"))

            ' Both the directors member and the others member from the query fall under this one
            ' label. No row here separates them.
            sprBorrowingSummary_Sheet1.Cells(i, 1).Text = "LoansAndAdvancesFromRelatedPartiesMember"
            sprBorrowingSummary_Sheet1.Cells(i, 2).Text = IIf(IsDBNull(rdoRs("SubclassificationOfBorrowingsAxis")) = True, "", rdoRs("SubclassificationOfBorrowingsAxis"))
            ' Example for one key: 400 from directors and 100 from others show as 500. The split
            ' between the two members is not shown in the summary.
            sprBorrowingSummary_Sheet1.Cells(i, 3).Text = IIf(IsDBNull(rdoRs("Borrowings")) = True, "", rdoRs("Borrowings"))
            sprBorrowingSummary_Sheet1.Cells(i, 4).Text = ""
            sprBorrowingSummary_Sheet1.Cells(i, 5).Text = ""
            sprBorrowingSummary_Sheet1.Cells(i, 6).Text = IIf(Val(IIf(IsDBNull(rdoRs("AggregateAmountOfLoansGuaranteedByDirectors")) = True, "", rdoRs("AggregateAmountOfLoansGuaranteedByDirectors"))) <> 0, IIf(IsDBNull(rdoRs("AggregateAmountOfLoansGuaranteedByDirectors")) = True, "", rdoRs("AggregateAmountOfLoansGuaranteedByDirectors")), "")
            sprBorrowingSummary_Sheet1.Cells(i, 7).Text = IIf(Val(IIf(IsDBNull(rdoRs("AggregateAmountOfLoansGuaranteedByOthers")) = True, "", rdoRs("AggregateAmountOfLoansGuaranteedByOthers"))) <> 0, IIf(IsDBNull(rdoRs("AggregateAmountOfLoansGuaranteedByOthers")) = True, "", rdoRs("AggregateAmountOfLoansGuaranteedByOthers")), "")
            sprBorrowingSummary_Sheet1.Cells(i, 8).Text = ""
            sprBorrowingSummary_Sheet1.Cells(i, 9).Text = ""
            sprBorrowingSummary_Sheet1.Cells(i, 10).Text = ""
            sprBorrowingSummary_Sheet1.Cells(i, 11).Text = IIf(Val(IIf(IsDBNull(rdoRs("OutstandingAmountOfContinuingDefaultPrincipal")) = True, "", rdoRs("OutstandingAmountOfContinuingDefaultPrincipal"))) <> 0, IIf(IsDBNull(rdoRs("OutstandingAmountOfContinuingDefaultPrincipal")) = True, "", rdoRs("OutstandingAmountOfContinuingDefaultPrincipal")), "")
            sprBorrowingSummary_Sheet1.Cells(i, 12).Text = IIf(Val(IIf(IsDBNull(rdoRs("OutstandingAmountOfContinuingDefaultInterest")) = True, "", rdoRs("OutstandingAmountOfContinuingDefaultInterest"))) <> 0, IIf(IsDBNull(rdoRs("OutstandingAmountOfContinuingDefaultInterest")) = True, "", rdoRs("OutstandingAmountOfContinuingDefaultInterest")), "")
            For L = 0 To sprDetailsOfBorrowings_Sheet1.NonEmptyRowCount - 1
                If sprBorrowingSummary_Sheet1.Cells(i, 0).Text = sprDetailsOfBorrowings_Sheet1.Cells(L, 0).Text And sprBorrowingSummary_Sheet1.Cells(i, 2).Text = sprDetailsOfBorrowings_Sheet1.Cells(L, 2).Text Then
                    Select Case sprDetailsOfBorrowings_Sheet1.Cells(L, 1).Text
                        ' The Case list equals the block's IN list, so the merged text and the
                        ' summed amounts come from the same two members.
                        Case "LoansAndAdvancesFromDirectorsMember", "LoansAndAdvancesFromOthersMember"
                            If sprBorrowingSummary_Sheet1.Cells(i, 4).Text = "" Then
                                sprBorrowingSummary_Sheet1.Cells(i, 4).Text = sprDetailsOfBorrowings_Sheet1.Cells(L, 4).Text
                            ElseIf sprDetailsOfBorrowings_Sheet1.Cells(L, 4).Text <> sprBorrowingSummary_Sheet1.Cells(i, 4).Text Then
                                sprBorrowingSummary_Sheet1.Cells(i, 4).Text = sprBorrowingSummary_Sheet1.Cells(i, 4).Text & ", " & sprDetailsOfBorrowings_Sheet1.Cells(L, 4).Text
                            End If

                            If sprBorrowingSummary_Sheet1.Cells(i, 5).Text = "" Then
                                sprBorrowingSummary_Sheet1.Cells(i, 5).Text = sprDetailsOfBorrowings_Sheet1.Cells(L, 5).Text
                            ElseIf sprDetailsOfBorrowings_Sheet1.Cells(L, 5).Text <> sprBorrowingSummary_Sheet1.Cells(i, 5).Text Then
                                sprBorrowingSummary_Sheet1.Cells(i, 5).Text = sprBorrowingSummary_Sheet1.Cells(i, 5).Text & ", " & sprDetailsOfBorrowings_Sheet1.Cells(L, 5).Text
                            End If

                            If sprBorrowingSummary_Sheet1.Cells(i, 8).Text = "" Then
                                sprBorrowingSummary_Sheet1.Cells(i, 8).Text = sprDetailsOfBorrowings_Sheet1.Cells(L, 8).Text
                            ElseIf sprDetailsOfBorrowings_Sheet1.Cells(L, 8).Text <> sprBorrowingSummary_Sheet1.Cells(i, 8).Text Then
                                sprBorrowingSummary_Sheet1.Cells(i, 8).Text = sprBorrowingSummary_Sheet1.Cells(i, 8).Text & ", " & sprDetailsOfBorrowings_Sheet1.Cells(L, 8).Text
                            End If

                            If sprBorrowingSummary_Sheet1.Cells(i, 9).Text = "" Then
                                sprBorrowingSummary_Sheet1.Cells(i, 9).Text = sprDetailsOfBorrowings_Sheet1.Cells(L, 9).Text
                            ElseIf sprDetailsOfBorrowings_Sheet1.Cells(L, 9).Text <> sprBorrowingSummary_Sheet1.Cells(i, 9).Text Then
                                sprBorrowingSummary_Sheet1.Cells(i, 9).Text = sprBorrowingSummary_Sheet1.Cells(i, 9).Text & ", " & sprDetailsOfBorrowings_Sheet1.Cells(L, 9).Text
                            End If

                            If sprBorrowingSummary_Sheet1.Cells(i, 10).Text = "" Then
                                sprBorrowingSummary_Sheet1.Cells(i, 10).Text = sprDetailsOfBorrowings_Sheet1.Cells(L, 10).Text
                            ElseIf sprDetailsOfBorrowings_Sheet1.Cells(L, 10).Text <> sprBorrowingSummary_Sheet1.Cells(i, 10).Text Then
                                sprBorrowingSummary_Sheet1.Cells(i, 10).Text = sprBorrowingSummary_Sheet1.Cells(i, 10).Text & ", " & sprDetailsOfBorrowings_Sheet1.Cells(L, 10).Text
                            End If
                    End Select
                End If
            Next
        Loop
        rdoRs.Close()


        ' Block 10 covers loans taken for vehicles and for other fixed assets, labelled
        ' LoansTakenForFixedAssetsMember.
        DRALETIX.StrSql = "Select ClassificationBasedOnTimePeriodAxis, SubclassificationOfBorrowingsAxis, " & _
                               " sum(convert(float,isnull(Borrowings,'')))as Borrowings, " & _
                               "Sum(convert(float,isnull(AggregateAmountOfLoansGuaranteedByDirectors,''))) as AggregateAmountOfLoansGuaranteedByDirectors, " & _
                               "Sum(convert(float,isnull(AggregateAmountOfLoansGuaranteedByOthers,''))) as AggregateAmountOfLoansGuaranteedByOthers, " & _
                               "Sum(convert(float,isnull(OutstandingAmountOfContinuingDefaultPrincipal,''))) as OutstandingAmountOfContinuingDefaultPrincipal, " & _
                               "Sum(convert(float,isnull(OutstandingAmountOfContinuingDefaultInterest,''))) as OutstandingAmountOfContinuingDefaultInterest " & _
                       " From [NotesBorrowingFY12 - NotesDetailsOfBorrowingFY12] " & _
                       "Where CompanyID = " & DRALETIX.intCompanyID.ToString & " And FY = @FY " & _
                       "And ClassificationOfBorrowingsAxis IN('LoansTakenForVehiclesMember','LoansTakenForOtherFixedAssetsMember') " & _
                       "And YearDetail = @YearDetail And ReportType =" & DRALETIX.intNatureOfReport.ToString & _
                       " Group By ClassificationBasedOnTimePeriodAxis,  SubclassificationOfBorrowingsAxis"
        rdoCmd = New SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        rdoCmd.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        rdoCmd.Parameters.AddWithValue("@YearDetail", lblFY.Text)
        rdoRs = rdoCmd.ExecuteReader

        Do While rdoRs.Read = True
            i = i + 1
            If i >= sprBorrowingSummary_Sheet1.RowCount - 1 Then sprBorrowingSummary_Sheet1.RowCount = sprBorrowingSummary_Sheet1.RowCount + 1
            sprBorrowingSummary_Sheet1.Cells(i, 0).Text = IIf(IsDBNull(rdoRs("ClassificationBasedOnTimePeriodAxis")) = True, "", rdoRs("ClassificationBasedOnTimePeriodAxis"))

            ' Vehicle loans and other fixed-asset loans are combined here. Block 11 sums them
            ' again together with other loans and advances.
            sprBorrowingSummary_Sheet1.Cells(i, 1).Text = "LoansTakenForFixedAssetsMember"
            sprBorrowingSummary_Sheet1.Cells(i, 2).Text = IIf(IsDBNull(rdoRs("SubclassificationOfBorrowingsAxis")) = True, "", rdoRs("SubclassificationOfBorrowingsAxis"))
            sprBorrowingSummary_Sheet1.Cells(i, 3).Text = IIf(IsDBNull(rdoRs("Borrowings")) = True, "", rdoRs("Borrowings"))
            sprBorrowingSummary_Sheet1.Cells(i, 4).Text = ""
            sprBorrowingSummary_Sheet1.Cells(i, 5).Text = ""
            sprBorrowingSummary_Sheet1.Cells(i, 6).Text = IIf(Val(IIf(IsDBNull(rdoRs("AggregateAmountOfLoansGuaranteedByDirectors")) = True, "", rdoRs("AggregateAmountOfLoansGuaranteedByDirectors"))) <> 0, IIf(IsDBNull(rdoRs("AggregateAmountOfLoansGuaranteedByDirectors")) = True, "", rdoRs("AggregateAmountOfLoansGuaranteedByDirectors")), "")
            sprBorrowingSummary_Sheet1.Cells(i, 7).Text = IIf(Val(IIf(IsDBNull(rdoRs("AggregateAmountOfLoansGuaranteedByOthers")) = True, "", rdoRs("AggregateAmountOfLoansGuaranteedByOthers"))) <> 0, IIf(IsDBNull(rdoRs("AggregateAmountOfLoansGuaranteedByOthers")) = True, "", rdoRs("AggregateAmountOfLoansGuaranteedByOthers")), "")
            sprBorrowingSummary_Sheet1.Cells(i, 8).Text = ""
            sprBorrowingSummary_Sheet1.Cells(i, 9).Text = ""
            sprBorrowingSummary_Sheet1.Cells(i, 10).Text = ""
            sprBorrowingSummary_Sheet1.Cells(i, 11).Text = IIf(Val(IIf(IsDBNull(rdoRs("OutstandingAmountOfContinuingDefaultPrincipal")) = True, "", rdoRs("OutstandingAmountOfContinuingDefaultPrincipal"))) <> 0, IIf(IsDBNull(rdoRs("OutstandingAmountOfContinuingDefaultPrincipal")) = True, "", rdoRs("OutstandingAmountOfContinuingDefaultPrincipal")), "")
            sprBorrowingSummary_Sheet1.Cells(i, 12).Text = IIf(Val(IIf(IsDBNull(rdoRs("OutstandingAmountOfContinuingDefaultInterest")) = True, "", rdoRs("OutstandingAmountOfContinuingDefaultInterest"))) <> 0, IIf(IsDBNull(rdoRs("OutstandingAmountOfContinuingDefaultInterest")) = True, "", rdoRs("OutstandingAmountOfContinuingDefaultInterest")), "")
            For L = 0 To sprDetailsOfBorrowings_Sheet1.NonEmptyRowCount - 1
                If sprBorrowingSummary_Sheet1.Cells(i, 0).Text = sprDetailsOfBorrowings_Sheet1.Cells(L, 0).Text And sprBorrowingSummary_Sheet1.Cells(i, 2).Text = sprDetailsOfBorrowings_Sheet1.Cells(L, 2).Text Then
                    Select Case sprDetailsOfBorrowings_Sheet1.Cells(L, 1).Text
                        Case "LoansTakenForVehiclesMember", "LoansTakenForOtherFixedAssetsMember"
                            ' Example: a vehicle loan detail row with text "V" followed by a
                            ' fixed-asset loan row with "F" gives "V, F" in column 4.
                            If sprBorrowingSummary_Sheet1.Cells(i, 4).Text = "" Then
                                sprBorrowingSummary_Sheet1.Cells(i, 4).Text = sprDetailsOfBorrowings_Sheet1.Cells(L, 4).Text
                            ElseIf sprDetailsOfBorrowings_Sheet1.Cells(L, 4).Text <> sprBorrowingSummary_Sheet1.Cells(i, 4).Text Then
                                sprBorrowingSummary_Sheet1.Cells(i, 4).Text = sprBorrowingSummary_Sheet1.Cells(i, 4).Text & ", " & sprDetailsOfBorrowings_Sheet1.Cells(L, 4).Text
                            End If

                            If sprBorrowingSummary_Sheet1.Cells(i, 5).Text = "" Then
                                sprBorrowingSummary_Sheet1.Cells(i, 5).Text = sprDetailsOfBorrowings_Sheet1.Cells(L, 5).Text
                            ElseIf sprDetailsOfBorrowings_Sheet1.Cells(L, 5).Text <> sprBorrowingSummary_Sheet1.Cells(i, 5).Text Then
                                sprBorrowingSummary_Sheet1.Cells(i, 5).Text = sprBorrowingSummary_Sheet1.Cells(i, 5).Text & ", " & sprDetailsOfBorrowings_Sheet1.Cells(L, 5).Text
                            End If

                            If sprBorrowingSummary_Sheet1.Cells(i, 8).Text = "" Then
                                sprBorrowingSummary_Sheet1.Cells(i, 8).Text = sprDetailsOfBorrowings_Sheet1.Cells(L, 8).Text
                            ElseIf sprDetailsOfBorrowings_Sheet1.Cells(L, 8).Text <> sprBorrowingSummary_Sheet1.Cells(i, 8).Text Then
                                sprBorrowingSummary_Sheet1.Cells(i, 8).Text = sprBorrowingSummary_Sheet1.Cells(i, 8).Text & ", " & sprDetailsOfBorrowings_Sheet1.Cells(L, 8).Text
                            End If

                            If sprBorrowingSummary_Sheet1.Cells(i, 9).Text = "" Then
                                sprBorrowingSummary_Sheet1.Cells(i, 9).Text = sprDetailsOfBorrowings_Sheet1.Cells(L, 9).Text
                            ElseIf sprDetailsOfBorrowings_Sheet1.Cells(L, 9).Text <> sprBorrowingSummary_Sheet1.Cells(i, 9).Text Then
                                sprBorrowingSummary_Sheet1.Cells(i, 9).Text = sprBorrowingSummary_Sheet1.Cells(i, 9).Text & ", " & sprDetailsOfBorrowings_Sheet1.Cells(L, 9).Text
                            End If

                            If sprBorrowingSummary_Sheet1.Cells(i, 10).Text = "" Then
                                sprBorrowingSummary_Sheet1.Cells(i, 10).Text = sprDetailsOfBorrowings_Sheet1.Cells(L, 10).Text
                            ElseIf sprDetailsOfBorrowings_Sheet1.Cells(L, 10).Text <> sprBorrowingSummary_Sheet1.Cells(i, 10).Text Then
                                sprBorrowingSummary_Sheet1.Cells(i, 10).Text = sprBorrowingSummary_Sheet1.Cells(i, 10).Text & ", " & sprDetailsOfBorrowings_Sheet1.Cells(L, 10).Text
                            End If
                    End Select
                End If
            Next
        Loop
        rdoRs.Close()


        ' Block 11 uses OtherLoansAndAdvancesOthersMember plus the two fixed-asset members of
        ' block 10. Vehicle and fixed-asset loan amounts therefore appear in both block 10 rows
        ' and block 11 rows.
        DRALETIX.StrSql = "Select ClassificationBasedOnTimePeriodAxis, SubclassificationOfBorrowingsAxis, " & _
                               " sum(convert(float,isnull(Borrowings,'')))as Borrowings, " & _
                               "Sum(convert(float,isnull(AggregateAmountOfLoansGuaranteedByDirectors,''))) as AggregateAmountOfLoansGuaranteedByDirectors, " & _
                               "Sum(convert(float,isnull(AggregateAmountOfLoansGuaranteedByOthers,''))) as AggregateAmountOfLoansGuaranteedByOthers, " & _
                               "Sum(convert(float,isnull(OutstandingAmountOfContinuingDefaultPrincipal,''))) as OutstandingAmountOfContinuingDefaultPrincipal, " & _
                               "Sum(convert(float,isnull(OutstandingAmountOfContinuingDefaultInterest,''))) as OutstandingAmountOfContinuingDefaultInterest " & _
                       " From [NotesBorrowingFY12 - NotesDetailsOfBorrowingFY12] " & _
                       "Where CompanyID = " & DRALETIX.intCompanyID.ToString & " And FY = @FY " & _
                       "And ClassificationOfBorrowingsAxis IN('OtherLoansAndAdvancesOthersMember','LoansTakenForVehiclesMember','LoansTakenForOtherFixedAssetsMember') " & _
                       "And YearDetail = @YearDetail And ReportType =" & DRALETIX.intNatureOfReport.ToString & _
                       " Group By ClassificationBasedOnTimePeriodAxis,  SubclassificationOfBorrowingsAxis"
        rdoCmd = New SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        rdoCmd.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        rdoCmd.Parameters.AddWithValue("@YearDetail", lblFY.Text)
        rdoRs = rdoCmd.ExecuteReader

        Do While rdoRs.Read = True
            i = i + 1
            If i >= sprBorrowingSummary_Sheet1.RowCount - 1 Then sprBorrowingSummary_Sheet1.RowCount = sprBorrowingSummary_Sheet1.RowCount + 1
            sprBorrowingSummary_Sheet1.Cells(i, 0).Text = IIf(IsDBNull(rdoRs("ClassificationBasedOnTimePeriodAxis")) = True, "", rdoRs("ClassificationBasedOnTimePeriodAxis"))

            ' The label written here is OtherLoansAndAdvancesMember, while the member summed with
            ' the fixed-asset loans is OtherLoansAndAdvancesOthersMember. The two strings differ,
            ' and code that matches on one will not find the other.
            sprBorrowingSummary_Sheet1.Cells(i, 1).Text = "OtherLoansAndAdvancesMember"
            sprBorrowingSummary_Sheet1.Cells(i, 2).Text = IIf(IsDBNull(rdoRs("SubclassificationOfBorrowingsAxis")) = True, "", rdoRs("SubclassificationOfBorrowingsAxis"))
            ' Example for one key: vehicles 100, other fixed assets 50 and other loans and
            ' advances 20. Block 10 shows 150 and this row shows 170.
            sprBorrowingSummary_Sheet1.Cells(i, 3).Text = IIf(IsDBNull(rdoRs("Borrowings")) = True, "", rdoRs("Borrowings"))
            sprBorrowingSummary_Sheet1.Cells(i, 4).Text = ""
            sprBorrowingSummary_Sheet1.Cells(i, 5).Text = ""
            sprBorrowingSummary_Sheet1.Cells(i, 6).Text = IIf(Val(IIf(IsDBNull(rdoRs("AggregateAmountOfLoansGuaranteedByDirectors")) = True, "", rdoRs("AggregateAmountOfLoansGuaranteedByDirectors"))) <> 0, IIf(IsDBNull(rdoRs("AggregateAmountOfLoansGuaranteedByDirectors")) = True, "", rdoRs("AggregateAmountOfLoansGuaranteedByDirectors")), "")
            sprBorrowingSummary_Sheet1.Cells(i, 7).Text = IIf(Val(IIf(IsDBNull(rdoRs("AggregateAmountOfLoansGuaranteedByOthers")) = True, "", rdoRs("AggregateAmountOfLoansGuaranteedByOthers"))) <> 0, IIf(IsDBNull(rdoRs("AggregateAmountOfLoansGuaranteedByOthers")) = True, "", rdoRs("AggregateAmountOfLoansGuaranteedByOthers")), "")
            sprBorrowingSummary_Sheet1.Cells(i, 8).Text = ""
            sprBorrowingSummary_Sheet1.Cells(i, 9).Text = ""
            sprBorrowingSummary_Sheet1.Cells(i, 10).Text = ""
            sprBorrowingSummary_Sheet1.Cells(i, 11).Text = IIf(Val(IIf(IsDBNull(rdoRs("OutstandingAmountOfContinuingDefaultPrincipal")) = True, "", rdoRs("OutstandingAmountOfContinuingDefaultPrincipal"))) <> 0, IIf(IsDBNull(rdoRs("OutstandingAmountOfContinuingDefaultPrincipal")) = True, "", rdoRs("OutstandingAmountOfContinuingDefaultPrincipal")), "")
            sprBorrowingSummary_Sheet1.Cells(i, 12).Text = IIf(Val(IIf(IsDBNull(rdoRs("OutstandingAmountOfContinuingDefaultInterest")) = True, "", rdoRs("OutstandingAmountOfContinuingDefaultInterest"))) <> 0, IIf(IsDBNull(rdoRs("OutstandingAmountOfContinuingDefaultInterest")) = True, "", rdoRs("OutstandingAmountOfContinuingDefaultInterest")), "")
            For L = 0 To sprDetailsOfBorrowings_Sheet1.NonEmptyRowCount - 1
                If sprBorrowingSummary_Sheet1.Cells(i, 0).Text = sprDetailsOfBorrowings_Sheet1.Cells(L, 0).Text And sprBorrowingSummary_Sheet1.Cells(i, 2).Text = sprDetailsOfBorrowings_Sheet1.Cells(L, 2).Text Then
                    Select Case sprDetailsOfBorrowings_Sheet1.Cells(L, 1).Text
                        ' The two fixed-asset members appear here as well as in block 10's Case
                        ' list, so the same detail text can land in rows from both blocks.
                        Case "OtherLoansAndAdvancesOthersMember", "LoansTakenForVehiclesMember", "LoansTakenForOtherFixedAssetsMember"
                            If sprBorrowingSummary_Sheet1.Cells(i, 4).Text = "" Then
                                sprBorrowingSummary_Sheet1.Cells(i, 4).Text = sprDetailsOfBorrowings_Sheet1.Cells(L, 4).Text
                            ElseIf sprDetailsOfBorrowings_Sheet1.Cells(L, 4).Text <> sprBorrowingSummary_Sheet1.Cells(i, 4).Text Then
                                sprBorrowingSummary_Sheet1.Cells(i, 4).Text = sprBorrowingSummary_Sheet1.Cells(i, 4).Text & ", " & sprDetailsOfBorrowings_Sheet1.Cells(L, 4).Text
                            End If

                            If sprBorrowingSummary_Sheet1.Cells(i, 5).Text = "" Then
                                sprBorrowingSummary_Sheet1.Cells(i, 5).Text = sprDetailsOfBorrowings_Sheet1.Cells(L, 5).Text
                            ElseIf sprDetailsOfBorrowings_Sheet1.Cells(L, 5).Text <> sprBorrowingSummary_Sheet1.Cells(i, 5).Text Then
                                sprBorrowingSummary_Sheet1.Cells(i, 5).Text = sprBorrowingSummary_Sheet1.Cells(i, 5).Text & ", " & sprDetailsOfBorrowings_Sheet1.Cells(L, 5).Text
                            End If

                            If sprBorrowingSummary_Sheet1.Cells(i, 8).Text = "" Then
                                sprBorrowingSummary_Sheet1.Cells(i, 8).Text = sprDetailsOfBorrowings_Sheet1.Cells(L, 8).Text
                            ElseIf sprDetailsOfBorrowings_Sheet1.Cells(L, 8).Text <> sprBorrowingSummary_Sheet1.Cells(i, 8).Text Then
                                sprBorrowingSummary_Sheet1.Cells(i, 8).Text = sprBorrowingSummary_Sheet1.Cells(i, 8).Text & ", " & sprDetailsOfBorrowings_Sheet1.Cells(L, 8).Text
                            End If

                            If sprBorrowingSummary_Sheet1.Cells(i, 9).Text = "" Then
                                sprBorrowingSummary_Sheet1.Cells(i, 9).Text = sprDetailsOfBorrowings_Sheet1.Cells(L, 9).Text
                            ElseIf sprDetailsOfBorrowings_Sheet1.Cells(L, 9).Text <> sprBorrowingSummary_Sheet1.Cells(i, 9).Text Then
                                sprBorrowingSummary_Sheet1.Cells(i, 9).Text = sprBorrowingSummary_Sheet1.Cells(i, 9).Text & ", " & sprDetailsOfBorrowings_Sheet1.Cells(L, 9).Text
                            End If

                            If sprBorrowingSummary_Sheet1.Cells(i, 10).Text = "" Then
                                sprBorrowingSummary_Sheet1.Cells(i, 10).Text = sprDetailsOfBorrowings_Sheet1.Cells(L, 10).Text
                            ElseIf sprDetailsOfBorrowings_Sheet1.Cells(L, 10).Text <> sprBorrowingSummary_Sheet1.Cells(i, 10).Text Then
                                sprBorrowingSummary_Sheet1.Cells(i, 10).Text = sprBorrowingSummary_Sheet1.Cells(i, 10).Text & ", " & sprDetailsOfBorrowings_Sheet1.Cells(L, 10).Text
                            End If
                    End Select
                End If
            Next
        Loop
        rdoRs.Close()


        ' Block 12 covers every member from the earlier blocks plus several that appear nowhere
        ' else: working capital loans from banks, intercorporate borrowings, borrowings from
        ' government and semi-government bodies, foreign institutional agencies and foreign
        ' companies, commercial paper, and long-term maturities of finance lease obligations.
        ' These rows are labelled BorrowingsMember. Amounts of those extra members show up only in
        ' these rows.
        DRALETIX.StrSql = "Select ClassificationBasedOnTimePeriodAxis, SubclassificationOfBorrowingsAxis, " & _
                               " sum(convert(float,isnull(Borrowings,'')))as Borrowings, " & _
                               "Sum(convert(float,isnull(AggregateAmountOfLoansGuaranteedByDirectors,''))) as AggregateAmountOfLoansGuaranteedByDirectors, " & _
                               "Sum(convert(float,isnull(AggregateAmountOfLoansGuaranteedByOthers,''))) as AggregateAmountOfLoansGuaranteedByOthers, " & _
                               "Sum(convert(float,isnull(OutstandingAmountOfContinuingDefaultPrincipal,''))) as OutstandingAmountOfContinuingDefaultPrincipal, " & _
                               "Sum(convert(float,isnull(OutstandingAmountOfContinuingDefaultInterest,''))) as OutstandingAmountOfContinuingDefaultInterest " & _
                       " From [NotesBorrowingFY12 - NotesDetailsOfBorrowingFY12] " & _
                       "Where CompanyID = " & DRALETIX.intCompanyID.ToString & " And FY = @FY " & _
                       "And ClassificationOfBorrowingsAxis IN('BondsMember','FullyConvertibleDebenturesBanksMember','FullyConvertibleDebenturesGovernmentSemiGovernmentMember','FullyConvertibleDebenturesIntercorporateMember','FullyConvertibleDebenturesOthersMember','PartlyConvertibleDebenturesBanksMember','PartlyConvertibleDebenturesGovernmentSemiGovernmentMember','PartlyConvertibleDebenturesIntercorporateMember','PartlyConvertibleDebenturesOthersMember','NonConvertibleDebenturesBanksMember','NonConvertibleDebenturesGovernmentSemiGovernmentMember','NonConvertibleDebenturesIntercorporateMember','NonConvertibleDebenturesOthersMember','RupeeTermLoansFromBanksMember','ForeignCurrencyTermLoansFromBanksMember','RupeeTermLoansFromOthersMember','ForeignCurrencyTermLoansFromOthersMember','OtherExternalCommercialBorrowingsMember','WorkingCapitalLoansFromBanksMember','LoansRepayableOnDemandFromBanksMember','LoansRepayableOnDemandFromOthersMember','IntercorporateBorrowingsMember','BorrowingFromGovernmentSemiGovernmentBodiesMember','BorrowingFromForeignInstitutionalAgenciesMember','BorrowingFromForeignCompaniesMember','DeferredPaymentForAcquisitionOfFixedAssetsMember','DeferredSalesTaxLoanMember','DeferredPaymentForeignSourcesMember','DeferredPaymentIndianSourcesMember','DepositsFromDirectorsMember','DepositsFromShareholdersMember','IntercorporateDepositsMember','PublicDepositsMember','DepositsFromOthersMember','CommercialPaperMember','LoansAndAdvancesFromDirectorsMember','LoansAndAdvancesFromOthersMember','LongTermMaturitiesOfFinanceLeaseObligationsMember','LoansTakenForVehiclesMember','LoansTakenForOtherFixedAssetsMember','OtherLoansAndAdvancesOthersMember') " & _
                       "And YearDetail = @YearDetail And ReportType =" & DRALETIX.intNatureOfReport.ToString & _
                       " Group By ClassificationBasedOnTimePeriodAxis,  SubclassificationOfBorrowingsAxis"
        rdoCmd = New SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        rdoCmd.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        rdoCmd.Parameters.AddWithValue("@YearDetail", lblFY.Text)
        ' Every key returned by blocks 1 to 11 also comes back here, because this IN list contains
        ' all of their members. A key found only among the extra members appears in this block
        ' alone.
        rdoRs = rdoCmd.ExecuteReader
        Do While rdoRs.Read = True
            i = i + 1
            If i >= sprBorrowingSummary_Sheet1.RowCount - 1 Then sprBorrowingSummary_Sheet1.RowCount = sprBorrowingSummary_Sheet1.RowCount + 1
            sprBorrowingSummary_Sheet1.Cells(i, 0).Text = IIf(IsDBNull(rdoRs("ClassificationBasedOnTimePeriodAxis")) = True, "", rdoRs("ClassificationBasedOnTimePeriodAxis"))
            ' These rows hold the overall total per time period and subclassification across all
            ' members in the IN list.
            sprBorrowingSummary_Sheet1.Cells(i, 1).Text = "BorrowingsMember"
            sprBorrowingSummary_Sheet1.Cells(i, 2).Text = IIf(IsDBNull(rdoRs("SubclassificationOfBorrowingsAxis")) = True, "", rdoRs("SubclassificationOfBorrowingsAxis"))
            ' Example for one key: debentures 1000, bonds 200 and bank term loans 500 give 1700
            ' here. Adding column 3 over the rows of blocks 1, 2, 3, 5 and 12 would give 1000 +
            ' 1200 + 500 + 500 + 1700 = 4900.
            sprBorrowingSummary_Sheet1.Cells(i, 3).Text = IIf(IsDBNull(rdoRs("Borrowings")) = True, "", rdoRs("Borrowings"))
            sprBorrowingSummary_Sheet1.Cells(i, 4).Text = ""
            sprBorrowingSummary_Sheet1.Cells(i, 5).Text = ""
            sprBorrowingSummary_Sheet1.Cells(i, 6).Text = IIf(Val(IIf(IsDBNull(rdoRs("AggregateAmountOfLoansGuaranteedByDirectors")) = True, "", rdoRs("AggregateAmountOfLoansGuaranteedByDirectors"))) <> 0, IIf(IsDBNull(rdoRs("AggregateAmountOfLoansGuaranteedByDirectors")) = True, "", rdoRs("AggregateAmountOfLoansGuaranteedByDirectors")), "")
            sprBorrowingSummary_Sheet1.Cells(i, 7).Text = IIf(Val(IIf(IsDBNull(rdoRs("AggregateAmountOfLoansGuaranteedByOthers")) = True, "", rdoRs("AggregateAmountOfLoansGuaranteedByOthers"))) <> 0, IIf(IsDBNull(rdoRs("AggregateAmountOfLoansGuaranteedByOthers")) = True, "", rdoRs("AggregateAmountOfLoansGuaranteedByOthers")), "")
            sprBorrowingSummary_Sheet1.Cells(i, 8).Text = ""
            sprBorrowingSummary_Sheet1.Cells(i, 9).Text = ""
            sprBorrowingSummary_Sheet1.Cells(i, 10).Text = ""
            sprBorrowingSummary_Sheet1.Cells(i, 11).Text = IIf(Val(IIf(IsDBNull(rdoRs("OutstandingAmountOfContinuingDefaultPrincipal")) = True, "", rdoRs("OutstandingAmountOfContinuingDefaultPrincipal"))) <> 0, IIf(IsDBNull(rdoRs("OutstandingAmountOfContinuingDefaultPrincipal")) = True, "", rdoRs("OutstandingAmountOfContinuingDefaultPrincipal")), "")
            sprBorrowingSummary_Sheet1.Cells(i, 12).Text = IIf(Val(IIf(IsDBNull(rdoRs("OutstandingAmountOfContinuingDefaultInterest")) = True, "", rdoRs("OutstandingAmountOfContinuingDefaultInterest"))) <> 0, IIf(IsDBNull(rdoRs("OutstandingAmountOfContinuingDefaultInterest")) = True, "", rdoRs("OutstandingAmountOfContinuingDefaultInterest")), "")
            For L = 0 To sprDetailsOfBorrowings_Sheet1.NonEmptyRowCount - 1
                If sprBorrowingSummary_Sheet1.Cells(i, 0).Text = sprDetailsOfBorrowings_Sheet1.Cells(L, 0).Text And sprBorrowingSummary_Sheet1.Cells(i, 2).Text = sprDetailsOfBorrowings_Sheet1.Cells(L, 2).Text Then
                    Select Case sprDetailsOfBorrowings_Sheet1.Cells(L, 1).Text
                        ' This Case list holds the same members as the IN list above in a
                        ' different order. Order has no effect on Select Case matching.
                        Case "FullyConvertibleDebenturesBanksMember", "FullyConvertibleDebenturesGovernmentSemiGovernmentMember", "FullyConvertibleDebenturesIntercorporateMember", "FullyConvertibleDebenturesOthersMember", "PartlyConvertibleDebenturesBanksMember", "PartlyConvertibleDebenturesGovernmentSemiGovernmentMember", "PartlyConvertibleDebenturesIntercorporateMember", "PartlyConvertibleDebenturesOthersMember", "NonConvertibleDebenturesBanksMember", "NonConvertibleDebenturesGovernmentSemiGovernmentMember", "NonConvertibleDebenturesIntercorporateMember", "NonConvertibleDebenturesOthersMember", "BondsMember", "RupeeTermLoansFromBanksMember", "ForeignCurrencyTermLoansFromBanksMember", "RupeeTermLoansFromOthersMember", "ForeignCurrencyTermLoansFromOthersMember", "OtherExternalCommercialBorrowingsMember", "WorkingCapitalLoansFromBanksMember", "LoansRepayableOnDemandFromBanksMember", "LoansRepayableOnDemandFromOthersMember", "IntercorporateBorrowingsMember", "BorrowingFromGovernmentSemiGovernmentBodiesMember", "BorrowingFromForeignInstitutionalAgenciesMember", "BorrowingFromForeignCompaniesMember", "DeferredPaymentForAcquisitionOfFixedAssetsMember", "DeferredSalesTaxLoanMember", "DeferredPaymentForeignSourcesMember", "DeferredPaymentIndianSourcesMember", "DepositsFromDirectorsMember", "DepositsFromShareholdersMember", "IntercorporateDepositsMember", "PublicDepositsMember", "DepositsFromOthersMember", "CommercialPaperMember", "LoansAndAdvancesFromDirectorsMember", "LoansAndAdvancesFromOthersMember", "LongTermMaturitiesOfFinanceLeaseObligationsMember", "LoansTakenForVehiclesMember", "LoansTakenForOtherFixedAssetsMember", "OtherLoansAndAdvancesOthersMember"
                            ' Any listed member with a matching key adds its text here, so one
                            ' cell in this row can mix debenture, deposit and loan text in a
                            ' single comma-separated list.
                            If sprBorrowingSummary_Sheet1.Cells(i, 4).Text = "" Then
                                sprBorrowingSummary_Sheet1.Cells(i, 4).Text = sprDetailsOfBorrowings_Sheet1.Cells(L, 4).Text
                            ElseIf sprDetailsOfBorrowings_Sheet1.Cells(L, 4).Text <> sprBorrowingSummary_Sheet1.Cells(i, 4).Text Then
                                sprBorrowingSummary_Sheet1.Cells(i, 4).Text = sprBorrowingSummary_Sheet1.Cells(i, 4).Text & ", " & sprDetailsOfBorrowings_Sheet1.Cells(L, 4).Text
                            End If

                            If sprBorrowingSummary_Sheet1.Cells(i, 5).Text = "" Then
                                sprBorrowingSummary_Sheet1.Cells(i, 5).Text = sprDetailsOfBorrowings_Sheet1.Cells(L, 5).Text
                            ElseIf sprDetailsOfBorrowings_Sheet1.Cells(L, 5).Text <> sprBorrowingSummary_Sheet1.Cells(i, 5).Text Then
                                sprBorrowingSummary_Sheet1.Cells(i, 5).Text = sprBorrowingSummary_Sheet1.Cells(i, 5).Text & ", " & sprDetailsOfBorrowings_Sheet1.Cells(L, 5).Text
                            End If

                            If sprBorrowingSummary_Sheet1.Cells(i, 8).Text = "" Then
                                sprBorrowingSummary_Sheet1.Cells(i, 8).Text = sprDetailsOfBorrowings_Sheet1.Cells(L, 8).Text
                            ElseIf sprDetailsOfBorrowings_Sheet1.Cells(L, 8).Text <> sprBorrowingSummary_Sheet1.Cells(i, 8).Text Then
                                sprBorrowingSummary_Sheet1.Cells(i, 8).Text = sprBorrowingSummary_Sheet1.Cells(i, 8).Text & ", " & sprDetailsOfBorrowings_Sheet1.Cells(L, 8).Text
                            End If

                            If sprBorrowingSummary_Sheet1.Cells(i, 9).Text = "" Then
                                sprBorrowingSummary_Sheet1.Cells(i, 9).Text = sprDetailsOfBorrowings_Sheet1.Cells(L, 9).Text
                            ElseIf sprDetailsOfBorrowings_Sheet1.Cells(L, 9).Text <> sprBorrowingSummary_Sheet1.Cells(i, 9).Text Then
                                sprBorrowingSummary_Sheet1.Cells(i, 9).Text = sprBorrowingSummary_Sheet1.Cells(i, 9).Text & ", " & sprDetailsOfBorrowings_Sheet1.Cells(L, 9).Text
                            End If

                            If sprBorrowingSummary_Sheet1.Cells(i, 10).Text = "" Then
                                sprBorrowingSummary_Sheet1.Cells(i, 10).Text = sprDetailsOfBorrowings_Sheet1.Cells(L, 10).Text
                            ElseIf sprDetailsOfBorrowings_Sheet1.Cells(L, 10).Text <> sprBorrowingSummary_Sheet1.Cells(i, 10).Text Then
                                sprBorrowingSummary_Sheet1.Cells(i, 10).Text = sprBorrowingSummary_Sheet1.Cells(i, 10).Text & ", " & sprDetailsOfBorrowings_Sheet1.Cells(L, 10).Text
                            End If
                    End Select
                End If
            Next
        Loop
        ' This is the last reader for this handler. All summary rows are in place after this
        ' point.
        rdoRs.Close()

        ' This checks sprBorrowing_Sheet1, not the detail or summary grid. When that grid has no
        ' non-empty rows, every summary row is dropped and five blank rows are put back, whatever
        ' the queries returned. NonEmptyRowCount is then 0, so the save below is skipped.
        If sprBorrowing_Sheet1.NonEmptyRowCount = 0 Then
            sprBorrowingSummary_Sheet1.RowCount = 0
            sprBorrowingSummary_Sheet1.RowCount = 5
        End If

        ' The save runs only when at least one summary cell has content. With none, the save call
        ' is not made.
        If sprBorrowingSummary_Sheet1.NonEmptyRowCount > 0 Then
            ' The summary goes to the table with the Summary suffix, which is separate from the
            ' detail table the queries read.
            DRALETIX.SaveHoriZontalSpreadDetailsWithHeader(sprBorrowingSummary_Sheet1, DiscloserFY, "[NotesBorrowingFY12 - NotesDetailsOfBorrowingFY12Summary]", -1)

        End If

' Both the normal path and the error path end here.
PROC_EXIT:
        ' PROC_EXIT comes before PROC_ERR in the text, so this Exit Sub stops a normal run from
        ' falling into the logging and Resume lines.
        Exit Sub
PROC_ERR:
        ' The log entry names the form and handler as its location. Resume PROC_EXIT clears the
        ' error and leaves without rethrowing, so the caller never sees an exception.
        Call Errors.LogError(Err.Description, "frmNotesBorrowing-btnBorrowingSummary_Click")
        ' An error in the middle of a block skips that block's Close and leaves its reader open,
        ' so it is closed here to free the connection. The Nothing test covers errors before any
        ' reader exists, and IsClosed covers errors after the last Close, such as in the final
        ' save.
        If rdoRs IsNot Nothing AndAlso Not rdoRs.IsClosed Then rdoRs.Close()
        Resume PROC_EXIT
    End Sub
End Class
