' Checks a filled-in compliance report sheet against the mandatory element list and writes one
' validation-grid row for each problem it finds. The routine walks each non-empty row of the sheet
' it is given and takes the element name from that row. It then applies a rule chosen by that
' name: a blank check, a date-order check against the incorporation date or against a cell a fixed
' number of rows above, a requirement that depends on a category cell, or a database lookup. All
' findings share DRALETIX.ValidationRow as the next free grid row, so entries are appended from
' row 0 in scan order. When the sheet is one of the two reconciliation detail sheets, a final step
' totals its amounts and compares the total with the stored amount for the same financial year,
' company and report type.
Imports System.Data.SqlClient

Partial Module XBRLCostAudit
    ''' <summary>
    ''' Spread must have the element name in column 0 (as tag or text) and the entered value in
    ''' column 1. Several cases read rows at fixed offsets above or at fixed indexes, so the checks
    ''' depend on that row layout. Spread is never reassigned here, so passing it ByRef has no
    ''' effect on the caller's reference.
    ''' </summary>
    Sub ValidateComplienceReport(ByRef Spread As FarPoint.Win.Spread.SheetView)

        Dim i As Integer
        Dim ElementName As String
        Dim strReportingType As String

        ' Sets the shared flag and resets the shared output cursor and active sheet before any
        ' entry is written. Every finding below writes at DRALETIX.ValidationRow and then advances
        ' it, so resetting it to 0 makes this call's entries start at the top of the grid.
        DRALETIX.blnValidateData = True
        ' Every entry written by the row loop is tagged with this value in column 2. The
        ' reconciliation checks at the end leave that column unset.
        strReportingType = "Current Year"
        i = 0
        DRALETIX.ValidationRow = 0
        DRALETIX.ActiveSheet = Nothing
        DRALETIX.ActiveSheet = Spread

        ' Column 2's width is folded into column 1 before column 2 is hidden. The visible grid
        ' keeps its overall width, and the rule text in column 1 gets the extra room.
        frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width = frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width + frmValidation.sprvalidation_Sheet1.Columns.Get(2).Width
        frmValidation.sprvalidation_Sheet1.Columns.Get(2).Visible = False
        frmValidation.Label1.Visible = False

        'Wise Validation
        For i = 0 To Spread.NonEmptyRowCount - 1

            ' A row's tag, when it is set, takes precedence over its displayed text as the element
            ' name; the text is only a fallback for untagged rows. NonEmptyRowCount bounds the
            ' loop, so rows after the last non-empty one are never examined.
            If Spread.Cells(i, 0).Tag = "" Then
                ElementName = Trim(Spread.Cells(i, 0).Text)
            Else
                ElementName = Trim(Spread.Cells(i, 0).Tag)
            End If

            ' Only elements listed in DRALETIX.dtMandatoryCost are checked, and any other row is
            ' skipped without an entry. The name is placed inside a DataTable filter expression,
            ' so the match is on the whole ElementName value, not a prefix.
            If DRALETIX.dtMandatoryCost.Select("ElementName ='" & ElementName.Trim & "'").Length > 0 Then
                ' Each case below ends the same way when it finds a problem. It grows the grid by
                ' one row if the cursor has passed the last row, writes the label, rule and source
                ' row, sizes the row, and advances DRALETIX.ValidationRow. The grid therefore
                ' grows one row at a time and never shrinks here.
                Select Case ElementName
                    Case "DateOfStartOfReportingPeriod", "DateOfEndOfReportingPeriod"
                        ' A blank start or end date is reported with the element's rule text. A
                        ' filled date goes on to the incorporation-date check instead, so one of
                        ' these rows yields at most one entry.
                        If Trim(Spread.Cells(i, 1).Text) = "" Then
                            If DRALETIX.ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then frmValidation.sprvalidation_Sheet1.RowCount += 1
                            frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 0).Text = DRALETIX.GetLabel(ElementName, "", False)
                            frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 1).Text =
                            DRALETIX.LoadRule(ElementName, True, "")

                            frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 2).Text = strReportingType
                            ' Column 4 records i, the row of Spread that produced the entry.
                            frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 4).Text = i.ToString
                            ' The height is set after the texts are written, because the preferred
                            ' height depends on what the cells now hold.
                            frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).GetPreferredHeight
                            DRALETIX.ValidationRow += 1
                        Else
                            ' The incorporation date is compared only when its masked field holds
                            ' something other than empty or the bare mask "  /  /". The test is
                            ' strictly less than: a period date one day before incorporation is
                            ' flagged, while the same date passes.
                            If frmCompanyIndex.mskDateOfIncorporation.Text <> "" And frmCompanyIndex.mskDateOfIncorporation.Text <> "  /  /" Then
                                ' Both strings go through CDate, so they are read with the current
                                ' culture's date format.
                                If CDate(Spread.Cells(i, 1).Text) < CDate(frmCompanyIndex.mskDateOfIncorporation.Text) Then
                                    If DRALETIX.ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then frmValidation.sprvalidation_Sheet1.RowCount += 1
                                    frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 0).Text = DRALETIX.GetLabel(ElementName, "", False)
                                    frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 1).Text = DRALETIX.LoadRule(ElementName, True, "")
                                    frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 2).Text = strReportingType
                                    frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 4).Text = i.ToString
                                    frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).GetPreferredHeight
                                    DRALETIX.ValidationRow += 1
                                End If
                            End If

                        End If
                    Case "CategoryOfCostAccountant", "FirmsRegistrationNumber"
                        ' Either field is required only when the row directly above reads IN
                        ' PRACTICE or FIRM, compared after trimming and upper-casing. The sheet
                        ' layout must therefore place that category value one row above these
                        ' elements.
                        If Trim(Spread.Cells(i, 1).Text) = "" AndAlso (Trim(UCase(Spread.Cells(i - 1, 1).Text)) = "IN PRACTICE" Or Trim(UCase(Spread.Cells(i - 1, 1).Text)) = "FIRM") Then
                            If DRALETIX.ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then frmValidation.sprvalidation_Sheet1.RowCount += 1
                            frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 0).Text = DRALETIX.GetLabel(ElementName, "", False)
                            frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 1).Text = DRALETIX.LoadRule(ElementName, True, "")
                            frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 2).Text = strReportingType
                            frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 4).Text = i.ToString
                            frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).GetPreferredHeight
                            DRALETIX.ValidationRow += 1
                        End If
                        ' Separately, a blank category is flagged with a fixed enumeration message
                        ' instead of LoadRule text. This test compares the untrimmed text. A blank
                        ' category whose row above reads IN PRACTICE or FIRM therefore produces
                        ' two entries: one from the check above and one from this one.
                        If Spread.Cells(i, 1).Text = "" And ElementName = "CategoryOfCostAccountant" Then
                            If DRALETIX.ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then frmValidation.sprvalidation_Sheet1.RowCount += 1
                            frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 0).Text = DRALETIX.GetLabel(ElementName, "", False)
                            frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 1).Text = "It must be a value from the enumeration. i.e Either Firm or Sole Proprietor"
                            frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 2).Text = strReportingType
                            frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 4).Text = i.ToString
                            frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).GetPreferredHeight
                            DRALETIX.ValidationRow += 1
                        End If
                    Case "MembershipNumberOfMemberSigningReport"
                        ' The membership number is required only when the cell seven rows above
                        ' reads IN PRACTICE. Any other value there, or a filled number, produces
                        ' no entry.
                        If Trim(UCase(Spread.Cells(i - 7, 1).Text)) = "IN PRACTICE" And Trim(Spread.Cells(i, 1).Text) = "" Then
                            If DRALETIX.ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then frmValidation.sprvalidation_Sheet1.RowCount += 1
                            frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 0).Text = DRALETIX.GetLabel(ElementName, "", False)
                            frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 1).Text = DRALETIX.LoadRule(ElementName, True, "")
                            frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 2).Text = strReportingType
                            frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 4).Text = i.ToString
                            frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).GetPreferredHeight
                            DRALETIX.ValidationRow += 1
                        End If
                    Case "NameOfMemberSigningReport"
                        ' The category is read eight rows above. A blank name here with "IN
                        ' EMPLOYMENT" at that row produces one entry, because the blank check below
                        ' skips that category.
                        If Trim(UCase(Spread.Cells(i - 8, 1).Text)) = "IN EMPLOYMENT" And Trim(Spread.Cells(i, 1).Text) = "" Then
                            If DRALETIX.ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then frmValidation.sprvalidation_Sheet1.RowCount += 1
                            frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 0).Text = DRALETIX.GetLabel(ElementName, "", False)
                            frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 1).Text = DRALETIX.LoadRule(ElementName, True, "")
                            frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 2).Text = strReportingType
                            frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 4).Text = i.ToString
                            frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).GetPreferredHeight
                            DRALETIX.ValidationRow += 1
                        End If
                        ' This applies to every other category, so a blank name is always flagged
                        ' exactly once.
                        If Trim(Spread.Cells(i, 1).Text) = "" And Trim(UCase(Spread.Cells(i - 8, 1).Text)) <> "IN EMPLOYMENT" Then
                            If DRALETIX.ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then frmValidation.sprvalidation_Sheet1.RowCount += 1
                            frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 0).Text = DRALETIX.GetLabel(ElementName, "", False)
                            frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 1).Text = DRALETIX.LoadRule(ElementName, True, "")
                            frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 2).Text = strReportingType
                            frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 4).Text = i.ToString
                            frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).GetPreferredHeight
                            DRALETIX.ValidationRow += 1
                        End If
                    Case "DateOfBoardOfDirectorsMeetingInwhichAnnexureToComplianceReportWasApproved"
                        ' When both this date and the date three rows above are present, the
                        ' meeting date must not be earlier than that date; equal dates pass. For
                        ' example, a meeting date one day before the date three rows above yields
                        ' one entry.
                        If Spread.Cells(i, 1).Text <> "" And Spread.Cells(i - 3, 1).Text <> "" Then
                            If CDate(Spread.Cells(i, 1).Text) < CDate(Spread.Cells(i - 3, 1).Text) Then
                                If DRALETIX.ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then frmValidation.sprvalidation_Sheet1.RowCount += 1
                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 0).Text = DRALETIX.GetLabel(ElementName, "", False)
                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 1).Text = DRALETIX.LoadRule(ElementName, True, "")
                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 2).Text = strReportingType
                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 4).Text = i.ToString
                                frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).GetPreferredHeight
                                DRALETIX.ValidationRow += 1
                            End If
                        Else
                            ' When either cell is blank, only a blank meeting date is reported. A
                            ' filled meeting date with a blank reference date passes without any
                            ' date comparison.
                            If Spread.Cells(i, 1).Text = "" Then
                                If DRALETIX.ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then frmValidation.sprvalidation_Sheet1.RowCount += 1
                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 0).Text = DRALETIX.GetLabel(ElementName, "", False)
                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 1).Text = DRALETIX.LoadRule(ElementName, True, "")
                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 2).Text = strReportingType
                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 4).Text = i.ToString
                                frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).GetPreferredHeight
                                DRALETIX.ValidationRow += 1
                            End If
                        End If

                    Case "DateOfSigningComplianceReportbyCostAccountant"
                        ' The signing date must not fall before the date eleven rows above. When
                        ' either cell is blank, only a blank signing date is flagged.
                        If Spread.Cells(i, 1).Text <> "" And Spread.Cells(i - 11, 1).Text <> "" Then
                            If CDate(Spread.Cells(i, 1).Text) < CDate(Spread.Cells(i - 11, 1).Text) Then
                                If DRALETIX.ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then frmValidation.sprvalidation_Sheet1.RowCount += 1
                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 0).Text = DRALETIX.GetLabel(ElementName, "", False)
                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 1).Text = DRALETIX.LoadRule(ElementName, True, "")
                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 2).Text = strReportingType
                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 4).Text = i.ToString
                                frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).GetPreferredHeight
                                DRALETIX.ValidationRow += 1
                            End If
                        Else
                            If Spread.Cells(i, 1).Text = "" Then
                            If DRALETIX.ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then frmValidation.sprvalidation_Sheet1.RowCount += 1
                            frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 0).Text = DRALETIX.GetLabel(ElementName, "", False)
                            frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 1).Text = DRALETIX.LoadRule(ElementName, True, "")
                            frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 2).Text = strReportingType
                            frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 4).Text = i.ToString
                            frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).GetPreferredHeight
                            DRALETIX.ValidationRow += 1
                            End If

                        End If
                    ' Each of these stand-alone fields is simply required. A value that trims to
                    ' empty is reported with that field's own rule text.
                    Case "PermanentAccountNumberOfCostAccountantOrCostAccountantsFirm", "AddressOfCostAccountantOrCostAccountantsFirm", "EmailIDOfCostAccountantOrCostAccountantsFirm",
                        "PlaceOfSigningComplianceReportByCostAccountant", "WhetherComplianceReportHasBeenQualifiedOrHasAnyReservationsOrContainsAdverseRemarks"
                        If Trim(Spread.Cells(i, 1).Text) = "" Then
                            If DRALETIX.ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then frmValidation.sprvalidation_Sheet1.RowCount += 1
                            frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 0).Text = DRALETIX.GetLabel(ElementName, "", False)
                            frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 1).Text = DRALETIX.LoadRule(ElementName, True, "")
                            frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 2).Text = strReportingType
                            frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 4).Text = i.ToString
                            frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).GetPreferredHeight
                            DRALETIX.ValidationRow += 1
                        End If
                    Case "ProductOrActivityGroupTable"
                        ' This element is judged by the quantitative information grid on its own
                        ' form, not by the current row. An empty grid yields one entry for the
                        ' whole table.
                        If frmComplianceQuantitativeInformation.sprQuantitativeInformation_Sheet1.NonEmptyRowCount <= 0 Then
                            If DRALETIX.ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then frmValidation.sprvalidation_Sheet1.RowCount += 1
                            frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 0).Text = DRALETIX.GetLabel(ElementName, "", False)
                            frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 1).Text = DRALETIX.LoadRule(ElementName, True, "")
                            frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 2).Text = strReportingType
                            frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 4).Text = i.ToString
                            frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).GetPreferredHeight
                            DRALETIX.ValidationRow += 1
                        Else
                            Dim Dimension As Object
                            ' Otherwise every cell of that grid is visited. Only columns whose tag
                            ' names one of the four product fields listed below are tested, and
                            ' columns with any other tag are ignored whatever they hold.
                            For intRowno As Integer = 0 To frmComplianceQuantitativeInformation.sprQuantitativeInformation_Sheet1.NonEmptyRowCount - 1
                                For intColno As Integer = 0 To frmComplianceQuantitativeInformation.sprQuantitativeInformation_Sheet1.NonEmptyColumnCount - 1
                                    ' The column tag is held as an Object, so the comparisons with
                                    ' the strings below are resolved at run time.
                                    Dimension = frmComplianceQuantitativeInformation.sprQuantitativeInformation_Sheet1.Columns.Get(intColno).Tag
                                    If Dimension = "NameOfProductOrActivityGroup" OrElse Dimension = "ProductOrActivityGroupCode" OrElse Dimension = "NetOperationalRevenueOfProductOrActivityGroup" OrElse Dimension = "WhetherProductOrActivityGroupCoveredUnderCostAudit" Then
                                        If Trim(frmComplianceQuantitativeInformation.sprQuantitativeInformation_Sheet1.Cells(intRowno, intColno).Text) = "" Then
                                            If DRALETIX.ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then frmValidation.sprvalidation_Sheet1.RowCount += 1
                                            ' The hidden column 2's header is relabelled on each
                                            ' hit. These entries put the grid row in column 4 and
                                            ' the grid column in column 5, so both indexes point
                                            ' into the quantitative information grid rather than
                                            ' into Spread.
                                            frmValidation.sprvalidation_Sheet1.Columns.Get(2).Label = "ProductOrActivityGroupTable"
                                            frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 0).Text = DRALETIX.GetLabel(frmComplianceQuantitativeInformation.sprQuantitativeInformation_Sheet1.Columns.Get(intColno).Tag, "", False)
                                            ' The label comes from the column tag, and the rule
                                            ' text is a fixed phrase rather than LoadRule output.
                                            frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 1).Text = "It is Mandatory"
                                            frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 2).Text = strReportingType
                                            frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 4).Text = intRowno.ToString
                                            frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 5).Text = intColno.ToString
                                            frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).GetPreferredHeight
                                            DRALETIX.ValidationRow += 1
                                        End If
                                    End If
                                Next
                            Next
                        End If
                    Case "ProfitLossFromProductOrActivityGroupsUnderCostAudit"
                        Dim cmd As New SqlCommand

                        ' Coverage flags are read for the financial year, company and report type
                        ' held in DRALETIX. FY is passed as a parameter, and a null FY is sent as
                        ' an empty string.
                        DRALETIX.StrSql = "Select WhetherProductOrActivityGroupCoveredUnderCostAudit From [Compliance - QuantitativeInformationDetails] Where FY = @FY" &
                        " And CompanyID =" & DRALETIX.intCompanyID.ToString & " And ReportType =" & DRALETIX.intNatureOfReport.ToString

                        cmd = New SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix)
                        cmd.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
                        Dim DR1 As SqlDataReader
                        ' ExecuteReader needs DRALETIX.cnDraleTix to be open already, because
                        ' nothing in this routine opens it.
                        DR1 = cmd.ExecuteReader()

                        ' Every row returned is read, so the profit or loss figure is demanded
                        ' when any group is marked "Yes", and it is flagged at most once.
                        Do While DR1.Read()
                            ' A DBNull flag is treated as an empty string, so a row with no flag
                            ' never makes the figure required.
                            If Trim(IIf(IsDBNull(DR1("WhetherProductOrActivityGroupCoveredUnderCostAudit")), "", DR1("WhetherProductOrActivityGroupCoveredUnderCostAudit"))) = "Yes" And Trim(Spread.Cells(i, 1).Text) = "" Then
                                If DRALETIX.ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then frmValidation.sprvalidation_Sheet1.RowCount += 1
                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 0).Text = DRALETIX.GetLabel(ElementName, "", False)
                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 1).Text = DRALETIX.LoadRule(ElementName, True, "")
                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 2).Text = strReportingType
                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 4).Text = i.ToString
                                frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).GetPreferredHeight
                                DRALETIX.ValidationRow += 1
                                Exit Do
                            End If
                        Loop

                        ' The reader is closed whether or not an entry was written. This frees the
                        ' shared connection for the next element's query or for the reconciliation
                        ' query below.
                        DR1.Close()

                    Case "ComplianceReportAbstract"
                        ' The abstract is judged by the fixed rows 1 to 5 of Spread, not by its
                        ' own row. If any of those values trims to empty, a single entry is
                        ' written carrying the abstract row's own index.
                        If Trim(Spread.Cells(1, 1).Text) = "" Or Trim(Spread.Cells(2, 1).Text) = "" Or Trim(Spread.Cells(3, 1).Text) = "" Or Trim(Spread.Cells(4, 1).Text) = "" Or Trim(Spread.Cells(5, 1).Text) = "" Then
                            If DRALETIX.ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then frmValidation.sprvalidation_Sheet1.RowCount += 1
                            frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 0).Text = DRALETIX.GetLabel(ElementName, "", False)
                            ' Blue label text marks entries from this case and from the default
                            ' case. Entries from the other cases keep the grid's default colour.
                            frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 0).ForeColor = Color.Blue
                            frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 1).Text = DRALETIX.LoadRule(ElementName, True, "")
                            frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 2).Text = strReportingType
                            frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 4).Text = i.ToString
                            frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).GetPreferredHeight
                            DRALETIX.ValidationRow += 1
                        End If
                    Case Else
                        ' Any mandatory element without a dedicated case is only required to be
                        ' non-blank after trimming.
                        If Trim(Spread.Cells(i, 1).Text) = "" Then
                            If DRALETIX.ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then frmValidation.sprvalidation_Sheet1.RowCount += 1
                            frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 0).Text = DRALETIX.GetLabel(ElementName, "", False)
                            frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 0).ForeColor = Color.Blue
                            frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 1).Text = DRALETIX.LoadRule(ElementName, True, "")
                            frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 2).Text = strReportingType
                            frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 4).Text = i.ToString
                            frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).GetPreferredHeight
                            DRALETIX.ValidationRow += 1
                        End If
                End Select
            End If


        Next
        ' After the row loop, sheets are matched by object identity. Only the incomes and expenses
        ' detail sheets of the two reconciliation forms get the total check; any other sheet ends
        ' here.
        If Spread.Equals(frmComplianceReconciliationStatementDetailsofIncomesNotConsidered.sprReconciliationStatementDetails_Sheet1) Then
            Dim cmd As New SqlCommand
            Dim dr As SqlDataReader
            Dim Amt As String = ""
            ' The stored amount is looked up by a fixed element name. FY is passed as a parameter,
            ' and the company and report type come from DRALETIX.
            DRALETIX.StrSql = "Select * From [Compliance - ReconciliationStatement] Where FY = @FY" &
            " And CompanyID =" & DRALETIX.intCompanyID.ToString & " And ElementName = 'AmountOfIncomesNotConsideredInCostAccounts'  And ReportType =" & DRALETIX.intNatureOfReport.ToString

            cmd = New SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix)
            cmd.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))

            dr = cmd.ExecuteReader()

            ' Only the first returned row is used. With no row, or with a DBNull CYAmount, Amt
            ' stays empty and the whole total check is skipped.
            If dr.Read() Then
                ' A non-null CYAmount is converted to its string form here and is parsed back with
                ' CDec later.
                Amt = IIf(IsDBNull(dr("CYAmount")), "", dr("CYAmount"))


            End If

            dr.Close()

            If Amt <> "" Then
                Dim TotAmt As Decimal
                ' A stored amount with no detail rows is reported against the details table. These
                ' entries write neither the reporting type nor a source row index.
                If Spread.NonEmptyRowCount = 0 Then
                    If DRALETIX.ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then frmValidation.sprvalidation_Sheet1.RowCount += 1
                    frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 0).Text = DRALETIX.GetLabel("DetailsOfIncomesNotConsideredInCostAccountsTable", "", False)
                    frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 1).Text = DRALETIX.LoadRule("DetailsOfIncomesNotConsideredInCostAccountsTable", False, "")
                    frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).GetPreferredHeight
                    DRALETIX.ValidationRow += 1
                    Exit Sub
                Else
                    ' TotAmt is a Decimal, so each cell is added exactly after CDec.
                    ' For example, cells holding 1200.5 and 300 leave 1500.5, which is then
                    ' compared with CDec(Amt).
                    TotAmt = 0
                    For i = 0 To Spread.NonEmptyRowCount - 1
                        ' Column 1 of every row up to the last non-empty one is added. This loop
                        ' reuses i, which is free once the row loop has ended.
                        TotAmt = TotAmt + CDec(Spread.Cells(i, 1).Value)
                    Next
                    ' CDec parses the stored amount with the current culture, as it was read,
                    ' and the comparison is exact Decimal equality.
                    If CDec(Amt) <> TotAmt Then
                        If DRALETIX.ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then frmValidation.sprvalidation_Sheet1.RowCount += 1
                        ' A mismatch is reported once against the stored amount element. As in the
                        ' empty-table case, LoadRule is called with False.
                        frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 0).Text = DRALETIX.GetLabel("AmountOfIncomesNotConsideredInCostAccounts", "", False)
                        frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 1).Text = DRALETIX.LoadRule("AmountOfIncomesNotConsideredInCostAccounts", False, "")
                        frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).GetPreferredHeight
                        DRALETIX.ValidationRow += 1
                        Exit Sub
                    End If
                End If
            End If
        ElseIf Spread.Equals(frmComplianceReconciliationStatementDetailsofExpensesNotConsidered.sprReconciliationStatementDetails_Sheet1) Then
            ' The expenses sheet goes through the same steps as the incomes sheet above, with its
            ' own element names for the stored amount and for the details table.
            Dim cmd As New SqlCommand
            Dim dr As SqlDataReader
            Dim Amt As String = ""
            DRALETIX.StrSql = "Select * From [Compliance - ReconciliationStatement] Where FY = @FY" &
            " And CompanyID =" & DRALETIX.intCompanyID.ToString & " And ElementName = 'AmountOfExpensesnotConsideredInCostAccounts'  And ReportType =" & DRALETIX.intNatureOfReport.ToString

            cmd = New SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix)
            cmd.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))

            dr = cmd.ExecuteReader()

            ' As above, only the first row's CYAmount is used, and a missing row or a DBNull
            ' leaves Amt empty, which skips the check.
            If dr.Read() Then
                Amt = IIf(IsDBNull(dr("CYAmount")), "", dr("CYAmount"))


            End If

            dr.Close()
            If Amt <> "" Then
                Dim TotAmt As Decimal
                ' When a stored amount exists but the expenses sheet has no non-empty rows, the
                ' problem is reported against the details table and the routine ends.
                If Spread.NonEmptyRowCount = 0 Then
                    If DRALETIX.ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then frmValidation.sprvalidation_Sheet1.RowCount += 1
                    frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 0).Text = DRALETIX.GetLabel("DetailsOfExpensesNotConsideredInCostAccountsTable", "", False)
                    frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 1).Text = DRALETIX.LoadRule("DetailsOfExpensesNotConsideredInCostAccountsTable", False, "")
                    frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).GetPreferredHeight
                    DRALETIX.ValidationRow += 1
                    Exit Sub
                Else
                    TotAmt = 0
                    ' Summing mirrors the incomes case: exact Decimal addition of column 1, then
                    ' an equality test against CDec(Amt). For example, rows of 250 and 749.75
                    ' against a stored 1000 differ by 0.25, so one entry is written.
                    For i = 0 To Spread.NonEmptyRowCount - 1
                        TotAmt = TotAmt + CDec(Spread.Cells(i, 1).Value)
                    Next
                    ' Any difference, however small, counts as a mismatch, because no rounding or
                    ' tolerance is applied.
                    If CDec(Amt) <> TotAmt Then
                        If DRALETIX.ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then frmValidation.sprvalidation_Sheet1.RowCount += 1
                        frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 0).Text = DRALETIX.GetLabel("AmountOfExpensesnotConsideredInCostAccounts", "", False)
                        frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 1).Text = DRALETIX.LoadRule("AmountOfExpensesnotConsideredInCostAccounts", False, "")
                        frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).GetPreferredHeight
                        DRALETIX.ValidationRow += 1
                        Exit Sub
                    End If
                End If

            End If
        End If
    End Sub


End Module
