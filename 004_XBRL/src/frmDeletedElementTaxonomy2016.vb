''' <summary>
''' Fills a five-column grid with eight taxonomy elements read from three tables for the current
''' company, financial year and report type, and lets the user open the entry form for a row or
''' export the grid. Each row holds the element name, a section key, a note heading, the
''' current-year amount and the previous-year amount. Every element gets a row whether or not a
''' stored value exists; a missing value leaves both amount cells blank. The queries read StrSql,
''' cnDraleTix, intCompanyID, intNatureOfReport and strFY from outside the class, so these must hold
''' the wanted values by the time the form loads. The double-click handler depends on the section
''' keys that LoadElement writes into column 1.
''' </summary>
Public Class frmDeletedElementTaxonomy2016

    ''' <summary>
    ''' The grid is filled once per form load; nothing else in this class refills it, so the rows
    ''' show the data as it stood when the form opened.
    ''' </summary>
    Private Sub frmDeletedElementTaxonomy2016_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call LoadElement()
    End Sub
    ''' <summary>
    ''' Rows are written in a fixed order starting at index 0. Row 0 is
    ''' GrossValueOfTransactionAsPerAS18, rows 1 to 6 are the six cost elements in the order of the
    ''' IN list, and row 7 is OtherAccruedExpenses. Any error jumps to L1, which shows a message and
    ''' returns, and the rows written before the failure stay in the grid.
    ''' </summary>
    Private Sub LoadElement()
        'Load 
        'Additional Disclosures on Balance Sheet
        'SubPage:GM-CF
        'ElementName:GrossValueOfTransactionAsPerAS18
        On Error GoTo L1

        ' Used for both single-element queries, and replaced by a new command each time.
        Dim CmdSchedule As New SqlClient.SqlCommand
        Dim reader As SqlClient.SqlDataReader
        ' Spliced between square brackets into the SQL text, so it must be a plain table name.
        Dim tblName As String
        '<FY12>
        Dim rowIndex As Integer = -1
        '<<Notes – Additional disclosures on balance sheet- GrossValueOfTransactionAsPerAS18>>
        tblName = "AdditionalDetailsBalanceSheet"
        ' CompanyID and ReportType are concatenated into the text as numbers, while FY goes in as
        ' a parameter. Only the first row returned is used.
        StrSql = "Select ElementName,CYAmount,PYAmount From [" & tblName & "] " & _
                 " Where CompanyID =" & intCompanyID.ToString & " And FY =@FY And ReportType = " & intNatureOfReport.ToString & _
                 " And ElementName='GrossValueOfTransactionAsPerAS18' "
        CmdSchedule = New SqlClient.SqlCommand(StrSql, cnDraleTix)
        ' The If operator turns a Nothing strFY into an empty string, so the query then matches
        ' only rows whose FY is empty rather than failing for want of a value.
        CmdSchedule.Parameters.AddWithValue("@FY", If(strFY, ""))
        reader = CmdSchedule.ExecuteReader
        '<<Notes – Additional disclosures on balance sheet- GrossValueOfTransactionAsPerAS18>>
        If reader.Read = True Then
            ' rowIndex goes from -1 to 0, so this element always lands in the first grid row.
            rowIndex = rowIndex + 1
            Me.sprReport_Sheet1.Cells(rowIndex, 0).Text = reader.Item("ElementName").ToString.Trim
            ' Column 1 is the key the double-click handler compares against, so this text must
            ' match that handler's literal exactly.
            Me.sprReport_Sheet1.Cells(rowIndex, 1).Text = "AdditionalDisclosuresOnBalanceSheet"
            Me.sprReport_Sheet1.Cells(rowIndex, 2).Text = "[200700] Notes - Additional disclosures on balance sheet"
            Me.sprReport_Sheet1.Cells(rowIndex, 3).Text = reader.Item("CYAmount").ToString.Trim
            Me.sprReport_Sheet1.Cells(rowIndex, 4).Text = reader.Item("PYAmount").ToString.Trim
        Else
            ' The fallback writes the same row with the literal name and blank amounts, so the
            ' position of each element in the grid never depends on what the database holds.
            rowIndex = rowIndex + 1
            Me.sprReport_Sheet1.Cells(rowIndex, 0).Text = "GrossValueOfTransactionAsPerAS18"
            Me.sprReport_Sheet1.Cells(rowIndex, 1).Text = "AdditionalDisclosuresOnBalanceSheet"
            Me.sprReport_Sheet1.Cells(rowIndex, 2).Text = "[200700] Notes - Additional disclosures on balance sheet"
            Me.sprReport_Sheet1.Cells(rowIndex, 3).Text = ""
            Me.sprReport_Sheet1.Cells(rowIndex, 4).Text = ""

        End If
        ' The reader must be closed before the next command runs on cnDraleTix, because a connection
        ' without multiple active result sets allows only one open reader.
        reader.Close()

        'SubPage:CC-P
        'ElementName:CostInformationTechnology,CostReimbursableExpenses,CostSoftware,CostHardware,CostCommunicationConnectivity,WriteOffAssetsLiabilities
            '<<Notes– Subclassification and notes on income and expenses-Other Income&Expenses>>
        tblName = "NotesSubclassificationAndNotesOnIncomeAndExpensesFY12"
        ' One query fetches all six elements at once. Each element is then looked up by name
        ' below, so the grid order follows the code, not the order in which the database returns
        ' rows.
        StrSql = "Select ElementName,CYAmount,PYAmount From [" & tblName & "] " & _
                " Where CompanyID =" & intCompanyID.ToString & " And FY =@FY And ReportType = " & intNatureOfReport.ToString & _
                " And ElementName IN ('CostInformationTechnology','CostReimbursableExpenses','CostSoftware','CostHardware','CostCommunicationConnectivity','WriteOffAssetsLiabilities') "
        Dim da As New SqlClient.SqlDataAdapter
        Dim Ds As New DataSet
        Dim DtSubclassification As New DataTable
        ' The adapter runs on the same connection, which is possible only because the first reader
        ' was closed above.
        da = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        da.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        ' The result lands in the table named "Subclassification", which the next line reads back
        ' from the DataSet.
        da.Fill(Ds, "Subclassification")
        DtSubclassification = Ds.Tables("Subclassification")
        Dim drSubclassification As DataRow
            '<<Notes – Subclassification and notes on income and expenses>>
        '<CostInformationTechnology>
        If DtSubclassification.Select("ElementName='CostInformationTechnology'").Length > 0 Then
            ' If the table held two rows for the same element, only the first match from Select
            ' would be shown.
            drSubclassification = DtSubclassification.Select("ElementName='CostInformationTechnology'")(0)
            rowIndex = rowIndex + 1
            ' The grid grows so that one spare row always follows the current one. For example,
            ' with RowCount 3 and rowIndex 2, the test 2 >= 2 is true and RowCount becomes 4: row
            ' 2 is written and row 3 stays blank. If RowCount is already larger, nothing changes.
            If rowIndex >= Me.sprReport_Sheet1.RowCount - 1 Then Me.sprReport_Sheet1.RowCount = Me.sprReport_Sheet1.RowCount + 1
            Me.sprReport_Sheet1.Cells(rowIndex, 0).Text = drSubclassification.Item("ElementName").ToString.Trim
            ' Same section key for all six cost elements, so double-clicking any of them opens the
            ' same income and expense form.
            Me.sprReport_Sheet1.Cells(rowIndex, 1).Text = "SubclassificationAndNotesOnIncomeAndExpenses"
            Me.sprReport_Sheet1.Cells(rowIndex, 2).Text = "[300500] Notes - Subclassification and notes on income and expenses"
            Me.sprReport_Sheet1.Cells(rowIndex, 3).Text = drSubclassification.Item("CYAmount").ToString.Trim
            Me.sprReport_Sheet1.Cells(rowIndex, 4).Text = drSubclassification.Item("PYAmount").ToString.Trim
        Else
            ' With no stored row, the element still occupies its slot, here row 1.
            rowIndex = rowIndex + 1
            If rowIndex >= Me.sprReport_Sheet1.RowCount - 1 Then Me.sprReport_Sheet1.RowCount = Me.sprReport_Sheet1.RowCount + 1
            Me.sprReport_Sheet1.Cells(rowIndex, 0).Text = "CostInformationTechnology"
            Me.sprReport_Sheet1.Cells(rowIndex, 1).Text = "SubclassificationAndNotesOnIncomeAndExpenses"
            Me.sprReport_Sheet1.Cells(rowIndex, 2).Text = "[300500] Notes - Subclassification and notes on income and expenses"
            Me.sprReport_Sheet1.Cells(rowIndex, 3).Text = ""
            Me.sprReport_Sheet1.Cells(rowIndex, 4).Text = ""
        End If
        '<CostReimbursableExpenses>
        If DtSubclassification.Select("ElementName='CostReimbursableExpenses'").Length > 0 Then
            ' Same pattern as the previous element; rowIndex becomes 2 here in either branch.
            drSubclassification = DtSubclassification.Select("ElementName='CostReimbursableExpenses'")(0)
            rowIndex = rowIndex + 1
            If rowIndex >= Me.sprReport_Sheet1.RowCount - 1 Then Me.sprReport_Sheet1.RowCount = Me.sprReport_Sheet1.RowCount + 1
            Me.sprReport_Sheet1.Cells(rowIndex, 0).Text = drSubclassification.Item("ElementName").ToString.Trim
            Me.sprReport_Sheet1.Cells(rowIndex, 1).Text = "SubclassificationAndNotesOnIncomeAndExpenses"
            Me.sprReport_Sheet1.Cells(rowIndex, 2).Text = "[300500] Notes - Subclassification and notes on income and expenses"
            Me.sprReport_Sheet1.Cells(rowIndex, 3).Text = drSubclassification.Item("CYAmount").ToString.Trim
            Me.sprReport_Sheet1.Cells(rowIndex, 4).Text = drSubclassification.Item("PYAmount").ToString.Trim
        Else
            rowIndex = rowIndex + 1
            If rowIndex >= Me.sprReport_Sheet1.RowCount - 1 Then Me.sprReport_Sheet1.RowCount = Me.sprReport_Sheet1.RowCount + 1
            Me.sprReport_Sheet1.Cells(rowIndex, 0).Text = "CostReimbursableExpenses"
            Me.sprReport_Sheet1.Cells(rowIndex, 1).Text = "SubclassificationAndNotesOnIncomeAndExpenses"
            Me.sprReport_Sheet1.Cells(rowIndex, 2).Text = "[300500] Notes - Subclassification and notes on income and expenses"
            Me.sprReport_Sheet1.Cells(rowIndex, 3).Text = ""
            Me.sprReport_Sheet1.Cells(rowIndex, 4).Text = ""
        End If
        '<CostSoftware>
        If DtSubclassification.Select("ElementName='CostSoftware'").Length > 0 Then
            ' rowIndex becomes 3 here in either branch.
            drSubclassification = DtSubclassification.Select("ElementName='CostSoftware'")(0)
            rowIndex = rowIndex + 1
            If rowIndex >= Me.sprReport_Sheet1.RowCount - 1 Then Me.sprReport_Sheet1.RowCount = Me.sprReport_Sheet1.RowCount + 1
            Me.sprReport_Sheet1.Cells(rowIndex, 0).Text = drSubclassification.Item("ElementName").ToString.Trim
            Me.sprReport_Sheet1.Cells(rowIndex, 1).Text = "SubclassificationAndNotesOnIncomeAndExpenses"
            Me.sprReport_Sheet1.Cells(rowIndex, 2).Text = "[300500] Notes - Subclassification and notes on income and expenses"
            Me.sprReport_Sheet1.Cells(rowIndex, 3).Text = drSubclassification.Item("CYAmount").ToString.Trim
            Me.sprReport_Sheet1.Cells(rowIndex, 4).Text = drSubclassification.Item("PYAmount").ToString.Trim
        Else
            rowIndex = rowIndex + 1
            If rowIndex >= Me.sprReport_Sheet1.RowCount - 1 Then Me.sprReport_Sheet1.RowCount = Me.sprReport_Sheet1.RowCount + 1
            Me.sprReport_Sheet1.Cells(rowIndex, 0).Text = "CostSoftware"
            Me.sprReport_Sheet1.Cells(rowIndex, 1).Text = "SubclassificationAndNotesOnIncomeAndExpenses"
            Me.sprReport_Sheet1.Cells(rowIndex, 2).Text = "[300500] Notes - Subclassification and notes on income and expenses"
            Me.sprReport_Sheet1.Cells(rowIndex, 3).Text = ""
            Me.sprReport_Sheet1.Cells(rowIndex, 4).Text = ""
        End If
        '<CostHardware>
        If DtSubclassification.Select("ElementName='CostHardware'").Length > 0 Then
            ' rowIndex becomes 4 here in either branch.
            drSubclassification = DtSubclassification.Select("ElementName='CostHardware'")(0)
            rowIndex = rowIndex + 1
            If rowIndex >= Me.sprReport_Sheet1.RowCount - 1 Then Me.sprReport_Sheet1.RowCount = Me.sprReport_Sheet1.RowCount + 1
            Me.sprReport_Sheet1.Cells(rowIndex, 0).Text = drSubclassification.Item("ElementName").ToString.Trim
            Me.sprReport_Sheet1.Cells(rowIndex, 1).Text = "SubclassificationAndNotesOnIncomeAndExpenses"
            Me.sprReport_Sheet1.Cells(rowIndex, 2).Text = "[300500] Notes - Subclassification and notes on income and expenses"
            Me.sprReport_Sheet1.Cells(rowIndex, 3).Text = drSubclassification.Item("CYAmount").ToString.Trim
            Me.sprReport_Sheet1.Cells(rowIndex, 4).Text = drSubclassification.Item("PYAmount").ToString.Trim
        Else
            rowIndex = rowIndex + 1
            If rowIndex >= Me.sprReport_Sheet1.RowCount - 1 Then Me.sprReport_Sheet1.RowCount = Me.sprReport_Sheet1.RowCount + 1
            Me.sprReport_Sheet1.Cells(rowIndex, 0).Text = "CostHardware"
            Me.sprReport_Sheet1.Cells(rowIndex, 1).Text = "SubclassificationAndNotesOnIncomeAndExpenses"
            Me.sprReport_Sheet1.Cells(rowIndex, 2).Text = "[300500] Notes - Subclassification and notes on income and expenses"
            Me.sprReport_Sheet1.Cells(rowIndex, 3).Text = ""
            Me.sprReport_Sheet1.Cells(rowIndex, 4).Text = ""
        End If
        '<CostCommunicationConnectivity>
        If DtSubclassification.Select("ElementName='CostCommunicationConnectivity'").Length > 0 Then
            ' rowIndex becomes 5 here in either branch.
            drSubclassification = DtSubclassification.Select("ElementName='CostCommunicationConnectivity'")(0)
            rowIndex = rowIndex + 1
            If rowIndex >= Me.sprReport_Sheet1.RowCount - 1 Then Me.sprReport_Sheet1.RowCount = Me.sprReport_Sheet1.RowCount + 1
            Me.sprReport_Sheet1.Cells(rowIndex, 0).Text = drSubclassification.Item("ElementName").ToString.Trim
            Me.sprReport_Sheet1.Cells(rowIndex, 1).Text = "SubclassificationAndNotesOnIncomeAndExpenses"
            Me.sprReport_Sheet1.Cells(rowIndex, 2).Text = "[300500] Notes - Subclassification and notes on income and expenses"
            Me.sprReport_Sheet1.Cells(rowIndex, 3).Text = drSubclassification.Item("CYAmount").ToString.Trim
            Me.sprReport_Sheet1.Cells(rowIndex, 4).Text = drSubclassification.Item("PYAmount").ToString.Trim
        Else
            rowIndex = rowIndex + 1
            If rowIndex >= Me.sprReport_Sheet1.RowCount - 1 Then Me.sprReport_Sheet1.RowCount = Me.sprReport_Sheet1.RowCount + 1
            Me.sprReport_Sheet1.Cells(rowIndex, 0).Text = "CostCommunicationConnectivity"
            Me.sprReport_Sheet1.Cells(rowIndex, 1).Text = "SubclassificationAndNotesOnIncomeAndExpenses"
            Me.sprReport_Sheet1.Cells(rowIndex, 2).Text = "[300500] Notes - Subclassification and notes on income and expenses"
            Me.sprReport_Sheet1.Cells(rowIndex, 3).Text = ""
            Me.sprReport_Sheet1.Cells(rowIndex, 4).Text = ""
        End If
        '<WriteOffAssetsLiabilities>
        If DtSubclassification.Select("ElementName='WriteOffAssetsLiabilities'").Length > 0 Then
            ' The last of the six; rowIndex becomes 6 in either branch.
            drSubclassification = DtSubclassification.Select("ElementName='WriteOffAssetsLiabilities'")(0)
            rowIndex = rowIndex + 1
            If rowIndex >= Me.sprReport_Sheet1.RowCount - 1 Then Me.sprReport_Sheet1.RowCount = Me.sprReport_Sheet1.RowCount + 1
            Me.sprReport_Sheet1.Cells(rowIndex, 0).Text = drSubclassification.Item("ElementName").ToString.Trim
            Me.sprReport_Sheet1.Cells(rowIndex, 1).Text = "SubclassificationAndNotesOnIncomeAndExpenses"
            Me.sprReport_Sheet1.Cells(rowIndex, 2).Text = "[300500] Notes - Subclassification and notes on income and expenses"
            Me.sprReport_Sheet1.Cells(rowIndex, 3).Text = drSubclassification.Item("CYAmount").ToString.Trim
            Me.sprReport_Sheet1.Cells(rowIndex, 4).Text = drSubclassification.Item("PYAmount").ToString.Trim
        Else
            rowIndex = rowIndex + 1
            If rowIndex >= Me.sprReport_Sheet1.RowCount - 1 Then Me.sprReport_Sheet1.RowCount = Me.sprReport_Sheet1.RowCount + 1
            Me.sprReport_Sheet1.Cells(rowIndex, 0).Text = "WriteOffAssetsLiabilities"
            Me.sprReport_Sheet1.Cells(rowIndex, 1).Text = "SubclassificationAndNotesOnIncomeAndExpenses"
            Me.sprReport_Sheet1.Cells(rowIndex, 2).Text = "[300500] Notes - Subclassification and notes on income and expenses"
            Me.sprReport_Sheet1.Cells(rowIndex, 3).Text = ""
            Me.sprReport_Sheet1.Cells(rowIndex, 4).Text = ""
        End If

        'SubPage:PQ-PL
        'ElementName:OtherAccruedExpenses
            '<<Notes– Subclassification and notes on liabilities and assets-Other current liabilities>>
        tblName = "NotesSubclassificationFY12"
        ' The third table is read the same way as the first: one element, first row only.
        StrSql = "Select ElementName,CYAmount,PYAmount From [" & tblName & "] " & _
                 " Where CompanyID =" & intCompanyID.ToString & " And FY =@FY And ReportType = " & intNatureOfReport.ToString & _
                 " And ElementName='OtherAccruedExpenses' "
        ' A fresh command on the same connection; the adapter's Fill has already finished, so no
        ' reader is open at this point.
        CmdSchedule = New SqlClient.SqlCommand(StrSql, cnDraleTix)
        CmdSchedule.Parameters.AddWithValue("@FY", If(strFY, ""))
        reader = CmdSchedule.ExecuteReader
            '<<Notes – Subclassification and notes on liabilities and assets-Other current liabilities - OtherAccruedExpenses>>
        If reader.Read = True Then
            ' This element takes row 7, the last one written.
            rowIndex = rowIndex + 1
            If rowIndex >= Me.sprReport_Sheet1.RowCount - 1 Then Me.sprReport_Sheet1.RowCount = Me.sprReport_Sheet1.RowCount + 1
            Me.sprReport_Sheet1.Cells(rowIndex, 0).Text = reader.Item("ElementName").ToString.Trim
            ' This key routes double-clicks to the liabilities and assets form.
            Me.sprReport_Sheet1.Cells(rowIndex, 1).Text = "SubclassificationAndNotesOnLiabilitiesAndAssets"
            Me.sprReport_Sheet1.Cells(rowIndex, 2).Text = "[200600] Notes - Subclassification and notes on liabilities and assets"
            Me.sprReport_Sheet1.Cells(rowIndex, 3).Text = reader.Item("CYAmount").ToString.Trim
            Me.sprReport_Sheet1.Cells(rowIndex, 4).Text = reader.Item("PYAmount").ToString.Trim
        Else
            rowIndex = rowIndex + 1
            If rowIndex >= Me.sprReport_Sheet1.RowCount - 1 Then Me.sprReport_Sheet1.RowCount = Me.sprReport_Sheet1.RowCount + 1
            Me.sprReport_Sheet1.Cells(rowIndex, 0).Text = "OtherAccruedExpenses"
            Me.sprReport_Sheet1.Cells(rowIndex, 1).Text = "SubclassificationAndNotesOnLiabilitiesAndAssets"
            Me.sprReport_Sheet1.Cells(rowIndex, 2).Text = "[200600] Notes - Subclassification and notes on liabilities and assets"
            Me.sprReport_Sheet1.Cells(rowIndex, 3).Text = ""
            Me.sprReport_Sheet1.Cells(rowIndex, 4).Text = ""

        End If
        ' Closed on the normal path so the connection is free for later commands elsewhere.
        reader.Close()
        
' The error handler resumes here, so the method returns after the message instead of running on.
L0:
        Exit Sub
L1:
        ' Err.Description carries the text of whichever step failed, for example a missing table
        ' or a closed connection.
        MsgBox("Error at frmDeletedElementTaxonomy2016 - LoadElement " & Err.Description)
        Resume L0
    End Sub

    ''' <summary>
    ''' Setting MdiParent makes this form open as a child window inside frmMainForm.
    ''' </summary>
    Sub New()
        InitializeComponent()
        Me.MdiParent = frmMainForm
    End Sub

    ''' <summary>
    ''' Only column 1 reacts. The cell text is compared exactly, so rows with other text, including
    ''' the spare blank row, do nothing. Each match shows the default instance of the target form
    ''' and brings it to the front, and no row data is passed to it.
    ''' </summary>
    Private Sub sprReport_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprReport.CellDoubleClick
        If e.Column = 1 Then
            ' Matches all six cost elements written from the income and expenses table.
            If Me.sprReport_Sheet1.Cells(e.Row, 1).Text = "SubclassificationAndNotesOnIncomeAndExpenses" Then ''"SubPage:CC-P","ElementName:CostInformationTechnology,CostReimbursableExpenses,CostSoftware,CostHardware,CostCommunicationConnectivity,WriteOffAssetsLiabilities"
                frmNotesSubClassificationIncomeExpense.Show()
                frmNotesSubClassificationIncomeExpense.BringToFront()
            ElseIf Me.sprReport_Sheet1.Cells(e.Row, 1).Text = "AdditionalDisclosuresOnBalanceSheet" Then ''"SubPage:GM-CF","ElementName:GrossValueOfTransactionAsPerAS18"
                ' Matches only row 0, the single balance sheet element.
                frmAddtInfoRegToBalSht.Show()
                frmAddtInfoRegToBalSht.BringToFront()
            ElseIf Me.sprReport_Sheet1.Cells(e.Row, 1).Text = "SubclassificationAndNotesOnLiabilitiesAndAssets" Then ''"SubPage:PQ-PL", "OtherAccruedExpenses"
                ' Matches only row 7.
                frmNotesSubclassification.Show()
                frmNotesSubclassification.BringToFront()
            End If
        End If

    End Sub

    Private Sub btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Close.Click
        ' Closing the form discards the grid; opening it again reloads from the database.
        Me.Close()
    End Sub

    Private Sub btn_ExportToExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_ExportToExcel.Click
        ' Any failure jumps to the handler, so the closing message appears only when the file
        ' was written.
        On Error GoTo L1
        ' The export works on the grid's active sheet, which holds the rows LoadElement wrote.
        Dim objSpread As FarPoint.Win.Spread.FpSpread
        objSpread = sprReport
        Dim lstrFilePath, lstrFileName As String
        Dim SaveFile As New SaveFileDialog()
        SaveFile.Filter = "Microsoft Excel Files (*.xls)|*.xls"
        SaveFile.FilterIndex = 1
        ' Cancel leaves the disk untouched and shows no message.
        If SaveFile.ShowDialog() = DialogResult.Cancel Then Exit Sub
        lstrFilePath = SaveFile.FileName
        ' The folder comes from the dialog's full path, and only the base name is kept here, so
        ' .xls is appended again below whatever extension the user typed.
        If Trim(lstrFilePath) <> "" Then
            lstrFileName = My.Computer.FileSystem.GetName(lstrFilePath)
            ' Only the last extension is dropped. For example, "Report.2016.xls" becomes
            ' "Report.2016", so the file is written as Report.2016.xls in the chosen folder.
            lstrFileName = System.IO.Path.GetFileNameWithoutExtension(lstrFileName)
        Else
            ' With a blank path the base name is blank too, and the later file operations would
            ' use a name made only of the extension.
            lstrFileName = lstrFilePath
        End If
        ' Any earlier .xls with the same name is removed first, because Rename raises an error
        ' when the target already exists.
        If System.IO.File.Exists(My.Computer.FileSystem.GetParentPath(SaveFile.FileName) & "\" & lstrFileName & ".xls") Then
            System.IO.File.Delete(My.Computer.FileSystem.GetParentPath(SaveFile.FileName) & "\" & lstrFileName & ".xls")
        End If
        ' The row header is hidden so it is left out of the saved HTML. It stays hidden on screen
        ' after the export as well.
        objSpread.ActiveSheet.RowHeader.Visible = False
        ' The sheet is written as HTML next to the chosen file, using the same base name with an
        ' .html extension.
        objSpread.ActiveSheet.SaveHtml(My.Computer.FileSystem.GetParentPath(SaveFile.FileName) & "\" & lstrFileName & ".html")
        ' Renaming the HTML file to .xls lets Excel open the exported table, even though the
        ' content is still HTML rather than a native workbook.
        Rename(My.Computer.FileSystem.GetParentPath(SaveFile.FileName) & "\" & lstrFileName & ".html", My.Computer.FileSystem.GetParentPath(SaveFile.FileName) & "\" & lstrFileName & ".xls")
        ' The message shows the final .xls path, built the same way as in the Rename call.
        MsgBox("Report Successfully exported on " & My.Computer.FileSystem.GetParentPath(SaveFile.FileName) & "\" & lstrFileName & ".xls", MsgBoxStyle.Information)
        Exit Sub
L1:
        ' Reached on any failure after the dialog. The row header stays hidden if the failure came
        ' after it was turned off, and an .html file may remain if the rename step failed.
        MsgBox("Error at frmDeletedElementTaxonomy2016 - ExportToExcel " & Err.Description)

    End Sub

End Class
