Imports System.Data.SqlClient

''' <summary>
''' Controls, layout and disposal are set up in the designer-generated partial class.
''' </summary>
Public Class frmCompanyIndex

    ' CompanyID of the company shown in the company info group; 0 while a new company is entered.
    Dim intShownCompanyID As Integer
    Dim blnFormLoading As Boolean
    ' The table columns that the Director Details and Principal Product & Services grids show, in order.
    Dim strDirectorColumns() As String = {"DIN", "FirstName", "MiddleName", "LastName", "FullName", "Designation", "DOB", "Qualification"}
    Dim strProductColumns() As String = {"ITCNumberOfProduct", "DescriptionOfProductOrServices", "UnitOfMeasurementOfPrincipalProductOrServices", "TurnoverOfPrincipalProductOrServices", "QuantityOfPrincipalProductOrServices"}

    Public Sub New()
        InitializeComponent()
        Me.MdiParent = frmMainForm
    End Sub

    Private Sub frmCompanyIndex_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo ErrLabel
        ' While this flag is set, the year combo's SelectedIndexChanged handler returns at once,
        ' so setting its text at 226 does not reload a company before the form is ready.
        blnFormLoading = True
        Me.BackColor = Color.FromArgb(intRed, intGreen, intBlue)
        ' The license year is added if it is missing, so that setting the combo's text to it at
        ' 226 always finds a matching item.
        If Not cboFinancialYear.Items.Contains(LicenseCheckFY) Then cboFinancialYear.Items.Add(LicenseCheckFY)
        cboFinancialYear.Text = LicenseCheckFY
        cboSearchBy.SelectedIndex = 0
        lblDataImporting.Visible = False
        blnFormLoading = False
        ' LoadCompanyList runs first because it reopens cnDraleTix when it is closed or broken.
        ' LoadDirectorAndProducts and LoadTaxonomy then use the connection as it is. An error in
        ' any of the three is caught by this handler, logged, and the rest of the load is skipped.
        Call LoadCompanyList("")
        ' CompanyID 0 is passed because no company is shown yet, and the grids are emptied to
        ' match.
        Call LoadDirectorAndProducts(0)
        Call LoadTaxonomy()
        Exit Sub
ErrLabel:
        ' Errors are only logged, so the form still opens with whatever had been filled before the
        ' failure.
        Call LogError(Err.Description, "frmCompanyIndex_Load")
    End Sub

    ''' <summary>
    ''' Fills the taxonomy tables that LoadRule, LoadLabelDefination, the imports and the schedules' mandatory
    ''' marks look elements up in.
    ''' </summary>
    Private Sub LoadTaxonomy()
        ' The shared tables stay filled for the rest of the session, so a second load of this form
        ' skips the queries. The columns of dtBusinessRule are used as the sign that the fill has
        ' already run.
        If dtBusinessRule.Columns.Count > 0 Then Exit Sub
        daBusinessRule = New SqlDataAdapter("Select * From [BusinessRule2016]", cnDraleTix)
        daBusinessRule.Fill(dtBusinessRule)
        daBusinessRuleCost = New SqlDataAdapter("Select * From [Cost - BusinessRuleFY15]", cnDraleTix)
        daBusinessRuleCost.Fill(dtBusinessRuleCost)
        daTaxonomy = New SqlDataAdapter("Select * From [Taxonomy-2016]", cnDraleTix)
        daTaxonomy.Fill(dtTaxonomy)
        daTaxonomyCost = New SqlDataAdapter("Select * From [Cost - Taxonomy-FY15]", cnDraleTix)
        daTaxonomyCost.Fill(dtTaxonomyCost)
        daLabelDefination = New SqlDataAdapter("Select * From [Label Defination2016]", cnDraleTix)
        daLabelDefination.Fill(dtLabelDefination)
        daLabelDefinationCost = New SqlDataAdapter("Select * From [Cost - Label DefinationFY15]", cnDraleTix)
        daLabelDefinationCost.Fill(dtLabelDefinationCost)
        Call LoadMandatoryElement()
        Call LoadMandatoryElementCost()
    End Sub

    ''' <summary>
    ''' Fills the company list, optionally only the companies whose searched column starts with the text.
    ''' A user other than ADMIN sees only the companies User Management permitted.
    ''' </summary>
    Private Sub LoadCompanyList(ByVal strSearchText As String)
        ' CompanyName is the default for any search option other than the two named below,
        ' including the option selected at 227.
        Dim strColumn As String = "CompanyName"
        Select Case cboSearchBy.Text
            Case "Corporate ID"
                strColumn = "CorporateID"
            Case "PAN"
                strColumn = "PAN"
        End Select
        ' A new connection replaces one that is closed or broken. A connection in any other state
        ' is used as it is.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        ' strColumn comes only from the fixed names above, so just the search text goes in as a
        ' parameter. The Like with a trailing '%' matches prefixes: "AB" finds "ABC Ltd". An empty
        ' text matches every non-null value.
        StrSql = "Select CompanyID,CompanyName From [CompanyInfo] Where " & strColumn & " Like @SearchText + '%'"
        ' Upper on the table side and UCase on the parameter make the user ID match regardless of
        ' case. Only permission rows with Permission = 1 let a company through.
        If Not blnAdminLevel Then StrSql = StrSql & " And CompanyID In (Select CompanyID From [User Permissions] Where Upper(UserID) = @UserID And Permission = 1)"
        Dim da As New SqlDataAdapter(StrSql & " Order By CompanyName", cnDraleTix)
        da.SelectCommand.Parameters.AddWithValue("@SearchText", strSearchText)
        ' @UserID is always added; the query reads it only when the permission filter above was
        ' appended.
        da.SelectCommand.Parameters.AddWithValue("@UserID", UCase(strLoginUserName))
        Dim dt As New DataTable
        da.Fill(dt)
        lstCompanyList.Items.Clear()
        For Each dr As DataRow In dt.Rows
            Dim itm As New ListViewItem(dr("CompanyName").ToString)
            ' The item's Tag keeps the CompanyID. The selection handler and SaveCompanyInfo read
            ' it back to find the company.
            itm.Tag = CInt(dr("CompanyID"))
            lstCompanyList.Items.Add(itm)
        Next
        ' The total is taken only from an unfiltered list, so a search never changes
        ' intTotalCompany. It counts only the companies this user may see.
        If strSearchText = "" Then intTotalCompany = dt.Rows.Count
    End Sub

    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        On Error GoTo ErrLabel
        Call LoadCompanyList(Trim(txtSearchText.Text))
        Exit Sub
ErrLabel:
        Call LogError(Err.Description, "frmCompanyIndex_btnFind_Click")
    End Sub

    Private Sub lstCompanyList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstCompanyList.SelectedIndexChanged
        ' The event also fires when the selection is cleared, for example by btnCancel_Click. It
        ' then has no item and nothing is reloaded.
        If lstCompanyList.SelectedItems.Count = 0 Then Exit Sub
        Call SelectCompany(CInt(lstCompanyList.SelectedItems(0).Tag))
    End Sub

    Private Sub cboFinancialYear_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboFinancialYear.SelectedIndexChanged
        ' Changing the year reloads the shown company for that year. It is skipped during form
        ' load and while no company is shown (ID 0).
        If blnFormLoading Or intShownCompanyID = 0 Then Exit Sub
        Call SelectCompany(intShownCompanyID)
    End Sub

    ''' <summary>
    ''' Shows the company and its document info for the chosen year, makes it the current company
    ''' (intCompanyID, strFY, strPreviousYear, intNatureOfReport) and opens the main menu.
    ''' </summary>
    Private Sub SelectCompany(ByVal CompanyID As Integer)
        On Error GoTo ErrLabel
        Dim da As SqlDataAdapter
        Dim dt As New DataTable
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        StrSql = "Select * From [CompanyInfo] Where CompanyID = @CompanyID"
        da = New SqlDataAdapter(StrSql, cnDraleTix)
        da.SelectCommand.Parameters.AddWithValue("@CompanyID", CompanyID)
        da.Fill(dt)
        ' An unknown ID leaves the form and the current company unchanged.
        If dt.Rows.Count = 0 Then Exit Sub
        With dt.Rows(0)
            ' ToString turns a DBNull column into "", so missing values blank the controls instead
            ' of failing.
            txtCompanyName.Text = .Item("CompanyName").ToString
            txtCorporateID.Text = .Item("CorporateID").ToString
            txtPAN.Text = .Item("PAN").ToString
            txtAddress.Text = .Item("CompanyAddrress").ToString
            txtCity.Text = .Item("City").ToString
            cboState.Text = .Item("CompanyState").ToString
            txtPIN.Text = .Item("Pincode").ToString
            txtTypeOfIndustry.Text = .Item("TypeOfIndustry").ToString
            mskDateOfIncorporation.Text = .Item("DateOfIncorporation").ToString
            txtEFileID.Text = .Item("EfilingID").ToString
            txtPassword.Text = .Item("EfilingPassword").ToString
            cboCompanyType.Text = .Item("CompanyType").ToString
            txtEmail.Text = .Item("EmailID").ToString
            mskRegistrationDate.Text = .Item("RegistrationDate").ToString
            txtCategorySubCategory.Text = .Item("CategorySubCategory").ToString
        End With

        strFY = cboFinancialYear.Text
        ' The previous year is built from the first four characters of the chosen year. For
        ' "2016-2017", Left gives "2016", Val minus 1 gives 2015, and the result is "2015-2016".
        strPreviousYear = (Val(Strings.Left(strFY, 4)) - 1).ToString & "-" & Strings.Left(strFY, 4)
        dt = New DataTable
        StrSql = "Select * From [Company Document Info] Where CompanyID = @CompanyID And FY = @FY"
        da = New SqlDataAdapter(StrSql, cnDraleTix)
        da.SelectCommand.Parameters.AddWithValue("@CompanyID", CompanyID)
        ' If(strFY, "") sends "" when strFY is Nothing, so the parameter always has a value.
        da.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        da.Fill(dt)
        If dt.Rows.Count > 0 Then
            With dt.Rows(0)
                cboNatureOfReport.Text = .Item("NatureOfReport").ToString
                txtPeriodCovered.Text = .Item("PeriodCovered").ToString
                txtPeriodCoveredPY.Text = .Item("PeriodCoveredPY").ToString
                mskStartDate.Text = .Item("PeriodFrom").ToString
                mskStartDatePY.Text = .Item("PeriodFromPY").ToString
                mskEndDate.Text = .Item("PeriodTo").ToString
                mskEndDatePY.Text = .Item("PeriodToPY").ToString
                mskDateOfBoardMeeting.Text = .Item("DateOfBoardMeeting").ToString
                txtCurrency.Text = .Item("PresentationCurrency").ToString
                cboLevelOfRounding.Text = .Item("LevelOfRounding").ToString
                cboCashFlowStatement.Text = .Item("TypeOfCashFlow").ToString
                mskRegMemClosedFrom.Text = .Item("RegMemberClosedFrom").ToString
                mskRegMemClosedTo.Text = .Item("RegMemberColsedTo").ToString
                txtDisclosureWebLink.Text = .Item("DisclosureWebLink").ToString
                txtNameOfRegistrar.Text = .Item("NameOfRegistrar").ToString
                txtAddressOfRegistrar.Text = .Item("AddressOfRegistrar").ToString
                cboMaintainBookOnline.Text = .Item("WhetherCompanyIsMaintainingBooksOfAccountAndOtherRelevantBooksAndPapersInElectronicForm").ToString
                txtNoOfEmployee.Text = .Item("NumberOfEmployeesInTheCompanyAtTheEndOfTheFinancialYear").ToString
                cboPublishedSustainabilityReport.Text = .Item("WhetherCompanyHasPublishedSustainabilityReportForTheFinancialYear").ToString
                ' A stored Boolean reads back as "True" or "False". Only "True" checks the box, so
                ' a null value leaves it unchecked.
                chkDirector.Checked = .Item("SignatoryDirector").ToString = "True"
                chkManager.Checked = .Item("SignatoryManager").ToString = "True"
                chkCS.Checked = .Item("SignatoryCS").ToString = "True"
                chkCFO.Checked = .Item("SignatoryCFO").ToString = "True"
                mskDateOfSigningBalanceSheet.Text = .Item("DateOfSigningBalanceSheet").ToString
            End With
        Else
            ' Without document info for this year, the year's fields are blanked instead of
            ' keeping the previous company's or year's values.
            Call ClearDocumentInfo()
        End If
        Call LoadDirectorAndProducts(CompanyID)

        ' From here on, the shown company is also the current company that the rest of the program
        ' works on.
        intShownCompanyID = CompanyID
        intCompanyID = CompanyID
        ' "Consolidated" (ignoring surrounding spaces) gives report type 1. Any other text,
        ' including blank, gives 0. SaveDirectorAndProducts and SaveCompanyInfo use the same rule.
        intNatureOfReport = IIf(Trim(cboNatureOfReport.Text) = "Consolidated", 1, 0)
        strCompanyLevelsOfRounding = cboLevelOfRounding.Text
        btnAddSave.Enabled = True
        ' The main menu is enabled only once a company has been selected. Deleting the current
        ' company disables it again.
        frmMainForm.MenuStrip1.Enabled = True
        Exit Sub
ErrLabel:
        Call LogError(Err.Description, "frmCompanyIndex_SelectCompany")
    End Sub

    Private Sub ClearDocumentInfo()
        ' The loop reaches only controls placed directly in grpFinancialStatment, and its type
        ' test skips check boxes. The signing date and the signatory boxes are therefore cleared
        ' by name below.
        For Each ctl As Control In grpFinancialStatment.Controls
            If TypeOf ctl Is TextBox Or TypeOf ctl Is MaskedTextBox Or TypeOf ctl Is ComboBox Then ctl.Text = ""
        Next
        mskDateOfSigningBalanceSheet.Text = ""
        chkDirector.Checked = False
        chkManager.Checked = False
        chkCS.Checked = False
        chkCFO.Checked = False
    End Sub

    ''' <summary>
    ''' Shows the company's directors and its principal products for the chosen year in their grids.
    ''' </summary>
    Private Sub LoadDirectorAndProducts(ByVal CompanyID As Integer)
        ' Directors are selected by company alone, so every year shows the same list. Products are
        ' selected by company and the chosen year. With CompanyID 0, both queries are expected to
        ' return no rows.
        Call LoadGrid(sprDirectorDetails_Sheet1, strDirectorColumns, "Director Details", "CompanyID = @CompanyID", CompanyID)
        Call LoadGrid(sprPrincipalProduct_Sheet1, strProductColumns, "Details of Product And ServicesFY12", "CompanyID = @CompanyID And FY = @FY", CompanyID)
    End Sub

    ''' <summary>
    ''' Saves the grids for the shown company: its directors (a director without a full name gets the
    ''' names given), and its principal products for the chosen year and nature of report.
    ''' </summary>
    Private Sub SaveDirectorAndProducts()
        ' The full name is built only when its cell was left blank. First "Ram", a blank middle
        ' name and last "Das" give "Ram  Das". Replace reduces the double space to one and Trim
        ' removes outer spaces, giving "Ram Das".
        Call SaveGrid(sprDirectorDetails_Sheet1, strDirectorColumns, "Director Details", "CompanyID = @CompanyID",
                      Sub(dr) If dr("FullName") = "" Then dr("FullName") = Trim(Replace(dr("FirstName") & " " & dr("MiddleName") & " " & dr("LastName"), "  ", " ")))
        Call SaveGrid(sprPrincipalProduct_Sheet1, strProductColumns, "Details of Product And ServicesFY12", "CompanyID = @CompanyID And FY = @FY",
                      Sub(dr)
                          ' FY and YearDetail both take the chosen year, and ReportType follows
                          ' the same Consolidated rule as SelectCompany.
                          dr("FY") = cboFinancialYear.Text
                          dr("YearDetail") = cboFinancialYear.Text
                          dr("ReportType") = IIf(Trim(cboNatureOfReport.Text) = "Consolidated", 1, 0)
                      End Sub)
    End Sub

    ' A command on the table's rows of the company for the chosen year (@CompanyID, @FY).
    Private Function GridCommand(ByVal strSqlText As String, ByVal CompanyID As Integer) As SqlCommand
        ' The command uses cnDraleTix as it is, so callers must have opened it. @FY is added even
        ' when the Where text does not use it.
        Dim cmd As New SqlCommand(strSqlText, cnDraleTix)
        cmd.Parameters.AddWithValue("@CompanyID", CompanyID)
        cmd.Parameters.AddWithValue("@FY", cboFinancialYear.Text)
        Return cmd
    End Function

    ''' <summary>
    ''' Fills the grid with the table's rows that strWhere selects, one grid column a table column, and
    ''' keeps an empty row below them.
    ''' </summary>
    Private Sub LoadGrid(ByVal Sheet As FarPoint.Win.Spread.SheetView, ByVal strColumns() As String, ByVal strTable As String, ByVal strWhere As String, ByVal CompanyID As Integer)
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter(GridCommand("Select * From [" & strTable & "] Where " & strWhere & " Order By ID", CompanyID))
        da.Fill(dt)
        ' Only cell data is cleared (the last argument is True), so the cells keep their
        ' formatting.
        Sheet.ClearRange(0, 0, Sheet.RowCount, Sheet.ColumnCount, True)
        ' The sheet grows to one row more than the data when it is too short, which leaves an
        ' empty row for a new entry. For example, 5 rows on a 3-row sheet make it 6 rows. A longer
        ' sheet keeps its size.
        If Sheet.RowCount <= dt.Rows.Count Then Sheet.RowCount = dt.Rows.Count + 1
        For intRow As Integer = 0 To dt.Rows.Count - 1
            For intCol As Integer = 0 To strColumns.Length - 1
                ' Grid column intCol shows table column strColumns(intCol), so the arrays at the
                ' top must follow the grid's column order.
                Sheet.Cells(intRow, intCol).Text = dt.Rows(intRow)(strColumns(intCol)).ToString
            Next
        Next
    End Sub

    ''' <summary>
    ''' Replaces the table's rows of the shown company that strWhere selects by the grid's filled rows;
    ''' Complete fills in a row's other columns.
    ''' </summary>
    Private Sub SaveGrid(ByVal Sheet As FarPoint.Win.Spread.SheetView, ByVal strColumns() As String, ByVal strTable As String, ByVal strWhere As String, ByVal Complete As Action(Of DataRow))
        ' The delete runs first, so the select below returns no rows. It only provides the schema,
        ' and every filled grid row is then inserted fresh.
        GridCommand("Delete From [" & strTable & "] Where " & strWhere, intShownCompanyID).ExecuteNonQuery()
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter(GridCommand("Select * From [" & strTable & "] Where " & strWhere, intShownCompanyID))
        da.Fill(dt)
        ' Every sheet row is checked, not only the leading filled ones. A filled row below a blank
        ' row is still saved.
        For intRow As Integer = 0 To Sheet.RowCount - 1
            Dim dr As DataRow = dt.NewRow
            Dim blnFilled As Boolean = False
            For intCol As Integer = 0 To strColumns.Length - 1
                dr(strColumns(intCol)) = Trim(Sheet.Cells(intRow, intCol).Text)
                ' Cells are trimmed first, so a cell holding only spaces does not count as filled.
                If dr(strColumns(intCol)) <> "" Then blnFilled = True
            Next
            If blnFilled Then
                dr("CompanyID") = intShownCompanyID
                ' The CompanyID is set before Complete runs, and the row is added after it, so
                ' Complete can fill the rest of the row before the insert.
                Complete(dr)
                dt.Rows.Add(dr)
            End If
        Next
        ' The command builder derives the INSERT from the adapter's single-table select. Update
        ' then writes the added rows.
        Dim cmdBld As New SqlCommandBuilder(da)
        da.Update(dt)
    End Sub

    Private Sub btnAddSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddSave.Click
        ' This check also covers the case of the button being clicked before
        ' txtCompanyName_TextChanged has disabled it.
        If Trim(txtCompanyName.Text) = "" Then
            MsgBox("Please enter the Company Name.", MsgBoxStyle.Information)
            Exit Sub
        End If
        Call SaveCompanyInfo()
    End Sub

    ''' <summary>
    ''' Saves the shown company (a new row in CompanyInfo when none is shown), its document info and
    ''' signatories for the chosen year, its directors and principal products, then lists and selects it.
    ''' </summary>
    Public Sub SaveCompanyInfo()
        On Error GoTo ErrLabel
        Dim da As SqlDataAdapter
        Dim dt As New DataTable
        Dim dr As DataRow
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        StrSql = "Select * From [CompanyInfo] Where CompanyID = @CompanyID"
        da = New SqlDataAdapter(StrSql, cnDraleTix)
        da.SelectCommand.Parameters.AddWithValue("@CompanyID", intShownCompanyID)
        da.Fill(dt)
        ' An existing row is edited in place and updated. Otherwise a new row is built and added
        ' at 526, so Update inserts it.
        If dt.Rows.Count > 0 Then
            dr = dt.Rows(0)
        Else
            dr = dt.NewRow
        End If
        dr("CompanyName") = Trim(txtCompanyName.Text)
        dr("CorporateID") = Trim(txtCorporateID.Text)
        dr("PAN") = Trim(txtPAN.Text)
        dr("CompanyAddrress") = txtAddress.Text
        dr("City") = txtCity.Text
        dr("CompanyState") = cboState.Text
        dr("Pincode") = txtPIN.Text
        dr("TypeOfIndustry") = txtTypeOfIndustry.Text
        dr("DateOfIncorporation") = mskDateOfIncorporation.Text
        dr("EfilingID") = txtEFileID.Text
        dr("EfilingPassword") = txtPassword.Text
        dr("CompanyType") = cboCompanyType.Text
        dr("EmailID") = txtEmail.Text
        dr("RegistrationDate") = mskRegistrationDate.Text
        dr("CategorySubCategory") = txtCategorySubCategory.Text
        If dt.Rows.Count = 0 Then dt.Rows.Add(dr)
        Dim cmdBld As New SqlCommandBuilder(da)
        da.Update(dt)
        If intShownCompanyID = 0 Then
            ' The new row's ID is looked up by name, taking the highest CompanyID. If companies
            ' with IDs 4 and 9 share the name, 9 is taken.
            StrSql = "Select CompanyID From [CompanyInfo] Where CompanyName = @CompanyName Order By CompanyID Desc"
            Dim cmd As New SqlCommand(StrSql, cnDraleTix)
            cmd.Parameters.AddWithValue("@CompanyName", Trim(txtCompanyName.Text))
            intShownCompanyID = CInt(cmd.ExecuteScalar)
        End If

        Dim strSaveFY As String = cboFinancialYear.Text
        ' Unlike CompanyInfo, the year's document info is replaced: the delete leaves the select
        ' below empty, and one new row is inserted.
        Dim cmdDelete As New SqlCommand("Delete From [Company Document Info] Where CompanyID = @CompanyID And FY = @FY", cnDraleTix)
        cmdDelete.Parameters.AddWithValue("@CompanyID", intShownCompanyID)
        cmdDelete.Parameters.AddWithValue("@FY", strSaveFY)
        cmdDelete.ExecuteNonQuery()
        dt = New DataTable
        StrSql = "Select * From [Company Document Info] Where CompanyID = @CompanyID And FY = @FY"
        da = New SqlDataAdapter(StrSql, cnDraleTix)
        da.SelectCommand.Parameters.AddWithValue("@CompanyID", intShownCompanyID)
        da.SelectCommand.Parameters.AddWithValue("@FY", strSaveFY)
        da.Fill(dt)
        dr = dt.NewRow
        dr("CompanyID") = intShownCompanyID
        dr("FY") = strSaveFY
        dr("NatureOfReport") = cboNatureOfReport.Text
        ' The text of the combo and the derived 1/0 report type are stored side by side.
        dr("ReportType") = IIf(Trim(cboNatureOfReport.Text) = "Consolidated", 1, 0)
        dr("PeriodCovered") = txtPeriodCovered.Text
        dr("PeriodCoveredPY") = txtPeriodCoveredPY.Text
        dr("PeriodFrom") = mskStartDate.Text
        dr("PeriodFromPY") = mskStartDatePY.Text
        dr("PeriodTo") = mskEndDate.Text
        dr("PeriodToPY") = mskEndDatePY.Text
        dr("DateOfBoardMeeting") = mskDateOfBoardMeeting.Text
        dr("PresentationCurrency") = txtCurrency.Text
        dr("LevelOfRounding") = cboLevelOfRounding.Text
        dr("TypeOfCashFlow") = cboCashFlowStatement.Text
        dr("RegMemberClosedFrom") = mskRegMemClosedFrom.Text
        dr("RegMemberColsedTo") = mskRegMemClosedTo.Text
        dr("DisclosureWebLink") = txtDisclosureWebLink.Text
        dr("NameOfRegistrar") = txtNameOfRegistrar.Text
        dr("AddressOfRegistrar") = txtAddressOfRegistrar.Text
        dr("WhetherCompanyIsMaintainingBooksOfAccountAndOtherRelevantBooksAndPapersInElectronicForm") = cboMaintainBookOnline.Text
        dr("NumberOfEmployeesInTheCompanyAtTheEndOfTheFinancialYear") = txtNoOfEmployee.Text
        dr("WhetherCompanyHasPublishedSustainabilityReportForTheFinancialYear") = cboPublishedSustainabilityReport.Text
        ' Booleans are stored here. SelectCompany reads them back by comparing their text with
        ' "True".
        dr("SignatoryDirector") = chkDirector.Checked
        dr("SignatoryManager") = chkManager.Checked
        dr("SignatoryCS") = chkCS.Checked
        dr("SignatoryCFO") = chkCFO.Checked
        dr("DateOfSigningBalanceSheet") = mskDateOfSigningBalanceSheet.Text
        dt.Rows.Add(dr)
        cmdBld = New SqlCommandBuilder(da)
        da.Update(dt)
        ' This must follow the ID lookup at 533, because SaveGrid keys the grid rows by
        ' intShownCompanyID, which a new company only has from that point.
        Call SaveDirectorAndProducts()

        ' Setting Selected raises SelectedIndexChanged, which calls SelectCompany itself. The call
        ' at 585 still shows the saved company if the list's filter leaves it out.
        Dim intSavedCompanyID As Integer = intShownCompanyID
        Call LoadCompanyList("")
        For Each itm As ListViewItem In lstCompanyList.Items
            If CInt(itm.Tag) = intSavedCompanyID Then itm.Selected = True
        Next
        Call SelectCompany(intSavedCompanyID)
        Exit Sub
ErrLabel:
        Call LogError(Err.Description, "frmCompanyIndex_SaveCompanyInfo")
    End Sub

    ''' <summary>
    ''' Clears the company info so that a new company can be entered and added.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        For Each ctl As Control In grpCompanyInfo.Controls
            If TypeOf ctl Is TextBox Or TypeOf ctl Is MaskedTextBox Or TypeOf ctl Is ComboBox Then ctl.Text = ""
        Next
        Call ClearDocumentInfo()
        ' With ID 0, the next save adds a new company and a year change reloads nothing.
        ' intCompanyID is not touched, so the current company stays active for the menu.
        intShownCompanyID = 0
        Call LoadDirectorAndProducts(0)
        ' Clearing the selection raises SelectedIndexChanged, which returns because no item is
        ' selected.
        lstCompanyList.SelectedItems.Clear()
    End Sub

    Private Sub txtCompanyName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCompanyName.TextChanged
        btnAddSave.Enabled = Trim(txtCompanyName.Text) <> ""
    End Sub

    Private Sub ToolStripDeleteCompany_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripDeleteCompany.Click
        On Error GoTo ErrLabel
        ' Without a shown company there is nothing to delete.
        If intShownCompanyID = 0 Then Exit Sub
        If MsgBox("Do you want to delete the company " & txtCompanyName.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        ' The two statements run as one batch. They remove the company's document info for every
        ' year, then its CompanyInfo row.
        StrSql = "Delete From [Company Document Info] Where CompanyID = @CompanyID" & vbNewLine & "Delete From [CompanyInfo] Where CompanyID = @CompanyID"
        Dim cmd As New SqlCommand(StrSql, cnDraleTix)
        cmd.Parameters.AddWithValue("@CompanyID", intShownCompanyID)
        cmd.ExecuteNonQuery()
        ' Deleting the company that is also current leaves no current company, so the menu that
        ' works on it is disabled.
        If intCompanyID = intShownCompanyID Then
            intCompanyID = 0
            frmMainForm.MenuStrip1.Enabled = False
        End If
        ' Reusing the cancel handler blanks the form and resets the shown ID to 0 before the list
        ' is refilled.
        btnCancel_Click(sender, e)
        Call LoadCompanyList("")
        Exit Sub
ErrLabel:
        Call LogError(Err.Description, "frmCompanyIndex_ToolStripDeleteCompany_Click")
    End Sub

    ''' <summary>
    ''' One handler serves all four radio buttons, so exactly the group of the checked button is
    ''' visible.
    ''' </summary>
    Private Sub rdoFinStatment_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoFinStatment.CheckedChanged, rdoSignatoryDtls.CheckedChanged, rdoDirectorDtls.CheckedChanged, rdoPrincipalDtls.CheckedChanged
        grpFinancialStatment.Visible = rdoFinStatment.Checked
        grpSignatories.Visible = rdoSignatoryDtls.Checked
        grpDirectorDetails.Visible = rdoDirectorDtls.Checked
        grpPrincipalProduct.Visible = rdoPrincipalDtls.Checked
    End Sub

    Private Sub btnMaintainBooksDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMaintainBooksDetails.Click
        frmCompanyOtherGeneralInfo.Show()
        frmCompanyOtherGeneralInfo.BringToFront()
    End Sub

    ' The toolbar's buttons do what the main menu's items of the same name do.
    Private Sub toolStripSheduleApplicability_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolStripSheduleApplicability.Click
        frmScheduleApplicability.Show()
        frmScheduleApplicability.BringToFront()
    End Sub

    Private Sub ToolStripCreateInstanceDocument_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripCreateInstanceDocument.Click
        frmMainForm.CreateXBRLInstanceDocumentToolStripMenuItem.PerformClick()
    End Sub

    Private Sub ToolStripAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripAbout.Click
        frmAbout.ShowDialog()
    End Sub

    ''' <summary>
    ''' Starts the database tool beside the program for its unattended backup, which backs up to the
    ''' folder it keeps (asking for one the first time).
    ''' </summary>
    Private Sub ToolStripAutobackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripAutobackup.Click
        On Error GoTo ErrLabel
        ' The tool is looked for in the program's startup folder. A failure to start it, such as a
        ' missing file, is only logged.
        Process.Start(IO.Path.Combine(Application.StartupPath, "XBRLDatabseUpdate.exe"), "BackUpFromXBRL")
        Exit Sub
ErrLabel:
        Call LogError(Err.Description, "frmCompanyIndex_ToolStripAutobackup_Click")
    End Sub

    Private Sub ToolStripOnlineUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripOnlineUpdate.Click
        frmMainForm.OnlineUpdateGalreRenXBRLToolStripMenuItem.PerformClick()
    End Sub

    Private Sub ToolStripHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripHelp.Click
        frmMainForm.GalreRenXBRLUserGuideToolStripMenuItem.PerformClick()
    End Sub

    Private Sub ToolimportCompanyfromBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolimportCompanyfromBackup.Click
        frmMainForm.ImportCompanyFromBackup.PerformClick()
    End Sub

    Private Sub ToolStripExcelTemplate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripExcelTemplate.Click
        frmMainForm.GalreRenXBRLExcelTemplateToolStripMenuItem.PerformClick()
    End Sub

    Private Sub btnAutoFill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAutoFill.Click, LinkLabel1.Click
        ' The Corporate ID is copied into frmWeb's CIN box before the form is shown.
        blnCallFromCompanyIndex = True
        frmWeb.txtCIN.Text = txtCorporateID.Text
        frmWeb.Show()
        frmWeb.BringToFront()
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' Closing the main form also closes this form, because the constructor made the main form
        ' its MDI parent.
        frmMainForm.Close()
    End Sub

End Class
