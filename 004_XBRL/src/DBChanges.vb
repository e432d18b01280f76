Imports System.Data.sqlclient
''' <summary>
''' Brings an existing SQL Server database up to the schema and reference data the program expects.
''' It does this by running fixed CREATE, ALTER, INSERT and UPDATE statements through the shared
''' connection cnDraleTix, each statement built in the shared string StrSql. Four routines group the
''' work. UpdateDBChanges opens or reopens the connection and creates the registration table.
''' DBChangesTaxonomy2016, DBChanges2019ForTaxonomy2016 and DBChanges2019ForCostingTaxonomy2019 each
''' call a fixed list of steps that add columns, create tables, insert element metadata or rewrite
''' rule text. Every step is written to survive a rerun: ALTERs and CREATEs rely on trapped errors,
''' table creation checks sys.tables first, and metadata inserts look for existing element rows. No
''' step raises an error to its caller; failures are either skipped silently or shown in a message
''' box and then cleared.
''' </summary>
Module DBChanges
    ''' <summary>
    ''' This is the only entry point here that calls CheckDBConnection. DBChangesTaxonomy2016,
    ''' DBChanges2019ForTaxonomy2016 and DBChanges2019ForCostingTaxonomy2019 use cnDraleTix as they
    ''' find it and need it to be open already.
    ''' </summary>
    Public Sub UpdateDBChanges()
        ' If the server cannot be reached, CheckDBConnection shows its message and returns
        ' normally, leaving cnDraleTix closed. The table creation below then fails on the closed
        ' connection, and that error is skipped as well. The user therefore sees one message for
        ' the connection and nothing for the table. A later call tries to reconnect, because a
        ' Closed state is one of the states that trigger a new connection.
        CheckDBConnection()
        ' This is set after CheckDBConnection, which traps its own errors, so it covers only the
        ' table creation below.
        On Error Resume Next
        ' This runs with cnDraleTix in whatever state CheckDBConnection left it. Nothing here
        ' checks that state again before the CREATE, and the routine returns normally whether or
        ' not the table was created.
        CreateRegistrationDetailTable()
    End Sub

    ''' <summary>
    ''' This creates the registration table. Repeat calls are absorbed by the error handler rather
    ''' than by a check.
    ''' </summary>
    Public Sub CreateRegistrationDetailTable()
        ' Because the handler is set before anything else, it also covers a cnDraleTix that is
        ' Nothing or closed. In that case ExecuteNonQuery throws, the error is skipped, and the
        ' routine ends without creating anything and without telling its caller.
        On Error Resume Next
        ' This first command object is never executed. It is replaced by one bound to StrSql and
        ' cnDraleTix once the statement text is ready.
        Dim mcmd As New SqlCommand
        ' There is no existence check. On a second run CREATE TABLE fails because the table
        ' exists, On Error Resume Next swallows the error, and the existing table and its rows are
        ' left unchanged. BlockLicense and IsMultiuser are tinyint, which holds 0 to 255 only.
        StrSql = "CREATE TABLE [dbo].[RegistrationDetails]([Id] [bigint] IDENTITY(1,1) NOT NULL,[UserID] [nvarchar](max) NULL,[Location] [nvarchar](max) NULL,[TPCRN] [nvarchar](max) NULL,[Password] [nvarchar](max) NULL," &
                "[LicenseComputerName] [nvarchar](max) NULL,[SiteKeyComputerName] [nvarchar](max) NULL,[SiteKey] [nvarchar](max) NULL,[FY] [nvarchar](max) NULL,[LicenseKey] [nvarchar](max) NULL,[BlockLicense] [tinyint] NULL,[IsMultiuser] [tinyint] NULL, CONSTRAINT [PK_RegistrationDetails] PRIMARY KEY CLUSTERED([Id] ASC)WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]) ON [PRIMARY] TEXTIMAGE_ON [PRIMARY]"
        ' Every routine in this module shares StrSql and overwrites it just before building its
        ' command. After any call, StrSql holds the last statement that routine ran, so code that
        ' reads it must not expect its value to survive a call into another routine here.
        mcmd = New SqlCommand(StrSql, cnDraleTix)
        ' For CREATE TABLE, ExecuteNonQuery returns -1 rather than a row count, and the value is
        ' not kept, so success shows only as the absence of an error. The Id identity starts at 1
        ' and steps by 1, so the first registration row written later gets Id 1 and the second
        ' gets 2.
        mcmd.ExecuteNonQuery()
        ' Assigning Nothing drops the reference without calling Dispose, and the command's
        ' resources are freed when the garbage collector reclaims it. Every command in this module
        ' ends the same way.
        mcmd = Nothing
    End Sub

    ''' <summary>
    ''' Callers get no result from this Sub. It catches every exception and reports failure only
    ''' through the message box, so code that needs to know whether the database is reachable has to
    ''' inspect cnDraleTix and its State afterwards. A connection that is already Open is left
    ''' untouched.
    ''' </summary>
    Public Sub CheckDBConnection()
        Try
            ' Only Closed and Broken cause a reconnect; a connection that is Open, Connecting,
            ' Executing or Fetching is kept as it is. If cnDraleTix is Nothing, a new connection
            ' is created and opened.
            If cnDraleTix Is Nothing OrElse cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
                ' A new SqlConnection object replaces the shared one instead of calling Open
                ' again, because ADO.NET does not reopen a Broken connection that has not been
                ' closed first.
                cnDraleTix = New SqlConnection(strRegConnectionString)
                ' If Open fails, cnDraleTix is left as a new, closed connection and the failure
                ' is shown to the user in a message box.
                cnDraleTix.Open()
            End If
        Catch ex As Exception
            ' MsgBoxStyle.Information shows an information icon and a single OK button, and
            ' execution waits until the user closes the box. ex.Message holds the text of whatever
            ' was thrown, for example a SqlException from Open when the server is unreachable or
            ' the login is refused.
            MsgBox("Error at DBChanges : CheckDBConnection " & vbCrLf & ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Each step traps its own errors, so a failure in one does not stop the later ones, and this
    ''' routine never raises to its caller. None of these steps calls CheckDBConnection.
    ''' </summary>
    Public Sub DBChangesTaxonomy2016()
        ' Each called step handles errors inside itself with its own handler, so this one is a
        ' second net. The five steps run in the order listed, whatever each one does.
        On Error Resume Next
        ' The five steps touch five different tables, and none reads what another writes, so their
        ' order could change without altering the result. None of them checks the connection. A
        ' closed cnDraleTix makes every step fail: three fail silently, and the two create-table
        ' steps show one message each.
        Call UpdateTableCompanyDocumentInfo()
        Call UpdateTableSignatoriesOfSecretarialAuditReport()
        ' The CSR table is created only if absent. On a database that has already been upgraded,
        ' this step reads sys.tables once and returns without writing anything.
        Call CheckNotesCorporateSocialResponsibilityNetProfitsForLastThreeFinancialYearsTable()
        Call UpdateTableDetailsAuditorOpinionFY12()
        ' The last step creates CompanyOtherGeneralInfo behind its own sys.tables check. Like the
        ' CSR step, it shows a message on failure and then lets DBChangesTaxonomy2016 finish
        ' normally.
        Call CheckCompanyOtherGeneralInfoTable()
    End Sub

    ''' <summary>
    ''' The new column is nullable and has no default. Existing signatory rows read NULL in it until
    ''' something writes a value, so code that reads it has to handle NULL. In SQL Server, adding a
    ''' nullable column without a default changes only table metadata, so the ALTER is quick even on
    ''' a large table.
    ''' </summary>
    Public Sub UpdateTableSignatoriesOfSecretarialAuditReport()
        On Error Resume Next
        ' ALTER TABLE ADD fails when the column already exists. On Error Resume Next swallows
        ' that, which is what lets this run again on an upgraded database. Any other failure, such
        ' as a missing table, is swallowed the same way.
        StrSql = "Alter Table [SecretarialAuditReport-SignatoriesOfSecretarialAuditReport] Add CertificateOfPracticeNumberOfSecretarialAuditor [nvarchar](max) null"
        Dim mcmd As New SqlCommand
        mcmd = New SqlCommand(StrSql, cnDraleTix)
        mcmd.ExecuteNonQuery()
        mcmd = Nothing
    End Sub

    ''' <summary>
    ''' Under SQL Server's default settings, an INSERT or UPDATE that puts more than 10 characters
    ''' into this column is rejected with a truncation error rather than cut short. A 3-character
    ''' value fits; an 11-character value does not.
    ''' </summary>
    Public Sub UpdateTableCompanyDocumentInfo()
        On Error Resume Next
        ' The answer is stored as text up to 10 characters. The column name matches the element
        ' name, so keep the two spelled identically.
        StrSql = "Alter Table [Company Document Info] Add WhetherCompanyIsMaintainingBooksOfAccountAndOtherRelevantBooksAndPapersInElectronicForm [nvarchar](10) null"
        Dim mcmd As New SqlCommand
        mcmd = New SqlCommand(StrSql, cnDraleTix)
        mcmd.ExecuteNonQuery()
        mcmd = Nothing
    End Sub

    ''' <summary>
    ''' All eleven columns are nvarchar(max) and nullable, so rows already in
    ''' [DetailsAuditorOpinionFY12] read NULL in every one of them after the change. nvarchar(max)
    ''' holds up to 2 GB per value, so the length of these disclosure texts is effectively
    ''' unlimited.
    ''' </summary>
    Public Sub UpdateTableDetailsAuditorOpinionFY12()
        On Error Resume Next
        ' All eleven columns are added by a single ALTER TABLE statement, so SQL Server adds them
        ' together or not at all. If any one of them already exists, the whole statement fails, On
        ' Error Resume Next swallows the error, and none of the other ten are added. A column
        ' appended to this list will therefore only appear on databases that have none of the
        ' eleven yet; give a new column its own ALTER statement if it has to reach databases that
        ' already have some of these.
        StrSql = "Alter Table [DetailsAuditorOpinionFY12] Add DisclosureRelatingToTitleDeedsOfImmovableProperties [nvarchar](max) null" &
        ",DisclosureRelatingToTermsAndConditionsOfLoansGranted [nvarchar](max) null" &
        ",DisclosureInAuditorsReportRelatingToComplianceWithSection185And186OfCompaniesAct2013 [nvarchar](max) null" &
        ",DisclosureInAuditorsReportRelatingToPublicOfferAndTermLoansUsedForPurposeForWhichThoseWereRaised [nvarchar](max) null" &
        ",DisclosureInAuditorsReportRelatingToFraudByTheCompanyOrOnTheCompanyByItsOfficersOrItsEmployeesReportedDuringPeriod [nvarchar](max) null" &
        ",DisclosureInAuditorsReportRelatingToManagerialRemuneration [nvarchar](max) null" &
        ",DisclosureInAuditorsReportRelatingToNidhiCompany [nvarchar](max) null" &
        ",DisclosureInAuditorsReportRelatingToTransactionsWithRelatedParties [nvarchar](max) null" &
        ",DisclosureInAuditorsReportRelatingToPreferentialAllotmentOrPrivatePlacementOfSharesOrConvertibleDebentures [nvarchar](max) null" &
        ",DisclosureInAuditorsReportRelatingToNonCashTransactionsWithDirectorsOrPersonsConnectedWithHim [nvarchar](max) null" &
        ",DisclosureInAuditorsReportRelatingToRegistrationUnderSection45IAOfReserveBankOfIndiaAct1934 [nvarchar](max) null"
        ' The column definitions are joined into one string, each after a leading comma, so the
        ' ALTER reads "Add a ..., b ..., c ...". A definition appended to the list needs the same
        ' leading comma, or the statement fails to parse and, under Resume Next, nothing is added.
        Dim mcmd As New SqlCommand
        mcmd = New SqlCommand(StrSql, cnDraleTix)
        mcmd.ExecuteNonQuery()
        mcmd = Nothing
    End Sub

    ''' <summary>
    ''' This checks for the table and creates it only if absent. The check and the CREATE are
    ''' separate statements, so a table created between them by another session makes the CREATE
    ''' fail into the handler below.
    ''' </summary>
    Public Sub CheckNotesCorporateSocialResponsibilityNetProfitsForLastThreeFinancialYearsTable()
        ' Unlike the Resume Next steps, this handler stops at the first failure. An error in the
        ' sys.tables query, the reader or the CREATE jumps to L1, shows a message and skips every
        ' line after the failing one.
        On Error GoTo L1
        Dim TableName As String = "NotesCorporateSocialResponsibility-NetProfitsForLastThreeFinancialYears"
        ' sys.tables stores names without brackets or schema, so this literal must match the
        ' bracketed name in the CREATE exactly, hyphens included. A table with this name in any
        ' schema counts as present.
        StrSql = "Select * from sys.Tables where name ='" & TableName & "'"
        ' The query selects every column of the matching sys.tables row, but only whether any row
        ' came back is used.
        Dim mcmd As New SqlCommand(StrSql, cnDraleTix)
        ' ExecuteReader needs cnDraleTix to be open. On a closed connection it throws before mdr
        ' is assigned, control goes to L1, and the user sees the message with no table created.
        Dim mdr As SqlDataReader = mcmd.ExecuteReader
        ' HasRows reports whether the result set holds a row without calling Read, so no row data
        ' is fetched before the reader is closed.
        If mdr.HasRows Then
            ' The reader is closed on both paths before anything else runs on this connection,
            ' because a connection without MARS allows only one open reader and the CREATE below
            ' would otherwise fail.
            mdr.Close()
            ' Leaving here skips L0. The cleanup at L0 therefore runs only after the CREATE path
            ' or after an error.
            Exit Sub
        End If
        mdr.Close()

        ' FY and YearDetail are nvarchar(10) and ReportType is bit, so only 0, 1 or NULL fit.
        ' Profit figures are stored as text, so numeric work on them needs a conversion.
        StrSql = "CREATE TABLE [dbo].[NotesCorporateSocialResponsibility-NetProfitsForLastThreeFinancialYears]([ID] [bigint] IDENTITY(1,1) NOT NULL,[CompanyID] [bigint] NULL,[FY] [nvarchar](10) NULL,[YearDetail] [nvarchar](10) NULL,[ReportType] [bit] NULL,[MemberName] [nvarchar](max) NULL,[DescriptionOfFinancialYear] [nvarchar](max) NULL,[ProfitBeforeTaxOfFinancialYear] [nvarchar](max) NULL,[NetProfitComputedUnderSection198AndAdjustedAsPerRule21FOfCompaniesCSRPolicyRules2014] [nvarchar](max) NULL,CONSTRAINT [PK_NotesCorporateSocialResponsibility-NetProfitsForLastThreeFinancialYears] PRIMARY KEY CLUSTERED ([ID] ASC)WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]) ON [PRIMARY]"
        ' The table's ID is an IDENTITY column, so rows added later get 1, 2, 3 and so on without
        ' supplying an ID. The metadata inserts elsewhere in this module, by contrast, write their
        ' IDs explicitly. The two-part name [dbo].[...] puts the table in dbo whatever the user's
        ' default schema is.
        Dim cmd As New SqlCommand(StrSql, cnDraleTix)
        cmd.ExecuteNonQuery()
        cmd = Nothing
L0:
        ' mdr is Nothing when ExecuteReader itself failed, hence the test. Closing a reader that
        ' is already closed has no effect, so reaching this after the early Close is harmless.
        If Not (mdr Is Nothing) Then mdr.Close()
        ' Without this exit, a successful run would fall through into L1 and show the error
        ' message with an empty description.
        Exit Sub
L1:
        ' Unlike the column and row steps, the create-table steps report their failures to the
        ' user in a message box; the other steps fail silently.
        MsgBox("Error at DBChanges : checkForm15HIncomeTable " & vbCrLf & Err.Description, MsgBoxStyle.Information)
        ' Resume L0 clears the error and runs the reader cleanup, so the routine returns normally
        ' to its caller after the message.
        Resume L0
    End Sub

    ''' <summary>
    ''' This is the same check-then-create pattern as the CSR table, with the same reader and error
    ''' handling.
    ''' </summary>
    Public Sub CheckCompanyOtherGeneralInfoTable()
        ' Any failure in the existence query, the reader or the CREATE jumps straight to L1 and
        ' skips the remaining lines, so one call shows at most one message.
        On Error GoTo L1
        ' This name has no spaces or hyphens, so it reads the same with or without brackets,
        ' unlike the CSR and cost reconciliation table names.
        Dim TableName As String = "CompanyOtherGeneralInfo"
        StrSql = "Select * from sys.Tables where name ='" & TableName & "'"
        Dim mcmd As New SqlCommand(StrSql, cnDraleTix)
        ' The reader has to be closed before the CREATE below can run on the same connection.
        Dim mdr As SqlDataReader = mcmd.ExecuteReader
        ' A table named CompanyOtherGeneralInfo in any schema, not only dbo, makes HasRows true
        ' and skips the CREATE. In that case dbo.CompanyOtherGeneralInfo is not created.
        If mdr.HasRows Then
            mdr.Close()
            ' This early exit bypasses L0. The reader was closed just before it, so nothing is
            ' left open.
            Exit Sub
        End If
        mdr.Close()

        ' FY is nchar(10) here but nvarchar(10) in the CSR table. nchar pads with spaces, so
        ' '2019' is stored and read back as '2019' followed by six spaces, 10 characters in all.
        ' SQL equality ignores the padding, but .NET string comparisons on the value read back do
        ' not. PYAmount and CYAmount are text, so SQL sums or numeric ordering need an explicit
        ' conversion.
        StrSql = "CREATE TABLE [dbo].[CompanyOtherGeneralInfo]([ID] [bigint] IDENTITY(1,1) NOT NULL,[CompanyID] [bigint] NULL,[FY] [nchar](10) NULL,[ElementName] [nvarchar](max) NULL,[PYAmount] [nvarchar](max) NULL,[CYAmount] [nvarchar](max) NULL,[ReportType] [bit] NULL," &
            "[FootNotesCY] [nvarchar](max) NULL,[FootNotesPY] [nvarchar](max) NULL,CONSTRAINT [PK_CompanyOtherGeneralInfo] PRIMARY KEY CLUSTERED([ID] ASC)WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]) ON [PRIMARY]"
        ' Unlike the CSR table, this one has no YearDetail column, and FY is its only period
        ' column. Only ID carries a constraint, so nothing in the table stops two rows from
        ' sharing the same CompanyID, FY, ElementName and ReportType.
        Dim cmd As New SqlCommand(StrSql, cnDraleTix)
        cmd.ExecuteNonQuery()
        cmd = Nothing
L0:
        ' mdr is Nothing if ExecuteReader failed, and Close on an already closed reader does
        ' nothing.
        If Not (mdr Is Nothing) Then mdr.Close()
        ' Returning here keeps a successful run from falling into the handler at L1 and showing a
        ' message with no error text.
        Exit Sub
L1:
        ' The message reports the failure to the user; Resume L0 then clears the error so the
        ' caller continues.
        MsgBox("Error at DBChanges : CheckCompanyOtherGeneralInfoTable " & vbCrLf & Err.Description, MsgBoxStyle.Information)
        Resume L0
    End Sub

    ''' <summary>
    ''' Columns are added before the metadata rows, and the business-rule text update runs last.
    ''' Each step has its own handler, so a failed ALTER does not stop the rows from loading.
    ''' </summary>
    Public Sub DBChanges2019ForTaxonomy2016()
        ' None of the seven steps shows a message. A run in which every step failed looks the same
        ' to the user as one that changed everything, and the database itself is the only record
        ' of what was applied.
        On Error Resume Next
        ' The column steps come first, but nothing later depends on them: the inserts and the
        ' update use only the four metadata tables.
        Call UpdateTableCompanyDocumentInfo2019()
        ' The directors-report column is added in a step of its own, so a failure on [Company
        ' Document Info] does not stop this table from gaining its column, and the reverse also
        ' holds.
        Call UpdateTableDetailsOfMaterialContractsArrangementsTransactionsAtArmsLengthBasis()
        ' Each of the four insert steps stands alone. A failure in the taxonomy table does not
        ' stop the schedule, label or business-rule rows for the same three elements from being
        ' written.
        Call AddElementToTaxonomy2016()
        Call AddElementToElementNameWithSchedule2016()
        Call AddElementToLabelDefination2016()
        Call AddElementToBusinessRule2016()
        ' The update runs last but names four elements other than the three just inserted, so the
        ' inserted rows keep the rule text they were given.
        Call UpdateBusinessRule2016()
    End Sub

    ''' <summary>
    ''' Being Private, this can be called only from inside this module, and here only
    ''' DBChanges2019ForTaxonomy2016 calls it.
    ''' </summary>
    Private Sub UpdateTableCompanyDocumentInfo2019()
        On Error Resume Next
        Dim mcmd As New SqlCommand
        ' Each column gets its own statement, so an existing first column does not stop the second
        ' from being added. Both names match element names inserted into Taxonomy-2016 below and
        ' must stay spelled identically.
        StrSql = "Alter Table [Company Document Info] Add NumberOfEmployeesInTheCompanyAtTheEndOfTheFinancialYear [nvarchar](30) null"
        ' The employee count is stored as text of up to 30 characters, for example '250'.
        ' Arithmetic and numeric sorting therefore need a conversion: compared as text, '1000'
        ' sorts before '250'.
        mcmd = New SqlCommand(StrSql, cnDraleTix)
        mcmd.ExecuteNonQuery()
        mcmd = Nothing

        ' This is a separate statement from the one above. Its failure, or the other's, does not
        ' affect this column.
        StrSql = "Alter Table [Company Document Info] Add WhetherCompanyHasPublishedSustainabilityReportForTheFinancialYear [nvarchar](10) null"
        ' Ten characters are enough for this element, whose taxonomy row below gives its type as
        ' xbrli:booleanItemType. For example, 'false' takes 5 of the 10 characters.
        mcmd = New SqlCommand(StrSql, cnDraleTix)
        mcmd.ExecuteNonQuery()
        mcmd = Nothing
    End Sub

    ''' <summary>
    ''' If the directors-report table does not exist, the ALTER fails and the error is skipped. This
    ''' step never creates the table itself.
    ''' </summary>
    Private Sub UpdateTableDetailsOfMaterialContractsArrangementsTransactionsAtArmsLengthBasis()
        On Error Resume Next
        Dim mcmd As New SqlCommand
        ' The column is named after the related-party approval element inserted below and holds up
        ' to 30 characters of text.
        StrSql = "Alter Table [DisclosuresDirectorReport-DetailsOfMaterialContractsArrangementsTransactionsAtArmsLengthBasis] Add WhetherApprovalTakenFromBoardForMaterialContractsorArrangementsorTransactionsWithRelatedParty [nvarchar](30) null"
        ' The table name contains a hyphen, so it must stay bracketed. Without brackets, SQL
        ' Server would read the hyphen as a minus sign and reject the statement.
        mcmd = New SqlCommand(StrSql, cnDraleTix)
        mcmd.ExecuteNonQuery()
        mcmd = Nothing
    End Sub

    ''' <summary>
    ''' Writes the three element definitions into [Taxonomy-2016]: one decimal item and two boolean
    ''' items. All three have prefix in-ca, substitution group xbrli:item and period type duration,
    ''' and the label, schedule and business-rule steps below describe these same elements further.
    ''' </summary>
    Private Sub AddElementToTaxonomy2016()
        ' Any failure jumps to the end. The remaining inserts are skipped, rows already written
        ' stay because no transaction wraps them, and the caller sees no error. A later run adds
        ' the rows that were skipped, because each insert checks for its own element.
        On Error GoTo L0
        ' mcmd starts as an empty command and is replaced before each insert. The count query uses
        ' a separate, unnamed command that is never kept in a variable.
        Dim mcmd As New SqlCommand
        ' The guard counts rows matching any of the three element names and runs the inserts while
        ' that count is below 3. Each insert checks for its own element name, so if one or two of
        ' them are already present, for example after an earlier run stopped partway, only the
        ' absent rows are inserted. The IN list and the three inserted names must stay the same
        ' set, or the guard stops describing what the block writes.
        StrSql = "Select IsNull(Count(*),0) as ElementCount From [Taxonomy-2016] Where ElementName IN ('NumberOfEmployeesInTheCompanyAtTheEndOfTheFinancialYear','WhetherCompanyHasPublishedSustainabilityReportForTheFinancialYear','WhetherApprovalTakenFromBoardForMaterialContractsorArrangementsorTransactionsWithRelatedParty')"
        ' ExecuteScalar returns an Object, and comparing it with 3 relies on Visual Basic late
        ' binding, which compiles only with Option Strict off. A count of 0, 1 or 2 runs the
        ' block; 3 or more skips it.
        If New SqlCommand(StrSql, cnDraleTix).ExecuteScalar < 3 Then
            ' IDs 3658 to 3660 are given explicitly and reused for the same three elements in
            ' Label Defination2016. Keep each pair identical. Abstract and Nillable are the text
            ' 'TRUE'/'FALSE', and BalanceType and DomainName are empty strings rather than NULL,
            ' so IS NULL tests will not find these rows.
            StrSql = "IF NOT EXISTS (SELECT 1 FROM [Taxonomy-2016] WHERE ElementName='NumberOfEmployeesInTheCompanyAtTheEndOfTheFinancialYear') INSERT INTO [Taxonomy-2016]([ID],[Prefix],[ElementName],[Abstract],[DataType],[SubstitutionGroup],[BalanceType],[PeriodType],[Nillable],[DomainName])VALUES(3658,'in-ca','NumberOfEmployeesInTheCompanyAtTheEndOfTheFinancialYear','FALSE','xbrli:decimalItemType','xbrli:item','','duration','TRUE','')"
            ' ExecuteNonQuery returns 1 when the IF NOT EXISTS inserts the row and -1 when the
            ' element was already present. The value is ignored, so the two outcomes look the same
            ' here.
            mcmd = New SqlCommand(StrSql, cnDraleTix)
            mcmd.ExecuteNonQuery()
            mcmd = Nothing

            ' This element's boolean type matches the nvarchar(10) column added to [Company
            ' Document Info] under the same name.
            StrSql = "IF NOT EXISTS (SELECT 1 FROM [Taxonomy-2016] WHERE ElementName='WhetherCompanyHasPublishedSustainabilityReportForTheFinancialYear') INSERT INTO [Taxonomy-2016]([ID],[Prefix],[ElementName],[Abstract],[DataType],[SubstitutionGroup],[BalanceType],[PeriodType],[Nillable],[DomainName])VALUES(3659,'in-ca','WhetherCompanyHasPublishedSustainabilityReportForTheFinancialYear','FALSE','xbrli:booleanItemType','xbrli:item','','duration','TRUE','')"
            mcmd = New SqlCommand(StrSql, cnDraleTix)
            mcmd.ExecuteNonQuery()
            mcmd = Nothing

            ' This name matches the column added to the directors-report table character for
            ' character, including the lowercase 'or' segments inside it.
            StrSql = "IF NOT EXISTS (SELECT 1 FROM [Taxonomy-2016] WHERE ElementName='WhetherApprovalTakenFromBoardForMaterialContractsorArrangementsorTransactionsWithRelatedParty') INSERT INTO [Taxonomy-2016]([ID],[Prefix],[ElementName],[Abstract],[DataType],[SubstitutionGroup],[BalanceType],[PeriodType],[Nillable],[DomainName])VALUES(3660,'in-ca','WhetherApprovalTakenFromBoardForMaterialContractsorArrangementsorTransactionsWithRelatedParty','FALSE','xbrli:booleanItemType','xbrli:item','','duration','TRUE','')"
            mcmd = New SqlCommand(StrSql, cnDraleTix)
            mcmd.ExecuteNonQuery()
            mcmd = Nothing
        End If
' Both the normal path and an error path end at this label. Leaving the procedure resets Err, so
' DBChanges2019ForTaxonomy2016 sees no error and goes on to its next step.
L0:
    End Sub

    ''' <summary>
    ''' Unlike the taxonomy rows, these rows carry no data type. They only place each element in a
    ''' schedule, with a depth and an order within it.
    ''' </summary>
    Private Sub AddElementToElementNameWithSchedule2016()
        ' The same rule applies here: an error ends the routine silently and keeps whatever rows
        ' were already inserted.
        On Error GoTo L0
        Dim mcmd As New SqlCommand
        ' The same guard as the taxonomy table: while fewer than three of these names are present,
        ' each insert checks for its own element name, so only the absent rows are inserted.
        StrSql = "Select IsNull(Count(*),0) as ElementCount From [ElementNameWithSchedule2016] Where ElementName IN ('NumberOfEmployeesInTheCompanyAtTheEndOfTheFinancialYear','WhetherCompanyHasPublishedSustainabilityReportForTheFinancialYear','WhetherApprovalTakenFromBoardForMaterialContractsorArrangementsorTransactionsWithRelatedParty')"
        ' The guard counts rows, not distinct names. Two copies of one element plus one other
        ' already make 3, which skips the block even though one name is still absent.
        If New SqlCommand(StrSql, cnDraleTix).ExecuteScalar < 3 Then
            ' IDs 4091 to 4093 are separate from the taxonomy IDs. Depth and ElementOrder are
            ' stored as text. The two general-information elements take ElementOrder 9.0 and 10.0
            ' in schedule 400100, and the related-party approval element takes 6.0 at depth 4 in
            ' schedule 400400.
            StrSql = "IF NOT EXISTS (SELECT 1 FROM [ElementNameWithSchedule2016] WHERE ElementName='NumberOfEmployeesInTheCompanyAtTheEndOfTheFinancialYear') INSERT INTO [ElementNameWithSchedule2016]([ID],[ElementName],[ScheduleName],[ScheduleLabel],[Depth],[ElementOrder]) VALUES(4091,'NumberOfEmployeesInTheCompanyAtTheEndOfTheFinancialYear','DisclosureOfGeneralInformationAboutCompany','[400100] Disclosure of general information about company','2','9.0')"
            ' Depth and ElementOrder are text, so sorting ElementOrder as text puts '10.0' before
            ' '9.0'. A numeric order needs a conversion, such as a CAST to a decimal.
            mcmd = New SqlCommand(StrSql, cnDraleTix)
            mcmd.ExecuteNonQuery()
            mcmd = Nothing

            StrSql = "IF NOT EXISTS (SELECT 1 FROM [ElementNameWithSchedule2016] WHERE ElementName='WhetherCompanyHasPublishedSustainabilityReportForTheFinancialYear') INSERT INTO [ElementNameWithSchedule2016]([ID],[ElementName],[ScheduleName],[ScheduleLabel],[Depth],[ElementOrder]) VALUES(4092,'WhetherCompanyHasPublishedSustainabilityReportForTheFinancialYear','DisclosureOfGeneralInformationAboutCompany','[400100] Disclosure of general information about company','2','10.0')"
            ' Compared as numbers, ElementOrder '10.0' places this element after the
            ' employee-count element at '9.0' within schedule 400100.
            mcmd = New SqlCommand(StrSql, cnDraleTix)
            mcmd.ExecuteNonQuery()
            mcmd = Nothing

            StrSql = "IF NOT EXISTS (SELECT 1 FROM [ElementNameWithSchedule2016] WHERE ElementName='WhetherApprovalTakenFromBoardForMaterialContractsorArrangementsorTransactionsWithRelatedParty') INSERT INTO [ElementNameWithSchedule2016]([ID],[ElementName],[ScheduleName],[ScheduleLabel],[Depth],[ElementOrder]) VALUES(4093,'WhetherApprovalTakenFromBoardForMaterialContractsorArrangementsorTransactionsWithRelatedParty','DirectorsReport','[400400] Disclosures - Directors report','4','6.0')"
            ' This row differs from the two above in schedule name, schedule label, depth and
            ' order. Those values are what place the element under the directors report instead of
            ' the general-information schedule.
            mcmd = New SqlCommand(StrSql, cnDraleTix)
            mcmd.ExecuteNonQuery()
            mcmd = Nothing
        End If
' As in the taxonomy step, an error leaves the remaining inserts unrun and ends here quietly. A
' later call then inserts whichever rows are still absent.
L0:
    End Sub

    ''' <summary>
    ''' Gives each of the three elements its display text in StandardLabel. The label IDs reuse the
    ''' taxonomy IDs, so the two tables can be matched on ID as well as on ElementName.
    ''' </summary>
    Private Sub AddElementToLabelDefination2016()
        ' The same rule applies here: an error ends the routine silently and keeps whatever rows
        ' were already inserted.
        On Error GoTo L0
        Dim mcmd As New SqlCommand
        ' The same guard as the taxonomy table: while fewer than three of these names are present,
        ' each insert checks for its own element name, so only the absent rows are inserted.
        StrSql = "Select IsNull(Count(*),0) as ElementCount From [Label Defination2016] Where ElementName IN ('NumberOfEmployeesInTheCompanyAtTheEndOfTheFinancialYear','WhetherCompanyHasPublishedSustainabilityReportForTheFinancialYear','WhetherApprovalTakenFromBoardForMaterialContractsorArrangementsorTransactionsWithRelatedParty')"
        ' If one label row already exists, even with different text, this step adds only the other
        ' two and leaves the existing row's text as it is. Nothing here updates labels.
        If New SqlCommand(StrSql, cnDraleTix).ExecuteScalar < 3 Then
            ' IDs match the taxonomy rows 3658 to 3660 for the same element names. Only
            ' StandardLabel is filled; every other label and reference column is an empty string,
            ' not NULL.
            StrSql = "IF NOT EXISTS (SELECT 1 FROM [Label Defination2016] WHERE ElementName='NumberOfEmployeesInTheCompanyAtTheEndOfTheFinancialYear') INSERT INTO [Label Defination2016]([ID],[Prefix],[ElementName],[StandardLabel],[PeriodStartLabel],[PeriodEndLabel],[TotalLabel],[NegativeLabel],[NegatedtotalLabel],[netLabel] ,[terseLabel],[negatedTerseLabel],[Defination],[Publisher],[ReferenceName],[Reference]) VALUES (3658,'in-ca','NumberOfEmployeesInTheCompanyAtTheEndOfTheFinancialYear','Number of employees in the company at the end of the financial Year','','','','','','','','','','','','')"
            ' The column list names 16 columns and the VALUES list supplies 16 values: ID, prefix,
            ' element name, label text and twelve empty strings. Adding a column to one list
            ' without the other makes SQL Server reject the insert, which ends the routine at L0.
            mcmd = New SqlCommand(StrSql, cnDraleTix)
            mcmd.ExecuteNonQuery()
            mcmd = Nothing

            StrSql = "IF NOT EXISTS (SELECT 1 FROM [Label Defination2016] WHERE ElementName='WhetherCompanyHasPublishedSustainabilityReportForTheFinancialYear') INSERT INTO [Label Defination2016]([ID],[Prefix],[ElementName],[StandardLabel],[PeriodStartLabel],[PeriodEndLabel],[TotalLabel],[NegativeLabel],[NegatedtotalLabel],[netLabel] ,[terseLabel],[negatedTerseLabel],[Defination],[Publisher],[ReferenceName],[Reference]) VALUES (3659,'in-ca','WhetherCompanyHasPublishedSustainabilityReportForTheFinancialYear','Whether company has published sustainability report for the financial Year','','','','','','','','','','','','')"
            mcmd = New SqlCommand(StrSql, cnDraleTix)
            mcmd.ExecuteNonQuery()
            mcmd = Nothing

            StrSql = "IF NOT EXISTS (SELECT 1 FROM [Label Defination2016] WHERE ElementName='WhetherApprovalTakenFromBoardForMaterialContractsorArrangementsorTransactionsWithRelatedParty') INSERT INTO [Label Defination2016]([ID],[Prefix],[ElementName],[StandardLabel],[PeriodStartLabel],[PeriodEndLabel],[TotalLabel],[NegativeLabel],[NegatedtotalLabel],[netLabel] ,[terseLabel],[negatedTerseLabel],[Defination],[Publisher],[ReferenceName],[Reference]) VALUES (3660,'in-ca','WhetherApprovalTakenFromBoardForMaterialContractsorArrangementsorTransactionsWithRelatedParty','Whether approval taken from board for material contracts/arrangements/transactions with related party','','','','','','','','','','','','')"
            ' The slashes in the label are ordinary characters inside the quoted literal. Only a
            ' single quote in the text would have to be doubled to keep the SQL valid.
            mcmd = New SqlCommand(StrSql, cnDraleTix)
            mcmd.ExecuteNonQuery()
            mcmd = Nothing
        End If
' An error in any of the three inserts ends here, and Err is reset on exit, so
' DBChanges2019ForTaxonomy2016 goes on to the business-rule step.
L0:
    End Sub

    ''' <summary>
    ''' Records each element's type, balance, period type and rule text. The ScheduleName values
    ''' here are the same unbracketed names that the schedule step writes for these elements.
    ''' </summary>
    Private Sub AddElementToBusinessRule2016()
        ' The same rule applies here: an error ends the routine silently and keeps whatever rows
        ' were already inserted.
        On Error GoTo L0
        Dim mcmd As New SqlCommand
        ' The same guard as the taxonomy table: while fewer than three of these names are present,
        ' each insert checks for its own element name, so only the absent rows are inserted.
        StrSql = "Select IsNull(Count(*),0) as ElementCount From [BusinessRule2016] Where ElementName IN ('NumberOfEmployeesInTheCompanyAtTheEndOfTheFinancialYear','WhetherCompanyHasPublishedSustainabilityReportForTheFinancialYear','WhetherApprovalTakenFromBoardForMaterialContractsorArrangementsorTransactionsWithRelatedParty')"
        ' After the first complete run the count is exactly 3. Later runs read the count, skip the
        ' block and send no inserts at all.
        If New SqlCommand(StrSql, cnDraleTix).ExecuteScalar < 3 Then
            ' Business-rule IDs 4050 to 4052 are numbered independently of the taxonomy, schedule
            ' and label IDs. The first two elements share the reporting-period condition text that
            ' UpdateBusinessRule2016 also writes.
            StrSql = "IF NOT EXISTS (SELECT 1 FROM [BusinessRule2016] WHERE ElementName='NumberOfEmployeesInTheCompanyAtTheEndOfTheFinancialYear') INSERT INTO [BusinessRule2016]([ID],[Prefix],[ElementName],[ScheduleName],[Abstract],[DataType],[Balance],[PeriodType],[SubstitutionGroup],[Nillable] ,[Enumerations],[BusinessRule]) VALUES (4050,'in-ca','NumberOfEmployeesInTheCompanyAtTheEndOfTheFinancialYear','DisclosureOfGeneralInformationAboutCompany','FALSE','xbrli:decimalItemType','','duration','xbrli:item','TRUE','','Mandatory if DateOfStartOfReportingPeriod is more than 01/04/2018')"
            ' The rule text is stored exactly as written, with the date inside it as plain
            ' characters. Nothing in this module parses or evaluates the condition.
            mcmd = New SqlCommand(StrSql, cnDraleTix)
            mcmd.ExecuteNonQuery()
            mcmd = Nothing

            StrSql = "IF NOT EXISTS (SELECT 1 FROM [BusinessRule2016] WHERE ElementName='WhetherCompanyHasPublishedSustainabilityReportForTheFinancialYear') INSERT INTO [BusinessRule2016]([ID],[Prefix],[ElementName],[ScheduleName],[Abstract],[DataType],[Balance],[PeriodType],[SubstitutionGroup],[Nillable] ,[Enumerations],[BusinessRule]) VALUES (4051,'in-ca','WhetherCompanyHasPublishedSustainabilityReportForTheFinancialYear','DisclosureOfGeneralInformationAboutCompany','FALSE','xbrli:booleanItemType','','duration','xbrli:item','TRUE','','Mandatory if DateOfStartOfReportingPeriod is more than 01/04/2018')"
            ' This row shares its schedule and rule text with the row above; only the ID, element
            ' name and data type differ.
            mcmd = New SqlCommand(StrSql, cnDraleTix)
            mcmd.ExecuteNonQuery()
            mcmd = Nothing

            ' This row's BusinessRule is an empty string, so no condition text is attached to the
            ' related-party approval element.
            StrSql = "IF NOT EXISTS (SELECT 1 FROM [BusinessRule2016] WHERE ElementName='WhetherApprovalTakenFromBoardForMaterialContractsorArrangementsorTransactionsWithRelatedParty') INSERT INTO [BusinessRule2016]([ID],[Prefix],[ElementName],[ScheduleName],[Abstract],[DataType],[Balance],[PeriodType],[SubstitutionGroup],[Nillable] ,[Enumerations],[BusinessRule]) VALUES (4052,'in-ca','WhetherApprovalTakenFromBoardForMaterialContractsorArrangementsorTransactionsWithRelatedParty','DirectorsReport','FALSE','xbrli:booleanItemType','','duration','xbrli:item','TRUE','','')"
            mcmd = New SqlCommand(StrSql, cnDraleTix)
            mcmd.ExecuteNonQuery()
            mcmd = Nothing
        End If
' Reaching the end resets Err, so UpdateBusinessRule2016 still runs next even if an insert here
' failed.
L0:
    End Sub

    ''' <summary>
    ''' This gives four existing elements the same reporting-period condition text as the two
    ''' general-information elements added above.
    ''' </summary>
    Private Sub UpdateBusinessRule2016()
        ' A failure here, such as a missing table, leaves every stored rule text unchanged, and
        ' the routine still returns normally.
        On Error Resume Next
        Dim mcmd As New SqlCommand
        ' The update has no guard and runs on every call. It always writes the same text, so
        ' repeat runs give the same result, but it overwrites any other text stored for these four
        ' elements. Element names not present match no rows and raise no error.
        StrSql = "UPDATE [BusinessRule2016] SET [BusinessRule] = 'Mandatory if DateOfStartOfReportingPeriod is more than 01/04/2018' WHERE ElementName IN ('NameOfMainProductOrService','DescriptionOfMainProductOrService','NICCodeOfProductOrService','CashAndCashEquivalents')"
        ' IN matches every row for the four names. An element listed under several schedules gets
        ' the new text in each of its rows.
        mcmd = New SqlCommand(StrSql, cnDraleTix)
        ' ExecuteNonQuery returns the number of rows changed, from 0 up to the number of rows
        ' carrying these names. The value is not read, so zero matches and a full update look the
        ' same here.
        mcmd.ExecuteNonQuery()
        mcmd = Nothing
    End Sub

    ''' <summary>
    ''' The metadata rows load first, then the new table, then the extra columns. Each step traps
    ''' its own errors, and only the table step shows a message.
    ''' </summary>
    Public Sub DBChanges2019ForCostingTaxonomy2019()
        ' The metadata rows load before the table and columns they name. None of the inserts
        ' refers to that table or those columns, so the order does not change the result.
        On Error Resume Next
        ' This step is Public, so it can also be run on its own. It does not need the
        ' reconciliation table or the new columns to exist.
        Call AddElementToCostingTaxonomy2015ForCostingTaxonomy2019()
        Call CreateTableReconciliationOfIndirectTaxesDetails2019()
        ' This step alters two tables that the earlier steps do not touch, so it gives the same
        ' result whether or not the reconciliation table was created.
        Call UpdateTableCostQuantitativeInformationofServiceDetails2015()
    End Sub

    ''' <summary>
    ''' Creates the indirect-tax reconciliation data table once. It uses the same sys.tables check,
    ''' reader handling and message-box handler as the two create-table steps for the 2016 taxonomy.
    ''' </summary>
    Private Sub CreateTableReconciliationOfIndirectTaxesDetails2019()
        On Error GoTo L1
        ' The name contains spaces and a hyphen. The sys.tables literal matches it unbracketed,
        ' while the CREATE below brackets it.
        Dim TableName As String = "Cost - ReconciliationOfIndirectTaxesDetails2019"
        ' The single space on each side of the hyphen is part of the name. A literal without those
        ' spaces would match nothing, the check would pass, and the CREATE would then fail because
        ' the real table exists, showing the message.
        StrSql = "Select * from sys.Tables where name ='" & TableName & "'"
        Dim mcmd As New SqlCommand(StrSql, cnDraleTix)
        ' The reader must be closed before the CREATE runs on the same connection, which is why
        ' both paths close it first.
        Dim mdr As SqlDataReader = mcmd.ExecuteReader
        ' A match skips the CREATE without comparing columns, so an existing table with fewer
        ' columns than the list below keeps its own layout.
        If mdr.HasRows Then
            mdr.Close()
            ' Leaving here skips L0; the reader is already closed.
            Exit Sub
        End If
        mdr.Close()

        ' Most column names equal cost element names loaded into the cost business-rule table, for
        ' example the five TaxesPayable columns and the four InputTaxCreditUtilised columns, so
        ' renaming one side breaks the match. FY and YearDetail are nvarchar(50) here, wider than
        ' the 10 used by the other new tables.
        StrSql = "CREATE TABLE [dbo].[Cost - ReconciliationOfIndirectTaxesDetails2019]([ID] [bigint] IDENTITY(1,1) NOT NULL,[CompanyID] [bigint] NULL,[FY] [nvarchar](50) NULL,[YearDetail] [nvarchar](50) NULL,[ReportType] [bit] NULL," &
        "[ExciseDutyPayableForDomesticClearances] [nvarchar](max) NULL,[ExciseDutyPayableForExportClearances] [nvarchar](max) NULL,[ExciseDutyPayableOnStockTransfers] [nvarchar](max) NULL,[ExciseDutyPayableOnOtherClearances] [nvarchar](max) NULL," &
        "[ExciseDutyPayableByCompany] [nvarchar](max) NULL,[ValueAddedTaxCentralSalesTaxAndCessPayableByCompany] [nvarchar](max) NULL,[OtherStateTaxesPayableByCompany] [nvarchar](max) NULL,[TaxesPayableOnOutwardTaxableSuppliesOtherThanZeroRatedNilRatedAndExempted] [nvarchar](max) NULL," &
        "[TaxesPayableOnZeroRatedOutwardTaxableSupplies] [nvarchar](max) NULL,[TaxesPayableOnInwardSuppliesLiableToReverseCharge] [nvarchar](max) NULL,[TaxesPayableOnNilRatedAndExemptedOutwardSupplies] [nvarchar](max) NULL,[TaxesPayableOnNonGSTOutwardSupplies] [nvarchar](max) NULL," &
        "[GoodsAndServiceTaxesPayable] [nvarchar](max) NULL,[DutiesTaxesPayableByCompany] [nvarchar](max) NULL,[InputTaxCreditUtilisedForCGSTOrCENVAT] [nvarchar](max) NULL,[InputTaxCreditUtilisedForSGSTOrUTGSTOrVAT] [nvarchar](max) NULL," &
        "[InputTaxCreditUtilisedForIGST] [nvarchar](max) NULL,[InputTaxCreditUtilisedForCess] [nvarchar](max) NULL,[TransitionalCredit] [nvarchar](max) NULL,[OtherCreditsUtilised] [nvarchar](max) NULL,[CreditsUtilisedByCompany] [nvarchar](max) NULL,[IndirectTaxesPaidThroughPLAOrCash] [nvarchar](max) NULL," &
        "[DutiesTaxesPaidByCompany] [nvarchar](max) NULL,[DifferenceBetweenDutiesTaxesPaidAndPayable] [nvarchar](max) NULL,[InterestPenaltyFinesPaidByCompany] [nvarchar](max) NULL,[NotesToReconciliationOfGSTExplanatory] [nvarchar](max) NULL," &
        "[MemberName] [nvarchar](max) NULL,CONSTRAINT [PK_ReconciliationOfIndirectTaxesDetails2019] PRIMARY KEY CLUSTERED ([ID] ASC)WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]) ON [PRIMARY]"
        ' The CREATE text is joined from eight literal pieces with &, and each piece ends at a
        ' column boundary. It defines 32 columns: ID, CompanyID, FY, YearDetail and ReportType,
        ' then 26 amount and note columns stored as text, and MemberName last.
        Dim cmd As New SqlCommand(StrSql, cnDraleTix)
        ' The primary-key constraint is named PK_ReconciliationOfIndirectTaxesDetails2019, without
        ' the 'Cost - ' prefix. Constraint names must be unique within a schema, so an existing
        ' constraint with that name on another table would make this CREATE fail and show the
        ' message.
        cmd.ExecuteNonQuery()
        cmd = Nothing
L0:
        ' mdr is Nothing if ExecuteReader failed; Close on an already closed reader is a no-op.
        If Not (mdr Is Nothing) Then mdr.Close()
        ' This exit keeps a successful run from falling into L1, which would otherwise show a
        ' message with empty error text.
        Exit Sub
L1:
        ' The failure is shown to the user, then Resume L0 clears it so the remaining costing
        ' steps still run.
        MsgBox("Error at DBChanges : CreateTableReconciliationOfIndirectTaxesDetails2019 " & vbCrLf & Err.Description, MsgBoxStyle.Information)
        Resume L0
    End Sub
    ''' <summary>
    ''' Every ALTER in this routine is attempted, whatever the outcome of the previous one.
    ''' </summary>
    Private Sub UpdateTableCostQuantitativeInformationofServiceDetails2015()
        On Error Resume Next
        Dim mcmd As New SqlCommand

        ' Each column has its own ALTER, so an existing one does not block the rest. The four
        ' names match elements 724 to 727 in schedule 100341.
        StrSql = "Alter Table [Cost - QuantitativeInformationofServiceDetails2015] Add CaptiveConsumption [nvarchar](max) null"
        ' All four quantitative columns are nvarchar(max). A value such as 120.5 is stored as the
        ' text '120.5' and must be converted before arithmetic.
        mcmd = New SqlCommand(StrSql, cnDraleTix)
        mcmd.ExecuteNonQuery()
        mcmd = Nothing

        StrSql = "Alter Table [Cost - QuantitativeInformationofServiceDetails2015] Add OtherQuantitativeAdjustments [nvarchar](max) null"
        mcmd = New SqlCommand(StrSql, cnDraleTix)
        mcmd.ExecuteNonQuery()
        mcmd = Nothing

        StrSql = "Alter Table [Cost - QuantitativeInformationofServiceDetails2015] Add OtherAdjustmentsTowardsManufacturedProductOrService [nvarchar](max) null"
        ' This column is named after element 726, whose label in the cost label table is 'Total
        ' other adjustments'.
        mcmd = New SqlCommand(StrSql, cnDraleTix)
        mcmd.ExecuteNonQuery()
        mcmd = Nothing

        StrSql = "Alter Table [Cost - QuantitativeInformationofServiceDetails2015] Add AvailableServicesForSale [nvarchar](max) null"
        ' Business-rule row 727 marks this element as mandatory and non-negative. The column
        ' itself accepts any text or NULL, so the table does not enforce that rule.
        mcmd = New SqlCommand(StrSql, cnDraleTix)
        mcmd.ExecuteNonQuery()
        mcmd = Nothing

        ' This targets a different table, the cost audit report, and adds the column for the same
        ' element that guards the cost metadata inserts.
        StrSql = "Alter Table [Cost - CostAuditReport2015] Add NumberOfAuditCommitteeMeetingsForWhichCostAuditorWasInvited [nvarchar](max) null"
        ' This statement succeeds or fails independently of the four above. If the service-details
        ' table is missing, those four fail while this column can still be added.
        mcmd = New SqlCommand(StrSql, cnDraleTix)
        mcmd.ExecuteNonQuery()
        mcmd = Nothing
    End Sub

    ''' <summary>
    ''' This loads four cost metadata tables in turn: business rules, labels, element-schedule pairs
    ''' and taxonomy. Each table has its own guard and its own 0-count test.
    ''' </summary>
    Public Sub AddElementToCostingTaxonomy2015ForCostingTaxonomy2019()
        ' On Error Resume Next makes every statement below run regardless of earlier failures. A
        ' failed insert loses only its own row, and the routine never reports an error to the
        ' caller.
        On Error Resume Next
        ' cmd is rebuilt for each statement and set to Nothing after it, so no command object
        ' carries over from one insert or block to the next.
        Dim cmd As New SqlCommand
        ' Each cost table is guarded by the presence of one element,
        ' NumberOfAuditCommitteeMeetingsForWhichCostAuditorWasInvited, which stands for the whole
        ' batch. Once that row exists, none of the other rows for this table are inserted, even if
        ' some of them are absent.
        StrSql = "Select Isnull(Count(*),0) as RecordCount From [Cost - BusinessRuleFY15] Where [ElementName]='NumberOfAuditCommitteeMeetingsForWhichCostAuditorWasInvited'"
        cmd = New SqlCommand(StrSql, cnDraleTix)
        ' Under On Error Resume Next, a failing count query skips the assignment, so Total keeps
        ' its default of 0 and the inserts below are still attempted. Each insert then succeeds or
        ' fails on its own; a failing one skips only that row.
        Dim Total As Integer = cmd.ExecuteScalar
        cmd = Nothing
        ' Any nonzero count, such as 1 after a first complete run, skips all 51 business-rule
        ' inserts, IDs 703 to 753.
        If Total = 0 Then
            ' The inserts name the database explicitly in a three-part name, while the count
            ' queries use the connection's current database. The guard only reflects what the
            ' inserts wrote when the connection's database is that same database.
            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - BusinessRuleFY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[Balance],[PeriodType],[SubstitutionGroup],[Nillable],[Enumerations],[BusinessRule],[ScheduleName])VALUES(703 ,'in-cost','NumberOfAuditCommitteeMeetingsForWhichCostAuditorWasInvited','FALSE','xbrli:nonNegativeIntegerItemType','','duration','xbrli:item','TRUE','','Should be greater than or equal to zero.','[100300] General details of cost auditor')"
            ' In this table ScheduleName carries the bracketed number and title, for example
            ' '[100300] General details of cost auditor'. The 2016 business-rule table instead
            ' stores an unbracketed name such as 'DisclosureOfGeneralInformationAboutCompany'.
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            ' CTACodeOfManufacturedProduct and SubheadingOfCTACode get one row per schedule:
            ' 100320, 100330, 100340, 100340a, 100340b, 100340c and 100350. That makes seven each,
            ' 14 rows in all, differing only in ID, ScheduleName and rule text. ElementName alone
            ' is therefore not unique in this table; ElementName together with ScheduleName
            ' identifies a row.
            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - BusinessRuleFY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[Balance],[PeriodType],[SubstitutionGroup],[Nillable],[Enumerations],[BusinessRule],[ScheduleName])VALUES(704 ,'in-cost','CTACodeOfManufacturedProduct','FALSE','in-cost-type:ProductGroupCode','','duration','xbrli:item','TRUE','','This is a mandatory field in case of product. Should be a valid CTA code in case WhetherManufacturedProductOrServiceCoveredUnderCostAudit is Yes.','[100320] Manufactured product or service')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            ' By the rule text, the 4-digit subheading is appended to the product code to form an
            ' 8-digit CTA code, so the product-code part must be 4 digits: '1234' & '5678' gives
            ' '12345678'.
            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - BusinessRuleFY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[Balance],[PeriodType],[SubstitutionGroup],[Nillable],[Enumerations],[BusinessRule],[ScheduleName])VALUES(705 ,'in-cost','SubheadingOfCTACode','FALSE','in-cost-type:SubheadingCodeLength','','duration','xbrli:item','TRUE','','This is a mandatory field in case CTACodeOfManufacturedProduct is filled. Shall be of numeric 4 digit. The concatenated CTACodeOfManufacturedProduct and SubheadingOfCTACode shall be a valid 8 digit CTA code in case WhetherManufacturedProductOrServiceCoveredUnderCostAudit is Yes.','[100320] Manufactured product or service')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - BusinessRuleFY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[Balance],[PeriodType],[SubstitutionGroup],[Nillable],[Enumerations],[BusinessRule],[ScheduleName])VALUES(706 ,'in-cost','RevenueAsPerFinancialAccounts','FALSE','xbrli:monetaryItemType','credit','duration','xbrli:item','TRUE','','This is mandatory field for current and previous year.','[100320] Manufactured product or service')"
            ' Rows 706, 709 and 710 carry the 'mandatory for current and previous year' rule. Rows
            ' 707 and 708 leave BusinessRule empty, so they carry no condition.
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - BusinessRuleFY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[Balance],[PeriodType],[SubstitutionGroup],[Nillable],[Enumerations],[BusinessRule],[ScheduleName])VALUES(707 ,'in-cost','ExceptionalAndExtraOrdinaryIncome','FALSE','xbrli:monetaryItemType','credit','duration','xbrli:item','TRUE','','','[100320] Manufactured product or service')"
            ' Balance is 'credit' for the five income rows 706 to 710 and empty for the code and
            ' subheading rows 704 and 705.
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - BusinessRuleFY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[Balance],[PeriodType],[SubstitutionGroup],[Nillable],[Enumerations],[BusinessRule],[ScheduleName])VALUES(708 ,'in-cost','OtherComprehensiveIncome','FALSE','xbrli:monetaryItemType','credit','duration','xbrli:item','TRUE','','','[100320] Manufactured product or service')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - BusinessRuleFY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[Balance],[PeriodType],[SubstitutionGroup],[Nillable],[Enumerations],[BusinessRule],[ScheduleName])VALUES(709 ,'in-cost','RevenueIncludingExceptionalExtraordinaryAndOtherComprehensiveIncome','FALSE','xbrli:monetaryItemType','credit','duration','xbrli:item','TRUE','','This is mandatory field for current and previous year.','[100320] Manufactured product or service')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - BusinessRuleFY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[Balance],[PeriodType],[SubstitutionGroup],[Nillable],[Enumerations],[BusinessRule],[ScheduleName])VALUES(710 ,'in-cost','TurnoverAsPerExciseOrServiceTaxOrGSTRecords','FALSE','xbrli:monetaryItemType','credit','duration','xbrli:item','TRUE','','This is mandatory field for current and previous year.','[100320] Manufactured product or service')"
            ' Row 710 ends schedule 100320, which holds seven rows, 704 to 710. The next row
            ' starts schedule 100330.
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - BusinessRuleFY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[Balance],[PeriodType],[SubstitutionGroup],[Nillable],[Enumerations],[BusinessRule],[ScheduleName])VALUES(711 ,'in-cost','CTACodeOfManufacturedProduct','FALSE','in-cost-type:ProductGroupCode','','duration','xbrli:item','TRUE','','Should be a valid CTA code in case WhetherManufacturedProductOrServiceCoveredUnderCostAudit is Yes.','[100330] Quantitative information of manufactured product')"
            ' Row 711's rule text leaves out the opening 'mandatory field in case of product'
            ' sentence that row 704 has, so the two CTA rows carry different rules in their two
            ' schedules.
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - BusinessRuleFY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[Balance],[PeriodType],[SubstitutionGroup],[Nillable],[Enumerations],[BusinessRule],[ScheduleName])VALUES(712 ,'in-cost','SubheadingOfCTACode','FALSE','in-cost-type:SubheadingCodeLength','','duration','xbrli:item','TRUE','','This is a mandatory field in case CTACodeOfManufacturedProduct is filled. Shall be of numeric 4 digit. The concatenated CTACodeOfManufacturedProduct and SubheadingOfCTACode shall be a valid 8 digit CTA code in case WhetherManufacturedProductOrServiceCoveredUnderCostAudit is Yes.','[100330] Quantitative information of manufactured product')"
            ' The subheading rows 705, 712, 715, 717, 719, 721 and 729 all carry this same rule
            ' text, so the 4-digit and 8-digit conditions read the same in every schedule.
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - BusinessRuleFY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[Balance],[PeriodType],[SubstitutionGroup],[Nillable],[Enumerations],[BusinessRule],[ScheduleName])VALUES(713 ,'in-cost','ProductionAsPerExciseOrGSTRecords','FALSE','xbrli:decimalItemType','','duration','xbrli:item','TRUE','','','[100330] Quantitative information of manufactured product')"
            ' Row 713 is a decimal quantity with an empty Balance and no rule text.
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - BusinessRuleFY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[Balance],[PeriodType],[SubstitutionGroup],[Nillable],[Enumerations],[BusinessRule],[ScheduleName])VALUES(714 ,'in-cost','CTACodeOfManufacturedProduct','FALSE','in-cost-type:ProductGroupCode','','duration','xbrli:item','TRUE','','Should be a valid CTA code in case WhetherManufacturedProductOrServiceCoveredUnderCostAudit is Yes.','[100340] Abridged cost statement of manufactured product ')"
            ' This ScheduleName ends in one space, and the label and schedule rows for ID 714 end
            ' in the same single space, so all three tables agree here even as .NET strings.
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - BusinessRuleFY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[Balance],[PeriodType],[SubstitutionGroup],[Nillable],[Enumerations],[BusinessRule],[ScheduleName])VALUES(715 ,'in-cost','SubheadingOfCTACode','FALSE','in-cost-type:SubheadingCodeLength','','duration','xbrli:item','TRUE','','This is a mandatory field in case CTACodeOfManufacturedProduct is filled. Shall be of numeric 4 digit. The concatenated CTACodeOfManufacturedProduct and SubheadingOfCTACode shall be a valid 8 digit CTA code in case WhetherManufacturedProductOrServiceCoveredUnderCostAudit is Yes.','[100340] Abridged cost statement of manufactured product ')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - BusinessRuleFY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[Balance],[PeriodType],[SubstitutionGroup],[Nillable],[Enumerations],[BusinessRule],[ScheduleName])VALUES(716 ,'in-cost','CTACodeOfManufacturedProduct','FALSE','in-cost-type:ProductGroupCode','','duration','xbrli:item','TRUE','','Should be a valid CTA code in case WhetherManufacturedProductOrServiceCoveredUnderCostAudit is Yes.','[100340a] Abridged cost statement-Details of material consumed')"
            ' Schedules 100340a, 100340b and 100340c each get only the CTA code and subheading
            ' pair: rows 716 to 721, two per schedule.
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - BusinessRuleFY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[Balance],[PeriodType],[SubstitutionGroup],[Nillable],[Enumerations],[BusinessRule],[ScheduleName])VALUES(717 ,'in-cost','SubheadingOfCTACode','FALSE','in-cost-type:SubheadingCodeLength','','duration','xbrli:item','TRUE','','This is a mandatory field in case CTACodeOfManufacturedProduct is filled. Shall be of numeric 4 digit. The concatenated CTACodeOfManufacturedProduct and SubheadingOfCTACode shall be a valid 8 digit CTA code in case WhetherManufacturedProductOrServiceCoveredUnderCostAudit is Yes.','[100340a] Abridged cost statement-Details of material consumed')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - BusinessRuleFY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[Balance],[PeriodType],[SubstitutionGroup],[Nillable],[Enumerations],[BusinessRule],[ScheduleName])VALUES(718 ,'in-cost','CTACodeOfManufacturedProduct','FALSE','in-cost-type:ProductGroupCode','','duration','xbrli:item','TRUE','','Should be a valid CTA code in case WhetherManufacturedProductOrServiceCoveredUnderCostAudit is Yes.','[100340b] Abridged cost statement-Details of utilities')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - BusinessRuleFY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[Balance],[PeriodType],[SubstitutionGroup],[Nillable],[Enumerations],[BusinessRule],[ScheduleName])VALUES(719 ,'in-cost','SubheadingOfCTACode','FALSE','in-cost-type:SubheadingCodeLength','','duration','xbrli:item','TRUE','','This is a mandatory field in case CTACodeOfManufacturedProduct is filled. Shall be of numeric 4 digit. The concatenated CTACodeOfManufacturedProduct and SubheadingOfCTACode shall be a valid 8 digit CTA code in case WhetherManufacturedProductOrServiceCoveredUnderCostAudit is Yes.','[100340b] Abridged cost statement-Details of utilities')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - BusinessRuleFY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[Balance],[PeriodType],[SubstitutionGroup],[Nillable],[Enumerations],[BusinessRule],[ScheduleName])VALUES(720 ,'in-cost','CTACodeOfManufacturedProduct','FALSE','in-cost-type:ProductGroupCode','','duration','xbrli:item','TRUE','','Should be a valid CTA code in case WhetherManufacturedProductOrServiceCoveredUnderCostAudit is Yes.','[100340c] Abridged cost statement-Details of industry specific operating expenses')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - BusinessRuleFY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[Balance],[PeriodType],[SubstitutionGroup],[Nillable],[Enumerations],[BusinessRule],[ScheduleName])VALUES(721 ,'in-cost','SubheadingOfCTACode','FALSE','in-cost-type:SubheadingCodeLength','','duration','xbrli:item','TRUE','','This is a mandatory field in case CTACodeOfManufacturedProduct is filled. Shall be of numeric 4 digit. The concatenated CTACodeOfManufacturedProduct and SubheadingOfCTACode shall be a valid 8 digit CTA code in case WhetherManufacturedProductOrServiceCoveredUnderCostAudit is Yes.','[100340c] Abridged cost statement-Details of industry specific operating expenses')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - BusinessRuleFY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[Balance],[PeriodType],[SubstitutionGroup],[Nillable],[Enumerations],[BusinessRule],[ScheduleName])VALUES(722 ,'in-cost','ServicesProvidedAsPerServiceTaxOrGSTRecords','FALSE','xbrli:decimalItemType','','duration','xbrli:item','TRUE','','','[100341] Quantitative information of service')"
            ' Row 722 opens schedule 100341, which runs to row 727. That makes six rows: the
            ' services-provided total, one abstract heading and four quantity elements.
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            ' Abstract is the text 'TRUE' for heading rows such as 723, 738 and 745 and for the
            ' member rows 733 to 736; all other rows carry 'FALSE'. The value is a string, not a
            ' bit.
            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - BusinessRuleFY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[Balance],[PeriodType],[SubstitutionGroup],[Nillable],[Enumerations],[BusinessRule],[ScheduleName])VALUES(723 ,'in-cost','OtherAdjustmentsAbstract','TRUE','xbrli:stringItemType','','duration','xbrli:item','TRUE','','','[100341] Quantitative information of service')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - BusinessRuleFY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[Balance],[PeriodType],[SubstitutionGroup],[Nillable],[Enumerations],[BusinessRule],[ScheduleName])VALUES(724 ,'in-cost','CaptiveConsumption','FALSE','xbrli:decimalItemType','','duration','xbrli:item','TRUE','','','[100341] Quantitative information of service')"
            ' CaptiveConsumption, like the other quantities in schedule 100341, is decimalItemType
            ' with an empty Balance, so it carries neither debit nor credit.
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - BusinessRuleFY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[Balance],[PeriodType],[SubstitutionGroup],[Nillable],[Enumerations],[BusinessRule],[ScheduleName])VALUES(725 ,'in-cost','OtherQuantitativeAdjustments','FALSE','xbrli:decimalItemType','','duration','xbrli:item','TRUE','','','[100341] Quantitative information of service')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - BusinessRuleFY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[Balance],[PeriodType],[SubstitutionGroup],[Nillable],[Enumerations],[BusinessRule],[ScheduleName])VALUES(726 ,'in-cost','OtherAdjustmentsTowardsManufacturedProductOrService','FALSE','xbrli:decimalItemType','','duration','xbrli:item','TRUE','','','[100341] Quantitative information of service')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            ' AvailableServicesForSale is the only row in schedule 100341 whose rule text makes it
            ' mandatory, and it must be greater than or equal to zero.
            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - BusinessRuleFY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[Balance],[PeriodType],[SubstitutionGroup],[Nillable],[Enumerations],[BusinessRule],[ScheduleName])VALUES(727 ,'in-cost','AvailableServicesForSale','FALSE','xbrli:decimalItemType','','duration','xbrli:item','TRUE','','Mandatory. Greater than or equal to zero.','[100341] Quantitative information of service')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - BusinessRuleFY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[Balance],[PeriodType],[SubstitutionGroup],[Nillable],[Enumerations],[BusinessRule],[ScheduleName])VALUES(728 ,'in-cost','CTACodeOfManufacturedProduct','FALSE','in-cost-type:ProductGroupCode','','duration','xbrli:item','TRUE','','Should be a valid CTA code in case WhetherManufacturedProductOrServiceCoveredUnderCostAudit is Yes.','[100350] Product and service profitability statement of manufactured product or service')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - BusinessRuleFY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[Balance],[PeriodType],[SubstitutionGroup],[Nillable],[Enumerations],[BusinessRule],[ScheduleName])VALUES(729 ,'in-cost','SubheadingOfCTACode','FALSE','in-cost-type:SubheadingCodeLength','','duration','xbrli:item','TRUE','','This is a mandatory field in case CTACodeOfManufacturedProduct is filled. Shall be of numeric 4 digit. The concatenated CTACodeOfManufacturedProduct and SubheadingOfCTACode shall be a valid 8 digit CTA code in case WhetherManufacturedProductOrServiceCoveredUnderCostAudit is Yes.','[100350] Product and service profitability statement of manufactured product or service')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - BusinessRuleFY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[Balance],[PeriodType],[SubstitutionGroup],[Nillable],[Enumerations],[BusinessRule],[ScheduleName])VALUES(730 ,'in-cost','TaxesAndOtherDutiesOfCompany','FALSE','xbrli:monetaryItemType','debit','duration','xbrli:item','TRUE','','','[100370] Value addition and distribution of earnings')"
            ' Rows 730 to 732 make up schedule 100370. Row 730 is a debit, and the two income rows
            ' 731 and 732 are credits.
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - BusinessRuleFY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[Balance],[PeriodType],[SubstitutionGroup],[Nillable],[Enumerations],[BusinessRule],[ScheduleName])VALUES(731 ,'in-cost','ExceptionalAndExtraOrdinaryIncome','FALSE','xbrli:monetaryItemType','credit','duration','xbrli:item','TRUE','','','[100370] Value addition and distribution of earnings')"
            ' ExceptionalAndExtraOrdinaryIncome appears as 707 in schedule 100320 and again here
            ' as 731, with the same attributes apart from ID and ScheduleName. Rows 708 and 732
            ' repeat OtherComprehensiveIncome in the same way.
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - BusinessRuleFY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[Balance],[PeriodType],[SubstitutionGroup],[Nillable],[Enumerations],[BusinessRule],[ScheduleName])VALUES(732 ,'in-cost','OtherComprehensiveIncome','FALSE','xbrli:monetaryItemType','credit','duration','xbrli:item','TRUE','','','[100370] Value addition and distribution of earnings')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            ' Rows 733 to 736 are abstract domain members. Their element names are the column
            ' names that the "Blocked for entry" rules below refer to, so those rule texts depend
            ' on these exact spellings.
            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - BusinessRuleFY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[Balance],[PeriodType],[SubstitutionGroup],[Nillable],[Enumerations],[BusinessRule],[ScheduleName])VALUES(733 ,'in-cost','ExciseDutyVATCSTCessAndOtherStateTaxesMember','TRUE','nonnum:domainItemType','','duration','xbrli:item','TRUE','','','[100420] Reconciliation of indirect taxes')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - BusinessRuleFY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[Balance],[PeriodType],[SubstitutionGroup],[Nillable],[Enumerations],[BusinessRule],[ScheduleName])VALUES(734 ,'in-cost','CentralGoodsAndServiceTaxMember','TRUE','nonnum:domainItemType','','duration','xbrli:item','TRUE','','','[100420] Reconciliation of indirect taxes')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - BusinessRuleFY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[Balance],[PeriodType],[SubstitutionGroup],[Nillable],[Enumerations],[BusinessRule],[ScheduleName])VALUES(735 ,'in-cost','StateOrUnionTerritoryGoodsAndServiceTaxMember','TRUE','nonnum:domainItemType','','duration','xbrli:item','TRUE','','','[100420] Reconciliation of indirect taxes')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - BusinessRuleFY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[Balance],[PeriodType],[SubstitutionGroup],[Nillable],[Enumerations],[BusinessRule],[ScheduleName])VALUES(736 ,'in-cost','IntegratedGoodsAndServiceTaxMember','TRUE','nonnum:domainItemType','','duration','xbrli:item','TRUE','','','[100420] Reconciliation of indirect taxes')"
            ' The four member rows 733 to 736 all use nonnum:domainItemType with an empty Balance
            ' and no rule text.
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            ' The "Blocked for entry" texts in schedule 100420 say which member columns accept
            ' each row. Row 737 is closed in the GST member columns. Rows 739 to 741 are closed in
            ' the excise/VAT member column. Rows 742 and 743 are closed in both.
            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - BusinessRuleFY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[Balance],[PeriodType],[SubstitutionGroup],[Nillable],[Enumerations],[BusinessRule],[ScheduleName])VALUES(737 ,'in-cost','ValueAddedTaxCentralSalesTaxAndCessPayableByCompany','FALSE','xbrli:monetaryItemType','credit','duration','xbrli:item','TRUE','','Blocked for entry in Goods and Services Tax Columns [100420] (CentralGoodsAndServiceTaxMember, StateOrUnionTerritoryGoodsAndServiceTaxMember, IntegratedGoodsAndServiceTaxMember, CessAndOthersMember)','[100420] Reconciliation of indirect taxes')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - BusinessRuleFY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[Balance],[PeriodType],[SubstitutionGroup],[Nillable],[Enumerations],[BusinessRule],[ScheduleName])VALUES(738 ,'in-cost','GoodsAndServiceTaxesPayableOfCompanyAbstract','TRUE','xbrli:stringItemType','','duration','xbrli:item','TRUE','','','[100420] Reconciliation of indirect taxes')"
            ' Row 738 is the abstract heading placed between the VAT row 737 and the first GST
            ' payable row 739.
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - BusinessRuleFY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[Balance],[PeriodType],[SubstitutionGroup],[Nillable],[Enumerations],[BusinessRule],[ScheduleName])VALUES(739 ,'in-cost','TaxesPayableOnOutwardTaxableSuppliesOtherThanZeroRatedNilRatedAndExempted','FALSE','xbrli:monetaryItemType','credit','duration','xbrli:item','TRUE','','Blocked for entry in [100420] ExciseDutyVATCSTCessAndOtherStateTaxesMember column.','[100420] Reconciliation of indirect taxes')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - BusinessRuleFY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[Balance],[PeriodType],[SubstitutionGroup],[Nillable],[Enumerations],[BusinessRule],[ScheduleName])VALUES(740 ,'in-cost','TaxesPayableOnZeroRatedOutwardTaxableSupplies','FALSE','xbrli:monetaryItemType','credit','duration','xbrli:item','TRUE','','Blocked for entry in [100420] ExciseDutyVATCSTCessAndOtherStateTaxesMember column.','[100420] Reconciliation of indirect taxes')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - BusinessRuleFY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[Balance],[PeriodType],[SubstitutionGroup],[Nillable],[Enumerations],[BusinessRule],[ScheduleName])VALUES(741 ,'in-cost','TaxesPayableOnInwardSuppliesLiableToReverseCharge','FALSE','xbrli:monetaryItemType','credit','duration','xbrli:item','TRUE','','Blocked for entry in [100420] ExciseDutyVATCSTCessAndOtherStateTaxesMember column.','[100420] Reconciliation of indirect taxes')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - BusinessRuleFY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[Balance],[PeriodType],[SubstitutionGroup],[Nillable],[Enumerations],[BusinessRule],[ScheduleName])VALUES(742 ,'in-cost','TaxesPayableOnNilRatedAndExemptedOutwardSupplies','FALSE','xbrli:monetaryItemType','credit','duration','xbrli:item','TRUE','','Blocked for entry in  [100420] ExciseDutyVATCSTCessAndOtherStateTaxesMember column. Goodsand Services Tax Columns(CentralGoodsAndServiceTaxMember, StateOrUnionTerritoryGoodsAndServiceTaxMember, IntegratedGoodsAndServiceTaxMember, CessAndOthersMember)','[100420] Reconciliation of indirect taxes')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - BusinessRuleFY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[Balance],[PeriodType],[SubstitutionGroup],[Nillable],[Enumerations],[BusinessRule],[ScheduleName])VALUES(743 ,'in-cost','TaxesPayableOnNonGSTOutwardSupplies','FALSE','xbrli:monetaryItemType','credit','duration','xbrli:item','TRUE','','Blocked for entry in  [100420] ExciseDutyVATCSTCessAndOtherStateTaxesMember column. Goodsand Services Tax Columns(CentralGoodsAndServiceTaxMember, StateOrUnionTerritoryGoodsAndServiceTaxMember, IntegratedGoodsAndServiceTaxMember, CessAndOthersMember)','[100420] Reconciliation of indirect taxes')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            ' By the rule text, this total is the sum of the five taxes-payable rows 739 to 743
            ' and is blocked for manual entry. For example, 1000 + 200 + 50 + 0 + 0 = 1250.
            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - BusinessRuleFY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[Balance],[PeriodType],[SubstitutionGroup],[Nillable],[Enumerations],[BusinessRule],[ScheduleName])VALUES(744 ,'in-cost','GoodsAndServiceTaxesPayable','FALSE','xbrli:monetaryItemType','credit','duration','xbrli:item','TRUE','','System generated (Total [100420] TaxesPayableOnOutwardTaxableSuppliesOtherThanZeroRatedNilRatedAndExempted,TaxesPayableOnZeroRatedOutwardTaxableSupplies,TaxesPayableOnInwardSuppliesLiableToReverseCharge,TaxesPayableOnNilRatedAndExemptedOutwardSupplies,TaxesPayableOnNonGSTOutwardSupplies). Blocked for manual entry.','[100420] Reconciliation of indirect taxes')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - BusinessRuleFY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[Balance],[PeriodType],[SubstitutionGroup],[Nillable],[Enumerations],[BusinessRule],[ScheduleName])VALUES(745 ,'in-cost','InputTaxCreditUtilisedAbstract','TRUE','xbrli:stringItemType','','duration','xbrli:item','TRUE','','','[100420] Reconciliation of indirect taxes')"
            ' Row 745 is the abstract heading for the five credit rows 746 to 750 that follow it.
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            ' Each input-tax-credit row (746 to 749) stays open only in its own tax column: the
            ' CGST row is closed to the SGST and cess columns, the SGST row to the CGST and cess
            ' columns, and the cess row to all three GST columns. The assessable-value column is
            ' closed for all four, and for the transitional credit row 750 as well.
            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - BusinessRuleFY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[Balance],[PeriodType],[SubstitutionGroup],[Nillable],[Enumerations],[BusinessRule],[ScheduleName])VALUES(746 ,'in-cost','InputTaxCreditUtilisedForCGSTOrCENVAT','FALSE','xbrli:monetaryItemType','debit','duration','xbrli:item','TRUE','','Blocked for entry in [100420] (i)AssessableValueMember (ii)StateOrUnionTerritoryGoodsAndServiceTaxMember (iii)CessAndOthersMember','[100420] Reconciliation of indirect taxes')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - BusinessRuleFY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[Balance],[PeriodType],[SubstitutionGroup],[Nillable],[Enumerations],[BusinessRule],[ScheduleName])VALUES(747 ,'in-cost','InputTaxCreditUtilisedForSGSTOrUTGSTOrVAT','FALSE','xbrli:monetaryItemType','debit','duration','xbrli:item','TRUE','','Blocked for entry in [100420]  (i) AssessableValueMember (ii)CentralGoodsAndServiceTaxMember (iii) CessAndOthersMember','[100420] Reconciliation of indirect taxes')"
            ' By its rule text, row 747 is closed in the assessable-value, CGST and cess columns
            ' but not in the IGST column.
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - BusinessRuleFY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[Balance],[PeriodType],[SubstitutionGroup],[Nillable],[Enumerations],[BusinessRule],[ScheduleName])VALUES(748 ,'in-cost','InputTaxCreditUtilisedForIGST','FALSE','xbrli:monetaryItemType','debit','duration','xbrli:item','TRUE','','Blocked for entry in [100420]  (i) AssessableValueMember (ii) CessAndOthersMember','[100420] Reconciliation of indirect taxes')"
            ' By its rule text, row 748, the IGST credit, is closed only in the assessable-value
            ' and cess columns. It therefore stays open in the CGST, SGST or UTGST, and IGST
            ' columns.
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - BusinessRuleFY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[Balance],[PeriodType],[SubstitutionGroup],[Nillable],[Enumerations],[BusinessRule],[ScheduleName])VALUES(749 ,'in-cost','InputTaxCreditUtilisedForCess','FALSE','xbrli:monetaryItemType','debit','duration','xbrli:item','TRUE','','Blocked for entry in [100420]  (i) AssessableValueMember; (ii) CentralGoodsAndServiceTaxMember (iii) StateOrUnionTerritoryGoodsAndServiceTaxMember (iv)IntegratedGoodsAndServiceTaxMember','[100420] Reconciliation of indirect taxes')"
            ' Row 749, the cess credit, is closed in four columns, more than any other credit row:
            ' rows 746 and 747 list three, row 748 lists two and row 750 lists one.
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - BusinessRuleFY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[Balance],[PeriodType],[SubstitutionGroup],[Nillable],[Enumerations],[BusinessRule],[ScheduleName])VALUES(750 ,'in-cost','TransitionalCredit','FALSE','xbrli:monetaryItemType','debit','duration','xbrli:item','TRUE','','Blocked for entry in [100420]  (i) AssessableValueMember','[100420] Reconciliation of indirect taxes')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            ' By the rule text, this row is mandatory, is closed in the assessable-value column,
            ' and is generated in its other columns from DutiesTaxesPayableByCompany and
            ' DutiesTaxesPaidByCompany.
            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - BusinessRuleFY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[Balance],[PeriodType],[SubstitutionGroup],[Nillable],[Enumerations],[BusinessRule],[ScheduleName])VALUES(751 ,'in-cost','DifferenceBetweenDutiesTaxesPaidAndPayable','FALSE','xbrli:monetaryItemType','','duration','xbrli:item','TRUE','','This is mandatory field.Blocked for entry in [100420]  (i) AssessableValueMember, Other columns are system generated (Difference DutiesTaxesPayableByCompany, DutiesTaxesPaidByCompany) and blocked for manual entry.','[100420] Reconciliation of indirect taxes')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - BusinessRuleFY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[Balance],[PeriodType],[SubstitutionGroup],[Nillable],[Enumerations],[BusinessRule],[ScheduleName])VALUES(752 ,'in-cost','NotesToReconciliationOfGSTExplanatory','FALSE','nonnum:textBlockItemType','','duration','xbrli:item','TRUE','','','[100420] Reconciliation of indirect taxes')"
            ' Row 752 is a text block, nonnum:textBlockItemType, and shares its name with the
            ' NotesToReconciliationOfGSTExplanatory column of the reconciliation table created in
            ' this module.
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            ' The CRA-2 SRN row is loaded last but belongs to schedule 100300, alongside the guard
            ' row 703. By its rule text, SRNs entered for the same dimensional member must be
            ' unique.
            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - BusinessRuleFY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[Balance],[PeriodType],[SubstitutionGroup],[Nillable],[Enumerations],[BusinessRule],[ScheduleName])VALUES(753 ,'in-cost','SRNNumberOfFormCRA2','FALSE','xbrli:stringItemType','','duration','xbrli:item','TRUE','','Should be a valid SRN of Form CRA-2 and should belong to the company. Status of SRN should be approved as the beginning of financial year. SRNs of Form CRA-2 entered for the same dimensional member should be unique.','[100300] General details of cost auditor')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing
        End If

        ' The label table is guarded separately. If the business-rule rows already exist but these
        ' do not, this block still inserts its own rows.
        StrSql = "Select Isnull(Count(*),0) as RecordCount From [Cost - Label DefinationFY15] Where [ElementName]='NumberOfAuditCommitteeMeetingsForWhichCostAuditorWasInvited'"
        cmd = New SqlCommand(StrSql, cnDraleTix)
        ' Total is reused from the block above. If this count query fails, Total keeps the
        ' previous block's count, so this block follows the previous table's decision instead of
        ' its own.
        Total = cmd.ExecuteScalar
        cmd = Nothing
        ' A zero count runs all 51 label inserts, IDs 703 to 753, in the same ID order as the
        ' business-rule block.
        If Total = 0 Then
            ' Label IDs 703 to 753 mirror the business-rule IDs for the same element and schedule
            ' pair, and the schedule table below uses the same numbers. A row added to one of
            ' these tables needs the same ID in the other two. Order restarts within each schedule
            ' and is stored as text. LabelRole is stored exactly as written: 'standard label' with
            ' a space alongside 'terseLabel' and 'totalLabel', so anything matching on LabelRole
            ' has to use these spellings.
            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Label DefinationFY15]([ID],[Prefix],[ElementName],[ScheduleName],[StandardLabel],[LabelRole],[Order],[Reference])VALUES(703,'in-cost','NumberOfAuditCommitteeMeetingsForWhichCostAuditorWasInvited','[100300] General details of cost auditor','Number of audit committee meetings during the year for which cost auditor was invited','terseLabel','13',' [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part A ;; Paragraph : 2 ;; Role : disclosureRef ;;  ] ')"
            ' Order '13' places the guard element after the SRN row 753, whose Order is '12',
            ' within schedule 100300. Order is text, so compared as text '13' sorts before '2'.
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Label DefinationFY15]([ID],[Prefix],[ElementName],[ScheduleName],[StandardLabel],[LabelRole],[Order],[Reference])VALUES(704,'in-cost','CTACodeOfManufacturedProduct','[100320] Manufactured product or service','CTA code of manufactured product ','standard label','2',' [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part A ;; Paragraph : 4 ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part B ;; Paragraph : 1 ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part B ;; Paragraph : 2 ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part B ;; Paragraph : 2A ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part B ;; Paragraph : 2B ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part B ;; Paragraph : 2C ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part D ;; Paragraph : 1 ;; Role : disclosureRef ;;  ]')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Label DefinationFY15]([ID],[Prefix],[ElementName],[ScheduleName],[StandardLabel],[LabelRole],[Order],[Reference])VALUES(705,'in-cost','SubheadingOfCTACode','[100320] Manufactured product or service','Subheading of CTA code','standard label','3',' [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part A ;; Paragraph : 4 ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part B ;; Paragraph : 1 ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part B ;; Paragraph : 2 ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part B ;; Paragraph : 2A ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part B ;; Paragraph : 2B ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part B ;; Paragraph : 2C ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part D ;; Paragraph : 1 ;; Role : disclosureRef ;;  ]')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Label DefinationFY15]([ID],[Prefix],[ElementName],[ScheduleName],[StandardLabel],[LabelRole],[Order],[Reference])VALUES(706,'in-cost','RevenueAsPerFinancialAccounts','[100320] Manufactured product or service','Total revenue as per financial accounts','totalLabel','6',' [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part A ;; Paragraph : 4 ;; Role : disclosureRef ;;  ] ')"
            ' In this schedule, LabelRole 'totalLabel' marks rows 706 and 709. Row 710 uses
            ' 'terseLabel', and rows 704, 705, 707 and 708 use 'standard label'.
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Label DefinationFY15]([ID],[Prefix],[ElementName],[ScheduleName],[StandardLabel],[LabelRole],[Order],[Reference])VALUES(707,'in-cost','ExceptionalAndExtraOrdinaryIncome','[100320] Manufactured product or service','Exceptional and extra ordinary income','standard label','7',' [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part A ;; Paragraph : 4 ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part D ;; Paragraph : 3 ;; Role : disclosureRef ;;  ] ')"
            ' Order values in schedule 100320 are '2', '3', '6', '7', '8', '9' and '10' for rows
            ' 704 to 710. No row in this block uses '4' or '5'.
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Label DefinationFY15]([ID],[Prefix],[ElementName],[ScheduleName],[StandardLabel],[LabelRole],[Order],[Reference])VALUES(708,'in-cost','OtherComprehensiveIncome','[100320] Manufactured product or service','Other comprehensive income','standard label','8',' [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part A ;; Paragraph : 4 ;; Role : disclosureRef ;;  ]')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Label DefinationFY15]([ID],[Prefix],[ElementName],[ScheduleName],[StandardLabel],[LabelRole],[Order],[Reference])VALUES(709,'in-cost','RevenueIncludingExceptionalExtraordinaryAndOtherComprehensiveIncome','[100320] Manufactured product or service','Total Revenue including Exceptional, Extra Ordinary and Other Comprehensive Income','totalLabel','9',' [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part A ;; Paragraph : 4 ;; Role : disclosureRef ;;  ] ')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Label DefinationFY15]([ID],[Prefix],[ElementName],[ScheduleName],[StandardLabel],[LabelRole],[Order],[Reference])VALUES(710,'in-cost','TurnoverAsPerExciseOrServiceTaxOrGSTRecords','[100320] Manufactured product or service','Turnover as per excise or service tax or GST records','terseLabel','10',' [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part A ;; Paragraph : 4 ;; Role : disclosureRef ;;  ] ')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            ' This ScheduleName ends in a space, while the business-rule and schedule rows for the
            ' same schedule do not, or have two. SQL Server's = ignores trailing spaces, so joins
            ' and WHERE clauses still match, but .NET string comparisons on the values read back
            ' treat them as different names.
            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Label DefinationFY15]([ID],[Prefix],[ElementName],[ScheduleName],[StandardLabel],[LabelRole],[Order],[Reference])VALUES(711,'in-cost','CTACodeOfManufacturedProduct','[100330] Quantitative information of manufactured product ','CTA code of manufactured product','standard label','3',' [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part A ;; Paragraph : 4 ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part B ;; Paragraph : 1 ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part B ;; Paragraph : 2 ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part B ;; Paragraph : 2A ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part B ;; Paragraph : 2B ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part B ;; Paragraph : 2C ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part D ;; Paragraph : 1 ;; Role : disclosureRef ;;  ] ')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            ' Row 711's StandardLabel has no trailing space, unlike row 704's 'CTA code of
            ' manufactured product ', so exact .NET comparisons of label text treat the two as
            ' different strings.
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Label DefinationFY15]([ID],[Prefix],[ElementName],[ScheduleName],[StandardLabel],[LabelRole],[Order],[Reference])VALUES(712,'in-cost','SubheadingOfCTACode','[100330] Quantitative information of manufactured product','Subheading of CTA code','standard label','4',' [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part A ;; Paragraph : 4 ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part B ;; Paragraph : 1 ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part B ;; Paragraph : 2 ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part B ;; Paragraph : 2A ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part B ;; Paragraph : 2B ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part B ;; Paragraph : 2C ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part D ;; Paragraph : 1 ;; Role : disclosureRef ;;  ]')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Label DefinationFY15]([ID],[Prefix],[ElementName],[ScheduleName],[StandardLabel],[LabelRole],[Order],[Reference])VALUES(713,'in-cost','ProductionAsPerExciseOrGSTRecords','[100330] Quantitative information of manufactured product ','Production as per excise or GST records','standard label','8',' [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part B ;; Paragraph : 1 ;; Role : disclosureRef ;;  ] ')"
            ' Row 713 takes Order '8' in schedule 100330, after rows 711 and 712 at '3' and '4'.
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Label DefinationFY15]([ID],[Prefix],[ElementName],[ScheduleName],[StandardLabel],[LabelRole],[Order],[Reference])VALUES(714,'in-cost','CTACodeOfManufacturedProduct','[100340] Abridged cost statement of manufactured product ','CTA code of manufactured product ','standard label','3',' [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part A ;; Paragraph : 4 ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part B ;; Paragraph : 1 ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part B ;; Paragraph : 2 ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part B ;; Paragraph : 2A ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part B ;; Paragraph : 2B ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part B ;; Paragraph : 2C ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part D ;; Paragraph : 1 ;; Role : disclosureRef ;;  ] ')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Label DefinationFY15]([ID],[Prefix],[ElementName],[ScheduleName],[StandardLabel],[LabelRole],[Order],[Reference])VALUES(715,'in-cost','SubheadingOfCTACode','[100340] Abridged cost statement of manufactured product ','Subheading of CTA code','standard label','4',' [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part A ;; Paragraph : 4 ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part B ;; Paragraph : 1 ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part B ;; Paragraph : 2 ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part B ;; Paragraph : 2A ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part B ;; Paragraph : 2B ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part B ;; Paragraph : 2C ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part D ;; Paragraph : 1 ;; Role : disclosureRef ;;  ] ')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Label DefinationFY15]([ID],[Prefix],[ElementName],[ScheduleName],[StandardLabel],[LabelRole],[Order],[Reference])VALUES(716,'in-cost','CTACodeOfManufacturedProduct','[100340a] Abridged cost statement-Details of material consumed','CTA code of manufactured product','standard label','3',' [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part A ;; Paragraph : 4 ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part B ;; Paragraph : 1 ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part B ;; Paragraph : 2 ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part B ;; Paragraph : 2A ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part B ;; Paragraph : 2B ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part B ;; Paragraph : 2C ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part D ;; Paragraph : 1 ;; Role : disclosureRef ;;  ] ')"
            ' The CTA code row takes Order '3' and the subheading row '4' in schedules 100330,
            ' 100340, 100340a, 100340b, 100340c and 100350. Only schedule 100320 uses '2' and '3'.
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Label DefinationFY15]([ID],[Prefix],[ElementName],[ScheduleName],[StandardLabel],[LabelRole],[Order],[Reference])VALUES(717,'in-cost','SubheadingOfCTACode','[100340a] Abridged cost statement-Details of material consumed ','Subheading of CTA code','standard label','4',' [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part A ;; Paragraph : 4 ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part B ;; Paragraph : 1 ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part B ;; Paragraph : 2 ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part B ;; Paragraph : 2A ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part B ;; Paragraph : 2B ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part B ;; Paragraph : 2C ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part D ;; Paragraph : 1 ;; Role : disclosureRef ;;  ] ')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Label DefinationFY15]([ID],[Prefix],[ElementName],[ScheduleName],[StandardLabel],[LabelRole],[Order],[Reference])VALUES(718,'in-cost','CTACodeOfManufacturedProduct','[100340b] Abridged cost statement-Details of utilities','CTA code of manufactured product ','standard label','3',' [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part A ;; Paragraph : 4 ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part B ;; Paragraph : 1 ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part B ;; Paragraph : 2 ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part B ;; Paragraph : 2A ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part B ;; Paragraph : 2B ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part B ;; Paragraph : 2C ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part D ;; Paragraph : 1 ;; Role : disclosureRef ;;  ] ')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Label DefinationFY15]([ID],[Prefix],[ElementName],[ScheduleName],[StandardLabel],[LabelRole],[Order],[Reference])VALUES(719,'in-cost','SubheadingOfCTACode','[100340b] Abridged cost statement-Details of utilities','Subheading of CTA code','standard label','4',' [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part A ;; Paragraph : 4 ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part B ;; Paragraph : 1 ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part B ;; Paragraph : 2 ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part B ;; Paragraph : 2A ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part B ;; Paragraph : 2B ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part B ;; Paragraph : 2C ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part D ;; Paragraph : 1 ;; Role : disclosureRef ;;  ] ')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Label DefinationFY15]([ID],[Prefix],[ElementName],[ScheduleName],[StandardLabel],[LabelRole],[Order],[Reference])VALUES(720,'in-cost','CTACodeOfManufacturedProduct','[100340c] Abridged cost statement-Details of industry specific operating expenses','CTA code of manufactured product ','standard label','3',' [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part A ;; Paragraph : 4 ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part B ;; Paragraph : 1 ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part B ;; Paragraph : 2 ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part B ;; Paragraph : 2A ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part B ;; Paragraph : 2B ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part B ;; Paragraph : 2C ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part D ;; Paragraph : 1 ;; Role : disclosureRef ;;  ] ')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Label DefinationFY15]([ID],[Prefix],[ElementName],[ScheduleName],[StandardLabel],[LabelRole],[Order],[Reference])VALUES(721,'in-cost','SubheadingOfCTACode','[100340c] Abridged cost statement-Details of industry specific operating expenses','Subheading of CTA code','standard label','4','[ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part A ;; Paragraph : 4 ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part B ;; Paragraph : 1 ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part B ;; Paragraph : 2 ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part B ;; Paragraph : 2A ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part B ;; Paragraph : 2B ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part B ;; Paragraph : 2C ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part D ;; Paragraph : 1 ;; Role : disclosureRef ;;  ] ')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Label DefinationFY15]([ID],[Prefix],[ElementName],[ScheduleName],[StandardLabel],[LabelRole],[Order],[Reference])VALUES(722,'in-cost','ServicesProvidedAsPerServiceTaxOrGSTRecords','[100341] Quantitative information of service','Total services provided as per service tax or GST records','totalLabel','8',' [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part D ;; Paragraph : 6(B) ;; Role : disclosureRef ;;  ] ')"
            ' Row 722 is a totalLabel at Order '8' in schedule 100341. Rows 724 to 726 take Orders
            ' '1' to '3', and row 727 takes '11'.
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Label DefinationFY15]([ID],[Prefix],[ElementName],[ScheduleName],[StandardLabel],[LabelRole],[Order],[Reference])VALUES(723,'in-cost','OtherAdjustmentsAbstract','[100341] Quantitative information of service','Other adjustments [abstract]','standard label','10',' [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part A ;; Paragraph : 4 ;; Role : disclosureRef ;;  ] ')"
            ' The abstract heading 723 takes Order '10', between row 722 at '8' and row 727 at
            ' '11'.
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            ' The Reference strings hold several bracketed citations concatenated in one value;
            ' the label text itself is in StandardLabel.
            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Label DefinationFY15]([ID],[Prefix],[ElementName],[ScheduleName],[StandardLabel],[LabelRole],[Order],[Reference])VALUES(724,'in-cost','CaptiveConsumption','[100341] Quantitative information of service','Self or captive consumption','terseLabel','1',' [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part C ;; Paragraph : 2 ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;; Role : disclosureRef ;;  ] ')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Label DefinationFY15]([ID],[Prefix],[ElementName],[ScheduleName],[StandardLabel],[LabelRole],[Order],[Reference])VALUES(725,'in-cost','OtherQuantitativeAdjustments','[100341] Quantitative information of service','Other quantitative adjustments','standard label','2',' [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part B ;; Paragraph : 1 ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part B ;; Paragraph : 2 ;; Role : disclosureRef ;;  ] ')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Label DefinationFY15]([ID],[Prefix],[ElementName],[ScheduleName],[StandardLabel],[LabelRole],[Order],[Reference])VALUES(726,'in-cost','OtherAdjustmentsTowardsManufacturedProductOrService','[100341] Quantitative information of service','Total other adjustments','totalLabel','3',' [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;; Role : disclosureRef ;;  ] ')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Label DefinationFY15]([ID],[Prefix],[ElementName],[ScheduleName],[StandardLabel],[LabelRole],[Order],[Reference])VALUES(727,'in-cost','AvailableServicesForSale','[100341] Quantitative information of service','Total available services for sale','totalLabel','11',' [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;; Role : disclosureRef ;;  ] ')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Label DefinationFY15]([ID],[Prefix],[ElementName],[ScheduleName],[StandardLabel],[LabelRole],[Order],[Reference])VALUES(728,'in-cost','CTACodeOfManufacturedProduct','[100350] Product and service profitability statement of manufactured product or service ','CTA code of manufactured product ','standard label','3',' [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part A ;; Paragraph : 4 ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part B ;; Paragraph : 1 ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part B ;; Paragraph : 2 ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part B ;; Paragraph : 2A ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part B ;; Paragraph : 2B ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part B ;; Paragraph : 2C ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part D ;; Paragraph : 1 ;; Role : disclosureRef ;;  ] ')"
            ' Rows 728 and 729 name schedule 100350 with a trailing space, as the schedule-table
            ' rows for these IDs do. The business-rule rows use the name without it.
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Label DefinationFY15]([ID],[Prefix],[ElementName],[ScheduleName],[StandardLabel],[LabelRole],[Order],[Reference])VALUES(729,'in-cost','SubheadingOfCTACode','[100350] Product and service profitability statement of manufactured product or service ','Subheading of CTA code','standard label','4',' [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part A ;; Paragraph : 4 ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part B ;; Paragraph : 1 ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part B ;; Paragraph : 2 ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part B ;; Paragraph : 2A ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part B ;; Paragraph : 2B ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part B ;; Paragraph : 2C ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part D ;; Paragraph : 1 ;; Role : disclosureRef ;;  ] ')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Label DefinationFY15]([ID],[Prefix],[ElementName],[ScheduleName],[StandardLabel],[LabelRole],[Order],[Reference])VALUES(730,'in-cost','TaxesAndOtherDutiesOfCompany','[100370] Value addition and distribution of earnings','Taxes and other duties','terseLabel','2',' [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part D ;; Paragraph : 3 ;; Role : disclosureRef ;;  ] ')"
            ' Rows 730 to 732 sit in schedule 100370 at Orders '2', '9' and '10'.
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Label DefinationFY15]([ID],[Prefix],[ElementName],[ScheduleName],[StandardLabel],[LabelRole],[Order],[Reference])VALUES(731,'in-cost','ExceptionalAndExtraOrdinaryIncome','[100370] Value addition and distribution of earnings','Exceptional and extra ordinary income','standard label','9',' [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part A ;; Paragraph : 4 ;; Role : disclosureRef ;;  ]  [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part D ;; Paragraph : 3 ;; Role : disclosureRef ;;  ] ')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Label DefinationFY15]([ID],[Prefix],[ElementName],[ScheduleName],[StandardLabel],[LabelRole],[Order],[Reference])VALUES(732,'in-cost','OtherComprehensiveIncome','[100370] Value addition and distribution of earnings','Other comprehensive income','standard label','10',' [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part A ;; Paragraph : 4 ;; Role : disclosureRef ;;  ] ')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Label DefinationFY15]([ID],[Prefix],[ElementName],[ScheduleName],[StandardLabel],[LabelRole],[Order],[Reference])VALUES(733,'in-cost','ExciseDutyVATCSTCessAndOtherStateTaxesMember','[100420] Reconciliation of indirect taxes','Excise duty or VAT Or CST or Cess or Other state taxes [member]','terseLabel','2',' [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;; Role : disclosureRef ;;  ] ')"
            ' The four member labels 733 to 736 all use terseLabel and take Orders '2' to '5'.
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Label DefinationFY15]([ID],[Prefix],[ElementName],[ScheduleName],[StandardLabel],[LabelRole],[Order],[Reference])VALUES(734,'in-cost','CentralGoodsAndServiceTaxMember','[100420] Reconciliation of indirect taxes','CGST [member]','terseLabel','3','[ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part D ;; Paragraph : 6(B) ;; Role : disclosureRef ;;  ] ')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Label DefinationFY15]([ID],[Prefix],[ElementName],[ScheduleName],[StandardLabel],[LabelRole],[Order],[Reference])VALUES(735,'in-cost','StateOrUnionTerritoryGoodsAndServiceTaxMember','[100420] Reconciliation of indirect taxes','SGST or UTGST [member]','terseLabel','4',' [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;; Role : disclosureRef ;;  ] ')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Label DefinationFY15]([ID],[Prefix],[ElementName],[ScheduleName],[StandardLabel],[LabelRole],[Order],[Reference])VALUES(736,'in-cost','IntegratedGoodsAndServiceTaxMember','[100420] Reconciliation of indirect taxes','IGST [member]','terseLabel','5',' [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part D ;; Paragraph : 6(B) ;; Role : disclosureRef ;;  ] ')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Label DefinationFY15]([ID],[Prefix],[ElementName],[ScheduleName],[StandardLabel],[LabelRole],[Order],[Reference])VALUES(737,'in-cost','ValueAddedTaxCentralSalesTaxAndCessPayableByCompany','[100420] Reconciliation of indirect taxes','Value added tax and central sales tax and Cess payable by company','terseLabel','2',' [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;; Role : disclosureRef ;;  ] ')"
            ' Order values repeat within schedule 100420: '2' is used by rows 733, 737, 740 and
            ' 747, so Order alone cannot sort this schedule into a single sequence.
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Label DefinationFY15]([ID],[Prefix],[ElementName],[ScheduleName],[StandardLabel],[LabelRole],[Order],[Reference])VALUES(738,'in-cost','GoodsAndServiceTaxesPayableOfCompanyAbstract','[100420] Reconciliation of indirect taxes','Goods and services tax [abstract]','terseLabel','4',' [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part D ;; Paragraph : 6(B) ;; Role : disclosureRef ;;  ] ')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Label DefinationFY15]([ID],[Prefix],[ElementName],[ScheduleName],[StandardLabel],[LabelRole],[Order],[Reference])VALUES(739,'in-cost','TaxesPayableOnOutwardTaxableSuppliesOtherThanZeroRatedNilRatedAndExempted','[100420] Reconciliation of indirect taxes','Taxes payable outward taxable supplies (other than zero rated nil rated and exempted)','terseLabel','1',' [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;; Role : disclosureRef ;;  ] ')"
            ' Rows 739 to 743 take Orders '1' to '5', and the total row 744 takes '6'.
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Label DefinationFY15]([ID],[Prefix],[ElementName],[ScheduleName],[StandardLabel],[LabelRole],[Order],[Reference])VALUES(740,'in-cost','TaxesPayableOnZeroRatedOutwardTaxableSupplies','[100420] Reconciliation of indirect taxes','Taxes payable outward taxable supplies (zero rated)','terseLabel','2',' [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;; Role : disclosureRef ;;  ] ')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Label DefinationFY15]([ID],[Prefix],[ElementName],[ScheduleName],[StandardLabel],[LabelRole],[Order],[Reference])VALUES(741,'in-cost','TaxesPayableOnInwardSuppliesLiableToReverseCharge','[100420] Reconciliation of indirect taxes','Taxes payable inward supplies (liable to reverse charge)','terseLabel','3',' [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;; Role : disclosureRef ;;  ] ')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Label DefinationFY15]([ID],[Prefix],[ElementName],[ScheduleName],[StandardLabel],[LabelRole],[Order],[Reference])VALUES(742,'in-cost','TaxesPayableOnNilRatedAndExemptedOutwardSupplies','[100420] Reconciliation of indirect taxes','Taxes payable other outward supplies (Nil rated, Exempted)','terseLabel','4',' [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;; Role : disclosureRef ;;  ] ')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Label DefinationFY15]([ID],[Prefix],[ElementName],[ScheduleName],[StandardLabel],[LabelRole],[Order],[Reference])VALUES(743,'in-cost','TaxesPayableOnNonGSTOutwardSupplies','[100420] Reconciliation of indirect taxes','Taxes payable non GST outward supplies','terseLabel','5',' [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part D ;; Paragraph : 6(B) ;; Role : disclosureRef ;;  ]')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Label DefinationFY15]([ID],[Prefix],[ElementName],[ScheduleName],[StandardLabel],[LabelRole],[Order],[Reference])VALUES(744,'in-cost','GoodsAndServiceTaxesPayable','[100420] Reconciliation of indirect taxes','Total','totalLabel','6',' [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part D ;; Paragraph : 6(B) ;; Role : disclosureRef ;;  ] ')"
            ' Row 744's StandardLabel is just 'Total'. The element name
            ' GoodsAndServiceTaxesPayable, not the label, identifies which total it is.
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Label DefinationFY15]([ID],[Prefix],[ElementName],[ScheduleName],[StandardLabel],[LabelRole],[Order],[Reference])VALUES(745,'in-cost','InputTaxCreditUtilisedAbstract','[100420] Reconciliation of indirect taxes','Input tax credit utilised [abstract]','standard label','1',' [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part D ;; Paragraph : 6(B) ;; Role : disclosureRef ;;  ] ')"
            ' Order restarts under this heading: the five credit rows 746 to 750 take '1' to '5'.
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Label DefinationFY15]([ID],[Prefix],[ElementName],[ScheduleName],[StandardLabel],[LabelRole],[Order],[Reference])VALUES(746,'in-cost','InputTaxCreditUtilisedForCGSTOrCENVAT','[100420] Reconciliation of indirect taxes','Input tax credit utilised CGST or CENVAT','terseLabel','1',' [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part D ;; Paragraph : 6(B) ;; Role : disclosureRef ;;  ] ')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Label DefinationFY15]([ID],[Prefix],[ElementName],[ScheduleName],[StandardLabel],[LabelRole],[Order],[Reference])VALUES(747,'in-cost','InputTaxCreditUtilisedForSGSTOrUTGSTOrVAT','[100420] Reconciliation of indirect taxes','Input tax credit utilised SGST or UTGST or VAT','terseLabel','2',' [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part D ;; Paragraph : 6(B) ;; Role : disclosureRef ;;  ')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Label DefinationFY15]([ID],[Prefix],[ElementName],[ScheduleName],[StandardLabel],[LabelRole],[Order],[Reference])VALUES(748,'in-cost','InputTaxCreditUtilisedForIGST','[100420] Reconciliation of indirect taxes','Input tax credit utilised IGST','terseLabel','3',' [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part D ;; Paragraph : 6(B) ;; Role : disclosureRef ;;  ] ')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Label DefinationFY15]([ID],[Prefix],[ElementName],[ScheduleName],[StandardLabel],[LabelRole],[Order],[Reference])VALUES(749,'in-cost','InputTaxCreditUtilisedForCess','[100420] Reconciliation of indirect taxes','Input tax credit utilised Cess','terseLabel','4',' [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part D ;; Paragraph : 6(B) ;; Role : disclosureRef ;;  ] ')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Label DefinationFY15]([ID],[Prefix],[ElementName],[ScheduleName],[StandardLabel],[LabelRole],[Order],[Reference])VALUES(750,'in-cost','TransitionalCredit','[100420] Reconciliation of indirect taxes','Transitional credit','standard label','5',' [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part D ;; Paragraph : 6(B) ;; Role : disclosureRef ;;  ]')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Label DefinationFY15]([ID],[Prefix],[ElementName],[ScheduleName],[StandardLabel],[LabelRole],[Order],[Reference])VALUES(751,'in-cost','DifferenceBetweenDutiesTaxesPaidAndPayable','[100420] Reconciliation of indirect taxes','Difference between taxes paid and payable','terseLabel','4',' [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;; Role : disclosureRef ;;  ] ')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Label DefinationFY15]([ID],[Prefix],[ElementName],[ScheduleName],[StandardLabel],[LabelRole],[Order],[Reference])VALUES(752,'in-cost','NotesToReconciliationOfGSTExplanatory','[100420] Reconciliation of indirect taxes','Notes to reconciliation of GST [text block]','standard label','6',' [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part D ;; Paragraph : 6(B) ;; Role : disclosureRef ;;  ] ')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Label DefinationFY15]([ID],[Prefix],[ElementName],[ScheduleName],[StandardLabel],[LabelRole],[Order],[Reference])VALUES(753,'in-cost','SRNNumberOfFormCRA2','[100300] General details of cost auditor','SRN number of form CRA-2','standard label','12',' [ Publisher : MCA ;; Name : Companies (Cost Records and Audit) Rules 2014 ;; Section : Annexure to CRA-3 ;  Part A ;; Paragraph : 2 ;; Role : disclosureRef ;;  ] ')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing
        End If

        ' Schedule rows use the same IDs 703 to 753 as the business-rule and label rows.
        ' ScheduleLabel text is not always identical to StandardLabel; for ID 703 one says
        ' meeting(s) and the other meetings.
        StrSql = "Select Isnull(Count(*),0) as RecordCount From [Cost - ElementNameWithSchedule-2015] Where [ElementName]='NumberOfAuditCommitteeMeetingsForWhichCostAuditorWasInvited'"
        cmd = New SqlCommand(StrSql, cnDraleTix)
        ' Total is reused here as well. A failed count leaves the previous table's count in place,
        ' and this block inserts or skips according to that value.
        Total = cmd.ExecuteScalar
        cmd = Nothing
        ' A zero count runs all 51 schedule inserts. Each row has only ID, ElementName,
        ' ScheduleName and ScheduleLabel, with no order, depth or role column.
        If Total = 0 Then
            ' This row is inserted first, so the guard above finds it as soon as this block has
            ' started writing.
            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - ElementNameWithSchedule-2015]([ID],[ElementName],[ScheduleName],[ScheduleLabel])VALUES(  703 ,'NumberOfAuditCommitteeMeetingsForWhichCostAuditorWasInvited' ,'[100300] General details of cost auditor' ,'Number of audit committee meeting(s) during the year for which cost auditor was invited')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - ElementNameWithSchedule-2015]([ID],[ElementName],[ScheduleName],[ScheduleLabel])VALUES(  704 ,'CTACodeOfManufacturedProduct' ,'[100320] Manufactured product or service','CTA code of manufactured product ')"
            ' This ScheduleLabel keeps the trailing space of label row 704's 'CTA code of
            ' manufactured product ', so the two tables agree exactly for this ID.
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - ElementNameWithSchedule-2015]([ID],[ElementName],[ScheduleName],[ScheduleLabel])VALUES(  705 ,'SubheadingOfCTACode' ,'[100320] Manufactured product or service','Subheading of CTA code')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - ElementNameWithSchedule-2015]([ID],[ElementName],[ScheduleName],[ScheduleLabel])VALUES(  706 ,'RevenueAsPerFinancialAccounts' ,'[100320] Manufactured product or service','Total revenue as per financial accounts')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - ElementNameWithSchedule-2015]([ID],[ElementName],[ScheduleName],[ScheduleLabel])VALUES(  707 ,'ExceptionalAndExtraOrdinaryIncome' ,'[100320] Manufactured product or service','Exceptional and extra ordinary income')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - ElementNameWithSchedule-2015]([ID],[ElementName],[ScheduleName],[ScheduleLabel])VALUES(  708 ,'OtherComprehensiveIncome' ,'[100320] Manufactured product or service','Other comprehensive income')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - ElementNameWithSchedule-2015]([ID],[ElementName],[ScheduleName],[ScheduleLabel])VALUES(  709 ,'RevenueIncludingExceptionalExtraordinaryAndOtherComprehensiveIncome' ,'[100320] Manufactured product or service','Total Revenue including Exceptional, Extra Ordinary and Other Comprehensive Income')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - ElementNameWithSchedule-2015]([ID],[ElementName],[ScheduleName],[ScheduleLabel])VALUES(  710 ,'TurnoverAsPerExciseOrServiceTaxOrGSTRecords' ,'[100320] Manufactured product or service','Turnover as per excise or service tax or GST records')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - ElementNameWithSchedule-2015]([ID],[ElementName],[ScheduleName],[ScheduleLabel])VALUES(  711 ,'CTACodeOfManufacturedProduct' ,'[100330] Quantitative information of manufactured product','CTA code of manufactured product')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            ' This ScheduleName and the next one end in two spaces, unlike row 711 of the same
            ' schedule. SQL = comparisons still treat them as equal; .NET comparisons of the read
            ' values do not.
            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - ElementNameWithSchedule-2015]([ID],[ElementName],[ScheduleName],[ScheduleLabel])VALUES(  712 ,'SubheadingOfCTACode' ,'[100330] Quantitative information of manufactured product  ','Subheading of CTA code')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - ElementNameWithSchedule-2015]([ID],[ElementName],[ScheduleName],[ScheduleLabel])VALUES(  713 ,'ProductionAsPerExciseOrGSTRecords' ,'[100330] Quantitative information of manufactured product  ','Production as per excise or GST records')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - ElementNameWithSchedule-2015]([ID],[ElementName],[ScheduleName],[ScheduleLabel])VALUES(  714 ,'CTACodeOfManufacturedProduct' ,'[100340] Abridged cost statement of manufactured product ','CTA code of manufactured product ')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - ElementNameWithSchedule-2015]([ID],[ElementName],[ScheduleName],[ScheduleLabel])VALUES(  715 ,'SubheadingOfCTACode' ,'[100340] Abridged cost statement of manufactured product ','Subheading of CTA code')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - ElementNameWithSchedule-2015]([ID],[ElementName],[ScheduleName],[ScheduleLabel])VALUES(  716 ,'CTACodeOfManufacturedProduct' ,'[100340a] Abridged cost statement-Details of material consumed','CTA code of manufactured product ')"
            ' The ScheduleLabel for row 716 ends with a space, while the label table's
            ' StandardLabel for 716 does not, so a .NET comparison between them reports a
            ' difference.
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - ElementNameWithSchedule-2015]([ID],[ElementName],[ScheduleName],[ScheduleLabel])VALUES(  717 ,'SubheadingOfCTACode' ,'[100340a] Abridged cost statement-Details of material consumed','Subheading of CTA code')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - ElementNameWithSchedule-2015]([ID],[ElementName],[ScheduleName],[ScheduleLabel])VALUES(  718 ,'CTACodeOfManufacturedProduct' ,'[100340b] Abridged cost statement-Details of utilities','CTA code of manufactured product ')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - ElementNameWithSchedule-2015]([ID],[ElementName],[ScheduleName],[ScheduleLabel])VALUES(  719 ,'SubheadingOfCTACode' ,'[100340b] Abridged cost statement-Details of utilities','Subheading of CTA code')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - ElementNameWithSchedule-2015]([ID],[ElementName],[ScheduleName],[ScheduleLabel])VALUES(  720 ,'CTACodeOfManufacturedProduct' ,'[100340c] Abridged cost statement-Details of industry specific operating expenses','CTA code of manufactured product ')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - ElementNameWithSchedule-2015]([ID],[ElementName],[ScheduleName],[ScheduleLabel])VALUES(  721 ,'SubheadingOfCTACode' ,'[100340c] Abridged cost statement-Details of industry specific operating expenses','Subheading of CTA code')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - ElementNameWithSchedule-2015]([ID],[ElementName],[ScheduleName],[ScheduleLabel])VALUES(  722 ,'ServicesProvidedAsPerServiceTaxOrGSTRecords' ,'[100341] Quantitative information of service','Total services provided as per service tax or GST records')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - ElementNameWithSchedule-2015]([ID],[ElementName],[ScheduleName],[ScheduleLabel])VALUES(  723 ,'OtherAdjustmentsAbstract' ,'[100341] Quantitative information of service','Other adjustments [abstract]')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - ElementNameWithSchedule-2015]([ID],[ElementName],[ScheduleName],[ScheduleLabel])VALUES(  724 ,'CaptiveConsumption' ,'[100341] Quantitative information of service','Self or captive consumption')"
            ' ScheduleLabel 'Self or captive consumption' is the same text as label row 724's
            ' StandardLabel.
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - ElementNameWithSchedule-2015]([ID],[ElementName],[ScheduleName],[ScheduleLabel])VALUES(  725 ,'OtherQuantitativeAdjustments' ,'[100341] Quantitative information of service','Other quantitative adjustments')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - ElementNameWithSchedule-2015]([ID],[ElementName],[ScheduleName],[ScheduleLabel])VALUES(  726 ,'OtherAdjustmentsTowardsManufacturedProductOrService' ,'[100341] Quantitative information of service','Total other adjustments')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - ElementNameWithSchedule-2015]([ID],[ElementName],[ScheduleName],[ScheduleLabel])VALUES(  727 ,'AvailableServicesForSale' ,'[100341] Quantitative information of service','Total available services for sale')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - ElementNameWithSchedule-2015]([ID],[ElementName],[ScheduleName],[ScheduleLabel])VALUES(  728 ,'CTACodeOfManufacturedProduct' ,'[100350] Product and service profitability statement of manufactured product or service ','CTA code of manufactured product')"
            ' Row 728's ScheduleLabel has no trailing space here, the reverse of label row 728.
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - ElementNameWithSchedule-2015]([ID],[ElementName],[ScheduleName],[ScheduleLabel])VALUES(  729 ,'SubheadingOfCTACode' ,'[100350] Product and service profitability statement of manufactured product or service ','Subheading of CTA code')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - ElementNameWithSchedule-2015]([ID],[ElementName],[ScheduleName],[ScheduleLabel])VALUES(  730 ,'TaxesAndOtherDutiesOfCompany' ,'[100370] Value addition and distribution of earnings','Taxes and other duties')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - ElementNameWithSchedule-2015]([ID],[ElementName],[ScheduleName],[ScheduleLabel])VALUES(  731 ,'ExceptionalAndExtraOrdinaryIncome' ,'[100370] Value addition and distribution of earnings','Exceptional and extra ordinary income')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - ElementNameWithSchedule-2015]([ID],[ElementName],[ScheduleName],[ScheduleLabel])VALUES(  732 ,'OtherComprehensiveIncome' ,'[100370] Value addition and distribution of earnings','Other comprehensive income')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - ElementNameWithSchedule-2015]([ID],[ElementName],[ScheduleName],[ScheduleLabel])VALUES(  733 ,'ExciseDutyVATCSTCessAndOtherStateTaxesMember' ,'[100420] Reconciliation of indirect taxes','Excise duty or VAT Or CST or Cess or Other state taxes [member]')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - ElementNameWithSchedule-2015]([ID],[ElementName],[ScheduleName],[ScheduleLabel])VALUES(  734 ,'CentralGoodsAndServiceTaxMember' ,'[100420] Reconciliation of indirect taxes','CGST [member]')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - ElementNameWithSchedule-2015]([ID],[ElementName],[ScheduleName],[ScheduleLabel])VALUES(  735 ,'StateOrUnionTerritoryGoodsAndServiceTaxMember' ,'[100420] Reconciliation of indirect taxes','SGST or UTGST [member]')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - ElementNameWithSchedule-2015]([ID],[ElementName],[ScheduleName],[ScheduleLabel])VALUES(  736 ,'IntegratedGoodsAndServiceTaxMember' ,'[100420] Reconciliation of indirect taxes','IGST [member]')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - ElementNameWithSchedule-2015]([ID],[ElementName],[ScheduleName],[ScheduleLabel])VALUES(  737 ,'ValueAddedTaxCentralSalesTaxAndCessPayableByCompany' ,'[100420] Reconciliation of indirect taxes','Value added tax and central sales tax and Cess payable by company')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - ElementNameWithSchedule-2015]([ID],[ElementName],[ScheduleName],[ScheduleLabel])VALUES(  738 ,'GoodsAndServiceTaxesPayableOfCompanyAbstract' ,'[100420] Reconciliation of indirect taxes','Goods and services tax [abstract]')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - ElementNameWithSchedule-2015]([ID],[ElementName],[ScheduleName],[ScheduleLabel])VALUES(  739 ,'TaxesPayableOnOutwardTaxableSuppliesOtherThanZeroRatedNilRatedAndExempted' ,'[100420] Reconciliation of indirect taxes','Taxes payable outward taxable supplies (other than zero rated nil rated and exempted)')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - ElementNameWithSchedule-2015]([ID],[ElementName],[ScheduleName],[ScheduleLabel])VALUES(  740 ,'TaxesPayableOnZeroRatedOutwardTaxableSupplies' ,'[100420] Reconciliation of indirect taxes','Taxes payable outward taxable supplies (zero rated)')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - ElementNameWithSchedule-2015]([ID],[ElementName],[ScheduleName],[ScheduleLabel])VALUES(  741 ,'TaxesPayableOnInwardSuppliesLiableToReverseCharge' ,'[100420] Reconciliation of indirect taxes','Taxes payable inward supplies (liable to reverse charge)')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - ElementNameWithSchedule-2015]([ID],[ElementName],[ScheduleName],[ScheduleLabel])VALUES(  742 ,'TaxesPayableOnNilRatedAndExemptedOutwardSupplies' ,'[100420] Reconciliation of indirect taxes','Taxes payable other outward supplies (Nil rated, Exempted)')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - ElementNameWithSchedule-2015]([ID],[ElementName],[ScheduleName],[ScheduleLabel])VALUES(  743 ,'TaxesPayableOnNonGSTOutwardSupplies' ,'[100420] Reconciliation of indirect taxes','Taxes payable non GST outward supplies')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - ElementNameWithSchedule-2015]([ID],[ElementName],[ScheduleName],[ScheduleLabel])VALUES(  744 ,'GoodsAndServiceTaxesPayable' ,'[100420] Reconciliation of indirect taxes','Total')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - ElementNameWithSchedule-2015]([ID],[ElementName],[ScheduleName],[ScheduleLabel])VALUES(  745 ,'InputTaxCreditUtilisedAbstract' ,'[100420] Reconciliation of indirect taxes','Input tax credit utilised [abstract]')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - ElementNameWithSchedule-2015]([ID],[ElementName],[ScheduleName],[ScheduleLabel])VALUES(  746 ,'InputTaxCreditUtilisedForCGSTOrCENVAT' ,'[100420] Reconciliation of indirect taxes','Input tax credit utilised CGST or CENVAT')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - ElementNameWithSchedule-2015]([ID],[ElementName],[ScheduleName],[ScheduleLabel])VALUES(  747 ,'InputTaxCreditUtilisedForSGSTOrUTGSTOrVAT' ,'[100420] Reconciliation of indirect taxes','Input tax credit utilised SGST or UTGST or VAT')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - ElementNameWithSchedule-2015]([ID],[ElementName],[ScheduleName],[ScheduleLabel])VALUES(  748 ,'InputTaxCreditUtilisedForIGST' ,'[100420] Reconciliation of indirect taxes','Input tax credit utilised IGST')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - ElementNameWithSchedule-2015]([ID],[ElementName],[ScheduleName],[ScheduleLabel])VALUES(  749 ,'InputTaxCreditUtilisedForCess' ,'[100420] Reconciliation of indirect taxes','Input tax credit utilised Cess')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - ElementNameWithSchedule-2015]([ID],[ElementName],[ScheduleName],[ScheduleLabel])VALUES(  750 ,'TransitionalCredit' ,'[100420] Reconciliation of indirect taxes','Transitional credit')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - ElementNameWithSchedule-2015]([ID],[ElementName],[ScheduleName],[ScheduleLabel])VALUES(  751 ,'DifferenceBetweenDutiesTaxesPaidAndPayable' ,'[100420] Reconciliation of indirect taxes','Difference between taxes paid and payable')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - ElementNameWithSchedule-2015]([ID],[ElementName],[ScheduleName],[ScheduleLabel])VALUES(  752 ,'NotesToReconciliationOfGSTExplanatory' ,'[100420] Reconciliation of indirect taxes','Notes to reconciliation of GST [text block]')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - ElementNameWithSchedule-2015]([ID],[ElementName],[ScheduleName],[ScheduleLabel])VALUES(  753 ,'SRNNumberOfFormCRA2' ,'[100300] General details of cost auditor','SRN number of form CRA-2')"
            ' This is the last schedule insert. When all of them succeed, the table holds rows 703
            ' to 753 for these elements, 51 in all.
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing
        End If

        ' The taxonomy table is guarded separately and uses its own ID range, 488 to 524, not 703
        ' to 753.
        StrSql = "Select Isnull(Count(*),0) as RecordCount From [Cost - Taxonomy-FY15] Where [ElementName]='NumberOfAuditCommitteeMeetingsForWhichCostAuditorWasInvited'"
        cmd = New SqlCommand(StrSql, cnDraleTix)
        ' Total is reused again. A failed count leaves the label or schedule table's count in
        ' place, and that count decides whether these 37 rows are attempted.
        Total = cmd.ExecuteScalar
        cmd = Nothing
        ' Insert order here follows the taxonomy IDs, not the order of the other three blocks. For
        ' example, SubheadingOfCTACode is 488 but CTACodeOfManufacturedProduct is 491.
        If Total = 0 Then
            ' This table holds one row per distinct element. That is 37 rows, IDs 488 to 524,
            ' against 51 rows (IDs 703 to 753) in each of the other three cost tables. The other
            ' tables repeat CTACodeOfManufacturedProduct and SubheadingOfCTACode once for each of
            ' seven schedules and ExceptionalAndExtraOrdinaryIncome and OtherComprehensiveIncome
            ' once for each of two schedules: 51 - 6 - 6 - 1 - 1 = 37. The column list puts
            ' SubstitutionGroup before BalanceType and names the last column Enumeration, not
            ' Enumerations, so rows copied from the business-rule table need their values
            ' reordered to match.
            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Taxonomy-FY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[SubstitutionGroup],[BalanceType],[PeriodType],[Nillable],[Enumeration])VALUES( 488,'in-cost','SubheadingOfCTACode','FALSE','in-cost-type:SubheadingCodeLength','xbrli:item','','duration','TRUE','')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Taxonomy-FY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[SubstitutionGroup],[BalanceType],[PeriodType],[Nillable],[Enumeration])VALUES( 489,'in-cost','TaxesAndOtherDutiesOfCompany','FALSE','xbrli:monetaryItemType','xbrli:item','debit','duration','TRUE','')"
            ' Row 489 gives TaxesAndOtherDutiesOfCompany the BalanceType 'debit', matching the
            ' Balance of business-rule row 730.
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Taxonomy-FY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[SubstitutionGroup],[BalanceType],[PeriodType],[Nillable],[Enumeration])VALUES( 490,'in-cost','OtherQuantitativeAdjustments','FALSE','xbrli:decimalItemType','xbrli:item','','duration','TRUE','')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            ' Each distinct cost element appears here once, with no schedule, so the seven CTA
            ' code rows and seven subheading rows of the other tables collapse to this single row
            ' and row 488.
            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Taxonomy-FY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[SubstitutionGroup],[BalanceType],[PeriodType],[Nillable],[Enumeration])VALUES(491 ,'in-cost','CTACodeOfManufacturedProduct','FALSE','in-cost-type:ProductGroupCode','xbrli:item','','duration','TRUE','')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Taxonomy-FY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[SubstitutionGroup],[BalanceType],[PeriodType],[Nillable],[Enumeration])VALUES( 492,'in-cost','ProductionAsPerExciseOrGSTRecords','FALSE','xbrli:decimalItemType','xbrli:item','','duration','TRUE','')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Taxonomy-FY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[SubstitutionGroup],[BalanceType],[PeriodType],[Nillable],[Enumeration])VALUES( 493,'in-cost','RevenueAsPerFinancialAccounts','FALSE','xbrli:monetaryItemType','xbrli:item','credit','duration','TRUE','')"
            ' The monetary income rows 493 to 496 and 500 carry BalanceType 'credit', matching
            ' their business-rule rows.
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Taxonomy-FY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[SubstitutionGroup],[BalanceType],[PeriodType],[Nillable],[Enumeration])VALUES( 494,'in-cost','RevenueIncludingExceptionalExtraordinaryAndOtherComprehensiveIncome','FALSE','xbrli:monetaryItemType','xbrli:item','credit','duration','TRUE','')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Taxonomy-FY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[SubstitutionGroup],[BalanceType],[PeriodType],[Nillable],[Enumeration])VALUES( 495,'in-cost','TurnoverAsPerExciseOrServiceTaxOrGSTRecords','FALSE','xbrli:monetaryItemType','xbrli:item','credit','duration','TRUE','')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Taxonomy-FY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[SubstitutionGroup],[BalanceType],[PeriodType],[Nillable],[Enumeration])VALUES( 496,'in-cost','ExceptionalAndExtraOrdinaryIncome','FALSE','xbrli:monetaryItemType','xbrli:item','credit','duration','TRUE','')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Taxonomy-FY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[SubstitutionGroup],[BalanceType],[PeriodType],[Nillable],[Enumeration])VALUES(497 ,'in-cost','ServicesProvidedAsPerServiceTaxOrGSTRecords','FALSE','xbrli:decimalItemType','xbrli:item','','duration','TRUE','')"
            ' Row 497 is a decimal item with an empty BalanceType, like the other quantity rows
            ' 490, 492, 498, 502 and 503.
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Taxonomy-FY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[SubstitutionGroup],[BalanceType],[PeriodType],[Nillable],[Enumeration])VALUES( 498,'in-cost','CaptiveConsumption','FALSE','xbrli:decimalItemType','xbrli:item','','duration','TRUE','')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            ' In this table the guard element is inserted twelfth, not first. Under On Error
            ' Resume Next every row is attempted anyway, so the position only matters to whatever
            ' rows had already been written before a failure.
            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Taxonomy-FY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[SubstitutionGroup],[BalanceType],[PeriodType],[Nillable],[Enumeration])VALUES(499 ,'in-cost','NumberOfAuditCommitteeMeetingsForWhichCostAuditorWasInvited','FALSE','xbrli:nonNegativeIntegerItemType','xbrli:item','','duration','TRUE','')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Taxonomy-FY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[SubstitutionGroup],[BalanceType],[PeriodType],[Nillable],[Enumeration])VALUES( 500,'in-cost','OtherComprehensiveIncome','FALSE','xbrli:monetaryItemType','xbrli:item','credit','duration','TRUE','')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Taxonomy-FY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[SubstitutionGroup],[BalanceType],[PeriodType],[Nillable],[Enumeration])VALUES(501 ,'in-cost','OtherAdjustmentsAbstract','TRUE','xbrli:stringItemType','xbrli:item','','duration','TRUE','')"
            ' Abstract is 'TRUE' for rows 501 and 504 to 509; every other row in this block has
            ' 'FALSE'.
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Taxonomy-FY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[SubstitutionGroup],[BalanceType],[PeriodType],[Nillable],[Enumeration])VALUES(502 ,'in-cost','OtherAdjustmentsTowardsManufacturedProductOrService','FALSE','xbrli:decimalItemType','xbrli:item','','duration','TRUE','')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Taxonomy-FY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[SubstitutionGroup],[BalanceType],[PeriodType],[Nillable],[Enumeration])VALUES(503 ,'in-cost','AvailableServicesForSale','FALSE','xbrli:decimalItemType','xbrli:item','','duration','TRUE','')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Taxonomy-FY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[SubstitutionGroup],[BalanceType],[PeriodType],[Nillable],[Enumeration])VALUES( 504,'in-cost','ExciseDutyVATCSTCessAndOtherStateTaxesMember','TRUE','nonnum:domainItemType','xbrli:item','','duration','TRUE','')"
            ' The four members 504 to 507 use nonnum:domainItemType, as business-rule rows 733 to
            ' 736 do.
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Taxonomy-FY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[SubstitutionGroup],[BalanceType],[PeriodType],[Nillable],[Enumeration])VALUES(505 ,'in-cost','CentralGoodsAndServiceTaxMember','TRUE','nonnum:domainItemType','xbrli:item','','duration','TRUE','')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Taxonomy-FY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[SubstitutionGroup],[BalanceType],[PeriodType],[Nillable],[Enumeration])VALUES(506 ,'in-cost','StateOrUnionTerritoryGoodsAndServiceTaxMember','TRUE','nonnum:domainItemType','xbrli:item','','duration','TRUE','')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Taxonomy-FY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[SubstitutionGroup],[BalanceType],[PeriodType],[Nillable],[Enumeration])VALUES(507 ,'in-cost','IntegratedGoodsAndServiceTaxMember','TRUE','nonnum:domainItemType','xbrli:item','','duration','TRUE','')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Taxonomy-FY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[SubstitutionGroup],[BalanceType],[PeriodType],[Nillable],[Enumeration])VALUES( 508,'in-cost','GoodsAndServiceTaxesPayableOfCompanyAbstract','TRUE','xbrli:stringItemType','xbrli:item','','duration','TRUE','')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Taxonomy-FY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[SubstitutionGroup],[BalanceType],[PeriodType],[Nillable],[Enumeration])VALUES( 509,'in-cost','InputTaxCreditUtilisedAbstract','TRUE','xbrli:stringItemType','xbrli:item','','duration','TRUE','')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Taxonomy-FY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[SubstitutionGroup],[BalanceType],[PeriodType],[Nillable],[Enumeration])VALUES( 510,'in-cost','TaxesPayableOnOutwardTaxableSuppliesOtherThanZeroRatedNilRatedAndExempted','FALSE','xbrli:monetaryItemType','xbrli:item','credit','duration','TRUE','')"
            ' Rows 510 to 514 are the five payable elements that business-rule row 744 totals into
            ' GoodsAndServiceTaxesPayable, which is row 515 here.
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Taxonomy-FY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[SubstitutionGroup],[BalanceType],[PeriodType],[Nillable],[Enumeration])VALUES( 511,'in-cost','TaxesPayableOnZeroRatedOutwardTaxableSupplies','FALSE','xbrli:monetaryItemType','xbrli:item','credit','duration','TRUE','')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Taxonomy-FY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[SubstitutionGroup],[BalanceType],[PeriodType],[Nillable],[Enumeration])VALUES( 512,'in-cost','TaxesPayableOnInwardSuppliesLiableToReverseCharge','FALSE','xbrli:monetaryItemType','xbrli:item','credit','duration','TRUE','')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Taxonomy-FY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[SubstitutionGroup],[BalanceType],[PeriodType],[Nillable],[Enumeration])VALUES( 513,'in-cost','TaxesPayableOnNilRatedAndExemptedOutwardSupplies','FALSE','xbrli:monetaryItemType','xbrli:item','credit','duration','TRUE','')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Taxonomy-FY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[SubstitutionGroup],[BalanceType],[PeriodType],[Nillable],[Enumeration])VALUES( 514,'in-cost','TaxesPayableOnNonGSTOutwardSupplies','FALSE','xbrli:monetaryItemType','xbrli:item','credit','duration','TRUE','')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Taxonomy-FY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[SubstitutionGroup],[BalanceType],[PeriodType],[Nillable],[Enumeration])VALUES( 515,'in-cost','GoodsAndServiceTaxesPayable','FALSE','xbrli:monetaryItemType','xbrli:item','credit','duration','TRUE','')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Taxonomy-FY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[SubstitutionGroup],[BalanceType],[PeriodType],[Nillable],[Enumeration])VALUES( 516,'in-cost','ValueAddedTaxCentralSalesTaxAndCessPayableByCompany','FALSE','xbrli:monetaryItemType','xbrli:item','credit','duration','TRUE','')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Taxonomy-FY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[SubstitutionGroup],[BalanceType],[PeriodType],[Nillable],[Enumeration])VALUES( 517,'in-cost','InputTaxCreditUtilisedForCGSTOrCENVAT','FALSE','xbrli:monetaryItemType','xbrli:item','debit','duration','TRUE','')"
            ' The credit rows 517 to 521 carry BalanceType 'debit', the same as their
            ' business-rule rows 746 to 750.
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Taxonomy-FY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[SubstitutionGroup],[BalanceType],[PeriodType],[Nillable],[Enumeration])VALUES( 518,'in-cost','InputTaxCreditUtilisedForSGSTOrUTGSTOrVAT','FALSE','xbrli:monetaryItemType','xbrli:item','debit','duration','TRUE','')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Taxonomy-FY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[SubstitutionGroup],[BalanceType],[PeriodType],[Nillable],[Enumeration])VALUES( 519,'in-cost','InputTaxCreditUtilisedForIGST','FALSE','xbrli:monetaryItemType','xbrli:item','debit','duration','TRUE','')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Taxonomy-FY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[SubstitutionGroup],[BalanceType],[PeriodType],[Nillable],[Enumeration])VALUES( 520,'in-cost','InputTaxCreditUtilisedForCess','FALSE','xbrli:monetaryItemType','xbrli:item','debit','duration','TRUE','')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Taxonomy-FY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[SubstitutionGroup],[BalanceType],[PeriodType],[Nillable],[Enumeration])VALUES( 521,'in-cost','TransitionalCredit','FALSE','xbrli:monetaryItemType','xbrli:item','debit','duration','TRUE','')"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Taxonomy-FY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[SubstitutionGroup],[BalanceType],[PeriodType],[Nillable],[Enumeration])VALUES( 522,'in-cost','DifferenceBetweenDutiesTaxesPaidAndPayable','FALSE','xbrli:monetaryItemType','xbrli:item','','duration','TRUE','')"
            ' Row 522 has an empty BalanceType although it is monetary, the same as business-rule
            ' row 751.
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Taxonomy-FY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[SubstitutionGroup],[BalanceType],[PeriodType],[Nillable],[Enumeration])VALUES( 523,'in-cost','NotesToReconciliationOfGSTExplanatory','FALSE','nonnum:textBlockItemType','xbrli:item','','duration','TRUE','')"
            ' Row 523 is the text block and has the same data type as business-rule row 752.
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing

            StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Cost - Taxonomy-FY15]([ID],[Prefix],[ElementName],[Abstract],[DataType],[SubstitutionGroup],[BalanceType],[PeriodType],[Nillable],[Enumeration])VALUES( 524,'in-cost','SRNNumberOfFormCRA2','FALSE','xbrli:stringItemType','xbrli:item','','duration','TRUE','')"
            ' This is the last insert. When all of them succeed, the table gains 37 rows,
            ' including the guard element as row 499, so the next call finds a nonzero count and
            ' skips this block.
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.ExecuteNonQuery()
            cmd = Nothing
        End If
    End Sub

End Module
