Imports System.Xml
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.IO
Imports System.Text
Imports System.IO.StringWriter
Partial Public Class frmGenerateInstanceDocument
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the whole instance-document build when the button is clicked. It removes leftover temp
    ''' files and this company's tagging and context rows, asks for an output path, and then writes
    ''' an XBRL instance document to that path. After the root element and the four unit
    ''' definitions, sections are written in a fixed order, many of them gated by the cash flow
    ''' combo, the first-year check box, intNatureOfReport or the signatory check boxes. Every
    ''' writer gets the same xwriter, lnTAG and strRoundOff1. Tagging rows gathered during the run
    ''' are saved through daElementTaging before the footnotes, and the writer is closed last.
    ''' </summary>
    Private Sub btnGenerateFinancialStatementInstanceDocument_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGenerateFinancialStatementInstanceDocument.Click
        ' Every runtime error in this handler is skipped, and execution carries on at the next
        ' statement. A failed query, delete or write does not stop the run, and the later steps,
        ' the file close and the completion message all still run. Do not assume any earlier step
        ' succeeded.
        On Error Resume Next
        ' Checked before any file or table is touched, so a blocked licence leaves the temp files
        ' and tables as they were.
        If IsLicenseBlocked = True Then
            ' A blocked licence stops the run before lblStatus is cleared, so the label keeps
            ' whatever the previous run left in it. No temp file, table row or output file is
            ' touched on this path.
            MsgBox("Your License has been blocked for selected FY. File can not be generated. Contact your nerease branch or Contoso Software Corp.- 0100-5550100", MsgBoxStyle.Critical)
            Return
        End If
        ' Demo mode allows only company 1 with intNatureOfReport 0. Every other combination
        ' returns before anything is deleted.
        If LicenseType = License_Type.DEMO_ACTIVE Then
            ' Both demo tests apply only when LicenseType equals DEMO_ACTIVE, and any other
            ' licence type skips them. Any company ID other than 1 returns here whatever
            ' intNatureOfReport holds. For example, company 5 with intNatureOfReport 0 still stops
            ' at this point.
            If intCompanyID <> 1 Then
                MsgBox("This is Demo Version. This Document will be created only in License Version." & vbCrLf & "For Licensing Contact Contoso Software Corp., 0100-5550100", MsgBoxStyle.Information)
                Return
            End If
            ' This test is reached only with intCompanyID equal to 1, so its first half is already
            ' true and intNatureOfReport alone decides. Company 1 with intNatureOfReport 1 returns
            ' here, while company 1 with 0 falls through to the cleanup.
            If intCompanyID = 1 And intNatureOfReport <> 0 Then
                MsgBox("This is Demo Version. Document for COnsolidate Statement will be created only in License Version." & vbCrLf & "For Licensing Contact Contoso Software Corp., 0100-5550100", MsgBoxStyle.Information)
                Return
            End If
        End If
        ' Cleared before cleanup so that a message from an earlier run does not stay on screen.
        lblStatus.Text = ""

        ' lngCtr is reused later as the row index in the director and manager loops. Each of those
        ' For statements resets it, so the value it holds after this loop has no effect there.
        Dim lngCtr As Long
        ' Numbered files run from 1 up to the count left over from the previous run. When that
        ' count is below 1, the loop does nothing. Each number covers three name patterns: CY, PY
        ' and Temp.
        For lngCtr = 1 To lnDisclosure
            ' Each path is StartupPath, then \temp\, then the prefix, the number and .htm. With
            ' lnDisclosure at 2, the loop checks TPDisclosureCY1, TPDisclosurePY1 and
            ' TPDisclosureTemp1, then the same three names ending in 2, six checks in all. The
            ' existence test keeps DeleteFile from being called on a path that is not there.
            If My.Computer.FileSystem.FileExists(System.Windows.Forms.Application.StartupPath & "\temp\TPDisclosureCY" & lngCtr.ToString & ".htm") Then
                My.Computer.FileSystem.DeleteFile(System.Windows.Forms.Application.StartupPath & "\temp\TPDisclosureCY" & lngCtr.ToString & ".htm")
            End If
            If My.Computer.FileSystem.FileExists(System.Windows.Forms.Application.StartupPath & "\temp\TPDisclosurePY" & lngCtr.ToString & ".htm") Then
                My.Computer.FileSystem.DeleteFile(System.Windows.Forms.Application.StartupPath & "\temp\TPDisclosurePY" & lngCtr.ToString & ".htm")
            End If
            If My.Computer.FileSystem.FileExists(System.Windows.Forms.Application.StartupPath & "\temp\TPDisclosureTemp" & lngCtr.ToString & ".htm") Then
                My.Computer.FileSystem.DeleteFile(System.Windows.Forms.Application.StartupPath & "\temp\TPDisclosureTemp" & lngCtr.ToString & ".htm")
            End If
        Next

        ' fProcessFiles takes each entry of arrFiles in turn. GetFiles returns full paths, so no
        ' folder has to be prepended before each delete.
        Dim fProcessFiles As String
        ' Deletes every file directly inside the temp folder, which also covers numbered files
        ' beyond the old count. Subfolders and their contents are untouched, because GetFiles
        ' without a search option lists only the top level.
        Dim arrFiles() As String = Directory.GetFiles(System.Windows.Forms.Application.StartupPath & "\temp")
        For Each fProcessFiles In arrFiles
            ' A file that cannot be deleted, such as one held open by another process, raises an
            ' error that On Error Resume Next skips. The loop then goes on with the remaining
            ' entries, so one locked file does not stop the rest from being removed.
            My.Computer.FileSystem.DeleteFile((fProcessFiles))
        Next

        Dim dsReverse As DataSet
        Dim dtReverse As DataTable
        ' A new dialog object is made on every click and configured just before ShowDialog. Its
        ' FileName is read again when the XML writer is created, so whatever path the user
        ' confirms becomes the output file.
        Dim dlgSave As New SaveFileDialog

        dsReverse = New DataSet
        dtReverse = New DataTable

        ' The counters are reset only after the temp cleanup above. That cleanup relies on the
        ' count left by the previous run to know how many numbered files to look for, so this
        ' reset must not move ahead of it.
        lnDisclosure = 1
        lnSyncfusionDisclosure = 1
        Dim cmdData As SqlClient.SqlCommand
        Dim strContextId As String
        Dim strValue As String
        Dim lnTAG As Long

        ' Set to -1 here, and this same variable is passed to every writer below.
        lnTAG = -1
        ' Or evaluates both tests. A closed or broken connection is replaced by a fresh one built
        ' from the registered connection string; an open one is reused as is.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            ' Every command and adapter below is created after this check, so all of them are
            ' bound to whichever connection object cnDraleTix holds once it is done. When the
            ' state is anything other than Closed or Broken, the existing object is kept as it is.
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            ' If Open fails, the error is skipped and the connection stays closed. Each later
            ' query on cnDraleTix then fails in the same silent way, while the XML writing carries
            ' on.
            cnDraleTix.Open()
        End If
        ' dtElementTaging and dsElementTaging keep their contents between clicks. They are cleared
        ' here and again around the Fill below, and dtElementTaging is then pointed at the
        ' refilled dataset table.
        dtElementTaging.Clear()
        dsElementTaging.Clear()
        ' ElementTagging rows are removed for the whole company across all years, while
        ' ContextReference below is removed only for the current FY. Both deletes run before the
        ' save dialog, so cancelling the dialog still leaves these rows removed from the database.
        StrSql = "Delete From ElementTagging Where CompanyID =" & intCompanyID.ToString
        ' For intCompanyID 7, the server receives Delete From ElementTagging Where CompanyID =7.
        ' The company ID is concatenated as its numeric text, whereas the FY in the
        ' ContextReference statements is sent through the @FY parameter.
        cmdData = New SqlClient.SqlCommand(StrSql, cnDraleTix)
        cmdData.ExecuteNonQuery()
        cmdData = Nothing
        ' The table is reloaded right after the delete, so dtElementTaging starts this run empty
        ' and is bound to daElementTaging. The Update near the end sends the table back through
        ' this same adapter, so the two must stay paired.
        StrSql = "Select * From ElementTagging Where CompanyID =" & intCompanyID.ToString
        ' The adapter is rebuilt from this select text on every run. The command builder near the
        ' end reads this SelectCommand to derive the insert, update and delete commands, so the
        ' table name and the column list here decide what those commands can save.
        daElementTaging = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        ' Fill adds rows to an existing table of the same name instead of replacing it. The
        ' dataset is therefore cleared first, so no row from an earlier run sits beside the fresh
        ' ones.
        dsElementTaging.Clear()
        daElementTaging.Fill(dsElementTaging, "ElementTagging")
        dtElementTaging.Clear()
        ' After this assignment, dtElementTaging refers to the table object inside dsElementTaging
        ' and not to a copy. Rows added through either name are the same rows that the Update near
        ' the end sends to the database.
        dtElementTaging = dsElementTaging.Tables("ElementTagging")
        ' Scoped to CompanyID and the current FY. The @FY parameter is added again to the
        ' adapter's select command because each new command object carries its own parameter
        ' collection.
        StrSql = "Delete From ContextReference Where CompanyID =" & intCompanyID.ToString & " And FY =@FY"
        ' For company 7, the text sent is Delete From ContextReference Where CompanyID =7 And FY
        ' =@FY, and strFY travels as the parameter value. Rows for other FY values of the same
        ' company remain in the table.
        cmdData = New SqlClient.SqlCommand(StrSql, cnDraleTix)
        cmdData.Parameters.AddWithValue("@FY", strFY)
        cmdData.ExecuteNonQuery()
        cmdData = Nothing
        StrSql = "Select * From ContextReference Where CompanyID =" & intCompanyID.ToString & " And FY =@FY"
        daContextReference = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        daContextReference.SelectCommand.Parameters.AddWithValue("@FY", strFY)
        ' Cleared for the same reason as the tagging dataset: a Fill into a table that already
        ' holds rows adds to it and does not replace it.
        dsContextReference.Clear()
        daContextReference.Fill(dsContextReference, "ContextReference")
        dtContextReference.Clear()
        ' Like dtElementTaging, dtContextReference now points at the dataset's own table. That
        ' table was refilled right after the delete, so for this company and FY it starts the run
        ' empty.
        dtContextReference = dsContextReference.Tables("ContextReference")

        ' The filter string pairs a label with a pattern, separated by a bar, for each of two
        ' entries: XML files first and all files second. The filter only narrows what the dialog
        ' lists. The handler writes XML content whatever extension the chosen name has.
        dlgSave.Filter = "XML files (*.xml)|*.xml|All files (*.*)|*.*"
        dlgSave.FilterIndex = 0

        ' The default name is built from the company name and FY. The user may change it, and only
        ' the path the dialog returns is used.
        dlgSave.FileName = frmCompanyIndex.txtCompanyName.Text & "-Financial Statement-FY-" & strFY

        dlgSave.Title = "GalreRen XBRL 2012 - Save Financial Statement"
        ' Cancel exits here, after the temp files and the database rows above have already been
        ' deleted. Nothing past this point runs, and the output file is never created.
        If (dlgSave.ShowDialog() = DialogResult.Cancel) Then
            ' At this exit the status label is empty, because it was cleared before the cleanup.
            ' dtElementTaging and dtContextReference hold the freshly emptied tables, and no XML
            ' writer has been created yet.
            Exit Sub
        End If
        Dim strRoundOff1 As String
        strRoundOff1 = "INF"
        ' Every listed level maps to "2", so the chosen level does not change the value. Only text
        ' outside this list, including an empty combo, keeps the "INF" default. The result is
        ' passed unchanged as strRoundOff1 to every writer below.
        Select Case frmCompanyIndex.cboLevelOfRounding.Text
            Case "Actual"
                strRoundOff1 = "2"
            Case "Thousands"
                strRoundOff1 = "2"
            Case "Lakhs"
                strRoundOff1 = "2"
            Case "Millions"
                strRoundOff1 = "2"
            Case "Crores"
                strRoundOff1 = "2"
            Case "Billions"
                strRoundOff1 = "2"
        End Select

        ' One writer instance carries the whole document and is handed to every writer call below,
        ' so they all append to the same stack of open elements. If a call leaves an element open,
        ' later output nests inside it until WriteEndDocument closes everything.
        Dim xwriter As XmlTextWriter
        ' Creates the chosen file, or truncates it if it already exists. UTF8Encoding(False)
        ' writes UTF-8 without a byte order mark.
        xwriter = New XmlTextWriter(dlgSave.FileName, New System.Text.UTF8Encoding(False))
        ' Indented formatting puts each child element on its own line, indented by two spaces by
        ' default. It changes only the layout and not the elements or values written.
        xwriter.Formatting = Formatting.Indented
        ' No DoEvents follows this assignment, so the label may not repaint until the first
        ' section below calls Application.DoEvents.
        lblStatus.Text = "Please wait File writing is in progress"
        ' Writes the XML declaration. The root element opened next stays open until
        ' WriteEndDocument at the end closes it.
        xwriter.WriteStartDocument()
        ' The comment node lands between the XML declaration and the root element. It carries
        ' Application.ProductVersion, the version string of the running assembly.
        xwriter.WriteComment("GalreRen XBRL Version - " & Application.ProductVersion.ToString)
        ' Prefixed names are written as literal text, and the prefixes are declared as plain xmlns
        ' attributes on the root. Any prefix used in a later element name therefore has to be
        ' declared in this list.
        xwriter.WriteStartElement("xbrli:xbrl")
        ' The taxonomy prefixes in-ci-ent, in-ca-ent, in-gaap, in-ca and their roles and types are
        ' declared here. So are link, xlink, xbrli, xbrldi and xbrldt for the XBRL instance,
        ' linkbase and dimension vocabularies, and iso4217 for currency measures. xsd and xs both
        ' name the XML Schema namespace. The attributes appear on the root start tag in the order
        ' they are written.
        xwriter.WriteAttributeString("xmlns:in-ci-ent", "http://www.icai.org/xbrl/taxonomy/2016-03-31/in-gaap/in-ci-ent")
        xwriter.WriteAttributeString("xmlns:link", "http://www.xbrl.org/2003/linkbase")
        xwriter.WriteAttributeString("xmlns:xlink", "http://www.w3.org/1999/xlink")
        xwriter.WriteAttributeString("xmlns:xbrli", "http://www.xbrl.org/2003/instance")
        xwriter.WriteAttributeString("xmlns:in-ca-ent", "http://www.icai.org/xbrl/taxonomy/2016-03-31/in-ca/in-ca-ent")
        xwriter.WriteAttributeString("xmlns:xsd", "http://www.w3.org/2001/XMLSchema")
        xwriter.WriteAttributeString("xmlns:negated", "http://www.xbrl.org/2009/role/negated")
        xwriter.WriteAttributeString("xmlns:net", "http://www.xbrl.org/2009/role/net")
        xwriter.WriteAttributeString("xmlns:nonnum", "http://www.xbrl.org/dtr/type/non-numeric")
        xwriter.WriteAttributeString("xmlns:num", "http://www.xbrl.org/dtr/type/numeric")
        xwriter.WriteAttributeString("xmlns:xs", "http://www.w3.org/2001/XMLSchema")
        xwriter.WriteAttributeString("xmlns:ref", "http://www.xbrl.org/2006/ref")
        xwriter.WriteAttributeString("xmlns:xl", "http://www.xbrl.org/2003/XLink")
        xwriter.WriteAttributeString("xmlns:xbrldt", "http://xbrl.org/2005/xbrldt")
        xwriter.WriteAttributeString("xmlns:xhtml", "http://www.w3.org/1999/xhtml")
        xwriter.WriteAttributeString("xmlns:iso4217", "http://www.xbrl.org/2003/iso4217")
        xwriter.WriteAttributeString("xmlns:in-ca", "http://www.icai.org/xbrl/taxonomy/2016-03-31/in-ca")
        xwriter.WriteAttributeString("xmlns:in-ca-types", "http://www.icai.org/xbrl/taxonomy/2016-03-31/in-ca-types")
        xwriter.WriteAttributeString("xmlns:in-ca-roles", "http://www.icai.org/xbrl/taxonomy/2016-03-31/in-ca-roles")
        xwriter.WriteAttributeString("xmlns:in-gaap", "http://www.icai.org/xbrl/taxonomy/2016-03-31/in-gaap")
        xwriter.WriteAttributeString("xmlns:in-gaap-roles", "http://www.icai.org/xbrl/taxonomy/2016-03-31/in-gaap-roles")
        xwriter.WriteAttributeString("xmlns:xbrldi", "http://xbrl.org/2006/xbrldi")
        xwriter.WriteAttributeString("xmlns:xsi", "http://www.w3.org/2001/XMLSchema-instance")
        ' The element name string carries the two xlink attributes inside it. With empty content,
        ' the writer ends the element as an empty, self-closing tag, so the attribute text is
        ' never repeated in an end tag. The link and xlink prefixes it uses are the ones declared
        ' on the root.
        xwriter.WriteElementString("link:schemaRef xlink:type=""simple"" xlink:href=""https://www.mca.gov.in/V3XBRL/2016/07/26/Taxonomy/CnI/in-ci-ent-2016-03-31.xsd""", "")
        ''Write Unit Information
        xwriter.WriteStartElement("xbrli:unit")
        ' Each unit is its own xbrli:unit element, closed by its own WriteEndElement, with the id
        ' as its only attribute.
        xwriter.WriteAttributeString("id", "INR")
        ' A fact refers to a unit by its id. Any unit reference written later must therefore match
        ' one of the four ids defined here, INR, INRPerShare, Shares or Pure, exactly and with the
        ' same case. The measure text resolves through the iso4217 declaration on the root.
        xwriter.WriteElementString("xbrli:measure", "iso4217:INR")
        xwriter.WriteEndElement()

        ' A ratio unit: the divide element nests a numerator of INR and a denominator of shares.
        ' The last two WriteEndElement calls close the divide element and then the unit itself.
        xwriter.WriteStartElement("xbrli:unit")
        xwriter.WriteAttributeString("id", "INRPerShare")
        xwriter.WriteStartElement("xbrli:divide")
        xwriter.WriteStartElement("xbrli:unitNumerator")
        xwriter.WriteElementString("xbrli:measure", "iso4217:INR")
        xwriter.WriteEndElement()
        xwriter.WriteStartElement("xbrli:unitDenominator")
        xwriter.WriteElementString("xbrli:measure", "xbrli:shares")
        xwriter.WriteEndElement()
        xwriter.WriteEndElement()
        xwriter.WriteEndElement()

        ' Shares and Pure follow the same single-measure shape as INR. Only the id and the measure
        ' text differ.
        xwriter.WriteStartElement("xbrli:unit")
        xwriter.WriteAttributeString("id", "Shares")
        xwriter.WriteElementString("xbrli:measure", "xbrli:shares")
        xwriter.WriteEndElement()

        ' Pure uses xbrli:pure, the measure for values that carry no currency or share unit.
        xwriter.WriteStartElement("xbrli:unit")
        xwriter.WriteAttributeString("id", "Pure")
        xwriter.WriteElementString("xbrli:measure", "xbrli:pure")
        xwriter.WriteEndElement()

        ' The combo text is matched exactly. Any other text, including empty, writes neither cash
        ' flow schedule, while the chosen text is still written later as TypeOfCashFlowStatement
        ' when non-empty.
        If frmCompanyIndex.cboCashFlowStatement.Text = "Direct Method" Then
            ' The two tests compare against different exact strings, so at most one cash flow
            ' schedule is written. A combo reading direct method in lower case matches neither
            ' test.
            lblStatus.Text = "Please wait checking and writing [100300] Cash flow statement, direct"
            ' DoEvents lets the status label repaint, since the whole run stays on the UI thread.
            Application.DoEvents()
            WriteSchedule("CashFlowDirectMethod", xwriter, lnTAG, strRoundOff1)
        End If
        If frmCompanyIndex.cboCashFlowStatement.Text = "Indirect Method" Then
            lblStatus.Text = "Please wait checking and writing [100400] Cash flow statement, indirect"
            Application.DoEvents()
            WriteSchedule("CashFlowIndirectMethod", xwriter, lnTAG, strRoundOff1)
        End If

        lblStatus.Text = "Please wait checking and writing Schedule - Share capital"
        Application.DoEvents()
        ' Share capital, and the current-year class details after it, are written on every run
        ' that gets this far, for both report natures.
        WriteSchedule("Share Capital", xwriter, lnTAG, strRoundOff1)

        ' Class details are written once, then summed per member in this order: equity shares,
        ' preference shares, then the overall share capital member. The previous-year block
        ' repeats the same order.
        WriteShareCapitaldetails("DetailsOfClassesOfShareCapitalFY12", xwriter, lnTAG, strRoundOff1, "DisclosureOfClassesOfShareCapitalTable", strFY, 0)

        ' The member name decides which summation is written: equity shares, then preference
        ' shares, then the total share capital member. All three calls share the source name,
        ' table and year, and pass 0 as the last argument.
        WriteShareCapitaldetailsSummationMember("DetailsOfClassesOfShareCapitalFY12", xwriter, lnTAG, strRoundOff1, "DisclosureOfClassesOfShareCapitalTable", strFY, "EquitySharesMember", 0)
        WriteShareCapitaldetailsSummationMember("DetailsOfClassesOfShareCapitalFY12", xwriter, lnTAG, strRoundOff1, "DisclosureOfClassesOfShareCapitalTable", strFY, "PreferenceSharesMember", 0)
        WriteShareCapitaldetailsSummationMember("DetailsOfClassesOfShareCapitalFY12", xwriter, lnTAG, strRoundOff1, "DisclosureOfClassesOfShareCapitalTable", strFY, "ShareCapitalMember", 0)
        ' This pattern repeats throughout: each current-year detail call is followed by the same
        ' call with strPreviousYear, but only when this is not the first year of filing. The
        ' first-year check box alone decides whether previous-year detail is written.
        If chkFirstYearOfFiling.Checked = False Then
            ' With the first-year box unticked, share capital makes eight detail calls, four for
            ' each year. With the box ticked it makes four, all for strFY.
            WriteShareCapitaldetails("DetailsOfClassesOfShareCapitalFY12", xwriter, lnTAG, strRoundOff1, "DisclosureOfClassesOfShareCapitalTable", strPreviousYear, 0)

            WriteShareCapitaldetailsSummationMember("DetailsOfClassesOfShareCapitalFY12", xwriter, lnTAG, strRoundOff1, "DisclosureOfClassesOfShareCapitalTable", strPreviousYear, "EquitySharesMember", 0)
            WriteShareCapitaldetailsSummationMember("DetailsOfClassesOfShareCapitalFY12", xwriter, lnTAG, strRoundOff1, "DisclosureOfClassesOfShareCapitalTable", strPreviousYear, "PreferenceSharesMember", 0)
            WriteShareCapitaldetailsSummationMember("DetailsOfClassesOfShareCapitalFY12", xwriter, lnTAG, strRoundOff1, "DisclosureOfClassesOfShareCapitalTable", strPreviousYear, "ShareCapitalMember", 0)

        End If
        ' Written for the current FY only; no previous-year call follows.
        WriteDisclosureOfShareholdingMoreThanFivePerCentInCompany("DetailsOfShareHoldingFivePercentFY12", xwriter, lnTAG, strRoundOff1, "DisclosureOfShareholdingMoreThanFivePerCentInCompanyTable", strFY, 0, "TypeOfShare")

        ' Sections mostly follow three steps: set the status text, which shows the section code in
        ' brackets, call DoEvents so the label repaints, then write. Source names such as
        ' ReservsAndSurplus are passed exactly as spelled.
        lblStatus.Text = "Please wait checking and writing [200200] Notes - Reserves and surplus"
        Application.DoEvents()
        WriteSchedule("ReservsAndSurplus", xwriter, lnTAG, strRoundOff1)
        ' The last argument, Reserves-Opening, is passed unchanged for both years, and only the
        ' year argument differs between the two calls.
        WriteScheduleReservesAndSurplusDetails("Notes ResurveAndSurplus - ChangesInReserveFY12", xwriter, lnTAG, strRoundOff1, "StatementOfChangesInReservesTable", strFY, 0, "Reserves-Opening")
        If chkFirstYearOfFiling.Checked = False Then
            WriteScheduleReservesAndSurplusDetails("Notes ResurveAndSurplus - ChangesInReserveFY12", xwriter, lnTAG, strRoundOff1, "StatementOfChangesInReservesTable", strPreviousYear, 0, "Reserves-Opening")
        End If
        lblStatus.Text = "Please wait checking and writing [200300] Notes - Borrowings"
        Application.DoEvents()
        ' The borrowing schedule is written once, with no year argument. Only the detail and
        ' summary calls after it depend on the first-year box.
        WriteSchedule("NotesBorrowingFY12", xwriter, lnTAG, strRoundOff1)
        ' The details and the summary come from two separate source names but are written against
        ' the same table and axis.
        WriteScheduleDetailsOfBorrowings("NotesBorrowingFY12 - NotesDetailsOfBorrowingFY12", xwriter, lnTAG, strRoundOff1, "ClassificationOfBorrowingsTable", strFY, 0, "ClassificationBasedOnTimePeriodAxis")
        WriteScheduleDetailsOfBorrowings("NotesBorrowingFY12 - NotesDetailsOfBorrowingFY12Summary", xwriter, lnTAG, strRoundOff1, "ClassificationOfBorrowingsTable", strFY, 0, "ClassificationBasedOnTimePeriodAxis")
        If chkFirstYearOfFiling.Checked = False Then
            WriteScheduleDetailsOfBorrowings("NotesBorrowingFY12 - NotesDetailsOfBorrowingFY12", xwriter, lnTAG, strRoundOff1, "ClassificationOfBorrowingsTable", strPreviousYear, 0, "ClassificationBasedOnTimePeriodAxis")
            WriteScheduleDetailsOfBorrowings("NotesBorrowingFY12 - NotesDetailsOfBorrowingFY12Summary", xwriter, lnTAG, strRoundOff1, "ClassificationOfBorrowingsTable", strPreviousYear, 0, "ClassificationBasedOnTimePeriodAxis")

        End If
        ' Bond details are written per axis row, with no members. The current-year and
        ' previous-year calls differ only in the year argument.
        WriteScheduleDetailsWithoutMember("NotesBorrowingFY12 - NotesDetailsOfBondsOrDebenturesFY12", "DetailsOfBondsOrDebenturesAxis", xwriter, lnTAG, strRoundOff1, "DetailsOfBondsOrDebenturesTable", strFY, -1, "")
        If chkFirstYearOfFiling.Checked = False Then
            WriteScheduleDetailsWithoutMember("NotesBorrowingFY12 - NotesDetailsOfBondsOrDebenturesFY12", "DetailsOfBondsOrDebenturesAxis", xwriter, lnTAG, strRoundOff1, "DetailsOfBondsOrDebenturesTable", strPreviousYear, -1, "")
        End If

        lblStatus.Text = "Please wait checking and writing [200400] Notes - Non-current investments"
        Application.DoEvents()
        ' Non-current and current investments mirror each other: one schedule, then one detail
        ' call per year, each on its own axis and table.
        WriteSchedule("NotesNonCurrentInvestmentFY12", xwriter, lnTAG, strRoundOff1)
        WriteScheduleDetailsWithoutMember("NotesDetailsNonCurrentInvestmentFY12", "ClassificationOfNoncurrentInvestmentsAxis", xwriter, lnTAG, strRoundOff1, "DetailsOfNoncurrentInvestmentsTable", strFY, -1, "")
        If chkFirstYearOfFiling.Checked = False Then
            WriteScheduleDetailsWithoutMember("NotesDetailsNonCurrentInvestmentFY12", "ClassificationOfNoncurrentInvestmentsAxis", xwriter, lnTAG, strRoundOff1, "DetailsOfNoncurrentInvestmentsTable", strPreviousYear, -1, "")
        End If

        lblStatus.Text = "Please wait checking and writing [200500] Notes - Current investments"
        Application.DoEvents()
        WriteSchedule("NotesCurrentInvestmentFY12", xwriter, lnTAG, strRoundOff1)
        WriteScheduleDetailsWithoutMember("NotesDetailsCurrentInvestmentFY12", "ClassificationOfCurrentInvestmentsAxis", xwriter, lnTAG, strRoundOff1, "DetailsOfCurrentInvestmentsTable", strFY, -1, "")
        If chkFirstYearOfFiling.Checked = False Then
            WriteScheduleDetailsWithoutMember("NotesDetailsCurrentInvestmentFY12", "ClassificationOfCurrentInvestmentsAxis", xwriter, lnTAG, strRoundOff1, "DetailsOfCurrentInvestmentsTable", strPreviousYear, -1, "")
        End If

        ' No DoEvents follows in this section, so this status text may not repaint before the
        ' subclassification writers run. The next DoEvents comes with the additional balance sheet
        ' disclosures.
        lblStatus.Text = "Please wait checking and writing [200600] Notes - Subclassification and notes on liabilities and assets"
        WriteSchedule("NotesSubclassificationFY12", xwriter, lnTAG, strRoundOff1)

        ' Provisions use their own writer, given a table name and a year but no axis or member
        ' argument. The previous-year call differs only in the year.
        WriteDiscloserofBreakupofProvision("NotesSubclassificationFY12-DetailsBreakUpOfProvisionFY12", xwriter, lnTAG, strRoundOff1, "DisclosureOfBreakupOfProvisionsTable", strFY, 0)

        If chkFirstYearOfFiling.Checked = False Then
            WriteDiscloserofBreakupofProvision("NotesSubclassificationFY12-DetailsBreakUpOfProvisionFY12", xwriter, lnTAG, strRoundOff1, "DisclosureOfBreakupOfProvisionsTable", strPreviousYear, 0)

        End If

        ' Producing properties pass an empty string as the last argument for both years, as do the
        ' pre-producing property calls that follow.
        WriteScheduleDetailsOfProducingProperties("NotesSubclassificationFY12-DetailProducingProertiesFY12", xwriter, lnTAG, strRoundOff1, "DisclosureOfDetailsOfProducingPropertiesTable", strFY, 0, "")

        If chkFirstYearOfFiling.Checked = False Then
            WriteScheduleDetailsOfProducingProperties("NotesSubclassificationFY12-DetailProducingProertiesFY12", xwriter, lnTAG, strRoundOff1, "DisclosureOfDetailsOfProducingPropertiesTable", strPreviousYear, 0, "")
        End If

        ' Pre-producing properties repeat the gross carrying amount, depletion and carrying amount
        ' members for each year, in that order.
        WriteScheduleDetailsOfPreproducingProperties("NotesSubclassificationFY12-DisclosurePreproducingPropertiesFY12", xwriter, lnTAG, strRoundOff1, "DisclosureOfDetailsOfPreproducingPropertiesTable", strFY, "GrossCarryingAmountMember", 0, "")
        WriteScheduleDetailsOfPreproducingProperties("NotesSubclassificationFY12-DisclosurePreproducingPropertiesFY12", xwriter, lnTAG, strRoundOff1, "DisclosureOfDetailsOfPreproducingPropertiesTable", strFY, "DepletionMember", 0, "")

        WriteScheduleDetailsOfPreproducingProperties("NotesSubclassificationFY12-DisclosurePreproducingPropertiesFY12", xwriter, lnTAG, strRoundOff1, "DisclosureOfDetailsOfPreproducingPropertiesTable", strFY, "CarryingAmountOfPreproducingPropertiesMember", 0, "")

        If chkFirstYearOfFiling.Checked = False Then
            WriteScheduleDetailsOfPreproducingProperties("NotesSubclassificationFY12-DisclosurePreproducingPropertiesFY12", xwriter, lnTAG, strRoundOff1, "DisclosureOfDetailsOfPreproducingPropertiesTable", strPreviousYear, "GrossCarryingAmountMember", 0, "")
            WriteScheduleDetailsOfPreproducingProperties("NotesSubclassificationFY12-DisclosurePreproducingPropertiesFY12", xwriter, lnTAG, strRoundOff1, "DisclosureOfDetailsOfPreproducingPropertiesTable", strPreviousYear, "DepletionMember", 0, "")

            WriteScheduleDetailsOfPreproducingProperties("NotesSubclassificationFY12-DisclosurePreproducingPropertiesFY12", xwriter, lnTAG, strRoundOff1, "DisclosureOfDetailsOfPreproducingPropertiesTable", strPreviousYear, "CarryingAmountOfPreproducingPropertiesMember", 0, "")

        End If
        ' Five calls on the same table and member: one with an empty last argument, then one for
        ' each named loan category.
        WriteScheduleDetailsLoansAndAdvances("NotesSubclassificationFY12-LoansAndAdvancesFY12", xwriter, lnTAG, strRoundOff1, "LoansAndAdvancesTable", strFY, 0, "ClassificationBasedOnTimePeriodMember", "")
        WriteScheduleDetailsLoansAndAdvances("NotesSubclassificationFY12-LoansAndAdvancesFY12", xwriter, lnTAG, strRoundOff1, "LoansAndAdvancesTable", strFY, 0, "ClassificationBasedOnTimePeriodMember", "AdvanceTaxMember")
        WriteScheduleDetailsLoansAndAdvances("NotesSubclassificationFY12-LoansAndAdvancesFY12", xwriter, lnTAG, strRoundOff1, "LoansAndAdvancesTable", strFY, 0, "ClassificationBasedOnTimePeriodMember", "LoansAndAdvancesToRelatedPartiesMember")
        WriteScheduleDetailsLoansAndAdvances("NotesSubclassificationFY12-LoansAndAdvancesFY12", xwriter, lnTAG, strRoundOff1, "LoansAndAdvancesTable", strFY, 0, "ClassificationBasedOnTimePeriodMember", "OtherLoansAndAdvancesMember")
        WriteScheduleDetailsLoansAndAdvances("NotesSubclassificationFY12-LoansAndAdvancesFY12", xwriter, lnTAG, strRoundOff1, "LoansAndAdvancesTable", strFY, 0, "ClassificationBasedOnTimePeriodMember", "LoansAndAdvancesMember")

        If chkFirstYearOfFiling.Checked = False Then
            WriteScheduleDetailsLoansAndAdvances("NotesSubclassificationFY12-LoansAndAdvancesFY12", xwriter, lnTAG, strRoundOff1, "LoansAndAdvancesTable", strPreviousYear, 0, "LoansAndAdvancesGross", "")
            WriteScheduleDetailsLoansAndAdvances("NotesSubclassificationFY12-LoansAndAdvancesFY12", xwriter, lnTAG, strRoundOff1, "LoansAndAdvancesTable", strPreviousYear, 0, "LoansAndAdvancesGross", "AdvanceTaxMember")
            WriteScheduleDetailsLoansAndAdvances("NotesSubclassificationFY12-LoansAndAdvancesFY12", xwriter, lnTAG, strRoundOff1, "LoansAndAdvancesTable", strPreviousYear, 0, "LoansAndAdvancesGross", "LoansAndAdvancesToRelatedPartiesMember")
            WriteScheduleDetailsLoansAndAdvances("NotesSubclassificationFY12-LoansAndAdvancesFY12", xwriter, lnTAG, strRoundOff1, "LoansAndAdvancesTable", strPreviousYear, 0, "LoansAndAdvancesGross", "OtherLoansAndAdvancesMember")
            WriteScheduleDetailsLoansAndAdvances("NotesSubclassificationFY12-LoansAndAdvancesFY12", xwriter, lnTAG, strRoundOff1, "LoansAndAdvancesTable", strPreviousYear, 0, "LoansAndAdvancesGross", "LoansAndAdvancesMember")
        End If
        ' Every call to this writer in the handler passes False as its final argument, except the
        ' second material intangible assets pair, which passes True.
        WriteScheduleDetailsWithOneAxisAndMembers("NotesSubclassificationFY12-DetailsLongTermTradeReceivablesFY12", "ClassificationOfAssetsBasedOnSecurityAxis", xwriter, lnTAG, strRoundOff1, "ClassificationOfLongTermTradeReceivablesTable", strFY, 0, "LongTermTradeReceivablesGross", False)

        If chkFirstYearOfFiling.Checked = False Then
            WriteScheduleDetailsWithOneAxisAndMembers("NotesSubclassificationFY12-DetailsLongTermTradeReceivablesFY12", "ClassificationOfAssetsBasedOnSecurityAxis", xwriter, lnTAG, strRoundOff1, "ClassificationOfLongTermTradeReceivablesTable", strPreviousYear, 0, "LongTermTradeReceivablesGross", False)

        End If
        ' The ninth argument names a line item that differs per table. It is
        ' LongTermTradeReceivablesGross above, Inventories here and TradeReceivablesGross below,
        ' and it is an empty string for tables such as material intangible assets.
        WriteScheduleDetailsWithOneAxisAndMembers("NotesSubclassificationFY12-DetailsInventoriesFY12", "ClassificationOfInventoriesAxis", xwriter, lnTAG, strRoundOff1, "ClassificationOfInventoriesTable", strFY, 0, "Inventories", False)
        If chkFirstYearOfFiling.Checked = False Then
            WriteScheduleDetailsWithOneAxisAndMembers("NotesSubclassificationFY12-DetailsInventoriesFY12", "ClassificationOfInventoriesAxis", xwriter, lnTAG, strRoundOff1, "ClassificationOfInventoriesTable", strPreviousYear, 0, "Inventories", False)
        End If


        ' Trade receivables reuse ClassificationOfAssetsBasedOnSecurityAxis, the axis already used
        ' for long-term trade receivables, with a different table.
        WriteScheduleDetailsWithOneAxisAndMembers("NotesSubclassificationFY12-DetailsTradeReceivablesFY12", "ClassificationOfAssetsBasedOnSecurityAxis", xwriter, lnTAG, strRoundOff1, "SubclassificationOfTradeReceivablesTable", strFY, 0, "TradeReceivablesGross", False)
        If chkFirstYearOfFiling.Checked = False Then
            WriteScheduleDetailsWithOneAxisAndMembers("NotesSubclassificationFY12-DetailsTradeReceivablesFY12", "ClassificationOfAssetsBasedOnSecurityAxis", xwriter, lnTAG, strRoundOff1, "SubclassificationOfTradeReceivablesTable", strPreviousYear, 0, "TradeReceivablesGross", False)
        End If

        ' Bank balances and foreign bank balances each have their own axis and table. Each
        ' current-year call is followed by its own previous-year call before the next table
        ' starts.
        WriteScheduleDetailsWithoutMember("NotesSubclassificationFY12-DetailsBankBalanceFY12", "DetailsOfBalancesWithBanksAxis", xwriter, lnTAG, strRoundOff1, "DisclosureOfDetailsOfBalancesWithBanksTable", strFY, -1, "")
        If chkFirstYearOfFiling.Checked = False Then
            WriteScheduleDetailsWithoutMember("NotesSubclassificationFY12-DetailsBankBalanceFY12", "DetailsOfBalancesWithBanksAxis", xwriter, lnTAG, strRoundOff1, "DisclosureOfDetailsOfBalancesWithBanksTable", strPreviousYear, -1, "")
        End If
        WriteScheduleDetailsWithoutMember("NotesSubclassificationFY12-DetailsForeignBankBalanceFY12", "DetailsOfBalancesWithForeignBanksAxis", xwriter, lnTAG, strRoundOff1, "DisclosureOfDetailsOfBalancesWithForeignBanksTable", strFY, -1, "")
        If chkFirstYearOfFiling.Checked = False Then
            WriteScheduleDetailsWithoutMember("NotesSubclassificationFY12-DetailsForeignBankBalanceFY12", "DetailsOfBalancesWithForeignBanksAxis", xwriter, lnTAG, strRoundOff1, "DisclosureOfDetailsOfBalancesWithForeignBanksTable", strPreviousYear, -1, "")

        End If

        lblStatus.Text = "Please wait checking and writing [200700] Notes - Additional disclosures on balance sheet"
        Application.DoEvents()
        ' This schedule, the shareholding pattern, and the MSMED and investment movement details
        ' below all run under the status text set just above.
        WriteSchedule("AdditionalDetailsBalanceSheet", xwriter, lnTAG, strRoundOff1)
        ' Two axes here: the promoter/public pattern axis and the nationality or origin axis.
        WriteDetailsOfShareholdingPatternOfPromotersAndPublic("AddInfoBS-DetailsOfShareholdingPatternOfPromotersAndPublic", xwriter, lnTAG, strRoundOff1, "ShareholdingPatternOfPromotersAndPublicAxis", "ClassificationBasedOnNationalityOrOriginAxis", "DetailsOfShareholdingPatternOfPromotersAndPublicTable", strFY, 0, "")
        If chkFirstYearOfFiling.Checked = False Then
            WriteDetailsOfShareholdingPatternOfPromotersAndPublic("AddInfoBS-DetailsOfShareholdingPatternOfPromotersAndPublic", xwriter, lnTAG, strRoundOff1, "ShareholdingPatternOfPromotersAndPublicAxis", "ClassificationBasedOnNationalityOrOriginAxis", "DetailsOfShareholdingPatternOfPromotersAndPublicTable", strPreviousYear, 0, "")
        End If

        ' MSMED and acquisition and disposal details are both written for the previous year as
        ' well when the first-year box is unticked.
        WriteScheduleDetailsWithoutMember("NotesDetailsMSMEDFY12", "MicroSmallMediumEnterprisesAxis", xwriter, lnTAG, strRoundOff1, "DetailsOfDisclosuresRequiredUnderMSMEDAct2006Table", strFY, -1, "")
        If chkFirstYearOfFiling.Checked = False Then
            WriteScheduleDetailsWithoutMember("NotesDetailsMSMEDFY12", "MicroSmallMediumEnterprisesAxis", xwriter, lnTAG, strRoundOff1, "DetailsOfDisclosuresRequiredUnderMSMEDAct2006Table", strPreviousYear, -1, "")

        End If

        WriteScheduleDetailsWithoutMember("NotesAcquisitionDisposalInvestmentsFY12", "AcquisitionAndDisposalOfInvestmentsAxis", xwriter, lnTAG, strRoundOff1, "AcquisitionAndDisposalOfInvestmentsTable", strFY, -1, "")

        If chkFirstYearOfFiling.Checked = False Then
            WriteScheduleDetailsWithoutMember("NotesAcquisitionDisposalInvestmentsFY12", "AcquisitionAndDisposalOfInvestmentsAxis", xwriter, lnTAG, strRoundOff1, "AcquisitionAndDisposalOfInvestmentsTable", strPreviousYear, -1, "")
        End If
        '**************** Tangible Assets*********************************************
        lblStatus.Text = "Please wait checking and writing [201000] Notes - Tangible assets"
        Application.DoEvents()
        ' Tangible assets start with the schedule and then move to the grid of movement details
        ' below.
        WriteSchedule("NotesTangibleAssetsFY12", xwriter, lnTAG, strRoundOff1)

        ' Tangible asset movements are written for four flag combinations: all three flags off,
        ' and each flag on by itself. No call sets two flags. Each combination is written for the
        ' gross carrying amount, the accumulated depreciation and impairment, and the carrying
        ' amount members, giving twelve calls per year.
        WriteScheduleDetailsTangibleAsset(False, False, False, "Notes - Tangible assets - DisclosureOfTangibleAssetsFY12", xwriter, lnTAG, strRoundOff1, "DisclosureOfTangibleAssetsTable", strFY, "GrossCarryingAmountMember", 0, "")
        WriteScheduleDetailsTangibleAsset(False, False, False, "Notes - Tangible assets - DisclosureOfTangibleAssetsFY12", xwriter, lnTAG, strRoundOff1, "DisclosureOfTangibleAssetsTable", strFY, "AccumulatedDepreciationAndImpairmentMember", 0, "")
        WriteScheduleDetailsTangibleAsset(False, False, False, "Notes - Tangible assets - DisclosureOfTangibleAssetsFY12", xwriter, lnTAG, strRoundOff1, "DisclosureOfTangibleAssetsTable", strFY, "CarryingAmountMember", 0, "")

        WriteScheduleDetailsTangibleAsset(False, False, True, "Notes - Tangible assets - DisclosureOfTangibleAssetsFY12", xwriter, lnTAG, strRoundOff1, "DisclosureOfTangibleAssetsTable", strFY, "GrossCarryingAmountMember", 0, "")
        WriteScheduleDetailsTangibleAsset(False, False, True, "Notes - Tangible assets - DisclosureOfTangibleAssetsFY12", xwriter, lnTAG, strRoundOff1, "DisclosureOfTangibleAssetsTable", strFY, "AccumulatedDepreciationAndImpairmentMember", 0, "")
        WriteScheduleDetailsTangibleAsset(False, False, True, "Notes - Tangible assets - DisclosureOfTangibleAssetsFY12", xwriter, lnTAG, strRoundOff1, "DisclosureOfTangibleAssetsTable", strFY, "CarryingAmountMember", 0, "")

        WriteScheduleDetailsTangibleAsset(False, True, False, "Notes - Tangible assets - DisclosureOfTangibleAssetsFY12", xwriter, lnTAG, strRoundOff1, "DisclosureOfTangibleAssetsTable", strFY, "GrossCarryingAmountMember", 0, "")
        WriteScheduleDetailsTangibleAsset(False, True, False, "Notes - Tangible assets - DisclosureOfTangibleAssetsFY12", xwriter, lnTAG, strRoundOff1, "DisclosureOfTangibleAssetsTable", strFY, "AccumulatedDepreciationAndImpairmentMember", 0, "")
        WriteScheduleDetailsTangibleAsset(False, True, False, "Notes - Tangible assets - DisclosureOfTangibleAssetsFY12", xwriter, lnTAG, strRoundOff1, "DisclosureOfTangibleAssetsTable", strFY, "CarryingAmountMember", 0, "")

        WriteScheduleDetailsTangibleAsset(True, False, False, "Notes - Tangible assets - DisclosureOfTangibleAssetsFY12", xwriter, lnTAG, strRoundOff1, "DisclosureOfTangibleAssetsTable", strFY, "GrossCarryingAmountMember", 0, "")
        WriteScheduleDetailsTangibleAsset(True, False, False, "Notes - Tangible assets - DisclosureOfTangibleAssetsFY12", xwriter, lnTAG, strRoundOff1, "DisclosureOfTangibleAssetsTable", strFY, "AccumulatedDepreciationAndImpairmentMember", 0, "")
        WriteScheduleDetailsTangibleAsset(True, False, False, "Notes - Tangible assets - DisclosureOfTangibleAssetsFY12", xwriter, lnTAG, strRoundOff1, "DisclosureOfTangibleAssetsTable", strFY, "CarryingAmountMember", 0, "")

        ' The previous-year grid repeats the twelve current-year calls exactly, with
        ' strPreviousYear in place of strFY. A run that is not a first-year filing therefore makes
        ' twenty-four tangible asset detail calls.
        If chkFirstYearOfFiling.Checked = False Then
            WriteScheduleDetailsTangibleAsset(False, False, False, "Notes - Tangible assets - DisclosureOfTangibleAssetsFY12", xwriter, lnTAG, strRoundOff1, "DisclosureOfTangibleAssetsTable", strPreviousYear, "GrossCarryingAmountMember", 0, "")
            WriteScheduleDetailsTangibleAsset(False, False, False, "Notes - Tangible assets - DisclosureOfTangibleAssetsFY12", xwriter, lnTAG, strRoundOff1, "DisclosureOfTangibleAssetsTable", strPreviousYear, "AccumulatedDepreciationAndImpairmentMember", 0, "")
            WriteScheduleDetailsTangibleAsset(False, False, False, "Notes - Tangible assets - DisclosureOfTangibleAssetsFY12", xwriter, lnTAG, strRoundOff1, "DisclosureOfTangibleAssetsTable", strPreviousYear, "CarryingAmountMember", 0, "")

            WriteScheduleDetailsTangibleAsset(False, False, True, "Notes - Tangible assets - DisclosureOfTangibleAssetsFY12", xwriter, lnTAG, strRoundOff1, "DisclosureOfTangibleAssetsTable", strPreviousYear, "GrossCarryingAmountMember", 0, "")
            WriteScheduleDetailsTangibleAsset(False, False, True, "Notes - Tangible assets - DisclosureOfTangibleAssetsFY12", xwriter, lnTAG, strRoundOff1, "DisclosureOfTangibleAssetsTable", strPreviousYear, "AccumulatedDepreciationAndImpairmentMember", 0, "")
            WriteScheduleDetailsTangibleAsset(False, False, True, "Notes - Tangible assets - DisclosureOfTangibleAssetsFY12", xwriter, lnTAG, strRoundOff1, "DisclosureOfTangibleAssetsTable", strPreviousYear, "CarryingAmountMember", 0, "")

            WriteScheduleDetailsTangibleAsset(False, True, False, "Notes - Tangible assets - DisclosureOfTangibleAssetsFY12", xwriter, lnTAG, strRoundOff1, "DisclosureOfTangibleAssetsTable", strPreviousYear, "GrossCarryingAmountMember", 0, "")
            WriteScheduleDetailsTangibleAsset(False, True, False, "Notes - Tangible assets - DisclosureOfTangibleAssetsFY12", xwriter, lnTAG, strRoundOff1, "DisclosureOfTangibleAssetsTable", strPreviousYear, "AccumulatedDepreciationAndImpairmentMember", 0, "")
            WriteScheduleDetailsTangibleAsset(False, True, False, "Notes - Tangible assets - DisclosureOfTangibleAssetsFY12", xwriter, lnTAG, strRoundOff1, "DisclosureOfTangibleAssetsTable", strPreviousYear, "CarryingAmountMember", 0, "")

            WriteScheduleDetailsTangibleAsset(True, False, False, "Notes - Tangible assets - DisclosureOfTangibleAssetsFY12", xwriter, lnTAG, strRoundOff1, "DisclosureOfTangibleAssetsTable", strPreviousYear, "GrossCarryingAmountMember", 0, "")
            WriteScheduleDetailsTangibleAsset(True, False, False, "Notes - Tangible assets - DisclosureOfTangibleAssetsFY12", xwriter, lnTAG, strRoundOff1, "DisclosureOfTangibleAssetsTable", strPreviousYear, "AccumulatedDepreciationAndImpairmentMember", 0, "")
            WriteScheduleDetailsTangibleAsset(True, False, False, "Notes - Tangible assets - DisclosureOfTangibleAssetsFY12", xwriter, lnTAG, strRoundOff1, "DisclosureOfTangibleAssetsTable", strPreviousYear, "CarryingAmountMember", 0, "")
        End If

        ' Additional tangible asset information passes DepreciationMethodTangibleAssets as its
        ' last argument for both years.
        WriteScheduleDetailsTangibleAssetAddinfo("Notes - Tangible assets - DisclosureOfAdditionalInformationTangibleAssets", xwriter, lnTAG, strRoundOff1, "DisclosureOfAdditionalInformationTangibleAssetsTable", strFY, 0, "DepreciationMethodTangibleAssets")

        If chkFirstYearOfFiling.Checked = False Then
            WriteScheduleDetailsTangibleAssetAddinfo("Notes - Tangible assets - DisclosureOfAdditionalInformationTangibleAssets", xwriter, lnTAG, strRoundOff1, "DisclosureOfAdditionalInformationTangibleAssetsTable", strPreviousYear, 0, "DepreciationMethodTangibleAssets")
        End If


        '*************** Intangible asset ************************************************
        lblStatus.Text = "Please wait checking and writing [201100] Notes - Intangible assets"
        Application.DoEvents()
        ' Intangible assets follow the tangible pattern: schedule, a twelve-call grid per year,
        ' then additional information, and two material-asset tables after that.
        WriteSchedule("NotesIntangibleAssets", xwriter, lnTAG, strRoundOff1)

        ' The same twelve-call grid as tangible assets, with accumulated amortization and
        ' impairment in place of depreciation.
        WriteScheduleDetailsIntangibleAssetNew(False, False, False, "Notes - Intangible assets - DisclosureOfIntangibleAssetsFY12", xwriter, lnTAG, strRoundOff1, "DisclosureOfIntangibleAssetsTable", strFY, "GrossCarryingAmountMember", 0, "")
        WriteScheduleDetailsIntangibleAssetNew(False, False, False, "Notes - Intangible assets - DisclosureOfIntangibleAssetsFY12", xwriter, lnTAG, strRoundOff1, "DisclosureOfIntangibleAssetsTable", strFY, "AccumulatedAmortizationAndImpairmentMember", 0, "")
        WriteScheduleDetailsIntangibleAssetNew(False, False, False, "Notes - Intangible assets - DisclosureOfIntangibleAssetsFY12", xwriter, lnTAG, strRoundOff1, "DisclosureOfIntangibleAssetsTable", strFY, "CarryingAmountMember", 0, "")


        WriteScheduleDetailsIntangibleAssetNew(False, False, True, "Notes - Intangible assets - DisclosureOfIntangibleAssetsFY12", xwriter, lnTAG, strRoundOff1, "DisclosureOfIntangibleAssetsTable", strFY, "GrossCarryingAmountMember", 0, "")
        WriteScheduleDetailsIntangibleAssetNew(False, False, True, "Notes - Intangible assets - DisclosureOfIntangibleAssetsFY12", xwriter, lnTAG, strRoundOff1, "DisclosureOfIntangibleAssetsTable", strFY, "AccumulatedAmortizationAndImpairmentMember", 0, "")
        WriteScheduleDetailsIntangibleAssetNew(False, False, True, "Notes - Intangible assets - DisclosureOfIntangibleAssetsFY12", xwriter, lnTAG, strRoundOff1, "DisclosureOfIntangibleAssetsTable", strFY, "CarryingAmountMember", 0, "")

        WriteScheduleDetailsIntangibleAssetNew(False, True, False, "Notes - Intangible assets - DisclosureOfIntangibleAssetsFY12", xwriter, lnTAG, strRoundOff1, "DisclosureOfIntangibleAssetsTable", strFY, "GrossCarryingAmountMember", 0, "")
        WriteScheduleDetailsIntangibleAssetNew(False, True, False, "Notes - Intangible assets - DisclosureOfIntangibleAssetsFY12", xwriter, lnTAG, strRoundOff1, "DisclosureOfIntangibleAssetsTable", strFY, "AccumulatedAmortizationAndImpairmentMember", 0, "")
        WriteScheduleDetailsIntangibleAssetNew(False, True, False, "Notes - Intangible assets - DisclosureOfIntangibleAssetsFY12", xwriter, lnTAG, strRoundOff1, "DisclosureOfIntangibleAssetsTable", strFY, "CarryingAmountMember", 0, "")

        WriteScheduleDetailsIntangibleAssetNew(True, False, False, "Notes - Intangible assets - DisclosureOfIntangibleAssetsFY12", xwriter, lnTAG, strRoundOff1, "DisclosureOfIntangibleAssetsTable", strFY, "GrossCarryingAmountMember", 0, "")
        WriteScheduleDetailsIntangibleAssetNew(True, False, False, "Notes - Intangible assets - DisclosureOfIntangibleAssetsFY12", xwriter, lnTAG, strRoundOff1, "DisclosureOfIntangibleAssetsTable", strFY, "AccumulatedAmortizationAndImpairmentMember", 0, "")
        WriteScheduleDetailsIntangibleAssetNew(True, False, False, "Notes - Intangible assets - DisclosureOfIntangibleAssetsFY12", xwriter, lnTAG, strRoundOff1, "DisclosureOfIntangibleAssetsTable", strFY, "CarryingAmountMember", 0, "")

        If chkFirstYearOfFiling.Checked = False Then

            WriteScheduleDetailsIntangibleAssetNew(False, False, False, "Notes - Intangible assets - DisclosureOfIntangibleAssetsFY12", xwriter, lnTAG, strRoundOff1, "DisclosureOfIntangibleAssetsTable", strPreviousYear, "GrossCarryingAmountMember", 0, "")
            WriteScheduleDetailsIntangibleAssetNew(False, False, False, "Notes - Intangible assets - DisclosureOfIntangibleAssetsFY12", xwriter, lnTAG, strRoundOff1, "DisclosureOfIntangibleAssetsTable", strPreviousYear, "AccumulatedAmortizationAndImpairmentMember", 0, "")
            WriteScheduleDetailsIntangibleAssetNew(False, False, False, "Notes - Intangible assets - DisclosureOfIntangibleAssetsFY12", xwriter, lnTAG, strRoundOff1, "DisclosureOfIntangibleAssetsTable", strPreviousYear, "CarryingAmountMember", 0, "")

            WriteScheduleDetailsIntangibleAssetNew(False, False, True, "Notes - Intangible assets - DisclosureOfIntangibleAssetsFY12", xwriter, lnTAG, strRoundOff1, "DisclosureOfIntangibleAssetsTable", strPreviousYear, "GrossCarryingAmountMember", 0, "")
            WriteScheduleDetailsIntangibleAssetNew(False, False, True, "Notes - Intangible assets - DisclosureOfIntangibleAssetsFY12", xwriter, lnTAG, strRoundOff1, "DisclosureOfIntangibleAssetsTable", strPreviousYear, "AccumulatedAmortizationAndImpairmentMember", 0, "")
            WriteScheduleDetailsIntangibleAssetNew(False, False, True, "Notes - Intangible assets - DisclosureOfIntangibleAssetsFY12", xwriter, lnTAG, strRoundOff1, "DisclosureOfIntangibleAssetsTable", strPreviousYear, "CarryingAmountMember", 0, "")

            WriteScheduleDetailsIntangibleAssetNew(False, True, False, "Notes - Intangible assets - DisclosureOfIntangibleAssetsFY12", xwriter, lnTAG, strRoundOff1, "DisclosureOfIntangibleAssetsTable", strPreviousYear, "GrossCarryingAmountMember", 0, "")
            WriteScheduleDetailsIntangibleAssetNew(False, True, False, "Notes - Intangible assets - DisclosureOfIntangibleAssetsFY12", xwriter, lnTAG, strRoundOff1, "DisclosureOfIntangibleAssetsTable", strPreviousYear, "AccumulatedAmortizationAndImpairmentMember", 0, "")
            WriteScheduleDetailsIntangibleAssetNew(False, True, False, "Notes - Intangible assets - DisclosureOfIntangibleAssetsFY12", xwriter, lnTAG, strRoundOff1, "DisclosureOfIntangibleAssetsTable", strPreviousYear, "CarryingAmountMember", 0, "")

            WriteScheduleDetailsIntangibleAssetNew(True, False, False, "Notes - Intangible assets - DisclosureOfIntangibleAssetsFY12", xwriter, lnTAG, strRoundOff1, "DisclosureOfIntangibleAssetsTable", strPreviousYear, "GrossCarryingAmountMember", 0, "")
            WriteScheduleDetailsIntangibleAssetNew(True, False, False, "Notes - Intangible assets - DisclosureOfIntangibleAssetsFY12", xwriter, lnTAG, strRoundOff1, "DisclosureOfIntangibleAssetsTable", strPreviousYear, "AccumulatedAmortizationAndImpairmentMember", 0, "")
            WriteScheduleDetailsIntangibleAssetNew(True, False, False, "Notes - Intangible assets - DisclosureOfIntangibleAssetsFY12", xwriter, lnTAG, strRoundOff1, "DisclosureOfIntangibleAssetsTable", strPreviousYear, "CarryingAmountMember", 0, "")
        End If
        ' Called between the asset grid and the additional-information writer. Keep it ahead of
        ' that writer if these steps are reordered.
        Call InsertAddInfoToIntangibleAsset()
        ' UsefulLivesOrAmortizationRatesIntangibleAssets is passed as the last argument for both
        ' years.
        WriteScheduleDetailsIntangibleAssetAddinfo("Notes - Intangible assets - DisclosureOfAdditionalInformationIntangibleAssets", xwriter, lnTAG, strRoundOff1, "DisclosureOfAdditionalInformationIntangibleAssetsTable", strFY, 0, "UsefulLivesOrAmortizationRatesIntangibleAssets")
        If chkFirstYearOfFiling.Checked = False Then
            WriteScheduleDetailsIntangibleAssetAddinfo("Notes - Intangible assets - DisclosureOfAdditionalInformationIntangibleAssets", xwriter, lnTAG, strRoundOff1, "DisclosureOfAdditionalInformationIntangibleAssetsTable", strPreviousYear, 0, "UsefulLivesOrAmortizationRatesIntangibleAssets")

        End If

        ' Material individual intangible assets pass an empty ninth argument, so this table names
        ' no line item.
        WriteScheduleDetailsWithOneAxisAndMembers("Notes - Intangible assets - DisclosureOfInformationOnMaterialIndividualIntangibleAssets", "MaterialIndividualIntangibleAssetsAxis", xwriter, lnTAG, strRoundOff1, "DisclosureOfInformationOnMaterialIndividualIntangibleAssetsTable", strFY, 0, "", False)
        If chkFirstYearOfFiling.Checked = False Then
            WriteScheduleDetailsWithOneAxisAndMembers("Notes - Intangible assets - DisclosureOfInformationOnMaterialIndividualIntangibleAssets", "MaterialIndividualIntangibleAssetsAxis", xwriter, lnTAG, strRoundOff1, "DisclosureOfInformationOnMaterialIndividualIntangibleAssetsTable", strPreviousYear, 0, "", False)
        End If

        ' Same source, axis and table as the call above; only the final Boolean differs, so both
        ' variants are written for each year.
        WriteScheduleDetailsWithOneAxisAndMembers("Notes - Intangible assets - DisclosureOfInformationOnMaterialIndividualIntangibleAssets", "MaterialIndividualIntangibleAssetsAxis", xwriter, lnTAG, strRoundOff1, "DisclosureOfInformationOnMaterialIndividualIntangibleAssetsTable", strFY, 0, "", True)
        If chkFirstYearOfFiling.Checked = False Then
            WriteScheduleDetailsWithOneAxisAndMembers("Notes - Intangible assets - DisclosureOfInformationOnMaterialIndividualIntangibleAssets", "MaterialIndividualIntangibleAssetsAxis", xwriter, lnTAG, strRoundOff1, "DisclosureOfInformationOnMaterialIndividualIntangibleAssetsTable", strPreviousYear, 0, "", True)
        End If

        lblStatus.Text = "Please wait checking and writing [201600] Notes - Related party"
        Application.DoEvents()
        ' Related party details are written for both report natures, with a previous-year call
        ' when the box is unticked.
        WriteSchedule("NotesRelatedParty", xwriter, lnTAG, strRoundOff1)
        WriteScheduleDetailsWithoutMember("NotesDetailsOfRelatedPartyFY12", "CategoriesOfRelatedPartiesAxis", xwriter, lnTAG, strRoundOff1, "DisclosureOfRelationshipAndTransactionsBetweenRelatedPartiesTable", strFY, -1, "")
        If chkFirstYearOfFiling.Checked = False Then
            WriteScheduleDetailsWithoutMember("NotesDetailsOfRelatedPartyFY12", "CategoriesOfRelatedPartiesAxis", xwriter, lnTAG, strRoundOff1, "DisclosureOfRelationshipAndTransactionsBetweenRelatedPartiesTable", strPreviousYear, -1, "")
        End If

        ' Associates and joint ventures are written only when intNatureOfReport is 0. The demo
        ' check above treats a non-zero value as the consolidated statement.
        If intNatureOfReport = enumNatureOfReport.Standalone Then
            ' A fresh dataset per section keeps this fill apart from the shared datasets that hold
            ' the tagging and context rows.
            Dim objDsInvestmentAssociates As DataSet
            Dim dtInvestmentAssociates As DataTable
            Dim daInvestmentAssociates As SqlClient.SqlDataAdapter
            objDsInvestmentAssociates = New DataSet
            dtInvestmentAssociates = New DataTable
            ' ReportType in this query is always 0, because of the enclosing check.
            StrSql = "Select * From [NotesInvestmentInAssociatesDisclosure]  Where CompanyID = " & intCompanyID.ToString & " And ReportType = " & intNatureOfReport.ToString & " And FY =@FY"
            daInvestmentAssociates = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
            daInvestmentAssociates.SelectCommand.Parameters.AddWithValue("@FY", strFY)
            ' Fill creates a table named NotesInvestmentInAssociatesDisclosure in the new dataset.
            ' With no matching row, the table exists but is empty, and that is what the row count
            ' test below checks.
            daInvestmentAssociates.Fill(objDsInvestmentAssociates, "NotesInvestmentInAssociatesDisclosure")
            dtInvestmentAssociates = objDsInvestmentAssociates.Tables("NotesInvestmentInAssociatesDisclosure")
            ' Only the first matching row is read; any extra rows for the same company, report
            ' type and FY are ignored.
            If dtInvestmentAssociates.Rows.Count > 0 Then
                lblStatus.Text = "Please wait checking and writing [202400] Notes - Investments in associates"
                Application.DoEvents()
                ' The four cells are passed as raw objects straight from the first row, with no
                ' DBNull or emptiness test. All four calls therefore run whenever that row exists.
                WriteTaxonomyElement(xwriter, lnTAG, strRoundOff1, "DisclosureOfNotesOnInvestmentInAssociatesExplanatoryTextBlock", dtInvestmentAssociates.Rows(0)("DisclosureOfInvestmentInAssociatesExplanatory"), "", "")
                WriteTaxonomyElement(xwriter, lnTAG, strRoundOff1, "WhetherCompanyHasInvestedInAssociates", dtInvestmentAssociates.Rows(0)("WhetherInvested"), "", "")
                WriteTaxonomyElement(xwriter, lnTAG, strRoundOff1, "WhetherCompanyHasAssociatesWhichAreYetToCommenceOperations", dtInvestmentAssociates.Rows(0)("WhetherCompanyHasAssociatesWhichAreYetToCommenceOperations"), "", "")
                WriteTaxonomyElement(xwriter, lnTAG, strRoundOff1, "WhetherCompanyHasAssociatesLiquidatedOrSoldDuringYear", dtInvestmentAssociates.Rows(0)("WhetherCompanyHasAssociatesLiquidatedOrSoldDuringYear"), "", "")
            End If
            ' These three detail writers run even when the query above returned no row.
            WriteScheduleDetailsWithoutMember("NotesInvestmentInAssociatesDisclosureFY12", "InvestmentsInAssociatesAxis", xwriter, lnTAG, strRoundOff1, "DescriptionOfInformationOfAssociatesTable", strFY, -1, "")
            WriteScheduleDetailsWithoutMember("NotesInvestmentInAssociatesCommence2015", "AssociatesWhichAreYetToCommenceOperationsAxis", xwriter, lnTAG, strRoundOff1, "DetailsOfAssociatesWhichAreYetToCommenceOperationsTable", strFY, -1, "")
            WriteScheduleDetailsWithoutMember("NotesInvestmentInAssociatesLiquidated2015", "AssociatesLiquidatedOrSoldDuringYearAxis", xwriter, lnTAG, strRoundOff1, "DetailsOfAssociatesLiquidatedOrSoldDuringYearTable", strFY, -1, "")


        End If

        ' Joint ventures sit under a separate If with the same condition. Their output comes after
        ' all the associate output and before the consolidated section.
        If intNatureOfReport = enumNatureOfReport.Standalone Then
            lblStatus.Text = "Please wait checking and writing [202500] Notes - Financial reporting of interests in joint ventures"
            Application.DoEvents()
            WriteSchedule("NotesFinancialReportingofInterestsinJointVenturesFY12", xwriter, lnTAG, strRoundOff1)
            WriteScheduleDetailsWithoutMember("NotesFinancialReportingofInterestsinJointVenturesDiscloserFY12", "InterestsInSignificantJointVenturesAxis", xwriter, lnTAG, strRoundOff1, "DisclosureOfInterestsInSignificantJointVenturesTable", strFY, -1, "")
            WriteScheduleDetailsWithoutMember("NotesFinancialReportingofInterestsinJointVenturesCommence2015", "JointVenturesWhichAreYetToCommenceOperationsAxis", xwriter, lnTAG, strRoundOff1, "DetailsOfJointVenturesWhichAreYetToCommenceOperationsTable", strFY, -1, "")
            WriteScheduleDetailsWithoutMember("NotesFinancialReportingofInterestsinJointVenturesLiquidated2015", "JointVenturesLiquidatedOrSoldDuringYearAxis", xwriter, lnTAG, strRoundOff1, "DetailsOfJointVenturesLiquidatedOrSoldDuringYearTable", strFY, -1, "")

        End If
        ' Written only when the value is exactly 1. Any value other than 0 or 1 gets neither the
        ' standalone-only sections nor this one.
        If intNatureOfReport = enumNatureOfReport.Consolidated Then
            ' The consolidated schedule is followed by details for subsidiaries and for
            ' consolidated entities, both for the current FY only.
            lblStatus.Text = "Please wait checking and writing [202600] Notes - Consolidated financial statements"
            Application.DoEvents()

            WriteSchedule("NotesConsolidatedFinancialStatementsFY12", xwriter, lnTAG, strRoundOff1)
            WriteScheduleDetailsWithoutMember("NotesConsolidatedFinancialStatementsDiscloserFY12", "SubsidiariesAxis", xwriter, lnTAG, strRoundOff1, "DisclosureOfDetailsOfSubsidiariesTable", strFY, -1, "")
            WriteScheduleDetailsWithoutMember("NotesConsolidatedFinancialStatementsAddInfo", "EntitiesConsolidatedAxis", xwriter, lnTAG, strRoundOff1, "DisclosureOfDetailsOfEntitiesConsolidatedTable", strFY, -1, "")
        End If
        ' The balance sheet and the statement of profit and loss are written here, after the notes
        ' and consolidated sections, so their output follows those sections in the file.
        lblStatus.Text = "Please wait checking and writing [100100] Balance sheet"
        Application.DoEvents()
        WriteSchedule("BalanceSheetFY12", xwriter, lnTAG, strRoundOff1)

        lblStatus.Text = "Please wait checking and writing [100200] Statement of profit and loss"
        Application.DoEvents()
        WriteSchedule("IncomeStatementMain", xwriter, lnTAG, strRoundOff1)
        ' Foreign exchange, revenue, income and expense subclassification, and additional profit
        ' and loss information are one schedule call each, with no year-dependent detail calls.
        lblStatus.Text = "Please wait checking and writing [202200] Notes - Effects of changes in foreign exchange rates"
        Application.DoEvents()
        WriteSchedule("NotesForeignExchangeTransactions", xwriter, lnTAG, strRoundOff1)
        lblStatus.Text = "Please wait checking and writing [300100] Notes - Revenue"
        Application.DoEvents()
        WriteSchedule("NotesRevenueFY12", xwriter, lnTAG, strRoundOff1)
        lblStatus.Text = "Please wait checking and writing [300500] Notes - Subclassification and notes on income and expense"
        Application.DoEvents()
        WriteSchedule("NotesSubclassificationAndNotesOnIncomeAndExpensesFY12", xwriter, lnTAG, strRoundOff1)
        lblStatus.Text = "Please wait checking and writing Notes - Additional information statement of profit and loss"
        Application.DoEvents()
        WriteSchedule("AdditionalDetailsIncomeStatement", xwriter, lnTAG, strRoundOff1)

        ' Raw materials, goods purchased, manufactured goods, work in progress and trading
        ' purchases each pass their own line item as the ninth argument. Each uses the same
        ' pattern of a current-year call, then a previous-year call.
        WriteScheduleDetailsWithOneAxisAndMembers("NotesAdditionalInformationDetailsOfRawMaterialsConsumedFY12", "CategoriesOfRawMaterialsConsumedAxis", xwriter, lnTAG, strRoundOff1, "DetailsOfRawMaterialsConsumedTable", strFY, 0, "RawMaterialsConsumed", False)
        If chkFirstYearOfFiling.Checked = False Then
            WriteScheduleDetailsWithOneAxisAndMembers("NotesAdditionalInformationDetailsOfRawMaterialsConsumedFY12", "CategoriesOfRawMaterialsConsumedAxis", xwriter, lnTAG, strRoundOff1, "DetailsOfRawMaterialsConsumedTable", strPreviousYear, 0, "RawMaterialsConsumed", False)
        End If

        WriteScheduleDetailsWithOneAxisAndMembers("NotesAdditionalInformationDetailsOfGoodsPurchasedFY12", "CategoriesOfGoodsPurchasedAxis", xwriter, lnTAG, strRoundOff1, "DetailsOfGoodsPurchasedTable", strFY, 0, "GoodsPurchased", False)
        If chkFirstYearOfFiling.Checked = False Then
            WriteScheduleDetailsWithOneAxisAndMembers("NotesAdditionalInformationDetailsOfGoodsPurchasedFY12", "CategoriesOfGoodsPurchasedAxis", xwriter, lnTAG, strRoundOff1, "DetailsOfGoodsPurchasedTable", strPreviousYear, 0, "GoodsPurchased", False)
        End If

        WriteScheduleDetailsWithOneAxisAndMembers("NotesAdditionalInformationDetailsOfManufacturedAndTradedGoodsFY12", "CategoriesOfManufacturedAndTradedGoodsAxis", xwriter, lnTAG, strRoundOff1, "DetailsOfManufacturedAndTradedGoodsTable", strFY, 0, "DescriptionOfFinishedGoods", False)
        If chkFirstYearOfFiling.Checked = False Then
            WriteScheduleDetailsWithOneAxisAndMembers("NotesAdditionalInformationDetailsOfManufacturedAndTradedGoodsFY12", "CategoriesOfManufacturedAndTradedGoodsAxis", xwriter, lnTAG, strRoundOff1, "DetailsOfManufacturedAndTradedGoodsTable", strPreviousYear, 0, "DescriptionOfFinishedGoods", False)
        End If

        WriteScheduleDetailsWithOneAxisAndMembers("NotesAdditionalInformationDetailsOfWorkInProgressFY12", "CategoriesOfWorkInProgressAxis", xwriter, lnTAG, strRoundOff1, "DetailsOfWorkInProgressTable", strFY, 0, "WorkInProgress", False)
        If chkFirstYearOfFiling.Checked = False Then
            WriteScheduleDetailsWithOneAxisAndMembers("NotesAdditionalInformationDetailsOfWorkInProgressFY12", "CategoriesOfWorkInProgressAxis", xwriter, lnTAG, strRoundOff1, "DetailsOfWorkInProgressTable", strPreviousYear, 0, "WorkInProgress", False)
        End If

        WriteScheduleDetailsWithOneAxisAndMembers("NotesAdditionalInformationDetailsOfPurchasesAndSalesOfTradingCompaniesFY12", "CategoriesOfTradedGoodsAxis", xwriter, lnTAG, strRoundOff1, "DetailsOfPurchasesAndSalesOfTradingCompaniesTable", strFY, 0, "AmountOfPurchasesOfTradedGoods", False)
        If chkFirstYearOfFiling.Checked = False Then
            WriteScheduleDetailsWithOneAxisAndMembers("NotesAdditionalInformationDetailsOfPurchasesAndSalesOfTradingCompaniesFY12", "CategoriesOfTradedGoodsAxis", xwriter, lnTAG, strRoundOff1, "DetailsOfPurchasesAndSalesOfTradingCompaniesTable", strPreviousYear, 0, "AmountOfPurchasesOfTradedGoods", False)
        End If
        ' Spare parts and components have their own writer, with ValueConsumed as the last
        ' argument.
        WriteScheduleDetailsOfRawMaterialsSparePartsAndComponentsConsumed("NotesAdditionalInformationDetailsOfRawMaterialsSparePartsAndComponentsConsumedFY12", xwriter, lnTAG, strRoundOff1, "DetailsOfRawMaterialsSparePartsAndComponentsConsumedTable", strFY, 0, "ValueConsumed")
        If chkFirstYearOfFiling.Checked = False Then
            WriteScheduleDetailsOfRawMaterialsSparePartsAndComponentsConsumed("NotesAdditionalInformationDetailsOfRawMaterialsSparePartsAndComponentsConsumedFY12", xwriter, lnTAG, strRoundOff1, "DetailsOfPurchasesAndSalesOfTradingCompaniesTable", strPreviousYear, 0, "ValueConsumed")

        End If

        If intNatureOfReport = enumNatureOfReport.Standalone Then
            ' cmdReport and drReport exist only inside this block. The text block is read through
            ' a reader, not an adapter.
            Dim cmdReport As SqlClient.SqlCommand
            Dim drReport As SqlClient.SqlDataReader
            lblStatus.Text = "Please wait checking and writing [300700] Notes - Key managerial personnels and directors remuneration and other information"
            Application.DoEvents()
            ' For company 7 and report type 0, the query ends with Where FY =@FY And CompanyID =7
            ' And ReportType =0.
            StrSql = "Select * From  [NotesDirectorsRemunerationAndOtherInformation]  Where FY =@FY And CompanyID =" & intCompanyID.ToString & " And ReportType =" & intNatureOfReport.ToString
            cmdReport = New SqlClient.SqlCommand(StrSql, cnDraleTix)
            cmdReport.Parameters.AddWithValue("@FY", strFY)
            ' A SqlDataReader holds the shared connection until it is closed. The Close below must
            ' run before the next command on cnDraleTix, because a connection allows only one open
            ' reader unless multiple active result sets are enabled.
            drReport = cmdReport.ExecuteReader()
            ' Read returns False when no row matches, and execution goes straight to Close. When
            ' several rows match, only the first is read.
            If drReport.Read() Then
                ' DBNull is mapped to empty text, so a null column and an empty one both skip the
                ' element. IIf evaluates both branches, which causes no error here because reading
                ' a DBNull column does not throw.
                If IIf(IsDBNull(drReport("DisclosureOfKeyManagerialPersonnelsAndDirectorsAndRemunerationToKeyManagerialPersonnelsAndDirectorsExplanatoryTextBlock")), "", drReport("DisclosureOfKeyManagerialPersonnelsAndDirectorsAndRemunerationToKeyManagerialPersonnelsAndDirectorsExplanatoryTextBlock")) <> "" Then
                    WriteTaxonomyElement(xwriter, lnTAG, strRoundOff1, "DisclosureOfKeyManagerialPersonnelsAndDirectorsAndRemunerationToKeyManagerialPersonnelsAndDirectorsExplanatoryTextBlock", IIf(IsDBNull(drReport("DisclosureOfKeyManagerialPersonnelsAndDirectorsAndRemunerationToKeyManagerialPersonnelsAndDirectorsExplanatoryTextBlock")), "", drReport("DisclosureOfKeyManagerialPersonnelsAndDirectorsAndRemunerationToKeyManagerialPersonnelsAndDirectorsExplanatoryTextBlock")), "", "")
                End If
            End If
            drReport.Close()


            ' Director details are written for the current FY only, after the text block above.
            WriteScheduleDetailsWithoutMember("NotesDirectorsRemunerationAndOtherInformation-DetailsOfDirector2015", "KeyManagerialPersonnelsAndDirectorsAxis", xwriter, lnTAG, strRoundOff1, "DisclosureOfDirectorsAndRemunerationToDirectorsTable", strFY, -1, "")
        End If
        If intNatureOfReport = enumNatureOfReport.Standalone Then
            ' objDsTemp and dtTemp are declared again in a later If block. Each declaration is
            ' local to its own block, so the names do not clash.
            Dim objDsTemp As DataSet
            Dim dtTemp As DataTable
            Dim daTemp As SqlClient.SqlDataAdapter
            Dim strTemp As String
            objDsTemp = New DataSet
            dtTemp = New DataTable
            ' This query has the same shape as the associates query: company and report type are
            ' concatenated, and FY goes through the parameter.
            StrSql = "Select * From [NotesSubsidiaryInformationOthers]  Where CompanyID = " & intCompanyID.ToString & " And ReportType = " & intNatureOfReport.ToString & " And FY =@FY"
            daTemp = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
            daTemp.SelectCommand.Parameters.AddWithValue("@FY", strFY)
            daTemp.Fill(objDsTemp, "NotesSubsidiaryInformationOthers")
            dtTemp = objDsTemp.Tables("NotesSubsidiaryInformationOthers")
            ' Unlike associates, the subsidiary detail tables below are written only when the
            ' summary row exists.
            If dtTemp.Rows.Count > 0 Then
                lblStatus.Text = "Please wait checking and writing  [202800] Notes - Subsidiary information"
                Application.DoEvents()
                ' Calling ToString on a DBNull cell gives an empty string. A null column and an
                ' empty one both skip the text block.
                If dtTemp.Rows(0)("DisclosureOfSubsidiary").ToString <> "" Then
                    WriteTaxonomyElement(xwriter, lnTAG, strRoundOff1, "DisclosureOfSubsidiaryInformationExplanatoryTextBlock", dtTemp.Rows(0)("DisclosureOfSubsidiary"), "", "")
                End If
                ' The subsidiary flag is tested for emptiness before it is mapped. A stored No
                ' becomes false, while an empty or null column writes no element at all.
                If dtTemp.Rows(0)("CompanySubsidary").ToString <> "" Then
                    ' Yes/no text is normalised to lower-case "true" or "false". "Yes", "y", "1"
                    ' and "True" give "true"; any other text gives "false". This element is
                    ' written only when the column is non-empty.
                    Select Case UCase(dtTemp.Rows(0)("CompanySubsidary").ToString)
                        Case "TRUE", "1", "YES", "Y"
                            strTemp = "true"
                        Case Else
                            strTemp = "false"
                    End Select
                    WriteTaxonomyElement(xwriter, lnTAG, strRoundOff1, "WhetherCompanyHasSubsidiaryCompanies", strTemp, "", "")
                End If
                ' Passed through as text, unchanged.
                If dtTemp.Rows(0)("NumberOfSubsidiaryCompanies").ToString <> "" Then
                    ' The count is written as the column's text, so a stored 3 gives 3. A null
                    ' gives an empty string and skips the element.
                    WriteTaxonomyElement(xwriter, lnTAG, strRoundOff1, "NumberOfSubsidiaryCompanies", dtTemp.Rows(0)("NumberOfSubsidiaryCompanies").ToString, "", "")
                End If

                ' Written even when the column is null or empty. That case falls to Case Else and
                ' writes "false".
                Select Case UCase(dtTemp.Rows(0)("WhetherCompanyHasSubsidiaryCompaniesWhichAreYetToCommenceOperations").ToString)
                    Case "TRUE", "1", "YES", "Y"
                        strTemp = "true"
                    Case Else
                        strTemp = "false"
                End Select
                WriteTaxonomyElement(xwriter, lnTAG, strRoundOff1, "WhetherCompanyHasSubsidiaryCompaniesWhichAreYetToCommenceOperations", strTemp, "", "")

                ' The liquidated-or-sold flag uses the same mapping as the yet-to-commence flag.
                ' It is likewise written as false when the column is empty.
                Select Case UCase(dtTemp.Rows(0)("WhetherCompanyHasSubsidiaryCompaniesLiquidatedOrSoldDuringYear").ToString)
                    Case "TRUE", "1", "YES", "Y"
                        strTemp = "true"
                    Case Else
                        strTemp = "false"
                End Select
                WriteTaxonomyElement(xwriter, lnTAG, strRoundOff1, "WhetherCompanyHasSubsidiaryCompaniesLiquidatedOrSoldDuringYear", strTemp, "", "")
                ' Written between the yes/no flags and the section 129 text; the yet-to-commence
                ' and liquidated tables follow after it.
                WriteScheduleDetailsWithoutMember("NotesSubsidiaryInformationDiscloser2015", "SubsidiariesAxis", xwriter, lnTAG, strRoundOff1, "DetailsOfSubsidiariesTable", strFY, -1, "")
                ' The section 129 text is tested through ToString but passed as the raw cell, like
                ' the disclosure text above.
                If dtTemp.Rows(0)("DetailsIfExemptionIsGrantedForStatementUnderSection129").ToString <> "" Then
                    WriteTaxonomyElement(xwriter, lnTAG, strRoundOff1, "DetailsIfExemptionIsGrantedForStatementUnderSection129", dtTemp.Rows(0)("DetailsIfExemptionIsGrantedForStatementUnderSection129"), "", "")
                End If
                WriteScheduleDetailsWithoutMember("NotesSubsidiaryInformationCommence2015", "SubsidiariesWhichAreYetToCommenceOperationsAxis", xwriter, lnTAG, strRoundOff1, "DetailsOfSubsidiariesWhichAreYetToCommenceOperationsTable", strFY, -1, "")
                WriteScheduleDetailsWithoutMember("NotesSubsidiaryInformationLiquidated2015", "SubsidiariesLiquidatedOrSoldDuringYearAxis", xwriter, lnTAG, strRoundOff1, "DetailsOfSubsidiariesLiquidatedOrSoldDuringYearTable", strFY, -1, "")
            End If

        End If

        lblStatus.Text = "Please wait checking and writing [400200] Disclosures - Auditors report"
        Application.DoEvents()
        ' Auditors' report, qualifications and auditor details are written for the current FY
        ' only, and for both report natures.
        WriteSchedule("DisclosuresAuditorsReport", xwriter, lnTAG, strRoundOff1)
        WriteScheduleDetailsWithOneAxisAndMembers("DetailsAuditorOpinionFY12", "AuditorsQualificationsReservationsOrAdverseRemarksInAuditorsReportAxis", xwriter, lnTAG, strRoundOff1, "DisclosureOfAuditorsQualificationsReservationsOrAdverseRemarksInAuditorsReportTable", strFY, 0, "", False)
        WriteScheduleDetailsWithoutMember("DetailsAuditorFY12", "AuditorsAxis", xwriter, lnTAG, strRoundOff1, "DetailsRegardingAuditorsTable", strFY, -1, "")
        ' This status text is set and painted even when intNatureOfReport is 1. In that case
        ' nothing is written under it before the next section's text replaces it.
        lblStatus.Text = "Please wait checking and writing [400300] Disclosures - Signatories of balance sheet"
        Application.DoEvents()

        ' Signatory sections are written only when intNatureOfReport is 0, and each section also
        ' needs its own check box ticked on the company form.
        If intNatureOfReport = enumNatureOfReport.Standalone Then
            'Director
            If frmCompanyIndex.chkDirector.Checked Then
                Dim daDirector As SqlClient.SqlDataAdapter
                Dim objDsTemp As DataSet
                Dim dtTemp As DataTable
                objDsTemp = New DataSet
                dtTemp = New DataTable

                ' Returns the signing directors matched on company and full name, for this FY and
                ' report type.
                StrSql = "Select FirstName,MiddleName,LastName,Designation,DIN,DateOfSigning  From [Director Details] as A Right Join [Signatory Director] as B  on A.CompanyID = B.CompanyID And  A.FullName = B.DirectorName  Where A.CompanyID =" & intCompanyID.ToString() & " And B.FY =@FY  And B.ReportType =" & intNatureOfReport.ToString
                ' Because the WHERE clause tests A.CompanyID, a signatory row with no matching
                ' director record has a null A.CompanyID and drops out. Only signatories that
                ' match a Director Details row on both company and full name are returned. The
                ' query has no ORDER BY, so the order of the rows, and with it which director gets
                ' member 1, is the order the server returns.
                daDirector = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
                daDirector.SelectCommand.Parameters.AddWithValue("@FY", strFY)
                daDirector.Fill(objDsTemp, "Director")
                dtTemp = objDsTemp.Tables("Director")
                ' Fallback: if nothing is recorded for this report type, the same FY is queried
                ' again without the ReportType filter. In that case, rows saved under any report
                ' type are used. The company secretary, CFO and manager blocks follow the same
                ' rule.
                If dtTemp.Rows.Count = 0 Then
                    ' The retry drops only the ReportType condition, while CompanyID and FY still
                    ' apply. Fresh DataSet and DataTable objects are created first, so the second
                    ' result goes into a new, empty table.
                    StrSql = "Select FirstName,MiddleName,LastName,Designation,DIN,DateOfSigning  From [Director Details] as A Right Join [Signatory Director] as B  on A.CompanyID = B.CompanyID And  A.FullName = B.DirectorName  Where A.CompanyID =" & intCompanyID.ToString() & " And B.FY =@FY "
                    daDirector = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
                    daDirector.SelectCommand.Parameters.AddWithValue("@FY", strFY)
                    objDsTemp = New DataSet
                    dtTemp = New DataTable
                    daDirector.Fill(objDsTemp, "Director")
                    dtTemp = objDsTemp.Tables("Director")
                End If

                ' One context is written per director, and its axis member is numbered from 1. The
                ' first row gets member "1", the second "2", and so on.
                For lngCtr = 0 To dtTemp.Rows.Count - 1

                    ' Reset for each row. The element writes below pass whatever id this variable
                    ' holds after the context call.
                    strContextId = ""
                    ' The table name, the in-ca prefix and the axis are fixed, and only the member
                    ' text changes per row. With three directors returned, this runs with members
                    ' 1, 2 and 3. With no rows, the loop body never runs and no director context
                    ' is written.
                    CreateContextReferenceDuration(strContextId, xwriter, "DetailsOfDirectorsSigningFinancialStatementsTable", "in-ca", "DirectorsSigningFinancialStatementsAxis", (lngCtr + 1).ToString)

                    ' Each field is written only when it is neither null nor empty. A director
                    ' with only a first and a last name gets two elements and no middle name
                    ' element.
                    If IIf(IsDBNull(dtTemp.Rows(lngCtr)("FirstName")), "", dtTemp.Rows(lngCtr)("FirstName")) <> "" Then
                        WriteTaxonomyElement(xwriter, lnTAG, strRoundOff1, "FirstNameOfDirector", dtTemp.Rows(lngCtr)("FirstName"), "", strContextId)

                    End If
                    If IIf(IsDBNull(dtTemp.Rows(lngCtr)("MiddleName")), "", dtTemp.Rows(lngCtr)("MiddleName")) <> "" Then
                        WriteTaxonomyElement(xwriter, lnTAG, strRoundOff1, "MiddleNameOfDirector", dtTemp.Rows(lngCtr)("MiddleName"), "", strContextId)
                    End If
                    If IIf(IsDBNull(dtTemp.Rows(lngCtr)("LastName")), "", dtTemp.Rows(lngCtr)("LastName")) <> "" Then
                        WriteTaxonomyElement(xwriter, lnTAG, strRoundOff1, "LastNameOfDirector", dtTemp.Rows(lngCtr)("LastName"), "", strContextId)
                    End If
                    If IIf(IsDBNull(dtTemp.Rows(lngCtr)("Designation")), "", dtTemp.Rows(lngCtr)("Designation")) <> "" Then
                        WriteTaxonomyElement(xwriter, lnTAG, strRoundOff1, "DesignationOfDirector", dtTemp.Rows(lngCtr)("Designation"), "", strContextId)
                    End If
                    If IIf(IsDBNull(dtTemp.Rows(lngCtr)("DIN")), "", dtTemp.Rows(lngCtr)("DIN")) <> "" Then
                        ' The DIN is trimmed before writing; the other director fields are written
                        ' as stored.
                        WriteTaxonomyElement(xwriter, lnTAG, strRoundOff1, "DirectorIdentificationNumberOfDirector", dtTemp.Rows(lngCtr)("DIN").ToString.Trim, "", strContextId)
                    End If
                    If IIf(IsDBNull(dtTemp.Rows(lngCtr)("DateOfSigning")), "", dtTemp.Rows(lngCtr)("DateOfSigning")) <> "" Then
                        WriteTaxonomyElement(xwriter, lnTAG, strRoundOff1, "DateOfSigningOfFinancialStatementsByDirector", dtTemp.Rows(lngCtr)("DateOfSigning"), "", strContextId)
                    End If
                Next
            End If

            If frmCompanyIndex.chkCS.Checked Then

                Dim daSignatoryCS As SqlClient.SqlDataAdapter
                Dim dsSignatoryCS As DataSet
                Dim dtSignatoryCS As DataTable

                dsSignatoryCS = New DataSet
                dtSignatoryCS = New DataTable

                ' Only the company secretary's name, PAN and signing date are selected. For
                ' company 7 and report type 0, the first query ends with CompanyID =7 And FY =@FY
                ' And ReportType =0.
                StrSql = "Select NameOfCS,PAN,DateOfSigning  From [Signatory Company Secretary]  Where CompanyID =" & intCompanyID.ToString() & " And FY =@FY  And ReportType =" & intNatureOfReport.ToString
                daSignatoryCS = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
                daSignatoryCS.SelectCommand.Parameters.AddWithValue("@FY", strFY)


                daSignatoryCS.Fill(dsSignatoryCS, "Signatory Company Secretary")
                dtSignatoryCS = dsSignatoryCS.Tables("Signatory Company Secretary")
                ' This is the same fallback as for directors. The retry omits ReportType, and its
                ' result replaces the empty table.
                If dtSignatoryCS.Rows.Count = 0 Then
                    StrSql = "Select NameOfCS,PAN,DateOfSigning  From [Signatory Company Secretary]  Where CompanyID =" & intCompanyID.ToString() & " And FY =@FY "
                    daSignatoryCS = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
                    daSignatoryCS.SelectCommand.Parameters.AddWithValue("@FY", strFY)

                    dsSignatoryCS = New DataSet
                    dtSignatoryCS = New DataTable
                    daSignatoryCS.Fill(dsSignatoryCS, "Signatory Company Secretary")
                    dtSignatoryCS = dsSignatoryCS.Tables("Signatory Company Secretary")
                End If

                ' Only the first row is used, and its elements are written with no context id.
                ' Directors and managers, by contrast, get one context per row.
                If dtSignatoryCS.Rows.Count > 0 Then
                    ' Each of the three fields is tested on its own. A missing name does not stop
                    ' the PAN or the date from being written.
                    If IIf(IsDBNull(dtSignatoryCS.Rows(0)("NameOfCS")), "", dtSignatoryCS.Rows(0)("NameOfCS")) <> "" Then

                        WriteTaxonomyElement(xwriter, lnTAG, strRoundOff1, "NameOfCompanySecretary", dtSignatoryCS.Rows(0)("NameOfCS"), "", "")
                    End If
                    If IIf(IsDBNull(dtSignatoryCS.Rows(0)("PAN")), "", dtSignatoryCS.Rows(0)("PAN")) <> "" Then
                        WriteTaxonomyElement(xwriter, lnTAG, strRoundOff1, "PermanentAccountNumberOfCompanySecretary", dtSignatoryCS.Rows(0)("PAN"), "", "")
                    End If
                    If IIf(IsDBNull(dtSignatoryCS.Rows(0)("DateOfSigning")), "", dtSignatoryCS.Rows(0)("DateOfSigning")) <> "" Then
                        WriteTaxonomyElement(xwriter, lnTAG, strRoundOff1, "DateOfSigningOfFinancialStatementsByCompanySecretary", dtSignatoryCS.Rows(0)("DateOfSigning"), "", "")
                    End If
                End If
            End If


            If frmCompanyIndex.chkCFO.Checked Then

                Dim daSignatoryCFO As SqlClient.SqlDataAdapter
                Dim dsSignatoryCFO As DataSet
                Dim dtSignatoryCFO As DataTable

                dsSignatoryCFO = New DataSet
                dtSignatoryCFO = New DataTable

                ' The CFO block mirrors the company secretary block: the same columns apart from
                ' the name, the same fallback, only the first row used, and no context id.
                StrSql = "Select NameOfCFO,PAN,DateOfSigning  From [Signatory CFO]  Where CompanyID =" & intCompanyID.ToString() & " And FY =@FY  And ReportType =" & intNatureOfReport.ToString
                daSignatoryCFO = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
                daSignatoryCFO.SelectCommand.Parameters.AddWithValue("@FY", strFY)


                daSignatoryCFO.Fill(dsSignatoryCFO, "SignatoryCFO")
                dtSignatoryCFO = dsSignatoryCFO.Tables("SignatoryCFO")
                If dtSignatoryCFO.Rows.Count = 0 Then
                    StrSql = "Select NameOfCFO,PAN,DateOfSigning  From [Signatory CFO]  Where CompanyID =" & intCompanyID.ToString() & " And FY =@FY "
                    daSignatoryCFO = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
                    daSignatoryCFO.SelectCommand.Parameters.AddWithValue("@FY", strFY)

                    dsSignatoryCFO = New DataSet
                    dtSignatoryCFO = New DataTable
                    daSignatoryCFO.Fill(dsSignatoryCFO, "SignatoryCFO")
                    dtSignatoryCFO = dsSignatoryCFO.Tables("SignatoryCFO")
                End If
                If dtSignatoryCFO.Rows.Count > 0 Then
                    ' As with the secretary, each CFO field is tested separately, so any subset of
                    ' the three can appear in the output.
                    If IIf(IsDBNull(dtSignatoryCFO.Rows(0)("NameOfCFO")), "", dtSignatoryCFO.Rows(0)("NameOfCFO")) <> "" Then

                        WriteTaxonomyElement(xwriter, lnTAG, strRoundOff1, "NameOfChiefFinancialOfficer", dtSignatoryCFO.Rows(0)("NameOfCFO"), "", "")
                    End If
                    If IIf(IsDBNull(dtSignatoryCFO.Rows(0)("PAN")), "", dtSignatoryCFO.Rows(0)("PAN")) <> "" Then
                        ' The CFO PAN is trimmed, whereas the company secretary PAN above is
                        ' written as stored.
                        WriteTaxonomyElement(xwriter, lnTAG, strRoundOff1, "PermanentAccountNumberOfChiefFinancialOfficer", dtSignatoryCFO.Rows(0)("PAN").ToString.Trim, "", "")
                    End If
                    If IIf(IsDBNull(dtSignatoryCFO.Rows(0)("DateOfSigning")), "", dtSignatoryCFO.Rows(0)("DateOfSigning")) <> "" Then
                        WriteTaxonomyElement(xwriter, lnTAG, strRoundOff1, "DateOfSigningOfFinancialStatementsByChiefFinancialOfficer", dtSignatoryCFO.Rows(0)("DateOfSigning"), "", "")

                    End If
                End If
            End If


            'Manager
            If frmCompanyIndex.chkManager.Checked Then

                Dim dsSignatoryManager As DataSet
                Dim dtSignatoryManager As DataTable
                Dim daSignatoryManager As SqlClient.SqlDataAdapter

                dsSignatoryManager = New DataSet
                dtSignatoryManager = New DataTable
                ' Manager rows supply first, middle and last names, PAN and signing date. There is
                ' no designation or DIN column here, unlike the director query.
                StrSql = "Select FirstName,MiddleName,LastName,PAN ,DateOfSigning From [Signatory Manager]  Where CompanyID =" & intCompanyID.ToString() & " And FY =@FY  And ReportType =" & intNatureOfReport.ToString
                daSignatoryManager = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
                daSignatoryManager.SelectCommand.Parameters.AddWithValue("@FY", strFY)
                daSignatoryManager.Fill(dsSignatoryManager, "Signatory Manager")
                dtSignatoryManager = dsSignatoryManager.Tables("Signatory Manager")
                If dtSignatoryManager.Rows.Count = 0 Then
                    StrSql = "Select FirstName,MiddleName,LastName,PAN ,DateOfSigning From [Signatory Manager]  Where CompanyID =" & intCompanyID.ToString() & " And FY =@FY "
                    daSignatoryManager = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
                    daSignatoryManager.SelectCommand.Parameters.AddWithValue("@FY", strFY)

                    dsSignatoryManager = New DataSet
                    dtSignatoryManager = New DataTable
                    daSignatoryManager.Fill(dsSignatoryManager, "Signatory Manager")
                    dtSignatoryManager = dsSignatoryManager.Tables("Signatory Manager")
                End If


                ' Managers get their own table and axis, and their numbering starts again from 1.
                ' It does not continue from the directors.
                For lngCtr = 0 To dtSignatoryManager.Rows.Count - 1

                    strContextId = ""

                    ' The context uses DetailsOfManagerSigningFinancialStatementsTable and
                    ' ManagerSigningFinancialStatementsAxis under the in-ca prefix. Two managers
                    ' give members 1 and 2, the same numbers the first two directors get, but on a
                    ' different axis.
                    CreateContextReferenceDuration(strContextId, xwriter, "DetailsOfManagerSigningFinancialStatementsTable", "in-ca", "ManagerSigningFinancialStatementsAxis", (lngCtr + 1).ToString)

                    If IIf(IsDBNull(dtSignatoryManager.Rows(lngCtr)("FirstName")), "", dtSignatoryManager.Rows(lngCtr)("FirstName")) <> "" Then
                        WriteTaxonomyElement(xwriter, lnTAG, strRoundOff1, "FirstNameOfManager", dtSignatoryManager.Rows(lngCtr)("FirstName"), "", strContextId)

                    End If
                    If IIf(IsDBNull(dtSignatoryManager.Rows(lngCtr)("MiddleName")), "", dtSignatoryManager.Rows(lngCtr)("MiddleName")) <> "" Then
                        ' The middle name column feeds the SecondNameOfManager element.
                        WriteTaxonomyElement(xwriter, lnTAG, strRoundOff1, "SecondNameOfManager", dtSignatoryManager.Rows(lngCtr)("MiddleName"), "", strContextId)
                    End If
                    If IIf(IsDBNull(dtSignatoryManager.Rows(lngCtr)("LastName")), "", dtSignatoryManager.Rows(lngCtr)("LastName")) <> "" Then
                        WriteTaxonomyElement(xwriter, lnTAG, strRoundOff1, "LastNameOfManager", dtSignatoryManager.Rows(lngCtr)("LastName"), "", strContextId)
                    End If
                    If IIf(IsDBNull(dtSignatoryManager.Rows(lngCtr)("PAN")), "", dtSignatoryManager.Rows(lngCtr)("PAN")) <> "" Then
                        ' Unlike the CFO PAN, the manager PAN is passed as the raw cell without
                        ' trimming.
                        WriteTaxonomyElement(xwriter, lnTAG, strRoundOff1, "PermanentAccountNumberOfManager", dtSignatoryManager.Rows(lngCtr)("PAN"), "", strContextId)

                    End If

                    If IIf(IsDBNull(dtSignatoryManager.Rows(lngCtr)("DateOfSigning")), "", dtSignatoryManager.Rows(lngCtr)("DateOfSigning")) <> "" Then
                        WriteTaxonomyElement(xwriter, lnTAG, strRoundOff1, "DateOfSigningOfFinancialStatementsByManager", dtSignatoryManager.Rows(lngCtr)("DateOfSigning"), "", strContextId)
                    End If
                Next
            End If
        End If

        ' Directors' report sections are written for standalone only and for the current FY only.
        If intNatureOfReport = enumNatureOfReport.Standalone Then

            lblStatus.Text = "Please wait checking and writing [400400] Disclosures - Directors report"
            Application.DoEvents()
            ' The directors' report tables follow in a fixed sequence, and none of them has a
            ' previous-year call.
            WriteSchedule("DisclosuresDirectorReport", xwriter, lnTAG, strRoundOff1)
            WriteScheduleDetailsWithoutMember("DisclosuresDirectorReport-DetailsOfContractsArrangementsTransactionsNotAtArmsLengthBasis", "ContractsArrangementsTransactionsNotAtArmsLengthBasisAxis", xwriter, lnTAG, strRoundOff1, "DetailsOfContractsArrangementsTransactionsNotAtArmsLengthBasisTable", strFY, -1, "")

            WriteScheduleDetailsWithoutMember("DisclosuresDirectorReport-DetailsOfMaterialContractsArrangementsTransactionsAtArmsLengthBasis", "MaterialContractsArrangementsTransactionsAtArmsLengthBasisAxis", xwriter, lnTAG, strRoundOff1, "DetailsOfMaterialContractsArrangementsTransactionsAtArmsLengthBasisTable", strFY, -1, "")

            ' Principal business activities, shareholding pattern and indebtedness use the
            ' axis-and-members writer. The shareholding pattern passes
            ' NumberOfDematSharesHeld-Opening and indebtedness passes PrincipalAmount-Opening as
            ' their line items.
            WriteScheduleDetailsWithOneAxisAndMembers("DisclosuresDirectorReport-DetailsOfPrincipalBusinessActivities", "PrincipalBusinessActivitiesOfCompanyAxis", xwriter, lnTAG, strRoundOff1, "DetailsOfPrincipalBusinessActivitiesContributing10PercentOrMoreOfTotalTurnoverOfCompanyTable", strFY, 0, "", False)


            WriteScheduleDetailsWithoutMember("DisclosuresDirectorReport-ParticularsOfHoldingSubsidiaryAndAssociateCompanies", "ParticularsOfCompaniesAxis", xwriter, lnTAG, strRoundOff1, "ParticularsOfHoldingSubsidiaryAndAssociateCompaniesTable", strFY, -1, "")


            WriteScheduleDetailsWithOneAxisAndMembers("DisclosuresDirectorReport-DetailsOfShareholdingPattern", "ShareholdingPatternAxis", xwriter, lnTAG, strRoundOff1, "DetailsOfShareholdingPatternTable", strFY, 0, "NumberOfDematSharesHeld-Opening", False)

            WriteScheduleDetailsWithoutMember("DisclosuresDirectorReport-DetailsOfShareholdingOfPromoters", "PromotersAxis", xwriter, lnTAG, strRoundOff1, "DetailsOfShareholdingOfPromotersTable", strFY, -1, "")
            ' Each of these three pairs its own axis with the change-in-shareholding axis.
            WriteDisclosureWithTwoAxis("DisclosuresDirectorReport-DetailsOfChangeInPromotersShareholding", xwriter, lnTAG, strRoundOff1, "PromotersAxis", "ChangeInShareholdingAxis", "DetailsOfChangeInPromotersShareholdingTable", strFY, 0, "")
            WriteDisclosureWithTwoAxis("DisclosuresDirectorReport-DetailsOfShareholdingPatternOfTop10Shareholders", xwriter, lnTAG, strRoundOff1, "NameOfTop10ShareholderAxis", "ChangeInShareholdingAxis", "DetailsOfShareholdingPatternOfTop10ShareholdersTable", strFY, 0, "")
            WriteDisclosureWithTwoAxis("DisclosuresDirectorReport-DetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel", xwriter, lnTAG, strRoundOff1, "DirectorsAndKeyManagerialPersonnelAxis", "ChangeInShareholdingAxis", "DetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnelTable", strFY, 0, "")
            WriteScheduleDetailsWithOneAxisAndMembers("DisclosuresDirectorReport-DetailsOfIndebtednessOfCompany", "IndebtednessAxis", xwriter, lnTAG, strRoundOff1, "DetailsOfIndebtednessOfCompanyTable", strFY, 0, "PrincipalAmount-Opening", False)


            ' Penalties, auditor and secretarial remarks, managerial remuneration, the employee
            ' stock schemes and the board report signatories are each one detail call without
            ' members.
            WriteScheduleDetailsWithoutMember("DisclosuresDirectorReport-DetailsOfPenaltyPunishmentCompoundingOfOffence", "OffenderAxis", xwriter, lnTAG, strRoundOff1, "DetailsOfPenaltyPunishmentCompoundingOfOffenceTable", strFY, -1, "")

            WriteScheduleDetailsWithoutMember("DisclosuresDirectorReport-DetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport", "AuditorsQualificationsReservationsAdverseRemarksInAuditorsReportAxis", xwriter, lnTAG, strRoundOff1, "DetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReportTable", strFY, -1, "")
            WriteScheduleDetailsWithoutMember("DisclosuresDirectorReport-DetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport", "CompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReportAxis", xwriter, lnTAG, strRoundOff1, "DetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReportTable", strFY, -1, "")

            WriteScheduleDetailsWithoutMember("DisclosuresDirectorReport-DetailsOfManagerialPersonnelsRemuneration", "ManagerialPersonnelsRemunerationAxis", xwriter, lnTAG, strRoundOff1, "DetailsOfManagerialPersonnelsRemunerationTable", strFY, -1, "")
            WriteScheduleDetailsWithoutMember("DisclosuresDirectorReport - DisclosuresRelatingToEmployeeStockOptionSchemeFY12", "CategoriesOfEmployeeStockOptionSchemeAxis", xwriter, lnTAG, strRoundOff1, "DisclosuresRelatingToEmployeeStockOptionSchemeTable", strFY, -1, "")

            WriteScheduleDetailsWithoutMember("DisclosuresDirectorReport - DisclosuresRelatingToEmployeeStockPurchaseSchemeFY12", "CategoriesOfEmployeeStockPurchaseSchemeAxis", xwriter, lnTAG, strRoundOff1, "DisclosuresRelatingToEmployeeStockPurchaseSchemeTable", strFY, -1, "")
            WriteScheduleDetailsWithoutMember("DisclosuresDirectorReport-DetailsOfDirectorsSigningBoardReport", "DirectorsSigningBoardReportAxis", xwriter, lnTAG, strRoundOff1, "DetailsOfDirectorsSigningBoardReportTable", strFY, -1, "")
        End If

        ' From here on, sections are written for both report natures unless a later If limits
        ' them.
        lblStatus.Text = "Please wait checking and writing [200800] Notes - Disclosure of accounting policies, changes in accounting policies and estimates"
        Application.DoEvents()
        WriteSchedule("NotesChangesInAccountingPolicies", xwriter, lnTAG, strRoundOff1)

        lblStatus.Text = "Please wait checking and writing [200900] Notes - Events occurring after balance sheet date"
        Application.DoEvents()
        WriteSchedule("NotesEventsOccuringAfterBalanceSheetDate", xwriter, lnTAG, strRoundOff1)

        lblStatus.Text = "Please wait checking and writing [201200] Notes - Employee benefits"
        Application.DoEvents()
        WriteSchedule("NotesEmployeeBenefits", xwriter, lnTAG, strRoundOff1)

        ' Defined benefit plans pair the plan axis with the plan categories axis. Unlike the
        ' two-axis tables in the directors' report, they also get a previous-year call.
        WriteDisclosureWithTwoAxis("NotesOfDefinedBenefitPlansFY12", xwriter, lnTAG, strRoundOff1, "DefinedBenefitPlansAxis", "DefinedBenefitPlansCategoriesAxis", "DisclosureOfDefinedBenefitPlansTable", strFY, 0, "")
        If chkFirstYearOfFiling.Checked = False Then
            WriteDisclosureWithTwoAxis("NotesOfDefinedBenefitPlansFY12", xwriter, lnTAG, strRoundOff1, "DefinedBenefitPlansAxis", "DefinedBenefitPlansCategoriesAxis", "DisclosureOfDefinedBenefitPlansTable", strPreviousYear, 0, "")
        End If

        lblStatus.Text = "Please wait checking and writing [201300] Notes - Segments"
        Application.DoEvents()
        WriteSchedule("NotesSegmentReporting", xwriter, lnTAG, strRoundOff1)

        ' Primary segments pass NatureOfPrimaryReportableSegment as the line item, and the
        ' secondary segment calls below pass NatureOfSecondaryReportableSegment.
        WriteScheduleDetailsWithOneAxisAndMembers("Notes - Segments - DetailsOfPrimaryReportableSegmentsFY12", "EnterprisesPrimaryReportableSegmentsAxis", xwriter, lnTAG, strRoundOff1, "DisclosureOfPrimaryReportableSegmentsTable", strFY, 0, "NatureOfPrimaryReportableSegment", False)
        If chkFirstYearOfFiling.Checked = False Then
            WriteScheduleDetailsWithOneAxisAndMembers("Notes - Segments - DetailsOfPrimaryReportableSegmentsFY12", "EnterprisesPrimaryReportableSegmentsAxis", xwriter, lnTAG, strRoundOff1, "DisclosureOfPrimaryReportableSegmentsTable", strPreviousYear, 0, "NatureOfPrimaryReportableSegment", False)
        End If


        WriteScheduleDetailsWithOneAxisAndMembers("Notes - Segments - DetailsOfSecondaryReportableSegmentsFY12", "EnterprisesSecondaryReportableSegmentsAxis", xwriter, lnTAG, strRoundOff1, "DisclosureOfPrimaryReportableSegmentsTable", strFY, 0, "NatureOfSecondaryReportableSegment", False)
        If chkFirstYearOfFiling.Checked = False Then
            WriteScheduleDetailsWithOneAxisAndMembers("Notes - Segments - DetailsOfSecondaryReportableSegmentsFY12", "EnterprisesSecondaryReportableSegmentsAxis", xwriter, lnTAG, strRoundOff1, "DisclosureOfPrimaryReportableSegmentsTable", strPreviousYear, 0, "NatureOfSecondaryReportableSegment", False)

        End If
        ' Geographical revenue and geographical asset details are both written without members,
        ' each for both years when the box is unticked.
        WriteScheduleDetailsWithoutMember("Notes - Segments - DetailsOFRevenueFromCustomersBasedOnCustomerLocationFY12", "GeographicalDisclosureOfRevenueFromCustomersBasedOnCustomerLocationAxis", xwriter, lnTAG, strRoundOff1, "AdditionalGeographicalDisclosureOfRevenueFromCustomersBasedOnCustomerLocationTable", strFY, -1, "")
        If chkFirstYearOfFiling.Checked = False Then
            WriteScheduleDetailsWithoutMember("Notes - Segments - DetailsOFRevenueFromCustomersBasedOnCustomerLocationFY12", "GeographicalDisclosureOfRevenueFromCustomersBasedOnCustomerLocationAxis", xwriter, lnTAG, strRoundOff1, "AdditionalGeographicalDisclosureOfRevenueFromCustomersBasedOnCustomerLocationTable", strPreviousYear, -1, "")
        End If
        WriteScheduleDetailsWithoutMember("Notes - Segments - DetailsOfOnAssetsBasedOnLocationOfAssetsFY12", "GeographicalDisclosureOfDetailsOnAssetsBasedOnLocationOfAssetsAxis", xwriter, lnTAG, strRoundOff1, "AdditionalGeographicalDisclosureOfDetailsOnAssetsBasedOnLocationOfAssetsTable", strFY, -1, "")
        If chkFirstYearOfFiling.Checked = False Then
            WriteScheduleDetailsWithoutMember("Notes - Segments - DetailsOfOnAssetsBasedOnLocationOfAssetsFY12", "GeographicalDisclosureOfDetailsOnAssetsBasedOnLocationOfAssetsAxis", xwriter, lnTAG, strRoundOff1, "AdditionalGeographicalDisclosureOfDetailsOnAssetsBasedOnLocationOfAssetsTable", strPreviousYear, -1, "")
        End If
        lblStatus.Text = "Please wait checking and writing [201400] Notes - Leases"
        Application.DoEvents()
        WriteSchedule("NotesLeases", xwriter, lnTAG, strRoundOff1)
        ' All four lease tables use MaturityAxis. The finance lease tables pass an empty line
        ' item, and the operating lease tables pass the payable or the receivable minimum payment
        ' line item.
        WriteScheduleDetailsWithOneAxisAndMembers("Notes - Leases - DetailsOfFinanceLeaseByLesseeFY12", "MaturityAxis", xwriter, lnTAG, strRoundOff1, "DisclosureOfMinimumFinanceLeasePaymentsAndPresentValueByLesseeTable", strFY, 0, "", False)
        If chkFirstYearOfFiling.Checked = False Then
            WriteScheduleDetailsWithOneAxisAndMembers("Notes - Leases - DetailsOfFinanceLeaseByLesseeFY12", "MaturityAxis", xwriter, lnTAG, strRoundOff1, "DisclosureOfMinimumFinanceLeasePaymentsAndPresentValueByLesseeTable", strPreviousYear, 0, "", False)
        End If


        WriteScheduleDetailsWithOneAxisAndMembers("Notes - Leases - DetailsOfOperatingLeaseByLesseeFY12", "MaturityAxis", xwriter, lnTAG, strRoundOff1, "DisclosureOfMinimumOperatingLeasePaymentsByLesseeTable", strFY, 0, "MinimumOperatingLeasePaymentsPayable", False)
        If chkFirstYearOfFiling.Checked = False Then
            WriteScheduleDetailsWithOneAxisAndMembers("Notes - Leases - DetailsOfOperatingLeaseByLesseeFY12", "MaturityAxis", xwriter, lnTAG, strRoundOff1, "DisclosureOfMinimumOperatingLeasePaymentsByLesseeTable", strPreviousYear, 0, "MinimumOperatingLeasePaymentsPayable", False)
        End If

        WriteScheduleDetailsWithOneAxisAndMembers("Notes - Leases - DetailsOfFinanceLeaseByLessorFY12", "MaturityAxis", xwriter, lnTAG, strRoundOff1, "DisclosureOfGrossInvestmentInLeaseAndPresentValueOfMinimumLeasePaymentsReceivableInFinanceLeaseByLessorTable", strFY, 0, "", False)
        If chkFirstYearOfFiling.Checked = False Then
            WriteScheduleDetailsWithOneAxisAndMembers("Notes - Leases - DetailsOfFinanceLeaseByLessorFY12", "MaturityAxis", xwriter, lnTAG, strRoundOff1, "DisclosureOfGrossInvestmentInLeaseAndPresentValueOfMinimumLeasePaymentsReceivableInFinanceLeaseByLessorTable", strPreviousYear, 0, "", False)
        End If


        WriteScheduleDetailsWithOneAxisAndMembers("Notes - Leases - DetailsOfFutureMinimumLeasePaymentsReceivableUnderNonCancellableOperatingLeasesByLessFY12", "MaturityAxis", xwriter, lnTAG, strRoundOff1, "DisclosureOfFutureMinimumLeasePaymentsReceivableUnderNonCancellableOperatingLeasesByLessorTable", strFY, 0, "MinimumOperatingLeasePaymentsReceivable", False)
        If chkFirstYearOfFiling.Checked = False Then
            WriteScheduleDetailsWithOneAxisAndMembers("Notes - Leases - DetailsOfFutureMinimumLeasePaymentsReceivableUnderNonCancellableOperatingLeasesByLessFY12", "MaturityAxis", xwriter, lnTAG, strRoundOff1, "DisclosureOfFutureMinimumLeasePaymentsReceivableUnderNonCancellableOperatingLeasesByLessorTable", strPreviousYear, 0, "MinimumOperatingLeasePaymentsReceivable", False)
        End If


        lblStatus.Text = "Please wait checking and writing [201500] Notes - Impairment"
        Application.DoEvents()
        WriteSchedule("NotesImpairmentAssets", xwriter, lnTAG, strRoundOff1)
        ' Impairment writes two axis-and-members tables, then uses a separate writer for losses
        ' recognised or reversed, each for both years.
        WriteScheduleDetailsWithOneAxisAndMembers("DetailsOfImpairmentLossAndReversalOfImpairmentLossFY12", "ClassesOfAssetsAxis", xwriter, lnTAG, strRoundOff1, "DisclosureOfImpairmentLossAndReversalOfImpairmentLossTable", strFY, 0, "", False)
        If chkFirstYearOfFiling.Checked = False Then
            WriteScheduleDetailsWithOneAxisAndMembers("DetailsOfImpairmentLossAndReversalOfImpairmentLossFY12", "ClassesOfAssetsAxis", xwriter, lnTAG, strRoundOff1, "DisclosureOfImpairmentLossAndReversalOfImpairmentLossTable", strPreviousYear, 0, "", False)
        End If

        WriteScheduleDetailsWithOneAxisAndMembers("DetailsOfImpairmentOfAssetsInPrimarySegmentDisclosureFormatFY12", "PrimaryReportableSegmentsAxis", xwriter, lnTAG, strRoundOff1, "DisclosureOfImpairmentOfAssetsInPrimarySegmentDisclosureFormatTable", strFY, 0, "", False)
        If chkFirstYearOfFiling.Checked = False Then
            WriteScheduleDetailsWithOneAxisAndMembers("DetailsOfImpairmentOfAssetsInPrimarySegmentDisclosureFormatFY12", "PrimaryReportableSegmentsAxis", xwriter, lnTAG, strRoundOff1, "DisclosureOfImpairmentOfAssetsInPrimarySegmentDisclosureFormatTable", strPreviousYear, 0, "", False)
        End If
        WriteScheduleDetailsOfImpairmentLossRecognisedOrReversed("DetailsOfImpairmentLossRecognisedOrReversedFY12", xwriter, lnTAG, strRoundOff1, "DisclosureOfImpairmentLossRecognisedOrReversedTable", strFY, 0, "")
        If chkFirstYearOfFiling.Checked = False Then
            WriteScheduleDetailsOfImpairmentLossRecognisedOrReversed("DetailsOfImpairmentLossRecognisedOrReversedFY12", xwriter, lnTAG, strRoundOff1, "DisclosureOfImpairmentLossRecognisedOrReversedTable", strPreviousYear, 0, "")
        End If


        lblStatus.Text = "Please wait checking and writing [201700] Notes - Government grants"
        Application.DoEvents()
        ' Government grants, borrowing cost, income taxes and discontinuing operations each set
        ' their own status text and call DoEvents before their schedule.
        WriteSchedule("NotesGovernmentGrantAndSubsidies", xwriter, lnTAG, strRoundOff1)

        lblStatus.Text = "Please wait checking and writing [201800] Notes - Borrowing cost"
        Application.DoEvents()
        WriteSchedule("NotesBorrowingCostFY12", xwriter, lnTAG, strRoundOff1)

        lblStatus.Text = "Please wait checking and writing [201900] Notes - Income taxes"
        Application.DoEvents()
        WriteSchedule("NotesProvisionsAndContingencies", xwriter, lnTAG, strRoundOff1)

        lblStatus.Text = "Please wait checking and writing [202000] Notes - Discontinuing operations"
        Application.DoEvents()
        WriteSchedule("NotesDiscontinuingOperations", xwriter, lnTAG, strRoundOff1)
        ' Only the detail call here depends on the first-year box. The schedule above it takes no
        ' year argument.
        WriteScheduleDetailsWithoutMember("NotesDODiscloserFY12", "DisclosureOfDiscontinuedOperationsAxis", xwriter, lnTAG, strRoundOff1, "DisclosureOfDiscontinuedOperationsTable", strFY, -1, "")


        If chkFirstYearOfFiling.Checked = False Then

            WriteScheduleDetailsWithoutMember("NotesDODiscloserFY12", "DisclosureOfDiscontinuedOperationsAxis", xwriter, lnTAG, strRoundOff1, "DisclosureOfDiscontinuedOperationsTable", strPreviousYear, -1, "")
        End If


        lblStatus.Text = "Please wait checking and writing [202100] Notes - Other provisions, contingent liabilities and contingent assets"
        Application.DoEvents()
        WriteSchedule("NotesOtherProvisionsContingentLiabilitiesandContingentAssetsFY12", xwriter, lnTAG, strRoundOff1)
        ' Other provisions and contingent liabilities each pass an empty line item and run for
        ' both years.
        WriteScheduleDetailsWithOneAxisAndMembers("NotesOtherProvisionDiscloserFY12", "ClassesOfOtherProvisionsAxis", xwriter, lnTAG, strRoundOff1, "DisclosureOfOtherProvisionsTable", strFY, 0, "", False)
        If chkFirstYearOfFiling.Checked = False Then
            WriteScheduleDetailsWithOneAxisAndMembers("NotesOtherProvisionDiscloserFY12", "ClassesOfOtherProvisionsAxis", xwriter, lnTAG, strRoundOff1, "DisclosureOfOtherProvisionsTable", strPreviousYear, 0, "", False)
        End If

        WriteScheduleDetailsWithOneAxisAndMembers("NotesOtherProvisionContingentLiabilitiesFY12", "ClassesOfContingentLiabilitiesAxis", xwriter, lnTAG, strRoundOff1, "DisclosureOfContingentLiabilitiesTable", strFY, 0, "", False)
        If chkFirstYearOfFiling.Checked = False Then
            WriteScheduleDetailsWithOneAxisAndMembers("NotesOtherProvisionContingentLiabilitiesFY12", "ClassesOfContingentLiabilitiesAxis", xwriter, lnTAG, strRoundOff1, "DisclosureOfContingentLiabilitiesTable", strPreviousYear, 0, "", False)
        End If

        ' No status text or DoEvents comes before the amalgamation schedule, so the label still
        ' shows the provisions text. Its details are written for the current FY only.
        WriteSchedule("NotesAmalgamationFY12", xwriter, lnTAG, strRoundOff1)
        WriteScheduleDetailsWithoutMember("NotesAmalgamationDiscloserFY12", "AmalgamationsAxis", xwriter, lnTAG, strRoundOff1, "DisclosureOfAmalgamationsTable", strFY, -1, "")
        lblStatus.Text = "Please wait checking and writing [202700] Notes - Cash flow statements"
        Application.DoEvents()
        WriteSchedule("NotesCashFlowStatementAndBalance", xwriter, lnTAG, strRoundOff1)

        lblStatus.Text = "Please wait checking and writing [300200] Notes - Construction contracts"
        Application.DoEvents()
        WriteSchedule("NotesConstructionContractsFY12", xwriter, lnTAG, strRoundOff1)

        lblStatus.Text = "Please wait checking and writing [300300] Notes - Earnings per share"
        Application.DoEvents()
        WriteSchedule("NotesEarningPerShare", xwriter, lnTAG, strRoundOff1)

        lblStatus.Text = "Please wait checking and writing [300400] Notes - Employee share-based payments"
        Application.DoEvents()
        WriteSchedule("NotesEmployeeSharebasedPaymentsFY12", xwriter, lnTAG, strRoundOff1)
        ' Share-based payment terms, option numbers with exercise prices, and remaining
        ' contractual life each run for both years when the box is unticked. Only the middle one
        ' uses the axis-and-members writer.
        WriteScheduleDetailsWithoutMember("DisclosureOfTermsAndConditionsFY12", "TypesOfEmployeeSharebasedPaymentArrangementsAxis", xwriter, lnTAG, strRoundOff1, "DisclosureOfTermsAndConditionsOfEmployeeSharebasedPaymentArrangementTable", strFY, -1, "")


        If chkFirstYearOfFiling.Checked = False Then

            WriteScheduleDetailsWithoutMember("DisclosureOfTermsAndConditionsFY12", "TypesOfEmployeeSharebasedPaymentArrangementsAxis", xwriter, lnTAG, strRoundOff1, "DisclosureOfTermsAndConditionsOfEmployeeSharebasedPaymentArrangementTable", strPreviousYear, -1, "")

        End If
        WriteScheduleDetailsWithOneAxisAndMembers("DisclosureOfNumberAndWeightedAverageExerciseFY12", "GroupsOfStockOptionsAxis", xwriter, lnTAG, strRoundOff1, "DisclosureOfNumberAndWeightedAverageExercisePricesOfStockOptionsTable", strFY, 0, "", False)
        If chkFirstYearOfFiling.Checked = False Then
            WriteScheduleDetailsWithOneAxisAndMembers("DisclosureOfNumberAndWeightedAverageExerciseFY12", "GroupsOfStockOptionsAxis", xwriter, lnTAG, strRoundOff1, "DisclosureOfNumberAndWeightedAverageExercisePricesOfStockOptionsTable", strPreviousYear, 0, "", False)
        End If

        WriteScheduleDetailsWithoutMember("DisclosureOfNumberAndWeightedAverageRemainingContractualLifeFY12", "RangesOfExercisePricesForOutstandingStockOptionsAxis", xwriter, lnTAG, strRoundOff1, "DisclosureOfNumberAndWeightedAverageRemainingContractualLifeOfOutstandingStockOptionsTable", strFY, -1, "")


        If chkFirstYearOfFiling.Checked = False Then

            WriteScheduleDetailsWithoutMember("DisclosureOfNumberAndWeightedAverageRemainingContractualLifeFY12", "RangesOfExercisePricesForOutstandingStockOptionsAxis", xwriter, lnTAG, strRoundOff1, "DisclosureOfNumberAndWeightedAverageRemainingContractualLifeOfOutstandingStockOptionsTable", strPreviousYear, -1, "")
        End If


        lblStatus.Text = "Please wait checking and writing [300800] Notes - Disclosures pertaining to real estate enterprises"
        Application.DoEvents()
        WriteSchedule("NotesDisclosurespertainingtorealestateFY12", xwriter, lnTAG, strRoundOff1)

        lblStatus.Text = "Please wait checking and writing [300900] Notes - Financial instruments"
        Application.DoEvents()
        WriteSchedule("NotesFinancialinstrumentsFY12", xwriter, lnTAG, strRoundOff1)
        ' CSR and secretarial audit sections are standalone-only and current-year only; the
        ' three-year net profit table is also written once.
        If intNatureOfReport = enumNatureOfReport.Standalone Then
            lblStatus.Text = "Please wait checking and writing [301000] Notes - Corporate social responsibility"
            Application.DoEvents()
            WriteSchedule("NotesCorporateSocialResponsibility", xwriter, lnTAG, strRoundOff1)
            WriteScheduleDetailsWithoutMember("NotesCorporateSocialResponsibility-ClassificationOfCSRSpendingTable", "ClassificationOfCSRSpendingAxis", xwriter, lnTAG, strRoundOff1, "ClassificationOfCSRSpendingTable", strFY, -1, "")
            WriteScheduleDetailsWithOneAxisAndMembers("NotesCorporateSocialResponsibility-NetProfitsForLastThreeFinancialYears", "NetProfitsForLastThreeFinancialYearsAxis", xwriter, lnTAG, strRoundOff1, "DisclosureOfNetProfitsForLastThreeFinancialYearsTable", strFY, 0, "", False)
        End If
        ' This is a second standalone test, separate from the CSR one, so the secretarial audit
        ' output follows the CSR output in the file.
        If intNatureOfReport = enumNatureOfReport.Standalone Then
            lblStatus.Text = "Please wait checking and writing [400500] Disclosures - Secretarial audit report"
            Application.DoEvents()
            WriteSchedule("SecretarialAuditReport", xwriter, lnTAG, strRoundOff1)
            WriteScheduleDetailsWithoutMember("SecretarialAuditReport-SignatoriesOfSecretarialAuditReport", "SignatoriesOfSecretarialAuditReportAxis", xwriter, lnTAG, strRoundOff1, "DetailsOfSignatoriesOfSecretarialAuditReportTable", strFY, -1, "")
        End If

        ' General information is the last block of facts, written before the product details and
        ' the footnotes.
        lblStatus.Text = "Please wait checking and writing [400100] Disclosure of general information about company"
        Application.DoEvents()
        ' General information is read straight from the company form's controls, not from the
        ' database.
        With frmCompanyIndex
            If .txtCompanyName.Text <> "" Then

                ' Each text box is compared only with an empty string. A box holding only spaces
                ' does not count as empty and is written as it is.
                WriteTaxonomyElement(xwriter, lnTAG, strRoundOff1, "NameOfCompany", .txtCompanyName.Text, "", "")
            End If
            If .txtCorporateID.Text <> "" Then
                WriteTaxonomyElement(xwriter, lnTAG, strRoundOff1, "CorporateIdentityNumber", .txtCorporateID.Text, "", "")
            End If
            If .txtPAN.Text <> "" Then
                WriteTaxonomyElement(xwriter, lnTAG, strRoundOff1, "PermanentAccountNumberOfEntity", .txtPAN.Text, "", "")
            End If
            ' Parts are joined with ", ", and a part is added only when its box is non-empty. For
            ' example, address "A Road", city "B Town", an empty PIN and state "C" give "A Road, B
            ' Town, C". The element is skipped only when the whole result is empty.
            strValue = .txtAddress.Text
            If .txtCity.Text <> "" Then
                strValue = strValue & ", " & .txtCity.Text
            End If
            If .txtPIN.Text <> "" Then
                strValue = strValue & ", " & .txtPIN.Text
            End If
            If .cboState.Text <> "" Then
                strValue = strValue & ", " & .cboState.Text
            End If
            If strValue <> "" Then
                WriteTaxonomyElement(xwriter, lnTAG, strRoundOff1, "AddressOfRegisteredOfficeOfCompany", strValue, "", "")
            End If
            If .txtTypeOfIndustry.Text <> "" Then
                WriteTaxonomyElement(xwriter, lnTAG, strRoundOff1, "TypeOfIndustry", .txtTypeOfIndustry.Text, "", "")
            End If
            ' A date is written only when the text parses as a date. Even then, the masked text is
            ' written exactly as typed, not reformatted.
            If IsDate(.mskRegistrationDate.Text) Then
                ' IsDate follows the current culture. A text with a day above 12 in the first
                ' position parses only on a day-first system, and a mask left blank fails; in
                ' either failing case the element is skipped.
                WriteTaxonomyElement(xwriter, lnTAG, strRoundOff1, "RegistrationDate", .mskRegistrationDate.Text, "", "")
            End If
            ' Written without an emptiness check, unlike most fields here. The same holds for the
            ' employee count, the web link, the registrar name and address, and the
            ' electronic-books answer.
            WriteTaxonomyElement(xwriter, lnTAG, strRoundOff1, "CategoryOrSubcategoryOfCompany", .txtCategorySubCategory.Text, "", "")
            ' Written as upper-case "YES" or "NO", not "true"/"false" as with the subsidiary
            ' flags. Any type other than "Listed", including an empty combo, gives "NO".
            Select Case .cboCompanyType.Text

                Case "Listed"
                    WriteTaxonomyElement(xwriter, lnTAG, strRoundOff1, "WhetherCompanyIsListedCompany", "YES", "", "")
                Case "Unlisted"
                    WriteTaxonomyElement(xwriter, lnTAG, strRoundOff1, "WhetherCompanyIsListedCompany", "NO", "", "")
                Case Else
                    WriteTaxonomyElement(xwriter, lnTAG, strRoundOff1, "WhetherCompanyIsListedCompany", "NO", "", "")

            End Select

            WriteTaxonomyElement(xwriter, lnTAG, strRoundOff1, "NumberOfEmployeesInTheCompanyAtTheEndOfTheFinancialYear", .txtNoOfEmployee.Text, "", "")
            ' The sustainability report answer is written as the combo text itself and is not
            ' mapped to YES/NO or true/false.
            If .cboPublishedSustainabilityReport.Text <> "" Then
                WriteTaxonomyElement(xwriter, lnTAG, strRoundOff1, "WhetherCompanyHasPublishedSustainabilityReportForTheFinancialYear", .cboPublishedSustainabilityReport.Text, "", "")
            End If
            If intNatureOfReport = enumNatureOfReport.Standalone Then
                ' The board meeting date is written only when intNatureOfReport is 0 and the text
                ' parses as a date.
                If IsDate(.mskDateOfBoardMeeting.Text) Then
                    WriteTaxonomyElement(xwriter, lnTAG, strRoundOff1, "DateOfBoardMeetingWhenFinalAccountsWereApproved", .mskDateOfBoardMeeting.Text, "", "")
                End If
            End If
            If .txtPeriodCovered.Text <> "" Then

                WriteTaxonomyElement(xwriter, lnTAG, strRoundOff1, "PeriodCoveredByFinancialStatements", .txtPeriodCovered.Text, "", "")
            End If
            If IsDate(.mskStartDate.Text) Then
                ' IsDate is checked only on the current-year start field. In the other branch, the
                ' previous-year text is passed without a date test of its own.
                If chkFirstYearOfFiling.Checked = True Then
                    WriteTaxonomyElement(xwriter, lnTAG, strRoundOff1, "DateOfStartOfReportingPeriod", .mskStartDate.Text, "", "")
                Else
                    ' The previous-year date goes in the argument that other calls leave empty.
                    ' The first-year branch passes an empty one, so only the current date is
                    ' written.
                    WriteTaxonomyElement(xwriter, lnTAG, strRoundOff1, "DateOfStartOfReportingPeriod", .mskStartDate.Text, .mskStartDatePY.Text, "")
                End If
            End If
            If IsDate(.mskEndDate.Text) Then
                If chkFirstYearOfFiling.Checked = True Then
                    WriteTaxonomyElement(xwriter, lnTAG, strRoundOff1, "DateOfEndOfReportingPeriod", .mskEndDate.Text, "", "")
                Else
                    ' The end date follows the start date's rule: only the current-year field goes
                    ' through IsDate.
                    WriteTaxonomyElement(xwriter, lnTAG, strRoundOff1, "DateOfEndOfReportingPeriod", .mskEndDate.Text, .mskEndDatePY.Text, "")
                End If
            End If
            If .cboNatureOfReport.Text <> "" Then
                ' The nature of report is written as the combo's display text. It is independent
                ' of intNatureOfReport, which drives all the section gating above.
                WriteTaxonomyElement(xwriter, lnTAG, strRoundOff1, "NatureOfReportStandaloneConsolidated", .cboNatureOfReport.Text, "", "")
            End If

            ' Fixed text, because this handler produces only financial statements.
            WriteTaxonomyElement(xwriter, lnTAG, strRoundOff1, "ContentOfReport", "Financial Statements", "", "")

            If .txtCurrency.Text <> "" Then
                WriteTaxonomyElement(xwriter, lnTAG, strRoundOff1, "DescriptionOfPresentationCurrency", .txtCurrency.Text, "", "")
            End If
            If .cboLevelOfRounding.Text <> "" Then
                ' The rounding text is written as chosen, while strRoundOff1 carries the separate
                ' value worked out before the file was opened.
                WriteTaxonomyElement(xwriter, lnTAG, strRoundOff1, "LevelOfRoundingUsedInFinancialStatements", .cboLevelOfRounding.Text, "", "")
            End If
            If .cboCashFlowStatement.Text <> "" Then

                WriteTaxonomyElement(xwriter, lnTAG, strRoundOff1, "TypeOfCashFlowStatement", .cboCashFlowStatement.Text, "", "")
            End If
            WriteTaxonomyElement(xwriter, lnTAG, strRoundOff1, "DisclosureWebLinkOfCompanyAtWhichAnnualReportIsPlaced", .txtDisclosureWebLink.Text, "", "")

            If intNatureOfReport = enumNatureOfReport.Standalone Then
                ' Each register-closed date is tested on its own, so one can be written without
                ' the other. Both are written only when intNatureOfReport is 0.
                If IsDate(.mskRegMemClosedFrom.Text) Then
                    WriteTaxonomyElement(xwriter, lnTAG, strRoundOff1, "DateFromWhichRegisterOfMembersRemainedClosed", .mskRegMemClosedFrom.Text, "", "")
                End If
                If IsDate(.mskRegMemClosedTo.Text) Then
                    WriteTaxonomyElement(xwriter, lnTAG, strRoundOff1, "DateTillWhichRegisterOfMembersRemainedClosed", .mskRegMemClosedTo.Text, "", "")
                End If
            End If

            ' The registrar name and address are written for both report natures.
            WriteTaxonomyElement(xwriter, lnTAG, strRoundOff1, "NameOfRegistrarAndTransferAgent", .txtNameOfRegistrar.Text, "", "")
            WriteTaxonomyElement(xwriter, lnTAG, strRoundOff1, "AddressAndContactDetailsOfRegistrarAndTransferAgent", .txtAddressOfRegistrar.Text, "", "")

            If intNatureOfReport = enumNatureOfReport.Standalone Then
                WriteTaxonomyElement(xwriter, lnTAG, strRoundOff1, "WhetherCompanyIsMaintainingBooksOfAccountAndOtherRelevantBooksAndPapersInElectronicForm", .cboMaintainBookOnline.Text, "", "")
                ' The combo text is matched exactly against "Yes". The extra schedule is skipped
                ' for any other text, while the answer itself is always written above.
                If .cboMaintainBookOnline.Text = "Yes" Then
                    WriteSchedule("CompanyOtherGeneralInfo", xwriter, lnTAG, strRoundOff1)
                End If
            End If
        End With
        ' Product and service details are written for standalone only, from the first matching row
        ' plus the detail table.
        If intNatureOfReport = enumNatureOfReport.Standalone Then

            lblStatus.Text = "Please wait checking and writing Details of Product And Services - Only In PL"
            Application.DoEvents()

            Dim cmdOnlyPL As SqlClient.SqlCommand
            Dim drOnlyPL As SqlClient.SqlDataReader
            ' The same one-reader rule applies here: drOnlyPL is closed before the product-detail
            ' writer issues its own query on cnDraleTix.
            StrSql = "Select * From  [Details of Product And Services - Other Info FY12]  Where FY =@FY And CompanyID =" & intCompanyID.ToString & " And ReportType =" & intNatureOfReport.ToString
            cmdOnlyPL = New SqlClient.SqlCommand(StrSql, cnDraleTix)
            cmdOnlyPL.Parameters.AddWithValue("@FY", strFY)
            drOnlyPL = cmdOnlyPL.ExecuteReader()
            If drOnlyPL.Read() Then
                ' The DBNull mapping turns a null into an empty string before the comparison, so
                ' only a non-empty total is written. The description below follows the same rule.
                If IIf(IsDBNull(drOnlyPL("TotalNumberOfProduct")), "", drOnlyPL("TotalNumberOfProduct")) <> "" Then
                    WriteTaxonomyElement(xwriter, lnTAG, strRoundOff1, "TotalNumberOfProductOrServiceCategory", IIf(IsDBNull(drOnlyPL("TotalNumberOfProduct")), "", drOnlyPL("TotalNumberOfProduct")), "", "")
                End If
                If IIf(IsDBNull(drOnlyPL("DescriptionOfPrincipleProduct")), "", drOnlyPL("DescriptionOfPrincipleProduct")) <> "" Then

                    WriteTaxonomyElement(xwriter, lnTAG, strRoundOff1, "DescriptionOfPrincipalProductOrServicesCategory", IIf(IsDBNull(drOnlyPL("DescriptionOfPrincipleProduct")), "", drOnlyPL("DescriptionOfPrincipleProduct")), "", "")

                End If


            End If
            drOnlyPL.Close()

            ' Product and service details run whether or not the Other Info row existed.
            WriteScheduleDetailsWithoutMember("Details of Product And ServicesFY12", "TypesOfPrincipalProductOrServicesAxis", xwriter, lnTAG, strRoundOff1, "DisclosureOfPrincipalProductOrServicesTable", strFY, -1, "")
        End If

        lblStatus.Text = "Please wait checking and writing FootNotes Of All Schedules"
        Application.DoEvents()

        Dim cmdCommandBuilder As SqlCommandBuilder

        cmdCommandBuilder = New SqlCommandBuilder

        ' The builder derives insert, update and delete commands from the adapter's select on
        ' ElementTagging. ADO.NET builds update and delete commands only when that select returns
        ' a primary key or unique column; inserts need no key.
        cmdCommandBuilder = New SqlCommandBuilder(daElementTaging)

        ' This runs after every writer and before the footnotes. The table was reloaded empty at
        ' the start, so any rows it holds now were added during this run, and they are saved
        ' before CollectAndWriteFootNotes runs.
        daElementTaging.Update(dtElementTaging)


        ' Footnotes are collected last, after every fact and context has been written and after
        ' the tagging rows are saved.
        Call CollectAndWriteFootNotes(xwriter, True, False)
        ' WriteEndDocument closes every element still open, here the xbrli:xbrl root, so no
        ' explicit WriteEndElement is needed for it.
        xwriter.WriteEndDocument()


        ' Flush writes any buffered output to the file before Close releases it.
        xwriter.Flush()
        ' Close flushes and releases the file. Until this point, the file on disk may be
        ' incomplete.
        xwriter.Close()
        ' The completion text and DoEvents let the label repaint before the modal message box
        ' appears.
        lblStatus.Text = "File Writing Completed"
        Application.DoEvents()
        ' Shown whenever execution reaches this line. Because errors are skipped, the message
        ' alone does not show that every section was written.
        MsgBox("XBRL Instance Document for Financial Stetement Created Successfully", MsgBoxStyle.Information)

    End Sub
End Class
