' Moves the application's SQL Server schema forward one release at a time and records the release
' reached in the DatabaseVersion table. Each UpdateDatabaseTo method builds T-SQL in the shared
' DBUpdatestring, wraps it in a new SqlCommand on the shared connection cnTpForms (kept in
' DBUpdateCommand) and runs it, then ends by rewriting the version row. Errors in those methods
' are skipped one statement at a time, so a step that was already applied fails quietly and the
' rest still run. The two RunTaxonomyScript methods instead run a whole .sql file found next to
' the executable and show any error in a message box.
Imports System.Data.SqlClient
Imports System.IO
''' <summary>
''' The module has no fields of its own. Every method reads and overwrites DBUpdatestring and
''' DBUpdateCommand, so no two of them should run at the same time on the same connection.
''' </summary>
Module XBRL
	''' <summary>
	''' Fixes rows in two tangible-asset note tables, then stamps the database as 15.3.0. Both
	''' Update statements match only rows still in the old state, so running the method a second
	''' time changes no data and only rewrites the version row.
	''' </summary>
	Public Sub UpdateDatabaseTo15_3_0()
		' With Resume Next, a failing ExecuteNonQuery does not stop the method. For example, if a
		' target table is missing, that step is skipped and the version row is still replaced. Any
		' later code that checks DatabaseVersion therefore cannot tell whether every step
		' succeeded.
		On Error Resume Next
		' Changes the axis value only on rows whose MemberName already says
		' ComputerEquipmentsMember but whose axis still holds OfficeEquipmentMember, for the
		' single FY value named in the filter. Rows for other years, or rows already consistent,
		' do not match.
		DBUpdatestring = "Update [Notes - Tangible assets - DisclosureOfTangibleAssetsFY12] Set ClassesOfTangibleAssetsAxis='ComputerEquipmentsMember' " & _
							" Where FY='2014-2015' And MemberName='ComputerEquipmentsMember' And ClassesOfTangibleAssetsAxis='OfficeEquipmentMember'"
		' A new SqlCommand is built for every statement and stored in the shared DBUpdateCommand,
		' which replaces the previous command. cnTpForms must already be open. ExecuteNonQuery on
		' a closed connection raises an error, and Resume Next then skips it.
		DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
		' A CommandTimeout of zero tells ADO.NET to wait without limit, so long schema changes or
		' large updates are not cut off by the default timeout.
		DBUpdateCommand.CommandTimeout = 0
		' The affected-row count that ExecuteNonQuery returns is thrown away, so nothing here
		' shows whether any row actually matched.
		DBUpdateCommand.ExecuteNonQuery()

		' Applies the same axis correction, with the same three-part filter, to the
		' additional-information table. This table gained a column in UpdateDatabaseTo15_2_0, so
		' it is expected to exist by the time this runs.
		DBUpdatestring = "Update [Notes - Tangible assets - DisclosureOfAdditionalInformationTangibleAssets] Set ClassesOfTangibleAssetsAxis='ComputerEquipmentsMember' " & _
							" Where FY='2014-2015' And MemberName='ComputerEquipmentsMember' And ClassesOfTangibleAssetsAxis='OfficeEquipmentMember'"
		DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
		DBUpdateCommand.CommandTimeout = 0
		DBUpdateCommand.ExecuteNonQuery()

		' The version table is emptied first so that it ends up holding one row. Without this
		' Delete, each upgrade would add another row and a reader would have to choose among them.
		DBUpdatestring = "Delete From [DatabaseVersion] "
		' vbNewLine joins the Delete and the Insert into one batch sent in a single round trip.
		' The Insert has no column list, so its four values must match the table's columns by
		' position: the version text, then its major and minor parts (15 and 3 here).
		DBUpdatestring = DBUpdatestring & vbNewLine & "Insert Into [DatabaseVersion] Values ('15.3.0',15,3,'GalreRen XBRL')"
		DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
		DBUpdateCommand.CommandTimeout = 0
		DBUpdateCommand.ExecuteNonQuery()
	End Sub
    ''' <summary>
    ''' Changes no schema and only rewrites the version row. It shows how each release gets a stamp
    ''' even when it needs no structural change.
    ''' </summary>
    Public Sub UpdateDatabaseTo16_0_0()
        On Error Resume Next
        ' Same delete-then-insert pattern as every other UpdateDatabaseTo method. The major and
        ' minor numbers 16 and 0 repeat the parts of the text '16.0.0'.
        DBUpdatestring = "Delete From [DatabaseVersion] "
        DBUpdatestring = DBUpdatestring & vbNewLine & "Insert Into [DatabaseVersion] Values ('16.0.0',16,0,'GalreRen XBRL')"
        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()
    End Sub
    ''' <summary>
    ''' Adds columns to tables that UpdateDatabaseTo15_2_0 creates or alters, and creates two
    ''' tables. It therefore needs the 15.2.0 step to have run first. If it has not, those ALTERs
    ''' fail and are skipped, while the version row still moves to 16.1.0.
    ''' </summary>
    Public Sub UpdateDatabaseTo16_1_0()
        On Error Resume Next
      
        ' The target table is created in UpdateDatabaseTo15_2_0. Adding the column as NULL lets
        ' existing signatory rows stay valid without a default value.
        DBUpdatestring = "Alter Table [SecretarialAuditReport-SignatoriesOfSecretarialAuditReport] Add CertificateOfPracticeNumberOfSecretarialAuditor [nvarchar](max) null"
        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        ' Sends the same ALTER a second time. Once the column exists, SQL Server rejects a
        ' duplicate column name, and Resume Next carries on to the auditor's report step.
        DBUpdatestring = "Alter Table [SecretarialAuditReport-SignatoriesOfSecretarialAuditReport] Add CertificateOfPracticeNumberOfSecretarialAuditor [nvarchar](max) null"
        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        'Auditor's Report
        DBUpdatestring = "Alter Table [DetailsAuditorOpinionFY12] Add DisclosureRelatingToTitleDeedsOfImmovableProperties [nvarchar](max) null,DisclosureRelatingToTermsAndConditionsOfLoansGranted [nvarchar](max) null,DisclosureInAuditorsReportRelatingToComplianceWithSection185And186OfCompaniesAct2013 [nvarchar](max) null,DisclosureInAuditorsReportRelatingToPublicOfferAndTermLoansUsedForPurposeForWhichThoseWereRaised [nvarchar](max) null,DisclosureInAuditorsReportRelatingToFraudByTheCompanyOrOnTheCompanyByItsOfficersOrItsEmployeesReportedDuringPeriod [nvarchar](max) null,DisclosureInAuditorsReportRelatingToManagerialRemuneration [nvarchar](max) null,DisclosureInAuditorsReportRelatingToNidhiCompany [nvarchar](max) null,DisclosureInAuditorsReportRelatingToTransactionsWithRelatedParties [nvarchar](max) null,DisclosureInAuditorsReportRelatingToPreferentialAllotmentOrPrivatePlacementOfSharesOrConvertibleDebentures [nvarchar](max) null,DisclosureInAuditorsReportRelatingToNonCashTransactionsWithDirectorsOrPersonsConnectedWithHim [nvarchar](max) null,DisclosureInAuditorsReportRelatingToRegistrationUnderSection45IAOfReserveBankOfIndiaAct1934 [nvarchar](max) null"
        ' The eleven columns are added in one ALTER TABLE, and SQL Server applies such a statement
        ' as a whole. If any one of the names already exists, none of the others is added on that
        ' run.
        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()


        'Add New Table for NETPROFIT
        DBUpdatestring = "CREATE TABLE [dbo].[NotesCorporateSocialResponsibility-NetProfitsForLastThreeFinancialYears](" & _
                        "[ID] [bigint] IDENTITY(1,1) NOT NULL," & _
                        "[CompanyID] [bigint] NULL," & _
                        "[FY] [nvarchar](10) NULL," & _
                        "[YearDetail] [nvarchar](10) NULL," & _
                        "[ReportType] [bit] NULL," & _
                        "[MemberName] [nvarchar](max) NULL," & _
                        "[DescriptionOfFinancialYear] [nvarchar](max) NULL," & _
                        "[ProfitBeforeTaxOfFinancialYear] [nvarchar](max) NULL," & _
                        "[NetProfitComputedUnderSection198AndAdjustedAsPerRule21FOfCompaniesCSRPolicyRules2014] [nvarchar](max) NULL," & _
          "CONSTRAINT [PK_NotesCorporateSocialResponsibility-NetProfitsForLastThreeFinancialYears] PRIMARY KEY CLUSTERED " & _
          "(" & _
        "[ID] ASC" & _
          ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]) " & _
                        "ON [PRIMARY]"

        ' Creates the table for CSR net profits by financial year. Profit figures are stored as
        ' nvarchar(max) text, so any sum or comparison must convert them first. If the table
        ' already exists, CREATE TABLE fails and is skipped, leaving the old definition unchanged.
        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

        'CompanyOtherGeneralInformation Table Creation
        DBUpdatestring = "CREATE TABLE [dbo].[CompanyOtherGeneralInfo](" & _
                                "[ID] [bigint] IDENTITY(1,1) NOT NULL," & _
          "[CompanyID] [bigint] NULL," & _
          "[FY] [nchar](10) NULL," & _
          "[ElementName] [nvarchar](max) NULL," & _
          "[PYAmount] [nvarchar](max) NULL," & _
          "[CYAmount] [nvarchar](max) NULL," & _
          "[ReportType] [bit] NULL," & _
          "[FootNotesCY] [nvarchar](max) NULL," & _
          "[FootNotesPY] [nvarchar](max) NULL," & _
        "CONSTRAINT [PK_CompanyOtherGeneralInfo] PRIMARY KEY CLUSTERED" & _
        "(" & _
           "[ID] ASC" & _
        ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]) ON [PRIMARY]"

        ' CompanyOtherGeneralInfo stores one row per ElementName with current and prior-year
        ' values and footnotes. FY is nchar(10), which is fixed length, so shorter values are
        ' padded with trailing spaces when read back. Equality tests in T-SQL ignore the padding,
        ' but string handling on the client side does not.
        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()


        ' The version row is replaced even when some of the steps above failed, so 16.1.0 here
        ' means only that this method ran.
        DBUpdatestring = "Delete From [DatabaseVersion] "
        DBUpdatestring = DBUpdatestring & vbNewLine & "Insert Into [DatabaseVersion] Values ('16.1.0',16,1,'GalreRen XBRL')"
        DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
        DBUpdateCommand.CommandTimeout = 0
        DBUpdateCommand.ExecuteNonQuery()

    End Sub
	''' <summary>
	''' The largest migration here. It adds columns to existing note, auditor and director tables
	''' and creates the tables that later methods depend on: the secretarial audit tables, the CSR
	''' table and the associate, joint venture and subsidiary tables. It ends by stamping 15.2.0,
	''' even though it appears after the 16.x methods in this module.
	''' </summary>
	Public Sub UpdateDatabaseTo15_2_0()
		' Each statement below stands alone, so a partial earlier run is handled by the errors of
		' the finished steps being skipped. Nothing is rolled back if a later step fails.
		On Error Resume Next

        'CompanyInfo
		DBUpdatestring = "Alter Table CompanyInfo Add RegistrationDate nvarchar(10) null,CategorySubCategory nvarchar(max) null"
		' Both new columns are nullable, so existing CompanyInfo rows need no values.
		' RegistrationDate is ten-character text, not a date type, so a longer date string is
		' rejected with a truncation error.
		DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
		DBUpdateCommand.CommandTimeout = 0
		DBUpdateCommand.ExecuteNonQuery()

        'General Info
		DBUpdatestring = "Alter Table [Company Document Info] Add DisclosureWebLink nvarchar(max) null,NameOfRegistrar nvarchar(max) null,AddressOfRegistrar nvarchar(max) null"
		' The table name has spaces, so it must be bracketed here and in any other query. The
		' three columns are added together and all fail together if one of them already exists.
		DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
		DBUpdateCommand.CommandTimeout = 0
		DBUpdateCommand.ExecuteNonQuery()

        'CFO
		DBUpdatestring = "CREATE TABLE [dbo].[Signatory CFO](" & _
							"	[ID] [bigint] IDENTITY(1,1) NOT NULL," & _
							"	[CompanyID] [bigint] NULL," & _
							"	[FY] [nvarchar](50) NULL," & _
							"	[NameOfCFO] [nvarchar](100) NULL," & _
							"	[PAN] [nvarchar](20) NULL," & _
							"	[DateOfSigning] [nvarchar](10) NULL," & _
							"	[ReportType] [bit] NULL," & _
							"	[FootNotesCY] [nvarchar](max) NULL," & _
							"	[FootNotesPY] [nvarchar](max) NULL," & _
						 " CONSTRAINT [PK_SignatoryCFO] PRIMARY KEY CLUSTERED" & _
							" (" & _
								"	[ID] ASC" & _
							")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]) " & _
							"ON [PRIMARY]"
		' The CFO signatory table gets a clustered primary key on its identity ID. NameOfCFO is
		' limited to 100 characters, PAN to 20 and DateOfSigning to 10. Writes that exceed these
		' lengths fail rather than being truncated silently.
		DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
		DBUpdateCommand.CommandTimeout = 0
		DBUpdateCommand.ExecuteNonQuery()

        'Capital 
		DBUpdatestring = "Alter Table [Notes ResurveAndSurplus - ChangesInReserveFY12] Add SecuritiesPremiumAdjustedPurchaseOwnSharesOtherSecuritiesUnderSection68 nvarchar(max) null,OtherAppropriations nvarchar(max) null"
		' Adds two reserve-movement columns. This ALTER is independent of the other steps, so its
		' failure affects nothing else in the method.
		DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
		DBUpdateCommand.CommandTimeout = 0
		DBUpdateCommand.ExecuteNonQuery()

        'Borrowings
		DBUpdatestring = "Alter Table [NotesBorrowingFY12 - NotesDetailsOfBorrowingFY12] Add TermsOfRepaymentOfTermLoansAndOtherLoans nvarchar(max) null"
		' Borrowing details and the summary table below get the same new column, so code that
		' fills one can fill the other the same way.
		DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
		DBUpdateCommand.CommandTimeout = 0
		DBUpdateCommand.ExecuteNonQuery()

		' Kept as a separate ALTER from the detail table, so a failure on one of the two tables
		' does not stop the column being added to the other.
		DBUpdatestring = "Alter Table [NotesBorrowingFY12 - NotesDetailsOfBorrowingFY12Summary] Add TermsOfRepaymentOfTermLoansAndOtherLoans nvarchar(max) null"
		DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
		DBUpdateCommand.CommandTimeout = 0
		DBUpdateCommand.ExecuteNonQuery()

        'Share Holding Pattern
		DBUpdatestring = "CREATE TABLE [dbo].[AddInfoBS-DetailsOfShareholdingPatternOfPromotersAndPublic](" & _
							"	[ID] [bigint] IDENTITY(1,1) NOT NULL," & _
							"	[CompanyID] [bigint] NULL," & _
							"	[FY] [nvarchar](50) NULL," & _
							"	[YearDetail] [nvarchar](50) NULL," & _
							"	[ReportType] [bit] NULL," & _
							"	[ParentMember] [nvarchar](max) NULL," & _
							"	[MemberName] [nvarchar](max) NULL," & _
							"	[NumberOfSharesHeldByIndian] [nvarchar](max) NULL," & _
							"	[PercentageOfSharesHeldByIndian] [nvarchar](max) NULL," & _
							"	[NumberOfSharesHeldByNonResidentIndian] [nvarchar](max) NULL," & _
							"	[PercentageOfSharesHeldByNonResidentIndian] [nvarchar](max) NULL," & _
							"	[NumberOfSharesHeldByForeignNationalOtherThanNonResidentIndian] [nvarchar](max) NULL," & _
							"	[PercentageOfSharesHeldByForeignNationalOtherThanNonResidentIndian] [nvarchar](max) NULL," & _
							"	[NumberOfSharesHeldByCentralGovernment] [nvarchar](max) NULL," & _
							"	[PercentageOfSharesHeldByCentralGovernment] [nvarchar](max) NULL," & _
							"	[NumberOfSharesHeldByStateGovernment] [nvarchar](max) NULL," & _
							"	[PercentageOfSharesHeldByStateGovernment] [nvarchar](max) NULL," & _
							"	[NumberOfSharesHeldByGovernmentCompanies] [nvarchar](max) NULL," & _
							"	[PercentageOfSharesHeldByGovernmentCompanies] [nvarchar](max) NULL," & _
							"	[NumberOfSharesHeldByInsuranceCompanies] [nvarchar](max) NULL," & _
							"	[PercentageOfSharesHeldByInsuranceCompanies] [nvarchar](max) NULL," & _
							"	[NumberOfSharesHeldByBanks] [nvarchar](max) NULL," & _
							"	[PercentageOfSharesHeldByBanks] [nvarchar](max) NULL," & _
							"	[NumberOfSharesHeldByFinancialInstitutions] [nvarchar](max) NULL," & _
							"	[PercentageOfSharesHeldByFinancialInstitutions] [nvarchar](max) NULL," & _
							"	[NumberOfSharesHeldByForeignInstitutionalInvestors] [nvarchar](max) NULL," & _
							"	[PercentageOfSharesHeldByForeignInstitutionalInvestors] [nvarchar](max) NULL," & _
							"	[NumberOfSharesHeldByMutualFunds] [nvarchar](max) NULL," & _
							"	[PercentageOfSharesHeldByMutualFunds] [nvarchar](max) NULL," & _
							"	[NumberOfSharesHeldByVentureCapital] [nvarchar](max) NULL," & _
							"	[PercentageOfSharesHeldByVentureCapital] [nvarchar](max) NULL," & _
							"	[NumberOfSharesHeldByBodyCorporate] [nvarchar](max) NULL," & _
							"	[PercentageOfSharesHeldByBodyCorporate] [nvarchar](max) NULL," & _
							"	[NumberOfSharesHeldByOthers] [nvarchar](max) NULL," & _
							"	[PercentageOfSharesHeldByOthers] [nvarchar](max) NULL," & _
							"	[NumberOfShares] [nvarchar](max) NULL," & _
							"	[PercentageOfShares] [nvarchar](max) NULL," & _
						 " CONSTRAINT [PK_AddInfoBS-DetailsOfShareholdingPatternOfPromotersAndPublic] PRIMARY KEY CLUSTERED" & _
							" (" & _
								"	[ID] ASC" & _
							")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]) ON [PRIMARY]"
		' Each holder category has a paired count column and percentage column, both stored as
		' text. ParentMember and MemberName sit next to each other, so a row can record which
		' parent it belongs to. Totals are kept in NumberOfShares and PercentageOfShares, and
		' nothing in the table ties them to the category columns.
		DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
		DBUpdateCommand.CommandTimeout = 0
		DBUpdateCommand.ExecuteNonQuery()

        'Tangible Asset
		DBUpdatestring = "Alter Table [Notes - Tangible assets - DisclosureOfAdditionalInformationTangibleAssets] Add DescriptionOfWhetherIndependentValuerWasUsedForValuationOfTangibleAssets nvarchar(max) null"
		' One nullable text column. This table's rows are later corrected by
		' UpdateDatabaseTo15_3_0.
		DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
		DBUpdateCommand.CommandTimeout = 0
		DBUpdateCommand.ExecuteNonQuery()

        'Segments
		DBUpdatestring = "Alter Table [Notes - Segments - DetailsOFRevenueFromCustomersBasedOnCustomerLocationFY12] Add DescriptionOfRevenueFromExternalCustomersBasedOnCustomerLocation nvarchar(max) null"
		' The table name uses 'OF' in capitals; SQL Server matches names according to the database
		' collation, so this spelling only works as long as the collation resolves it to the
		' existing table.
		DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
		DBUpdateCommand.CommandTimeout = 0
		DBUpdateCommand.ExecuteNonQuery()

		' Adds a description column beside the existing segment-asset figures, in the same way as
		' the revenue table just above.
		DBUpdatestring = "Alter Table [Notes - Segments - DetailsOfOnAssetsBasedOnLocationOfAssetsFY12] Add DescriptionOfSegmentAssetsBasedOnLocationOfAssets nvarchar(max) null"
		DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
		DBUpdateCommand.CommandTimeout = 0
		DBUpdateCommand.ExecuteNonQuery()

        'Related Party
		DBUpdatestring = "Alter Table [NotesDetailsOfRelatedPartyTransactionFY12] Add ContributionToTrustControlledByCompanyInRelationToCSRExpenditure nvarchar(max) null," & _
							"ContributionToTrustControlledByCompanyInRelationToCSRExpenditurePercentage nvarchar(max) null," & _
							"OtherRelatedPartyTransactionsContributionMade nvarchar(max) null," & _
							"OtherRelatedPartyTransactionsContributionMadePercentage nvarchar(max) null," & _
							"OtherRelatedPartyTransactionsContributionReceived nvarchar(max) null," & _
							"OtherRelatedPartyTransactionsContributionReceivedPercentage nvarchar(max) null"
		' Each contribution amount comes with its own Percentage column, and both are text. The
		' six columns go in or fail as one ALTER.
		DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
		DBUpdateCommand.CommandTimeout = 0
		DBUpdateCommand.ExecuteNonQuery()

        'FPR Associates
		DBUpdatestring = "Alter Table [NotesInvestmentInAssociatesDisclosureFY12] Add LatestAuditedBalanceSheetDate nvarchar(max) null," & _
							"WhetherAssociateHasBeenConsideredInConsolidation nvarchar(max) null," & _
							"ReasonWhyAssociateIsNotConsolidated nvarchar(max) null," & _
							"AmountOfInvestmentInAssociate nvarchar(max) null," & _
							"NumberOfSharesHeldOfAssociate nvarchar(max) null," & _
							"DescriptionHowThereIsSignificantInfluenceInAssociate nvarchar(max) null," & _
							"NetWorthAttributableToShareholdingAsPerLatestAuditedBalanceSheetAssociate nvarchar(max) null," & _
							"ProfitLossForYearAssociate nvarchar(max) null," & _
							"ProfitLossForYearAssociateConsideredInConsolidation nvarchar(max) null," & _
							"ProfitLossForYearAssociateNotConsideredInConsolidation nvarchar(max) null"
		' Ten associate columns are added at once, including three profit figures kept as separate
		' text columns. Code that reads them has to do any arithmetic itself.
		DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
		DBUpdateCommand.CommandTimeout = 0
		DBUpdateCommand.ExecuteNonQuery()
		' The table for associates that have not yet started operations. It carries CompanyID, FY,
		' YearDetail and ReportType in the same way as the other 2015 tables, so rows are scoped
		' per company and year by those values; no foreign key is declared.
		DBUpdatestring = "CREATE TABLE [dbo].[NotesInvestmentInAssociatesCommence2015](" & _
							"	[ID] [bigint] IDENTITY(1,1) NOT NULL," & _
							"	[CompanyID] [bigint] NULL," & _
							"	[FY] [nvarchar](50) NULL," & _
							"	[YearDetail] [nvarchar](10) NULL," & _
							"	[ReportType] [bit] NULL," & _
							"	[NameOfAssociateWhichIsYetToCommenceOperations] [nvarchar](max) NULL," & _
							"	[CountryOfIncorporationOrResidenceOfAssociateWhichIsYetToCommenceOperations] [nvarchar](max) NULL," & _
							"	[CINOfAssociateWhichIsYetToCommenceOperations] [nvarchar](max) NULL," & _
							"	[PANOfAssociateWhichIsYetToCommenceOperations] [nvarchar](max) NULL," & _
							"	[IdentificationNumberOfForeignAssociateWhichIsYetToCommenceOperationsInCountryOfIncorporationOrResidence] [nvarchar](max) NULL," & _
							"	[NatureOfIssuingAuthorityInCountryOfIncorporationOrResidenceAssociateWhichIsYetToCommenceOperations] [nvarchar](max) NULL," & _
							" CONSTRAINT [PK_NotesInvestmentInAssociatesCommence2015] PRIMARY KEY CLUSTERED" & _
							" (" & _
									"	[ID] ASC" & _
							")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]) ON [PRIMARY]"
		DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
		DBUpdateCommand.CommandTimeout = 0
		DBUpdateCommand.ExecuteNonQuery()
		' Same shape as the table above, but for associates liquidated or sold during the year,
		' with its own primary key name. Constraint names must be unique within the schema.
		DBUpdatestring = "CREATE TABLE [dbo].[NotesInvestmentInAssociatesLiquidated2015](" & _
							"	[ID] [bigint] IDENTITY(1,1) NOT NULL," & _
							"	[CompanyID] [bigint] NULL," & _
							"	[FY] [nvarchar](50) NULL," & _
							"	[YearDetail] [nvarchar](10) NULL," & _
							"	[ReportType] [bit] NULL," & _
							"	[NameOfAssociateLiquidatedOrSoldDuringYear] [nvarchar](max) NULL," & _
							"	[CountryOfIncorporationOrResidenceOfAssociateLiquidatedOrSoldDuringYear] [nvarchar](max) NULL," & _
							"	[CINOfAssociateLiquidatedOrSoldDuringYear] [nvarchar](max) NULL," & _
							"	[PANOfAssociateLiquidatedOrSoldDuringYear] [nvarchar](max) NULL," & _
							"	[IdentificationNumberOfForeignAssociateLiquidatedOrSoldDuringYearInCountryOfIncorporationOrResidence] [nvarchar](max) NULL," & _
							"	[NatureOfIssuingAuthorityInCountryOfIncorporationOrResidenceForeignAssociateLiquidatedOrSoldDuringYear] [nvarchar](max) NULL," & _
						  " CONSTRAINT [PK_NotesInvestmentInAssociatesLiquidated2015] PRIMARY KEY CLUSTERED" & _
							" (" & _
									"	[ID] ASC" & _
							")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]) ON [PRIMARY]"
		DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
		DBUpdateCommand.CommandTimeout = 0
		DBUpdateCommand.ExecuteNonQuery()

		DBUpdatestring = "Alter Table [NotesInvestmentInAssociatesDisclosure] Add WhetherCompanyHasAssociatesWhichAreYetToCommenceOperations nvarchar(max) null," & _
								"WhetherCompanyHasAssociatesLiquidatedOrSoldDuringYear nvarchar(max) null"
		' Adds the two flags to a table named without the FY12 suffix, which is a different table
		' from the one altered above. If that table does not exist, the step fails and is skipped.
		DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
		DBUpdateCommand.CommandTimeout = 0
		DBUpdateCommand.ExecuteNonQuery()

        'FPR JV
		DBUpdatestring = "Alter Table [NotesFinancialReportingofInterestsinJointVenturesDiscloserFY12] Add [NumberOfSharesHeldOfJointVenture] [nvarchar](max) NULL,	[AmountOfInvestmentInJointVenture] [nvarchar](max) NULL,	[LatestAuditedBalanceSheetDate] [nvarchar](max) NULL,	[WhetherJointVentureHasBeenConsideredInConsolidation] [nvarchar](max) NULL,	[ReasonWhyJointVentureIsNotConsolidated] [nvarchar](max) NULL,	[NetWorthAttributableToShareholdingAsPerLatestAuditedBalanceSheetJointVenture] [nvarchar](max) NULL,	[ProfitLossForYearJointVenture] [nvarchar](max) NULL,	[ProfitLossForYearJointVentureConsideredInConsolidation] [nvarchar](max) NULL,	[ProfitLossForYearJointVentureNotConsideredInConsolidation] [nvarchar](max) NULL"
		' The joint venture ALTER mirrors the associate one, with tab characters between column
		' definitions. T-SQL treats the tabs as whitespace.
		DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
		DBUpdateCommand.CommandTimeout = 0
		DBUpdateCommand.ExecuteNonQuery()
		' In the joint venture tables ReportType comes before YearDetail in the column order. Any
		' positional INSERT without a column list must follow this order.
		DBUpdatestring = "CREATE TABLE [dbo].[NotesFinancialReportingofInterestsinJointVenturesCommence2015](" & _
							"	[ID] [bigint] IDENTITY(1,1) NOT NULL," & _
							"	[CompanyID] [bigint] NULL," & _
							"	[FY] [nvarchar](50) NULL," & _
							"	[ReportType] [bit] NULL, [YearDetail] [nvarchar](10) NULL," & _
							"	[NameOfJointVentureWhichIsYetToCommenceOperations] [nvarchar](max) NULL," & _
							"	[CountryOfIncorporationOrResidenceOfJointVentureWhichIsYetToCommenceOperations] [nvarchar](max) NULL," & _
							"	[CINOfJointVentureWhichIsYetToCommenceOperations] [nvarchar](max) NULL," & _
							"	[PANOfJointVentureWhichIsYetToCommenceOperations] [nvarchar](max) NULL," & _
							"	[IdentificationNumberOfForeignJointVentureWhichIsYetToCommenceOperationsInCountryOfIncorporationOrResidence] [nvarchar](max) NULL," & _
							"	[NatureOfIssuingAuthorityInCountryOfIncorporationOrResidenceJointVentureWhichIsYetToCommenceOperations] [nvarchar](max) NULL," & _
						 " CONSTRAINT [PK_NotesFinancialReportingofInterestsinJointVenturesCommence2015] PRIMARY KEY CLUSTERED" & _
							" (" & _
									"	[ID] ASC" & _
							")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]) ON [PRIMARY]"
		DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
		DBUpdateCommand.CommandTimeout = 0
		DBUpdateCommand.ExecuteNonQuery()
		' Liquidated or sold joint ventures, laid out in the same column order as the commencement
		' table above.
		DBUpdatestring = "CREATE TABLE [dbo].[NotesFinancialReportingofInterestsinJointVenturesLiquidated2015](" & _
							"	[ID] [bigint] IDENTITY(1,1) NOT NULL," & _
							"	[CompanyID] [bigint] NULL," & _
							"	[FY] [nvarchar](50) NULL," & _
							"	[ReportType] [bit] NULL, [YearDetail] [nvarchar](10) NULL," & _
							"	[NameOfJointVentureLiquidatedOrSoldDuringYear] [nvarchar](max) NULL," & _
							"	[CountryOfIncorporationOrResidenceOfJointVentureLiquidatedOrSoldDuringYear] [nvarchar](max) NULL," & _
							"	[CINOfJointVentureLiquidatedOrSoldDuringYear] [nvarchar](max) NULL," & _
							"	[PANOfJointVentureLiquidatedOrSoldDuringYear] [nvarchar](max) NULL," & _
							"	[IdentificationNumberOfForeignJointVentureLiquidatedOrSoldDuringYearInCountryOfIncorporationOrResidence] [nvarchar](max) NULL," & _
							"	[NatureOfIssuingAuthorityInCountryOfIncorporationOrResidenceForeignJointVentureLiquidatedOrSoldDuringYear] [nvarchar](max) NULL," & _
						 " CONSTRAINT [PK_NotesFinancialReportingofInterestsinJointVenturesLiquidated2015] PRIMARY KEY CLUSTERED" & _
							" (" & _
									"	[ID] ASC" & _
							")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]) ON [PRIMARY]"
		DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
		DBUpdateCommand.CommandTimeout = 0
		DBUpdateCommand.ExecuteNonQuery()

        'Consolidated Financial Statements
		DBUpdatestring = "CREATE TABLE [dbo].[NotesConsolidatedFinancialStatementsAddInfo](" & _
							"	[ID] [bigint] IDENTITY(1,1) NOT NULL," & _
							"	[CompanyID] [bigint] NULL," & _
							"	[FY] [nvarchar](50) NULL," & _
							"	[ReportType] [bit] NULL," & _
							"	[NameOfEntityConsolidated] [nvarchar](max) NULL," & _
							"	[TypeOfEntityConsolidated] [nvarchar](max) NULL," & _
							"	[AmountOfNetAssetsOfEntityConsolidated] [nvarchar](max) NULL," & _
							"	[NetAssetsOfEntityAsPercentageOfConsolidatedNetAssets] [nvarchar](max) NULL," & _
							"	[AmountOfShareInProfitOrLossOfEntityConsolidated] [nvarchar](max) NULL," & _
							"	[ShareInProfitOrLossOfEntityAsPercentageOfConsolidatedProfitOrLoss] [nvarchar](max) NULL," & _
							"	[YearDetail] [nvarchar](10) NULL," & _
						 " CONSTRAINT [PK_NotesConsolidatedFinancialStatementsAddInfo] PRIMARY KEY CLUSTERED" & _
							" (" & _
								"	[ID] ASC" & _
							")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]) ON [PRIMARY]"
		' Here YearDetail is the last column, unlike most other 2015 tables. This only matters for
		' inserts that rely on column position.
		DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
		DBUpdateCommand.CommandTimeout = 0
		DBUpdateCommand.ExecuteNonQuery()

        'Subsidiary Info
		DBUpdatestring = "CREATE TABLE [dbo].[NotesSubsidiaryInformationDiscloser2015](" & _
							"	[ID] [bigint] IDENTITY(1,1) NOT NULL," & _
							"	[CompanyID] [bigint] NULL," & _
							"	[FY] [nvarchar](10) NULL," & _
							"	[ReportType] [bit] NULL," & _
							"	[YearDetail] [nvarchar](10) NULL," & _
							"	[NameOfSubsidiary] [nvarchar](max) NULL," & _
							"	[CountryOfIncorporationOrResidenceOfSubsidiary] [nvarchar](max) NULL," & _
							"	[CINOfSubsidiaryCompany] [nvarchar](max) NULL," & _
							"	[PANOfSubsidiaryCompany] [nvarchar](max) NULL," & _
							"	[IdentificationNumberOfForeignSubsidiaryInCountryOfIncorporationOrResidence] [nvarchar](max) NULL," & _
							"	[NatureOfIssuingAuthorityInCountryOfIncorporationOrResidenceSubsidiaryCompany] [nvarchar](max) NULL," & _
							"	[SectionUnderWhichCompanyBecameSubsidiary] [nvarchar](max) NULL," & _
							"	[WhetherSubsidiaryHasFiledBalanceSheet] [nvarchar](max) NULL," & _
							"	[SRNOfFilingOfBalanceSheetBySubsidiary] [nvarchar](max) NULL," & _
							"	[ReasonIfNoFilingHasBeenMadeBySubsidiary] [nvarchar](max) NULL," & _
							"	[WhetherFinancialYearOfSubsidiaryDifferentFromFinancialYearOfHoldingCompany] [nvarchar](max) NULL," & _
							"	[StartDateOfAccountingPeriodOfSubsidiary] [nvarchar](max) NULL," & _
							"	[EndDateOfAccountingPeriodOfSubsidiary] [nvarchar](max) NULL," & _
							"	[PercentageOfShareholdingInSubsidiary] [nvarchar](max) NULL," & _
							"	[ReportingCurrencyOfSubsidiary] [nvarchar](max) NULL," & _
							"	[ExchangeRateAsApplicableForSubsidiary] [nvarchar](max) NULL," & _
							"	[ShareCapitalOfSubsidiary] [nvarchar](max) NULL," & _
							"	[ReservesAndSurplusOfSubsidiary] [nvarchar](max) NULL," & _
							"	[TotalAssetsOfSubsidiary] [nvarchar](max) NULL," & _
							"	[TotalLiabilitiesOfSubsidiary] [nvarchar](max) NULL," & _
							"	[InvestmentOfSubsidiary] [nvarchar](max) NULL," & _
							"	[TurnoverOfSubsidiary] [nvarchar](max) NULL," & _
							"	[ProfitBeforeTaxOfSubsidiary] [nvarchar](max) NULL," & _
							"	[ProvisionForTaxOfSubsidiary] [nvarchar](max) NULL," & _
							"	[ProfitAfterTaxOfSubsidiary] [nvarchar](max) NULL," & _
							"	[ProposedDividendOfSubsidiary] [nvarchar](max) NULL," & _
							"	CONSTRAINT [PK_NotesSubsidiaryInformationDiscloser2015] PRIMARY KEY CLUSTERED " & _
							"(" & _
							"	[ID] ASC" & _
							")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]" & _
							") ON [PRIMARY]"
		' The widest subsidiary table, with every financial figure stored as text. Its FY is
		' nvarchar(10), while its sibling tables use nvarchar(50), so values longer than ten
		' characters succeed in those tables and fail here.
		DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
		DBUpdateCommand.CommandTimeout = 0
		DBUpdateCommand.ExecuteNonQuery()
		' The table name has no spaces or hyphens, so it needs no brackets. The three flag and
		' detail columns are added or rejected together.
		DBUpdatestring = "Alter Table NotesSubsidiaryInformationOthers Add WhetherCompanyHasSubsidiaryCompaniesWhichAreYetToCommenceOperations nvarchar(max) null," & _
										" WhetherCompanyHasSubsidiaryCompaniesLiquidatedOrSoldDuringYear nvarchar(max) null," & _
										"DetailsIfExemptionIsGrantedForStatementUnderSection129 nvarchar(max) null"
		DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
		DBUpdateCommand.CommandTimeout = 0
		DBUpdateCommand.ExecuteNonQuery()

		' Subsidiaries yet to commence operations, following the same pattern as the associate and
		' joint venture commencement tables.
		DBUpdatestring = "CREATE TABLE [dbo].[NotesSubsidiaryInformationCommence2015](" & _
						"	[ID] [bigint] IDENTITY(1,1) NOT NULL," & _
						"	[CompanyID] [bigint] NULL," & _
						"	[FY] [nvarchar](50) NULL," & _
						"	[ReportType] [bit] NULL," & _
						"	[YearDetail] [nvarchar](10) NULL," & _
						"	[NameOfSubsidiaryWhichIsYetToCommenceOperations] [nvarchar](max) NULL," & _
						"	[CountryOfIncorporationOrResidenceOfSubsidiaryWhichIsYetToCommenceOperations] [nvarchar](max) NULL," & _
						"	[CINOfSubsidiaryCompanyWhichIsYetToCommenceOperations] [nvarchar](max) NULL," & _
						"	[PANOfSubsidiaryCompanyWhichIsYetToCommenceOperations] [nvarchar](max) NULL," & _
						"	[IdentificationNumberOfForeignSubsidiaryWhichIsYetToCommenceOperationsInCountryOfIncorporationOrResidence] [nvarchar](max) NULL," & _
						"	[NatureOfIssuingAuthorityInCountryOfIncorporationOrResidenceForeignSubsidiaryWhichIsYetToCommenceOperations] [nvarchar](max) NULL," & _
						" CONSTRAINT [PK_NotesSubsidiaryInformationCommence2015] PRIMARY KEY CLUSTERED" & _
						" (" & _
							"	[ID] ASC" & _
						")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]) ON [PRIMARY]"
		DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
		DBUpdateCommand.CommandTimeout = 0
		DBUpdateCommand.ExecuteNonQuery()
		' Subsidiaries liquidated or sold during the year. This is the last of the three-table
		' groups of ongoing, commencing and liquidated entities.
		DBUpdatestring = "CREATE TABLE [dbo].[NotesSubsidiaryInformationLiquidated2015](" & _
							"	[ID] [bigint] IDENTITY(1,1) NOT NULL," & _
							"	[CompanyID] [bigint] NULL," & _
							"	[FY] [nvarchar](50) NULL," & _
							"	[ReportType] [bit] NULL," & _
							"	[YearDetail] [nvarchar](10) NULL," & _
							"	[NameOfSubsidiaryLiquidatedOrSoldDuringYear] [nvarchar](max) NULL," & _
							"	[CountryOfIncorporationOrResidenceOfSubsidiaryLiquidatedOrSoldDuringYear] [nvarchar](max) NULL," & _
							"	[CINOfSubsidiaryCompanyLiquidatedOrSoldDuringYear] [nvarchar](max) NULL," & _
							"	[PANOfSubsidiaryCompanyLiquidatedOrSoldDuringYear] [nvarchar](max) NULL," & _
							"	[IdentificationNumberOfForeignSubsidiaryLiquidatedOrSoldDuringYearInCountryOfIncorporationOrResidence] [nvarchar](max) NULL," & _
							"	[NatureOfIssuingAuthorityInCountryOfIncorporationOrResidenceForeignSubsidiaryLiquidatedOrSoldDuringYear] [nvarchar](max) NULL," & _
						 " CONSTRAINT [PK_NotesSubsidiaryInformationLiquidated2015] PRIMARY KEY CLUSTERED" & _
							" (" & _
								"	[ID] ASC" & _
							")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]) ON [PRIMARY]"
		DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
		DBUpdateCommand.CommandTimeout = 0
		DBUpdateCommand.ExecuteNonQuery()

        'Additional Information Risk Management
		DBUpdatestring = "Alter Table [NotesAdditionalInformationDetailsOfPurchasesAndSalesOfTradingCompaniesFY12] Add DescriptionOfTradedGoods nvarchar(max) null"
		' Adds a single traded-goods description column to the trading-companies table.
		DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
		DBUpdateCommand.CommandTimeout = 0
		DBUpdateCommand.ExecuteNonQuery()

        'Directors Report
		DBUpdatestring = "CREATE TABLE [dbo].[NotesDirectorsRemunerationAndOtherInformation-DetailsOfDirector2015](" & _
							"	[ID] [bigint] IDENTITY(1,1) NOT FOR REPLICATION NOT NULL," & _
							"	[CompanyID] [bigint] NULL," & _
							"	[FY] [nvarchar](50) NULL," & _
							"	[YearDetail] [nvarchar](50) NULL," & _
							"	[ReportType] [bit] NULL," & _
							"	[NameOfKeyManagerialPersonnelOrDirector] [nvarchar](max) NULL," & _
							"	[DirectorIdentificationNumberOfKeyManagerialPersonnelOrDirector] [nvarchar](max) NULL," & _
							"	[PermanentAccountNumberOfKeyManagerialPersonnelOrDirector] [nvarchar](max) NULL," & _
							"	[DateOfBirthOfKeyManagerialPersonnelOrDirector] [nvarchar](max) NULL," & _
							"	[DesignationOfKeyManagerialPersonnelOrDirector] [nvarchar](max) NULL," & _
							"	[QualificationOfKeyManagerialPersonnelOrDirector] [nvarchar](max) NULL," & _
							"	[SharesHeldByKeyManagerialPersonnelOrDirector] [nvarchar](max) NULL," & _
							"	[SalaryKeyManagerialPersonnelOrDirector] [nvarchar](max) NULL," & _
							"	[PerquisitesKeyManagerialPersonnelOrDirector] [nvarchar](max) NULL," & _
							"	[ProfitsInLieuOfSalaryKeyManagerialPersonnelOrDirector] [nvarchar](max) NULL," & _
							"	[GrossSalaryToKeyManagerialPersonnelOrDirector] [nvarchar](max) NULL," & _
							"	[SittingFeesKeyManagerialPersonnelOrDirector] [nvarchar](max) NULL," & _
							"	[StockOptionKeyManagerialPersonnelOrDirector] [nvarchar](max) NULL," & _
							"	[SweatEquityKeyManagerialPersonnelOrDirector] [nvarchar](max) NULL," & _
							"	[CommissionAsPercentageOfProfitKeyManagerialPersonnelOrDirector] [nvarchar](max) NULL," & _
							"	[OtherCommissionKeyManagerialPersonnelOrDirector] [nvarchar](max) NULL," & _
							"	[OtherCompensationKeyManagerialPersonnelOrDirector] [nvarchar](max) NULL," & _
							"	[KeyManagerialPersonnelOrDirectorRemuneration] [nvarchar](max) NULL," & _
							"	[CeilingAsPerActKeyManagerialPersonnelOrDirectorRemuneration] [nvarchar](max) NULL," & _
						 " CONSTRAINT [PK_DetailOfDirector2015] PRIMARY KEY CLUSTERED" & _
							" (" & _
						"	[ID] ASC" & _
						")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]) ON [PRIMARY]"
		' NOT FOR REPLICATION on the identity means inserts made by a replication agent keep their
		' supplied ID values and do not advance the seed. The key name PK_DetailOfDirector2015 is
		' unrelated to the table name, which must be kept in mind if the constraint is dropped
		' later.
		DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
		DBUpdateCommand.CommandTimeout = 0
		DBUpdateCommand.ExecuteNonQuery()

		' Adds one long text-block column. A duplicate name makes it fail, and that failure is
		' skipped.
		DBUpdatestring = "Alter Table NotesDirectorsRemunerationAndOtherInformation Add DisclosureOfKeyManagerialPersonnelsAndDirectorsAndRemunerationToKeyManagerialPersonnelsAndDirectorsExplanatoryTextBlock nvarchar(max) null"
		DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
		DBUpdateCommand.CommandTimeout = 0
		DBUpdateCommand.ExecuteNonQuery()

        'Corporate Social Responsibility
		DBUpdatestring = "CREATE TABLE [dbo].[NotesCorporateSocialResponsibility](" & _
							"	[ID] [bigint] IDENTITY(1,1) NOT NULL," & _
							"	[CompanyID] [bigint] NULL," & _
							"	[FY] [nvarchar](10) NULL," & _
							"	[ElementName] [nvarchar](max) NULL," & _
							"	[PYAmount] [nvarchar](max) NULL," & _
							"	[CYAmount] [nvarchar](max) NULL," & _
							"	[ReportType] [bit] NULL," & _
							"	[FootNotesCY] [nvarchar](max) NULL," & _
							"	[FootNotesPY] [nvarchar](max) NULL" & _
							") ON [PRIMARY]"
		' Unlike most tables here, this one has no primary key. ID is still an identity column and
		' gives increasing values, but the table is a heap with no index, and nothing stops two
		' rows having the same CompanyID, FY and ElementName.
		DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
		DBUpdateCommand.CommandTimeout = 0
		DBUpdateCommand.ExecuteNonQuery()

		' The CSR spending table also has no primary key. Each identified project or activity
		' becomes one row, with budget, expenditure and cumulative figures held as text.
		DBUpdatestring = "CREATE TABLE [dbo].[NotesCorporateSocialResponsibility-ClassificationOfCSRSpendingTable](" & _
							"	[ID] [bigint] IDENTITY(1,1) NOT NULL," & _
							"	[CompanyID] [bigint] NULL," & _
							"	[FY] [nvarchar](10) NULL," & _
							"	[YearDetail] [nvarchar](10) NULL," & _
							"	[ReportType] [bit] NULL," & _
							"	[CSRProjectOrActivityIdentified] [nvarchar](max) NULL," & _
							"	[SectorInWhichProjectIsCovered] [nvarchar](max) NULL," & _
							"	[WhetherProjectsOrProgramsUndertakenInLocalAreaOrOther] [nvarchar](max) NULL," & _
							"	[NameOfStateOrUnionTerritoryWhereProjectsOrProgramsWasUndertaken] [nvarchar](max) NULL," & _
							"	[NameOfDistrictWhereProjectsOrProgramsWasUndertaken] [nvarchar](max) NULL," & _
							"	[BudgetAmountOutlayProjectOrProgramWise] [nvarchar](max) NULL," & _
							"	[DirectExpenditureOnProjectsOrPrograms] [nvarchar](max) NULL," & _
							"	[OverheadsOnProjectsOrPrograms] [nvarchar](max) NULL," & _
							"	[AmountSpentOnProjectsOrPrograms] [nvarchar](max) NULL," & _
							"    [CumulativeExpenditureUptoReportingPeriod] [nvarchar](max) NULL," & _
							"    [ExpenditureOnAdministrativeOverheads] [nvarchar](max) NULL," & _
							"    [ModeOfAmountSpent] [nvarchar](max) NULL " & _
							"	) ON [PRIMARY]"
		' If this CREATE fails, for example because the table exists, the auditor report steps
		' below still run.
		DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
		DBUpdateCommand.CommandTimeout = 0
		DBUpdateCommand.ExecuteNonQuery()

        'Auditor Report Commence 2015
		DBUpdatestring = "Alter Table DetailsAuditorOpinionFY12 Add DisclosureAboutLoansGrantedToPartiesCoveredUnderSection189OfCompaniesAct nvarchar(max) null," & _
							"DisclosureRegardingReceiptOfLoansGranted nvarchar(max) null," & _
							"DisclosureRegardingTermsOfRecoveryOfLoansGranted nvarchar(max) null," & _
							"DisclosureInAuditorsReportRelatingToDepositsAccepted nvarchar(max) null," & _
							"DisclosureInAuditorsReportRelatingToStatutoryDuesTextBlock nvarchar(max) null," & _
							"DisclosureRelatingToRegularityInPaymentOfUndisputedStatutoryDuesTextBlock nvarchar(max) null," & _
							"DisclosureRelatingToDisputedStatutoryDuesTextBlock nvarchar(max) null," & _
							"DisclosureRelatingToAmountRequiredToBeTransferredToInvestorEducationAndProtectionFund nvarchar(max) null"
		' Eight auditor disclosure columns added in one statement. The same table gets eleven more
		' in UpdateDatabaseTo16_1_0, with different names, so the two ALTERs do not collide.
		DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
		DBUpdateCommand.CommandTimeout = 0
		DBUpdateCommand.ExecuteNonQuery()

		' Adds one column to the auditor details table, a different table from the auditor opinion
		' table altered just above.
		DBUpdatestring = "Alter Table DetailsAuditorFY12 Add SRNOfFormADT1 nvarchar(max) null"
		DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
		DBUpdateCommand.CommandTimeout = 0
		DBUpdateCommand.ExecuteNonQuery()

        'Secretarial Report
		DBUpdatestring = "CREATE TABLE [dbo].[SecretarialAuditReport](" & _
							"	[ID] [bigint] IDENTITY(1,1) NOT NULL," & _
							"	[CompanyID] [bigint] NULL," & _
							"	[FY] [nvarchar](10) NULL," & _
							"	[ElementName] [nvarchar](max) NULL," & _
							"	[PYAmount] [nvarchar](max) NULL," & _
							"	[CYAmount] [nvarchar](max) NULL," & _
							"	[ReportType] [bit] NULL," & _
							"	[FootNotesCY] [nvarchar](max) NULL," & _
							"	[FootNotesPY] [nvarchar](max) NULL" & _
							") ON [PRIMARY]"
		' Same key-value shape as CompanyOtherGeneralInfo, with one row per ElementName, and no
		' primary key.
		DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
		DBUpdateCommand.CommandTimeout = 0
		DBUpdateCommand.ExecuteNonQuery()

		DBUpdatestring = "CREATE TABLE [dbo].[SecretarialAuditReport-SignatoriesOfSecretarialAuditReport](" & _
							"	[ID] [bigint] IDENTITY(1,1) NOT NULL," & _
							"	[CompanyID] [bigint] NULL," & _
							"	[FY] [nvarchar](10) NULL," & _
							"	[YearDetail] [nvarchar](10) NULL," & _
							"	[ReportType] [bit] NULL," & _
							"	[CategoryOfSecretarialAuditor] [nvarchar](max) NULL," & _
							"	[NameOfSecretarialAuditFirm] [nvarchar](max) NULL," & _
							"	[NameOfSecretarialAuditorSigningReport] [nvarchar](max) NULL," & _
							"	[FirmsRegistrationNumberOfSecretarialAuditFirm] [nvarchar](max) NULL," & _
							"	[MembershipNumberOfSecretarialAuditor] [nvarchar](max) NULL," & _
							"	[AddressOfSecretarialAuditors] [nvarchar](max) NULL," & _
							"	[PermanentAccountNumberOfSecretarialAuditorOrSecretarialAuditorsFirm] [nvarchar](max) NULL," & _
							"	[DateOfSigningSecretarialAuditReport] [nvarchar](max) NULL" & _
							") ON [PRIMARY]"
		' The signatories table gets no key either. UpdateDatabaseTo16_1_0 later adds the
		' certificate-of-practice column to it, so this CREATE must succeed first.
		DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
		DBUpdateCommand.CommandTimeout = 0
		DBUpdateCommand.ExecuteNonQuery()

        'DirectorsReport
		DBUpdatestring = "CREATE TABLE [dbo].[DisclosuresDirectorReport-DetailsOfContractsArrangementsTransactionsNotAtArmsLengthBasis](" & _
					"	[ID] [bigint] IDENTITY(1,1) NOT NULL," & _
					"	[CompanyID] [bigint] NULL," & _
					"	[FY] [nvarchar](50) NULL," & _
					"	[ReportType] [bit] NULL," & _
					"	[YearDetail] [nvarchar](10) NULL," & _
					"	[NameOfRelatedParty] [nvarchar](max) NULL," & _
					"	[DescriptionOfNatureOfRelatedPartyRelationship] [nvarchar](max) NULL," & _
					"	[DescriptionOfNatureOfContractsArrangementsTransactionsWithRelatedParty] [nvarchar](max) NULL," & _
					"	[DurationOfContractsArrangementsTransactionsWithRelatedParty] [nvarchar](max) NULL," & _
					"	[DatesOfApprovalOfContractsArrangementsTransactionsWithRelatedPartyByBoard] [nvarchar](max) NULL," & _
					"	[AmountPaidAsAdvancesIfAnyForContractsArrangementsTransactionsWithRelatedParty] [nvarchar](max) NULL," & _
					"	[DatesOnWhichSpecialResolutionPassedInGeneralMeetingForContractsArrangements] [nvarchar](max) NULL," & _
				  " CONSTRAINT [PK_DetailsOfContractsArrangementsTransactionsNotAtArmsLengthBasis] PRIMARY KEY CLUSTERED" & _
					" (" & _
							"	[ID] ASC" & _
					")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]) ON [PRIMARY]"
		' The first of the directors' report tables. Every one of them carries CompanyID, FY,
		' ReportType and YearDetail ahead of its own detail columns, with FY widened to 50
		' characters.
		DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
		DBUpdateCommand.CommandTimeout = 0
		DBUpdateCommand.ExecuteNonQuery()

		' Material contracts at arm's length. This table lacks the special-resolution date column
		' that the non-arm's-length table above has.
		DBUpdatestring = "CREATE TABLE [dbo].[DisclosuresDirectorReport-DetailsOfMaterialContractsArrangementsTransactionsAtArmsLengthBasis](" & _
							"	[ID] [bigint] IDENTITY(1,1) NOT NULL," & _
							"	[CompanyID] [bigint] NULL," & _
							"	[FY] [nvarchar](50) NULL," & _
							"	[ReportType] [bit] NULL," & _
							"	[YearDetail] [nvarchar](10) NULL," & _
							"	[NameOfRelatedParty] [nvarchar](max) NULL," & _
							"	[DescriptionOfNatureOfRelatedPartyRelationship] [nvarchar](max) NULL," & _
							"	[DescriptionOfNatureOfMaterialContractsArrangementsTransactionsWithRelatedParty] [nvarchar](max) NULL," & _
							"	[DurationOfMaterialContractsArrangementsTransactionsWithRelatedParty] [nvarchar](max) NULL," & _
							"	[DatesOfApprovalOfMaterialContractsArrangementsTransactionsWithRelatedPartyByBoard] [nvarchar](max) NULL," & _
							"	[AmountPaidAsAdvancesIfAnyForMaterialContractsArrangementsTransactionsWithRelatedParty] [nvarchar](max) NULL," & _
							"	CONSTRAINT [PK_DetailsOfMaterialContractsArrangementsTransactionsAtArmsLengthBasis] PRIMARY KEY CLUSTERED" & _
							" (" & _
							"	[ID] ASC" & _
							")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]" & _
							") ON [PRIMARY]"
		' Each CREATE in this group is separate, so one existing table does not stop the others
		' from being created.
		DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
		DBUpdateCommand.CommandTimeout = 0
		DBUpdateCommand.ExecuteNonQuery()

		DBUpdatestring = "CREATE TABLE [dbo].[DisclosuresDirectorReport-DetailsOfPrincipalBusinessActivities](" & _
							"	[ID] [bigint] IDENTITY(1,1) NOT NULL," & _
							"	[CompanyID] [bigint] NULL," & _
							"	[FY] [nvarchar](50) NULL," & _
							"	[ReportType] [bit] NULL," & _
							"	[YearDetail] [nvarchar](10) NULL," & _
							"	[MemberName] [nvarchar](max) NULL," & _
							"	[NameOfMainProductOrService] [nvarchar](max) NULL," & _
							"	[DescriptionOfMainProductOrService] [nvarchar](max) NULL," & _
							"	[NICCodeOfProductOrService] [nvarchar](max) NULL," & _
							"	[PercentageToTotalTurnoverOfCompany] [nvarchar](max) NULL," & _
							"	CONSTRAINT [PK_DetailsOfPrincipalBusinessActivities] PRIMARY KEY CLUSTERED" & _
							" (" & _
								 "	[ID] ASC" & _
							 ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]" & _
							") ON [PRIMARY]"
		' Principal business activities, one row per MemberName, with the turnover share stored as
		' text.
		DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
		DBUpdateCommand.CommandTimeout = 0
		DBUpdateCommand.ExecuteNonQuery()

		' Holding, subsidiary and associate particulars. The applicable-section and
		' share-percentage values are free text.
		DBUpdatestring = "CREATE TABLE [dbo].[DisclosuresDirectorReport-ParticularsOfHoldingSubsidiaryAndAssociateCompanies](" & _
							"	[ID] [bigint] IDENTITY(1,1) NOT NULL," & _
							"	[CompanyID] [bigint] NULL," & _
							"	[FY] [nvarchar](50) NULL," & _
							"	[ReportType] [bit] NULL," & _
							"	[YearDetail] [nvarchar](10) NULL," & _
							"	[NameOfCompany] [nvarchar](max) NULL," & _
							"	[AddressOfCompany] [nvarchar](max) NULL," & _
							"	[CountryOfIncorporationOfCompany] [nvarchar](max) NULL," & _
							"	[CINOfCompany] [nvarchar](max) NULL," & _
							"	[GLNOfCompany] [nvarchar](max) NULL," & _
							"	[TypeOfCompany] [nvarchar](max) NULL," & _
							"	[PercentageOfSharesHeld] [nvarchar](max) NULL," & _
							"	[ApplicableSection] [nvarchar](max) NULL," & _
						 " CONSTRAINT [PK_ParticularsOfHoldingSubsidiaryAndAssociateCompanies] PRIMARY KEY CLUSTERED" & _
							" (" & _
							"	[ID] ASC" & _
						")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]) ON [PRIMARY]"
		DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
		DBUpdateCommand.CommandTimeout = 0
		DBUpdateCommand.ExecuteNonQuery()

		DBUpdatestring = "CREATE TABLE [dbo].[DisclosuresDirectorReport-DetailsOfShareholdingPattern](" & _
							"	[ID] [bigint] IDENTITY(1,1) NOT NULL," & _
							"	[CompanyID] [bigint] NULL," & _
							"	[FY] [nvarchar](50) NULL," & _
							"	[ReportType] [bit] NULL," & _
							"	[YearDetail] [nvarchar](10) NULL," & _
							"	[MemberName] [nvarchar](max) NULL," & _
							"	[NumberOfDematSharesHeld-Opening] [nvarchar](max) NULL," & _
							"	[NumberOfPhysicalSharesHeld-Opening] [nvarchar](max) NULL," & _
							"	[NumberOfSharesHeld-Opening] [nvarchar](max) NULL," & _
							"	[PercentageOfTotalSharesHeld-Opening] [nvarchar](max) NULL," & _
							"	[NumberOfDematSharesHeld-Closing] [nvarchar](max) NULL," & _
							"	[NumberOfPhysicalSharesHeld-Closing] [nvarchar](max) NULL," & _
							"	[NumberOfSharesHeld-Closing] [nvarchar](max) NULL," & _
							"	[PercentageOfTotalSharesHeld-Closing] [nvarchar](max) NULL," & _
							"	[PercentageOfChangeInSharesHeldDuringYear] [nvarchar](max) NULL," & _
						 " CONSTRAINT [PK_DetailsOfShareholdingPattern] PRIMARY KEY CLUSTERED" & _
							" (" & _
							"	[ID] ASC" & _
					")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]) ON [PRIMARY]"
		' The opening and closing column names contain hyphens, so every query that names them
		' must use brackets, for example [NumberOfSharesHeld-Opening].
		DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
		DBUpdateCommand.CommandTimeout = 0
		DBUpdateCommand.ExecuteNonQuery()

		' Promoter shareholding records opening and closing counts and pledged percentages per
		' ShareholdersName, not per MemberName.
		DBUpdatestring = "CREATE TABLE [dbo].[DisclosuresDirectorReport-DetailsOfShareholdingOfPromoters](" & _
							"	[ID] [bigint] IDENTITY(1,1) NOT NULL," & _
							"	[CompanyID] [bigint] NULL," & _
							"	[FY] [nvarchar](50) NULL," & _
							"	[ReportType] [bit] NULL," & _
							"	[YearDetail] [nvarchar](10) NULL," & _
							"	[ShareholdersName] [nvarchar](max) NULL," & _
							"	[NumberOfSharesHeld-Opening] [nvarchar](max) NULL," & _
							"	[PercentageOfTotalSharesHeld-Opening] [nvarchar](max) NULL," & _
							"	[PercentageOfSharesPledgedEncumberedToTotalShares-Opening] [nvarchar](max) NULL," & _
							"	[NumberOfSharesHeld-Closing] [nvarchar](max) NULL," & _
							"	[PercentageOfTotalSharesHeld-Closing] [nvarchar](max) NULL," & _
							"	[PercentageOfSharesPledgedEncumberedToTotalShares-Closing] [nvarchar](max) NULL," & _
							"	[PercentageOfChangeInSharesHeldDuringYear] [nvarchar](max) NULL," & _
						 " CONSTRAINT [PK_DetailsOfShareholdingOfPromoters] PRIMARY KEY CLUSTERED" & _
							" (" & _
							"	[ID] ASC" & _
						")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]) ON [PRIMARY]"
		DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
		DBUpdateCommand.CommandTimeout = 0
		DBUpdateCommand.ExecuteNonQuery()

		' The change in promoter shareholding keeps both the increase or decrease and its
		' percentage. The narrative goes in a text-block column alongside them.
		DBUpdatestring = "CREATE TABLE [dbo].[DisclosuresDirectorReport-DetailsOfChangeInPromotersShareholding](" & _
							"	[ID] [bigint] IDENTITY(1,1) NOT NULL," & _
							"	[CompanyID] [bigint] NULL," & _
							"	[FY] [nvarchar](50) NULL," & _
							"	[ReportType] [bit] NULL," & _
							"	[YearDetail] [nvarchar](10) NULL," & _
							"	[MemberName] [nvarchar](max) NULL," & _
							"	[NameOfPromoter] [nvarchar](max) NULL," & _
							"	[NumberOfSharesHeld-Opening] [nvarchar](max) NULL," & _
							"	[PercentageOfTotalSharesHeld-Opening] [nvarchar](max) NULL," & _
							"	[IncreaseDecreaseInShareholdingDuringYear] [nvarchar](max) NULL," & _
							"	[PercentageIncreaseDecreaseInShareholdingDuringYear] [nvarchar](max) NULL," & _
							"	[NumberOfSharesHeld-Closing] [nvarchar](max) NULL," & _
							"	[PercentageOfTotalSharesHeld-Closing] [nvarchar](max) NULL," & _
							"	[DetailsOfIncreaseDecreaseInPromotersShareholdingDuringYearTextBlock] [nvarchar](max) NULL," & _
							"	CONSTRAINT [PK_DetailsOfChangeInPromotersShareholding] PRIMARY KEY CLUSTERED" & _
							" (" & _
							"	[ID] ASC" & _
							")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]" & _
							") ON [PRIMARY]"
		DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
		DBUpdateCommand.CommandTimeout = 0
		DBUpdateCommand.ExecuteNonQuery()

		' Two member columns, MemberName1 and MemberName2, let a row carry two levels of grouping
		' for each top-ten shareholder.
		DBUpdatestring = "CREATE TABLE [dbo].[DisclosuresDirectorReport-DetailsOfShareholdingPatternOfTop10Shareholders](" & _
							"	[ID] [bigint] IDENTITY(1,1) NOT NULL," & _
							"	[CompanyID] [bigint] NULL," & _
							"	[FY] [nvarchar](50) NULL," & _
							"	[ReportType] [bit] NULL," & _
							"	[YearDetail] [nvarchar](10) NULL," & _
							"	[MemberName1] [nvarchar](max) NULL," & _
							"	[MemberName2] [nvarchar](max) NULL," & _
							"	[NameOfShareholder] [nvarchar](max) NULL," & _
							"	[NumberOfSharesHeld-Opening] [nvarchar](max) NULL," & _
							"	[PercentageOfTotalSharesHeld-Opening] [nvarchar](max) NULL," & _
							"	[IncreaseDecreaseInShareholdingDuringYear] [nvarchar](max) NULL," & _
							"	[PercentageIncreaseDecreaseInShareholdingDuringYear] [nvarchar](max) NULL," & _
							"	[NumberOfSharesHeld-Closing] [nvarchar](max) NULL," & _
							"	[PercentageOfTotalSharesHeld-Closing] [nvarchar](max) NULL," & _
							"	[DetailsOfIncreaseDecreaseInTop10ShareholdersDuringYearTextBlock] [nvarchar](max) NULL," & _
							"	CONSTRAINT [PK_DetailsOfShareholdingPatternOfTop10Shareholders] PRIMARY KEY CLUSTERED" & _
							" (" & _
							"	[ID] ASC" & _
							")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]" & _
							") ON [PRIMARY]"
		DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
		DBUpdateCommand.CommandTimeout = 0
		DBUpdateCommand.ExecuteNonQuery()

		' The extra tab and space characters inside these definitions are ignored by SQL Server
		' and do not change the columns.
		DBUpdatestring = "CREATE TABLE [dbo].[DisclosuresDirectorReport-DetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel](" & _
							"	[ID] [bigint] IDENTITY(1,1) NOT NULL," & _
							"	[CompanyID] [bigint] NULL," & _
							"	[FY] [nvarchar](50) NULL," & _
							"	[ReportType] [bit] NULL," & _
							"	[YearDetail] [nvarchar](10) NULL," & _
							"	[MemberName] [nvarchar](max) NULL,	" & _
							"	[NameOfDirectorsAndKeyManagerialPersonnel] [nvarchar](max) NULL," & _
							"	[NumberOfSharesHeld-Opening] [nvarchar](max) NULL," & _
							"	[PercentageOfTotalSharesHeld-Opening] [nvarchar](max) NULL," & _
							"	[IncreaseDecreaseInShareholdingDuringYear] [nvarchar](max) NULL," & _
							"	[PercentageIncreaseDecreaseInShareholdingDuringYear] [nvarchar](max) NULL," & _
							"	[NumberOfSharesHeld-Closing] [nvarchar](max) NULL," & _
							"	    [PercentageOfTotalSharesHeld-Closing] [nvarchar](max) NULL," & _
							"	[DetailsOfIncreaseDecreaseInDirectorsAndKeyManagerialPersonnelShareholdingDuringYearTextBlock] [nvarchar](max) NULL," & _
							"	CONSTRAINT [PK_DetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel] PRIMARY KEY CLUSTERED" & _
							" (" & _
							"	[ID] ASC" & _
							")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]" & _
							") ON [PRIMARY]"
		DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
		DBUpdateCommand.CommandTimeout = 0
		DBUpdateCommand.ExecuteNonQuery()

		' Indebtedness is split into principal, interest due and interest accrued, at opening and
		' at closing. Additions, reductions and changes sit between them, all as text.
		DBUpdatestring = "CREATE TABLE [dbo].[DisclosuresDirectorReport-DetailsOfIndebtednessOfCompany](" & _
							"	[ID] [bigint] IDENTITY(1,1) NOT NULL," & _
							"	[CompanyID] [bigint] NULL," & _
							"	[FY] [nvarchar](50) NULL," & _
							"	[ReportType] [bit] NULL," & _
							"	[YearDetail] [nvarchar](10) NULL," & _
							"	[MemberName] [nvarchar](max) NULL," & _
							"	[PrincipalAmount-Opening] [nvarchar](max) NULL," & _
							"	[InterestDueButNotPaid-Opening] [nvarchar](max) NULL," & _
							"	[InterestAccruedButNotDue-Opening] [nvarchar](max) NULL," & _
							"	[Indebtedness-Opening] [nvarchar](max) NULL," & _
							"	[AdditionInIndebtedness] [nvarchar](max) NULL," & _
							"	[ReductionInIndebtedness] [nvarchar](max) NULL," & _
							"	[ChangesInIndebtedness] [nvarchar](max) NULL," & _
							"	[PrincipalAmount-Closing] [nvarchar](max) NULL," & _
							"	[InterestDueButNotPaid-Closing] [nvarchar](max) NULL," & _
							"	[InterestAccruedButNotDue-Closing] [nvarchar](max) NULL," & _
							"	[Indebtedness-Closing] [nvarchar](max) NULL," & _
						 " CONSTRAINT [PK_DetailsOfIndebtednessOfCompany] PRIMARY KEY CLUSTERED" & _
							" (" & _
								"	[ID] ASC" & _
							")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]) ON [PRIMARY]"
		DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
		DBUpdateCommand.CommandTimeout = 0
		DBUpdateCommand.ExecuteNonQuery()

		' Penalty and offence details, including the offender's identifiers and the appeal status.
		DBUpdatestring = "CREATE TABLE [dbo].[DisclosuresDirectorReport-DetailsOfPenaltyPunishmentCompoundingOfOffence](" & _
							"	[ID] [bigint] IDENTITY(1,1) NOT NULL," & _
							"	[CompanyID] [bigint] NULL," & _
							"	[FY] [nvarchar](50) NULL," & _
							"	[ReportType] [bit] NULL," & _
							"	[YearDetail] [nvarchar](10) NULL," & _
							"	[NameOfOffender] [nvarchar](max) NULL," & _
							"	[TypeOfOffender] [nvarchar](max) NULL," & _
							"	[CINOfOffender] [nvarchar](max) NULL," & _
							"	[PANOfOffender] [nvarchar](max) NULL," & _
							"	[IdentificationNumberOfOffenderOutsideIndia] [nvarchar](max) NULL," & _
							"	[NatureOfIssuingAuthorityInCountryOfIncorporationOrResidenceOfOffender] [nvarchar](max) NULL," & _
							"	[TypeOfOffence] [nvarchar](max) NULL," & _
							"	[SectionOfCompaniesAct] [nvarchar](max) NULL," & _
							"	[BriefDescriptionOfOffence] [nvarchar](max) NULL," & _
							"	[DetailsOfPenaltyPunishmentCompoundingFeesImposed] [nvarchar](max) NULL," & _
							"	[Authority] [nvarchar](max) NULL," & _
							"	[AppealMade] [nvarchar](max) NULL," & _
						 " CONSTRAINT [PK_DetailsOfPenaltyPunishmentCompoundingOfOffence] PRIMARY KEY CLUSTERED" & _
							" (" & _
								"	[ID] ASC" & _
							")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]) ON [PRIMARY]"
		DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
		DBUpdateCommand.CommandTimeout = 0
		DBUpdateCommand.ExecuteNonQuery()
		' Pairs each auditor qualification with the directors' comment in the same row.
		DBUpdatestring = "CREATE TABLE [dbo].[DisclosuresDirectorReport-DetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport](" & _
							"	[ID] [bigint] IDENTITY(1,1) NOT NULL," & _
							"	[CompanyID] [bigint] NULL," & _
							"	[FY] [nvarchar](50) NULL," & _
							"	[ReportType] [bit] NULL," & _
							"	[YearDetail] [nvarchar](10) NULL," & _
							"	[AuditorsQualificationsReservationsAdverseRemarksInAuditorsReport] [nvarchar](max) NULL," & _
							"	[DirectorsCommentOnAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport] [nvarchar](max) NULL," & _
							"	CONSTRAINT [PK_DetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport] PRIMARY KEY CLUSTERED" & _
							" (" & _
							"	[ID] ASC" & _
						")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]" & _
						") ON [PRIMARY]"
		DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
		DBUpdateCommand.CommandTimeout = 0
		DBUpdateCommand.ExecuteNonQuery()

		' Holds secretarial audit remarks and the directors' comments on them, following the same
		' pairing as the auditor table above.
		DBUpdatestring = "CREATE TABLE [dbo].[DisclosuresDirectorReport-DetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport](" & _
							"	[ID] [bigint] IDENTITY(1,1) NOT NULL," & _
							"	[CompanyID] [bigint] NULL," & _
							"	[FY] [nvarchar](50) NULL," & _
							"	[ReportType] [bit] NULL," & _
							"	[YearDetail] [nvarchar](10) NULL," & _
							"	[CompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport] [nvarchar](max) NULL," & _
							"	[DirectorsCommentOnCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport] [nvarchar](max) NULL," & _
							"	CONSTRAINT [PK_DetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport] PRIMARY KEY CLUSTERED" & _
							" (" & _
							"	[ID] ASC" & _
							")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]" & _
							") ON [PRIMARY]"
		DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
		DBUpdateCommand.CommandTimeout = 0
		DBUpdateCommand.ExecuteNonQuery()

		' Remuneration ratio and percentage increase per managerial person, both stored as text.
		DBUpdatestring = "CREATE TABLE [dbo].[DisclosuresDirectorReport-DetailsOfManagerialPersonnelsRemuneration](" & _
							"	[ID] [bigint] IDENTITY(1,1) NOT NULL," & _
							"	[CompanyID] [bigint] NULL," & _
							"	[FY] [nvarchar](50) NULL," & _
							"	[ReportType] [bit] NULL," & _
							"	[YearDetail] [nvarchar](10) NULL," & _
							"	[NameOfManagerialPersonnel] [nvarchar](max) NULL," & _
							"	[RatioOfRemunerationOfDirectorToMedianOfRemunerationOfEmployeesForFinancialYear] [nvarchar](max) NULL," & _
							"	[PercentageIncreaseInManagerialPersonnelsRemunerationInFinancialYear] [nvarchar](max) NULL," & _
							"CONSTRAINT [PK_DetailsOfManagerialPersonnelsRemuneration] PRIMARY KEY CLUSTERED" & _
							" (" & _
							 "	[ID] ASC" & _
						 ")WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY]" & _
							") ON [PRIMARY]"
		DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
		DBUpdateCommand.CommandTimeout = 0
		DBUpdateCommand.ExecuteNonQuery()

		' Adds the exercise price column to the existing ESOP disclosure table. Its name contains
		' spaces, so brackets are needed.
		DBUpdatestring = "Alter Table [DisclosuresDirectorReport - DisclosuresRelatingToEmployeeStockOptionSchemeFY12] Add ExercisePrice nvarchar(max) null"
		DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
		DBUpdateCommand.CommandTimeout = 0
		DBUpdateCommand.ExecuteNonQuery()

		' The version is stamped 15.2.0 here even though this method appears after the 16.x
		' methods in the module. The stored version depends only on which method ran last.
		DBUpdatestring = "Delete From [DatabaseVersion] "
		DBUpdatestring = DBUpdatestring & vbNewLine & "Insert Into [DatabaseVersion] Values ('15.2.0',15,2,'GalreRen XBRL')"
		DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
		DBUpdateCommand.CommandTimeout = 0
		DBUpdateCommand.ExecuteNonQuery()
	End Sub

    ''' <summary>
    ''' Runs the whole Taxonomy2015.sql script from the program folder as one command, if the file
    ''' is there. If the file is missing, the method returns silently and shows no message.
    ''' </summary>
    Public Sub RunTaxonomyScript()
    ' Unlike the UpdateDatabaseTo methods, the first error here stops the script run and is
    ' reported to the user. The statements after the failing point are not attempted.
    On Error GoTo L1

      ' The path is the startup folder joined to the file name with a backslash, so the file must
      ' sit beside the executable.
      If Not File.Exists(Application.StartupPath & "\" & "Taxonomy2015.sql") Then
      Exit Sub
      Else
      ' The FileInfo is used only for its FullName, which resolves to the same path that was just
      ' checked.
      Dim JobFileInfo As FileInfo = New FileInfo(Application.StartupPath & "\" & "Taxonomy2015.sql")

      'Open file and read script.
      Dim strJobScript As String = File.ReadAllText(JobFileInfo.FullName)
      ' The entire file goes to the server as one batch. A script that uses the GO separator of
      ' client tools is therefore rejected, because GO is not T-SQL.
      DBUpdateCommand = New SqlCommand(strJobScript, cnTpForms)
      ' No time limit, so a large taxonomy load is not stopped by the default command timeout.
      DBUpdateCommand.CommandTimeout = 0
      DBUpdateCommand.ExecuteNonQuery()
      ' The shared command is cleared only on success. After an error it still refers to the
      ' failed command.
      DBUpdateCommand = Nothing
      End If
    ' Common exit point, reached both after a successful run and after an error message.
    L0:
    Exit Sub
    L1:
    ' Shows the error text in a modal box, which blocks until the user dismisses it, then
    ' continues to the exit.
    MsgBox(Err.Description)
    ' Resume L0 clears the current error and leaves the handler by jumping back to the exit label.
    Resume L0
  End Sub
  ''' <summary>
  ''' Same flow as RunTaxonomyScript, but for the Taxonomy2016.sql file. A missing file is skipped
  ''' silently, and a failure is shown in a message box.
  ''' </summary>
  Public Sub RunTaxonomyScript2016()
    On Error GoTo L1

    ' If the 2016 file is absent, nothing runs and no message appears, so the caller cannot tell a
    ' skipped run from a completed one.
    If Not File.Exists(Application.StartupPath & "\" & "Taxonomy2016.sql") Then
      Exit Sub
    Else
      Dim JobFileInfo As FileInfo = New FileInfo(Application.StartupPath & "\" & "Taxonomy2016.sql")

      'Open file and read script.
      Dim strJobScript As String = File.ReadAllText(JobFileInfo.FullName)
      ' As with the 2015 script, the whole file must be one batch with no GO lines.
      DBUpdateCommand = New SqlCommand(strJobScript, cnTpForms)
      DBUpdateCommand.CommandTimeout = 0
      DBUpdateCommand.ExecuteNonQuery()
      ' Releasing the reference here affects only the shared variable. The connection stays open
      ' for the next caller.
      DBUpdateCommand = Nothing
    End If
L0:
    Exit Sub
L1:
    ' The message shows the error description alone, with no indication of which script statement
    ' failed.
    MsgBox(Err.Description)
    Resume L0
  End Sub
  
  ''' <summary>
  ''' Only stamps 17.0.0, with no schema work. As in the other UpdateDatabaseTo methods, a failed
  ''' Delete or Insert is skipped and no error is reported.
  ''' </summary>
  Public Sub UpdateDatabaseTo17_0_0()
  On Error Resume Next

    DBUpdatestring = "Delete From [DatabaseVersion] "
    DBUpdatestring = DBUpdatestring & vbNewLine & "Insert Into [DatabaseVersion] Values ('17.0.0',17,0,'GalreRen XBRL')"
    DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
    DBUpdateCommand.CommandTimeout = 0
    DBUpdateCommand.ExecuteNonQuery()
  End Sub

  ''' <summary>
  ''' Only stamps 18.0.0. The major and minor values 18 and 0 match the parts of the text version.
  ''' </summary>
  Public Sub UpdateDatabaseTo18_0_0()
  On Error Resume Next

    DBUpdatestring = "Delete From [DatabaseVersion] "
    DBUpdatestring = DBUpdatestring & vbNewLine & "Insert Into [DatabaseVersion] Values ('18.0.0',18,0,'GalreRen XBRL')"
    DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
    DBUpdateCommand.CommandTimeout = 0
    DBUpdateCommand.ExecuteNonQuery()
  End Sub

  ''' <summary>
  ''' Only stamps 19.0.0. Running it again leaves the same single row in DatabaseVersion.
  ''' </summary>
  Public Sub UpdateDatabaseTo19_0_0()
  On Error Resume Next

    DBUpdatestring = "Delete From [DatabaseVersion] "
    DBUpdatestring = DBUpdatestring & vbNewLine & "Insert Into [DatabaseVersion] Values ('19.0.0',19,0,'GalreRen XBRL')"
    DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
    DBUpdateCommand.CommandTimeout = 0
    DBUpdateCommand.ExecuteNonQuery()
  End Sub

  ''' <summary>
  ''' Only stamps 20.0.0, in the same delete-then-insert batch as the methods above.
  ''' </summary>
  Public Sub UpdateDatabaseTo20_0_0()
  On Error Resume Next

    DBUpdatestring = "Delete From [DatabaseVersion] "
    DBUpdatestring = DBUpdatestring & vbNewLine & "Insert Into [DatabaseVersion] Values ('20.0.0',20,0,'GalreRen XBRL')"
    DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
    DBUpdateCommand.CommandTimeout = 0
    DBUpdateCommand.ExecuteNonQuery()
  End Sub
  ''' <summary>
  ''' Stamps 25.0.0, moving straight on from 20.0.0. No method here stamps any version in between.
  ''' </summary>
  Public Sub UpdateDatabaseTo25_0_0()
    On Error Resume Next

    DBUpdatestring = "Delete From [DatabaseVersion] "
    DBUpdatestring = DBUpdatestring & vbNewLine & "Insert Into [DatabaseVersion] Values ('25.0.0',25,0,'GalreRen XBRL')"
    DBUpdateCommand = New SqlCommand(DBUpdatestring, cnTpForms)
    DBUpdateCommand.CommandTimeout = 0
    DBUpdateCommand.ExecuteNonQuery()
  End Sub
End Module
