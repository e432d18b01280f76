' Checks and fills the other-provisions disclosure grid against the previous year's stored closing
' values. It also cross-checks the summary grid against the provision break-up table.
' btnValidate_Click and PopulateOpeningElement run the same parameterised query on the shared
' connection cnDraleTix. Both pair result row n, in ID order, with grid row n from row 1 and leave
' row 0 alone; the first marks mismatches, the second overwrites column 1. The other handlers pass
' work to DeleteTableDetails or ValidateSheet, or write into the frmError and frmValidation grids,
' using form-level values such as strFY, intCompanyID and strPreviousYear.
Imports FarPoint.Win.Spread

Partial Public Class frmNotesOtherProvisions
    Inherits System.Windows.Forms.Form


    Private Sub btnValidate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidate.Click
        On Error GoTo PROC_ERR
        Dim dsProvision As DataSet = New DataSet
        Dim daProvision As SqlClient.SqlDataAdapter
        Dim dtProvision As DataTable = New DataTable
        Dim drProvision As DataRow
        Dim intCount As Integer = 0

        Dim blnMissing As Boolean

        ' YearDetail is bound to strPreviousYear, so column 1 of the grid is checked against last
        ' year's closing figures.
        StrSql = "Select [OtherProvisions-Closing] From [NotesOtherProvisionDiscloserFY12]" & " Where FY = @FY And CompanyID = @CompanyID And YearDetail = @YearDetail And ReportType = @ReportType Order by ID"
        daProvision = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        daProvision.SelectCommand.Parameters.AddWithValue("@FY", strFY)
        daProvision.SelectCommand.Parameters.AddWithValue("@CompanyID", intCompanyID)
        daProvision.SelectCommand.Parameters.AddWithValue("@YearDetail", strPreviousYear)
        daProvision.SelectCommand.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        daProvision.Fill(dsProvision, "[NotesOtherProvisionDiscloserFY12]")
        dtProvision = dsProvision.Tables("[NotesOtherProvisionDiscloserFY12]")

        intCount = 0
        ' ReDim without Preserve clears dblClosing before the empty-result check, so its old
        ' values are lost even when the handler exits early; index 0 stays unused because the loop
        ' starts at 1.
        ReDim dblClosing(sprOtherProvisionsDiscloser_Sheet1.NonEmptyRowCount - 1)

        ' With no previous-year rows the handler exits without any message, leaving existing cell
        ' colours and notes as they were.
        If dtProvision.Rows.Count <= 0 Then
            Exit Sub
        End If

        ' Sheet row n is paired with previous-year row n in ID order. If the previous year has
        ' fewer rows than the sheet, Rows(intCount) raises, and the handler logs, shows a message
        ' and exits.
        For intCount = 1 To sprOtherProvisionsDiscloser_Sheet1.NonEmptyRowCount - 1
            drProvision = dtProvision.Rows(intCount)

            ' A NULL closing becomes 0, so an empty previous-year value matches a grid opening of
            ' 0.
            dblClosing(intCount) = Val(IIf(IsDBNull(drProvision("OtherProvisions-Closing")), 0, drProvision("OtherProvisions-Closing")))

            ' The stored value is rounded to two places before comparing: a closing of 1500.004
            ' matches an opening of 1500, while 1500.006 rounds to 1500.01 and is flagged.
            If sprOtherProvisionsDiscloser_Sheet1.Cells(intCount, 1).Value <> Math.Round(dblClosing.ElementAt(intCount), 2) Then
                With sprOtherProvisionsDiscloser_Sheet1.Cells(intCount, 1)
                    .BackColor = Color.Red
                    .Note = "Current Year Opening should be equal to Previous Year Closing value, Previous Year Closing value for this member is '" & Val(dblClosing.ElementAt(intCount)).ToString & "'. If you want to replace Current Year Opening with Previous Year Closing, please double click on cell otherwise check your Prevoius Year Data "
                    .NoteIndicatorColor = Color.Yellow
                    .NoteStyle = NoteStyle.StickyNote
                End With
                blnMissing = True
            Else
                ' Matching cells are reset to white with no note, clearing marks left by an
                ' earlier run.
                sprOtherProvisionsDiscloser_Sheet1.Cells(intCount, 1).BackColor = Color.White
                sprOtherProvisionsDiscloser_Sheet1.Cells(intCount, 1).Note = ""
            End If
        Next

        ' blnMissing is local and starts False, so the result reflects only this run's rows.
        If Not blnMissing Then
            MsgBox("Data Validation Successful")
        Else
            MsgBox("Data Validation Unsuccessful, Mismatch cell shown with red color & Error shown in FootNote of that cell")
        End If

PROC_EXIT:
        Exit Sub
' Any error is logged and the user is told that validation did not complete.
PROC_ERR:
        MsgBox("Data Validation could not be completed: " & Err.Description)
        LogError(Err.Description, "frmNotesOtherProvisions-btnValidate_Click")
        Resume PROC_EXIT
    End Sub

    Private Sub PopulateOpeningElement()
        On Error GoTo PROC_ERR
        Dim dsProvision As DataSet = New DataSet
        Dim daProvision As SqlClient.SqlDataAdapter
        Dim dtProvision As DataTable = New DataTable
        Dim drProvision As DataRow
        Dim intCount As Integer = 0

        StrSql = "Select [OtherProvisions-Closing] From [NotesOtherProvisionDiscloserFY12]" & " Where FY = @FY And CompanyID = @CompanyID And YearDetail = @YearDetail And ReportType = @ReportType Order by ID"
        daProvision = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        daProvision.SelectCommand.Parameters.AddWithValue("@FY", strFY)
        daProvision.SelectCommand.Parameters.AddWithValue("@CompanyID", intCompanyID)
        daProvision.SelectCommand.Parameters.AddWithValue("@YearDetail", strPreviousYear)
        daProvision.SelectCommand.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        daProvision.Fill(dsProvision, "[NotesOtherProvisionDiscloserFY12]")
        dtProvision = dsProvision.Tables("[NotesOtherProvisionDiscloserFY12]")

        ' If the previous year has no rows nothing is written, so the grid keeps its current
        ' openings.
        If dtProvision.Rows.Count <= 0 Then
            Exit Sub
        End If

        For intCount = 1 To sprOtherProvisionsDiscloser_Sheet1.NonEmptyRowCount - 1
            drProvision = dtProvision.Rows(intCount)
            ' Each grid row from row 1 gets its opening overwritten in column 1, with NULL
            ' closings written as 0; these are the values btnValidate_Click later expects to find.
            sprOtherProvisionsDiscloser_Sheet1.Cells(intCount, 1).Value = Val(IIf(IsDBNull(drProvision("OtherProvisions-Closing")), 0, drProvision("OtherProvisions-Closing")))
        Next

PROC_EXIT:
        Exit Sub
' Errors here, including too few previous-year rows, are only logged with no message; rows written
' before the failure keep their new values.
PROC_ERR:
        LogError(Err.Description, "frmNotesOtherProvisions-PopulateOpeningElement")
        Resume PROC_EXIT
    End Sub

    Private Sub btnDeleteDiscloser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteDiscloser.Click
        ' Both delete buttons pass their grid, DiscloserFY, the matching table name and 1 to
        ' DeleteTableDetails; only the grid and table name differ.
        DeleteTableDetails(sprOtherProvisionsDiscloser_Sheet1, DiscloserFY, "NotesOtherProvisionDiscloserFY12", 1)
    End Sub


    Private Sub btnDeleteDisclose1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteDisclose1.Click
        DeleteTableDetails(sprContingentLiabilities_Sheet1, DiscloserFY, "NotesOtherProvisionContingentLiabilitiesFY12", 1)
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        If MsgBox("This will assign the text to specified Cell! Are you sure you want to assign the changed text.", MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then
            Exit Sub
        End If

        ' Only a PeachPuff cell takes the edited text; on any other active cell the confirmation
        ' is accepted but nothing changes and blnDataChange stays as it was.
        If sprOtherProvisions_Sheet1.Cells(sprOtherProvisions_Sheet1.ActiveRowIndex, sprOtherProvisions_Sheet1.ActiveColumnIndex).BackColor = Color.PeachPuff Then
            sprOtherProvisions_Sheet1.Cells(sprOtherProvisions_Sheet1.ActiveRowIndex, sprOtherProvisions_Sheet1.ActiveColumnIndex).Text = txtNotetext.Text
            blnDataChange = True
        End If
    End Sub

    Private Sub btnValidateData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidateData.Click
        If blnValidateData = True Then
            ' When reached from the validation list, the row number in column 4 of frmValidation's
            ' selected row is marked in column 0 of ActiveSheet with a light violet colour.
            ActiveSheet.Cells(CInt(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value), 0).BackColor = Color.FromArgb(192, 192, 255)
        End If

        Dim OtherProvisions1 As Double
        Dim OtherProvisions2 As Double

        ' Column 1 of the first row is read as the long-term amount and column 2 as the short-term
        ' amount, to match LongTermMember and ShortTermMember below.
        OtherProvisions1 = Val(sprOtherProvisions_Sheet1.Cells(0, 1).Text)
        OtherProvisions2 = Val(sprOtherProvisions_Sheet1.Cells(0, 2).Text)

        Dim cmd As New SqlClient.SqlCommand
        StrSql = "select * from [GalreRen XBRL 2012].[dbo].[NotesSubclassificationFY12-DetailsBreakUpOfProvisionFY12] where CompanyID = @CompanyID and " & "FY = @FY" & " and " & "YearDetail = @YearDetail" & " and " & "ElementName = " & "'" & "OtherProvisions" & "'"
        cmd = New SqlClient.SqlCommand(StrSql, cnDraleTix)
        cmd.Parameters.AddWithValue("@CompanyID", intCompanyID)
        cmd.Parameters.AddWithValue("@FY", strFY)
        ' YearDetail is given strFY here, so the break-up is checked for the current year, unlike
        ' the strPreviousYear lookups above.
        cmd.Parameters.AddWithValue("@YearDetail", strFY)
        ' ExecuteReader needs cnDraleTix already open, whereas the adapters' Fill calls above open
        ' and close a closed connection themselves.
        Dim rs = cmd.ExecuteReader

        Dim Longterm As Double
        Dim Shortterm As Double

        ' Only the first matching row is read; with no row both totals stay 0, so any non-zero
        ' grid amount is reported as a mismatch.
        If rs.Read Then
            Longterm = Val(rs.Item("LongTermMember").ToString)
            Shortterm = Val(rs.Item("ShortTermMember").ToString)
        End If

        rs.Close()

        ' A difference in either amount triggers the report; when both match nothing is shown, not
        ' even a success message.
        If OtherProvisions1 <> Longterm Or OtherProvisions2 <> Shortterm Then
            ' Row 0 of frmError holds this note's figures and row 1 the break-up table's, with
            ' long-term in column 2 and short-term in column 3; Chr(91) and Chr(93) are the square
            ' brackets around each section code.
            frmError.sprvalidation_Sheet1.Cells(0, 0).Text = Chr(91) & "202100" & Chr(93) & " Notes - Other Provisions, Contingent Liabilities and Contingent Assets"
            frmError.sprvalidation_Sheet1.Cells(0, 1).Text = "Disclosure Of Notes On Other Provisions"
            frmError.sprvalidation_Sheet1.Cells(0, 2).Text = OtherProvisions1
            frmError.sprvalidation_Sheet1.Cells(0, 3).Text = OtherProvisions2

            frmError.sprvalidation_Sheet1.Cells(1, 0).Text = Chr(91) & "200600" & Chr(93) & " Notes - Subclassification and notes on liabilities and assets"
            frmError.sprvalidation_Sheet1.Cells(1, 1).Text = "Other Provisions"
            frmError.sprvalidation_Sheet1.Cells(1, 2).Text = Longterm
            frmError.sprvalidation_Sheet1.Cells(1, 3).Text = Shortterm

            frmError.Show()
            frmError.BringToFront()
        End If

    End Sub

    Private Sub btnValidateDataDisclose1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidateDataDisclose1.Click
        ' frmValidation is shown and raised after ValidateSheet checks the contingent-liabilities
        ' grid, whatever the outcome.
        ValidateSheet(sprContingentLiabilities_Sheet1)
        frmValidation.Show()
        frmValidation.BringToFront()
    End Sub
End Class
