' Keeps the program-wide shared state (license values, connection settings, and DataSets and
' adapters for business rules, taxonomy and label definitions) together with helper routines that
' read it. The lookup functions search dtBusinessRule, dtLabelDefination or their Cost
' counterparts by trimmed element name and use the first matching row, so those tables must be
' filled before any lookup runs. Application settings live in dsApplicationSetting:
' CreateApplicationSetting builds its key/value table, and AddUpdateApplicationSetting changes it
' and writes it to XML. The spreadsheet helpers act on the active sheet of a FarPoint FpSpread
' passed as a Control, and read their options from frmSheetPrintSettings and frmCompanyIndex.
Option Strict Off
Option Explicit On

Imports System.Data.SqlClient
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports Microsoft.VisualBasic
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Interop
Imports System.Xml

Partial Module DRALETIX

    Public PopupMsg As String, PopupLink As String
    Public blnLicenseBlocked As Boolean = False
    Public strBlockLicenseUserIDs As String = ""
    Public CloudDatabaseName As String = "GalreRen XBRL 2012"

    Public Const ApiProductName As String = "GalreRen XBRL"

    '*** License information ***
    Public LicenseTPCRN As String
    Public LicenseFY As String
    Public LicenseUserId As String
    Public LicensePWD As String
    Public LicenseSiteKey As String
    Public LicenseSiteKeyComputerName As String
    Public LicenseProductName As String
    Public IsLicenseBlocked As Boolean
    Public IsLicenseMultiuser As Boolean
    Public IsCloudHosted As Boolean
    Public blnProfileUpdated As Boolean
    Public blnCallFromCompanyIndex As Boolean
    Public strLicenseLocation As String
    Public blnExitButton As Boolean

    ''' <summary>
    ''' Inserts or overwrites one key/value pair in the first table of dsApplicationSetting, then
    ''' saves the whole DataSet to ApplicationSetting2025.xml in the startup folder. The table must
    ''' already exist, either built by CreateApplicationSetting or loaded, because Tables(0) is used
    ''' without a check.
    ''' </summary>
    Public Sub AddUpdateApplicationSetting(ByVal KeyName As String, ByVal KeyValue As String)

        Dim objTable As DataTable
        Dim rCount As Int16

        objTable = dsApplicationSetting.Tables(0)

        ' The row count is taken before the add, so it becomes the index of the new row. For
        ' example, with 3 existing settings the new row is Rows(3).
        rCount = objTable.Rows.Count

        ' KeyName is pasted inside quotes in the filter expression, so it must not contain a
        ' single quote. When the key already exists, only the first matching row's value is
        ' replaced.
        If objTable.Select("KeyName = '" & KeyName & "'").Length > 0 Then
            objTable.Select("KeyName = '" & KeyName & "'")(0)("KeyValue") = KeyValue
        Else
            rCount = rCount
            objTable.Rows.Add(objTable.NewRow)

            ' Item(0) and Item(1) depend on the column order CreateApplicationSetting sets up:
            ' KeyName first, then KeyValue.
            objTable.Rows(rCount).Item(0) = KeyName
            objTable.Rows(rCount).Item(1) = KeyValue

        End If

        ' The file is rewritten on every call, so each change is saved at once rather than in
        ' batches.
        dsApplicationSetting.WriteXml(Application.StartupPath + "\ApplicationSetting2025.xml")

    End Sub

    ''' <summary>
    ''' Builds the two-column settings table and adds it to dsApplicationSetting. Calling it twice
    ''' adds a second table with the same name, and the DataSet refuses that.
    ''' </summary>
    Public Sub CreateApplicationSetting()


        Dim objColumn As DataColumn

        Dim dtApplicationSetting As New DataTable("ApplicationSetting12")

        objColumn = New DataColumn("KeyName")
        dtApplicationSetting.Columns.Add(objColumn)

        objColumn = New DataColumn("KeyValue")
        dtApplicationSetting.Columns.Add(objColumn)

        dsApplicationSetting.Tables.Add(dtApplicationSetting)

    End Sub

    Public Const LicenseCheckFY As String = "2025-2026"


    Public dsGreaterThanZero As New DataSet
    Public dtGreaterThanZero As New DataTable
    Public daGreaterThanZero As SqlClient.SqlDataAdapter

    Public dsMandatory As New DataSet
    Public dtMandatory As New DataTable
    Public daMandatory As SqlClient.SqlDataAdapter

    Public dsMandatoryCost As New DataSet
    Public dtMandatoryCost As New DataTable
    Public daMandatoryCost As SqlClient.SqlDataAdapter

    Public ValidationRow As Integer
    Public ActiveSheet As SheetView
    Public intGroupBoxVisibleNo As Integer
    Public frmDiscloserFY As String

    ''' <summary>
    ''' A single As clause types every name in the list, so both variables here are Long, and every
    ''' variable on the next line is String.
    ''' </summary>
    Public lnDisclosure, lnSyncfusionDisclosure As Long
    Public strCompanyLevelsOfRounding, strCostLevelsOfRounding, strImportLevelsOfRounding As String

    Public strSearchedElement As String
    Public intRed As Integer
    Public intGreen As Integer
    Public intBlue As Integer
    Public strUpdateLink As String
    Public strMajor As String
    Public strMinor As String
    Public strRevision As String
    Public intTotalCompany As Integer
    Public strServerPCName As String
    Public strCnTaxPorIconnect As String
    Public blnCancelprinting As Boolean

    Public strPreviousYear As String

    Public strComputerName As String

    'Following module level variables are for BusinessRule
    Public BSTable() As String = {"Share Capital", "ReservsAndSurplus", "ReservsAndSurplusSummary", "SecureDebt", "UnsecureDebt", _
            "FixedAssets", "FixedAssetsNetGrossClassification", "Investments", "SundryDebtors", "CashBankBalanceAbstract", "InventoriesAbstract", _
            "OtherCurrentAssetsAbstract", "LoansAdvancesAbstract", "CurrentLiabilitiesAbstract", "ProvisionsAbstract", "MisceExpNotWrittenAbstract", "AdditionalDetailsBalanceSheet", "CashFlowIndirectMethod", _
            "CashFlowDirectMethod", "NotesDeferredTaxAssetsandLiabilities", "NotesNetDeferredTaxAssets", "NotesNetDeferredTaxLiabilities"}
    Public PLTable() As String = {"ScheduleIncome", "ScheduleExpenditure", "AdditionalDetailsIncomeStatement", "NotesPriorPeriodAndExtraordinaryItems", "NotesForeignExchangeTransactions", "NotesAuditorsRemuneration"}
    Public daBusinessRule, daBusinessRuleCost As SqlDataAdapter
    Public daTaxonomy, daTaxonomyCost As SqlDataAdapter

    Public daLabelDefination, daLabelDefinationCost As SqlDataAdapter


    Public dsBusinessRule As New DataSet
    Public dtBusinessRule As New DataTable
    Public dsBusinessRuleCost As New DataSet
    Public dtBusinessRuleCost As New DataTable

    Public dsTaxonomy As New DataSet
    Public dtTaxonomy As New DataTable

    Public dsTaxonomyCost As New DataSet
    Public dtTaxonomyCost As New DataTable

    Public dsLabelDefination As New DataSet
    Public dtLabelDefination As New DataTable
    Public dsLabelDefinationCost As New DataSet
    Public dtLabelDefinationCost As New DataTable

    ''' <summary>
    ''' AddUpdateApplicationSetting only ever reads and writes Tables(0) of this set.
    ''' </summary>
    Public dsApplicationSetting As New DataSet

    Public adApplicableOrgList As New SqlClient.SqlDataAdapter
    Public adApplicableBranch As New SqlClient.SqlDataAdapter
    Public PermittedOrganisations As New DataSet
    Public PermittedBranch As New DataSet

    Public blnUpdateDRALETIX As Boolean

    '*** Define Form Default Setting ***
    Public MaxHeight As Integer
    Public MaxWidth As Integer
    Public FLeft As Integer
    Public FTop As Integer


    '*** Define Database connection string ***
    Public strInstallationType As String
    Public intSQLServerType, intAuthenticationMode As Integer
    ''' <summary>
    ''' All four names are String; strSqlConnection holds the built connection string that the other
    ''' values feed into.
    ''' </summary>
    Public strSQLServerName, strUserID, strPassword, strSqlConnection As String
    Public sqlCmdDRALETIX As SqlCommand
    Public sqlReaderDRALETIX As SqlDataReader
    Public strPCname As String
    Public struserDomainName As String
    Public conn As SqlConnection


    '*** Define galreren registry string ***
    Public strStoredSiteKey As String
    Public intInstallationType As Integer
    Public blnClientVer, blnServer, blnLANInstallation As Boolean

    Public strCnTPLicense As String
    Public DBTPLicensePath As String
    Public strSiteKey As String
    Public UserCompName As String
    Public blnExtendDemo As Boolean
    Public blnImportLicenseFile As Boolean
    Public TrialVersionExpired, DemoExtendedPreviously As Boolean
    Public sqlCmdTPForms As SqlCommand


    '*** Global system information for server tables ***
    Public blnSucceccfulLogin As Boolean
    Public strLoginUserName As String
    Public PermittedDeductors As String
    Public PermittedUserLevel As String
    Public blnReadOnly As Boolean
    Public blnAdminLevel As Boolean
    Public blnLogout As Boolean
    Public blnSwitchUser As Boolean


    Public prevYear() As String
    Public previousyears As String

    Public AccessStatus As Integer
    Public LicenseType As License_Type

    Public closewithoughtbackup As Boolean = False
    Public blnCostAuditOnly As Boolean
    Public blnMatchRows As Boolean
    Public blnValidateData As Boolean

    ''' <summary>
    ''' Looks up the business rule text for an element, in the cost table when blnCost is True and
    ''' in the standard table otherwise. It returns "" when no row matches.
    ''' </summary>
    Public Function LoadRule(ByVal strElementName As String, Optional ByVal blnCost As Boolean = False, Optional ByVal strScheduleName As String = "") As String
        If blnCost = True Then
            If dtBusinessRuleCost.Select("ElementName ='" & strElementName.Trim & "'").Length > 0 Then
                ' When a schedule name is given, element and schedule must both match. An element
                ' found only under other schedules returns "", not the rule from another schedule.
                If strScheduleName <> "" Then
                    If dtBusinessRuleCost.Select("ElementName ='" & strElementName.Trim & "' And ScheduleName='" & Trim(strScheduleName) & "'").Length > 0 Then
                        Return dtBusinessRuleCost.Select("ElementName ='" & strElementName.Trim & "' And ScheduleName='" & Trim(strScheduleName) & "'")(0)("BusinessRule")
                    Else
                        Return ""
                    End If
                Else
                    ' With no schedule name, the first row for the element is used, whatever its
                    ' schedule.
                    Return dtBusinessRuleCost.Select("ElementName ='" & strElementName.Trim & "'")(0)("BusinessRule")
                End If
            Else
                Return ""
            End If
        Else
            If dtBusinessRule.Select("ElementName ='" & strElementName.Trim & "'").Length > 0 Then
                If strScheduleName <> "" Then
                    If dtBusinessRule.Select("ElementName ='" & strElementName.Trim & "' And ScheduleName='" & Trim(strScheduleName) & "'").Length > 0 Then
                        Return dtBusinessRule.Select("ElementName ='" & strElementName.Trim & "' And ScheduleName='" & Trim(strScheduleName) & "'")(0)("BusinessRule")
                    Else
                        Return ""
                    End If
                Else
                    Return dtBusinessRule.Select("ElementName ='" & strElementName.Trim & "'")(0)("BusinessRule")
                End If
            Else
                Return ""
            End If

        End If
    End Function

    ''' <summary>
    ''' Returns help text for an element. The cost table gives only its Reference column. The
    ''' standard table gives four lines: the definition, then "Publisher - ", "Reference Name - "
    ''' and "Paragraph - " each followed by a value. DBNull columns become "", and an unknown
    ''' element returns "".
    ''' </summary>
    Public Function LoadLabelDefination(ByVal strElementName As String, Optional ByVal blnCost As Boolean = False) As String
        Dim strDefination As String

        If blnCost = True Then
            strDefination = ""
            If dtLabelDefinationCost.Select("ElementName ='" & strElementName.Trim & "'").Length > 0 Then
                ' IIf evaluates both branches, so the row is looked up again for each argument.
                ' The DBNull test keeps a null column from reaching the String conversion.
                strDefination = IIf(IsDBNull(dtLabelDefinationCost.Select("ElementName ='" & strElementName.Trim & "'")(0)("Reference")), "", dtLabelDefinationCost.Select("ElementName ='" & strElementName.Trim & "'")(0)("Reference"))
                Return strDefination
            Else
                Return ""
            End If
        Else

            strDefination = ""
            If dtLabelDefination.Select("ElementName ='" & strElementName.Trim & "'").Length > 0 Then
                strDefination = IIf(IsDBNull(dtLabelDefination.Select("ElementName ='" & strElementName.Trim & "'")(0)("Defination")), "", dtLabelDefination.Select("ElementName ='" & strElementName.Trim & "'")(0)("Defination"))

                ' For example, a definition "Total income", publisher "P", reference name "R" and
                ' paragraph "7" give the text "Total income", "Publisher - P", "Reference Name -
                ' R" and "Paragraph - 7" on four lines joined by vbCrLf.
                strDefination = strDefination + vbCrLf + "Publisher - " + IIf(IsDBNull(dtLabelDefination.Select("ElementName ='" & strElementName.Trim & "'")(0)("Publisher")), "", dtLabelDefination.Select("ElementName ='" & strElementName.Trim & "'")(0)("Publisher"))
                strDefination = strDefination + vbCrLf + "Reference Name - " + IIf(IsDBNull(dtLabelDefination.Select("ElementName ='" & strElementName.Trim & "'")(0)("ReferenceName")), "", dtLabelDefination.Select("ElementName ='" & strElementName.Trim & "'")(0)("ReferenceName"))
                strDefination = strDefination + vbCrLf + "Paragraph - " + IIf(IsDBNull(dtLabelDefination.Select("ElementName ='" & strElementName.Trim & "'")(0)("Reference")), "", dtLabelDefination.Select("ElementName ='" & strElementName.Trim & "'")(0)("Reference"))

                Return strDefination

            Else
                Return ""
            End If
        End If
    End Function

    ''' <summary>
    ''' Returns strSpaceString followed by the element's StandardLabel. For example, ("Revenue", "
    ''' ") gives "  " plus the stored label. If no row matches, the element name itself follows the
    ''' prefix, untrimmed even though the lookup used the trimmed name.
    ''' </summary>
    Public Function GetLabel(ByVal strElementName As String, ByVal strSpaceString As String, Optional ByVal blnCost As Boolean = False) As String
        If blnCost = True Then
            If dtLabelDefinationCost.Select("ElementName ='" & strElementName.Trim & "'").Length > 0 Then
                ' StrConv with VbStrConv.None leaves the text unchanged and only turns the column
                ' value into a String.
                Return strSpaceString & StrConv((dtLabelDefinationCost.Select("ElementName ='" & strElementName.Trim & "'")(0)("StandardLabel")), VbStrConv.None)
            Else
                Return strSpaceString & strElementName
            End If
        Else
            If dtLabelDefination.Select("ElementName ='" & strElementName.Trim & "'").Length > 0 Then
                Return strSpaceString & StrConv(dtLabelDefination.Select("ElementName ='" & strElementName.Trim & "'")(0)("StandardLabel"), VbStrConv.None)
            Else
                Return strSpaceString & strElementName
            End If
        End If
    End Function

    ''' <summary>
    ''' Shows the print settings dialog modally, applies its choices to the active sheet's
    ''' PrintInfo, and prints that sheet with a preview and the print dialog. It has no declared
    ''' return type and no Return, so callers receive Nothing. Errors are logged through
    ''' Errors.LogError and not rethrown.
    ''' </summary>
    Public Function PrintSpreadSheet(ByVal sprActiveControl As Control, Optional ByVal strSheetHeader As String = "", Optional ByVal strSheetFooter As String = "GalreRen XBRL")

        Try
            ' Cleared before the dialog so that only a cancel during this dialog stops the print.
            ' The Finally block clears it again for the next call.
            blnCancelprinting = False
            frmSheetPrintSettings.ShowDialog()
            frmSheetPrintSettings.BringToFront()
            If blnCancelprinting = True Then
                Exit Function
            End If

            Dim sheetview As New SheetView
            Dim fpSpread1 As FpSpread = sprActiveControl
            sheetview = fpSpread1.ActiveSheet
            sheetview.PrintInfo.ShowShadows = False
            sheetview.PrintInfo.Header = strSheetHeader
            sheetview.PrintInfo.Footer = strSheetFooter
            sheetview.PrintInfo.ShowBorder = True
            sheetview.PrintInfo.UseMax = True
            sheetview.PrintInfo.ShowColor = False

            ' Val returns 0 for an empty or non-numeric box, so these cases use the default margin
            ' of 28. Any other entry is scaled by 5.67, so 10 becomes 56.7.
            If Val(frmSheetPrintSettings.txtLeftMargin.Text) = 0 Then
                sheetview.PrintInfo.Margin.Left = 28
            Else
                sheetview.PrintInfo.Margin.Left = Val(frmSheetPrintSettings.txtLeftMargin.Text) * 5.67
            End If

            If Val(frmSheetPrintSettings.txtTopMargin.Text) = 0 Then
                sheetview.PrintInfo.Margin.Top = 28
            Else
                sheetview.PrintInfo.Margin.Top = Val(frmSheetPrintSettings.txtTopMargin.Text) * 5.67
            End If

            If frmSheetPrintSettings.optPotrate.Checked = True Then
                sheetview.PrintInfo.Orientation = PrintOrientation.Portrait
            ElseIf frmSheetPrintSettings.optLandScape.Checked = True Then
                sheetview.PrintInfo.Orientation = PrintOrientation.Landscape
            End If

            ' With auto settings checked, smart printing is used, and the page range and paper
            ' size choices are ignored.
            If frmSheetPrintSettings.chkUseAutoSetting.Checked = False Then

                If frmSheetPrintSettings.optPageRange.Checked = True Then
                    sheetview.PrintInfo.PrintType = PrintType.PageRange
                    sheetview.PrintInfo.PageStart = Val(frmSheetPrintSettings.txtPageFrom.Text)
                    sheetview.PrintInfo.PageEnd = Val(frmSheetPrintSettings.txtPageTo.Text)
                Else
                    sheetview.PrintInfo.PrintType = PrintType.All
                End If

                If frmSheetPrintSettings.cboPaperSize.SelectedIndex <> -1 Then
                    ' The paper name is the first column of the selected combo item. Width and
                    ' height come from the text boxes, and an empty box gives 0.
                    sheetview.PrintInfo.PaperSize = New System.Drawing.Printing.PaperSize(frmSheetPrintSettings.cboPaperSize.Items(frmSheetPrintSettings.cboPaperSize.SelectedIndex)(0), Val(frmSheetPrintSettings.txtPaperWidth.Text), Val(frmSheetPrintSettings.txtPaperHeight.Text))
                Else

                    ' Set default paper size
                    sheetview.PrintInfo.PaperSize = New System.Drawing.Printing.PaperSize(System.Drawing.Printing.PaperKind.A4, 827, 1169)

                End If

            Else
                sheetview.PrintInfo.UseSmartPrint = True
            End If
            sheetview.PrintInfo.JobName = ApiProductName
            sheetview.PrintInfo.Preview = True
            sheetview.PrintInfo.ShowPrintDialog = True
            ' Only the active sheet is printed, not the whole workbook.
            fpSpread1.PrintSheet(fpSpread1.ActiveSheetIndex)
        Catch ex As Exception
            Errors.LogError(ex.Message, "PrintSpreadSheet")
        Finally
            blnCancelprinting = False
        End Try
    End Function

    Public Function ISConsolidated(ByVal strElementName As String) As Boolean  'Check this element is volume element or amount element
        ' Returns False for any element name.
        Return False
    End Function

    ''' <summary>
    ''' Shifts each character code up by 127 using Asc and Chr, and DecryptString subtracts 127 to
    ''' undo it. For example, "A" (65) becomes Chr(192). An empty input returns "".
    ''' </summary>
    Public Function EncryptString(ByVal strIn As String) As String
        Dim strTmp As String = ""
        Dim strChar As String
        Dim intCounter As Integer
        Dim intAsc As Integer

        For intCounter = 1 To Len(strIn)
            strChar = Mid(strIn, intCounter, 1)
            strTmp = strTmp & Chr(Asc(strChar) + 127)
        Next intCounter

        EncryptString = strTmp

    End Function

    ''' <summary>
    ''' Reverses EncryptString character by character, so a DecryptString(EncryptString(s)) round
    ''' trip returns s for characters that both functions can map.
    ''' </summary>
    Public Function DecryptString(ByVal strIn As String) As String
        Dim strTmp As String = ""
        Dim strChar As String
        Dim intCounter As Integer
        Dim intAsc As Integer

        For intCounter = 1 To Len(strIn)
            strChar = Mid(strIn, intCounter, 1)
            strTmp = strTmp & Chr(Asc(strChar) - 127)
        Next intCounter

        DecryptString = strTmp

    End Function

    ''' <summary>
    ''' Walks every row up to NonEmptyRowCount of the active sheet. Unless the level of rounding on
    ''' frmCompanyIndex is "Actual", it gives numeric or untyped cells in intCol, and in intCol2
    ''' unless that is -1, a number type with 8 decimals. It then locks column 0 and any formula
    ''' cells in those columns and removes them from the tab order.
    ''' </summary>
    Public Sub LockFormulaFields(ByVal sprActiveControl As Control, ByVal intCol As Integer, ByVal intCol2 As Integer)
        Dim sheetview As New SheetView
        Dim fpSpread1 As FpSpread = sprActiveControl
        Dim decCellType As New NumberCellType
        ' The same NumberCellType instance is assigned to every converted cell, so all of them
        ' share this range of plus or minus 99,999,999,999,999 and the 8 decimal places.
        decCellType.MaximumValue = 99999999999999
        decCellType.MinimumValue = -99999999999999
        decCellType.DecimalPlaces = 8
        Dim intRow As Integer = 0

        sheetview = fpSpread1.ActiveSheet

        For intRow = 0 To sheetview.NonEmptyRowCount - 1
            If Not sheetview.Cells(intRow, intCol).CellType Is Nothing Then
                ' The type is matched by its ToString text. Cells with any other cell type, such
                ' as text, keep their type.
                If sheetview.Cells(intRow, intCol).CellType.ToString = "NumberCellType" Then
                    If frmCompanyIndex.cboLevelOfRounding.Text <> "Actual" Then
                        sheetview.Cells(intRow, intCol).CellType = decCellType
                    End If
                End If
            Else
                If frmCompanyIndex.cboLevelOfRounding.Text <> "Actual" Then
                    sheetview.Cells(intRow, intCol).CellType = decCellType
                End If
            End If
            ' Passing -1 for intCol2 limits the method to a single value column.
            If intCol2 <> -1 Then
                If Not sheetview.Cells(intRow, intCol2).CellType Is Nothing Then
                    If sheetview.Cells(intRow, intCol2).CellType.ToString = "NumberCellType" Then
                        If frmCompanyIndex.cboLevelOfRounding.Text <> "Actual" Then
                            sheetview.Cells(intRow, intCol2).CellType = decCellType
                        End If
                    End If
                Else
                    If frmCompanyIndex.cboLevelOfRounding.Text <> "Actual" Then
                        sheetview.Cells(intRow, intCol2).CellType = decCellType
                    End If
                End If
            End If
            ' Column 0 is locked on every visited row, whether or not the row has a formula.
            sheetview.Cells(intRow, 0).Locked = True
            sheetview.Cells(intRow, 0).TabStop = False

            ' Only cells holding a formula are locked. Cells with typed-in values stay editable
            ' and keep their tab stop.
            If sheetview.Cells(intRow, intCol).Formula <> "" Then
                sheetview.Cells(intRow, intCol).Locked = True
                sheetview.Cells(intRow, intCol).TabStop = False
            End If

            If intCol2 <> -1 Then
                If sheetview.Cells(intRow, intCol2).Formula <> "" Then
                    sheetview.Cells(intRow, intCol2).Locked = True
                    sheetview.Cells(intRow, intCol2).TabStop = False
                End If
            End If
        Next intRow
    End Sub

End Module
