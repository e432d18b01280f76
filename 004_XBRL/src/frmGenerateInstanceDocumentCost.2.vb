' Builds an XBRL cost audit instance document from the company's stored data when the generate
' button is clicked. The handler first checks the license state and deletes temporary disclosure
' pages. It reads the reporting period dates from dtGeneralInfoCost, then deletes the company's
' ElementTagging and ContextReference rows in the database and reloads both tables empty. After
' the user picks a file, it writes the root element with its namespace declarations and units,
' then calls the schedule writers in a fixed order, passing the same lnTAG and strDecimals to
' each. Last, it saves the tagging table back through its adapter, appends footnotes and closes
' the file.
#Region "Namespace"
Imports System.IO
Imports System.Data.SqlClient
Imports System.Xml
Imports System.Text
#End Region

Partial Public Class frmGenerateInstanceDocumentCost
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows which schedule is being written, so a failure can be placed by the last text shown; it
    ''' is emptied at the start and again in the error handler.
    ''' </summary>
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    ''' <summary>
    ''' When checked, every schedule that is written once for strFY and again for strPreviousYear
    ''' gets only the strFY pass.
    ''' </summary>
    Friend WithEvents chkFirstYearOfFiling As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Filled from ElementTagging for the current company, whose rows were deleted just before, so
    ''' it starts each run with no rows.
    ''' </summary>
    Public dsElementTaging As DataSet
    ''' <summary>
    ''' Kept after the fill because the same adapter is used at the end of the run to push the
    ''' tagging rows back to the database.
    ''' </summary>
    Public daElementTaging As SqlDataAdapter
    Public dsContextReference As DataSet
    Public daContextReference As SqlDataAdapter
    ''' <summary>
    ''' Replaced on every run by the ContextReference table of dsContextReference, filtered by
    ''' company and FY.
    ''' </summary>
    Public dtContextReference As DataTable
    ''' <summary>
    ''' Holds one row per element, found by ElementName, with the value in the CYAmount column; the
    ''' period dates and rounding level are read from it.
    ''' </summary>
    Public dtGeneralInfoCost As DataTable

    ''' <summary>
    ''' The four period dates stay empty when dtGeneralInfoCost has no rows or a value is DBNull.
    ''' Only strCYStartDate decides anything in this handler.
    ''' </summary>
    Dim strCYStartDate As String
    Dim strPYStartDate As String
    Dim strCYEndDate As String
    Dim strPYEndDate As String

    ''' <summary>
    ''' Set back to 0 at the start of each generation, so no count carries over from an earlier
    ''' click.
    ''' </summary>
    Dim intServiceStartSrNo As Integer

    ''' <summary>
    ''' Runs the whole generation on the UI thread, so the form stays unresponsive until the
    ''' document is written or an error is shown.
    ''' </summary>
    Private Sub btnGenerateCostAudit_Click(sender As System.Object, e As System.EventArgs) Handles btnGenerateCostAudit.Click
        ' Any statement that fails below stops the routine at ErrHandler, so a missing row, a
        ' failed query or a failed write is reported and the completion message is not shown.
        On Error GoTo ErrHandler

        ' Checked before anything is deleted, so a blocked license leaves the temp files and
        ' database rows untouched.
        If IsLicenseBlocked = True Then
            MsgBox("Your License has been blocked for selected FY. File can not be generated. Contact your nerease branch or Northwind Solutions Co.- 020-5550100", MsgBoxStyle.Critical)
            Exit Sub
        End If

        ' A demo license also exits before any cleanup, database change or file dialog.
        If LicenseType = XBRL.License_Type.DEMO_ACTIVE Then
            MsgBox("This is Demo Version. This Document will be created only in License Version." + vbCrLf + "For Licensing Contact Northwind Solutions Co., 020-5550100", MsgBoxStyle.Information)
            Exit Sub
        End If

        lblStatus.Text = ""

        ' Reset before the counters for this run are used.
        intServiceStartSrNo = 0

        '12/05/2014 Delete all disclosure files from temp 
        For i As Long = 1 To lnDisclosure
            ' Uses the lnDisclosure count from the previous run, so only indexes up to that count
            ' are removed. For example, a count of 3 removes at most nine files across the CY, PY
            ' and Temp sets; a count below 1 skips the loop.
            If My.Computer.FileSystem.FileExists(Application.StartupPath + "\temp\" + "TPDisclosureCY" + i.ToString() + ".htm") Then
                My.Computer.FileSystem.DeleteFile(Application.StartupPath + "\temp\" + "TPDisclosureCY" + i.ToString() + ".htm")
            End If
            If My.Computer.FileSystem.FileExists(Application.StartupPath + "\temp\" + "TPDisclosurePY" + i.ToString() + ".htm") Then
                My.Computer.FileSystem.DeleteFile(Application.StartupPath + "\temp\" + "TPDisclosurePY" + i.ToString() + ".htm")
            End If
            If My.Computer.FileSystem.FileExists(Application.StartupPath + "\temp\" + "TPDisclosureTemp" + i.ToString() + ".htm") Then
                My.Computer.FileSystem.DeleteFile(Application.StartupPath + "\temp\" + "TPDisclosureTemp" + i.ToString() + ".htm")
            End If
        Next

        ' Each Select takes row (0), so a row must exist for every element name read here. Without
        ' one, the indexing fails and the routine stops at ErrHandler. A DBNull
        ' amount becomes an empty string.
        strCYStartDate = ""
        ' All four dates are cleared first, so values from an earlier click cannot survive when
        ' the table is empty.
        strCYEndDate = ""
        strPYStartDate = ""
        strPYEndDate = ""
        ' With no rows, the dates stay empty, IsDate fails for both auditor checks, and neither
        ' auditor schedule is written.
        If dtGeneralInfoCost.Rows.Count > 0 Then

            ' IIf evaluates both branches, so the Select runs twice here; the DBNull test only
            ' picks which result is kept.
            strCYStartDate = IIf(IsDBNull(dtGeneralInfoCost.Select("ElementName='DateOfStartOfReportingPeriod'")(0).Item("CYAmount")), "", dtGeneralInfoCost.Select("ElementName='DateOfStartOfReportingPeriod'")(0).Item("CYAmount"))
            strCYEndDate = IIf(IsDBNull(dtGeneralInfoCost.Select("ElementName='DateOfEndOfReportingPeriod'")(0).Item("CYAmount")), "", dtGeneralInfoCost.Select("ElementName='DateOfEndOfReportingPeriod'")(0).Item("CYAmount"))

            strPYStartDate = IIf(IsDBNull(dtGeneralInfoCost.Select("ElementName='DateOfStartOfFirstPreviousFinancialYear'")(0).Item("CYAmount")), "", dtGeneralInfoCost.Select("ElementName='DateOfStartOfFirstPreviousFinancialYear'")(0).Item("CYAmount"))
            strPYEndDate = IIf(IsDBNull(dtGeneralInfoCost.Select("ElementName='DateOfEndOfFirstPreviousFinancialYear'")(0).Item("CYAmount")), "", dtGeneralInfoCost.Select("ElementName='DateOfEndOfFirstPreviousFinancialYear'")(0).Item("CYAmount"))

            Dim strCYMonths, strPY1Months As String
            strCYMonths = IIf(IsDBNull(dtGeneralInfoCost.Select("ElementName='DurationInMonthsOfReportingPeriod'")(0).Item("CYAmount")), "", dtGeneralInfoCost.Select("ElementName='DurationInMonthsOfReportingPeriod'")(0).Item("CYAmount"))
            strPY1Months = IIf(IsDBNull(dtGeneralInfoCost.Select("ElementName='DurationInMonthsOfPreviousFinancialYear'")(0).Item("CYAmount")), "", dtGeneralInfoCost.Select("ElementName='DurationInMonthsOfPreviousFinancialYear'")(0).Item("CYAmount"))

        End If

        Dim SaveFileDialog1 As New SaveFileDialog
        Dim dsXBRLSchedule As New DataSet
        Dim dtXBRLSchedule As New DataTable

        ' Restarts the disclosure counter at 1 for this run; the next click uses whatever value it
        ' holds after this run to clean the temp folder.
        lnDisclosure = 1

        ' Starts at -1 and is passed to every schedule writer in turn.
        Dim lnTAG As Long = -1

        ' An open connection is reused; only a closed or broken one is replaced with a new
        ' connection built from strRegConnectionString.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        dtElementTaging.Clear()
        dsElementTaging.Clear()

        ' Removes every tagging row of the company, across all years. This runs before the save
        ' dialog, so the rows are gone even if the user later cancels.
        StrSql = "Delete From ElementTagging Where CompanyID =" & intCompanyID.ToString
        Dim cmd As New SqlCommand(StrSql, cnDraleTix)
        cmd.ExecuteNonQuery()
        cmd = Nothing


        ' Returns no rows after the delete, but the fill still gives the table its columns. The
        ' command builder needs those columns to produce the commands used when the table is saved
        ' at the end.
        StrSql = "Select * From ElementTagging Where CompanyID =" & intCompanyID.ToString
        daElementTaging = New SqlDataAdapter(StrSql, cnDraleTix)
        dsElementTaging.Clear()
        daElementTaging.Fill(dsElementTaging, "ElementTagging")
        dtElementTaging.Clear()
        ' The table reference is replaced with the one the adapter filled, so later additions land
        ' in the table that the adapter later saves.
        dtElementTaging = dsElementTaging.Tables("ElementTagging")


        ' Unlike the tagging delete, this one is limited to the current FY; a Nothing strFY is
        ' sent as an empty string.
        StrSql = "Delete From ContextReference Where CompanyID =" & intCompanyID.ToString & " And FY = @FY"
        Dim cmd1 As New SqlCommand(StrSql, cnDraleTix)
        cmd1.Parameters.AddWithValue("@FY", If(strFY, ""))
        cmd1.ExecuteNonQuery()
        cmd1 = Nothing

        StrSql = "Select * From ContextReference Where CompanyID =" & intCompanyID.ToString & " And FY = @FY"
        daContextReference = New SqlDataAdapter(StrSql, cnDraleTix)
        ' The parameter must be added to the adapter's SelectCommand, since the adapter builds
        ' that command from the query text alone.
        daContextReference.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        dsContextReference.Clear()
        daContextReference.Fill(dsContextReference, "ContextReference")
        dtContextReference.Clear()
        dtContextReference = dsContextReference.Tables("ContextReference")


        SaveFileDialog1.Filter = "XML files (*.xml)|*.xml|All files (*.*)|*.*"
        SaveFileDialog1.FilterIndex = 0
        ' The suggested file name is the company name from frmCompanyIndex followed by "-Cost
        ' Audit".
        SaveFileDialog1.FileName = frmCompanyIndex.txtCompanyName.Text & "-Cost Audit"

        SaveFileDialog1.Title = "GalreRen XBRL 2012 - Save Cost Audit Document"

        ' Cancelling exits before any file is created, but after the database deletions above.
        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If

        ' "INF" remains only when a rounding row exists and its value matches none of the cases
        ' below.
        Dim strDecimals As String = "INF"

        ' Unlike the date reads, this lookup checks for a row first, so a missing rounding row
        ' falls into the Else branch instead of the error handler.
        If dtGeneralInfoCost.Select("ElementName='LevelOfRoundingUsedInCostStatements'").Length > 0 Then
            strCostLevelsOfRounding = IIf(IsDBNull(dtGeneralInfoCost.Select("ElementName='LevelOfRoundingUsedInCostStatements'")(0).Item("CYAmount")), "", dtGeneralInfoCost.Select("ElementName='LevelOfRoundingUsedInCostStatements'")(0).Item("CYAmount"))
            ' Every listed level gives "3". For example, "Lakhs" gives "3", while a DBNull value
            ' becomes "" and leaves "INF"; strCostLevelsOfRounding keeps the raw text either way.
            Select Case IIf(IsDBNull(dtGeneralInfoCost.Select("ElementName='LevelOfRoundingUsedInCostStatements'")(0).Item("CYAmount")), "", dtGeneralInfoCost.Select("ElementName='LevelOfRoundingUsedInCostStatements'")(0).Item("CYAmount"))
                Case "Actual"
                    strDecimals = "3"
                Case "Thousands"
                    strDecimals = "3"
                Case "Lakhs"
                    strDecimals = "3"
                Case "Millions"
                    strDecimals = "3"
                Case "Crores"
                    strDecimals = "3"
                Case "Billions"
                    strDecimals = "3"

            End Select
        Else
            ' With no rounding row, the level defaults to "Actual" with decimals "3".
            strCostLevelsOfRounding = "Actual"
            strDecimals = "3"

        End If

        ' Creates or overwrites the chosen file at once; UTF8Encoding(False) writes UTF-8 without
        ' a byte order mark.
        Dim XMLTextWriter As New XmlTextWriter(SaveFileDialog1.FileName, New System.Text.UTF8Encoding(False))
        XMLTextWriter.Formatting = Formatting.Indented
        lblStatus.Text = "Please wait File writing is in progress"

        '<?xml version="1.0" encoding="UTF-8"?>
        XMLTextWriter.WriteStartDocument()

        ' Writes the running application's product version into the file as an XML comment.
        XMLTextWriter.WriteComment("GalreRen XBRL Version - " & Application.ProductVersion.ToString)

        '<xbrl>

        ''Namespace
        '<xbrli:xbrl xmlns:ref="http://www.xbrl.org/2006/ref" xmlns:xs="http://www.w3.org/2001/XMLSchema" xmlns:in-cost-aud="http://www.icmai.in/xbrl/2018-04-01/in-cost-aud" xmlns:link="http://www.xbrl.org/2003/linkbase" xmlns:in-cost="http://www.icmai.in/xbrl/2018-04-01/in-cost" xmlns:xbrldt="http://xbrl.org/2005/xbrldt" xmlns:xl="http://www.xbrl.org/2003/XLink" xmlns:xbrli="http://www.xbrl.org/2003/instance" xmlns:in-aud-rol="http://www.icmai.in/xbrl/2018-04-01/in-cost-aud-role" xmlns:xlink="http://www.w3.org/1999/xlink" xmlns:in-com-rol="http://www.icmai.in/xbrl/2018-04-01/in-cost-com-role" xmlns:in-cost-com="http://www.icmai.in/xbrl/2018-04-01/in-cost-com" xmlns:in-cost-type="http://www.icmai.in/xbrl/2018-04-01/in-cost-type" xmlns:in-ca-types="http://www.xbrl.org/in/2011-03-31/in-ca-types" xmlns:in-cost-par="http://www.icmai.in/xbrl/2018-04-01/in-cost-par" xmlns:nonnum="http://www.xbrl.org/dtr/type/non-numeric" xmlns:net="http://www.xbrl.org/2009/role/net" xmlns:num="http://www.xbrl.org/dtr/type/numeric" xmlns:iso4217="http://www.xbrl.org/2003/iso4217" xmlns:xhtml="http://www.w3.org/1999/xhtml" xmlns:negated="http://www.xbrl.org/2009/role/negated" xmlns:xbrldi="http://xbrl.org/2006/xbrldi" xmlns:xsi="http://www.w3.org/2001/XMLSchema-instance">

        XMLTextWriter.WriteStartElement("xbrli:xbrl")
        ' The prefixes are declared as plain xmlns attributes on the root element, so every
        ' prefixed name written later in the document resolves against these declarations.
        XMLTextWriter.WriteAttributeString("xmlns:ref", "http://www.xbrl.org/2006/ref")
        XMLTextWriter.WriteAttributeString("xmlns:xs", "http://www.w3.org/2001/XMLSchema")
        XMLTextWriter.WriteAttributeString("xmlns:in-cost-aud", "http://www.icmai.in/xbrl/2018-04-01/in-cost-aud")
        XMLTextWriter.WriteAttributeString("xmlns:link", "http://www.xbrl.org/2003/linkbase")
        XMLTextWriter.WriteAttributeString("xmlns:in-cost", "http://www.icmai.in/xbrl/2018-04-01/in-cost")
        XMLTextWriter.WriteAttributeString("xmlns:xbrldt", "http://xbrl.org/2005/xbrldt")
        XMLTextWriter.WriteAttributeString("xmlns:xl", "http://www.xbrl.org/2003/XLink")
        XMLTextWriter.WriteAttributeString("xmlns:xbrli", "http://www.xbrl.org/2003/instance")
        XMLTextWriter.WriteAttributeString("xmlns:in-aud-rol", "http://www.icmai.in/xbrl/2018-04-01/in-cost-aud-role")
        XMLTextWriter.WriteAttributeString("xmlns:xlink", "http://www.w3.org/1999/xlink")
        XMLTextWriter.WriteAttributeString("xmlns:in-com-rol", "http://www.icmai.in/xbrl/2018-04-01/in-cost-com-role")
        XMLTextWriter.WriteAttributeString("xmlns:in-cost-com", "http://www.icmai.in/xbrl/2018-04-01/in-cost-com")
        XMLTextWriter.WriteAttributeString("xmlns:in-cost-type", "http://www.icmai.in/xbrl/2018-04-01/in-cost-type")
        XMLTextWriter.WriteAttributeString("xmlns:in-ca-types", "http://www.xbrl.org/in/2011-03-31/in-ca-types")
        XMLTextWriter.WriteAttributeString("xmlns:in-cost-par", "http://www.icmai.in/xbrl/2018-04-01/in-cost-par")
        XMLTextWriter.WriteAttributeString("xmlns:nonnum", "http://www.xbrl.org/dtr/type/non-numeric")
        XMLTextWriter.WriteAttributeString("xmlns:net", "http://www.xbrl.org/2009/role/net")
        XMLTextWriter.WriteAttributeString("xmlns:num", "http://www.xbrl.org/dtr/type/numeric")
        XMLTextWriter.WriteAttributeString("xmlns:iso4217", "http://www.xbrl.org/2003/iso4217")
        XMLTextWriter.WriteAttributeString("xmlns:xhtml", "http://www.w3.org/1999/xhtml")
        XMLTextWriter.WriteAttributeString("xmlns:negated", "http://www.xbrl.org/2009/role/negated")
        XMLTextWriter.WriteAttributeString("xmlns:xbrldi", "http://xbrl.org/2006/xbrldi")
        XMLTextWriter.WriteAttributeString("xmlns:xsi", "http://www.w3.org/2001/XMLSchema-instance")

        '    <link:schemaRef xlink:type="simple" xlink:href="https://www.mca.gov.in/V3XBRL/2018/04/01/Taxonomy/CAR/in-cost-aud-2018-04-01.xsd" />
        XMLTextWriter.WriteElementString("link:schemaRef xlink:type=""simple"" xlink:href=""https://www.mca.gov.in/V3XBRL/2018/04/01/Taxonomy/CAR/in-cost-aud-2018-04-01.xsd""", "")

        ''Units
        'Unit
        XMLTextWriter.WriteStartElement("xbrli:unit")
        '<xbrli:unit id="INR">
        XMLTextWriter.WriteAttributeString("id", "INR")

        '<xbrli:measure>iso4217:INR</xbrli:measure>
        XMLTextWriter.WriteElementString("xbrli:measure", "iso4217:INR")
        '</xbrli:unit>
        XMLTextWriter.WriteEndElement()


        ''Pure
        XMLTextWriter.WriteStartElement("xbrli:unit")
        ' A second unit with id "Pure" is written beside the INR unit; in XBRL, numeric facts
        ' point at a unit through its id.
        XMLTextWriter.WriteAttributeString("id", "Pure")
        XMLTextWriter.WriteElementString("xbrli:measure", "xbrli:pure")
        ' Closes the Pure unit; the root element stays open for all schedules until
        ' WriteEndDocument.
        XMLTextWriter.WriteEndElement()


        ''Write General Info
        lblStatus.Text = "Please wait checking and writing [100100] General information"
        ' lnTAG and strDecimals pass through every schedule writer in turn, so the
        ' order of these calls is the order of the facts in the file.
        WriteSchedule("Cost - GeneralInfo", XMLTextWriter, lnTAG, strDecimals)

        ''FY Date Condition 
        If IsDate(strCYStartDate) Then

            ' The two date checks are exclusive: a valid start date writes exactly one of the
            ' auditor schedules, and an unparseable or empty date writes neither. The cutoff is
            ' 1 April 2014 in any culture.
            If CDate(strCYStartDate) >= New Date(2014, 4, 1) Then
                ' Written only for start dates on or after the cutoff; the branch below covers the
                ' earlier dates.
                lblStatus.Text = "Please wait checking and writing [100300] General details of cost auditor"
                ' Gets the current FY and 0; unlike most detail schedules below, it has no
                ' previous-year pass.
                WriteScheduleDetailsWithoutMember("Cost - CostAuditReport2015", "GeneralDetailsOfCostAuditorAxis", XMLTextWriter, lnTAG, strDecimals, "DetailsOfCostAuditorTable", strFY, 0)
            End If

        End If

        ''FY Date Condition 
        If IsDate(strCYStartDate) Then

            If CDate(strCYStartDate) < New Date(2014, 4, 1) Then
                lblStatus.Text = "Please wait checking and writing [100300a]General details of cost auditor for period prior to 01-APR-2014"
                ' Uses a separate schedule name for the earlier period but the same axis and table
                ' as the branch above.
                WriteScheduleDetailsWithoutMember("Cost - CostAuditReportBeforeApril2014", "GeneralDetailsOfCostAuditorAxis", XMLTextWriter, lnTAG, strDecimals, "DetailsOfCostAuditorTable", strFY, 0)
            End If

        End If

        ''Write Cost Accounting Policy
        lblStatus.Text = "Please wait checking and writing [100310] Cost accounting policy"
        ' Written once through WriteSchedule, with no year argument and no previous-year pass.
        WriteSchedule("Cost - AccountingPolicy", XMLTextWriter, lnTAG, strDecimals)

        ''Write Identification of Manufactured  Product or Servicse
        lblStatus.Text = "Please wait checking and writing [100320] Manufactured product or service"
        WriteSchedule("Cost - ProductOrActivityGroup", XMLTextWriter, lnTAG, strDecimals)
        ' The product group header comes first, then its per-product details for the current FY
        ' only.
        WriteScheduleDetailsWithoutMember("Cost - ProductOrActivityGroupDetails2015", "IdentificationOfManufacturedProductOrServiceAxis", XMLTextWriter, lnTAG, strDecimals, "ManufacturedProductOrServiceTable", strFY, 0)

        ''Write Quantitative Information of Manufactured  Product or Servicse
        lblStatus.Text = "Please wait checking and writing [100330] Quantitative information of manufactured product "
        ' From here on, most detail schedules follow one pattern: a pass for strFY, then the same
        ' call with strPreviousYear unless first-year filing is checked. With the box checked,
        ' each of these schedules gets one pass instead of two.
        WriteScheduleDetailsWithoutMember("Cost - QuantitativeInformationofProductOrActivityGroupDetails2015", "IdentificationOfManufacturedProductOrServiceAxis", XMLTextWriter, lnTAG, strDecimals, "ManufacturedProductOrServiceTable", strFY, 0)
        If chkFirstYearOfFiling.Checked = False Then
            WriteScheduleDetailsWithoutMember("Cost - QuantitativeInformationofProductOrActivityGroupDetails2015", "IdentificationOfManufacturedProductOrServiceAxis", XMLTextWriter, lnTAG, strDecimals, "ManufacturedProductOrServiceTable", strPreviousYear, 0)

        End If


        ''Write Abridged Cost Statement 
        ''Manufacturing
        lblStatus.Text = "Please wait checking and writing [100340] Abridged cost statement of manufactured product "
        ' Manufactured product cost statement, written in the current-then-previous year pattern.
        WriteScheduleDetailsWithoutMember("Cost - AbridgedCostStatementOfProductOrActivityGroupDetails2015", "IdentificationOfManufacturedProductOrServiceAxis", XMLTextWriter, lnTAG, strDecimals, "ManufacturedProductOrServiceTable", strFY, 0)
        If chkFirstYearOfFiling.Checked = False Then
            WriteScheduleDetailsWithoutMember("Cost - AbridgedCostStatementOfProductOrActivityGroupDetails2015", "IdentificationOfManufacturedProductOrServiceAxis", XMLTextWriter, lnTAG, strDecimals, "ManufacturedProductOrServiceTable", strPreviousYear, 0)
        End If

        lblStatus.Text = "Please wait checking and writing [100340a] [100340a] Abridged Cost Statement-Details of Material Consumed"
        ' Keys the product rows by "NameOfManufacturedProduct" and passes an empty final argument;
        ' the second axis carries the material members.
        WriteScheduleDetailsWithOneAxisWithoutMemberAndOtherWithMembers("Cost - AbridgedCostStatementDetailsOfMaterialConsumed2015", "IdentificationOfManufacturedProductOrServiceAxis", "DetailsOfMaterialConsumedOfManufacturedProductAxis", XMLTextWriter, lnTAG, strDecimals, "NameOfManufacturedProduct", strFY, 0, "")
        If chkFirstYearOfFiling.Checked = False Then
            WriteScheduleDetailsWithOneAxisWithoutMemberAndOtherWithMembers("Cost - AbridgedCostStatementDetailsOfMaterialConsumed2015", "IdentificationOfManufacturedProductOrServiceAxis", "DetailsOfMaterialConsumedOfManufacturedProductAxis", XMLTextWriter, lnTAG, strDecimals, "NameOfManufacturedProduct", strPreviousYear, 0, "")
        End If

        lblStatus.Text = "Please wait checking and writing [100340b] Abridged cost statement-Details of utilities"
        ' Same call shape as the material schedule, with the utilities axis as the second axis.
        WriteScheduleDetailsWithOneAxisWithoutMemberAndOtherWithMembers("Cost - AbridgedCostStatementDetailsOfUtilities2015", "IdentificationOfManufacturedProductOrServiceAxis", "DetailsOfUtilitiesOfManufacturedProductAxis", XMLTextWriter, lnTAG, strDecimals, "NameOfManufacturedProduct", strFY, 0, "")
        If chkFirstYearOfFiling.Checked = False Then
            WriteScheduleDetailsWithOneAxisWithoutMemberAndOtherWithMembers("Cost - AbridgedCostStatementDetailsOfUtilities2015", "IdentificationOfManufacturedProductOrServiceAxis", "DetailsOfUtilitiesOfManufacturedProductAxis", XMLTextWriter, lnTAG, strDecimals, "NameOfManufacturedProduct", strPreviousYear, 0, "")
        End If

        lblStatus.Text = "Please wait checking and writing [100340c] Abridged cost statement-Details of industry specific operating expenses"
        ' Industry-specific expenses share the axis name with the service variant below but use a
        ' separate schedule name.
        WriteScheduleDetailsWithOneAxisWithoutMemberAndOtherWithMembers("Cost - AbridgedCostStatementDetailsOfIndustrySpecificOperatingExpensesDetails2015", "IdentificationOfManufacturedProductOrServiceAxis", "DetailsOfIndustrySpecificElementsOfOperatingExpensesAxis", XMLTextWriter, lnTAG, strDecimals, "NameOfManufacturedProduct", strFY, 0, "")
        If chkFirstYearOfFiling.Checked = False Then
            WriteScheduleDetailsWithOneAxisWithoutMemberAndOtherWithMembers("Cost - AbridgedCostStatementDetailsOfIndustrySpecificOperatingExpensesDetails2015", "IdentificationOfManufacturedProductOrServiceAxis", "DetailsOfIndustrySpecificElementsOfOperatingExpensesAxis", XMLTextWriter, lnTAG, strDecimals, "NameOfManufacturedProduct", strPreviousYear, 0, "")
        End If

        ''Servicing
        ''Cost_QuantitativeInformationofService
        lblStatus.Text = "Please wait checking and writing [100341] Quantitative information of service"
        ' The service schedules reuse the product-or-service axis and table used for manufactured
        ' products.
        WriteScheduleDetailsWithoutMember("Cost - QuantitativeInformationofServiceDetails2015", "IdentificationOfManufacturedProductOrServiceAxis", XMLTextWriter, lnTAG, strDecimals, "ManufacturedProductOrServiceTable", strFY, 0)
        If chkFirstYearOfFiling.Checked = False Then
            WriteScheduleDetailsWithoutMember("Cost - QuantitativeInformationofServiceDetails2015", "IdentificationOfManufacturedProductOrServiceAxis", XMLTextWriter, lnTAG, strDecimals, "ManufacturedProductOrServiceTable", strPreviousYear, 0)
        End If

        'Cost_AbridgedCostStatementOfService
        lblStatus.Text = "Please wait checking and writing [100342] Abridged cost statement of service"
        ' Service cost statement, written in the current-then-previous year pattern.
        WriteScheduleDetailsWithoutMember("Cost - AbridgedCostStatementOfProductOrServiceGroupDetails2015", "IdentificationOfManufacturedProductOrServiceAxis", XMLTextWriter, lnTAG, strDecimals, "ManufacturedProductOrServiceTable", strFY, 0)
        If chkFirstYearOfFiling.Checked = False Then
            WriteScheduleDetailsWithoutMember("Cost - AbridgedCostStatementOfProductOrServiceGroupDetails2015", "IdentificationOfManufacturedProductOrServiceAxis", XMLTextWriter, lnTAG, strDecimals, "ManufacturedProductOrServiceTable", strPreviousYear, 0)
        End If

        lblStatus.Text = "Please wait checking and writing [100342a] Abridged cost statement-Details of material consumed"
        ' Service rows are keyed by "NameOfService" instead of the manufactured product name.
        WriteScheduleDetailsWithOneAxisWithoutMemberAndOtherWithMembers("Cost - AbridgedCostStatementDetailsOfMaterialConsumedService2015", "IdentificationOfManufacturedProductOrServiceAxis", "DetailsOfMaterialConsumedOfServiceAxis", XMLTextWriter, lnTAG, strDecimals, "NameOfService", strFY, 0, "")
        If chkFirstYearOfFiling.Checked = False Then
            WriteScheduleDetailsWithOneAxisWithoutMemberAndOtherWithMembers("Cost - AbridgedCostStatementDetailsOfMaterialConsumedService2015", "IdentificationOfManufacturedProductOrServiceAxis", "DetailsOfMaterialConsumedOfServiceAxis", XMLTextWriter, lnTAG, strDecimals, "NameOfService", strPreviousYear, 0, "")
        End If

        lblStatus.Text = "Please wait checking and writing [100342b] Abridged cost statement-Details of utilities"
        ' The utilities axis for services differs from the one used for manufactured products.
        WriteScheduleDetailsWithOneAxisWithoutMemberAndOtherWithMembers("Cost - AbridgedCostStatementDetailsOfUtilitiesService2015", "IdentificationOfManufacturedProductOrServiceAxis", "DetailsOfUtilitiesForServiceAxis", XMLTextWriter, lnTAG, strDecimals, "NameOfService", strFY, 0, "")
        If chkFirstYearOfFiling.Checked = False Then
            WriteScheduleDetailsWithOneAxisWithoutMemberAndOtherWithMembers("Cost - AbridgedCostStatementDetailsOfUtilitiesService2015", "IdentificationOfManufacturedProductOrServiceAxis", "DetailsOfUtilitiesForServiceAxis", XMLTextWriter, lnTAG, strDecimals, "NameOfService", strPreviousYear, 0, "")
        End If

        lblStatus.Text = "Please wait checking and writing [100342c] Abridged cost statement-Details of industry specific operating expenses"
        ' Uses the same expense axis as the manufactured product variant, under a separate
        ' schedule name.
        WriteScheduleDetailsWithOneAxisWithoutMemberAndOtherWithMembers("Cost - AbridgedCostStatementDetailsOfIndustrySpecificOperatingExpensesDetailsService2015", "IdentificationOfManufacturedProductOrServiceAxis", "DetailsOfIndustrySpecificElementsOfOperatingExpensesAxis", XMLTextWriter, lnTAG, strDecimals, "NameOfService", strFY, 0, "")
        If chkFirstYearOfFiling.Checked = False Then
            WriteScheduleDetailsWithOneAxisWithoutMemberAndOtherWithMembers("Cost - AbridgedCostStatementDetailsOfIndustrySpecificOperatingExpensesDetailsService2015", "IdentificationOfManufacturedProductOrServiceAxis", "DetailsOfIndustrySpecificElementsOfOperatingExpensesAxis", XMLTextWriter, lnTAG, strDecimals, "NameOfService", strPreviousYear, 0, "")
        End If


        ''Write Product and Service Profitability Statement of Manufactured and Service
        lblStatus.Text = "Please wait checking and writing [100350] Product and service profitability statement of manufactured product or service "
        ' One profitability schedule covers both products and services, in the
        ' current-then-previous year pattern.
        WriteScheduleDetailsWithoutMember("Cost - ProfitabilityOfProductOrService2015", "IdentificationOfManufacturedProductOrServiceAxis", XMLTextWriter, lnTAG, strDecimals, "ManufacturedProductOrServiceTable", strFY, 0)
        If chkFirstYearOfFiling.Checked = False Then
            WriteScheduleDetailsWithoutMember("Cost - ProfitabilityOfProductOrService2015", "IdentificationOfManufacturedProductOrServiceAxis", XMLTextWriter, lnTAG, strDecimals, "ManufacturedProductOrServiceTable", strPreviousYear, 0)
        End If


        ''Write Profit Recocniliation
        lblStatus.Text = "Please wait checking and writing [100360] Profit reconciliation"
        ' The reconciliation summary is written once; its two detail schedules below follow the
        ' two-year pattern.
        WriteSchedule("Cost - ProfitReconciliation", XMLTextWriter, lnTAG, strDecimals)

        lblStatus.Text = "Please wait checking and writing [100360a] Profit reconciliation-Details of incomes not considered"
        ' Incomes left out of cost accounts get their own axis and table.
        WriteScheduleDetailsWithoutMember("Cost - ProfitReconciliationDetailsOfIncomesNotConsidered", "DetailsOfIncomesNotConsideredInCostAccountsAxis", XMLTextWriter, lnTAG, strDecimals, "DetailsOfIncomesNotConsideredInCostAccountsTable", strFY, 0)
        If chkFirstYearOfFiling.Checked = False Then
            WriteScheduleDetailsWithoutMember("Cost - ProfitReconciliationDetailsOfIncomesNotConsidered", "DetailsOfIncomesNotConsideredInCostAccountsAxis", XMLTextWriter, lnTAG, strDecimals, "DetailsOfIncomesNotConsideredInCostAccountsTable", strPreviousYear, 0)
        End If


        lblStatus.Text = "Please wait checking and writing [100360b] Profit reconciliation-Details of expenses not considered"
        ' Expenses left out of cost accounts use a parallel axis and table.
        WriteScheduleDetailsWithoutMember("Cost - ProfitReconciliationDetailsOfExpensesNotConsideredDetails", "DetailsOfExpensesNotConsideredInCostAccountsAxis", XMLTextWriter, lnTAG, strDecimals, "DetailsOfExpensesNotConsideredInCostAccountsTable", strFY, 0)
        If chkFirstYearOfFiling.Checked = False Then
            WriteScheduleDetailsWithoutMember("Cost - ProfitReconciliationDetailsOfExpensesNotConsideredDetails", "DetailsOfExpensesNotConsideredInCostAccountsAxis", XMLTextWriter, lnTAG, strDecimals, "DetailsOfExpensesNotConsideredInCostAccountsTable", strPreviousYear, 0)
        End If


        ''Write Value addition and distribution of earnings
        lblStatus.Text = "Please wait checking and writing [100370] Value addition and distribution of earnings"
        ' Written once, with no year-specific pass.
        WriteSchedule("Cost - ValueAdditionandDistributionofEarnings", XMLTextWriter, lnTAG, strDecimals)

        ''Write Liquidity ratio
        lblStatus.Text = "Please wait checking and writing [100400] Financial position and ratio analysis"
        ' Also a single WriteSchedule call, independent of the first-year checkbox.
        WriteSchedule("Cost - FinancialPositionandRatioAnalysis", XMLTextWriter, lnTAG, strDecimals)

        ''Write Related party transactions
        lblStatus.Text = "Please wait checking and writing [100410] Related party transactions"
        ' Three axes are given, but only the current FY is written, whatever the first-year
        ' checkbox says.
        WriteScheduleDetailsWithTwoAxisWithoutMemberAndOtherWithMembers("Cost - RelatedPartyTransactions2015", "NameOfRelatedPartyAxis", "IdentificationDetailsForProductOrServiceAxis", "NatureOfRelatedPartyTransactionsAxis", XMLTextWriter, lnTAG, strDecimals, "NameOfRelatedParty", strFY, 0, "")

        ''Write Reconciliation of indirect taxes
        lblStatus.Text = "Please wait checking and writing [100420] Reconciliation of indirect taxes"
        'TypesOfIndirectTaxesOfCompanyTable
        WriteScheduleDetailsWithOneAxisAndMembers("Cost - ReconciliationOfIndirectTaxesDetails2019", "TypesOfIndirectTaxesOfCompanyAxis", XMLTextWriter, lnTAG, strDecimals, "TypesOfIndirectTaxesOfCompanyTable", strFY, 0, "")

        ''Write FootNotes 
        lblStatus.Text = "Please wait checking and writing FootNotes Of All Schedules"


        ' Only the builder created on the next line is used; it must be bound to daElementTaging
        ' for the Update below to have commands for the table.
        Dim cmdbElementTagging As New SqlCommandBuilder
        cmdbElementTagging = New SqlCommandBuilder(daElementTaging)
        ' Sends any rows added to dtElementTaging since the fill back to the database. This runs
        ' before the footnotes are written, so a failed save means no footnotes and no closed-out
        ' document.
        daElementTaging.Update(dtElementTaging)

        ' Runs after the tagging rows are saved, as the last step before the document is closed.
        CollectAndWriteFootNotes(XMLTextWriter, True, False)

        ' Closes every element still open, including the root element opened before the units.
        XMLTextWriter.WriteEndDocument()
        XMLTextWriter.Flush()
        ' The file is complete only after Close. The status text and message box follow only when
        ' no statement above failed.
        XMLTextWriter.Close()
        ' Reached only when every schedule, the save and the footnotes succeeded.
        lblStatus.Text = "File Writing Completed"


        MsgBox("XBRL Instance Document for Cost Audit Created Successfully", MsgBoxStyle.Information)
        ' Without this exit, a successful run would fall into the error handler and show a
        ' failure.
        Exit Sub

' Every failing statement after On Error ends up here, including database deletes, missing
' general-info rows and writer errors.
ErrHandler:
        ' The file, if opened, is closed so it is not left locked, and the failure is shown instead
        ' of the completion message.
        If XMLTextWriter IsNot Nothing Then XMLTextWriter.Close()
        ' Clears any progress text, so the status label does not suggest that a schedule is still
        ' being written.
        lblStatus.Text = ""
        ' Err.Description shows the failure text of the statement that failed, which is the only
        ' detail given to the user.
        MsgBox("There is some problem in writing the Cost Audit document" & vbCrLf & "Error : " & Err.Description, MsgBoxStyle.Critical)
    End Sub
End Class
