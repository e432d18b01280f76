' Shows a vertical FarPoint sheet of compliance general-information elements and stores its values
' per company, financial year and report type. Column 0 holds each element's label, with the raw
' element text kept in the cell Tag; column 1 holds the value, with the cell note stored as a
' footnote. On load the form prefills several value cells from frmCompanyIndex, rewrites the
' labels, then overlays any saved values. Save deletes the stored rows for the current key and
' reinserts one row per sheet row inside a single transaction; delete removes those rows with no
' transaction. Load and save both skip rows whose value cell is grey (224,224,224).
Imports System.Data.SqlClient
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Public Class frmComplianceGeneralInfo

    ''' <summary>
    ''' Set by the sheet's Change and EditChange events and cleared only after a successful save;
    ''' FormClosing uses it to decide whether to offer a save.
    ''' </summary>
    Private blnDataChange As Boolean
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click

        On Error GoTo L1
        ' blnSaved is False on entry to the save routine and becomes True only after the commit,
        ' so any error inside it leads to the "Data Not Saved" message.
        SaveVerticleSpreadDetailsGeneralInfo(sprGeneralInfo_Sheet1, "[Cost - ComplianceGeneralInfo]")

        If blnSaved = True Then
            blnDataChange = False
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data Not Saved")
        End If
L0:     Exit Sub
L1:     LogError(Err.Description, "frmComplianceGeneralInfo _ btnSave_Click")
        Resume L0
    End Sub
    ''' <summary>
    ''' Replaces all stored rows for the current CompanyID, FY and ReportType with the sheet's rows.
    ''' The delete, the schema read and the inserts share one transaction, so a failure rolls back
    ''' and the old rows stay. TableNameToSave is placed into the SQL text as given, which is why
    ''' callers pass it bracketed.
    ''' </summary>
    Public Sub SaveVerticleSpreadDetailsGeneralInfo(ByRef Spread As SheetView, ByVal TableNameToSave As String)
        On Error GoTo L1
        Dim DS As New DataSet
        Dim DA As SqlDataAdapter
        Dim DRow As DataRow
        Dim DTable As New DataTable
        Dim RowIndex As Integer

        blnSaved = False
        '------Check for DB Connectivity-----
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        StrSql = "Delete From " & TableNameToSave & " Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString
        ' The transaction starts before the delete so that the removal and the new inserts commit
        ' or roll back together.
        Dim tr As SqlTransaction = cnDraleTix.BeginTransaction()
        Dim SQLCommDel As New SqlCommand(StrSql, cnDraleTix, tr)
        SQLCommDel.Parameters.AddWithValue("@FY", If(strFY, ""))
        SQLCommDel.ExecuteNonQuery()


        ' This select runs after the delete in the same transaction, so it returns no rows. It
        ' gives the DataTable its columns for NewRow and gives SqlCommandBuilder a select command
        ' from which to build the insert.
        StrSql = "Select * From " & TableNameToSave & " Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString
        DA = New SqlDataAdapter(StrSql, cnDraleTix)
        DA.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        ' A command on a connection with a pending local transaction must be enlisted in it, or
        ' SqlClient refuses to run it.
        DA.SelectCommand.Transaction = tr
        DA.Fill(DS, TableNameToSave)
        DTable = DS.Tables(TableNameToSave)

        For RowIndex = 0 To Spread.NonEmptyRowCount - 1

            ' Grey rows are never stored; the load routine skips the same rows, so the two stay in
            ' step.
            If Spread.Cells(RowIndex, 1).BackColor = Color.FromArgb(224, 224, 224) Then
                '------To ignore Gray Area-----
            Else

                DRow = DTable.NewRow
                DRow("CompanyID") = intCompanyID
                DRow("FY") = strFY
                ' The Tag was filled in the form's Load handler with the raw, indented element
                ' text. Trimming recovers the element name, and a row without a Tag raises an
                ' error that leads to the rollback.
                DRow("ElementName") = Spread.Cells(RowIndex, 0).Tag.Trim
                ' Rich-text cells are saved from Value and other cells from the displayed Text;
                ' the load routine restores each the same way.
                If TypeOf Spread.Cells(RowIndex, 1).CellType Is RichTextCellType Then
                    DRow("CYAmount") = Spread.Cells(RowIndex, 1).Value
                Else
                    DRow("CYAmount") = Spread.Cells(RowIndex, 1).Text
                End If
                DRow("ReportType") = intNatureOfReport
                DRow("FootNotesCY") = Spread.Cells(RowIndex, 1).Note
                DTable.Rows.Add(DRow)

            End If

        Next RowIndex

        ' The builder derives the INSERT from the select above. It must be enlisted in the same
        ' transaction before Update adds every new row.
        Dim objcmd As New SqlCommandBuilder(DA)
        DA.InsertCommand = objcmd.GetInsertCommand()
        DA.InsertCommand.Transaction = tr
        DA.Update(DTable)
        tr.Commit()

        blnSaved = True
L0:     Exit Sub
L1:     LogError(Err.Description, "SaveVerticleSpreadDetails")
        ' Commit or rollback clears tr.Connection, and tr is Nothing if the error came before
        ' BeginTransaction, so a rollback is attempted only while the transaction is still open.
        If tr IsNot Nothing AndAlso tr.Connection IsNot Nothing Then tr.Rollback()
        Resume L0
    End Sub
    ''' <summary>
    ''' Fills column 1 from the rows stored for the current key, matching each non-grey sheet row to
    ''' a stored row by its trimmed Tag. blnLoadFromSave ends True only when stored rows exist and
    ''' the loop finishes.
    ''' </summary>
    Public Sub LoadVerticleSpreadDetailsGeneralInfo(ByRef Spread As SheetView, ByVal TableNameToSave As String)
        On Error GoTo L1
        Dim DS As New DataSet
        Dim DA As SqlDataAdapter
        Dim DTable As New DataTable
        Dim RowIndex As Integer
        Dim StrElementName As String

        blnLoadFromSave = False

        '------Check for DB Connectivity-----
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        StrSql = "Select * From " & TableNameToSave & " Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString & " Order by ID"

        DA = New SqlDataAdapter(StrSql, cnDraleTix)
        DA.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        DA.Fill(DS, TableNameToSave)
        DTable = DS.Tables(TableNameToSave)

        ' With no stored rows the sheet is left untouched, so values prefilled from
        ' frmCompanyIndex stay visible.
        If DTable.Rows.Count <= 0 Then Exit Sub


        For RowIndex = 0 To Spread.NonEmptyRowCount - 1
            If Spread.Cells(RowIndex, 1).BackColor = Color.FromArgb(224, 224, 224) Then
                '------To ignore Gray Area-----
            Else
                StrElementName = Spread.Cells(RowIndex, 0).Tag.Trim
                ' For a matched element, CYAmount goes to Value or Text by cell type, as in save,
                ' and a DBNull amount or footnote becomes an empty string.
                If DTable.Select("ElementName ='" & StrElementName & "'").Length > 0 Then
                    If TypeOf Spread.Cells(RowIndex, 1).CellType Is RichTextCellType Then
                        Spread.Cells(RowIndex, 1).Value = IIf(IsDBNull(DTable.Select("ElementName ='" & StrElementName & "'")(0).Item("CYAmount")), "", DTable.Select("ElementName ='" & StrElementName & "'")(0).Item("CYAmount"))


                    Else
                        Spread.Cells(RowIndex, 1).Text = IIf(IsDBNull(DTable.Select("ElementName ='" & StrElementName & "'")(0).Item("CYAmount")), "", DTable.Select("ElementName ='" & StrElementName & "'")(0).Item("CYAmount"))
                    End If
                    Spread.Cells(RowIndex, 1).Note = IIf(IsDBNull(DTable.Select("ElementName ='" & StrElementName & "'")(0).Item("FootNotesCY")), "", DTable.Select("ElementName ='" & StrElementName & "'")(0).Item("FootNotesCY"))
                Else
                    ' Once any stored rows exist, an element with no stored row is blanked. For
                    ' example, a prefilled company-name cell is cleared if the saved data has no
                    ' row for that element.
                    Spread.Cells(RowIndex, 1).Text = ""
                End If
            End If
        Next
        blnLoadFromSave = True

L0:     Exit Sub
L1:     LogError(Err.Description, "LoadVerticleSpreadDetails")
        Resume L0

    End Sub

    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.MdiParent = frmMainForm

    End Sub

    ''' <summary>
    ''' The prompt appears only for unsaved edits when Save is enabled, so a read-only instance
    ''' never offers to save. deleteFormStatus runs in every case.
    ''' </summary>
    Private Sub frmComplianceGeneralInfo_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If blnDataChange = True AndAlso btnSave.Enabled Then
            If MsgBox("Do you want to Save the Changes Made in " & Me.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                btnSave_Click(sender, e)
            End If
        End If

        deleteFormStatus(Me.Name)
    End Sub

    ''' <summary>
    ''' The order matters. Tags must be set in the label loop before the saved values load, because
    ''' loading and saving both match rows by Tag.
    ''' </summary>
    Private Sub frmComplianceGeneralInfo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo L1
        With sprGeneralInfo_Sheet1
            ' Rows 1 to 9 of the value column are prefilled from the company index form; the
            ' address goes into both rows 3 and 4, and row 6 is left unfilled.
            .Cells(1, 1).Text = frmCompanyIndex.txtCorporateID.Text
            .Cells(2, 1).Text = frmCompanyIndex.txtCompanyName.Text
            .Cells(3, 1).Text = frmCompanyIndex.txtAddress.Text
            .Cells(4, 1).Text = frmCompanyIndex.txtAddress.Text
            .Cells(5, 1).Text = frmCompanyIndex.txtEmail.Text
            .Cells(7, 1).Text = frmCompanyIndex.mskStartDate.Text
            .Cells(8, 1).Text = frmCompanyIndex.mskEndDate.Text
            .Cells(9, 1).Text = frmCompanyIndex.cboLevelOfRounding.Text

        End With
        frmMainForm.pnlMain.Visible = True

        Me.BackColor = Color.FromArgb(intRed, intGreen, intBlue)
        sprGeneralInfo_Sheet1.GrayAreaBackColor = Me.BackColor
        Dim Row As Integer
        Dim Col As Integer
        Dim StrCellValue As String
        Dim strTempString As String = ""
        Dim activerow As Integer = -1

        ' For each row, the leading spaces of the column-0 text are counted as the indent. The raw
        ' text is kept in the Tag, and the text is replaced by the label for the trimmed name. For
        ' example, "  CorporateIdentityNumber" gives a two-space indent and the name
        ' "CorporateIdentityNumber".
        For Row = 0 To sprGeneralInfo_Sheet1.NonEmptyRowCount - 1
            strTempString = ""
            StrCellValue = sprGeneralInfo_Sheet1.Cells(Row, 0).Text

            ' The loop stops at the first non-space character; text made only of spaces yields an
            ' indent as long as the text.
            For Col = 0 To StrCellValue.Length - 1
                If StrCellValue.Substring(Col, 1) <> " " Then
                    Exit For
                Else
                    strTempString = strTempString & " "
                End If
            Next
            sprGeneralInfo_Sheet1.Cells(Row, 0).Tag = StrCellValue

            ' The row for strSearchedElement is highlighted and remembered so it can become the
            ' active row after loading.
            If strSearchedElement = StrCellValue.Trim Then
                sprGeneralInfo_Sheet1.Cells(Row, 0).BackColor = Color.Yellow
                activerow = Row
            End If

            ' Elements whose taxonomy data type is xbrli:monetaryItemType, compared
            ' case-insensitively, get a maroon label.
            If dtTaxonomyCost.Select("ElementName='" & StrCellValue.Trim & "'").Length > 0 Then
                If dtTaxonomyCost.Select("ElementName='" & StrCellValue.Trim & "'")(0).Item("DataType").ToString.ToLower = "xbrli:monetaryItemType".ToLower Then
                    sprGeneralInfo_Sheet1.Cells(Row, 0).ForeColor = Color.Maroon
                End If

            End If

            sprGeneralInfo_Sheet1.Cells(Row, 0).Text = GetLabel(StrCellValue.Trim, strTempString, True)

            '------Mandatory check-------
            If dtMandatoryCost.Select("ElementName ='" & StrCellValue.Trim & "'").Length > 0 Then
                sprGeneralInfo_Sheet1.Cells(Row, 0).Text = sprGeneralInfo_Sheet1.Cells(Row, 0).Text & " -  " & "(Mandatory)"
            End If

        Next Row

        If intNatureOfReport = enumNatureOfReport.Standalone Then
            lblFormName.Text = lblFormName.Text & " : Standalone "
        ElseIf intNatureOfReport = enumNatureOfReport.Consolidated Then
            lblFormName.Text = lblFormName.Text & " : Consolidated "
        End If
        LoadVerticleSpreadDetailsGeneralInfo(sprGeneralInfo_Sheet1, "[Cost - ComplianceGeneralInfo]")

        ' lblFillFrom is shown only when saved values were actually loaded.
        If blnLoadFromSave = True Then
            lblFillFrom.Visible = True
        Else
            lblFillFrom.Visible = False
        End If

        If activerow <> -1 Then
            sprGeneralInfo_Sheet1.SetActiveCell(activerow, 1)
        End If

        ' If GetFormStatus reports the form as already open, Save, Delete and the sheet are
        ' disabled and a red notice is shown. Otherwise this instance registers itself with
        ' setFormStatus.
        If GetFormStatus(Me.Name) = True Then
            btnSave.Enabled = False
            btnDelete.Enabled = False
            lblstatus.Visible = True
            lblstatus.ForeColor = Color.Red
            lblstatus.Text = "This form is already open in " & UserCompName
            sprGeneralInfo.Enabled = False
        Else
            Call setFormStatus(Me.Name, Me)

            lblstatus.Visible = False
            sprGeneralInfo.Enabled = True
        End If

L0:     Exit Sub
L1:     LogError(Err.Description, "frmComplianceGeneralInfo_Load")
        Resume L0
    End Sub

    ''' <summary>
    ''' Removes every stored row for the current CompanyID, FY and ReportType after a Yes answer,
    ''' then clears the sheet with ClearSpread and hides lblFillFrom. This delete runs outside any
    ''' transaction.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        On Error GoTo L1

        If MsgBox("Do you want to delete All Data saved in the " & lblFormName.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
            Exit Sub
        End If


        '------Check for DB Connectivity-----
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        StrSql = "Delete From [Cost - ComplianceGeneralInfo] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString
        Dim SQLCommDel As New SqlCommand(StrSql, cnDraleTix)
        SQLCommDel.Parameters.AddWithValue("@FY", If(strFY, ""))
        SQLCommDel.ExecuteNonQuery()

        ClearSpread(sprGeneralInfo_Sheet1, 0)
        MsgBox("Data Deleted Successfully", MsgBoxStyle.Information)
        lblFillFrom.Visible = False
L0:     Exit Sub
L1:     LogError(Err.Description, "frmComplianceGeneralInfo - btnDelete_Click")
        Resume L0
    End Sub

    Private Sub btnPreviewPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewPrint.Click
        PrintSpreadSheet(sprGeneralInfo, Me.Text & "For F.Y." & strFY, "GalreRen XBRL")
    End Sub

    Private Sub sprGeneralInfo_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprGeneralInfo.CellDoubleClick
        ' Double-clicks on the label column are ignored; other cells pass their row and column to
        ' XBRLCostAudit.LoadExcelData.
        If e.Column = 0 Then Exit Sub
        Call XBRLCostAudit.LoadExcelData(sprGeneralInfo_Sheet1, e.Row, e.Column)
    End Sub

    Private Sub sprGeneralInfo_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprGeneralInfo.Change
        blnDataChange = True
    End Sub

    Private Sub sprGeneralInfo_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprGeneralInfo.EditChange
        txtNotetext.Text = ""
        ' While a text cell is being edited, its current text is mirrored into txtNotetext for the
        ' larger note editor.
        If TypeOf sprGeneralInfo_Sheet1.Cells(e.Row, e.Column).CellType Is TextCellType Then
            txtNotetext.Text = sprGeneralInfo_Sheet1.Cells(e.Row, e.Column).Text
        End If
        blnDataChange = True
    End Sub

    Private Sub sprGeneralInfo_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles sprGeneralInfo.EnterCell
        ' EnterCell can report row -1; that case is ignored before any cell is read.
        If e.Row = -1 Then Exit Sub
        Dim strElementName As String = ""
        ' The rule and definition panes are looked up by the element name held in the Tag, and
        ' only when that Tag is not empty.
        strElementName = sprGeneralInfo_Sheet1.Cells(e.Row, 0).Tag.Trim
        If strElementName <> "" Then
            txtRule.Text = LoadRule(strElementName, True, "[200100] General information compliance")
            txtDefination.Text = LoadLabelDefination(strElementName, True)
        End If

        txtNotetext.Text = ""
        If TypeOf sprGeneralInfo_Sheet1.Cells(e.Row, e.Column).CellType Is TextCellType Then
            txtNotetext.Text = sprGeneralInfo_Sheet1.Cells(e.Row, e.Column).Text
        End If
    End Sub

    ''' <summary>
    ''' Refuses to validate when every value cell is empty. For example, with 12 non-empty rows and
    ''' all 12 value cells blank, the count equals NonEmptyRowCount and the message shows.
    ''' </summary>
    Private Sub btnValidateData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidateData.Click
        Dim intCount As Integer = 0
        For intRowcount As Integer = 0 To sprGeneralInfo_Sheet1.NonEmptyRowCount - 1
            If sprGeneralInfo_Sheet1.Cells(intRowcount, 1).Text = "" Then
                intCount = intCount + 1
            End If
        Next
        If intCount = sprGeneralInfo_Sheet1.NonEmptyRowCount Then
            MsgBox("Please Enter Data and then Validate")
            Exit Sub
        End If
        ' When a validation result is already open, the sheet row named in column 4 of its active
        ' row has its label tinted. This happens before frmValidation is closed and rebuilt by
        ' ValidateComplienceReport.
        If blnValidateData = True Then
            ActiveSheet.Cells(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value, 0).BackColor = Color.FromArgb(192, 192, 255)
        End If
        frmValidation.Close()
        XBRLCostAudit.ValidateComplienceReport(sprGeneralInfo_Sheet1)
        frmValidation.Show()
        frmValidation.BringToFront()
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        If MsgBox("This will assign the text to specified Cell! Are you sure you want to assign the changed text.", MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then
            Exit Sub
        End If

        ' The note text is written back only when the active column's cell type is TextCellType;
        ' this checks the column's type, whereas EditChange and EnterCell check the single cell's
        ' type.
        If TypeOf sprGeneralInfo_Sheet1.Columns(sprGeneralInfo_Sheet1.ActiveColumnIndex).CellType Is TextCellType Then
            sprGeneralInfo_Sheet1.Cells(sprGeneralInfo_Sheet1.ActiveRowIndex, sprGeneralInfo_Sheet1.ActiveColumnIndex).Text = txtNotetext.Text
        End If
    End Sub

    Private Sub sprGeneralInfo_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprGeneralInfo.CellClick

    End Sub
End Class
