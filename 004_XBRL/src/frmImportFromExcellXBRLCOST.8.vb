' Imports worksheet rows into three SQL Server lists for one company, financial year (strFY) and
' report type (intNatureOfReport): director remuneration, and current-year and previous-year
' investment purchases and sales. Each method reopens the shared connection if needed and starts a
' transaction. It deletes the matching rows and fills an empty table through a data adapter. It
' then adds one row per worksheet line from row 4 until the first blank label, inserts them with a
' command builder, and commits. All three read the form-level Sheet, dtLabelDefination and key
' fields, so Sheet must point at the right worksheet before each call. blnUploadStatus is set only
' on success.
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Word
Imports System.Data.SqlClient
Partial Public Class frmImportFromExcellXBRLCOST
    Inherits System.Windows.Forms.Form


#Region "Form Level Declaration"

#End Region

#Region "UserDefined Function"

#Region "Notes Director Remuneration And Other Information"
    ''' <summary>
    ''' Replaces the director rows for the current company, year and report type with the
    ''' worksheet's rows. Columns 1 to 5 are stored as text and columns 6 to 16 as numbers.
    ''' </summary>
    Private Sub ImportDetailsOfNotesDirector()
        On Error GoTo Err

        Dim cmdWFB As SqlCommand
        Dim adpWFB As SqlDataAdapter
        Dim ds As New DataSet
        Dim dtbWFB As New System.Data.DataTable
        Dim dtrWFB As DataRow

        ' The connection is rebuilt only when Closed or Broken; in any other state the existing
        ' connection is reused as is.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        ' The delete does not filter on YearDetail, so every earlier row for this company, year
        ' and report type goes. It runs in one transaction with Update, so an error later keeps
        ' the earlier rows.
        StrSql = "Delete From [NotesDirectorsRemunerationAndOtherInformation-DetailsOfDirector] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString & ""
        ' The delete, select and insert all go through this one transaction. Once it is open,
        ' every command on the connection must carry it, which is why the select and insert
        ' commands are given trnWFB explicitly.
        Dim trnWFB As SqlTransaction = cnDraleTix.BeginTransaction()
        cmdWFB = New SqlClient.SqlCommand(StrSql, cnDraleTix, trnWFB)
        cmdWFB.Parameters.AddWithValue("@FY", strFY)
        cmdWFB.ExecuteNonQuery()


        ' This runs after the delete and inside the same transaction, so the filled table has the
        ' table's columns but no rows. Update therefore only inserts.
        StrSql = "Select * From [NotesDirectorsRemunerationAndOtherInformation-DetailsOfDirector] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString & ""
        adpWFB = New SqlDataAdapter(StrSql, cnDraleTix)
        adpWFB.SelectCommand.Parameters.AddWithValue("@FY", strFY)
        adpWFB.SelectCommand.Transaction = trnWFB
        adpWFB.Fill(ds, "NotesDirectorsRemunerationAndOtherInformation-DetailsOfDirector")
        dtbWFB = ds.Tables("NotesDirectorsRemunerationAndOtherInformation-DetailsOfDirector")


        Dim rowindx, totalrows As Integer
        Dim strElementName, strLabelName As String

        ' This is only an upper bound. The loop normally stops earlier, at the first row whose
        ' label resolves to an empty string.
        totalrows = Sheet.Rows.Count

        ' Rows 1 to 3 are headers; data starts at row 4.
        For rowindx = 4 To totalrows

            strLabelName = Trim(Sheet.Cells(rowindx, 1).Text.ToString)

            ' Doubling single quotes keeps the filter valid: a label O'Neil becomes 'O''Neil'. On
            ' a match, the first row's ElementName is used. Otherwise the trimmed label itself is
            ' kept.
            If dtLabelDefination.Select("StandardLabel ='" & strLabelName.Trim.Replace("'", "''") & "'").Length > 0 Then
                strElementName = dtLabelDefination.Select("StandardLabel ='" & strLabelName.Trim.Replace("'", "''") & "'")(0)("ElementName")
            Else
                strElementName = strLabelName.Trim
            End If

            ' A blank label ends the import, so rows below a gap in column 1 are never read.
            If strElementName = "" Then Exit For

            dtrWFB = dtbWFB.NewRow

            dtrWFB.Item("CompanyID") = intCompanyID
            dtrWFB.Item("FY") = strFY
            ' YearDetail is stored empty here, which matches the delete above ignoring it.
            dtrWFB.Item("YearDetail") = ""
            dtrWFB.Item("ReportType") = intNatureOfReport

            ' The name column holds the mapped element name, not the raw cell text, whenever the
            ' label matches a StandardLabel.
            dtrWFB.Item("NameofDirector") = strElementName
            dtrWFB.Item("DirectorIdentificationNumberOfDirector") = Sheet.Cells(rowindx, 2).Text.ToString
            dtrWFB.Item("DateOfBirthOfDirector") = Sheet.Cells(rowindx, 3).Text.ToString
            dtrWFB.Item("DesignationOfDirector") = Sheet.Cells(rowindx, 4).Text.ToString
            dtrWFB.Item("QualificationofDirector") = Sheet.Cells(rowindx, 5).Text.ToString
            ' Val reads only a leading number: text "12abc" stores 12, and text without a leading
            ' number stores 0.
            dtrWFB.Item("SharesHeldByDirector") = Val(Sheet.Cells(rowindx, 6).value)
            dtrWFB.Item("TotalSalarytoDirector") = Val(Sheet.Cells(rowindx, 7).value)
            dtrWFB.Item("BasicPayDirector") = Val(Sheet.Cells(rowindx, 8).value)
            dtrWFB.Item("AllowancesDirector") = Val(Sheet.Cells(rowindx, 9).value)
            dtrWFB.Item("PerquisitesDirector") = Val(Sheet.Cells(rowindx, 10).value)
            dtrWFB.Item("CommissionDirector") = Val(Sheet.Cells(rowindx, 11).value)
            dtrWFB.Item("SittingFeesDirector") = Val(Sheet.Cells(rowindx, 12).value)
            dtrWFB.Item("StockCompensationDirector") = Val(Sheet.Cells(rowindx, 13).value)
            dtrWFB.Item("PostRetirementBenefitsDirector") = Val(Sheet.Cells(rowindx, 14).value)
            dtrWFB.Item("OtherCompensationDirector") = Val(Sheet.Cells(rowindx, 15).value)
            dtrWFB.Item("DirectorRemuneration") = Val(Sheet.Cells(rowindx, 16).value)


            dtbWFB.Rows.Add(dtrWFB)

        Next

        ' The builder derives the INSERT from the adapter's Select * statement. The insert command
        ' is fetched and given the transaction before Update runs.
        Dim cbSwitchWFB As New SqlCommandBuilder(adpWFB)
        cbSwitchWFB.GetInsertCommand().Transaction = trnWFB

        ' One INSERT runs per added row. Commit then makes the delete and the inserts permanent
        ' together.
        adpWFB.Update(dtbWFB)
        trnWFB.Commit()
        blnUploadStatus = True
Exitsub:
        Exit Sub
' If the error happens before BeginTransaction, trnWFB is still Nothing when it is passed to
' RollbackTransaction. Control then resumes at Exitsub, so blnUploadStatus is not set.
Err:
        LogError(Err.Description, "FrmNotesDirectorRemuerationAndOtherInformatiion_BtnSaveDBWFB")
        RollbackTransaction(trnWFB)
        Resume Exitsub
    End Sub


#End Region

#Region "Notes Other Disclosures - Acquisition And Disposal Of Investments"

    ''' <summary>
    ''' Current-year investment import. It follows the same steps as the director import, but the
    ''' delete and select also filter on YearDetail = strFY. Only current-year rows are replaced, so
    ''' previous-year rows under the same FY survive.
    ''' </summary>
    Private Sub ImportCYDetailsOfNotesOtherDisclosures()
        On Error GoTo Err

        Dim cmdAPP As SqlCommand
        Dim adpAPP As SqlDataAdapter
        Dim ds As New DataSet
        Dim dtbAPP As New System.Data.DataTable
        Dim dtrAPP As DataRow

        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        StrSql = "Delete From [NotesOtherDisclosures - AcquisitionAndDisposalOfInvestments] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString & " And YearDetail = @YearDetail"
        Dim trnAPP As SqlTransaction = cnDraleTix.BeginTransaction()
        cmdAPP = New SqlClient.SqlCommand(StrSql, cnDraleTix, trnAPP)
        cmdAPP.Parameters.AddWithValue("@FY", strFY)
        ' Binding YearDetail to the same value as FY is what marks these rows as current year.
        cmdAPP.Parameters.AddWithValue("@YearDetail", strFY)
        cmdAPP.ExecuteNonQuery()

        StrSql = "Select * From [NotesOtherDisclosures - AcquisitionAndDisposalOfInvestments] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString & " And YearDetail = @YearDetail"
        adpAPP = New SqlDataAdapter(StrSql, cnDraleTix)
        adpAPP.SelectCommand.Parameters.AddWithValue("@FY", strFY)
        adpAPP.SelectCommand.Parameters.AddWithValue("@YearDetail", strFY)
        adpAPP.SelectCommand.Transaction = trnAPP
        adpAPP.Fill(ds, "NotesOtherDisclosures - AcquisitionAndDisposalOfInvestments")
        dtbAPP = ds.Tables("NotesOtherDisclosures - AcquisitionAndDisposalOfInvestments")


        Dim rowindx, totalrows As Integer
        Dim strElementName, strLabelName As String

        totalrows = Sheet.Rows.Count

        For rowindx = 4 To totalrows

            strLabelName = Trim(Sheet.Cells(rowindx, 1).Text.ToString)

            ' Here the label lookup only decides whether to stop. The stored nature column takes
            ' the raw cell text, not the mapped element name.
            If dtLabelDefination.Select("StandardLabel ='" & strLabelName.Trim.Replace("'", "''") & "'").Length > 0 Then
                strElementName = dtLabelDefination.Select("StandardLabel ='" & strLabelName.Trim.Replace("'", "''") & "'")(0)("ElementName")
            Else
                strElementName = strLabelName.Trim
            End If

            ' The first blank column-1 cell ends the list.
            If strElementName = "" Then Exit For

            dtrAPP = dtbAPP.NewRow

            dtrAPP.Item("CompanyID") = intCompanyID
            dtrAPP.Item("FY") = strFY
            dtrAPP.Item("YearDetail") = strFY
            dtrAPP.Item("ReportType") = intNatureOfReport

            ' Untrimmed cell text, so leading or trailing spaces from the sheet are kept.
            dtrAPP.Item("NatureOfInvestmentPurchasedOrSoldDuringPeriod") = Sheet.Cells(rowindx, 1).Text.ToString
            dtrAPP.Item("TypeOfInvestment") = Sheet.Cells(rowindx, 2).Text.ToString
            ' Val turns empty cells and text without a leading number into 0.
            dtrAPP.Item("NumberUnitsPurchased") = Val(Sheet.Cells(rowindx, 3).value)
            dtrAPP.Item("FaceValueUnitsPurchased") = Val(Sheet.Cells(rowindx, 4).value)
            dtrAPP.Item("PurchasePriceUnits") = Val(Sheet.Cells(rowindx, 5).value)
            dtrAPP.Item("NumberUnitsSold") = Val(Sheet.Cells(rowindx, 6).value)
            dtrAPP.Item("SellingPriceUnits") = Val(Sheet.Cells(rowindx, 7).value)

            dtbAPP.Rows.Add(dtrAPP)

        Next

        Dim cbSwitchAPP As New SqlCommandBuilder(adpAPP)
        ' The insert runs inside trnAPP, so a failure rolls back the delete as well.
        cbSwitchAPP.GetInsertCommand().Transaction = trnAPP

        adpAPP.Update(dtbAPP)
        trnAPP.Commit()
        blnUploadStatus = True

Exitsub:
        Exit Sub
Err:
        LogError(Err.Description, "FrmNotesOtherDisclosures _ BtnInvestSave_Click")
        RollbackTransaction(trnAPP)
        Resume Exitsub
    End Sub

    ''' <summary>
    ''' Previous-year variant. It is identical except that YearDetail is strPreviousYear in the
    ''' delete, the select and every new row. Current-year and previous-year rows can therefore
    ''' coexist under one FY.
    ''' </summary>
    Private Sub ImportPYDetailsOfNotesOtherDisclosures()
        On Error GoTo Err

        Dim cmdAPP As SqlCommand
        Dim adpAPP As SqlDataAdapter
        Dim ds As New DataSet
        Dim dtbAPP As New System.Data.DataTable
        Dim dtrAPP As DataRow

        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        StrSql = "Delete From [NotesOtherDisclosures - AcquisitionAndDisposalOfInvestments] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString & " And YearDetail = @YearDetail"
        Dim trnAPP As SqlTransaction = cnDraleTix.BeginTransaction()
        cmdAPP = New SqlClient.SqlCommand(StrSql, cnDraleTix, trnAPP)
        cmdAPP.Parameters.AddWithValue("@FY", strFY)
        ' FY stays the current year; only YearDetail changes. This way the delete touches only the
        ' previous-year rows filed under this year.
        cmdAPP.Parameters.AddWithValue("@YearDetail", strPreviousYear)
        cmdAPP.ExecuteNonQuery()

        StrSql = "Select * From [NotesOtherDisclosures - AcquisitionAndDisposalOfInvestments] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString & " And YearDetail = @YearDetail"
        adpAPP = New SqlDataAdapter(StrSql, cnDraleTix)
        adpAPP.SelectCommand.Parameters.AddWithValue("@FY", strFY)
        adpAPP.SelectCommand.Parameters.AddWithValue("@YearDetail", strPreviousYear)
        adpAPP.SelectCommand.Transaction = trnAPP
        adpAPP.Fill(ds, "NotesOtherDisclosures - AcquisitionAndDisposalOfInvestments")
        dtbAPP = ds.Tables("NotesOtherDisclosures - AcquisitionAndDisposalOfInvestments")


        Dim rowindx, totalrows As Integer
        Dim strElementName, strLabelName As String

        totalrows = Sheet.Rows.Count

        ' Same fixed layout as the current-year sheet: headers in rows 1 to 3, data from row 4.
        For rowindx = 4 To totalrows

            strLabelName = Trim(Sheet.Cells(rowindx, 1).Text.ToString)

            If dtLabelDefination.Select("StandardLabel ='" & strLabelName.Trim.Replace("'", "''") & "'").Length > 0 Then
                strElementName = dtLabelDefination.Select("StandardLabel ='" & strLabelName.Trim.Replace("'", "''") & "'")(0)("ElementName")
            Else
                strElementName = strLabelName.Trim
            End If

            If strElementName = "" Then Exit For

            dtrAPP = dtbAPP.NewRow

            dtrAPP.Item("CompanyID") = intCompanyID
            dtrAPP.Item("FY") = strFY
            ' This tags each inserted row so the next run's delete, filtered on strPreviousYear,
            ' removes it again.
            dtrAPP.Item("YearDetail") = strPreviousYear
            dtrAPP.Item("ReportType") = intNatureOfReport

            dtrAPP.Item("NatureOfInvestmentPurchasedOrSoldDuringPeriod") = Sheet.Cells(rowindx, 1).Text.ToString
            dtrAPP.Item("TypeOfInvestment") = Sheet.Cells(rowindx, 2).Text.ToString
            dtrAPP.Item("NumberUnitsPurchased") = Val(Sheet.Cells(rowindx, 3).value)
            dtrAPP.Item("FaceValueUnitsPurchased") = Val(Sheet.Cells(rowindx, 4).value)
            dtrAPP.Item("PurchasePriceUnits") = Val(Sheet.Cells(rowindx, 5).value)
            dtrAPP.Item("NumberUnitsSold") = Val(Sheet.Cells(rowindx, 6).value)
            dtrAPP.Item("SellingPriceUnits") = Val(Sheet.Cells(rowindx, 7).value)

            dtbAPP.Rows.Add(dtrAPP)

        Next

        Dim cbSwitchAPP As New SqlCommandBuilder(adpAPP)
        cbSwitchAPP.GetInsertCommand().Transaction = trnAPP

        ' Inserts the new rows, then commits them together with the delete of the earlier
        ' previous-year rows.
        adpAPP.Update(dtbAPP)
        trnAPP.Commit()
        blnUploadStatus = True

Exitsub:
        Exit Sub
' Logs under the same label as the current-year import, so the log cannot tell the two apart.
Err:
        LogError(Err.Description, "FrmNotesOtherDisclosures _ BtnInvestSave_Click")
        RollbackTransaction(trnAPP)
        Resume Exitsub
    End Sub
#End Region

#End Region

End Class
