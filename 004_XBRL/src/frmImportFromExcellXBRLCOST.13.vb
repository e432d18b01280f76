' Imports sheets of an open Excel workbook into SQL Server tables for the current company. There
' is one import method per kind of sheet: directors, managers, a director master list and the
' company secretary. Each one reopens the shared connection if needed, deletes the company's
' existing rows inside a transaction, and loads the emptied table's schema through a data adapter.
' It then adds new DataRows read from row 4 of the sheet onward, lets a SqlCommandBuilder insert
' them, and commits. The methods rely on form-level state set elsewhere, such as Sheet,
' intCompanyID, strFY, intNatureOfReport and cnDraleTix, and signal success only through
' blnUploadStatus.
Imports Microsoft.Office.Interop


Partial Public Class frmImportFromExcellXBRLCOST
    Inherits System.Windows.Forms.Form


#Region "Import Director"
    ''' <summary>
    ''' Replaces the director rows for the current company, year and report type with the names and
    ''' signing dates from the sheet; if any step fails, blnUploadStatus is not set.
    ''' </summary>
    Private Sub ImportDirector(ByVal strTableName As String, ByVal intIndex As Int16)
        On Error GoTo ErrPart
        Dim dsDocuType As New DataSet
        Dim adpDocuType As SqlClient.SqlDataAdapter
        Dim dtDocuType As New DataTable
        Dim rowDocuType As DataRow
        Dim rowCounter As Integer


        ' A Broken connection cannot simply be reopened, so for both states a new connection is
        ' built from strRegConnectionString and replaces the shared field used by every import.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        Label2.Text = "Importing Data " + strTableName + ".........."

        'Clear Old Data 
        StrSql = "Delete From [" + Replace(strTableName, "]", "]]") + "] " & _
                "Where CompanyID =" & intCompanyID.ToString & _
                " And FY = @FY" & _
                " And ReportType =" & intNatureOfReport.ToString
        ' Old rows for this company, year and report type are deleted inside a transaction that
        ' also covers the inserts. If a later step fails, the transaction is rolled back and the
        ' error is logged.
        Dim trnImport As SqlClient.SqlTransaction = cnDraleTix.BeginTransaction()
        ' The table name is bracket-quoted with any ] doubled, so a name such as Dir]X becomes
        ' [Dir]]X]; company and report type are inlined as numbers while FY goes through a
        ' parameter.
        Dim cmdDeleteOld As New SqlClient.SqlCommand(StrSql, cnDraleTix, trnImport)
        ' A Nothing strFY is sent as an empty string, and the select below does the same, so both
        ' statements filter on the same FY value.
        cmdDeleteOld.Parameters.AddWithValue("@FY", If(strFY, ""))
        cmdDeleteOld.ExecuteNonQuery()

        'Read From Database Table
        StrSql = "Select * From [" + Replace(strTableName, "]", "]]") + "] " & _
                "Where CompanyID =" & intCompanyID.ToString & _
                " And FY = @FY" & _
                " And ReportType =" & intNatureOfReport.ToString
        adpDocuType = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        adpDocuType.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        ' SqlClient will not run a command on a connection with a pending local transaction unless
        ' the command is enlisted in it, so the select must join trnImport.
        adpDocuType.SelectCommand.Transaction = trnImport

        ' Because this runs after the delete in the same transaction with the same filter, it
        ' returns no rows; its effect is to give dtDocuType the table's columns for NewRow and to
        ' give the command builder a select to work from.
        adpDocuType.Fill(dsDocuType, strTableName)
        dtDocuType = dsDocuType.Tables(strTableName)
        Dim intLastRow As Integer
        intLastRow = Sheet.Rows.Count
        Dim strFullName, strFirstName, strMiddleName, strLastName As String

        ' Rows 1 to 3 are skipped; data starts at row 4, with first, middle and last names in
        ' columns 1 to 3.
        For rowCounter = 4 To intLastRow
            strFirstName = ""
            strMiddleName = ""
            strLastName = ""
            strFullName = ""
            strFirstName = Trim(Sheet.Cells(rowCounter, 1).Text.ToString)
            strMiddleName = Trim(Sheet.Cells(rowCounter, 2).Text.ToString)
            strLastName = Trim(Sheet.Cells(rowCounter, 3).Text.ToString)
            ' A blank middle name avoids a double space: First A, Middle empty, Last B gives A B,
            ' while Middle C gives A C B.
            If strMiddleName <> "" Then
                strFullName = strFirstName & " " & strMiddleName & " " & strLastName
            Else
                strFullName = strFirstName & " " & strLastName
            End If

            ' With all three cells blank the joined name is a single space, which trims to empty
            ' and ends the import at that row; later rows are not read.
            If strFullName.Trim = "" Then
                Exit For
            End If
            rowDocuType = dtDocuType.NewRow
            rowDocuType.Item("CompanyID") = intCompanyID
            rowDocuType.Item("FY") = strFY
            rowDocuType.Item("ReportType") = intNatureOfReport
            rowDocuType.Item("DirectorName") = strFullName.Trim
            ' Columns 4 and 5 are not read for directors; the signing date comes from column 6.
            rowDocuType.Item("DateOfSigning") = Trim(Sheet.Cells(rowCounter, 6).Value)
            dtDocuType.Rows.Add(rowDocuType)
        Next

        Dim cmdBuilder As New SqlClient.SqlCommandBuilder
        cmdBuilder = New SqlClient.SqlCommandBuilder(adpDocuType)
        ' The builder derives the INSERT from the adapter's single-table select, so every item set
        ' on the rows above must be a column of that table.
        adpDocuType.InsertCommand = cmdBuilder.GetInsertCommand()
        ' The generated insert must be enlisted in the transaction for the same reason as the
        ' select.
        adpDocuType.InsertCommand.Transaction = trnImport
        ' Update inserts the rows in Added state, which here are exactly the rows built from the
        ' sheet, since the fill returned none.
        adpDocuType.Update(dtDocuType)
        trnImport.Commit()
        ' Set only after the commit; it is never cleared here, so a True value from an earlier
        ' import remains after a later failure.
        blnUploadStatus = True
ExitPart:
        Exit Sub
ErrPart:
        ' Any runtime error from the connection, SQL, Excel or row assignment lands here; it is
        ' logged with this method's label, the transaction is rolled back and execution resumes at
        ' ExitPart, so no error reaches the caller.
        LogError(Err.Description, "frmImportFromExcel _ ImportDirector")
        RollbackTransaction(trnImport)
        Resume ExitPart
    End Sub
#End Region

#Region "Import Manager"
    ''' <summary>
    ''' Same flow as ImportDirector, but the three name parts are stored in separate columns, with
    ''' PAN from column 4 and the signing date from column 5; the joined name only detects the end
    ''' of the data.
    ''' </summary>
    Private Sub ImportManager(ByVal strTableName As String, ByVal intIndex As Int16)
        On Error GoTo ErrPart
        Dim dsDocuType As New DataSet
        Dim adpDocuType As SqlClient.SqlDataAdapter
        Dim dtDocuType As New DataTable
        Dim rowDocuType As DataRow
        Dim rowCounter As Integer


        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        Label2.Text = "Importing Data " + strTableName + ".........."

        'Clear Old Data 
        StrSql = "Delete From [" + Replace(strTableName, "]", "]]") + "] " & _
                "Where CompanyID =" & intCompanyID.ToString & _
                " And FY = @FY" & _
                " And ReportType =" & intNatureOfReport.ToString
        Dim trnImport As SqlClient.SqlTransaction = cnDraleTix.BeginTransaction()
        Dim cmdDeleteOld As New SqlClient.SqlCommand(StrSql, cnDraleTix, trnImport)
        cmdDeleteOld.Parameters.AddWithValue("@FY", If(strFY, ""))
        cmdDeleteOld.ExecuteNonQuery()

        'Read From Database Table
        StrSql = "Select * From [" + Replace(strTableName, "]", "]]") + "] " & _
                "Where CompanyID =" & intCompanyID.ToString & _
                " And FY = @FY" & _
                " And ReportType =" & intNatureOfReport.ToString
        adpDocuType = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        adpDocuType.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        adpDocuType.SelectCommand.Transaction = trnImport

        adpDocuType.Fill(dsDocuType, strTableName)
        dtDocuType = dsDocuType.Tables(strTableName)
        Dim intLastRow As Integer
        intLastRow = Sheet.Rows.Count
        Dim strFullName, strFirstName, strMiddleName, strLastName As String

        For rowCounter = 4 To intLastRow
            strFirstName = ""
            strMiddleName = ""
            strLastName = ""
            strFullName = ""
            strFirstName = Trim(Sheet.Cells(rowCounter, 1).Text.ToString)
            strMiddleName = Trim(Sheet.Cells(rowCounter, 2).Text.ToString)
            strLastName = Trim(Sheet.Cells(rowCounter, 3).Text.ToString)
            If strMiddleName <> "" Then
                strFullName = strFirstName & " " & strMiddleName & " " & strLastName
            Else
                strFullName = strFirstName & " " & strLastName
            End If

            ' A row whose name cells are all blank ends the loop, even if later rows hold data.
            If strFullName.Trim = "" Then
                Exit For
            End If
            rowDocuType = dtDocuType.NewRow
            rowDocuType.Item("CompanyID") = intCompanyID
            rowDocuType.Item("FY") = strFY
            rowDocuType.Item("ReportType") = intNatureOfReport
            rowDocuType.Item("FirstName") = strFirstName.Trim
            rowDocuType.Item("MiddleName") = strMiddleName.Trim
            rowDocuType.Item("LastName") = strLastName.Trim
            ' PAN and date are read through Value and the names through Text, so names keep the
            ' cell's displayed formatting while these keep the underlying value, turned into a
            ' string by Trim.
            rowDocuType.Item("PAN") = Trim(Sheet.Cells(rowCounter, 4).Value)
            rowDocuType.Item("DateOfSigning") = Trim(Sheet.Cells(rowCounter, 5).Value)
            dtDocuType.Rows.Add(rowDocuType)
        Next

        Dim cmdBuilder As New SqlClient.SqlCommandBuilder
        cmdBuilder = New SqlClient.SqlCommandBuilder(adpDocuType)
        adpDocuType.InsertCommand = cmdBuilder.GetInsertCommand()
        adpDocuType.InsertCommand.Transaction = trnImport
        adpDocuType.Update(dtDocuType)
        trnImport.Commit()
        blnUploadStatus = True
ExitPart:
        Exit Sub
ErrPart:
        LogError(Err.Description, "frmImportFromExcel _ ImportManager")
        RollbackTransaction(trnImport)
        Resume ExitPart
    End Sub
#End Region

#Region "Import Director Master"
    ''' <summary>
    ''' Replaces the company's whole director master list: the delete and select filter only on
    ''' CompanyID, so rows are not split by year or report type and no FY parameter is used.
    ''' </summary>
    Private Sub ImportDirectorMaster(ByVal strTableName As String, ByVal intIndex As Int16)
        On Error GoTo ErrPart
        Dim dsDocuType As New DataSet
        Dim adpDocuType As SqlClient.SqlDataAdapter
        Dim dtDocuType As New DataTable
        Dim rowDocuType As DataRow
        Dim rowCounter As Integer

        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        Label2.Text = "Importing Data " + strTableName + ".........."

        'Clear Old Data 
        StrSql = "Delete From [" + Replace(strTableName, "]", "]]") + "] " & _
                "Where CompanyID =" & intCompanyID.ToString
        Dim trnImport As SqlClient.SqlTransaction = cnDraleTix.BeginTransaction()
        Dim cmdDeleteOld As New SqlClient.SqlCommand(StrSql, cnDraleTix, trnImport)
        ' Every existing master row for the company is removed before the sheet is read, so a
        ' sheet with no data rows leaves the company with none once committed.
        cmdDeleteOld.ExecuteNonQuery()

        'Read From Database Table
        StrSql = "Select * From [" + Replace(strTableName, "]", "]]") + "] " & _
                "Where CompanyID =" & intCompanyID.ToString
        adpDocuType = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        adpDocuType.SelectCommand.Transaction = trnImport

        adpDocuType.Fill(dsDocuType, strTableName)
        dtDocuType = dsDocuType.Tables(strTableName)
        Dim intLastRow As Integer
        intLastRow = Sheet.Rows.Count
        Dim strFullName, strFirstName, strMiddleName, strLastName As String

        For rowCounter = 4 To intLastRow
            strFirstName = ""
            strMiddleName = ""
            strLastName = ""
            strFullName = ""
            strFirstName = Trim(Sheet.Cells(rowCounter, 1).Text.ToString)
            strMiddleName = Trim(Sheet.Cells(rowCounter, 2).Text.ToString)
            strLastName = Trim(Sheet.Cells(rowCounter, 3).Text.ToString)
            If strMiddleName <> "" Then
                strFullName = strFirstName & " " & strMiddleName & " " & strLastName
            Else
                strFullName = strFirstName & " " & strLastName
            End If

            If strFullName.Trim = "" Then
                Exit For
            End If
            rowDocuType = dtDocuType.NewRow
            rowDocuType.Item("CompanyID") = intCompanyID
            rowDocuType.Item("FirstName") = strFirstName.Trim
            rowDocuType.Item("MiddleName") = strMiddleName.Trim
            rowDocuType.Item("LastName") = strLastName.Trim
            ' The joined name, for example A C B, is stored alongside its parts; designation and
            ' DIN come from columns 4 and 5.
            rowDocuType.Item("FullName") = strFullName.Trim
            rowDocuType.Item("Designation") = Trim(Sheet.Cells(rowCounter, 4).Value)
            rowDocuType.Item("DIN") = Trim(Sheet.Cells(rowCounter, 5).Value)
            dtDocuType.Rows.Add(rowDocuType)
        Next

        Dim cmdBuilder As New SqlClient.SqlCommandBuilder
        cmdBuilder = New SqlClient.SqlCommandBuilder(adpDocuType)
        adpDocuType.InsertCommand = cmdBuilder.GetInsertCommand()
        adpDocuType.InsertCommand.Transaction = trnImport
        adpDocuType.Update(dtDocuType)
        trnImport.Commit()
        blnUploadStatus = True
ExitPart:
        Exit Sub
ErrPart:
        LogError(Err.Description, "frmImportFromExcel _ ImportDirectorMaster")
        RollbackTransaction(trnImport)
        Resume ExitPart
    End Sub
#End Region

#Region "Import Company Secretory"
    ''' <summary>
    ''' Builds a single secretary row from a label/value sheet in which column 1 holds a label and
    ''' column 2 its value, one item per row from row 4.
    ''' </summary>
    Private Sub ImportCompanySecretory(ByVal strTableName As String, ByVal intIndex As Int16)
        On Error GoTo ErrPart
        Dim dsDocuType As New DataSet
        Dim adpDocuType As SqlClient.SqlDataAdapter
        Dim dtDocuType As New DataTable
        Dim rowDocuType As DataRow
        Dim rowCounter As Integer


        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        Label2.Text = "Importing Data " + strTableName + ".........."

        'Clear Old Data 
        StrSql = "Delete From [" + Replace(strTableName, "]", "]]") + "] " & _
                "Where CompanyID =" & intCompanyID.ToString & _
                " And FY = @FY" & _
                " And ReportType =" & intNatureOfReport.ToString
        Dim trnImport As SqlClient.SqlTransaction = cnDraleTix.BeginTransaction()
        Dim cmdDeleteOld As New SqlClient.SqlCommand(StrSql, cnDraleTix, trnImport)
        cmdDeleteOld.Parameters.AddWithValue("@FY", If(strFY, ""))
        cmdDeleteOld.ExecuteNonQuery()

        'Read From Database Table
        StrSql = "Select * From [" + Replace(strTableName, "]", "]]") + "] " & _
                "Where CompanyID =" & intCompanyID.ToString & _
                " And FY = @FY" & _
                " And ReportType =" & intNatureOfReport.ToString
        adpDocuType = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        adpDocuType.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        adpDocuType.SelectCommand.Transaction = trnImport

        adpDocuType.Fill(dsDocuType, strTableName)
        dtDocuType = dsDocuType.Tables(strTableName)
        ' The row is created once before the loop and added once after it; each matching sheet row
        ' fills one column, so a repeated item keeps its last value.
        rowDocuType = dtDocuType.NewRow
        rowDocuType.Item("CompanyID") = intCompanyID
        rowDocuType.Item("FY") = strFY
        rowDocuType.Item("ReportType") = intNatureOfReport

        Dim intLastRow As Integer
        intLastRow = Sheet.Rows.Count
        Dim strElemntName, strElementValue, strLabelPurpose As String

        For rowCounter = 4 To intLastRow
            strElemntName = Trim(Sheet.Cells(rowCounter, 1).Text.ToString)
            ' Single quotes are doubled because the label is placed inside a quoted
            ' DataTable.Select filter expression below.
            strElemntName = Replace(strElemntName, "'", "''")
            If strElemntName <> "" Then
                ' The displayed label is mapped to an element name through dtLabelDefination,
                ' taking the first match when several rows share it; an unmatched label is used
                ' unchanged, so element names written directly in column 1 also reach the cases
                ' below.
                If dtLabelDefination.Select("StandardLabel ='" & strElemntName.Trim & "'").Length > 0 Then
                    strLabelPurpose = dtLabelDefination.Select("StandardLabel ='" & strElemntName.Trim & "'")(0).Item("ElementName")
                Else
                    strLabelPurpose = strElemntName.Trim
                End If
                If strLabelPurpose = "" Then Exit For
                strElementValue = Trim(Sheet.Cells(rowCounter, 2).Value)

                ' Only these three element names fill columns; any other label is read and
                ' ignored.
                Select Case strLabelPurpose
                    Case "NameOfCompanySecretary"
                        rowDocuType.Item("NameOfCS") = strElementValue
                    Case "PermanentAccountNumberOfCompanySecretary"
                        rowDocuType.Item("PAN") = strElementValue
                    Case "DateOfSigningOfBalanceSheetByCompanySecretary"
                        rowDocuType.Item("DateOfSigning") = strElementValue
                End Select
            Else
                ' A blank label ends the scan, but the row built so far is still saved below.
                Label2.Text = ""
                Exit For
            End If
        Next

        ' The row is added even if no item matched, in which case only CompanyID, FY and
        ' ReportType are set.
        dtDocuType.Rows.Add(rowDocuType)
        Dim cmdBuilder As New SqlClient.SqlCommandBuilder
        cmdBuilder = New SqlClient.SqlCommandBuilder(adpDocuType)
        adpDocuType.InsertCommand = cmdBuilder.GetInsertCommand()
        adpDocuType.InsertCommand.Transaction = trnImport
        adpDocuType.Update(dtDocuType)
        trnImport.Commit()
        blnUploadStatus = True
ExitPart:
        Exit Sub
ErrPart:
        LogError(Err.Description, "frmImportFromExcel _ ImportCompanySecretory")
        RollbackTransaction(trnImport)
        Resume ExitPart
    End Sub
#End Region

#Region "First Release"
    ''' <summary>
    ''' Releases one COM reference held on an Excel interop object, then forces a garbage collection
    ''' so the runtime wrapper can be freed; an exception from the release is swallowed.
    ''' </summary>
    Private Sub releaseObject(ByVal obj As Object)
        Try
            System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            obj = Nothing
        Finally
            ' Runs whether or not ReleaseComObject throws, for example when obj is not a COM
            ' object.
            GC.Collect()
        End Try
    End Sub
#End Region

End Class
