' Writes the tangible-assets schedule as XBRL facts into a shared XmlTextWriter, for one year
' detail and one member detail per call. One of four SQL Server queries, picked by the mode flags,
' supplies the rows. A second query over every year detail of the FY serves as a fallback when
' deciding whether a row has any figures. Each surviving row is walked column by column: the
' column is filtered by strMemberDetails, turned into a taxonomy element name, and kept or dropped
' by value and element rules. For a kept fact a context is created first, then dtElementTaging is
' checked for a duplicate, then the element is written and recorded in dtElementTaging, which
' later calls read as well. lnTAG is passed by reference so fact ids keep counting across calls.
Imports System.Data.SqlClient
Imports System.Xml
Imports System.Math
Imports System.IO
Partial Public Class frmGenerateInstanceDocument
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the facts for one slice of the schedule. blnAllMember, blnParentSummation and
    ''' blnSummation choose the query and the context layout. If more than one is true, the query
    ''' follows the first in that order, though later steps test the flags separately. strTableName
    ''' names the source table only in the default mode, but it also labels error messages and the
    ''' recorded tags. strMemberDetails selects the column family and becomes a dimension member.
    ''' strYearDetail picks the period and is compared with strFY and strPreviousYear.
    ''' strConitionElement, when given, names a column that must be non-empty for a row to produce
    ''' output.
    ''' </summary>
    Private Sub WriteScheduleDetailsTangibleAsset(ByVal blnAllMember As Boolean, ByVal blnParentSummation As Boolean, ByVal blnSummation As Boolean, ByVal strTableName As String, ByRef textWriter As XmlTextWriter, ByRef lnTAG As Long, ByVal strDecimals As String, ByVal strStartElement As String, ByVal strYearDetail As String, ByVal strMemberDetails As String, Optional ByVal intRowRef As Integer = 0, Optional ByVal strConitionElement As String = "")
        ' Any runtime error jumps to L56, which closes a half-written element, reports and leaves.
        ' This includes a missing taxonomy row when (0) is taken on an empty Select result. Facts
        ' already written and recorded stay in the output.
        On Error GoTo L56
        Dim strSqlParent As String
        Dim dsData As New DataSet, dtData As New DataTable
        Dim dtrFields As DataRow
        Dim dsDataParent As New DataSet, dtDataParent As New DataTable
        ' Set while a start tag is open on textWriter, so the error handler knows to close it and
        ' keep the XML nesting balanced.
        Dim blnElementOpen As Boolean = False
        Dim strMemberFullName As String
        Dim strPrefixp As String
        Dim intR As Integer, intCol As Integer
        Dim strValue As String
        Dim strValueParent As String
        Dim strPrefix As String
        Dim blnAttribute As Boolean
        Dim strContextRef As String
        Dim strElementP As String
        Dim strPAxisName As String
        Dim strAxisName As String
        Dim strMemberName As String
        Dim strMemberNamePa As String
        Dim strMemberNamePPa As String

        ' Used only for the non-zero test on numeric facts. dblVal1 is the amount that would be
        ' written; dblVal2 and dblVal3 are its two operands in the carrying-amount case.
        Dim dblVal1 As Double, dblVal2 As Double, dblVal3 As Double

        ' Member on the parent axis and member on the child axis for the context calls. They are
        ' assigned per row outside AllMember mode and otherwise keep the previous row's value; the
        ' AllMember context calls do not pass them.
        Dim strMemberPNa As String, strTaxonomyPElement As String

        ' Cleared on entry; the label is set again for every element written.
        lblStatus2.Text = ""

        ' The shared connection is rebuilt from strRegConnectionString and opened when it is
        ' closed or broken, so the fills below run on an open connection. In any other state it is
        ' used as it is.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        ' AllMember mode returns one aggregate row over every row for the company, report type,
        ' year detail and FY, labelled with the literal AllMember. Isnull(...,'') followed by
        ' Convert(float, ...) turns NULL cells into 0 before summing, because SQL Server converts
        ' an empty string to 0 for float. An aggregate without Group By still returns one row when
        ' nothing matches, with NULL sums, which the DBNull checks below read as 0.
        If blnAllMember Then
            strSql = "Select 'AllMember' as MemberName, Sum(Convert(float,Isnull([GrossTangibleAssets-Opening],''))) as 'GrossTangibleAssets-Opening',  Sum(Convert(float,Isnull(GrossAdditionsOtherThanThroughBusinessCombinationsTangibleAssets,''))) as 'GrossAdditionsOtherThanThroughBusinessCombinationsTangibleAssets', Sum(Convert(float,Isnull(GrossAcquisitionsThroughBusinessCombinationsTangibleAssets,''))) as 'GrossAcquisitionsThroughBusinessCombinationsTangibleAssets', Sum(Convert(float,Isnull(GrossRevaluationIncreaseDecreaseTangibleAssets,''))) as 'GrossRevaluationIncreaseDecreaseTangibleAssets', Sum(Convert(float,Isnull(GrossDisposalsTangibleAssetsThroughDemergers,''))) as 'GrossDisposalsTangibleAssetsThroughDemergers', Sum(Convert(float,Isnull(GrossDisposalsTangibleAssetsOthers,''))) as 'GrossDisposalsTangibleAssetsOthers', Sum(Convert(float,Isnull(GrossDisposalsTangibleAssets,''))) as 'GrossDisposalsTangibleAssets', Sum(Convert(float,Isnull(GrossIncreaseDecreaseThroughNetExchangeDifferencesTangibleAssets,''))) as 'GrossIncreaseDecreaseThroughNetExchangeDifferencesTangibleAssets', Sum(Convert(float,Isnull(GrossOtherAdjustmentsTangibleAssetsOthers,''))) as 'GrossOtherAdjustmentsTangibleAssetsOthers', Sum(Convert(float,Isnull(GrossOtherAdjustmentsTangibleAssets,''))) as 'GrossOtherAdjustmentsTangibleAssets', Sum(Convert(float,Isnull(GrossChangesInTangibleAssets,''))) as 'GrossChangesInTangibleAssets', Sum(Convert(float,Isnull([GrossTangibleAssets-Closing],''))) as 'GrossTangibleAssets-Closing', Sum(Convert(float,Isnull([DeprTangibleAssets-Opening],''))) as 'DeprTangibleAssets-Opening', Sum(Convert(float,Isnull(DeprDepreciationTangibleAssets,''))) as 'DeprDepreciationTangibleAssets', Sum(Convert(float,Isnull(DeprImpairmentLossRecognisedInProfitOrLossTangibleAssets,''))) as 'DeprImpairmentLossRecognisedInProfitOrLossTangibleAssets', Sum(Convert(float,Isnull(DeprReversalOfImpairmentLossRecognisedInProfitOrLossTangibleAssets,''))) as 'DeprReversalOfImpairmentLossRecognisedInProfitOrLossTangibleAssets', Sum(Convert(float,Isnull(DeprDisposalsTangibleAssetsThroughDemergers,''))) as 'DeprDisposalsTangibleAssetsThroughDemergers', Sum(Convert(float,Isnull(DeprDisposalsTangibleAssetsOthers,''))) as 'DeprDisposalsTangibleAssetsOthers', Sum(Convert(float,Isnull(DeprDisposalsTangibleAssets,''))) as 'DeprDisposalsTangibleAssets', Sum(Convert(float,Isnull(DeprIncreaseDecreaseThroughNetExchangeDifferencesTangibleAssets,''))) as 'DeprIncreaseDecreaseThroughNetExchangeDifferencesTangibleAssets', Sum(Convert(float,Isnull(DeprOtherAdjustmentsTangibleAssetsOthers,''))) as 'DeprOtherAdjustmentsTangibleAssetsOthers', Sum(Convert(float,Isnull(DeprOtherAdjustmentsTangibleAssets,''))) as 'DeprOtherAdjustmentsTangibleAssets', Sum(Convert(float,Isnull(DeprChangesInTangibleAssets,''))) as 'DeprChangesInTangibleAssets', Sum(Convert(float,Isnull([DeprTangibleAssets-Closing],''))) as 'DeprTangibleAssets-Closing', Sum(Convert(float,Isnull([NetCarrying-Opening],''))) as 'NetCarrying-Opening', Sum(Convert(float,Isnull([NetCarrying-Closing],''))) as 'NetCarrying-Closing' From [Notes - Tangible assets - DisclosureOfTangibleAssetsFY12]           Where(CompanyID = " & intCompanyID.ToString & ") And ReportType = " & intNatureOfReport.ToString & " And YearDetail = @YearDetail And FY = @FY"
        ElseIf blnParentSummation Then
            ' Parent-summation mode returns one row per SubClassesOfTangibleAssetsAxis value for
            ' the year detail, each labelled CompanyTotalTangibleAssetsMember. The result has no
            ' ClassesOfTangibleAssetsAxis column, so the parent lookup in this mode filters only
            ' on member name and sub-class.
            strSql = "Select 'CompanyTotalTangibleAssetsMember' as MemberName,SubClassesOfTangibleAssetsAxis, Sum(Convert(float,Isnull([GrossTangibleAssets-Opening],''))) as 'GrossTangibleAssets-Opening',  Sum(Convert(float,Isnull(GrossAdditionsOtherThanThroughBusinessCombinationsTangibleAssets,''))) as 'GrossAdditionsOtherThanThroughBusinessCombinationsTangibleAssets', Sum(Convert(float,Isnull(GrossAcquisitionsThroughBusinessCombinationsTangibleAssets,''))) as 'GrossAcquisitionsThroughBusinessCombinationsTangibleAssets', Sum(Convert(float,Isnull(GrossRevaluationIncreaseDecreaseTangibleAssets,''))) as 'GrossRevaluationIncreaseDecreaseTangibleAssets', Sum(Convert(float,Isnull(GrossDisposalsTangibleAssetsThroughDemergers,''))) as 'GrossDisposalsTangibleAssetsThroughDemergers', Sum(Convert(float,Isnull(GrossDisposalsTangibleAssetsOthers,''))) as 'GrossDisposalsTangibleAssetsOthers', Sum(Convert(float,Isnull(GrossDisposalsTangibleAssets,''))) as 'GrossDisposalsTangibleAssets', Sum(Convert(float,Isnull(GrossIncreaseDecreaseThroughNetExchangeDifferencesTangibleAssets,''))) as 'GrossIncreaseDecreaseThroughNetExchangeDifferencesTangibleAssets', Sum(Convert(float,Isnull(GrossOtherAdjustmentsTangibleAssetsOthers,''))) as 'GrossOtherAdjustmentsTangibleAssetsOthers', Sum(Convert(float,Isnull(GrossOtherAdjustmentsTangibleAssets,''))) as 'GrossOtherAdjustmentsTangibleAssets', Sum(Convert(float,Isnull(GrossChangesInTangibleAssets,''))) as 'GrossChangesInTangibleAssets', Sum(Convert(float,Isnull([GrossTangibleAssets-Closing],''))) as 'GrossTangibleAssets-Closing', Sum(Convert(float,Isnull([DeprTangibleAssets-Opening],''))) as 'DeprTangibleAssets-Opening', Sum(Convert(float,Isnull(DeprDepreciationTangibleAssets,''))) as 'DeprDepreciationTangibleAssets', Sum(Convert(float,Isnull(DeprImpairmentLossRecognisedInProfitOrLossTangibleAssets,''))) as 'DeprImpairmentLossRecognisedInProfitOrLossTangibleAssets', Sum(Convert(float,Isnull(DeprReversalOfImpairmentLossRecognisedInProfitOrLossTangibleAssets,''))) as 'DeprReversalOfImpairmentLossRecognisedInProfitOrLossTangibleAssets', Sum(Convert(float,Isnull(DeprDisposalsTangibleAssetsThroughDemergers,''))) as 'DeprDisposalsTangibleAssetsThroughDemergers', Sum(Convert(float,Isnull(DeprDisposalsTangibleAssetsOthers,''))) as 'DeprDisposalsTangibleAssetsOthers', Sum(Convert(float,Isnull(DeprDisposalsTangibleAssets,''))) as 'DeprDisposalsTangibleAssets', Sum(Convert(float,Isnull(DeprIncreaseDecreaseThroughNetExchangeDifferencesTangibleAssets,''))) as 'DeprIncreaseDecreaseThroughNetExchangeDifferencesTangibleAssets', Sum(Convert(float,Isnull(DeprOtherAdjustmentsTangibleAssetsOthers,''))) as 'DeprOtherAdjustmentsTangibleAssetsOthers', Sum(Convert(float,Isnull(DeprOtherAdjustmentsTangibleAssets,''))) as 'DeprOtherAdjustmentsTangibleAssets', Sum(Convert(float,Isnull(DeprChangesInTangibleAssets,''))) as 'DeprChangesInTangibleAssets', Sum(Convert(float,Isnull([DeprTangibleAssets-Closing],''))) as 'DeprTangibleAssets-Closing', Sum(Convert(float,Isnull([NetCarrying-Opening],''))) as 'NetCarrying-Opening', Sum(Convert(float,Isnull([NetCarrying-Closing],''))) as 'NetCarrying-Closing' From [Notes - Tangible assets - DisclosureOfTangibleAssetsFY12]           Where(CompanyID = " & intCompanyID.ToString & ") And ReportType = " & intNatureOfReport.ToString & " And YearDetail = @YearDetail And FY = @FY Group By SubClassesOfTangibleAssetsAxis"
            ' Same grouping without the YearDetail filter, so each sub-class total spans every
            ' year detail of the FY. It is read only to decide whether a sub-class has figures in
            ' any year.
            strSqlParent = "Select 'CompanyTotalTangibleAssetsMember' as MemberName,SubClassesOfTangibleAssetsAxis, Sum(Convert(float,Isnull([GrossTangibleAssets-Opening],''))) as 'GrossTangibleAssets-Opening',  Sum(Convert(float,Isnull(GrossAdditionsOtherThanThroughBusinessCombinationsTangibleAssets,''))) as 'GrossAdditionsOtherThanThroughBusinessCombinationsTangibleAssets', Sum(Convert(float,Isnull(GrossAcquisitionsThroughBusinessCombinationsTangibleAssets,''))) as 'GrossAcquisitionsThroughBusinessCombinationsTangibleAssets', Sum(Convert(float,Isnull(GrossRevaluationIncreaseDecreaseTangibleAssets,''))) as 'GrossRevaluationIncreaseDecreaseTangibleAssets', Sum(Convert(float,Isnull(GrossDisposalsTangibleAssetsThroughDemergers,''))) as 'GrossDisposalsTangibleAssetsThroughDemergers', Sum(Convert(float,Isnull(GrossDisposalsTangibleAssetsOthers,''))) as 'GrossDisposalsTangibleAssetsOthers', Sum(Convert(float,Isnull(GrossDisposalsTangibleAssets,''))) as 'GrossDisposalsTangibleAssets', Sum(Convert(float,Isnull(GrossIncreaseDecreaseThroughNetExchangeDifferencesTangibleAssets,''))) as 'GrossIncreaseDecreaseThroughNetExchangeDifferencesTangibleAssets', Sum(Convert(float,Isnull(GrossOtherAdjustmentsTangibleAssetsOthers,''))) as 'GrossOtherAdjustmentsTangibleAssetsOthers', Sum(Convert(float,Isnull(GrossOtherAdjustmentsTangibleAssets,''))) as 'GrossOtherAdjustmentsTangibleAssets', Sum(Convert(float,Isnull(GrossChangesInTangibleAssets,''))) as 'GrossChangesInTangibleAssets', Sum(Convert(float,Isnull([GrossTangibleAssets-Closing],''))) as 'GrossTangibleAssets-Closing', Sum(Convert(float,Isnull([DeprTangibleAssets-Opening],''))) as 'DeprTangibleAssets-Opening', Sum(Convert(float,Isnull(DeprDepreciationTangibleAssets,''))) as 'DeprDepreciationTangibleAssets', Sum(Convert(float,Isnull(DeprImpairmentLossRecognisedInProfitOrLossTangibleAssets,''))) as 'DeprImpairmentLossRecognisedInProfitOrLossTangibleAssets', Sum(Convert(float,Isnull(DeprReversalOfImpairmentLossRecognisedInProfitOrLossTangibleAssets,''))) as 'DeprReversalOfImpairmentLossRecognisedInProfitOrLossTangibleAssets', Sum(Convert(float,Isnull(DeprDisposalsTangibleAssetsThroughDemergers,''))) as 'DeprDisposalsTangibleAssetsThroughDemergers', Sum(Convert(float,Isnull(DeprDisposalsTangibleAssetsOthers,''))) as 'DeprDisposalsTangibleAssetsOthers', Sum(Convert(float,Isnull(DeprDisposalsTangibleAssets,''))) as 'DeprDisposalsTangibleAssets', Sum(Convert(float,Isnull(DeprIncreaseDecreaseThroughNetExchangeDifferencesTangibleAssets,''))) as 'DeprIncreaseDecreaseThroughNetExchangeDifferencesTangibleAssets', Sum(Convert(float,Isnull(DeprOtherAdjustmentsTangibleAssetsOthers,''))) as 'DeprOtherAdjustmentsTangibleAssetsOthers', Sum(Convert(float,Isnull(DeprOtherAdjustmentsTangibleAssets,''))) as 'DeprOtherAdjustmentsTangibleAssets', Sum(Convert(float,Isnull(DeprChangesInTangibleAssets,''))) as 'DeprChangesInTangibleAssets', Sum(Convert(float,Isnull([DeprTangibleAssets-Closing],''))) as 'DeprTangibleAssets-Closing', Sum(Convert(float,Isnull([NetCarrying-Opening],''))) as 'NetCarrying-Opening', Sum(Convert(float,Isnull([NetCarrying-Closing],''))) as 'NetCarrying-Closing' From [Notes - Tangible assets - DisclosureOfTangibleAssetsFY12]           Where(CompanyID = " & intCompanyID.ToString & ") And ReportType = " & intNatureOfReport.ToString & " And FY = @FY Group By SubClassesOfTangibleAssetsAxis"
        ElseIf blnSummation Then
            ' Summation mode returns one row per class and sub-class pair. The class value is
            ' copied into MemberName, so the row loop reads the member from the same column in
            ' every mode.
            strSql = "Select ClassesOfTangibleAssetsAxis,ClassesOfTangibleAssetsAxis as MemberName,SubClassesOfTangibleAssetsAxis, Sum(Convert(float,Isnull([GrossTangibleAssets-Opening],''))) as 'GrossTangibleAssets-Opening',  Sum(Convert(float,Isnull(GrossAdditionsOtherThanThroughBusinessCombinationsTangibleAssets,''))) as 'GrossAdditionsOtherThanThroughBusinessCombinationsTangibleAssets', Sum(Convert(float,Isnull(GrossAcquisitionsThroughBusinessCombinationsTangibleAssets,''))) as 'GrossAcquisitionsThroughBusinessCombinationsTangibleAssets', Sum(Convert(float,Isnull(GrossRevaluationIncreaseDecreaseTangibleAssets,''))) as 'GrossRevaluationIncreaseDecreaseTangibleAssets', Sum(Convert(float,Isnull(GrossDisposalsTangibleAssetsThroughDemergers,''))) as 'GrossDisposalsTangibleAssetsThroughDemergers', Sum(Convert(float,Isnull(GrossDisposalsTangibleAssetsOthers,''))) as 'GrossDisposalsTangibleAssetsOthers', Sum(Convert(float,Isnull(GrossDisposalsTangibleAssets,''))) as 'GrossDisposalsTangibleAssets', Sum(Convert(float,Isnull(GrossIncreaseDecreaseThroughNetExchangeDifferencesTangibleAssets,''))) as 'GrossIncreaseDecreaseThroughNetExchangeDifferencesTangibleAssets', Sum(Convert(float,Isnull(GrossOtherAdjustmentsTangibleAssetsOthers,''))) as 'GrossOtherAdjustmentsTangibleAssetsOthers', Sum(Convert(float,Isnull(GrossOtherAdjustmentsTangibleAssets,''))) as 'GrossOtherAdjustmentsTangibleAssets', Sum(Convert(float,Isnull(GrossChangesInTangibleAssets,''))) as 'GrossChangesInTangibleAssets', Sum(Convert(float,Isnull([GrossTangibleAssets-Closing],''))) as 'GrossTangibleAssets-Closing', Sum(Convert(float,Isnull([DeprTangibleAssets-Opening],''))) as 'DeprTangibleAssets-Opening', Sum(Convert(float,Isnull(DeprDepreciationTangibleAssets,''))) as 'DeprDepreciationTangibleAssets', Sum(Convert(float,Isnull(DeprImpairmentLossRecognisedInProfitOrLossTangibleAssets,''))) as 'DeprImpairmentLossRecognisedInProfitOrLossTangibleAssets', Sum(Convert(float,Isnull(DeprReversalOfImpairmentLossRecognisedInProfitOrLossTangibleAssets,''))) as 'DeprReversalOfImpairmentLossRecognisedInProfitOrLossTangibleAssets', Sum(Convert(float,Isnull(DeprDisposalsTangibleAssetsThroughDemergers,''))) as 'DeprDisposalsTangibleAssetsThroughDemergers', Sum(Convert(float,Isnull(DeprDisposalsTangibleAssetsOthers,''))) as 'DeprDisposalsTangibleAssetsOthers', Sum(Convert(float,Isnull(DeprDisposalsTangibleAssets,''))) as 'DeprDisposalsTangibleAssets', Sum(Convert(float,Isnull(DeprIncreaseDecreaseThroughNetExchangeDifferencesTangibleAssets,''))) as 'DeprIncreaseDecreaseThroughNetExchangeDifferencesTangibleAssets', Sum(Convert(float,Isnull(DeprOtherAdjustmentsTangibleAssetsOthers,''))) as 'DeprOtherAdjustmentsTangibleAssetsOthers', Sum(Convert(float,Isnull(DeprOtherAdjustmentsTangibleAssets,''))) as 'DeprOtherAdjustmentsTangibleAssets', Sum(Convert(float,Isnull(DeprChangesInTangibleAssets,''))) as 'DeprChangesInTangibleAssets', Sum(Convert(float,Isnull([DeprTangibleAssets-Closing],''))) as 'DeprTangibleAssets-Closing', Sum(Convert(float,Isnull([NetCarrying-Opening],''))) as 'NetCarrying-Opening', Sum(Convert(float,Isnull([NetCarrying-Closing],''))) as 'NetCarrying-Closing' From [Notes - Tangible assets - DisclosureOfTangibleAssetsFY12]           Where(CompanyID = " & intCompanyID.ToString & ") And ReportType = " & intNatureOfReport.ToString & " And YearDetail = @YearDetail And FY = @FY Group By ClassesOfTangibleAssetsAxis,SubClassesOfTangibleAssetsAxis"
            ' Same pairs summed over all year details of the FY. They are matched back to the year
            ' rows by class, member name and sub-class when a year row has no positive figures of
            ' its own.
            strSqlParent = "Select ClassesOfTangibleAssetsAxis,ClassesOfTangibleAssetsAxis as MemberName,SubClassesOfTangibleAssetsAxis, Sum(Convert(float,Isnull([GrossTangibleAssets-Opening],''))) as 'GrossTangibleAssets-Opening',  Sum(Convert(float,Isnull(GrossAdditionsOtherThanThroughBusinessCombinationsTangibleAssets,''))) as 'GrossAdditionsOtherThanThroughBusinessCombinationsTangibleAssets', Sum(Convert(float,Isnull(GrossAcquisitionsThroughBusinessCombinationsTangibleAssets,''))) as 'GrossAcquisitionsThroughBusinessCombinationsTangibleAssets', Sum(Convert(float,Isnull(GrossRevaluationIncreaseDecreaseTangibleAssets,''))) as 'GrossRevaluationIncreaseDecreaseTangibleAssets', Sum(Convert(float,Isnull(GrossDisposalsTangibleAssetsThroughDemergers,''))) as 'GrossDisposalsTangibleAssetsThroughDemergers', Sum(Convert(float,Isnull(GrossDisposalsTangibleAssetsOthers,''))) as 'GrossDisposalsTangibleAssetsOthers', Sum(Convert(float,Isnull(GrossDisposalsTangibleAssets,''))) as 'GrossDisposalsTangibleAssets', Sum(Convert(float,Isnull(GrossIncreaseDecreaseThroughNetExchangeDifferencesTangibleAssets,''))) as 'GrossIncreaseDecreaseThroughNetExchangeDifferencesTangibleAssets', Sum(Convert(float,Isnull(GrossOtherAdjustmentsTangibleAssetsOthers,''))) as 'GrossOtherAdjustmentsTangibleAssetsOthers', Sum(Convert(float,Isnull(GrossOtherAdjustmentsTangibleAssets,''))) as 'GrossOtherAdjustmentsTangibleAssets', Sum(Convert(float,Isnull(GrossChangesInTangibleAssets,''))) as 'GrossChangesInTangibleAssets', Sum(Convert(float,Isnull([GrossTangibleAssets-Closing],''))) as 'GrossTangibleAssets-Closing', Sum(Convert(float,Isnull([DeprTangibleAssets-Opening],''))) as 'DeprTangibleAssets-Opening', Sum(Convert(float,Isnull(DeprDepreciationTangibleAssets,''))) as 'DeprDepreciationTangibleAssets', Sum(Convert(float,Isnull(DeprImpairmentLossRecognisedInProfitOrLossTangibleAssets,''))) as 'DeprImpairmentLossRecognisedInProfitOrLossTangibleAssets', Sum(Convert(float,Isnull(DeprReversalOfImpairmentLossRecognisedInProfitOrLossTangibleAssets,''))) as 'DeprReversalOfImpairmentLossRecognisedInProfitOrLossTangibleAssets', Sum(Convert(float,Isnull(DeprDisposalsTangibleAssetsThroughDemergers,''))) as 'DeprDisposalsTangibleAssetsThroughDemergers', Sum(Convert(float,Isnull(DeprDisposalsTangibleAssetsOthers,''))) as 'DeprDisposalsTangibleAssetsOthers', Sum(Convert(float,Isnull(DeprDisposalsTangibleAssets,''))) as 'DeprDisposalsTangibleAssets', Sum(Convert(float,Isnull(DeprIncreaseDecreaseThroughNetExchangeDifferencesTangibleAssets,''))) as 'DeprIncreaseDecreaseThroughNetExchangeDifferencesTangibleAssets', Sum(Convert(float,Isnull(DeprOtherAdjustmentsTangibleAssetsOthers,''))) as 'DeprOtherAdjustmentsTangibleAssetsOthers', Sum(Convert(float,Isnull(DeprOtherAdjustmentsTangibleAssets,''))) as 'DeprOtherAdjustmentsTangibleAssets', Sum(Convert(float,Isnull(DeprChangesInTangibleAssets,''))) as 'DeprChangesInTangibleAssets', Sum(Convert(float,Isnull([DeprTangibleAssets-Closing],''))) as 'DeprTangibleAssets-Closing', Sum(Convert(float,Isnull([NetCarrying-Opening],''))) as 'NetCarrying-Opening', Sum(Convert(float,Isnull([NetCarrying-Closing],''))) as 'NetCarrying-Closing' From [Notes - Tangible assets - DisclosureOfTangibleAssetsFY12]  Where(CompanyID = " & intCompanyID.ToString & ") And ReportType = " & intNatureOfReport.ToString & " And FY = @FY Group By ClassesOfTangibleAssetsAxis,SubClassesOfTangibleAssetsAxis"
        Else
            ' The default mode reads the raw rows of strTableName in ID order. Closing brackets in
            ' the name are doubled so it stays inside the bracketed identifier; a]b becomes
            ' [a]]b]. Company ID and report type are joined in as numbers, while FY and year
            ' detail are parameters. The row loop reads MemberName and
            ' SubClassesOfTangibleAssetsAxis from these rows, and ClassesOfTangibleAssetsAxis for
            ' the parent lookup.
            strSql = "Select * From [" & Replace(strTableName, "]", "]]") & "] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString & " And YearDetail = @YearDetail Order by ID"
            ' The parent query drops only the YearDetail filter, so it returns the rows of every
            ' year detail for the FY. The default-mode lookup then filters them by class, member
            ' and sub-class.
            strSqlParent = "Select * From [" & Replace(strTableName, "]", "]]") & "] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString & " Order by ID"
        End If
        ' Every main query contains both @YearDetail and @FY, so both are bound. If() sends an
        ' empty string in place of a Nothing variable, so each parameter always has a value.
        Dim daData As New SqlClient.SqlDataAdapter(strSql, cnDraleTix)
        daData.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strYearDetail, ""))
        daData.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        ' The DataSet table is given the fixed text strTableName, not the variable's value. The
        ' parent fill uses the same fixed name in a separate DataSet, so the two do not clash.
        daData.Fill(dsData, "strTableName")
        dtData = dsData.Tables("strTableName")
        ' strSqlParent is Nothing in AllMember mode. VB string comparison treats Nothing as equal
        ' to an empty string, so no parent query runs and dtDataParent stays the empty table
        ' created at its declaration. The parent lookups below are guarded by the other flags.
        If strSqlParent <> "" Then
            Dim daData1 As New SqlClient.SqlDataAdapter(strSqlParent, cnDraleTix)
            ' The parent queries contain no YearDetail placeholder, so only @FY is bound.
            daData1.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
            daData1.Fill(dsDataParent, "strTableName")
            dtDataParent = dsDataParent.Tables("strTableName")
        End If

        strElementP = ""

        ' Default axis names. They are set again at the top of every row, because parent-summation
        ' mode changes them per row.
        strPAxisName = "ClassesOfTangibleAssetsAxis"
        ' Prefix of the class axis, passed to the dimensional context calls as strPrefixp. If the
        ' taxonomy has no ClassesOfTangibleAssetsAxis row, the (0) index fails and the handler
        ' ends the method before any fact is written.
        strPrefixp = dtTaxonomy.Select("ElementName='ClassesOfTangibleAssetsAxis'")(0)("Prefix")
        ' An empty prefix only shows the table name in a message box; processing continues with
        ' the empty prefix.
        If strPrefixp = "" Then
            MsgBox(strTableName)
        End If
        strAxisName = "SubClassesOfTangibleAssetsAxis"
        ' Despite its name, strMemberName holds an axis name: the carrying-amount axis that
        ' carries strMemberDetails as its member.
        strMemberName = "CarryingAmountAccumulatedDepreciationAndGrossCarryingAmountAxis"
        strMemberFullName = ""
        ' Row loop. A row can end without output in three ways: through the screening below,
        ' through the excluded-member tests, or through a failed condition column. Otherwise every
        ' column of the row is considered.
        For intR = 0 To dtData.Rows.Count - 1
            ' Reset per row, so the context suffix built from strMemberFullName after each helper
            ' call does not start with the previous row's value.
            strMemberFullName = ""
            ' Only member names ending in Member are screened for figures; any other MemberName
            ' skips the screening and goes straight to output. The literals AllMember and
            ' CompanyTotalTangibleAssetsMember both end in Member, so those modes are always
            ' screened.
            If dtData.Rows(intR).Item("MemberName").EndsWith("Member") Then
                ' True once the row is known to be worth writing; it short-circuits the remaining
                ' checks.
                Dim blnValueChecked As Boolean = False
                If blnAllMember = False Then
                    ' For the previous year, the row is kept without looking at its figures when a
                    ' TangibleAssets fact is already recorded under a specific context. That
                    ' context is I, the first four characters of strFY, Tangible, the member, the
                    ' sub-class and GrossCarryingAmountMember, joined by hyphens. For example,
                    ' strFY starting 2016 with member BuildingsMember and sub-class S gives
                    ' I2016-Tangible-BuildingsMember-S-GrossCarryingAmountMember. It matches only
                    ' a ContextRefence recorded with exactly that text.
                    If strYearDetail = strPreviousYear And dtElementTaging.Select("ElementName ='TangibleAssets' And ContextRefence = 'I" + Microsoft.VisualBasic.Left(strFY, 4) + "-Tangible-" + dtData.Rows(intR).Item("MemberName").ToString + "-" + dtData.Rows(intR).Item("SubClassesOfTangibleAssetsAxis") + "-GrossCarryingAmountMember'").Length > 0 Then
                        blnValueChecked = True
                    ElseIf blnParentSummation = False And blnSummation = False Then
                        Dim strParentFilter As String
                        strParentFilter = "ClassesOfTangibleAssetsAxis ='" & dtData.Rows(intR)("ClassesOfTangibleAssetsAxis").ToString & "' "
                        strParentFilter = strParentFilter & " And MemberName ='" & dtData.Rows(intR)("MemberName").ToString & "' "
                        strParentFilter = strParentFilter & " And SubClassesOfTangibleAssetsAxis ='" & dtData.Rows(intR)("SubClassesOfTangibleAssetsAxis").ToString & "'"
                        ' Only the six opening and closing columns (net carrying, gross and
                        ' depreciation) count, and only values above zero. DBNull reads as 0, so a
                        ' parent row whose figures are all zero, empty or negative does not
                        ' qualify.
                        If dtDataParent.Select(strParentFilter).Length > 0 AndAlso (Val(IIf(IsDBNull(dtDataParent.Select(strParentFilter)(0)("NetCarrying-Opening")), 0, dtDataParent.Select(strParentFilter)(0)("NetCarrying-Opening"))) > 0 Or Val(IIf(IsDBNull(dtDataParent.Select(strParentFilter)(0)("NetCarrying-Closing")), 0, dtDataParent.Select(strParentFilter)(0)("NetCarrying-Closing"))) > 0 Or Val(IIf(IsDBNull(dtDataParent.Select(strParentFilter)(0)("GrossTangibleAssets-Opening")), 0, dtDataParent.Select(strParentFilter)(0)("GrossTangibleAssets-Opening"))) > 0 Or Val(IIf(IsDBNull(dtDataParent.Select(strParentFilter)(0)("GrossTangibleAssets-Closing")), 0, dtDataParent.Select(strParentFilter)(0)("GrossTangibleAssets-Closing"))) > 0 Or Val(IIf(IsDBNull(dtDataParent.Select(strParentFilter)(0)("DeprTangibleAssets-Opening")), 0, dtDataParent.Select(strParentFilter)(0)("DeprTangibleAssets-Opening"))) > 0 Or Val(IIf(IsDBNull(dtDataParent.Select(strParentFilter)(0)("DeprTangibleAssets-Closing")), 0, dtDataParent.Select(strParentFilter)(0)("DeprTangibleAssets-Closing"))) > 0) Then
                            blnValueChecked = True
                        End If
                    End If
                Else
                    If blnAllMember AndAlso (strYearDetail = strPreviousYear And dtElementTaging.Select("ElementName ='TangibleAssets' And ContextRefence = 'I" & Microsoft.VisualBasic.Left(strFY, 4) & "'").Length > 0) Then
                        blnValueChecked = True
                    End If
                End If
                ' Rows not yet known to carry figures go through the checks below; a row that
                ' fails all of them is skipped.
                If blnValueChecked = False Then
                    ' The checks are bypassed, and the row kept, only in default mode for the
                    ' current year (strYearDetail equal to strFY). The row must also have a
                    ' non-null gross opening value or a positive opening or closing amount. A
                    ' default-mode current-year row whose GrossTangibleAssets-Opening holds 0 is
                    ' kept, because a non-null 0 gives the non-empty string "0". Every other
                    ' combination goes on to the parent and own-value checks.
                    If Not (blnAllMember = False And blnSummation = False And blnParentSummation = False And strYearDetail = strFY) OrElse Not (IIf(IsDBNull(dtData.Rows(intR).Item("GrossTangibleAssets-Opening")), "", dtData.Rows(intR).Item("GrossTangibleAssets-Opening")).ToString <> "" Or Val(IIf(IsDBNull(dtData.Rows(intR).Item("NetCarrying-Opening")), 0, dtData.Rows(intR).Item("NetCarrying-Opening"))) > 0 Or Val(IIf(IsDBNull(dtData.Rows(intR).Item("NetCarrying-Closing")), 0, dtData.Rows(intR).Item("NetCarrying-Closing"))) > 0 Or Val(IIf(IsDBNull(dtData.Rows(intR).Item("GrossTangibleAssets-Opening")), 0, dtData.Rows(intR).Item("GrossTangibleAssets-Opening"))) > 0 Or Val(IIf(IsDBNull(dtData.Rows(intR).Item("GrossTangibleAssets-Closing")), 0, dtData.Rows(intR).Item("GrossTangibleAssets-Closing"))) > 0 Or Val(IIf(IsDBNull(dtData.Rows(intR).Item("DeprTangibleAssets-Opening")), 0, dtData.Rows(intR).Item("DeprTangibleAssets-Opening"))) > 0 Or Val(IIf(IsDBNull(dtData.Rows(intR).Item("DeprTangibleAssets-Closing")), 0, dtData.Rows(intR).Item("DeprTangibleAssets-Closing"))) > 0) Then
                        ' Summation mode looks for the same class, member and sub-class in the
                        ' all-year parent data. Any positive figure there keeps the row even when
                        ' this year's figures are zero.
                        If blnSummation = True Then
                            Dim strParentFilter As String
                            strParentFilter = "ClassesOfTangibleAssetsAxis ='" & dtData.Rows(intR)("ClassesOfTangibleAssetsAxis").ToString & "' "
                            strParentFilter = strParentFilter & " And MemberName ='" & dtData.Rows(intR)("MemberName").ToString & "' "
                            strParentFilter = strParentFilter & " And SubClassesOfTangibleAssetsAxis ='" & dtData.Rows(intR)("SubClassesOfTangibleAssetsAxis").ToString & "'"
                            If dtDataParent.Select(strParentFilter).Length > 0 AndAlso (Val(IIf(IsDBNull(dtDataParent.Select(strParentFilter)(0)("NetCarrying-Opening")), 0, dtDataParent.Select(strParentFilter)(0)("NetCarrying-Opening"))) > 0 Or Val(IIf(IsDBNull(dtDataParent.Select(strParentFilter)(0)("NetCarrying-Closing")), 0, dtDataParent.Select(strParentFilter)(0)("NetCarrying-Closing"))) > 0 Or Val(IIf(IsDBNull(dtDataParent.Select(strParentFilter)(0)("GrossTangibleAssets-Opening")), 0, dtDataParent.Select(strParentFilter)(0)("GrossTangibleAssets-Opening"))) > 0 Or Val(IIf(IsDBNull(dtDataParent.Select(strParentFilter)(0)("GrossTangibleAssets-Closing")), 0, dtDataParent.Select(strParentFilter)(0)("GrossTangibleAssets-Closing"))) > 0 Or Val(IIf(IsDBNull(dtDataParent.Select(strParentFilter)(0)("DeprTangibleAssets-Opening")), 0, dtDataParent.Select(strParentFilter)(0)("DeprTangibleAssets-Opening"))) > 0 Or Val(IIf(IsDBNull(dtDataParent.Select(strParentFilter)(0)("DeprTangibleAssets-Closing")), 0, dtDataParent.Select(strParentFilter)(0)("DeprTangibleAssets-Closing"))) > 0) Then
                                blnValueChecked = True
                            End If
                        End If
                        ' Parent-summation mode matches only on member and sub-class, because its
                        ' result set has no class column.
                        If blnValueChecked = False AndAlso blnParentSummation = True Then
                            Dim strParentFilter As String
                            strParentFilter = " MemberName ='" & dtData.Rows(intR)("MemberName").ToString & "' "
                            strParentFilter = strParentFilter & " And SubClassesOfTangibleAssetsAxis ='" & dtData.Rows(intR)("SubClassesOfTangibleAssetsAxis").ToString & "'"
                            If dtDataParent.Select(strParentFilter).Length > 0 AndAlso (Val(IIf(IsDBNull(dtDataParent.Select(strParentFilter)(0)("NetCarrying-Opening")), 0, dtDataParent.Select(strParentFilter)(0)("NetCarrying-Opening"))) > 0 Or Val(IIf(IsDBNull(dtDataParent.Select(strParentFilter)(0)("NetCarrying-Closing")), 0, dtDataParent.Select(strParentFilter)(0)("NetCarrying-Closing"))) > 0 Or Val(IIf(IsDBNull(dtDataParent.Select(strParentFilter)(0)("GrossTangibleAssets-Opening")), 0, dtDataParent.Select(strParentFilter)(0)("GrossTangibleAssets-Opening"))) > 0 Or Val(IIf(IsDBNull(dtDataParent.Select(strParentFilter)(0)("GrossTangibleAssets-Closing")), 0, dtDataParent.Select(strParentFilter)(0)("GrossTangibleAssets-Closing"))) > 0 Or Val(IIf(IsDBNull(dtDataParent.Select(strParentFilter)(0)("DeprTangibleAssets-Opening")), 0, dtDataParent.Select(strParentFilter)(0)("DeprTangibleAssets-Opening"))) > 0 Or Val(IIf(IsDBNull(dtDataParent.Select(strParentFilter)(0)("DeprTangibleAssets-Closing")), 0, dtDataParent.Select(strParentFilter)(0)("DeprTangibleAssets-Closing"))) > 0) Then
                                blnValueChecked = True
                            End If
                        End If
                        ' Last check, on the row's own six opening and closing figures: any
                        ' positive one keeps the row. In default mode a non-blank gross opening
                        ' value also keeps it; otherwise the row is dropped. For example, a
                        ' summation row with every figure 0 and no positive parent figure is
                        ' skipped.
                        If blnValueChecked = False Then
                            If Val(IIf(IsDBNull(dtData.Rows(intR).Item("NetCarrying-Opening")), 0, dtData.Rows(intR).Item("NetCarrying-Opening"))) > 0 Or Val(IIf(IsDBNull(dtData.Rows(intR).Item("NetCarrying-Closing")), 0, dtData.Rows(intR).Item("NetCarrying-Closing"))) > 0 Or Val(IIf(IsDBNull(dtData.Rows(intR).Item("GrossTangibleAssets-Opening")), 0, dtData.Rows(intR).Item("GrossTangibleAssets-Opening"))) > 0 Or Val(IIf(IsDBNull(dtData.Rows(intR).Item("GrossTangibleAssets-Closing")), 0, dtData.Rows(intR).Item("GrossTangibleAssets-Closing"))) > 0 Or Val(IIf(IsDBNull(dtData.Rows(intR).Item("DeprTangibleAssets-Opening")), 0, dtData.Rows(intR).Item("DeprTangibleAssets-Opening"))) > 0 Or Val(IIf(IsDBNull(dtData.Rows(intR).Item("DeprTangibleAssets-Closing")), 0, dtData.Rows(intR).Item("DeprTangibleAssets-Closing"))) > 0 Then
                            ElseIf blnSummation = False And blnParentSummation = False AndAlso dtData.Rows(intR).Item("GrossTangibleAssets-Opening").ToString.Trim <> "" Then
                            Else
                                ' Row skipped: no positive figure here or in the all-year data,
                                ' and no earlier recorded fact.
                                Continue For
                            End If
                        End If
                    End If
                End If
            End If
            ' Restore the axis names on every row, because the parent-summation branch below
            ' overwrites strPAxisName and strAxisName.
            strPAxisName = "ClassesOfTangibleAssetsAxis"
            strAxisName = "SubClassesOfTangibleAssetsAxis"
            strMemberName = "CarryingAmountAccumulatedDepreciationAndGrossCarryingAmountAxis"
            ' Asterisks are removed and spaces trimmed, so a member stored as *LandMember is
            ' matched as LandMember in the tests and contexts below.
            strMemberNamePa = dtData.Rows(intR).Item("MemberName")
            strMemberNamePa = strMemberNamePa.Replace("*", "").Trim
            ' Outside AllMember mode, the row's member goes on the parent axis and the sub-class
            ' value on the child axis. The AllMember query has no sub-class column, so it is not
            ' read there.
            If Not blnAllMember Then
                strMemberPNa = strMemberNamePa
                strTaxonomyPElement = dtData.Rows(intR).Item("SubClassesOfTangibleAssetsAxis")
            End If
            ' Parent-summation mode shifts the axes down one level. The sub-class becomes the
            ' member of the parent axis, and strMemberDetails becomes the member on the
            ' carrying-amount axis. For sub-class S and GrossCarryingAmountMember, the pairs
            ' become SubClassesOfTangibleAssetsAxis=S and
            ' CarryingAmountAccumulatedDepreciationAndGrossCarryingAmountAxis=GrossCarryingAmountMember.
            If blnParentSummation Then
                strPAxisName = strAxisName
                strMemberPNa = strTaxonomyPElement

                strAxisName = strMemberName
                strTaxonomyPElement = strMemberDetails
            End If

            ' When a condition column is given, a row that is null or empty there produces no
            ' facts at all. With no condition column, every screened row goes on.
            If strConitionElement = "" OrElse IIf(IsDBNull(dtData.Rows(intR)(strConitionElement)), "", dtData.Rows(intR)(strConitionElement)) <> "" Then
                ' In the summation modes, five members are left out of the output. In
                ' parent-summation mode MemberName is the fixed CompanyTotalTangibleAssetsMember,
                ' so these tests only take effect in summation mode.
                If (blnSummation = True Or blnParentSummation = True) And strMemberNamePa = "FurnitureAndFixturesMember" Then
                    Continue For
                End If
                If (blnSummation = True Or blnParentSummation = True) And strMemberNamePa = "OfficeEquipmentMember" Then
                    Continue For
                End If
                If (blnSummation = True Or blnParentSummation = True) And strMemberNamePa = "ComputerEquipmentsMember" Then
                    Continue For
                End If
                If (blnSummation = True Or blnParentSummation = True) And strMemberNamePa = "LandMember" Then
                    Continue For
                End If
                If (blnSummation = True Or blnParentSummation = True) And strMemberNamePa = "LeaseholdImprovementsMember" Then
                    Continue For
                End If
                ' Column loop: each column is a candidate fact. A column is dropped further down
                ' if its derived name is not a taxonomy element or is abstract. So grouping and
                ' member columns produce output only when their name is a non-abstract element.
                For intCol = 0 To dtData.Columns.Count - 1
                    blnAttribute = False
                    strElementP = ""

                    ' Column name with asterisks removed. It is both the key for reading the value
                    ' and the basis of the element name.
                    strMemberNamePPa = dtData.Columns(intCol).ColumnName
                    strMemberNamePPa = strMemberNamePPa.Replace("*", "").Trim

                    ' strMemberDetails picks the column family. Net carrying columns start with
                    ' neither Gross nor Depr and pass all three filters. Any other
                    ' strMemberDetails value filters nothing.
                    Select Case strMemberDetails
                        Case "CarryingAmountMember"
                            ' For carrying amounts, only the three period-movement depreciation
                            ' columns are kept from the Depr family. The other Depr columns enter
                            ' through the subtraction of each Gross column's Depr counterpart
                            ' below.
                            If strMemberNamePPa.StartsWith("Depr") Then
                                Select Case strMemberNamePPa
                                    Case "DeprDepreciationTangibleAssets", "DeprImpairmentLossRecognisedInProfitOrLossTangibleAssets", "DeprReversalOfImpairmentLossRecognisedInProfitOrLossTangibleAssets"
                                    Case Else
                                        Continue For
                                End Select
                            End If
                        ' The gross carrying amount family uses every column except the Depr ones.
                        Case "GrossCarryingAmountMember"
                            If strMemberNamePPa.StartsWith("Depr") Then
                                Continue For
                            End If
                        ' The accumulated depreciation family uses every column except the Gross
                        ' ones.
                        Case "AccumulatedDepreciationAndImpairmentMember"
                            If strMemberNamePPa.StartsWith("Gross") Then
                                Continue For
                            End If
                    End Select
                    ' Closing balances are not written for the previous year; its opening balances
                    ' and movements still are.
                    If strMemberNamePPa.EndsWith("-Closing") And strYearDetail = strPreviousYear Then
                        Continue For
                    End If

                    ' The period suffix is cut off to get the element name. -Opening and -Closing
                    ' are 8 characters, -Brought Forward is 16 and -Carried to Balance Sheet is
                    ' 25. GrossTangibleAssets-Closing becomes GrossTangibleAssets.
                    If strMemberNamePPa.EndsWith("-Opening") Then
                        strElementP = strMemberNamePPa.Substring(0, strMemberNamePPa.Length - 8)
                    ElseIf strMemberNamePPa.EndsWith("-Closing") Then
                        strElementP = strMemberNamePPa.Substring(0, strMemberNamePPa.Length - 8)
                    ElseIf strMemberNamePPa.EndsWith("-Brought Forward") Then
                        strElementP = strMemberNamePPa.Substring(0, strMemberNamePPa.Length - 16)
                    ElseIf strMemberNamePPa.EndsWith("-Carried to Balance Sheet") Then
                        strElementP = strMemberNamePPa.Substring(0, strMemberNamePPa.Length - 25)
                    Else
                        strElementP = strMemberNamePPa
                    End If
                    ' The family prefix is removed so Gross and Depr columns map to the same
                    ' element. GrossTangibleAssets and DeprTangibleAssets both give
                    ' TangibleAssets, and DeprDepreciationTangibleAssets gives
                    ' DepreciationTangibleAssets. Replace removes every occurrence of Gross, not
                    ' only the leading one.
                    If strElementP.StartsWith("Gross") Then
                        strElementP = strElementP.Replace("Gross", "")
                    End If
                    If strElementP.StartsWith("Depr") Then
                        strElementP = strElementP.Substring(4)
                    End If
                    ' In a first-year filing, the current year's opening balances are not written.
                    If strMemberNamePPa.EndsWith("-Opening") And strYearDetail = strFY And chkFirstYearOfFiling.Checked = True Then
                        Continue For
                    End If
                    ' Columns without a taxonomy element are skipped here. This also keeps the (0)
                    ' indexing in the lookups that follow from failing.
                    If dtTaxonomy.Select("ElementName ='" & strElementP & "'").Length = 0 Then
                        Continue For
                    End If

                    ' An empty prefix is reported with the element name, but the element is still
                    ' written with that prefix.
                    strPrefix = dtTaxonomy.Select("ElementName='" & strElementP & "'")(0)("Prefix")
                    If strPrefix = "" Then
                        MsgBox(strElementP)
                    End If

                    ' Abstract elements are skipped. The Abstract value is compared as lower-case
                    ' text, so True and true both match.
                    If dtTaxonomy.Select("ElementName='" & strElementP & "'")(0)("Abstract").ToString.ToLower = "true" Then
                        Continue For
                    End If

                    ' Elements listed in dtMandatory are written even when zero or empty, unless
                    ' the NatureOfOtherTangibleAssets rule below clears the flag.
                    If dtMandatory.Select("ElementName='" & strElementP & "'").Length > 0 Then
                        blnAttribute = True
                    End If

                    ' Other elements are written only when they have content: numeric types need a
                    ' non-zero rounded amount, and NatureOfOtherTangibleAssets needs a non-empty
                    ' value.
                    If blnAttribute = False Then
                        Select Case dtTaxonomy.Select("ElementName='" & strElementP & "'")(0)("DataType")
                            ' Numeric data types, matched in both the mixed-case and lower-case
                            ' spellings found in the DataType column.
                            Case "xbrli:monetaryItemType", "xbrli:monetaryitemtype", "num:perShareItemType", "num:pershareitemtype", "xbrli:sharesItemType", "xbrli:sharesitemtype", "num:percentItemType", "num:percentitemtype", "xbrli:decimalItemType", "xbrli:decimalitemtype", "pure"

                                ' dblVal1 is computed the same way as the value written later, so
                                ' an element whose written amount would round to zero is not
                                ' emitted.
                                Select Case strMemberDetails
                                    Case "CarryingAmountMember"
                                        ' Carrying amount is gross minus accumulated depreciation
                                        ' for the same line. Additions, acquisitions and
                                        ' revaluation have no Depr column, so their subtrahend is
                                        ' 0. The three depreciation movements are written as 0
                                        ' minus their own value. Any other column subtracts the
                                        ' column named with Gross replaced by Depr. Example:
                                        ' GrossTangibleAssets-Closing 1000 with
                                        ' DeprTangibleAssets-Closing 300 gives 700, an addition of
                                        ' 200 gives 200, and depreciation of 50 gives -50.
                                        If strMemberNamePPa = "DeprDepreciationTangibleAssets" Or strMemberNamePPa = "DeprImpairmentLossRecognisedInProfitOrLossTangibleAssets" Or strMemberNamePPa = "DeprReversalOfImpairmentLossRecognisedInProfitOrLossTangibleAssets" Then
                                            dblVal2 = 0
                                        Else
                                            dblVal2 = Val(IIf(IsDBNull(dtData.Rows(intR)(strMemberNamePPa)), 0, dtData.Rows(intR)(strMemberNamePPa)))
                                        End If
                                        If strMemberNamePPa = "GrossAdditionsOtherThanThroughBusinessCombinationsTangibleAssets" Or strMemberNamePPa = "GrossAcquisitionsThroughBusinessCombinationsTangibleAssets" Or strMemberNamePPa = "GrossRevaluationIncreaseDecreaseTangibleAssets" Then
                                            dblVal3 = 0
                                        ElseIf strMemberNamePPa = "DeprDepreciationTangibleAssets" Or strMemberNamePPa = "DeprImpairmentLossRecognisedInProfitOrLossTangibleAssets" Or strMemberNamePPa = "DeprReversalOfImpairmentLossRecognisedInProfitOrLossTangibleAssets" Then
                                            dblVal3 = Val(IIf(IsDBNull(dtData.Rows(intR)(strMemberNamePPa)), 0, dtData.Rows(intR)(strMemberNamePPa)))
                                        Else
                                            dblVal3 = Val(IIf(IsDBNull(dtData.Rows(intR)(strMemberNamePPa.Replace("Gross", "Depr"))), 0, dtData.Rows(intR)(strMemberNamePPa.Replace("Gross", "Depr"))))
                                        End If
                                        dblVal1 = dblVal2 - dblVal3
                                    Case "GrossCarryingAmountMember"
                                        dblVal1 = Val(IIf(IsDBNull(dtData.Rows(intR)(strMemberNamePPa)), 0, dtData.Rows(intR)(strMemberNamePPa)))
                                    Case "AccumulatedDepreciationAndImpairmentMember"
                                        dblVal1 = Val(IIf(IsDBNull(dtData.Rows(intR)(strMemberNamePPa)), 0, dtData.Rows(intR)(strMemberNamePPa)))
                                End Select
                                ' Math.Round rounds half to even, so 0.4 and 0.5 both round to 0
                                ' and are not written, while 0.6 and 1.5 are.
                                If Math.Round(dblVal1) <> 0 Then
                                    blnAttribute = True
                                End If
                            ' Non-numeric types: NatureOfOtherTangibleAssets needs a non-empty
                            ' value, and every other text element is written as it stands.
                            Case Else
                                If strElementP = "NatureOfOtherTangibleAssets" Then
                                    If IIf(IsDBNull(dtData.Rows(intR)(strMemberNamePPa)), "", dtData.Rows(intR)(strMemberNamePPa)) <> "" Then
                                        blnAttribute = True
                                    End If
                                Else
                                    blnAttribute = True
                                End If
                        End Select
                    End If

                    ' These balance and movement elements are written even when zero, overriding
                    ' the value test, so they appear with 0 instead of being left out. Net
                    ' exchange differences are the exception for
                    ' AccumulatedDepreciationAndImpairmentMember. There they are written only when
                    ' the value test or dtMandatory allowed them.
                    Select Case strElementP
                        Case "TangibleAssets", "ChangesInTangibleAssets"
                            blnAttribute = True
                        Case "AdditionsOtherThanThroughBusinessCombinationsTangibleAssets", "AcquisitionsThroughBusinessCombinationsTangibleAssets"
                            blnAttribute = True
                        Case "DepreciationTangibleAssets"
                            blnAttribute = True
                        Case "ImpairmentLossRecognisedInProfitOrLossTangibleAssets"
                            blnAttribute = True
                        Case "ReversalOfImpairmentLossRecognisedInProfitOrLossTangibleAssets"
                            blnAttribute = True
                        Case "RevaluationIncreaseDecreaseTangibleAssets"
                            blnAttribute = True
                        Case "DisposalsTangibleAssetsThroughDemergers"
                            blnAttribute = True
                        Case "DisposalsTangibleAssetsOthers"
                            blnAttribute = True
                        Case "DisposalsTangibleAssets"
                            blnAttribute = True
                        Case "OtherAdjustmentsTangibleAssetsOthers"
                            blnAttribute = True
                        Case "OtherAdjustmentsTangibleAssets"
                            blnAttribute = True
                        Case "IncreaseDecreaseThroughNetExchangeDifferencesTangibleAssets"
                            If strMemberDetails <> "AccumulatedDepreciationAndImpairmentMember" Then
                                blnAttribute = True
                            End If
                    End Select


                    Select Case strMemberNamePa
                        Case "LandMember", "BuildingsMember", "PlantAndEquipmentMember", "FurnitureAndFixturesMember", "VehiclesMember", "OfficeEquipmentMember", "LeaseholdImprovementsMember", "OtherTangibleAssetsMember"
                            If strElementP = "DepreciationTangibleAssets" Or strElementP = "AdditionsOtherThanThroughBusinessCombinationsTangibleAssets" Then
                                blnAttribute = True
                            End If
                        Case "OtherTangibleAssetsOthersMember", "LivestockMember", "BridgesRoadsPortsCulvertsMember", "RailwaySidingsMember", "BooksPeriodicalsMember", "PlantationsMember", "MinesQuarriesMember"
                            If strElementP = "DepreciationTangibleAssets" Or strElementP = "AdditionsOtherThanThroughBusinessCombinationsTangibleAssets" Then
                                blnAttribute = True
                            End If
                    End Select

                    ' NatureOfOtherTangibleAssets is written only for
                    ' OtherTangibleAssetsOthersMember with a non-empty value, and never in the
                    ' summation modes. For any other member the flag is cleared, even if
                    ' dtMandatory or the value test set it.
                    If strElementP = "NatureOfOtherTangibleAssets" Then
                        If strMemberNamePa = "OtherTangibleAssetsOthersMember" Then
                            If IIf(IsDBNull(dtData.Rows(intR)(strMemberNamePPa)), "", dtData.Rows(intR)(strMemberNamePPa)) <> "" Then
                                blnAttribute = True
                            End If
                            If blnSummation Or blnParentSummation Then
                                blnAttribute = False
                            End If
                        Else
                            blnAttribute = False
                        End If
                    End If

                    If blnParentSummation Or blnAllMember Then
                        If strElementP = "DepreciationTangibleAssets" OrElse strElementP = "AdditionsOtherThanThroughBusinessCombinationsTangibleAssets" OrElse strElementP = "ChangesInTangibleAssets" Then
                            blnAttribute = True
                        End If
                    End If

                    ' From here a fact is written in a fixed order: context first, then the
                    ' duplicate check, then the element, then its record.
                    If blnAttribute = True Then


                        strContextRef = ""
                        If dtTaxonomy.Select("ElementName='" & strElementP & "'")(0)("PeriodType") = "duration" Then

                            ' AllMember mode uses the plain period context for
                            ' CarryingAmountMember; otherwise only the carrying-amount axis, with
                            ' strMemberDetails. Summation and default modes pass class and
                            ' sub-class, plus the carrying-amount axis when strMemberDetails is
                            ' not CarryingAmountMember. Parent-summation mode passes the sub-class
                            ' axis alone for CarryingAmountMember, and otherwise adds the
                            ' carrying-amount axis, using the values shifted at the top of the
                            ' row.
                            If blnAllMember = True Then
                                If strMemberDetails = "CarryingAmountMember" Then

                                    CreateContextReferenceCYPY("D", Microsoft.VisualBasic.Right(strYearDetail, 4), textWriter)
                                    ' CreateContextReferenceCYPY gets no member, so the id is just
                                    ' the letter and the year, for example D2016.
                                    strContextRef = "D" & Microsoft.VisualBasic.Right(strYearDetail, 4)
                                Else
                                    CreateContextReferenceNew("D", Microsoft.VisualBasic.Right(strYearDetail, 4), strTableName, strMemberFullName, textWriter, strMemberDetails, strPrefixp, strMemberName, strMemberDetails, "", "", "", "", "", "", False, "Tangible")
                                    ' For dimensional contexts, the id is the period part, a
                                    ' hyphen and whatever strMemberFullName holds after the helper
                                    ' call. This keeps contextRef equal to the context just
                                    ' requested.
                                    strContextRef = "D" & Microsoft.VisualBasic.Right(strYearDetail, 4) & "-" & strMemberFullName
                                End If
                            ElseIf blnSummation = True And strMemberDetails = "CarryingAmountMember" Then
                                CreateContextReferenceNew("D", Microsoft.VisualBasic.Right(strYearDetail, 4), strTableName, strMemberFullName, textWriter, strMemberDetails, strPrefixp, strPAxisName, strMemberPNa, strAxisName, strTaxonomyPElement, "", "", "", "", False, "Tangible")
                                strContextRef = "D" & Microsoft.VisualBasic.Right(strYearDetail, 4) & "-" & strMemberFullName
                            ElseIf blnParentSummation = True And strMemberDetails = "CarryingAmountMember" Then
                                CreateContextReferenceNew("D", Microsoft.VisualBasic.Right(strYearDetail, 4), strTableName, strMemberFullName, textWriter, strMemberDetails, strPrefixp, strPAxisName, strMemberPNa, "", "", "", "", "", "", False, "Tangible")
                                strContextRef = "D" & Microsoft.VisualBasic.Right(strYearDetail, 4) & "-" & strMemberFullName
                            ElseIf blnParentSummation Then
                                CreateContextReferenceNew("D", Microsoft.VisualBasic.Right(strYearDetail, 4), strTableName, strMemberFullName, textWriter, strMemberDetails, strPrefixp, strPAxisName, strMemberPNa, strAxisName, strTaxonomyPElement, "", "", "", "", False, "Tangible")
                                strContextRef = "D" & Microsoft.VisualBasic.Right(strYearDetail, 4) & "-" & strMemberFullName
                            Else
                                If strMemberDetails = "CarryingAmountMember" Then

                                    CreateContextReferenceNew("D", Microsoft.VisualBasic.Right(strYearDetail, 4), strTableName, strMemberFullName, textWriter, strMemberDetails, strPrefixp, strPAxisName, strMemberPNa, strAxisName, strTaxonomyPElement, "", "", "", "", False, "Tangible")
                                    strContextRef = "D" & Microsoft.VisualBasic.Right(strYearDetail, 4) & "-" & strMemberFullName
                                Else
                                    CreateContextReferenceNew("D", Microsoft.VisualBasic.Right(strYearDetail, 4), strTableName, strMemberFullName, textWriter, strMemberDetails, strPrefixp, strPAxisName, strMemberPNa, strAxisName, strTaxonomyPElement, strMemberName, strMemberDetails, "", "", False, "Tangible")
                                    strContextRef = "D" & Microsoft.VisualBasic.Right(strYearDetail, 4) & "-" & strMemberFullName
                                End If

                            End If
                        ElseIf dtTaxonomy.Select("ElementName='" & strElementP & "'")(0)("PeriodType") = "instant" Then
                            ' Opening and brought-forward balances are dated at the end of the
                            ' prior year. Right(strYearDetail, 4) - 1 converts the four characters
                            ' to a number, so 2016 becomes 2015.
                            If strMemberNamePPa.EndsWith("-Opening") Or strMemberNamePPa.EndsWith("-Brought Forward") Then
                                If blnAllMember = True Then
                                    If strMemberDetails = "CarryingAmountMember" Then
                                        CreateContextReferenceCYPY("I", Val(Microsoft.VisualBasic.Right(strYearDetail, 4) - 1).ToString, textWriter)
                                        strContextRef = "I" & Val(Microsoft.VisualBasic.Right(strYearDetail, 4) - 1).ToString
                                    Else
                                        CreateContextReferenceNew("I", Val(Microsoft.VisualBasic.Right(strYearDetail, 4) - 1).ToString, strTableName, strMemberFullName, textWriter, strMemberDetails, strPrefixp, strMemberName, strMemberDetails, "", "", "", "", "", "", False, "Tangible")
                                        strContextRef = "I" & Val(Microsoft.VisualBasic.Right(strYearDetail, 4) - 1).ToString & "-" & strMemberFullName
                                    End If
                                ElseIf blnSummation = True And strMemberDetails = "CarryingAmountMember" Then
                                    CreateContextReferenceNew("I", Val(Microsoft.VisualBasic.Right(strYearDetail, 4) - 1).ToString, strTableName, strMemberFullName, textWriter, strMemberDetails, strPrefixp, strPAxisName, strMemberPNa, strAxisName, strTaxonomyPElement, "", "", "", "", False, "Tangible")
                                    strContextRef = "I" & Val(Microsoft.VisualBasic.Right(strYearDetail, 4) - 1).ToString & "-" & strMemberFullName
                                ElseIf blnParentSummation = True And strMemberDetails = "CarryingAmountMember" Then
                                    CreateContextReferenceNew("I", Val(Microsoft.VisualBasic.Right(strYearDetail, 4) - 1).ToString, strTableName, strMemberFullName, textWriter, strMemberDetails, strPrefixp, strPAxisName, strMemberPNa, "", "", "", "", "", "", False, "Tangible")
                                    strContextRef = "I" & Val(Microsoft.VisualBasic.Right(strYearDetail, 4) - 1).ToString & "-" & strMemberFullName
                                ElseIf blnParentSummation Then
                                    CreateContextReferenceNew("I", Val(Microsoft.VisualBasic.Right(strYearDetail, 4) - 1).ToString, strTableName, strMemberFullName, textWriter, strMemberDetails, strPrefixp, strPAxisName, strMemberPNa, strAxisName, strTaxonomyPElement, "", "", "", "", False, "Tangible")
                                    strContextRef = "I" & Val(Microsoft.VisualBasic.Right(strYearDetail, 4) - 1).ToString & "-" & strMemberFullName
                                Else
                                    If strMemberDetails = "CarryingAmountMember" Then
                                        CreateContextReferenceNew("I", Val(Microsoft.VisualBasic.Right(strYearDetail, 4) - 1).ToString, strTableName, strMemberFullName, textWriter, strMemberDetails, strPrefixp, strPAxisName, strMemberPNa, strAxisName, strTaxonomyPElement, "", "", "", "", False, "Tangible")
                                        strContextRef = "I" & Val(Microsoft.VisualBasic.Right(strYearDetail, 4) - 1).ToString & "-" & strMemberFullName
                                    Else
                                        CreateContextReferenceNew("I", Val(Microsoft.VisualBasic.Right(strYearDetail, 4) - 1).ToString, strTableName, strMemberFullName, textWriter, strMemberDetails, strPrefixp, strPAxisName, strMemberPNa, strAxisName, strTaxonomyPElement, strMemberName, strMemberDetails, "", "", False, "Tangible")
                                        strContextRef = "I" & Val(Microsoft.VisualBasic.Right(strYearDetail, 4) - 1).ToString & "-" & strMemberFullName
                                    End If
                                End If
                            Else
                                ' Every other instant column, closing balances included, is dated
                                ' at the year in strYearDetail itself, with the same per-mode
                                ' dimensions as above.
                                If blnAllMember = True Then
                                    If strMemberDetails = "CarryingAmountMember" Then
                                        CreateContextReferenceCYPY("I", Microsoft.VisualBasic.Right(strYearDetail, 4), textWriter)
                                        strContextRef = "I" & Microsoft.VisualBasic.Right(strYearDetail, 4)
                                    Else
                                        CreateContextReferenceNew("I", Microsoft.VisualBasic.Right(strYearDetail, 4), strTableName, strMemberFullName, textWriter, strMemberDetails, strPrefixp, strMemberName, strMemberDetails, "", "", "", "", "", "", False, "Tangible")
                                        strContextRef = "I" & Microsoft.VisualBasic.Right(strYearDetail, 4) & "-" & strMemberFullName
                                    End If
                                ElseIf blnSummation = True And strMemberDetails = "CarryingAmountMember" Then
                                    CreateContextReferenceNew("I", Microsoft.VisualBasic.Right(strYearDetail, 4), strTableName, strMemberFullName, textWriter, strMemberDetails, strPrefixp, strPAxisName, strMemberPNa, strAxisName, strTaxonomyPElement, "", "", "", "", False, "Tangible")
                                    strContextRef = "I" & Microsoft.VisualBasic.Right(strYearDetail, 4) & "-" & strMemberFullName
                                ElseIf blnParentSummation = True And strMemberDetails = "CarryingAmountMember" Then
                                    CreateContextReferenceNew("I", Microsoft.VisualBasic.Right(strYearDetail, 4), strTableName, strMemberFullName, textWriter, strMemberDetails, strPrefixp, strPAxisName, strMemberPNa, "", "", "", "", "", "", False, "Tangible")
                                    strContextRef = "I" & Microsoft.VisualBasic.Right(strYearDetail, 4) & "-" & strMemberFullName
                                ElseIf blnParentSummation Then
                                    CreateContextReferenceNew("I", Microsoft.VisualBasic.Right(strYearDetail, 4), strTableName, strMemberFullName, textWriter, strMemberDetails, strPrefixp, strPAxisName, strMemberPNa, strAxisName, strTaxonomyPElement, "", "", "", "", False, "Tangible")
                                    strContextRef = "I" & Microsoft.VisualBasic.Right(strYearDetail, 4) & "-" & strMemberFullName
                                ElseIf strMemberDetails = "CarryingAmountMember" Then
                                    CreateContextReferenceNew("I", Microsoft.VisualBasic.Right(strYearDetail, 4), strTableName, strMemberFullName, textWriter, strMemberDetails, strPrefixp, strPAxisName, strMemberPNa, strAxisName, strTaxonomyPElement, "", "", "", "", False, "Tangible")
                                    strContextRef = "I" & Microsoft.VisualBasic.Right(strYearDetail, 4) & "-" & strMemberFullName
                                Else
                                    CreateContextReferenceNew("I", Microsoft.VisualBasic.Right(strYearDetail, 4), strTableName, strMemberFullName, textWriter, strMemberDetails, strPrefixp, strPAxisName, strMemberPNa, strAxisName, strTaxonomyPElement, strMemberName, strMemberDetails, "", "", False, "Tangible")
                                    strContextRef = "I" & Microsoft.VisualBasic.Right(strYearDetail, 4) & "-" & strMemberFullName
                                End If

                            End If
                        End If
                        ' A fact already recorded with the same element and context is not written
                        ' again. Rows added after each write stay in dtElementTaging, so later
                        ' calls see them too. The context helper has already been called by this
                        ' point, even for a skipped fact.
                        If dtElementTaging.Select("ElementName ='" & strElementP & "' And ContextRefence ='" & strContextRef & "'").Length > 0 Then
                            Continue For
                        End If

                        ' lnTAG is raised before use: with 41 on entry, the first fact gets id
                        ' TAG42. The caller gets the last id back because the parameter is ByRef.
                        lnTAG += 1
                        ' The element name is the prefix, a colon and the element name; prefix p
                        ' with TangibleAssets gives p:TangibleAssets.
                        textWriter.WriteStartElement(strPrefix & ":" & strElementP)
                        blnElementOpen = True
                        ' The status label and DoEvents let the form repaint and handle input
                        ' while many facts are written. The form can therefore process events in
                        ' the middle of an open element.
                        lblStatus2.Text = "Writing Taxonomy Element : " & strElementP
                        Application.DoEvents()
                        textWriter.WriteAttributeString("id", "TAG" & lnTAG.ToString)
                        ' decimals attribute by data type: monetary and shares use strDecimals,
                        ' percent uses 4, decimal and pure use 2, per-share uses INF. Text types
                        ' get none.
                        Select Case dtTaxonomy.Select("ElementName='" & strElementP & "'")(0)("DataType")
                            Case "xbrli:monetaryItemType", "xbrli:monetaryitemtype"
                                textWriter.WriteAttributeString("decimals", strDecimals)
                            Case "num:percentItemType", "num:percentitemtype"
                                textWriter.WriteAttributeString("decimals", "4")
                            Case "xbrli:decimalItemType", "xbrli:decimalitemtype", "xbrli:pureItemType", "xbrli:pureitemtype"
                                textWriter.WriteAttributeString("decimals", "2")
                            Case "num:perShareItemType", "num:pershareitemtype"
                                textWriter.WriteAttributeString("decimals", "INF")
                            Case "xbrli:sharesItemType", "xbrli:sharesitemtype"
                                textWriter.WriteAttributeString("decimals", strDecimals)
                        End Select

                        ' contextRef is left out only when the period type matched neither
                        ' duration nor instant.
                        If Not strContextRef = "" Then
                            textWriter.WriteAttributeString("contextRef", strContextRef)
                        End If
                        ' unitRef and value by data type: monetary and decimal use INR, per-share
                        ' INRPerShare, percent and pure Pure, shares Shares. The carrying-amount
                        ' arithmetic repeats the one used for the zero test, so the written figure
                        ' equals dblVal1 before any scaling.
                        Select Case dtTaxonomy.Select("ElementName='" & strElementP & "'")(0)("DataType")
                            Case "xbrli:monetaryItemType", "xbrli:monetaryitemtype"
                                textWriter.WriteAttributeString("unitRef", "INR")
                                Select Case strMemberDetails
                                    Case "CarryingAmountMember"
                                        If strMemberNamePPa = "DeprDepreciationTangibleAssets" Or strMemberNamePPa = "DeprImpairmentLossRecognisedInProfitOrLossTangibleAssets" Or strMemberNamePPa = "DeprReversalOfImpairmentLossRecognisedInProfitOrLossTangibleAssets" Then
                                            strValue = 0
                                        Else
                                            strValue = Val(IIf(IsDBNull(dtData.Rows(intR)(strMemberNamePPa)), 0, dtData.Rows(intR)(strMemberNamePPa)))
                                        End If
                                        If strMemberNamePPa = "GrossAdditionsOtherThanThroughBusinessCombinationsTangibleAssets" Or strMemberNamePPa = "GrossAcquisitionsThroughBusinessCombinationsTangibleAssets" Or strMemberNamePPa = "GrossRevaluationIncreaseDecreaseTangibleAssets" Then
                                            strValueParent = 0
                                        ElseIf strMemberNamePPa = "DeprDepreciationTangibleAssets" Or strMemberNamePPa = "DeprImpairmentLossRecognisedInProfitOrLossTangibleAssets" Or strMemberNamePPa = "DeprReversalOfImpairmentLossRecognisedInProfitOrLossTangibleAssets" Then
                                            strValueParent = Val(IIf(IsDBNull(dtData.Rows(intR)(strMemberNamePPa)), 0, dtData.Rows(intR)(strMemberNamePPa)))
                                        Else
                                            strValueParent = Val(IIf(IsDBNull(dtData.Rows(intR)(strMemberNamePPa.Replace("Gross", "Depr"))), 0, dtData.Rows(intR)(strMemberNamePPa.Replace("Gross", "Depr"))))
                                        End If
                                        ' Monetary amounts go through ConvertToActualAmount with
                                        ' strCompanyLevelsOfRounding. strValue and strValueParent
                                        ' are strings, so each number becomes text and is read
                                        ' back by Val before the subtraction.
                                        textWriter.WriteString(ConvertToActualAmount(strCompanyLevelsOfRounding, Val(strValue) - Val(strValueParent)))
                                    Case "GrossCarryingAmountMember"
                                        ' In the gross and accumulated-depreciation families, a
                                        ' negative TangibleAssets balance is written as 0. A
                                        ' closing gross of -20 is passed to ConvertToActualAmount
                                        ' as 0. Negative movements are written as they are.
                                        If strElementP = "TangibleAssets" And Val(IIf(IsDBNull(dtData.Rows(intR)(strMemberNamePPa)), 0, dtData.Rows(intR)(strMemberNamePPa))) < 0 Then
                                            textWriter.WriteString(ConvertToActualAmount(strCompanyLevelsOfRounding, 0))
                                        Else
                                            textWriter.WriteString(ConvertToActualAmount(strCompanyLevelsOfRounding, Val(IIf(IsDBNull(dtData.Rows(intR)(strMemberNamePPa)), 0, dtData.Rows(intR)(strMemberNamePPa)))))
                                        End If
                                    Case "AccumulatedDepreciationAndImpairmentMember"
                                        If strElementP = "TangibleAssets" And Val(IIf(IsDBNull(dtData.Rows(intR)(strMemberNamePPa)), 0, dtData.Rows(intR)(strMemberNamePPa))) < 0 Then
                                            textWriter.WriteString(ConvertToActualAmount(strCompanyLevelsOfRounding, 0))
                                        Else
                                            textWriter.WriteString(ConvertToActualAmount(strCompanyLevelsOfRounding, Val(IIf(IsDBNull(dtData.Rows(intR)(strMemberNamePPa)), 0, dtData.Rows(intR)(strMemberNamePPa)))))
                                        End If
                                End Select
                            Case "xbrli:decimalItemType", "xbrli:decimalitemtype"
                                textWriter.WriteAttributeString("unitRef", "INR")
                                Select Case strMemberDetails
                                    Case "CarryingAmountMember"
                                        If strMemberNamePPa = "DeprDepreciationTangibleAssets" Or strMemberNamePPa = "DeprImpairmentLossRecognisedInProfitOrLossTangibleAssets" Or strMemberNamePPa = "DeprReversalOfImpairmentLossRecognisedInProfitOrLossTangibleAssets" Then
                                            strValue = 0
                                        Else
                                            strValue = Val(IIf(IsDBNull(dtData.Rows(intR)(strMemberNamePPa)), 0, dtData.Rows(intR)(strMemberNamePPa)))
                                        End If
                                        If strMemberNamePPa = "GrossAdditionsOtherThanThroughBusinessCombinationsTangibleAssets" Or strMemberNamePPa = "GrossAcquisitionsThroughBusinessCombinationsTangibleAssets" Or strMemberNamePPa = "GrossRevaluationIncreaseDecreaseTangibleAssets" Then
                                            strValueParent = 0
                                        ElseIf strMemberNamePPa = "DeprDepreciationTangibleAssets" Or strMemberNamePPa = "DeprImpairmentLossRecognisedInProfitOrLossTangibleAssets" Or strMemberNamePPa = "DeprReversalOfImpairmentLossRecognisedInProfitOrLossTangibleAssets" Then
                                            strValueParent = Val(IIf(IsDBNull(dtData.Rows(intR)(strMemberNamePPa)), 0, dtData.Rows(intR)(strMemberNamePPa)))
                                        Else
                                            strValueParent = Val(IIf(IsDBNull(dtData.Rows(intR)(strMemberNamePPa.Replace("Gross", "Depr"))), 0, dtData.Rows(intR)(strMemberNamePPa.Replace("Gross", "Depr"))))
                                        End If
                                        ' Decimal, per-share and shares values skip
                                        ' ConvertToActualAmount and are written as the Double
                                        ' converted implicitly to text.
                                        textWriter.WriteString(Val(strValue) - Val(strValueParent))
                                    Case "GrossCarryingAmountMember"
                                        textWriter.WriteString(Val(IIf(IsDBNull(dtData.Rows(intR)(strMemberNamePPa)), 0, dtData.Rows(intR)(strMemberNamePPa))))
                                    Case "AccumulatedDepreciationAndImpairmentMember"
                                        textWriter.WriteString(Val(IIf(IsDBNull(dtData.Rows(intR)(strMemberNamePPa)), 0, dtData.Rows(intR)(strMemberNamePPa))))
                                End Select
                            Case "num:perShareItemType", "num:pershareitemtype"
                                textWriter.WriteAttributeString("unitRef", "INRPerShare")
                                Select Case strMemberDetails
                                    Case "CarryingAmountMember"
                                        If strMemberNamePPa = "DeprDepreciationTangibleAssets" Or strMemberNamePPa = "DeprImpairmentLossRecognisedInProfitOrLossTangibleAssets" Or strMemberNamePPa = "DeprReversalOfImpairmentLossRecognisedInProfitOrLossTangibleAssets" Then
                                            strValue = 0
                                        Else
                                            strValue = Val(IIf(IsDBNull(dtData.Rows(intR)(strMemberNamePPa)), 0, dtData.Rows(intR)(strMemberNamePPa)))
                                        End If
                                        If strMemberNamePPa = "GrossAdditionsOtherThanThroughBusinessCombinationsTangibleAssets" Or strMemberNamePPa = "GrossAcquisitionsThroughBusinessCombinationsTangibleAssets" Or strMemberNamePPa = "GrossRevaluationIncreaseDecreaseTangibleAssets" Then
                                            strValueParent = 0
                                        ElseIf strMemberNamePPa = "DeprDepreciationTangibleAssets" Or strMemberNamePPa = "DeprImpairmentLossRecognisedInProfitOrLossTangibleAssets" Or strMemberNamePPa = "DeprReversalOfImpairmentLossRecognisedInProfitOrLossTangibleAssets" Then
                                            strValueParent = Val(IIf(IsDBNull(dtData.Rows(intR)(strMemberNamePPa)), 0, dtData.Rows(intR)(strMemberNamePPa)))
                                        Else
                                            strValueParent = Val(IIf(IsDBNull(dtData.Rows(intR)(strMemberNamePPa.Replace("Gross", "Depr"))), 0, dtData.Rows(intR)(strMemberNamePPa.Replace("Gross", "Depr"))))
                                        End If
                                        textWriter.WriteString(Val(strValue) - Val(strValueParent))
                                    Case "GrossCarryingAmountMember"
                                        textWriter.WriteString(Val(IIf(IsDBNull(dtData.Rows(intR)(strMemberNamePPa)), 0, dtData.Rows(intR)(strMemberNamePPa))))
                                    Case "AccumulatedDepreciationAndImpairmentMember"
                                        textWriter.WriteString(Val(IIf(IsDBNull(dtData.Rows(intR)(strMemberNamePPa)), 0, dtData.Rows(intR)(strMemberNamePPa))))
                                End Select
                            Case "num:percentItemType", "num:percentitemtype"
                                textWriter.WriteAttributeString("unitRef", "Pure")
                                Select Case strMemberDetails
                                    Case "CarryingAmountMember"
                                        If strMemberNamePPa = "DeprDepreciationTangibleAssets" Or strMemberNamePPa = "DeprImpairmentLossRecognisedInProfitOrLossTangibleAssets" Or strMemberNamePPa = "DeprReversalOfImpairmentLossRecognisedInProfitOrLossTangibleAssets" Then
                                            strValue = 0
                                        Else
                                            strValue = Val(IIf(IsDBNull(dtData.Rows(intR)(strMemberNamePPa)), 0, dtData.Rows(intR)(strMemberNamePPa)))
                                        End If
                                        If strMemberNamePPa = "GrossAdditionsOtherThanThroughBusinessCombinationsTangibleAssets" Or strMemberNamePPa = "GrossAcquisitionsThroughBusinessCombinationsTangibleAssets" Or strMemberNamePPa = "GrossRevaluationIncreaseDecreaseTangibleAssets" Then
                                            strValueParent = 0
                                        ElseIf strMemberNamePPa = "DeprDepreciationTangibleAssets" Or strMemberNamePPa = "DeprImpairmentLossRecognisedInProfitOrLossTangibleAssets" Or strMemberNamePPa = "DeprReversalOfImpairmentLossRecognisedInProfitOrLossTangibleAssets" Then
                                            strValueParent = Val(IIf(IsDBNull(dtData.Rows(intR)(strMemberNamePPa)), 0, dtData.Rows(intR)(strMemberNamePPa)))
                                        Else
                                            strValueParent = Val(IIf(IsDBNull(dtData.Rows(intR)(strMemberNamePPa.Replace("Gross", "Depr"))), 0, dtData.Rows(intR)(strMemberNamePPa.Replace("Gross", "Depr"))))
                                        End If
                                        ' Percent values are multiplied by 0.01 and written with
                                        ' six decimals, a leading zero, no parentheses and no
                                        ' digit grouping, so 12.5 becomes 0.125000.
                                        textWriter.WriteString(FormatNumber((Val(strValue) - Val(strValueParent)) * 0.01, 6, TriState.True, TriState.False, TriState.False))
                                    Case "GrossCarryingAmountMember"
                                        textWriter.WriteString(FormatNumber(Val(IIf(IsDBNull(dtData.Rows(intR)(strMemberNamePPa)), 0, dtData.Rows(intR)(strMemberNamePPa))) * 0.01, 6, TriState.True, TriState.False, TriState.False))
                                    Case "AccumulatedDepreciationAndImpairmentMember"
                                        textWriter.WriteString(FormatNumber(Val(IIf(IsDBNull(dtData.Rows(intR)(strMemberNamePPa)), 0, dtData.Rows(intR)(strMemberNamePPa))) * 0.01, 6, TriState.True, TriState.False, TriState.False))
                                End Select
                            Case "xbrli:pureItemType", "xbrli:pureitemtype"
                                textWriter.WriteAttributeString("unitRef", "Pure")
                                Select Case strMemberDetails
                                    Case "CarryingAmountMember"
                                        If strMemberNamePPa = "DeprDepreciationTangibleAssets" Or strMemberNamePPa = "DeprImpairmentLossRecognisedInProfitOrLossTangibleAssets" Or strMemberNamePPa = "DeprReversalOfImpairmentLossRecognisedInProfitOrLossTangibleAssets" Then
                                            strValue = 0
                                        Else
                                            strValue = Val(IIf(IsDBNull(dtData.Rows(intR)(strMemberNamePPa)), 0, dtData.Rows(intR)(strMemberNamePPa)))
                                        End If
                                        If strMemberNamePPa = "GrossAdditionsOtherThanThroughBusinessCombinationsTangibleAssets" Or strMemberNamePPa = "GrossAcquisitionsThroughBusinessCombinationsTangibleAssets" Or strMemberNamePPa = "GrossRevaluationIncreaseDecreaseTangibleAssets" Then
                                            strValueParent = 0
                                        ElseIf strMemberNamePPa = "DeprDepreciationTangibleAssets" Or strMemberNamePPa = "DeprImpairmentLossRecognisedInProfitOrLossTangibleAssets" Or strMemberNamePPa = "DeprReversalOfImpairmentLossRecognisedInProfitOrLossTangibleAssets" Then
                                            strValueParent = Val(IIf(IsDBNull(dtData.Rows(intR)(strMemberNamePPa)), 0, dtData.Rows(intR)(strMemberNamePPa)))
                                        Else
                                            strValueParent = Val(IIf(IsDBNull(dtData.Rows(intR)(strMemberNamePPa.Replace("Gross", "Depr"))), 0, dtData.Rows(intR)(strMemberNamePPa.Replace("Gross", "Depr"))))
                                        End If
                                        ' Pure values get the same 0.01 scaling and six-decimal
                                        ' format as percents.
                                        textWriter.WriteString(FormatNumber((Val(strValue) - Val(strValueParent)) * 0.01, 6, TriState.True, TriState.False, TriState.False))
                                    Case "GrossCarryingAmountMember"
                                        textWriter.WriteString(FormatNumber(Val(IIf(IsDBNull(dtData.Rows(intR)(strMemberNamePPa)), 0, dtData.Rows(intR)(strMemberNamePPa))) * 0.01, 6, TriState.True, TriState.False, TriState.False))
                                    Case "AccumulatedDepreciationAndImpairmentMember"
                                        textWriter.WriteString(FormatNumber(Val(IIf(IsDBNull(dtData.Rows(intR)(strMemberNamePPa)), 0, dtData.Rows(intR)(strMemberNamePPa))) * 0.01, 6, TriState.True, TriState.False, TriState.False))
                                End Select
                            Case "xbrli:sharesItemType", "xbrli:sharesitemtype"
                                textWriter.WriteAttributeString("unitRef", "Shares")
                                Select Case strMemberDetails
                                    Case "CarryingAmountMember"
                                        If strMemberNamePPa = "DeprDepreciationTangibleAssets" Or strMemberNamePPa = "DeprImpairmentLossRecognisedInProfitOrLossTangibleAssets" Or strMemberNamePPa = "DeprReversalOfImpairmentLossRecognisedInProfitOrLossTangibleAssets" Then
                                            strValue = 0
                                        Else
                                            strValue = Val(IIf(IsDBNull(dtData.Rows(intR)(strMemberNamePPa)), 0, dtData.Rows(intR)(strMemberNamePPa)))
                                        End If
                                        If strMemberNamePPa = "GrossAdditionsOtherThanThroughBusinessCombinationsTangibleAssets" Or strMemberNamePPa = "GrossAcquisitionsThroughBusinessCombinationsTangibleAssets" Or strMemberNamePPa = "GrossRevaluationIncreaseDecreaseTangibleAssets" Then
                                            strValueParent = 0
                                        ElseIf strMemberNamePPa = "DeprDepreciationTangibleAssets" Or strMemberNamePPa = "DeprImpairmentLossRecognisedInProfitOrLossTangibleAssets" Or strMemberNamePPa = "DeprReversalOfImpairmentLossRecognisedInProfitOrLossTangibleAssets" Then
                                            strValueParent = Val(IIf(IsDBNull(dtData.Rows(intR)(strMemberNamePPa)), 0, dtData.Rows(intR)(strMemberNamePPa)))
                                        Else
                                            strValueParent = Val(IIf(IsDBNull(dtData.Rows(intR)(strMemberNamePPa.Replace("Gross", "Depr"))), 0, dtData.Rows(intR)(strMemberNamePPa.Replace("Gross", "Depr"))))
                                        End If
                                        textWriter.WriteString(Val(strValue) - Val(strValueParent))
                                    Case "GrossCarryingAmountMember"
                                        textWriter.WriteString(Val(IIf(IsDBNull(dtData.Rows(intR)(strMemberNamePPa)), 0, dtData.Rows(intR)(strMemberNamePPa))))
                                    Case "AccumulatedDepreciationAndImpairmentMember"
                                        textWriter.WriteString(Val(IIf(IsDBNull(dtData.Rows(intR)(strMemberNamePPa)), 0, dtData.Rows(intR)(strMemberNamePPa))))
                                End Select
                            ' Text blocks are loaded into rDisclosure: as RTF when the cell starts
                            ' with {\, and as plain text otherwise. Both stored forms can then be
                            ' converted to HTML through its Rtf property.
                            Case "nonnum:textBlockItemType", "nonnum:textblockitemtype"
                                Dim wbAssumption As New WebBrowser
                                If IIf(IsDBNull(dtData.Rows(intR)(strMemberNamePPa)), "", dtData.Rows(intR)(strMemberNamePPa)).ToString.StartsWith("{\") Then
                                    rDisclosure.Rtf = IIf(IsDBNull(dtData.Rows(intR)(strMemberNamePPa)), "", dtData.Rows(intR)(strMemberNamePPa))
                                Else
                                    rDisclosure.Text = IIf(IsDBNull(dtData.Rows(intR)(strMemberNamePPa)), "", dtData.Rows(intR)(strMemberNamePPa))
                                End If


                                ' Blank text leaves the element empty.
                                If Not rDisclosure.Text.Trim = "" Then
                                    ' ConvertToHTML.ConvertToHTMLFile is tried first, with the
                                    ' border and without-Word options taken from the form's check
                                    ' boxes.
                                    Dim str As String = ConvertToHTML.ConvertToHTMLFile(rDisclosure.Rtf.Trim, chkIncludeBorder.Checked, chkWriteDisclosureWithoutMSWord.Checked).Trim
                                    ' If it returns nothing, RTFtoHTML produces the HTML instead.
                                    ' The HTML is saved under Temp in the application folder with
                                    ' lnDisclosure in the file name, loaded into a hidden
                                    ' WebBrowser and read back as DocumentText. lnDisclosure goes
                                    ' up once per file, so each disclosure gets its own file name.
                                    If str = "" Then
                                        Dim rtfP As New RTFtoHTML
                                        rtfP.rtf = rDisclosure.Rtf
                                        File.WriteAllText(Application.StartupPath & "\Temp\TPDisclosureCY" & lnDisclosure.ToString & ".htm", rtfP.html)
                                        wbAssumption.Visible = False
                                        wbAssumption.Navigate(Application.StartupPath & "\Temp\TPDisclosureCY" & lnDisclosure.ToString & ".htm")
                                        ' Navigate loads asynchronously, so events are pumped
                                        ' until ReadyState is Complete before DocumentText is
                                        ' read.
                                        While wbAssumption.ReadyState <> WebBrowserReadyState.Complete
                                            Application.DoEvents()
                                        End While

                                        ' XmlTextWriter.WriteString escapes <, > and &, so the
                                        ' HTML is stored as escaped text inside the element, not
                                        ' as child elements.
                                        textWriter.WriteString(wbAssumption.DocumentText)
                                        lnDisclosure += 1
                                        wbAssumption.Stop()
                                        wbAssumption.Dispose()
                                    Else
                                        ' Otherwise the converted HTML is passed through
                                        ' CleanHtml. If that leaves nothing, the plain text of
                                        ' rDisclosure is written instead.
                                        str = CleanHtml(str, chkIncludeBorder.Checked)
                                        textWriter.WriteString(IIf(String.IsNullOrEmpty(str), rDisclosure.Text, str).ToString)
                                    End If
                                End If
                                wbAssumption.Dispose()
                            ' Any other type is written as trimmed text through
                            ' ReplaceSpecialCharacter, with DBNull treated as an empty string.
                            Case Else
                                textWriter.WriteString(ReplaceSpecialCharacter(CStr(IIf(IsDBNull(dtData.Rows(intR)(strMemberNamePPa)), "", dtData.Rows(intR)(strMemberNamePPa))).Trim))
                        End Select




                        ' Closing the element clears the open flag, so the error handler does not
                        ' close this element a second time.
                        textWriter.WriteEndElement()
                        blnElementOpen = False
                        ' The written fact is recorded with its element, id, context, table and
                        ' company. These rows drive the duplicate check above and the
                        ' previous-year checks in later calls.
                        dtrFields = dtElementTaging.NewRow
                        dtrFields("ElementName") = strElementP
                        dtrFields("TAGName") = "TAG" & lnTAG.ToString
                        dtrFields("ContextRefence") = strContextRef
                        dtrFields("TableName") = strTableName
                        dtrFields("CompanyID") = intCompanyID
                        dtElementTaging.Rows.Add(dtrFields)
                    End If


                Next
            End If
        Next
' Normal exit, and the point the error handler resumes to.
L55:
        Exit Sub
' Error handler: the raw error text is shown first. An open element is then closed so the writer's
' nesting stays valid for later writes, and a second message names the table.
L56:
        MsgBox(Err.Description)
        If blnElementOpen = True Then
            textWriter.WriteEndElement()
        End If
        MsgBox("There is some problem in writing the " & strTableName & vbCrLf & "Error : " & Err.Description, MsgBoxStyle.Information)
        ' Resume clears the error and leaves through L55, so the remaining rows and columns of
        ' this call are not written.
        Resume L55
    End Sub

End Class
