' Saves, deletes and print-previews the notes subclassification data for the current company,
' financial year and report type. Save passes the main sheet to DRALETIX.SaveVerticleSpreadDetails
' and reads DRALETIX.blnSaved to decide whether blnDataChange is cleared. Delete asks for
' confirmation and reopens the shared connection cnDraleTix if it is closed or broken. It then
' removes matching rows from the main table and nine detail tables, and clears grids on this form
' and on frmNotesSubclasificationOne. Save and delete errors are logged through LogError with the
' handler's name, and each handler leaves through one exit label.
Partial Public Class frmNotesSubclassification
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only the main sheet goes to the save routine, targeting the NotesSubclassificationFY12
    ''' table. A save that reports failure through blnSaved shows "Data Not Saved", while a raised
    ''' error is only logged, with no message box.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        On Error GoTo Err_Handler
        DRALETIX.SaveVerticleSpreadDetails(sprNotesSubclassification_Sheet1, "NotesSubclassificationFY12")
        ' The flag is cleared only when blnSaved reports success, so it stays set after a failed
        ' save.
        If DRALETIX.blnSaved = True Then
            blnDataChange = False
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data Not Saved")
        End If
Exit_Handler:
        Exit Sub
Err_Handler:
        LogError(Err.Description, "frmNotesSubclassification_btnSave_Click")
        Resume Exit_Handler
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        On Error GoTo Err_Handler
        Dim Ans As Integer
        'Confirm before deleting
        Ans = MsgBox("Do you want to delete All Data saved in the " & lblReserveAndSurplus.Text & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
        ' Any answer other than Yes returns before any database work, so nothing is deleted and
        ' the grids keep their rows.
        If Ans <> vbYes Then Exit Sub

        'check connection
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        ' Every delete filters on company, FY and report type together, so rows for other years or
        ' report types of the same company remain. Only FY is passed as a parameter; the two
        ' integer values are written into the SQL text through ToString.
        StrSql = "Delete From [NotesSubclassificationFY12] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString
        Dim cmdDelSheet2 As New SqlClient.SqlCommand(StrSql, cnDraleTix)
        cmdDelSheet2.Parameters.AddWithValue("@FY", strFY)
        ' Each delete takes effect on its own. If a later one fails, the handler skips the rest,
        ' so the tables already emptied stay empty while the grids keep their rows and a failure
        ' message appears.
        cmdDelSheet2.ExecuteNonQuery()
        StrSql = "Delete From [NotesSubclassificationFY12-DetailsBreakUpOfProvisionFY12] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString
        Dim cmdDelSheet2A As New SqlClient.SqlCommand(StrSql, cnDraleTix)
        cmdDelSheet2A.Parameters.AddWithValue("@FY", strFY)
        cmdDelSheet2A.ExecuteNonQuery()
        StrSql = "Delete From [NotesSubclassificationFY12-DetailProducingProertiesFY12] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString
        Dim cmdDelSheet2B As New SqlClient.SqlCommand(StrSql, cnDraleTix)
        cmdDelSheet2B.Parameters.AddWithValue("@FY", strFY)
        cmdDelSheet2B.ExecuteNonQuery()
        StrSql = "Delete From [NotesSubclassificationFY12-DisclosurePreproducingPropertiesFY12] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString
        Dim cmdDelSheet2C As New SqlClient.SqlCommand(StrSql, cnDraleTix)
        cmdDelSheet2C.Parameters.AddWithValue("@FY", strFY)
        cmdDelSheet2C.ExecuteNonQuery()
        StrSql = "Delete From [NotesSubclassificationFY12-LoansAndAdvancesFY12] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString
        Dim cmdDelSheet2D As New SqlClient.SqlCommand(StrSql, cnDraleTix)
        cmdDelSheet2D.Parameters.AddWithValue("@FY", strFY)
        cmdDelSheet2D.ExecuteNonQuery()

        StrSql = "Delete From [NotesSubclassificationFY12-DetailsInventoriesFY12] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString
        Dim cmdDelSheet2F As New SqlClient.SqlCommand(StrSql, cnDraleTix)
        cmdDelSheet2F.Parameters.AddWithValue("@FY", strFY)
        cmdDelSheet2F.ExecuteNonQuery()
        StrSql = "Delete From [NotesSubclassificationFY12-DetailsLongTermTradeReceivablesFY12] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString
        Dim cmdDelSheet2G As New SqlClient.SqlCommand(StrSql, cnDraleTix)
        cmdDelSheet2G.Parameters.AddWithValue("@FY", strFY)
        cmdDelSheet2G.ExecuteNonQuery()

        StrSql = "Delete From [NotesSubclassificationFY12-DetailsTradeReceivablesFY12] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString
        Dim cmdDelSheet2H As New SqlClient.SqlCommand(StrSql, cnDraleTix)
        cmdDelSheet2H.Parameters.AddWithValue("@FY", strFY)
        cmdDelSheet2H.ExecuteNonQuery()
        StrSql = "Delete From [NotesSubclassificationFY12-DetailsBankBalanceFY12] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString
        Dim cmdDelSheet2I As New SqlClient.SqlCommand(StrSql, cnDraleTix)
        cmdDelSheet2I.Parameters.AddWithValue("@FY", strFY)
        cmdDelSheet2I.ExecuteNonQuery()
        StrSql = "Delete From [NotesSubclassificationFY12-DetailsForeignBankBalanceFY12] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString
        Dim cmdDelSheet2J As New SqlClient.SqlCommand(StrSql, cnDraleTix)
        cmdDelSheet2J.Parameters.AddWithValue("@FY", strFY)
        cmdDelSheet2J.ExecuteNonQuery()

        ' The grids are cleared only after all ten deletes have run without error. Five of the
        ' grids belong to this form and five are reached through frmNotesSubclasificationOne,
        ' including the provisions breakup grid. The loans and advances grid is the only one
        ' cleared with ClearSpread1 instead of ClearSpread.
        ClearSpread(sprNotesSubclassification_Sheet1, 0)
        ClearSpread(sprDetailProducingProerties_Sheet1, 0)
        ClearSpread(SprDisclosurePreproducingPropertiesThird_Sheet1, 0)
        ClearSpread1(sprLoansAndAdvances_Sheet1, 0)
        ClearSpread(SprLongTermTradeReceivables_Sheet1, 0)
        ClearSpread(frmNotesSubclasificationOne.sprBankBalance_Sheet1, 0)
        ClearSpread(frmNotesSubclasificationOne.SprClassificationInventories_Sheet1, 0)
        ClearSpread(frmNotesSubclasificationOne.sprDisclosureBreakupofProvisionsFirst_Sheet1, 0)
        ClearSpread(frmNotesSubclasificationOne.SprForeignBanksBalance_Sheet1, 0)
        ClearSpread(frmNotesSubclasificationOne.SprTradeReceivables_Sheet1, 0)

        MsgBox("Data Deleted Successfully", vbInformation)
        ' The label is hidden only on the success path; if any step above fails, the handler skips
        ' this line and the label keeps its state.
        lblFillFrom.Visible = False
Exit_Handler:
        Exit Sub
Err_Handler:
        LogError(Err.Description, "frmNotesSubclassification - btnDelete_Click")
        ' Unlike the save handler, a delete error is both logged and shown to the user before
        ' leaving through the exit label.
        MsgBox("Data Not Deleted", vbExclamation)
        Resume Exit_Handler

    End Sub

    ''' <summary>
    ''' Only the main sheet is printed. Its title is the form caption joined directly to "For F.Y."
    ''' and the year from DRALETIX.strFY, so no space is added between the caption and that text.
    ''' </summary>
    Private Sub btnPreviewPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewPrint.Click
        PrintSpreadSheet(sprNotesSubclassification, Me.Text & "For F.Y." & DRALETIX.strFY, "GalreRen XBRL")
    End Sub
End Class
