' Loads the rows of an open Excel worksheet into SQL Server detail tables for the current company,
' financial year and report type, one method per target table. Each method reopens the shared
' connection if needed, deletes the stored rows for its scope and then fills a DataSet from the
' same table. It then reads the sheet row by row, turning column A through the label table into an
' element name, and builds new DataRows. A SqlCommandBuilder-backed adapter inserts them, and
' blnUploadStatus is set once the update succeeds. The methods share state on DRALETIX: the
' connection, the StrSql buffer, the company, year and report values, and the label and
' business-rule tables.
Imports System.Data.SqlClient
Imports Excel = Microsoft.Office.Interop.Excel
Imports FarPoint.Win.Spread
Imports System.Math
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Word
Imports System.Runtime.InteropServices

Partial Public Class frmImportFromExcellNew
    Inherits System.Windows.Forms.Form

#Region "Declaration"

#End Region


#Region " Import Data From Excel Sheets "

    ''' <summary>
    ''' Replaces the current-year general-information rows with those read from the sheet.
    ''' YearDetail and FY are both set to strFY. Row 4 onward supplies the product code,
    ''' description, unit, turnover and quantity from columns A to E.
    ''' </summary>
    Private Sub ImportCYDetailsOfGeneralInformation()
        Dim SqlDA As SqlDataAdapter
        Dim ds As New DataSet
        Dim DtDetailOfGeneralInformation As New DataTable
        Dim DRDetailOfGeneralInformation As DataRow
        Dim i As Integer
        Dim strElementID, strScripValue As String
        Dim intSheetRowCount As Integer


        ' A closed or broken shared connection is replaced by a new one opened from
        ' strRegConnectionString, so every command below can assume an open connection. Later
        ' calls in this file reuse whatever connection is left here.
        If DRALETIX.cnDraleTix.State = ConnectionState.Closed Or DRALETIX.cnDraleTix.State = ConnectionState.Broken Then
            DRALETIX.cnDraleTix = New SqlConnection(DRALETIX.strRegConnectionString)
            DRALETIX.cnDraleTix.Open()
        End If

        ' The delete, select and update run in one transaction. If a later step throws, the
        ' transaction is rolled back and the period's old rows are kept.
        Dim trn As SqlTransaction = DRALETIX.cnDraleTix.BeginTransaction()
        Try
        ' The single @FY parameter fills both the FY and the YearDetail conditions, so only rows
        ' whose YearDetail equals the current year are removed.
        DRALETIX.StrSql = "Delete From [DetailsOfGeneralInformation] Where CompanyID = @CompanyID" & _
                             " And FY = @FY And ReportType = @ReportType And YearDetail = @FY"
        ' The command is bound to trn because SqlClient refuses to run a command on a connection
        ' with a pending transaction unless the command is enlisted in it.
        Dim cmd As SqlCommand = New SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix, trn)
        cmd.Parameters.AddWithValue("@CompanyID", DRALETIX.intCompanyID)
        ' If(..., "") turns a Nothing year into an empty string, because AddWithValue with Nothing
        ' leaves the parameter without a value and the query fails as not supplied.
        cmd.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        cmd.Parameters.AddWithValue("@ReportType", DRALETIX.intNatureOfReport)
        cmd.ExecuteNonQuery()

        ' This select, run after the delete, gives the adapter the table's column schema for
        ' NewRow and the source query SqlCommandBuilder needs for the insert commands. Matching
        ' rows were just deleted, so it normally returns none.
        DRALETIX.StrSql = "Select * From [DetailsOfGeneralInformation] Where CompanyID = @CompanyID" & _
                    " And FY = @FY And ReportType = @ReportType And YearDetail = @FY"
        SqlDA = New SqlDataAdapter(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        SqlDA.SelectCommand.Parameters.AddWithValue("@CompanyID", DRALETIX.intCompanyID)
        SqlDA.SelectCommand.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        SqlDA.SelectCommand.Parameters.AddWithValue("@ReportType", DRALETIX.intNatureOfReport)
        ' As with the delete, the select must carry the open transaction or Fill throws on this
        ' connection.
        SqlDA.SelectCommand.Transaction = trn
        SqlDA.Fill(ds, "DetailsOfGeneralInformation")
        DtDetailOfGeneralInformation = ds.Tables("DetailsOfGeneralInformation")

        ' The row count only sets the upper bound; the blank-cell test inside the loop is what
        ' ends reading at the first gap.
        intSheetRowCount = Sheet.Rows.Count

        ' Rows 1 to 3 of the sheet are skipped, so data is read from row 4 onward.
        For i = 4 To intSheetRowCount
            strScripValue = Trim(Sheet.Cells(i, 1).Text.ToString)
            ' Column A text is looked up as a StandardLabel. Doubling single quotes keeps the
            ' DataTable filter valid, so a label like O'Neil becomes 'O''Neil'. On a match, the
            ' first row's ElementName is used; otherwise the trimmed text itself is kept.
            If DRALETIX.dtLabelDefination.Select("StandardLabel ='" & strScripValue.Trim.Replace("'", "''") & "'").Length > 0 Then
                strElementID = DRALETIX.dtLabelDefination.Select("StandardLabel ='" & strScripValue.Trim.Replace("'", "''") & "'")(0)("ElementName")
            Else
                strElementID = strScripValue.Trim
            End If


            ' An empty element name ends the import, so any rows below the first blank column-A
            ' cell are never read, even if they contain data.
            If strElementID = "" Then
                Exit For
            End If

            ' NewRow only creates a detached row with the filled table's columns; it is not saved
            ' until Rows.Add marks it as Added.
            DRDetailOfGeneralInformation = DtDetailOfGeneralInformation.NewRow

            DRDetailOfGeneralInformation("CompanyID") = DRALETIX.intCompanyID
            DRDetailOfGeneralInformation("FY") = DRALETIX.strFY
            DRDetailOfGeneralInformation("YearDetail") = DRALETIX.strFY
            DRDetailOfGeneralInformation("ReportType") = DRALETIX.intNatureOfReport
            ' The resolved element name, not the raw sheet text, is stored as the product code
            ' when a label match exists.
            DRDetailOfGeneralInformation("ITCNumberOfProduct") = strElementID
            ' Text returns the cell as Excel displays it, so number and date formatting on the
            ' sheet is stored as it appears.
            DRDetailOfGeneralInformation("DescriptionOfProductOrServices") = Sheet.Cells(i, 2).Text.ToString
            DRDetailOfGeneralInformation("UnitOfMeasurementOfPrincipalProductOrServices") = Sheet.Cells(i, 3).Text.ToString
            DRDetailOfGeneralInformation("TurnoverOfPrincipalProductOrServices") = Sheet.Cells(i, 4).Text.ToString
            DRDetailOfGeneralInformation("QuantityOfPrincipalProductOrServices") = Sheet.Cells(i, 5).Text.ToString

            DtDetailOfGeneralInformation.Rows.Add(DRDetailOfGeneralInformation)
        Next


        ' The parameterless builder is discarded at once; only the builder attached to SqlDA
        ' matters, because it supplies the INSERT command that Update uses.
        Dim sqlCB As New SqlCommandBuilder()
        sqlCB = New SqlCommandBuilder(SqlDA)
        ' Update sends an INSERT for each row in Added state, which here means exactly the sheet
        ' rows added in the loop.
        SqlDA.Update(DtDetailOfGeneralInformation)
        ' Committing makes the delete and the inserts permanent together. blnUploadStatus is set
        ' only after this succeeds.
        trn.Commit()
        ' blnUploadStatus is only ever set to True here; a failure leaves it with whatever value
        ' it had before the call.
        blnUploadStatus = True
        Catch
            ' Rolling back restores the rows removed by the delete, and Throw passes the original
            ' exception to the caller unchanged.
            trn.Rollback()
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Same as the current-year import, but rows are deleted and stored under the current FY with
    ''' the previous year as YearDetail.
    ''' </summary>
    Private Sub ImportPYDetailsOfGeneralInformation()
        Dim SqlDA As SqlDataAdapter
        Dim ds As New DataSet
        Dim DtDetailOfGeneralInformation As New DataTable
        Dim DRDetailOfGeneralInformation As DataRow
        Dim i As Integer
        Dim strElementID, strScripValue As String
        Dim intSheetRowCount As Integer


        If DRALETIX.cnDraleTix.State = ConnectionState.Closed Or DRALETIX.cnDraleTix.State = ConnectionState.Broken Then
            DRALETIX.cnDraleTix = New SqlConnection(DRALETIX.strRegConnectionString)
            DRALETIX.cnDraleTix.Open()
        End If

        ' These statements are not enlisted in a transaction, so the delete is committed as soon
        ' as ExecuteNonQuery returns, before any sheet row is read.
        DRALETIX.StrSql = "Delete From [DetailsOfGeneralInformation] Where CompanyID = @CompanyID" & _
                             " And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
        Dim cmd As SqlCommand = New SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        cmd.Parameters.AddWithValue("@CompanyID", DRALETIX.intCompanyID)
        cmd.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        ' YearDetail is bound to strPreviousYear while FY stays strFY, so only the previous-year
        ' block filed under the current FY is removed.
        cmd.Parameters.AddWithValue("@YearDetail", If(DRALETIX.strPreviousYear, ""))
        cmd.Parameters.AddWithValue("@ReportType", DRALETIX.intNatureOfReport)
        cmd.ExecuteNonQuery()

        DRALETIX.StrSql = "Select * From [DetailsOfGeneralInformation] Where CompanyID = @CompanyID" & _
                    " And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
        SqlDA = New SqlDataAdapter(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        SqlDA.SelectCommand.Parameters.AddWithValue("@CompanyID", DRALETIX.intCompanyID)
        SqlDA.SelectCommand.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        SqlDA.SelectCommand.Parameters.AddWithValue("@YearDetail", If(DRALETIX.strPreviousYear, ""))
        SqlDA.SelectCommand.Parameters.AddWithValue("@ReportType", DRALETIX.intNatureOfReport)
        SqlDA.Fill(ds, "DetailsOfGeneralInformation")
        DtDetailOfGeneralInformation = ds.Tables("DetailsOfGeneralInformation")

        ' As in the current-year import, reading stops at the first row whose column A resolves to
        ' an empty element name.
        intSheetRowCount = Sheet.Rows.Count

        For i = 4 To intSheetRowCount
            strScripValue = Trim(Sheet.Cells(i, 1).Text.ToString)
            If DRALETIX.dtLabelDefination.Select("StandardLabel ='" & strScripValue.Trim.Replace("'", "''") & "'").Length > 0 Then
                strElementID = DRALETIX.dtLabelDefination.Select("StandardLabel ='" & strScripValue.Trim.Replace("'", "''") & "'")(0)("ElementName")
            Else
                strElementID = strScripValue.Trim
            End If


            If strElementID = "" Then
                Exit For
            End If

            DRDetailOfGeneralInformation = DtDetailOfGeneralInformation.NewRow

            DRDetailOfGeneralInformation("CompanyID") = DRALETIX.intCompanyID
            DRDetailOfGeneralInformation("FY") = DRALETIX.strFY
            ' Each new row is stamped with the previous year as YearDetail, matching the scope the
            ' delete cleared.
            DRDetailOfGeneralInformation("YearDetail") = DRALETIX.strPreviousYear
            DRDetailOfGeneralInformation("ReportType") = DRALETIX.intNatureOfReport
            DRDetailOfGeneralInformation("ITCNumberOfProduct") = strElementID
            DRDetailOfGeneralInformation("DescriptionOfProductOrServices") = Sheet.Cells(i, 2).Text.ToString
            DRDetailOfGeneralInformation("UnitOfMeasurementOfPrincipalProductOrServices") = Sheet.Cells(i, 3).Text.ToString
            DRDetailOfGeneralInformation("TurnoverOfPrincipalProductOrServices") = Sheet.Cells(i, 4).Text.ToString
            DRDetailOfGeneralInformation("QuantityOfPrincipalProductOrServices") = Sheet.Cells(i, 5).Text.ToString

            DtDetailOfGeneralInformation.Rows.Add(DRDetailOfGeneralInformation)
        Next


        Dim sqlCB As New SqlCommandBuilder()
        sqlCB = New SqlCommandBuilder(SqlDA)
        SqlDA.Update(DtDetailOfGeneralInformation)
        blnUploadStatus = True
    End Sub

    ''' <summary>
    ''' Replaces the current-year director signatory rows with sheet rows from row 4 onward. Columns
    ''' A to F are first, middle and last name, designation, identification number and signing date.
    ''' </summary>
    Private Sub ImportCYDetailsOfSignatoriesDiscOfDirector()
        Dim SqlDA As SqlDataAdapter
        Dim ds As New DataSet
        Dim DtDetailOfSignatoriesDiscOfDirector As New DataTable
        Dim DRDetailOfSignatoriesDiscOfDirector As DataRow
        Dim i As Integer
        Dim strElementID, strScripValue As String
        Dim intSheetRowCount As Integer


        If DRALETIX.cnDraleTix.State = ConnectionState.Closed Or DRALETIX.cnDraleTix.State = ConnectionState.Broken Then
            DRALETIX.cnDraleTix = New SqlConnection(DRALETIX.strRegConnectionString)
            DRALETIX.cnDraleTix.Open()
        End If

        ' The delete is limited by YearDetail, so previous-year director rows for the same FY are
        ' kept.
        DRALETIX.StrSql = "Delete From [DetailsOfSignatoriesDirector] Where CompanyID = @CompanyID" & _
                             " And FY = @FY And ReportType = @ReportType" & _
                             " And YearDetail = @YearDetail"
        Dim cmd As SqlCommand = New SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        cmd.Parameters.AddWithValue("@CompanyID", DRALETIX.intCompanyID)
        cmd.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        cmd.Parameters.AddWithValue("@ReportType", DRALETIX.intNatureOfReport)
        cmd.Parameters.AddWithValue("@YearDetail", If(DRALETIX.strFY, ""))
        cmd.ExecuteNonQuery()

        ' This select has no YearDetail condition, so previous-year rows for the FY are also
        ' loaded. They stay Unchanged, so Update leaves them alone and only the added rows are
        ' inserted.
        DRALETIX.StrSql = "Select * From [DetailsOfSignatoriesDirector] Where CompanyID = @CompanyID" & _
                    " And FY = @FY And ReportType = @ReportType"
        SqlDA = New SqlDataAdapter(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        SqlDA.SelectCommand.Parameters.AddWithValue("@CompanyID", DRALETIX.intCompanyID)
        SqlDA.SelectCommand.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        SqlDA.SelectCommand.Parameters.AddWithValue("@ReportType", DRALETIX.intNatureOfReport)
        SqlDA.Fill(ds, "DetailsOfSignatoriesDirector")
        DtDetailOfSignatoriesDiscOfDirector = ds.Tables("DetailsOfSignatoriesDirector")

        intSheetRowCount = Sheet.Rows.Count

        ' Reading begins at row 4, and the same label lookup and blank-name stop apply as in the
        ' general-information import.
        For i = 4 To intSheetRowCount
            strScripValue = Trim(Sheet.Cells(i, 1).Text.ToString)
            If DRALETIX.dtLabelDefination.Select("StandardLabel ='" & strScripValue.Trim.Replace("'", "''") & "'").Length > 0 Then
                strElementID = DRALETIX.dtLabelDefination.Select("StandardLabel ='" & strScripValue.Trim.Replace("'", "''") & "'")(0)("ElementName")
            Else
                strElementID = strScripValue.Trim
            End If


            If strElementID = "" Then
                Exit For
            End If

            DRDetailOfSignatoriesDiscOfDirector = DtDetailOfSignatoriesDiscOfDirector.NewRow

            DRDetailOfSignatoriesDiscOfDirector("CompanyID") = DRALETIX.intCompanyID
            DRDetailOfSignatoriesDiscOfDirector("FY") = DRALETIX.strFY
            DRDetailOfSignatoriesDiscOfDirector("YearDetail") = DRALETIX.strFY
            DRDetailOfSignatoriesDiscOfDirector("ReportType") = DRALETIX.intNatureOfReport
            ' Column A, after the label lookup, fills the first-name column, and it is also the
            ' cell whose emptiness ends the loop.
            DRDetailOfSignatoriesDiscOfDirector("FirstNameOfDirector") = strElementID
            DRDetailOfSignatoriesDiscOfDirector("MiddleNameOfDirector") = Sheet.Cells(i, 2).Text.ToString
            DRDetailOfSignatoriesDiscOfDirector("LastNameOfDirector") = Sheet.Cells(i, 3).Text.ToString
            DRDetailOfSignatoriesDiscOfDirector("DesignationOfDirector") = Sheet.Cells(i, 4).Text.ToString
            DRDetailOfSignatoriesDiscOfDirector("DirectorIdentificationNumberOfDirector") = Sheet.Cells(i, 5).Text.ToString
            ' The signing date is stored as the cell's displayed text, so its format depends on
            ' the sheet's number format.
            DRDetailOfSignatoriesDiscOfDirector("DateOfSigningOfBalanceSheetByDirector") = Sheet.Cells(i, 6).Text.ToString

            DtDetailOfSignatoriesDiscOfDirector.Rows.Add(DRDetailOfSignatoriesDiscOfDirector)
        Next


        Dim sqlCB As New SqlCommandBuilder()
        sqlCB = New SqlCommandBuilder(SqlDA)
        SqlDA.Update(DtDetailOfSignatoriesDiscOfDirector)
        blnUploadStatus = True

    End Sub

    ''' <summary>
    ''' Previous-year version of the director import. It deletes and inserts rows filed under the
    ''' current FY with strPreviousYear as YearDetail.
    ''' </summary>
    Private Sub ImportPYDetailsOfSignatoriesDiscOfDirector()
        Dim SqlDA As SqlDataAdapter
        Dim ds As New DataSet
        Dim DtDetailOfSignatoriesDiscOfDirector As New DataTable
        Dim DRDetailOfSignatoriesDiscOfDirector As DataRow
        Dim i As Integer
        Dim strElementID, strScripValue As String
        Dim intSheetRowCount As Integer


        If DRALETIX.cnDraleTix.State = ConnectionState.Closed Or DRALETIX.cnDraleTix.State = ConnectionState.Broken Then
            DRALETIX.cnDraleTix = New SqlConnection(DRALETIX.strRegConnectionString)
            DRALETIX.cnDraleTix.Open()
        End If

        ' The delete runs on its own, outside any transaction, and clears only the previous-year
        ' rows under the current FY.
        DRALETIX.StrSql = "Delete From [DetailsOfSignatoriesDirector] Where CompanyID = @CompanyID" & _
                             " And FY = @FY And ReportType = @ReportType" & _
                             " And YearDetail = @YearDetail"
        Dim cmd As SqlCommand = New SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        cmd.Parameters.AddWithValue("@CompanyID", DRALETIX.intCompanyID)
        cmd.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        cmd.Parameters.AddWithValue("@ReportType", DRALETIX.intNatureOfReport)
        cmd.Parameters.AddWithValue("@YearDetail", If(DRALETIX.strPreviousYear, ""))
        cmd.ExecuteNonQuery()

        DRALETIX.StrSql = "Select * From [DetailsOfSignatoriesDirector] Where CompanyID = @CompanyID" & _
                    " And FY = @FY And ReportType = @ReportType" & _
                    " And YearDetail = @YearDetail"
        SqlDA = New SqlDataAdapter(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        SqlDA.SelectCommand.Parameters.AddWithValue("@CompanyID", DRALETIX.intCompanyID)
        ' The select parameters here only shape which existing rows Fill loads; the adapter uses
        ' its schema for the new rows either way.
        SqlDA.SelectCommand.Parameters.AddWithValue("@FY", If(DRALETIX.strPreviousYear, ""))
        SqlDA.SelectCommand.Parameters.AddWithValue("@ReportType", DRALETIX.intNatureOfReport)
        SqlDA.SelectCommand.Parameters.AddWithValue("@YearDetail", If(DRALETIX.strPreviousYear, ""))
        SqlDA.Fill(ds, "DetailsOfSignatoriesDirector")
        DtDetailOfSignatoriesDiscOfDirector = ds.Tables("DetailsOfSignatoriesDirector")

        intSheetRowCount = Sheet.Rows.Count

        For i = 4 To intSheetRowCount
            strScripValue = Trim(Sheet.Cells(i, 1).Text.ToString)
            If DRALETIX.dtLabelDefination.Select("StandardLabel ='" & strScripValue.Trim.Replace("'", "''") & "'").Length > 0 Then
                strElementID = DRALETIX.dtLabelDefination.Select("StandardLabel ='" & strScripValue.Trim.Replace("'", "''") & "'")(0)("ElementName")
            Else
                strElementID = strScripValue.Trim
            End If


            If strElementID = "" Then
                Exit For
            End If

            DRDetailOfSignatoriesDiscOfDirector = DtDetailOfSignatoriesDiscOfDirector.NewRow

            DRDetailOfSignatoriesDiscOfDirector("CompanyID") = DRALETIX.intCompanyID
            DRDetailOfSignatoriesDiscOfDirector("FY") = DRALETIX.strFY
            ' New rows carry FY = strFY and YearDetail = strPreviousYear, the same pair the delete
            ' used.
            DRDetailOfSignatoriesDiscOfDirector("YearDetail") = DRALETIX.strPreviousYear
            DRDetailOfSignatoriesDiscOfDirector("ReportType") = DRALETIX.intNatureOfReport
            DRDetailOfSignatoriesDiscOfDirector("FirstNameOfDirector") = strElementID
            DRDetailOfSignatoriesDiscOfDirector("MiddleNameOfDirector") = Sheet.Cells(i, 2).Text.ToString
            DRDetailOfSignatoriesDiscOfDirector("LastNameOfDirector") = Sheet.Cells(i, 3).Text.ToString
            DRDetailOfSignatoriesDiscOfDirector("DesignationOfDirector") = Sheet.Cells(i, 4).Text.ToString
            DRDetailOfSignatoriesDiscOfDirector("DirectorIdentificationNumberOfDirector") = Sheet.Cells(i, 5).Text.ToString
            DRDetailOfSignatoriesDiscOfDirector("DateOfSigningOfBalanceSheetByDirector") = Sheet.Cells(i, 6).Text.ToString

            DtDetailOfSignatoriesDiscOfDirector.Rows.Add(DRDetailOfSignatoriesDiscOfDirector)
        Next


        Dim sqlCB As New SqlCommandBuilder()
        sqlCB = New SqlCommandBuilder(SqlDA)
        SqlDA.Update(DtDetailOfSignatoriesDiscOfDirector)
        blnUploadStatus = True

    End Sub

    ''' <summary>
    ''' Replaces the current-year manager signatory rows. Sheet columns A to E become first, second
    ''' and last name, PAN and signing date, read from row 4 onward.
    ''' </summary>
    Private Sub ImportCYDetailsOfSignatoriesDiscOfManager()
        Dim SqlDA As SqlDataAdapter
        Dim ds As New DataSet
        Dim DtDetailOfSignatoriesDiscOfDirector As New DataTable
        Dim DRDetailOfSignatoriesDiscOfDirector As DataRow
        Dim i As Integer
        Dim strElementID, strScripValue As String
        Dim intSheetRowCount As Integer


        If DRALETIX.cnDraleTix.State = ConnectionState.Closed Or DRALETIX.cnDraleTix.State = ConnectionState.Broken Then
            DRALETIX.cnDraleTix = New SqlConnection(DRALETIX.strRegConnectionString)
            DRALETIX.cnDraleTix.Open()
        End If

        ' The delete and the select share the same four conditions, so the filled table holds only
        ' rows that are about to be re-inserted.
        DRALETIX.StrSql = "Delete From [DetailsOfSignatoriesManager] Where CompanyID = @CompanyID" & _
                             " And FY = @FY And ReportType = @ReportType" & _
                             " And YearDetail = @YearDetail"
        Dim cmd As SqlCommand = New SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        cmd.Parameters.AddWithValue("@CompanyID", DRALETIX.intCompanyID)
        cmd.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        cmd.Parameters.AddWithValue("@ReportType", DRALETIX.intNatureOfReport)
        cmd.Parameters.AddWithValue("@YearDetail", If(DRALETIX.strFY, ""))
        cmd.ExecuteNonQuery()

        DRALETIX.StrSql = "Select * From [DetailsOfSignatoriesManager] Where CompanyID = @CompanyID" & _
                    " And FY = @FY And ReportType = @ReportType" & _
                    " And YearDetail = @YearDetail"
        SqlDA = New SqlDataAdapter(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        SqlDA.SelectCommand.Parameters.AddWithValue("@CompanyID", DRALETIX.intCompanyID)
        SqlDA.SelectCommand.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        SqlDA.SelectCommand.Parameters.AddWithValue("@ReportType", DRALETIX.intNatureOfReport)
        SqlDA.SelectCommand.Parameters.AddWithValue("@YearDetail", If(DRALETIX.strFY, ""))
        SqlDA.Fill(ds, "DetailsOfSignatoriesManager")
        DtDetailOfSignatoriesDiscOfDirector = ds.Tables("DetailsOfSignatoriesManager")

        intSheetRowCount = Sheet.Rows.Count

        For i = 4 To intSheetRowCount
            strScripValue = Trim(Sheet.Cells(i, 1).Text.ToString)
            If DRALETIX.dtLabelDefination.Select("StandardLabel ='" & strScripValue.Trim.Replace("'", "''") & "'").Length > 0 Then
                strElementID = DRALETIX.dtLabelDefination.Select("StandardLabel ='" & strScripValue.Trim.Replace("'", "''") & "'")(0)("ElementName")
            Else
                strElementID = strScripValue.Trim
            End If


            If strElementID = "" Then
                Exit For
            End If

            DRDetailOfSignatoriesDiscOfDirector = DtDetailOfSignatoriesDiscOfDirector.NewRow

            DRDetailOfSignatoriesDiscOfDirector("CompanyID") = DRALETIX.intCompanyID
            DRDetailOfSignatoriesDiscOfDirector("FY") = DRALETIX.strFY
            DRDetailOfSignatoriesDiscOfDirector("YearDetail") = DRALETIX.strFY
            DRDetailOfSignatoriesDiscOfDirector("ReportType") = DRALETIX.intNatureOfReport
            ' Column A goes through the label lookup before being stored as the first name, so a
            ' cell text that equals a StandardLabel is replaced by its ElementName.
            DRDetailOfSignatoriesDiscOfDirector("FirstNameOfManager") = strElementID
            DRDetailOfSignatoriesDiscOfDirector("SecondNameOfManager") = Sheet.Cells(i, 2).Text.ToString
            DRDetailOfSignatoriesDiscOfDirector("LastNameOfManager") = Sheet.Cells(i, 3).Text.ToString
            DRDetailOfSignatoriesDiscOfDirector("PermanentAccountNumberOfManager") = Sheet.Cells(i, 4).Text.ToString
            ' The date column is taken as displayed text, with no parsing or validation.
            DRDetailOfSignatoriesDiscOfDirector("DateOfSigningOfBalanceSheetByManager") = Sheet.Cells(i, 5).Text.ToString

            DtDetailOfSignatoriesDiscOfDirector.Rows.Add(DRDetailOfSignatoriesDiscOfDirector)
        Next


        Dim sqlCB As New SqlCommandBuilder()
        sqlCB = New SqlCommandBuilder(SqlDA)
        SqlDA.Update(DtDetailOfSignatoriesDiscOfDirector)
        blnUploadStatus = True

    End Sub

    ''' <summary>
    ''' Previous-year version of the manager import, scoped by FY = strFY and YearDetail =
    ''' strPreviousYear.
    ''' </summary>
    Private Sub ImportPYDetailsOfSignatoriesDiscOfManager()
        Dim SqlDA As SqlDataAdapter
        Dim ds As New DataSet
        Dim DtDetailOfSignatoriesDiscOfDirector As New DataTable
        Dim DRDetailOfSignatoriesDiscOfDirector As DataRow
        Dim i As Integer
        Dim strElementID, strScripValue As String
        Dim intSheetRowCount As Integer


        If DRALETIX.cnDraleTix.State = ConnectionState.Closed Or DRALETIX.cnDraleTix.State = ConnectionState.Broken Then
            DRALETIX.cnDraleTix = New SqlConnection(DRALETIX.strRegConnectionString)
            DRALETIX.cnDraleTix.Open()
        End If

        DRALETIX.StrSql = "Delete From [DetailsOfSignatoriesManager] Where CompanyID = @CompanyID" & _
                             " And FY = @FY And ReportType = @ReportType" & _
                             " And YearDetail = @YearDetail"
        Dim cmd As SqlCommand = New SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        cmd.Parameters.AddWithValue("@CompanyID", DRALETIX.intCompanyID)
        cmd.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        cmd.Parameters.AddWithValue("@ReportType", DRALETIX.intNatureOfReport)
        ' Only YearDetail differs from the current-year delete, so the two manager imports each
        ' clear their own year's block.
        cmd.Parameters.AddWithValue("@YearDetail", If(DRALETIX.strPreviousYear, ""))
        cmd.ExecuteNonQuery()

        DRALETIX.StrSql = "Select * From [DetailsOfSignatoriesManager] Where CompanyID = @CompanyID" & _
                    " And FY = @FY And ReportType = @ReportType" & _
                    " And YearDetail = @YearDetail"
        SqlDA = New SqlDataAdapter(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        SqlDA.SelectCommand.Parameters.AddWithValue("@CompanyID", DRALETIX.intCompanyID)
        SqlDA.SelectCommand.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        SqlDA.SelectCommand.Parameters.AddWithValue("@ReportType", DRALETIX.intNatureOfReport)
        SqlDA.SelectCommand.Parameters.AddWithValue("@YearDetail", If(DRALETIX.strPreviousYear, ""))
        SqlDA.Fill(ds, "DetailsOfSignatoriesManager")
        DtDetailOfSignatoriesDiscOfDirector = ds.Tables("DetailsOfSignatoriesManager")

        intSheetRowCount = Sheet.Rows.Count

        For i = 4 To intSheetRowCount
            strScripValue = Trim(Sheet.Cells(i, 1).Text.ToString)
            If DRALETIX.dtLabelDefination.Select("StandardLabel ='" & strScripValue.Trim.Replace("'", "''") & "'").Length > 0 Then
                strElementID = DRALETIX.dtLabelDefination.Select("StandardLabel ='" & strScripValue.Trim.Replace("'", "''") & "'")(0)("ElementName")
            Else
                strElementID = strScripValue.Trim
            End If


            If strElementID = "" Then
                Exit For
            End If

            DRDetailOfSignatoriesDiscOfDirector = DtDetailOfSignatoriesDiscOfDirector.NewRow

            DRDetailOfSignatoriesDiscOfDirector("CompanyID") = DRALETIX.intCompanyID
            DRDetailOfSignatoriesDiscOfDirector("FY") = DRALETIX.strFY
            ' Each row is stamped with the previous year, so a later run of this method deletes
            ' exactly what it wrote.
            DRDetailOfSignatoriesDiscOfDirector("YearDetail") = DRALETIX.strPreviousYear
            DRDetailOfSignatoriesDiscOfDirector("ReportType") = DRALETIX.intNatureOfReport
            DRDetailOfSignatoriesDiscOfDirector("FirstNameOfManager") = strElementID
            DRDetailOfSignatoriesDiscOfDirector("SecondNameOfManager") = Sheet.Cells(i, 2).Text.ToString
            DRDetailOfSignatoriesDiscOfDirector("LastNameOfManager") = Sheet.Cells(i, 3).Text.ToString
            DRDetailOfSignatoriesDiscOfDirector("PermanentAccountNumberOfManager") = Sheet.Cells(i, 4).Text.ToString
            DRDetailOfSignatoriesDiscOfDirector("DateOfSigningOfBalanceSheetByManager") = Sheet.Cells(i, 5).Text.ToString

            DtDetailOfSignatoriesDiscOfDirector.Rows.Add(DRDetailOfSignatoriesDiscOfDirector)
        Next


        Dim sqlCB As New SqlCommandBuilder()
        sqlCB = New SqlCommandBuilder(SqlDA)
        SqlDA.Update(DtDetailOfSignatoriesDiscOfDirector)
        blnUploadStatus = True

    End Sub

    ''' <summary>
    ''' Replaces the auditor-report disclosures for the company, FY and report type with one row per
    ''' sheet element. Column A gives the element, column B gives the value, and rows that are
    ''' abstracts are skipped.
    ''' </summary>
    Private Sub ImportDisclosureOfAuditorReport()
        Dim SqlDA As SqlDataAdapter
        Dim ds As New DataSet
        Dim DtDisclosureOfAuditorReport As New DataTable
        Dim DRDisclosureOfAuditorReport As DataRow
        Dim i As Integer
        Dim strElementID, strScripValue As String
        Dim intSheetRowCount As Integer


        If DRALETIX.cnDraleTix.State = ConnectionState.Closed Or DRALETIX.cnDraleTix.State = ConnectionState.Broken Then
            DRALETIX.cnDraleTix = New SqlConnection(DRALETIX.strRegConnectionString)
            DRALETIX.cnDraleTix.Open()
        End If

        ' This delete has no YearDetail condition and clears every row for the company, FY and
        ' report type.
        DRALETIX.StrSql = "Delete From [DisclosuresAuditorsReport] Where CompanyID = @CompanyID" & _
                             " And FY = @FY And ReportType = @ReportType"
        Dim cmd As SqlCommand = New SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        cmd.Parameters.AddWithValue("@CompanyID", DRALETIX.intCompanyID)
        cmd.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        cmd.Parameters.AddWithValue("@ReportType", DRALETIX.intNatureOfReport)
        cmd.ExecuteNonQuery()

        DRALETIX.StrSql = "Select * From [DisclosuresAuditorsReport] Where CompanyID = @CompanyID" & _
                    " And FY = @FY And ReportType = @ReportType"
        SqlDA = New SqlDataAdapter(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        SqlDA.SelectCommand.Parameters.AddWithValue("@CompanyID", DRALETIX.intCompanyID)
        SqlDA.SelectCommand.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        SqlDA.SelectCommand.Parameters.AddWithValue("@ReportType", DRALETIX.intNatureOfReport)
        SqlDA.Fill(ds, "DisclosuresAuditorsReport")
        DtDisclosureOfAuditorReport = ds.Tables("DisclosuresAuditorsReport")

        intSheetRowCount = Sheet.Rows.Count

        ' Unlike the detail imports, reading starts at row 1, so there are no header rows to skip
        ' here.
        For i = 1 To intSheetRowCount
            strScripValue = Trim(Sheet.Cells(i, 1).Text.ToString)
            If DRALETIX.dtLabelDefination.Select("StandardLabel ='" & strScripValue.Trim.Replace("'", "''") & "'").Length > 0 Then
                strElementID = DRALETIX.dtLabelDefination.Select("StandardLabel ='" & strScripValue.Trim.Replace("'", "''") & "'")(0)("ElementName")
            Else
                strElementID = strScripValue.Trim
            End If

            ' The first row with an empty element name ends the import.
            If strElementID = "" Then
                Exit For
            End If

            ' Rows whose element name ends in Abstract, in any case, are not stored; for example,
            ' DisclosureOfAuditorsReportAbstract gives ABSTRACT. Strings.Right returns the whole
            ' string when the name is shorter than eight characters.
            If UCase(Strings.Right(strElementID, 8)) <> "ABSTRACT" Then

                DRDisclosureOfAuditorReport = DtDisclosureOfAuditorReport.NewRow

                DRDisclosureOfAuditorReport("CompanyID") = DRALETIX.intCompanyID
                ' No YearDetail is set on these rows, so the column gets its default or null.
                DRDisclosureOfAuditorReport("FY") = DRALETIX.strFY

                DRDisclosureOfAuditorReport("ElementName") = strElementID
                ' An element with no row in dtBusinessRule is stored as for a non-numeric element. A
                ' decimal or monetary type means the value is treated as a number.
                Dim drRule() As DataRow = DRALETIX.dtBusinessRule.Select("ElementName ='" & strElementID.Replace("'", "''") & "'")
                If drRule.Length > 0 AndAlso (drRule(0)("DataType") = "decimal" Or _
                    drRule(0)("DataType") = "monetary") Then
                    ' For decimal or monetary elements, thousands separators are stripped from the
                    ' raw value, so a text cell of 1,234,567 is stored as 1234567. Value2 gives
                    ' the underlying value rather than the formatted text.
                    DRDisclosureOfAuditorReport("CYAmount") = Replace(Trim(CStr(Sheet.Cells(i, 2).Value2)), ",", "")
                Else
                    ' Non-numeric elements keep the raw value trimmed but otherwise unchanged,
                    ' commas included.
                    DRDisclosureOfAuditorReport("CYAmount") = Trim(CStr(Sheet.Cells(i, 2).Value2))
                End If
                DRDisclosureOfAuditorReport("ReportType") = DRALETIX.intNatureOfReport

                ' Only rows that passed the abstract check are added, so abstracts never reach the
                ' table.
                DtDisclosureOfAuditorReport.Rows.Add(DRDisclosureOfAuditorReport)
            End If

        Next


        Dim sqlCB As New SqlCommandBuilder()
        sqlCB = New SqlCommandBuilder(SqlDA)
        ' Update inserts only the rows added in the loop. blnUploadStatus is set after it returns
        ' without error.
        SqlDA.Update(DtDisclosureOfAuditorReport)
        blnUploadStatus = True
    End Sub

#End Region

End Class
