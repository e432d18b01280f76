' Writes the intangible-asset schedule of an XBRL instance document. It reads amounts for one
' company, report type, financial year and year detail from SQL Server, turns each column name
' into a taxonomy element name, and writes at most one fact per row and column through the shared
' XmlTextWriter. Three flags choose the data source: one grand total, totals grouped by
' MemberName, totals grouped by CompanyTotalIntangibleAssetsMember and MemberName, or the raw rows
' of strTableName. The form-level tables are shared with the rest of the form: dtTaxonomy supplies
' prefix, data type, period type and abstract flag, and each written fact is appended to
' dtElementTaging, which later rows and later calls search. Before each fact a context is built
' with CreateContextReferenceCYPY or CreateContextReferenceNew, and the ByRef lnTAG counter
' numbers facts across calls.
Imports System.Xml
Imports System.Data.SqlClient
Imports Word = Microsoft.Office.Interop.Word
Imports System.IO
Imports System.ComponentModel

Partial Public Class frmGenerateInstanceDocument
    Inherits System.Windows.Forms.Form


    'Code based on standard table
    Private Sub WriteScheduleDetailsIntangibleAssetNew(ByVal blnAllMember As Boolean, ByVal blnParentSummation As Boolean, ByVal blnSummation As Boolean, ByVal strTableName As String, ByRef textWriter As XmlTextWriter, ByRef lnTAG As Long, ByVal strDecimals As String, ByVal strStartElement As String, ByVal strYearDetail As String, ByVal strMemberDetails As String, Optional ByVal intRowRef As Integer = 0, Optional ByVal strConitionElement As String = "")
        'strStartElement Indicates the physical name of StartbalanceMember and ending Balance member eg." StartbalanceMember or Endingbalancemember"

        'strMemberDetails Indicates the status of current financial year or previou year - eg: "CurrentYearMember or previousYearMember"
        On Error GoTo Err_Handler
        ' True only between the WriteStartElement and WriteEndElement of one fact, so the error
        ' handler knows whether it must close an element to keep the writer's nesting balanced.
        Dim blnElementOpen As Boolean
        Dim ds As New DataSet 'Dataset for the strTAbleName
        Dim dt As New DataTable 'Datatable for the strTAbleName
        ' Each of the four branches below sets this to the same select as StrSql minus the
        ' YearDetail filter, so its rows span every year detail of the financial year.
        Dim strTotalMemberSql As String 'Query for the Total member data of the strTableName
        Dim ds1 As New DataSet 'Dataset for the total member data of the strTableName
        Dim dt1 As New DataTable 'Datatable for the total member data of the strTableName
        blnElementOpen = False
        ' Clears the progress label; each fact written later puts its element name here.
        lblStatus2.Text = ""
        ' Only a closed or broken connection is replaced. Any other state reuses cnDraleTix as it
        ' is.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            ' A replacement connection is opened here and left open; the adapters below run on it
            ' as it is, and an adapter given an already open connection does not close it.
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        ' Exactly one query pair is chosen, in flag order: blnAllMember wins over
        ' blnParentSummation, which wins over blnSummation. With all three false, the raw rows of
        ' strTableName are read.
        If blnAllMember = True Then
            ' One summed row with MemberName and SubMember both fixed to 'AllMember'. Isnull turns
            ' a null cell into '', and Convert(float,'') yields 0 in SQL Server, so nulls count as
            ' zero. If no row matches, an ungrouped aggregate still returns one row, with null
            ' sums. The notes table named here is read whatever strTableName holds; company id and
            ' report type are joined into the text, while year detail and FY are bound as
            ' parameters.
            StrSql = "Select 'AllMember' as MemberName,'AllMember' as SubMember,  Sum(Convert(float,Isnull([GrossIntangibleAssets-Opening],''))) as 'GrossIntangibleAssets-Opening',  Sum(Convert(float,Isnull(GrossAdditionsThroughInternalDevelopment,''))) as 'GrossAdditionsThroughInternalDevelopment', Sum(Convert(float,Isnull(GrossAdditionsOtherThanThroughBusinessCombinationsIntangibleAssets,''))) as 'GrossAdditionsOtherThanThroughBusinessCombinationsIntangibleAssets', Sum(Convert(float,Isnull(GrossAcquisitionsThroughBusinessCombinationsIntangibleAssets,''))) as 'GrossAcquisitionsThroughBusinessCombinationsIntangibleAssets', Sum(Convert(float,Isnull(GrossAdditionsToIntangibleAssets,''))) as 'GrossAdditionsToIntangibleAssets', Sum(Convert(float,Isnull(GrossRevaluationIncreaseDecreaseIntangibleAssets,''))) as 'GrossRevaluationIncreaseDecreaseIntangibleAssets', Sum(Convert(float,Isnull(GrossDisposalsIntangibleAssetsThroughDemergers,''))) as 'GrossDisposalsIntangibleAssetsThroughDemergers', Sum(Convert(float,Isnull(GrossDisposalsIntangibleAssetsOthers,''))) as 'GrossDisposalsIntangibleAssetsOthers', Sum(Convert(float,Isnull(GrossDisposalsIntangibleAssets,''))) as 'GrossDisposalsIntangibleAssets', Sum(Convert(float,Isnull(GrossRetirementsOfIntangibleAssets,''))) as 'GrossRetirementsOfIntangibleAssets', Sum(Convert(float,Isnull(GrossIncreaseDecreaseThroughNetExchangeDifferencesIntangibleAssets,''))) as 'GrossIncreaseDecreaseThroughNetExchangeDifferencesIntangibleAssets', Sum(Convert(float,Isnull(GrossOtherAdjustmentsIntangibleAssetsOthers,''))) as 'GrossOtherAdjustmentsIntangibleAssetsOthers', Sum(Convert(float,Isnull(GrossOtherAdjustmentsIntangibleAssets,''))) as 'GrossOtherAdjustmentsIntangibleAssets', Sum(Convert(float,Isnull(GrossChangesInIntangibleAssets,''))) as 'GrossChangesInIntangibleAssets', Sum(Convert(float,Isnull([GrossIntangibleAssets-Closing],''))) as 'GrossIntangibleAssets-Closing', Sum(Convert(float,Isnull([AmortIntangibleAssets-Opening],''))) as 'AmortIntangibleAssets-Opening', Sum(Convert(float,Isnull(AmortAmortizationIntangibleAssets,''))) as 'AmortAmortizationIntangibleAssets', Sum(Convert(float,Isnull(AmortImpairmentLossRecognisedInProfitOrLossIntangibleAssets,''))) as 'AmortImpairmentLossRecognisedInProfitOrLossIntangibleAssets', Sum(Convert(float,Isnull(AmortReversalOfImpairmentLossRecognisedInProfitOrLossIntangibleAssets,''))) as 'AmortReversalOfImpairmentLossRecognisedInProfitOrLossIntangibleAssets', Sum(Convert(float,Isnull(AmortRevaluationIncreaseDecreaseIntangibleAssets,''))) as 'AmortRevaluationIncreaseDecreaseIntangibleAssets', Sum(Convert(float,Isnull(AmortDisposalsIntangibleAssetsThroughDemergers,''))) as 'AmortDisposalsIntangibleAssetsThroughDemergers', Sum(Convert(float,Isnull(AmortDisposalsIntangibleAssetsOthers,''))) as 'AmortDisposalsIntangibleAssetsOthers', Sum(Convert(float,Isnull(AmortDisposalsIntangibleAssets,''))) as 'AmortDisposalsIntangibleAssets', Sum(Convert(float,Isnull(AmortRetirementsOfIntangibleAssets,''))) as 'AmortRetirementsOfIntangibleAssets', Sum(Convert(float,Isnull(AmortIncreaseDecreaseThroughNetExchangeDifferencesIntangibleAssets,''))) as 'AmortIncreaseDecreaseThroughNetExchangeDifferencesIntangibleAssets', Sum(Convert(float,Isnull(AmortOtherAdjustmentsIntangibleAssetsOthers,''))) as 'AmortOtherAdjustmentsIntangibleAssetsOthers', Sum(Convert(float,Isnull(AmortOtherAdjustmentsIntangibleAssets,''))) as 'AmortOtherAdjustmentsIntangibleAssets', Sum(Convert(float,Isnull(AmortChangesInIntangibleAssets,''))) as 'AmortChangesInIntangibleAssets', Sum(Convert(float,Isnull([AmortIntangibleAssets-Closing],''))) as 'AmortIntangibleAssets-Closing', Sum(Convert(float,Isnull([NetCarrying-Opening],''))) as 'NetCarrying-Opening', Sum(Convert(float,Isnull([NetCarrying-Closing],''))) as 'NetCarrying-Closing' From [Notes - Intangible assets - DisclosureOfIntangibleAssetsFY12] Where(CompanyID = " & intCompanyID.ToString & ") And ReportType = " & intNatureOfReport.ToString & " And YearDetail = @YearDetail And FY = @FY"
            ' Same totals without the YearDetail filter, so only @FY is bound when this query is
            ' filled.
            strTotalMemberSql = "Select 'AllMember' as MemberName,'AllMember' as SubMember,  Sum(Convert(float,Isnull([GrossIntangibleAssets-Opening],''))) as 'GrossIntangibleAssets-Opening',  Sum(Convert(float,Isnull(GrossAdditionsThroughInternalDevelopment,''))) as 'GrossAdditionsThroughInternalDevelopment', Sum(Convert(float,Isnull(GrossAdditionsOtherThanThroughBusinessCombinationsIntangibleAssets,''))) as 'GrossAdditionsOtherThanThroughBusinessCombinationsIntangibleAssets', Sum(Convert(float,Isnull(GrossAcquisitionsThroughBusinessCombinationsIntangibleAssets,''))) as 'GrossAcquisitionsThroughBusinessCombinationsIntangibleAssets', Sum(Convert(float,Isnull(GrossAdditionsToIntangibleAssets,''))) as 'GrossAdditionsToIntangibleAssets', Sum(Convert(float,Isnull(GrossRevaluationIncreaseDecreaseIntangibleAssets,''))) as 'GrossRevaluationIncreaseDecreaseIntangibleAssets', Sum(Convert(float,Isnull(GrossDisposalsIntangibleAssetsThroughDemergers,''))) as 'GrossDisposalsIntangibleAssetsThroughDemergers', Sum(Convert(float,Isnull(GrossDisposalsIntangibleAssetsOthers,''))) as 'GrossDisposalsIntangibleAssetsOthers', Sum(Convert(float,Isnull(GrossDisposalsIntangibleAssets,''))) as 'GrossDisposalsIntangibleAssets', Sum(Convert(float,Isnull(GrossRetirementsOfIntangibleAssets,''))) as 'GrossRetirementsOfIntangibleAssets', Sum(Convert(float,Isnull(GrossIncreaseDecreaseThroughNetExchangeDifferencesIntangibleAssets,''))) as 'GrossIncreaseDecreaseThroughNetExchangeDifferencesIntangibleAssets', Sum(Convert(float,Isnull(GrossOtherAdjustmentsIntangibleAssetsOthers,''))) as 'GrossOtherAdjustmentsIntangibleAssetsOthers', Sum(Convert(float,Isnull(GrossOtherAdjustmentsIntangibleAssets,''))) as 'GrossOtherAdjustmentsIntangibleAssets', Sum(Convert(float,Isnull(GrossChangesInIntangibleAssets,''))) as 'GrossChangesInIntangibleAssets', Sum(Convert(float,Isnull([GrossIntangibleAssets-Closing],''))) as 'GrossIntangibleAssets-Closing', Sum(Convert(float,Isnull([AmortIntangibleAssets-Opening],''))) as 'AmortIntangibleAssets-Opening', Sum(Convert(float,Isnull(AmortAmortizationIntangibleAssets,''))) as 'AmortAmortizationIntangibleAssets', Sum(Convert(float,Isnull(AmortImpairmentLossRecognisedInProfitOrLossIntangibleAssets,''))) as 'AmortImpairmentLossRecognisedInProfitOrLossIntangibleAssets', Sum(Convert(float,Isnull(AmortReversalOfImpairmentLossRecognisedInProfitOrLossIntangibleAssets,''))) as 'AmortReversalOfImpairmentLossRecognisedInProfitOrLossIntangibleAssets', Sum(Convert(float,Isnull(AmortRevaluationIncreaseDecreaseIntangibleAssets,''))) as 'AmortRevaluationIncreaseDecreaseIntangibleAssets', Sum(Convert(float,Isnull(AmortDisposalsIntangibleAssetsThroughDemergers,''))) as 'AmortDisposalsIntangibleAssetsThroughDemergers', Sum(Convert(float,Isnull(AmortDisposalsIntangibleAssetsOthers,''))) as 'AmortDisposalsIntangibleAssetsOthers', Sum(Convert(float,Isnull(AmortDisposalsIntangibleAssets,''))) as 'AmortDisposalsIntangibleAssets', Sum(Convert(float,Isnull(AmortRetirementsOfIntangibleAssets,''))) as 'AmortRetirementsOfIntangibleAssets', Sum(Convert(float,Isnull(AmortIncreaseDecreaseThroughNetExchangeDifferencesIntangibleAssets,''))) as 'AmortIncreaseDecreaseThroughNetExchangeDifferencesIntangibleAssets', Sum(Convert(float,Isnull(AmortOtherAdjustmentsIntangibleAssetsOthers,''))) as 'AmortOtherAdjustmentsIntangibleAssetsOthers', Sum(Convert(float,Isnull(AmortOtherAdjustmentsIntangibleAssets,''))) as 'AmortOtherAdjustmentsIntangibleAssets', Sum(Convert(float,Isnull(AmortChangesInIntangibleAssets,''))) as 'AmortChangesInIntangibleAssets', Sum(Convert(float,Isnull([AmortIntangibleAssets-Closing],''))) as 'AmortIntangibleAssets-Closing', Sum(Convert(float,Isnull([NetCarrying-Opening],''))) as 'NetCarrying-Opening', Sum(Convert(float,Isnull([NetCarrying-Closing],''))) as 'NetCarrying-Closing' From [Notes - Intangible assets - DisclosureOfIntangibleAssetsFY12] Where(CompanyID = " & intCompanyID.ToString & ") And ReportType = " & intNatureOfReport.ToString & " And FY = @FY"
        ElseIf blnParentSummation = True Then
            ' One row per MemberName. SubMember is the constant
            ' 'CompanyTotalIntangibleAssetsMember', so the sub-member exclusion list further down
            ' never matches in this mode.
            StrSql = "Select 'CompanyTotalIntangibleAssetsMember' as SubMember,MemberName, Sum(Convert(float,Isnull([GrossIntangibleAssets-Opening],''))) as 'GrossIntangibleAssets-Opening',  Sum(Convert(float,Isnull(GrossAdditionsThroughInternalDevelopment,''))) as 'GrossAdditionsThroughInternalDevelopment', Sum(Convert(float,Isnull(GrossAdditionsOtherThanThroughBusinessCombinationsIntangibleAssets,''))) as 'GrossAdditionsOtherThanThroughBusinessCombinationsIntangibleAssets', Sum(Convert(float,Isnull(GrossAcquisitionsThroughBusinessCombinationsIntangibleAssets,''))) as 'GrossAcquisitionsThroughBusinessCombinationsIntangibleAssets', Sum(Convert(float,Isnull(GrossAdditionsToIntangibleAssets,''))) as 'GrossAdditionsToIntangibleAssets', Sum(Convert(float,Isnull(GrossRevaluationIncreaseDecreaseIntangibleAssets,''))) as 'GrossRevaluationIncreaseDecreaseIntangibleAssets', Sum(Convert(float,Isnull(GrossDisposalsIntangibleAssetsThroughDemergers,''))) as 'GrossDisposalsIntangibleAssetsThroughDemergers', Sum(Convert(float,Isnull(GrossDisposalsIntangibleAssetsOthers,''))) as 'GrossDisposalsIntangibleAssetsOthers', Sum(Convert(float,Isnull(GrossDisposalsIntangibleAssets,''))) as 'GrossDisposalsIntangibleAssets', Sum(Convert(float,Isnull(GrossRetirementsOfIntangibleAssets,''))) as 'GrossRetirementsOfIntangibleAssets', Sum(Convert(float,Isnull(GrossIncreaseDecreaseThroughNetExchangeDifferencesIntangibleAssets,''))) as 'GrossIncreaseDecreaseThroughNetExchangeDifferencesIntangibleAssets', Sum(Convert(float,Isnull(GrossOtherAdjustmentsIntangibleAssetsOthers,''))) as 'GrossOtherAdjustmentsIntangibleAssetsOthers', Sum(Convert(float,Isnull(GrossOtherAdjustmentsIntangibleAssets,''))) as 'GrossOtherAdjustmentsIntangibleAssets', Sum(Convert(float,Isnull(GrossChangesInIntangibleAssets,''))) as 'GrossChangesInIntangibleAssets', Sum(Convert(float,Isnull([GrossIntangibleAssets-Closing],''))) as 'GrossIntangibleAssets-Closing', Sum(Convert(float,Isnull([AmortIntangibleAssets-Opening],''))) as 'AmortIntangibleAssets-Opening', Sum(Convert(float,Isnull(AmortAmortizationIntangibleAssets,''))) as 'AmortAmortizationIntangibleAssets', Sum(Convert(float,Isnull(AmortImpairmentLossRecognisedInProfitOrLossIntangibleAssets,''))) as 'AmortImpairmentLossRecognisedInProfitOrLossIntangibleAssets', Sum(Convert(float,Isnull(AmortReversalOfImpairmentLossRecognisedInProfitOrLossIntangibleAssets,''))) as 'AmortReversalOfImpairmentLossRecognisedInProfitOrLossIntangibleAssets', Sum(Convert(float,Isnull(AmortRevaluationIncreaseDecreaseIntangibleAssets,''))) as 'AmortRevaluationIncreaseDecreaseIntangibleAssets', Sum(Convert(float,Isnull(AmortDisposalsIntangibleAssetsThroughDemergers,''))) as 'AmortDisposalsIntangibleAssetsThroughDemergers', Sum(Convert(float,Isnull(AmortDisposalsIntangibleAssetsOthers,''))) as 'AmortDisposalsIntangibleAssetsOthers', Sum(Convert(float,Isnull(AmortDisposalsIntangibleAssets,''))) as 'AmortDisposalsIntangibleAssets', Sum(Convert(float,Isnull(AmortRetirementsOfIntangibleAssets,''))) as 'AmortRetirementsOfIntangibleAssets', Sum(Convert(float,Isnull(AmortIncreaseDecreaseThroughNetExchangeDifferencesIntangibleAssets,''))) as 'AmortIncreaseDecreaseThroughNetExchangeDifferencesIntangibleAssets', Sum(Convert(float,Isnull(AmortOtherAdjustmentsIntangibleAssetsOthers,''))) as 'AmortOtherAdjustmentsIntangibleAssetsOthers', Sum(Convert(float,Isnull(AmortOtherAdjustmentsIntangibleAssets,''))) as 'AmortOtherAdjustmentsIntangibleAssets', Sum(Convert(float,Isnull(AmortChangesInIntangibleAssets,''))) as 'AmortChangesInIntangibleAssets', Sum(Convert(float,Isnull([AmortIntangibleAssets-Closing],''))) as 'AmortIntangibleAssets-Closing', Sum(Convert(float,Isnull([NetCarrying-Opening],''))) as 'NetCarrying-Opening', Sum(Convert(float,Isnull([NetCarrying-Closing],''))) as 'NetCarrying-Closing' From [Notes - Intangible assets - DisclosureOfIntangibleAssetsFY12] Where(CompanyID = " & intCompanyID.ToString & ") And ReportType = " & intNatureOfReport.ToString & " And YearDetail = @YearDetail And FY = @FY Group By MemberName"
            ' Grouped the same way, but across all year details of the financial year.
            strTotalMemberSql = "Select 'CompanyTotalIntangibleAssetsMember' as SubMember,MemberName, Sum(Convert(float,Isnull([GrossIntangibleAssets-Opening],''))) as 'GrossIntangibleAssets-Opening',  Sum(Convert(float,Isnull(GrossAdditionsThroughInternalDevelopment,''))) as 'GrossAdditionsThroughInternalDevelopment', Sum(Convert(float,Isnull(GrossAdditionsOtherThanThroughBusinessCombinationsIntangibleAssets,''))) as 'GrossAdditionsOtherThanThroughBusinessCombinationsIntangibleAssets', Sum(Convert(float,Isnull(GrossAcquisitionsThroughBusinessCombinationsIntangibleAssets,''))) as 'GrossAcquisitionsThroughBusinessCombinationsIntangibleAssets', Sum(Convert(float,Isnull(GrossAdditionsToIntangibleAssets,''))) as 'GrossAdditionsToIntangibleAssets', Sum(Convert(float,Isnull(GrossRevaluationIncreaseDecreaseIntangibleAssets,''))) as 'GrossRevaluationIncreaseDecreaseIntangibleAssets', Sum(Convert(float,Isnull(GrossDisposalsIntangibleAssetsThroughDemergers,''))) as 'GrossDisposalsIntangibleAssetsThroughDemergers', Sum(Convert(float,Isnull(GrossDisposalsIntangibleAssetsOthers,''))) as 'GrossDisposalsIntangibleAssetsOthers', Sum(Convert(float,Isnull(GrossDisposalsIntangibleAssets,''))) as 'GrossDisposalsIntangibleAssets', Sum(Convert(float,Isnull(GrossRetirementsOfIntangibleAssets,''))) as 'GrossRetirementsOfIntangibleAssets', Sum(Convert(float,Isnull(GrossIncreaseDecreaseThroughNetExchangeDifferencesIntangibleAssets,''))) as 'GrossIncreaseDecreaseThroughNetExchangeDifferencesIntangibleAssets', Sum(Convert(float,Isnull(GrossOtherAdjustmentsIntangibleAssetsOthers,''))) as 'GrossOtherAdjustmentsIntangibleAssetsOthers', Sum(Convert(float,Isnull(GrossOtherAdjustmentsIntangibleAssets,''))) as 'GrossOtherAdjustmentsIntangibleAssets', Sum(Convert(float,Isnull(GrossChangesInIntangibleAssets,''))) as 'GrossChangesInIntangibleAssets', Sum(Convert(float,Isnull([GrossIntangibleAssets-Closing],''))) as 'GrossIntangibleAssets-Closing', Sum(Convert(float,Isnull([AmortIntangibleAssets-Opening],''))) as 'AmortIntangibleAssets-Opening', Sum(Convert(float,Isnull(AmortAmortizationIntangibleAssets,''))) as 'AmortAmortizationIntangibleAssets', Sum(Convert(float,Isnull(AmortImpairmentLossRecognisedInProfitOrLossIntangibleAssets,''))) as 'AmortImpairmentLossRecognisedInProfitOrLossIntangibleAssets', Sum(Convert(float,Isnull(AmortReversalOfImpairmentLossRecognisedInProfitOrLossIntangibleAssets,''))) as 'AmortReversalOfImpairmentLossRecognisedInProfitOrLossIntangibleAssets', Sum(Convert(float,Isnull(AmortRevaluationIncreaseDecreaseIntangibleAssets,''))) as 'AmortRevaluationIncreaseDecreaseIntangibleAssets', Sum(Convert(float,Isnull(AmortDisposalsIntangibleAssetsThroughDemergers,''))) as 'AmortDisposalsIntangibleAssetsThroughDemergers', Sum(Convert(float,Isnull(AmortDisposalsIntangibleAssetsOthers,''))) as 'AmortDisposalsIntangibleAssetsOthers', Sum(Convert(float,Isnull(AmortDisposalsIntangibleAssets,''))) as 'AmortDisposalsIntangibleAssets', Sum(Convert(float,Isnull(AmortRetirementsOfIntangibleAssets,''))) as 'AmortRetirementsOfIntangibleAssets', Sum(Convert(float,Isnull(AmortIncreaseDecreaseThroughNetExchangeDifferencesIntangibleAssets,''))) as 'AmortIncreaseDecreaseThroughNetExchangeDifferencesIntangibleAssets', Sum(Convert(float,Isnull(AmortOtherAdjustmentsIntangibleAssetsOthers,''))) as 'AmortOtherAdjustmentsIntangibleAssetsOthers', Sum(Convert(float,Isnull(AmortOtherAdjustmentsIntangibleAssets,''))) as 'AmortOtherAdjustmentsIntangibleAssets', Sum(Convert(float,Isnull(AmortChangesInIntangibleAssets,''))) as 'AmortChangesInIntangibleAssets', Sum(Convert(float,Isnull([AmortIntangibleAssets-Closing],''))) as 'AmortIntangibleAssets-Closing', Sum(Convert(float,Isnull([NetCarrying-Opening],''))) as 'NetCarrying-Opening', Sum(Convert(float,Isnull([NetCarrying-Closing],''))) as 'NetCarrying-Closing' From [Notes - Intangible assets - DisclosureOfIntangibleAssetsFY12] Where(CompanyID = " & intCompanyID.ToString & ") And ReportType = " & intNatureOfReport.ToString & " And FY = @FY Group By MemberName"
        ElseIf blnSummation = True Then
            ' One row per pair of CompanyTotalIntangibleAssetsMember and MemberName. That column
            ' is also returned as SubMember, so it becomes the member on
            ' ClassesOfIntangibleAssetsAxis, and MemberName goes on
            ' SubClassesOfIntangibleAssetsAxis.
            StrSql = "Select CompanyTotalIntangibleAssetsMember,CompanyTotalIntangibleAssetsMember as SubMember,MemberName, Sum(Convert(float,Isnull([GrossIntangibleAssets-Opening],''))) as 'GrossIntangibleAssets-Opening',  Sum(Convert(float,Isnull(GrossAdditionsThroughInternalDevelopment,''))) as 'GrossAdditionsThroughInternalDevelopment', Sum(Convert(float,Isnull(GrossAdditionsOtherThanThroughBusinessCombinationsIntangibleAssets,''))) as 'GrossAdditionsOtherThanThroughBusinessCombinationsIntangibleAssets', Sum(Convert(float,Isnull(GrossAcquisitionsThroughBusinessCombinationsIntangibleAssets,''))) as 'GrossAcquisitionsThroughBusinessCombinationsIntangibleAssets', Sum(Convert(float,Isnull(GrossAdditionsToIntangibleAssets,''))) as 'GrossAdditionsToIntangibleAssets', Sum(Convert(float,Isnull(GrossRevaluationIncreaseDecreaseIntangibleAssets,''))) as 'GrossRevaluationIncreaseDecreaseIntangibleAssets', Sum(Convert(float,Isnull(GrossDisposalsIntangibleAssetsThroughDemergers,''))) as 'GrossDisposalsIntangibleAssetsThroughDemergers', Sum(Convert(float,Isnull(GrossDisposalsIntangibleAssetsOthers,''))) as 'GrossDisposalsIntangibleAssetsOthers', Sum(Convert(float,Isnull(GrossDisposalsIntangibleAssets,''))) as 'GrossDisposalsIntangibleAssets', Sum(Convert(float,Isnull(GrossRetirementsOfIntangibleAssets,''))) as 'GrossRetirementsOfIntangibleAssets', Sum(Convert(float,Isnull(GrossIncreaseDecreaseThroughNetExchangeDifferencesIntangibleAssets,''))) as 'GrossIncreaseDecreaseThroughNetExchangeDifferencesIntangibleAssets', Sum(Convert(float,Isnull(GrossOtherAdjustmentsIntangibleAssetsOthers,''))) as 'GrossOtherAdjustmentsIntangibleAssetsOthers', Sum(Convert(float,Isnull(GrossOtherAdjustmentsIntangibleAssets,''))) as 'GrossOtherAdjustmentsIntangibleAssets', Sum(Convert(float,Isnull(GrossChangesInIntangibleAssets,''))) as 'GrossChangesInIntangibleAssets', Sum(Convert(float,Isnull([GrossIntangibleAssets-Closing],''))) as 'GrossIntangibleAssets-Closing', Sum(Convert(float,Isnull([AmortIntangibleAssets-Opening],''))) as 'AmortIntangibleAssets-Opening', Sum(Convert(float,Isnull(AmortAmortizationIntangibleAssets,''))) as 'AmortAmortizationIntangibleAssets', Sum(Convert(float,Isnull(AmortImpairmentLossRecognisedInProfitOrLossIntangibleAssets,''))) as 'AmortImpairmentLossRecognisedInProfitOrLossIntangibleAssets', Sum(Convert(float,Isnull(AmortReversalOfImpairmentLossRecognisedInProfitOrLossIntangibleAssets,''))) as 'AmortReversalOfImpairmentLossRecognisedInProfitOrLossIntangibleAssets', Sum(Convert(float,Isnull(AmortRevaluationIncreaseDecreaseIntangibleAssets,''))) as 'AmortRevaluationIncreaseDecreaseIntangibleAssets', Sum(Convert(float,Isnull(AmortDisposalsIntangibleAssetsThroughDemergers,''))) as 'AmortDisposalsIntangibleAssetsThroughDemergers', Sum(Convert(float,Isnull(AmortDisposalsIntangibleAssetsOthers,''))) as 'AmortDisposalsIntangibleAssetsOthers', Sum(Convert(float,Isnull(AmortDisposalsIntangibleAssets,''))) as 'AmortDisposalsIntangibleAssets', Sum(Convert(float,Isnull(AmortRetirementsOfIntangibleAssets,''))) as 'AmortRetirementsOfIntangibleAssets', Sum(Convert(float,Isnull(AmortIncreaseDecreaseThroughNetExchangeDifferencesIntangibleAssets,''))) as 'AmortIncreaseDecreaseThroughNetExchangeDifferencesIntangibleAssets', Sum(Convert(float,Isnull(AmortOtherAdjustmentsIntangibleAssetsOthers,''))) as 'AmortOtherAdjustmentsIntangibleAssetsOthers', Sum(Convert(float,Isnull(AmortOtherAdjustmentsIntangibleAssets,''))) as 'AmortOtherAdjustmentsIntangibleAssets', Sum(Convert(float,Isnull(AmortChangesInIntangibleAssets,''))) as 'AmortChangesInIntangibleAssets', Sum(Convert(float,Isnull([AmortIntangibleAssets-Closing],''))) as 'AmortIntangibleAssets-Closing', Sum(Convert(float,Isnull([NetCarrying-Opening],''))) as 'NetCarrying-Opening', Sum(Convert(float,Isnull([NetCarrying-Closing],''))) as 'NetCarrying-Closing' From [Notes - Intangible assets - DisclosureOfIntangibleAssetsFY12] Where(CompanyID = " & intCompanyID.ToString & ") And ReportType = " & intNatureOfReport.ToString & " And YearDetail = @YearDetail And FY = @FY Group By CompanyTotalIntangibleAssetsMember,MemberName"
            strTotalMemberSql = "Select CompanyTotalIntangibleAssetsMember,CompanyTotalIntangibleAssetsMember as SubMember,MemberName, Sum(Convert(float,Isnull([GrossIntangibleAssets-Opening],''))) as 'GrossIntangibleAssets-Opening',  Sum(Convert(float,Isnull(GrossAdditionsThroughInternalDevelopment,''))) as 'GrossAdditionsThroughInternalDevelopment', Sum(Convert(float,Isnull(GrossAdditionsOtherThanThroughBusinessCombinationsIntangibleAssets,''))) as 'GrossAdditionsOtherThanThroughBusinessCombinationsIntangibleAssets', Sum(Convert(float,Isnull(GrossAcquisitionsThroughBusinessCombinationsIntangibleAssets,''))) as 'GrossAcquisitionsThroughBusinessCombinationsIntangibleAssets', Sum(Convert(float,Isnull(GrossAdditionsToIntangibleAssets,''))) as 'GrossAdditionsToIntangibleAssets', Sum(Convert(float,Isnull(GrossRevaluationIncreaseDecreaseIntangibleAssets,''))) as 'GrossRevaluationIncreaseDecreaseIntangibleAssets', Sum(Convert(float,Isnull(GrossDisposalsIntangibleAssetsThroughDemergers,''))) as 'GrossDisposalsIntangibleAssetsThroughDemergers', Sum(Convert(float,Isnull(GrossDisposalsIntangibleAssetsOthers,''))) as 'GrossDisposalsIntangibleAssetsOthers', Sum(Convert(float,Isnull(GrossDisposalsIntangibleAssets,''))) as 'GrossDisposalsIntangibleAssets', Sum(Convert(float,Isnull(GrossRetirementsOfIntangibleAssets,''))) as 'GrossRetirementsOfIntangibleAssets', Sum(Convert(float,Isnull(GrossIncreaseDecreaseThroughNetExchangeDifferencesIntangibleAssets,''))) as 'GrossIncreaseDecreaseThroughNetExchangeDifferencesIntangibleAssets', Sum(Convert(float,Isnull(GrossOtherAdjustmentsIntangibleAssetsOthers,''))) as 'GrossOtherAdjustmentsIntangibleAssetsOthers', Sum(Convert(float,Isnull(GrossOtherAdjustmentsIntangibleAssets,''))) as 'GrossOtherAdjustmentsIntangibleAssets', Sum(Convert(float,Isnull(GrossChangesInIntangibleAssets,''))) as 'GrossChangesInIntangibleAssets', Sum(Convert(float,Isnull([GrossIntangibleAssets-Closing],''))) as 'GrossIntangibleAssets-Closing', Sum(Convert(float,Isnull([AmortIntangibleAssets-Opening],''))) as 'AmortIntangibleAssets-Opening', Sum(Convert(float,Isnull(AmortAmortizationIntangibleAssets,''))) as 'AmortAmortizationIntangibleAssets', Sum(Convert(float,Isnull(AmortImpairmentLossRecognisedInProfitOrLossIntangibleAssets,''))) as 'AmortImpairmentLossRecognisedInProfitOrLossIntangibleAssets', Sum(Convert(float,Isnull(AmortReversalOfImpairmentLossRecognisedInProfitOrLossIntangibleAssets,''))) as 'AmortReversalOfImpairmentLossRecognisedInProfitOrLossIntangibleAssets', Sum(Convert(float,Isnull(AmortRevaluationIncreaseDecreaseIntangibleAssets,''))) as 'AmortRevaluationIncreaseDecreaseIntangibleAssets', Sum(Convert(float,Isnull(AmortDisposalsIntangibleAssetsThroughDemergers,''))) as 'AmortDisposalsIntangibleAssetsThroughDemergers', Sum(Convert(float,Isnull(AmortDisposalsIntangibleAssetsOthers,''))) as 'AmortDisposalsIntangibleAssetsOthers', Sum(Convert(float,Isnull(AmortDisposalsIntangibleAssets,''))) as 'AmortDisposalsIntangibleAssets', Sum(Convert(float,Isnull(AmortRetirementsOfIntangibleAssets,''))) as 'AmortRetirementsOfIntangibleAssets', Sum(Convert(float,Isnull(AmortIncreaseDecreaseThroughNetExchangeDifferencesIntangibleAssets,''))) as 'AmortIncreaseDecreaseThroughNetExchangeDifferencesIntangibleAssets', Sum(Convert(float,Isnull(AmortOtherAdjustmentsIntangibleAssetsOthers,''))) as 'AmortOtherAdjustmentsIntangibleAssetsOthers', Sum(Convert(float,Isnull(AmortOtherAdjustmentsIntangibleAssets,''))) as 'AmortOtherAdjustmentsIntangibleAssets', Sum(Convert(float,Isnull(AmortChangesInIntangibleAssets,''))) as 'AmortChangesInIntangibleAssets', Sum(Convert(float,Isnull([AmortIntangibleAssets-Closing],''))) as 'AmortIntangibleAssets-Closing', Sum(Convert(float,Isnull([NetCarrying-Opening],''))) as 'NetCarrying-Opening', Sum(Convert(float,Isnull([NetCarrying-Closing],''))) as 'NetCarrying-Closing' From [Notes - Intangible assets - DisclosureOfIntangibleAssetsFY12] Where(CompanyID = " & intCompanyID.ToString & ") And ReportType = " & intNatureOfReport.ToString & " And FY = @FY Group By CompanyTotalIntangibleAssetsMember,MemberName"
        Else
            ' Raw rows in ID order from the table named by the caller. Each ] in the name is
            ' doubled so the name stays inside its [ ] quoting; for example a name a]b is written
            ' as [a]]b].
            StrSql = "Select * From [" & Replace(strTableName, "]", "]]") & "] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString & " And YearDetail = @YearDetail Order by ID"
            ' The same rows across every year detail of the financial year.
            strTotalMemberSql = "Select * From [" & Replace(strTableName, "]", "]]") & "] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString & " Order by ID"
        End If
        Dim da As New SqlDataAdapter(StrSql, cnDraleTix)
        ' If() maps a Nothing year detail or FY to an empty string, because a parameter whose
        ' value is Nothing counts as not supplied and the command would fail.
        da.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strYearDetail, ""))
        ' strFY is not a parameter of this method; the same value also builds the previous-year
        ' context ids searched further down.
        da.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        ' The DataSet table is named with the literal text "strTableName", and dt is then fetched
        ' by that same literal, not by the variable's value.
        da.Fill(ds, "strTableName")
        dt = ds.Tables("strTableName")
        ' All four branches assign strTotalMemberSql, so this second fill always runs. It binds
        ' only @FY because the total queries have no @YearDetail.
        If strTotalMemberSql <> "" Then
            Dim da1 As New SqlDataAdapter(strTotalMemberSql, cnDraleTix)
            da1.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
            da1.Fill(ds1, "strTableName")
            dt1 = ds1.Tables("strTableName")
        End If
        ' Built for each fact after its end tag and appended to dtElementTaging.
        Dim drTag As DataRow 'Datarow for the dstElementTaging dataset
        ' Context id written as contextRef and stored with the fact. It stays empty when the
        ' element's period type is neither duration nor instant, and then no contextRef attribute
        ' is written.
        Dim strMemberConRef As String
        Dim strSubMember As String
        Dim strElement As String = ""
        ' Namespace prefix from dtTaxonomy, joined to the element name as prefix:name for the
        ' start tag.
        Dim strElePrefix As String
        ' Per-column decision whether a fact is written. Several later tests can set it and others
        ' can reset it, so the order of those tests decides the outcome.
        Dim blnValueExist As Boolean
        Dim intRow, intCol As Integer
        ' strMemberName/strMember and strParentMember/strParentMemberValue are the axis-name and
        ' member pairs passed to CreateContextReferenceNew. They are reset for each row and
        ' swapped in parent-summation mode.
        Dim strMemberName As String
        Dim strMember As String
        Dim strParentMember As String
        Dim strParentMemberValue As String
        ' Used only for the nonzero test; the amount actually written is recomputed later from the
        ' row.
        Dim dblValue As Double
        strMemberName = "ClassesOfIntangibleAssetsAxis"
        ' Indexing (0) throws when the taxonomy has no ClassesOfIntangibleAssetsAxis row, which
        ' sends control to Err_Handler before anything is written. This prefix is passed to every
        ' CreateContextReferenceNew call.
        Dim strParentMemberPrefix As String = dtTaxonomy.Select("ElementName='ClassesOfIntangibleAssetsAxis'")(0)("Prefix")
        ' An empty prefix only raises a message box naming the table; processing continues with
        ' that empty prefix.
        If strParentMemberPrefix = "" Then
            MsgBox(strTableName)
        End If
        ' Starts as SubClassesOfIntangibleAssetsAxis, the axis paired with MemberName outside
        ' parent-summation mode.
        strParentMember = "SubClassesOfIntangibleAssetsAxis"
        ' The axis that carries strMemberDetails (gross, accumulated amortization or carrying
        ' amount) in the contexts that include it.
        Dim strAxisName As String = "CarryingAmountAccumulatedAmortizationAndImpairmentAndGrossCarryingAmountAxis"
        Dim strMemberConRef1 As String = ""
        ' Each row of dt is one class of intangible asset, or one total in the summation modes,
        ' and yields at most one fact per column.
        For intRow = 0 To dt.Rows.Count - 1
            ' Reset for each row so an id built for the previous row is not carried into this
            ' row's contexts.
            strMemberConRef1 = ""
            ' Rows whose MemberName does not end with "Member" are skipped entirely; the constant
            ' 'AllMember' passes this test.
            If dt.Rows(intRow)("MemberName").EndsWith("Member") Then
                ' In a previous-year pass these checks look for the IntangibleAssets fact already
                ' tagged for the same member. When one is found, the value filter is bypassed, so
                ' this row is written even if its balances are zero or blank. The check finds a
                ' match only if an earlier pass has already recorded that tag.
                If blnAllMember = False Then
                    If blnParentSummation = True Then
                        ' Searched id: "I", the first four characters of strFY, "-Intangible-",
                        ' MemberName, then "-GrossCarryingAmountMember". With strFY starting 2014
                        ' and MemberName GoodwillMember, that is
                        ' I2014-Intangible-GoodwillMember-GrossCarryingAmountMember.
                        If strYearDetail = strPreviousYear And dtElementTaging.Select("ElementName ='IntangibleAssets' And ContextRefence = '" & "I" & Strings.Left(strFY, 4) & "-" & "Intangible" & "-" & dt.Rows(intRow)("MemberName").ToString & "-" & "GrossCarryingAmountMember" & "'").Length > 0 Then
                            GoTo WriteMember
                        End If
                    Else
                        ' Here SubMember comes before MemberName in the searched id. For example,
                        ' SubMember GoodwillMember with MemberName OtherIntangibleAssetsMember
                        ' gives
                        ' I2014-Intangible-GoodwillMember-OtherIntangibleAssetsMember-GrossCarryingAmountMember.
                        If strYearDetail = strPreviousYear And dtElementTaging.Select("ElementName ='IntangibleAssets' And ContextRefence = '" & "I" & Strings.Left(strFY, 4) & "-" & "Intangible" & "-" & dt.Rows(intRow)("SubMember").ToString & "-" & dt.Rows(intRow)("MemberName").ToString & "-" & "GrossCarryingAmountMember" & "'").Length > 0 Then
                            GoTo WriteMember
                        End If
                    End If
                End If
                If blnAllMember = True Then
                    ' In all-member mode the searched id is just "I" plus the first four
                    ' characters of strFY, for example I2014.
                    If strYearDetail = strPreviousYear And dtElementTaging.Select("ElementName ='IntangibleAssets' And ContextRefence = '" & "I" & Strings.Left(strFY, 4) & "'").Length > 0 Then
                        GoTo WriteMember
                    End If
                End If
                ' Value filter. In every mode, a row is skipped only when
                ' GrossIntangibleAssets-Opening is null or empty and none of the six
                ' opening/closing balances (net carrying, gross, amortization) is above zero. A
                ' row with an opening of 0 (not null) and all other values zero is still written,
                ' while a null opening with all zeros is not. An empty Then falls through to
                ' WriteMember.
                If (blnAllMember = False And blnParentSummation = False And blnSummation = False) AndAlso
                    (IIf(IsDBNull(dt.Rows(intRow)("GrossIntangibleAssets-Opening")) = True, "", dt.Rows(intRow)("GrossIntangibleAssets-Opening")).ToString <> "" Or
                    Val(IIf(IsDBNull(dt.Rows(intRow)("NetCarrying-Opening")) = True, 0, dt.Rows(intRow)("NetCarrying-Opening"))) > 0 Or
                    Val(IIf(IsDBNull(dt.Rows(intRow)("NetCarrying-Closing")) = True, 0, dt.Rows(intRow)("NetCarrying-Closing"))) > 0 Or
                    Val(IIf(IsDBNull(dt.Rows(intRow)("GrossIntangibleAssets-Opening")) = True, 0, dt.Rows(intRow)("GrossIntangibleAssets-Opening"))) > 0 Or
                    Val(IIf(IsDBNull(dt.Rows(intRow)("GrossIntangibleAssets-Closing")) = True, 0, dt.Rows(intRow)("GrossIntangibleAssets-Closing"))) > 0 Or
                    Val(IIf(IsDBNull(dt.Rows(intRow)("AmortIntangibleAssets-Opening")) = True, 0, dt.Rows(intRow)("AmortIntangibleAssets-Opening"))) > 0 Or
                    Val(IIf(IsDBNull(dt.Rows(intRow)("AmortIntangibleAssets-Closing")) = True, 0, dt.Rows(intRow)("AmortIntangibleAssets-Closing"))) > 0) Then
                ElseIf (Val(IIf(IsDBNull(dt.Rows(intRow)("NetCarrying-Opening")) = True, 0, dt.Rows(intRow)("NetCarrying-Opening"))) > 0 Or
                    Val(IIf(IsDBNull(dt.Rows(intRow)("NetCarrying-Closing")) = True, 0, dt.Rows(intRow)("NetCarrying-Closing"))) > 0 Or
                    Val(IIf(IsDBNull(dt.Rows(intRow)("GrossIntangibleAssets-Opening")) = True, 0, dt.Rows(intRow)("GrossIntangibleAssets-Opening"))) > 0 Or
                    Val(IIf(IsDBNull(dt.Rows(intRow)("GrossIntangibleAssets-Closing")) = True, 0, dt.Rows(intRow)("GrossIntangibleAssets-Closing"))) > 0 Or
                    Val(IIf(IsDBNull(dt.Rows(intRow)("AmortIntangibleAssets-Opening")) = True, 0, dt.Rows(intRow)("AmortIntangibleAssets-Opening"))) > 0 Or
                    Val(IIf(IsDBNull(dt.Rows(intRow)("AmortIntangibleAssets-Closing")) = True, 0, dt.Rows(intRow)("AmortIntangibleAssets-Closing"))) > 0) OrElse dt.Rows(intRow)("GrossIntangibleAssets-Opening").ToString = "" Then
                    ' Reached with the opening null or empty, or with some balance positive. If no
                    ' balance is positive, the row is dropped. Negative figures do not count as
                    ' positive, so a null opening whose only figure is a closing of -100 is
                    ' dropped too.
                    If Not (Val(IIf(IsDBNull(dt.Rows(intRow)("NetCarrying-Opening")) = True, 0, dt.Rows(intRow)("NetCarrying-Opening"))) > 0 Or
                        Val(IIf(IsDBNull(dt.Rows(intRow)("NetCarrying-Closing")) = True, 0, dt.Rows(intRow)("NetCarrying-Closing"))) > 0 Or
                        Val(IIf(IsDBNull(dt.Rows(intRow)("GrossIntangibleAssets-Opening")) = True, 0, dt.Rows(intRow)("GrossIntangibleAssets-Opening"))) > 0 Or
                        Val(IIf(IsDBNull(dt.Rows(intRow)("GrossIntangibleAssets-Closing")) = True, 0, dt.Rows(intRow)("GrossIntangibleAssets-Closing"))) > 0 Or
                        Val(IIf(IsDBNull(dt.Rows(intRow)("AmortIntangibleAssets-Opening")) = True, 0, dt.Rows(intRow)("AmortIntangibleAssets-Opening"))) > 0 Or
                        Val(IIf(IsDBNull(dt.Rows(intRow)("AmortIntangibleAssets-Closing")) = True, 0, dt.Rows(intRow)("AmortIntangibleAssets-Closing"))) > 0) Then
                        Continue For
                    End If
                End If
' Rows that passed the filter, or were forced by the previous-year check, continue here.
WriteMember:
                ' Axis names are reset for every row because parent-summation mode overwrites
                ' strMemberName and strParentMember below; without this reset the next row would
                ' start from the swapped values.
                strMemberName = "ClassesOfIntangibleAssetsAxis"
                strParentMember = "SubClassesOfIntangibleAssetsAxis"
                strAxisName = "CarryingAmountAccumulatedAmortizationAndImpairmentAndGrossCarryingAmountAxis"
                ' The '*' marker is stripped before SubMember is compared with member names or
                ' used in a context.
                strSubMember = dt.Rows(intRow)("SubMember")
                strSubMember = strSubMember.Replace("*", "").Trim
                ' In all-member mode strMember and strParentMemberValue are not set here. The
                ' all-member context calls below pass strAxisName and strMemberDetails instead, so
                ' they never read these two.
                If blnAllMember = False Then
                    strMember = strSubMember
                    strParentMemberValue = dt.Rows(intRow)("MemberName")
                End If
                ' Parent summation shifts each pair one step. MemberName moves to
                ' SubClassesOfIntangibleAssetsAxis, and the gross/accumulated/carrying axis
                ' becomes the parent pair with strMemberDetails, so ClassesOfIntangibleAssetsAxis
                ' is not used. For GoodwillMember and GrossCarryingAmountMember the pairs become
                ' SubClassesOfIntangibleAssetsAxis=GoodwillMember and
                ' CarryingAmountAccumulatedAmortizationAndImpairmentAndGrossCarryingAmountAxis=GrossCarryingAmountMember.
                If blnParentSummation = True Then
                    'gets the subcomponent axis
                    strMemberName = strParentMember
                    ' strParentMemberValue still holds MemberName at this point, so this copy must
                    ' happen before that variable is overwritten two lines down.
                    strMember = strParentMemberValue
                    strParentMember = strAxisName
                    ' The gross, accumulated or carrying choice becomes the parent member, so
                    ' gross and accumulated totals differ only in this pair.
                    strParentMemberValue = strMemberDetails
                End If
                ' When a condition column is named, the row is used only if that column is neither
                ' null nor empty. With no name given, every row passes.
                If strConitionElement = "" OrElse IIf(IsDBNull(dt.Rows(intRow)(strConitionElement)) = True, "", dt.Rows(intRow)(strConitionElement)) <> "" Then
                    ' In the two summation modes, totals for ComputerSoftwareMember,
                    ' MastheadsAndPublishingTitlesMember and MiningRightsMember are not written.
                    ' In parent summation SubMember is always the company-total constant, so this
                    ' test only has an effect in summation mode.
                    If Not (((blnSummation Or blnParentSummation) And strSubMember = "ComputerSoftwareMember") OrElse ((blnSummation Or blnParentSummation) And strSubMember = "MastheadsAndPublishingTitlesMember") OrElse ((blnSummation Or blnParentSummation) And strSubMember = "MiningRightsMember")) Then
                        ' Each column is a candidate fact; every jump to EndLine abandons only the
                        ' current column.
                        For intCol = 0 To dt.Columns.Count - 1
                            ' Reset for each column so a flag or element name from the previous
                            ' column cannot carry over.
                            blnValueExist = False
                            strElement = ""
                            Dim strTmpColRef As String
                            strTmpColRef = dt.Columns(intCol).ColumnName
                            strTmpColRef = strTmpColRef.Replace("*", "").Trim
                            ' Decides which columns belong to which member. The carrying amount
                            ' keeps every Gross column but only the three Amort change columns
                            ' listed, the gross amount drops every Amort column, and accumulated
                            ' amortization drops every Gross column. Columns with neither prefix
                            ' stay in every case and are left to the taxonomy lookup further on.
                            ' Any other strMemberDetails value filters nothing here.
                            Select Case strMemberDetails
                                Case "CarryingAmountMember"
                                    If strTmpColRef.StartsWith("Amort") = True Then
                                        'Amortization should be just change account not included in final carrying amout
                                        If Not (strTmpColRef = "AmortAmortizationIntangibleAssets" Or strTmpColRef = "AmortImpairmentLossRecognisedInProfitOrLossIntangibleAssets" Or strTmpColRef = "AmortReversalOfImpairmentLossRecognisedInProfitOrLossIntangibleAssets") Then
                                            GoTo EndLine
                                        End If
                                    End If
                                Case "GrossCarryingAmountMember"
                                    If strTmpColRef.StartsWith("Amort") = True Then
                                        GoTo EndLine
                                    End If
                                Case "AccumulatedAmortizationAndImpairmentMember"
                                    If strTmpColRef.StartsWith("Gross") = True Then
                                        GoTo EndLine
                                    End If
                            End Select

                            ' In a previous-year pass, the closing instant would duplicate the
                            ' current year's opening instant. With year details ending 2014 and
                            ' 2013, the current opening uses 2014 - 1 = 2013, the same year this
                            ' closing would use.
                            If strTmpColRef.EndsWith("-Closing") = True And strYearDetail = strPreviousYear Then
                                'Closing will be taken as opening
                            Else
                                ' The suffix lengths cut off are 8 for "-Opening" and "-Closing",
                                ' 16 for "-Brought Forward" and 25 for "-Carried to Balance
                                ' Sheet". For example, GrossIntangibleAssets-Closing becomes
                                ' GrossIntangibleAssets.
                                If strTmpColRef.EndsWith("-Opening") = True Then
                                    strElement = strTmpColRef.Substring(0, strTmpColRef.Length - 8)
                                ElseIf strTmpColRef.EndsWith("-Closing") = True Then
                                    strElement = strTmpColRef.Substring(0, strTmpColRef.Length - 8)
                                ElseIf strTmpColRef.EndsWith("-Brought Forward") = True Then
                                    strElement = strTmpColRef.Substring(0, strTmpColRef.Length - 16)
                                ElseIf strTmpColRef.EndsWith("-Carried to Balance Sheet") = True Then
                                    strElement = strTmpColRef.Substring(0, strTmpColRef.Length - 25)
                                Else
                                    ' Names without one of these suffixes are used whole.
                                    strElement = strTmpColRef
                                End If
                                ' Replace removes every "Gross" in the name, not only the prefix;
                                ' GrossIntangibleAssets becomes IntangibleAssets.
                                If strElement.StartsWith("Gross") = True Then
                                    strElement = strElement.Replace("Gross", "")
                                End If
                                ' Substring(5) drops only the leading "Amort", so
                                ' AmortAmortizationIntangibleAssets becomes
                                ' AmortizationIntangibleAssets; a Replace would also strip the
                                ' Amort inside Amortization. Gross and Amort columns therefore map
                                ' to the same element, such as IntangibleAssets, and the member on
                                ' the carrying-amount axis tells them apart.
                                If strElement.StartsWith("Amort") = True Then
                                    strElement = strElement.Substring(5)
                                End If

                                ' In the current year of a first filing, opening columns are not
                                ' written at all; the empty Then skips the whole element block for
                                ' them.
                                If strTmpColRef.EndsWith("-Opening") = True And strYearDetail = strFY And chkFirstYearOfFiling.Checked = True Then
                                Else
                                    ' A column whose derived name has no taxonomy row is dropped
                                    ' here, which also keeps out columns that are not amounts
                                    ' unless their name matches an element.
                                    If dtTaxonomy.Select("ElementName ='" & strElement & "'").Length = 0 Then
                                        GoTo EndLine
                                    End If
                                    ' The row count was checked just above, so the (0) lookup here
                                    ' has a row to read.
                                    strElePrefix = dtTaxonomy.Select("ElementName='" & strElement & "'")(0)("Prefix")

                                    'Added for the code error
                                    If strElePrefix = "" Then
                                        ' As with the axis prefix, an empty element prefix only
                                        ' shows a message; processing continues with that empty
                                        ' prefix.
                                        MsgBox(strElement)
                                    End If

                                    ' Abstract taxonomy elements never produce a fact; the
                                    ' comparison with "true" ignores case.
                                    If dtTaxonomy.Select("ElementName='" & strElement & "'")(0)("Abstract").ToString.ToLower <> "true" Then
                                        ' An element listed in dtMandatory is marked present
                                        ' whatever its value, which skips the value test below.
                                        ' Later rules can still switch it off, as happens for
                                        ' NatureOfOtherIntangibleAssets.
                                        If dtMandatory.Select("ElementName='" & strElement & "'").Length > 0 Then
                                            blnValueExist = True
                                        End If
                                        ' dblCurrent and dblPrevious repeat the carrying-amount
                                        ' arithmetic used when the value is written, so the
                                        ' nonzero test here and the written figure agree.
                                        Dim dblCurrent As Double
                                        Dim dblPrevious As Double
                                        If blnValueExist = False Then
                                            ' Numeric data types are tested by amount. Every other
                                            ' type counts as present, except
                                            ' NatureOfOtherIntangibleAssets, which needs text. The
                                            ' lowercase spellings let either casing of a type name
                                            ' match.
                                            Select Case dtTaxonomy.Select("ElementName='" & strElement & "'")(0)("DataType")
                                                Case "xbrli:monetaryItemType", "xbrli:monetaryitemtype", "num:perShareItemType", "num:pershareitemtype", "xbrli:sharesItemType", "xbrli:sharesitemtype", "num:percentItemType", "num:percentitemtype", "xbrli:decimalItemType", "xbrli:decimalitemtype", "pure"
                                                    Select Case strMemberDetails 'Amount to be take as value only if required column for clculation
                                                        ' The carrying amount is the gross figure minus its
                                                        ' matching Amort column.
                                                        ' GrossIntangibleAssets-Closing 1000 with
                                                        ' AmortIntangibleAssets-Closing 300 gives 700;
                                                        ' AmortAmortizationIntangibleAssets 50 gives 0 - 50
                                                        ' = -50; GrossAdditionsToIntangibleAssets 200 gives
                                                        ' 200 - 0 = 200.
                                                        Case "CarryingAmountMember"
                                                            If strTmpColRef = "AmortAmortizationIntangibleAssets" Or strTmpColRef = "AmortImpairmentLossRecognisedInProfitOrLossIntangibleAssets" Or strTmpColRef = "AmortReversalOfImpairmentLossRecognisedInProfitOrLossIntangibleAssets" Then
                                                                dblCurrent = 0
                                                            Else
                                                                'Amortization and imrpairments and disposal are computed with signs
                                                                dblCurrent = Val(IIf(IsDBNull(dt.Rows(intRow)(strTmpColRef)) = True, 0, dt.Rows(intRow)(strTmpColRef)))
                                                            End If
                                                            ' The four addition columns have no Amort
                                                            ' counterpart in the summed queries above, so their
                                                            ' deduction is set to 0 rather than looked up.
                                                            ' Reading a column name that dt lacks would throw
                                                            ' and end the whole method in Err_Handler.
                                                            If strTmpColRef = "GrossAdditionsThroughInternalDevelopment" Or strTmpColRef = "GrossAdditionsOtherThanThroughBusinessCombinationsIntangibleAssets" Or strTmpColRef = "GrossAcquisitionsThroughBusinessCombinationsIntangibleAssets" Or strTmpColRef = "GrossAdditionsToIntangibleAssets" Then
                                                                dblPrevious = 0
                                                            ElseIf strTmpColRef = "AmortAmortizationIntangibleAssets" Or strTmpColRef = "AmortImpairmentLossRecognisedInProfitOrLossIntangibleAssets" Or strTmpColRef = "AmortReversalOfImpairmentLossRecognisedInProfitOrLossIntangibleAssets" Then
                                                                dblPrevious = Val(IIf(IsDBNull(dt.Rows(intRow)(strTmpColRef)) = True, 0, dt.Rows(intRow)(strTmpColRef)))
                                                            Else
                                                                ' Any other column reads its Amort twin; for
                                                                ' example, GrossDisposalsIntangibleAssets has
                                                                ' AmortDisposalsIntangibleAssets deducted. A column
                                                                ' without "Gross" in its name reads itself twice, so
                                                                ' its value here is always 0.
                                                                dblPrevious = Val(IIf(IsDBNull(dt.Rows(intRow)(strTmpColRef.Replace("Gross", "Amort"))) = True, 0, dt.Rows(intRow)(strTmpColRef.Replace("Gross", "Amort"))))
                                                            End If
                                                            dblValue = dblCurrent - dblPrevious
                                                        Case "GrossCarryingAmountMember"
                                                            ' Gross and accumulated members use the column's own
                                                            ' figure with no deduction.
                                                            dblValue = Val(IIf(IsDBNull(dt.Rows(intRow)(strTmpColRef)) = True, 0, dt.Rows(intRow)(strTmpColRef)))
                                                        Case "AccumulatedAmortizationAndImpairmentMember"
                                                            dblValue = Val(IIf(IsDBNull(dt.Rows(intRow)(strTmpColRef)) = True, 0, dt.Rows(intRow)(strTmpColRef)))
                                                    End Select
                                                    ' The test uses the rounded amount, so 0.4 counts as
                                                    ' zero and 0.6 as present. Negative amounts such as
                                                    ' -50 count as present.
                                                    If Math.Round(dblValue) <> 0 Then
                                                        blnValueExist = True
                                                    End If
                                                Case Else
                                                    If strElement = "NatureOfOtherIntangibleAssets" Then
                                                        ' The text element counts as present only when its
                                                        ' cell is neither null nor empty.
                                                        If IIf(IsDBNull(dt.Rows(intRow)(strTmpColRef)) = True, "", dt.Rows(intRow)(strTmpColRef)) <> "" Then
                                                            blnValueExist = True
                                                        End If
                                                    Else
                                                        ' Every other non-numeric element counts as present.
                                                        blnValueExist = True
                                                    End If
                                            End Select
                                        End If
                                        'Make the element tagging
                                        Select Case strElement
                                            ' These change and balance elements are written
                                            ' whenever their column survives the filters above,
                                            ' even when the amount is zero; this overrides the
                                            ' nonzero test.
                                            Case "IntangibleAssets", "AdditionsThroughInternalDevelopment", "AdditionsOtherThanThroughBusinessCombinationsIntangibleAssets", "AcquisitionsThroughBusinessCombinationsIntangibleAssets", "AdditionsToIntangibleAssets", "AmortizationIntangibleAssets", "ImpairmentLossRecognisedInProfitOrLossIntangibleAssets", "ReversalOfImpairmentLossRecognisedInProfitOrLossIntangibleAssets", "DisposalsIntangibleAssetsThroughDemergers", "DisposalsIntangibleAssetsOthers", "DisposalsIntangibleAssets", "OtherAdjustmentsIntangibleAssetsOthers", "OtherAdjustmentsIntangibleAssets", "ChangesInIntangibleAssets"
                                                blnValueExist = True
                                            ' Exchange differences and revaluation are forced on
                                            ' for gross and carrying amounts, but left to the
                                            ' value test for accumulated amortization.
                                            Case "IncreaseDecreaseThroughNetExchangeDifferencesIntangibleAssets", "RevaluationIncreaseDecreaseIntangibleAssets"
                                                If strMemberDetails <> "AccumulatedAmortizationAndImpairmentMember" Then
                                                    blnValueExist = True
                                                End If
                                        End Select
                                        ' For each listed class member,
                                        ' AmortizationIntangibleAssets is also forced on here.
                                        Select Case strSubMember
                                            Case "GoodwillMember", "BrandsAndTradeMarksMember", "ComputerSoftwareMember", "MastheadsAndPublishingTitlesMember", "MiningRightsMember", "CopyrightsPatentsAndOtherOperatingRightsMember", "RecipesFormulaeModelsDesignsAndPrototypesMember", "LicensesAndFranchiseMember", "OtherIntangibleAssetsMember"
                                                If strElement = "AmortizationIntangibleAssets" Then
                                                    blnValueExist = True
                                                End If
                                            Case "KnowhowMember", "CommercialContractualRightsMember", "OtherIntangibleAssetsOthersMember"
                                                If strElement = "AmortizationIntangibleAssets" Then
                                                    blnValueExist = True
                                                End If
                                        End Select
                                        ' For OtherIntangibleAssetsOthersMember, this element is
                                        ' written when its column has text or dtMandatory already
                                        ' marked it, and never in the summation modes. For every
                                        ' other member it is switched off, even if dtMandatory
                                        ' listed it.
                                        If strElement = "NatureOfOtherIntangibleAssets" Then
                                            'It should be blank it strmemberNme is not "othersmember"
                                            If strSubMember = "OtherIntangibleAssetsOthersMember" Then
                                                If IIf(IsDBNull(dt.Rows(intRow)(strTmpColRef)) = True, "", dt.Rows(intRow)(strTmpColRef)) <> "" Then
                                                    blnValueExist = True
                                                End If
                                                If blnSummation = True Or blnParentSummation = True Then
                                                    blnValueExist = False
                                                End If
                                            Else
                                                blnValueExist = False
                                            End If
                                        End If
                                        ' In the all-member and parent-summation totals, these
                                        ' three elements are forced on regardless of amount.
                                        If (blnParentSummation = True Or blnAllMember = True) Then
                                            If strElement = "AmortizationIntangibleAssets" OrElse strElement = "AdditionsOtherThanThroughBusinessCombinationsIntangibleAssets" OrElse strElement = "ChangesInIntangibleAssets" Then
                                                blnValueExist = True
                                            End If
                                        End If

                                        ' Context choice: duration elements use "D" plus the last
                                        ' four characters of strYearDetail. Instant elements use
                                        ' "I" plus that year, or that year minus one for opening
                                        ' and brought-forward columns. The carrying amount never
                                        ' puts strMemberDetails on strAxisName in any of these
                                        ' calls; gross and accumulated members do.
                                        If blnValueExist = True Then

                                            ' Cleared so that a column whose period type is
                                            ' neither duration nor instant gets no contextRef,
                                            ' instead of the previous column's id.
                                            strMemberConRef = ""
                                            If dtTaxonomy.Select("ElementName='" & strElement & "'")(0)("PeriodType") = "duration" Then
                                                'Pick all data for the column
                                                If blnAllMember = True Then
                                                    ' In all-member mode the carrying amount uses the
                                                    ' plain period context with no dimensions. Other
                                                    ' members get a context whose only pair is
                                                    ' strAxisName with strMemberDetails.
                                                    If strMemberDetails = "CarryingAmountMember" Then
                                                        CreateContextReferenceCYPY("D", Strings.Right(strYearDetail, 4), textWriter)
                                                        ' For a year detail ending 2014 this id is D2014,
                                                        ' matching the arguments passed to
                                                        ' CreateContextReferenceCYPY.
                                                        strMemberConRef = "D" & Strings.Right(strYearDetail, 4)
                                                    Else
                                                        ' The id used as contextRef is the prefix plus
                                                        ' whatever strMemberConRef1 holds after the call.
                                                        ' strMemberConRef1 was cleared at the start of the
                                                        ' row.
                                                        CreateContextReferenceNew("D", Strings.Right(strYearDetail, 4), strTableName, strMemberConRef1, textWriter, strMemberDetails, strParentMemberPrefix, strAxisName, strMemberDetails, "", "", "", "", "", "", False, "Intangible")
                                                        strMemberConRef = "D" & Strings.Right(strYearDetail, 4) & "-" & strMemberConRef1
                                                    End If
                                                ElseIf blnSummation = True And strMemberDetails = "CarryingAmountMember" Then
                                                    ' Summation carrying amount:
                                                    ' ClassesOfIntangibleAssetsAxis with SubMember and
                                                    ' SubClassesOfIntangibleAssetsAxis with MemberName,
                                                    ' without the gross/accumulated axis.
                                                    CreateContextReferenceNew("D", Strings.Right(strYearDetail, 4), strTableName, strMemberConRef1, textWriter, strMemberDetails, strParentMemberPrefix, strMemberName, strMember, strParentMember, strParentMemberValue, "", "", "", "", False, "Intangible")
                                                    strMemberConRef = "D" & Strings.Right(strYearDetail, 4) & "-" & strMemberConRef1
                                                ElseIf blnParentSummation = True And strMemberDetails = "CarryingAmountMember" Then
                                                    ' Parent-summation carrying amount: only
                                                    ' SubClassesOfIntangibleAssetsAxis with MemberName.
                                                    CreateContextReferenceNew("D", Strings.Right(strYearDetail, 4), strTableName, strMemberConRef1, textWriter, strMemberDetails, strParentMemberPrefix, strMemberName, strMember, "", "", "", "", "", "", False, "Intangible")
                                                    strMemberConRef = "D" & Strings.Right(strYearDetail, 4) & "-" & strMemberConRef1
                                                ElseIf blnParentSummation = True Then
                                                    ' Parent summation for gross or accumulated:
                                                    ' SubClassesOfIntangibleAssetsAxis with MemberName,
                                                    ' plus strAxisName with strMemberDetails, both
                                                    ' through the pairs swapped at WriteMember.
                                                    CreateContextReferenceNew("D", Strings.Right(strYearDetail, 4), strTableName, strMemberConRef1, textWriter, strMemberDetails, strParentMemberPrefix, strMemberName, strMember, strParentMember, strParentMemberValue, "", "", "", "", False, "Intangible")
                                                    strMemberConRef = "D" & Strings.Right(strYearDetail, 4) & "-" & strMemberConRef1
                                                ElseIf strMemberDetails = "CarryingAmountMember" Then
                                                    ' Raw-row carrying amount:
                                                    ' ClassesOfIntangibleAssetsAxis with SubMember and
                                                    ' SubClassesOfIntangibleAssetsAxis with MemberName.
                                                    CreateContextReferenceNew("D", Strings.Right(strYearDetail, 4), strTableName, strMemberConRef1, textWriter, strMemberDetails, strParentMemberPrefix, strMemberName, strMember, strParentMember, strParentMemberValue, "", "", "", "", False, "Intangible")
                                                    strMemberConRef = "D" & Strings.Right(strYearDetail, 4) & "-" & strMemberConRef1
                                                Else
                                                    ' Raw rows and summation totals for gross or
                                                    ' accumulated add strAxisName with strMemberDetails
                                                    ' as a third pair.
                                                    CreateContextReferenceNew("D", Strings.Right(strYearDetail, 4), strTableName, strMemberConRef1, textWriter, strMemberDetails, strParentMemberPrefix, strMemberName, strMember, strParentMember, strParentMemberValue, strAxisName, strMemberDetails, "", "", False, "Intangible")
                                                    strMemberConRef = "D" & Strings.Right(strYearDetail, 4) & "-" & strMemberConRef1
                                                End If
                                            ElseIf dtTaxonomy.Select("ElementName='" & strElement & "'")(0)("PeriodType") = "instant" Then
                                                ' Opening and brought-forward balances sit at the
                                                ' end of the previous period. A year detail ending
                                                ' 2014 gives "2014" - 1 = 2013 and an id starting
                                                ' I2013.
                                                If strTmpColRef.EndsWith("-Opening") = True Or strTmpColRef.EndsWith("-Brought Forward") = True Then
                                                    'Pick all data for the column
                                                    If blnAllMember = True Then
                                                        ' These six branches repeat the dimension choice
                                                        ' made for duration elements, with the earlier
                                                        ' instant year.
                                                        If strMemberDetails = "CarryingAmountMember" Then
                                                            CreateContextReferenceCYPY("I", Val(Strings.Right(strYearDetail, 4) - 1).ToString, textWriter)
                                                            strMemberConRef = "I" & Val(Strings.Right(strYearDetail, 4) - 1).ToString
                                                        Else
                                                            CreateContextReferenceNew("I", Val(Strings.Right(strYearDetail, 4) - 1).ToString, strTableName, strMemberConRef1, textWriter, strMemberDetails, strParentMemberPrefix, strAxisName, strMemberDetails, "", "", "", "", "", "", False, "Intangible")
                                                            strMemberConRef = "I" & Val(Strings.Right(strYearDetail, 4) - 1).ToString & "-" & strMemberConRef1
                                                        End If
                                                    ElseIf blnSummation = True And strMemberDetails = "CarryingAmountMember" Then
                                                        CreateContextReferenceNew("I", Val(Strings.Right(strYearDetail, 4) - 1).ToString, strTableName, strMemberConRef1, textWriter, strMemberDetails, strParentMemberPrefix, strMemberName, strMember, strParentMember, strParentMemberValue, "", "", "", "", False, "Intangible")
                                                        strMemberConRef = "I" & Val(Strings.Right(strYearDetail, 4) - 1).ToString & "-" & strMemberConRef1
                                                    ElseIf blnParentSummation = True And strMemberDetails = "CarryingAmountMember" Then
                                                        CreateContextReferenceNew("I", Val(Strings.Right(strYearDetail, 4) - 1).ToString, strTableName, strMemberConRef1, textWriter, strMemberDetails, strParentMemberPrefix, strMemberName, strMember, "", "", "", "", "", "", False, "Intangible")
                                                        strMemberConRef = "I" & Val(Strings.Right(strYearDetail, 4) - 1).ToString & "-" & strMemberConRef1
                                                    ElseIf blnParentSummation = True Then
                                                        CreateContextReferenceNew("I", Val(Strings.Right(strYearDetail, 4) - 1).ToString, strTableName, strMemberConRef1, textWriter, strMemberDetails, strParentMemberPrefix, strMemberName, strMember, strParentMember, strParentMemberValue, "", "", "", "", False, "Intangible")
                                                        strMemberConRef = "I" & Val(Strings.Right(strYearDetail, 4) - 1).ToString & "-" & strMemberConRef1
                                                    ElseIf strMemberDetails = "CarryingAmountMember" Then
                                                        CreateContextReferenceNew("I", Val(Strings.Right(strYearDetail, 4) - 1).ToString, strTableName, strMemberConRef1, textWriter, strMemberDetails, strParentMemberPrefix, strMemberName, strMember, strParentMember, strParentMemberValue, "", "", "", "", False, "Intangible")
                                                        strMemberConRef = "I" & Val(Strings.Right(strYearDetail, 4) - 1).ToString & "-" & strMemberConRef1
                                                    Else
                                                        CreateContextReferenceNew("I", Val(Strings.Right(strYearDetail, 4) - 1).ToString, strTableName, strMemberConRef1, textWriter, strMemberDetails, strParentMemberPrefix, strMemberName, strMember, strParentMember, strParentMemberValue, strAxisName, strMemberDetails, "", "", False, "Intangible")
                                                        strMemberConRef = "I" & Val(Strings.Right(strYearDetail, 4) - 1).ToString & "-" & strMemberConRef1
                                                    End If
                                                Else
                                                    ' Closing and all other instant columns use the year
                                                    ' itself; for example, 2014 gives an id starting
                                                    ' I2014.
                                                    If blnAllMember = True Then
                                                        If strMemberDetails = "CarryingAmountMember" Then
                                                            CreateContextReferenceCYPY("I", Strings.Right(strYearDetail, 4), textWriter)
                                                            strMemberConRef = "I" & Strings.Right(strYearDetail, 4)
                                                        Else
                                                            CreateContextReferenceNew("I", Strings.Right(strYearDetail, 4), strTableName, strMemberConRef1, textWriter, strMemberDetails, strParentMemberPrefix, strAxisName, strMemberDetails, "", "", "", "", "", "", False, "Intangible")
                                                            strMemberConRef = "I" & Strings.Right(strYearDetail, 4) & "-" & strMemberConRef1
                                                        End If
                                                    ElseIf blnSummation = True And strMemberDetails = "CarryingAmountMember" Then
                                                        CreateContextReferenceNew("I", Strings.Right(strYearDetail, 4), strTableName, strMemberConRef1, textWriter, strMemberDetails, strParentMemberPrefix, strMemberName, strMember, strParentMember, strParentMemberValue, "", "", "", "", False, "Intangible")
                                                        strMemberConRef = "I" & Strings.Right(strYearDetail, 4) & "-" & strMemberConRef1
                                                    ElseIf blnParentSummation = True And strMemberDetails = "CarryingAmountMember" Then
                                                        CreateContextReferenceNew("I", Strings.Right(strYearDetail, 4), strTableName, strMemberConRef1, textWriter, strMemberDetails, strParentMemberPrefix, strMemberName, strMember, "", "", "", "", "", "", False, "Intangible")
                                                        strMemberConRef = "I" & Strings.Right(strYearDetail, 4) & "-" & strMemberConRef1
                                                    ElseIf blnParentSummation = True Then
                                                        CreateContextReferenceNew("I", Strings.Right(strYearDetail, 4), strTableName, strMemberConRef1, textWriter, strMemberDetails, strParentMemberPrefix, strMemberName, strMember, strParentMember, strParentMemberValue, "", "", "", "", False, "Intangible")
                                                        strMemberConRef = "I" & Strings.Right(strYearDetail, 4) & "-" & strMemberConRef1
                                                    ElseIf strMemberDetails = "CarryingAmountMember" Then
                                                        CreateContextReferenceNew("I", Strings.Right(strYearDetail, 4), strTableName, strMemberConRef1, textWriter, strMemberDetails, strParentMemberPrefix, strMemberName, strMember, strParentMember, strParentMemberValue, "", "", "", "", False, "Intangible")
                                                        strMemberConRef = "I" & Strings.Right(strYearDetail, 4) & "-" & strMemberConRef1
                                                    Else
                                                        CreateContextReferenceNew("I", Strings.Right(strYearDetail, 4), strTableName, strMemberConRef1, textWriter, strMemberDetails, strParentMemberPrefix, strMemberName, strMember, strParentMember, strParentMemberValue, strAxisName, strMemberDetails, "", "", False, "Intangible")
                                                        strMemberConRef = "I" & Strings.Right(strYearDetail, 4) & "-" & strMemberConRef1
                                                    End If
                                                End If
                                            End If
                                            ' These two hold the amount and its deduction as text
                                            ' for the carrying-amount calculation; Val converts
                                            ' them back to numbers before subtracting.
                                            Dim strCurrentYearStartDate, strPreviousYearStartDate As String
                                            ' An element already tagged under the same context id,
                                            ' in this call or an earlier one, is not written
                                            ' again; the empty Then skips it.
                                            If dtElementTaging.Select("ElementName ='" & strElement & "' And ContextRefence ='" & strMemberConRef & "'").Length > 0 Then
                                            Else
                                                ' lnTAG is ByRef, so the counter keeps rising across
                                                ' calls and each fact gets its own id. If lnTAG was
                                                ' 41 on entry, the first fact here is TAG42.
                                                lnTAG = lnTAG + 1
                                                textWriter.WriteStartElement(strElePrefix & ":" & strElement)
                                                ' Set right after the start tag, so Err_Handler can
                                                ' close the element if anything below fails.
                                                blnElementOpen = True
                                                lblStatus2.Text = "Writing Taxonomy Element : " & strElement
                                                ' DoEvents lets the status label repaint while a
                                                ' long document is being written.
                                                Application.DoEvents()
                                                textWriter.WriteAttributeString("id", "TAG" & lnTAG.ToString)
                                                ' decimals: monetary and share items take the
                                                ' caller's strDecimals, percent 4, decimal and pure
                                                ' 2, per-share INF. Other types get no decimals
                                                ' attribute.
                                                Select Case dtTaxonomy.Select("ElementName='" & strElement & "'")(0)("DataType")
                                                    Case "xbrli:monetaryItemType", "xbrli:monetaryitemtype"
                                                        Call textWriter.WriteAttributeString("decimals", strDecimals)
                                                    Case "num:percentItemType", "num:percentitemtype"
                                                        Call textWriter.WriteAttributeString("decimals", "4")
                                                    Case "xbrli:decimalItemType", "xbrli:decimalitemtype", "xbrli:pureItemType", "xbrli:pureitemtype"
                                                        Call textWriter.WriteAttributeString("decimals", "2")
                                                    Case "num:perShareItemType", "num:pershareitemtype"
                                                        Call textWriter.WriteAttributeString("decimals", "INF")
                                                    Case "xbrli:sharesItemType", "xbrli:sharesitemtype"
                                                        Call textWriter.WriteAttributeString("decimals", strDecimals)
                                                End Select
                                                ' Skipped when the period type matched neither
                                                ' duration nor instant and no context was built.
                                                If strMemberConRef <> "" Then
                                                    Call textWriter.WriteAttributeString("contextRef", strMemberConRef)
                                                End If

                                                Select Case dtTaxonomy.Select("ElementName='" & strElement & "'")(0)("DataType")
                                                    ' Monetary values get unitRef INR and pass through
                                                    ' ConvertToActualAmount with the company's rounding
                                                    ' level before writing. The other numeric types
                                                    ' below write the computed figure directly.
                                                    Case "xbrli:monetaryItemType", "xbrli:monetaryitemtype"
                                                        Call textWriter.WriteAttributeString("unitRef", "INR")
                                                        Select Case strMemberDetails 'Amount to be take as value only if required column for clculation
                                                            Case "CarryingAmountMember"
                                                                'Amortization should be just change account not included in final carrying amout
                                                                If strTmpColRef = "AmortAmortizationIntangibleAssets" Or strTmpColRef = "AmortImpairmentLossRecognisedInProfitOrLossIntangibleAssets" Or strTmpColRef = "AmortReversalOfImpairmentLossRecognisedInProfitOrLossIntangibleAssets" Then
                                                                    strCurrentYearStartDate = 0
                                                                Else
                                                                    strCurrentYearStartDate = Val(IIf(IsDBNull(dt.Rows(intRow)(strTmpColRef)) = True, 0, dt.Rows(intRow)(strTmpColRef)))
                                                                End If
                                                                If strTmpColRef = "GrossAdditionsThroughInternalDevelopment" Or strTmpColRef = "GrossAdditionsOtherThanThroughBusinessCombinationsIntangibleAssets" Or strTmpColRef = "GrossAcquisitionsThroughBusinessCombinationsIntangibleAssets" Or strTmpColRef = "GrossAdditionsToIntangibleAssets" Then
                                                                    ' Additions have no deduction, as in the value test.
                                                                    strPreviousYearStartDate = 0
                                                                ElseIf strTmpColRef = "AmortAmortizationIntangibleAssets" Or strTmpColRef = "AmortImpairmentLossRecognisedInProfitOrLossIntangibleAssets" Or strTmpColRef = "AmortReversalOfImpairmentLossRecognisedInProfitOrLossIntangibleAssets" Then
                                                                    'Amontization release is not increaseing value that it deducating value
                                                                    strPreviousYearStartDate = Val(IIf(IsDBNull(dt.Rows(intRow)(strTmpColRef)) = True, 0, dt.Rows(intRow)(strTmpColRef)))
                                                                Else
                                                                    strPreviousYearStartDate = Val(IIf(IsDBNull(dt.Rows(intRow)(strTmpColRef.Replace("Gross", "Amort"))) = True, 0, dt.Rows(intRow)(strTmpColRef.Replace("Gross", "Amort"))))
                                                                End If
                                                                ' For GrossIntangibleAssets-Closing 1000 and
                                                                ' AmortIntangibleAssets-Closing 300, Val("1000") -
                                                                ' Val("300") = 700 is what ConvertToActualAmount
                                                                ' receives.
                                                                textWriter.WriteString(ConvertToActualAmount(strCompanyLevelsOfRounding, Val(strCurrentYearStartDate) - Val(strPreviousYearStartDate)))
                                                            Case "GrossCarryingAmountMember"
                                                                ' Gross and accumulated members pass the column's
                                                                ' own figure, with a null cell as 0.
                                                                textWriter.WriteString(ConvertToActualAmount(strCompanyLevelsOfRounding, Val(IIf(IsDBNull(dt.Rows(intRow)(strTmpColRef)) = True, 0, dt.Rows(intRow)(strTmpColRef)))))
                                                            Case "AccumulatedAmortizationAndImpairmentMember"
                                                                textWriter.WriteString(ConvertToActualAmount(strCompanyLevelsOfRounding, Val(IIf(IsDBNull(dt.Rows(intRow)(strTmpColRef)) = True, 0, dt.Rows(intRow)(strTmpColRef)))))
                                                        End Select

                                                    ' Decimal items also get unitRef INR and follow the
                                                    ' same gross-minus-Amort rule, but the difference is
                                                    ' written without ConvertToActualAmount.
                                                    Case "xbrli:decimalItemType", "xbrli:decimalitemtype"
                                                        Call textWriter.WriteAttributeString("unitRef", "INR")
                                                        Select Case strMemberDetails 'Amount to be take as value only if required column for clculation
                                                            Case "CarryingAmountMember"
                                                                If strTmpColRef = "AmortAmortizationIntangibleAssets" Or strTmpColRef = "AmortImpairmentLossRecognisedInProfitOrLossIntangibleAssets" Or strTmpColRef = "AmortReversalOfImpairmentLossRecognisedInProfitOrLossIntangibleAssets" Then
                                                                    strCurrentYearStartDate = 0
                                                                Else
                                                                    strCurrentYearStartDate = Val(IIf(IsDBNull(dt.Rows(intRow)(strTmpColRef)) = True, 0, dt.Rows(intRow)(strTmpColRef)))
                                                                End If
                                                                If strTmpColRef = "GrossAdditionsThroughInternalDevelopment" Or strTmpColRef = "GrossAdditionsOtherThanThroughBusinessCombinationsIntangibleAssets" Or strTmpColRef = "GrossAcquisitionsThroughBusinessCombinationsIntangibleAssets" Or strTmpColRef = "GrossAdditionsToIntangibleAssets" Then
                                                                    strPreviousYearStartDate = 0
                                                                ElseIf strTmpColRef = "AmortAmortizationIntangibleAssets" Or strTmpColRef = "AmortImpairmentLossRecognisedInProfitOrLossIntangibleAssets" Or strTmpColRef = "AmortReversalOfImpairmentLossRecognisedInProfitOrLossIntangibleAssets" Then
                                                                    'Amontization release is not increaseing value that it deducating value
                                                                    strPreviousYearStartDate = Val(IIf(IsDBNull(dt.Rows(intRow)(strTmpColRef)) = True, 0, dt.Rows(intRow)(strTmpColRef)))
                                                                Else
                                                                    strPreviousYearStartDate = Val(IIf(IsDBNull(dt.Rows(intRow)(strTmpColRef.Replace("Gross", "Amort"))) = True, 0, dt.Rows(intRow)(strTmpColRef.Replace("Gross", "Amort"))))
                                                                End If

                                                                ' WriteString receives a Double here, which is
                                                                ' converted to text implicitly.
                                                                textWriter.WriteString(Val(strCurrentYearStartDate) - Val(strPreviousYearStartDate))
                                                            Case "GrossCarryingAmountMember"
                                                                textWriter.WriteString(Val(IIf(IsDBNull(dt.Rows(intRow)(strTmpColRef)) = True, 0, dt.Rows(intRow)(strTmpColRef))))
                                                            Case "AccumulatedAmortizationAndImpairmentMember"
                                                                textWriter.WriteString(Val(IIf(IsDBNull(dt.Rows(intRow)(strTmpColRef)) = True, 0, dt.Rows(intRow)(strTmpColRef))))
                                                        End Select
                                                    ' Per-share items use unitRef INRPerShare and the
                                                    ' same arithmetic.
                                                    Case "num:perShareItemType", "num:pershareitemtype"
                                                        Call textWriter.WriteAttributeString("unitRef", "INRPerShare")
                                                        Select Case strMemberDetails 'Amount to be take as value only if required column for clculation
                                                            Case "CarryingAmountMember"
                                                                If strTmpColRef = "AmortAmortizationIntangibleAssets" Or strTmpColRef = "AmortImpairmentLossRecognisedInProfitOrLossIntangibleAssets" Or strTmpColRef = "AmortReversalOfImpairmentLossRecognisedInProfitOrLossIntangibleAssets" Then
                                                                    strCurrentYearStartDate = 0
                                                                Else
                                                                    strCurrentYearStartDate = Val(IIf(IsDBNull(dt.Rows(intRow)(strTmpColRef)) = True, 0, dt.Rows(intRow)(strTmpColRef)))
                                                                End If

                                                                If strTmpColRef = "GrossAdditionsThroughInternalDevelopment" Or strTmpColRef = "GrossAdditionsOtherThanThroughBusinessCombinationsIntangibleAssets" Or strTmpColRef = "GrossAcquisitionsThroughBusinessCombinationsIntangibleAssets" Or strTmpColRef = "GrossAdditionsToIntangibleAssets" Then
                                                                    strPreviousYearStartDate = 0
                                                                ElseIf strTmpColRef = "AmortAmortizationIntangibleAssets" Or strTmpColRef = "AmortImpairmentLossRecognisedInProfitOrLossIntangibleAssets" Or strTmpColRef = "AmortReversalOfImpairmentLossRecognisedInProfitOrLossIntangibleAssets" Then
                                                                    'Amontization release is not increaseing value that it deducating value
                                                                    strPreviousYearStartDate = Val(IIf(IsDBNull(dt.Rows(intRow)(strTmpColRef)) = True, 0, dt.Rows(intRow)(strTmpColRef)))
                                                                Else
                                                                    strPreviousYearStartDate = Val(IIf(IsDBNull(dt.Rows(intRow)(strTmpColRef.Replace("Gross", "Amort"))) = True, 0, dt.Rows(intRow)(strTmpColRef.Replace("Gross", "Amort"))))
                                                                End If
                                                                textWriter.WriteString(Val(strCurrentYearStartDate) - Val(strPreviousYearStartDate))
                                                            Case "GrossCarryingAmountMember"
                                                                textWriter.WriteString(Val(IIf(IsDBNull(dt.Rows(intRow)(strTmpColRef)) = True, 0, dt.Rows(intRow)(strTmpColRef))))
                                                            Case "AccumulatedAmortizationAndImpairmentMember"
                                                                textWriter.WriteString(Val(IIf(IsDBNull(dt.Rows(intRow)(strTmpColRef)) = True, 0, dt.Rows(intRow)(strTmpColRef))))
                                                        End Select
                                                    ' Percent values are multiplied by 0.01 and
                                                    ' formatted with six decimals, a leading zero, a
                                                    ' minus sign rather than parentheses, and no digit
                                                    ' grouping. For example, 12.5 is written as 0.125000
                                                    ' and -5 as -0.050000.
                                                    Case "num:percentItemType", "num:percentitemtype"
                                                        Call textWriter.WriteAttributeString("unitRef", "Pure")
                                                        Select Case strMemberDetails 'Amount to be take as value only if required column for clculation
                                                            Case "CarryingAmountMember"
                                                                If strTmpColRef = "AmortAmortizationIntangibleAssets" Or strTmpColRef = "AmortImpairmentLossRecognisedInProfitOrLossIntangibleAssets" Or strTmpColRef = "AmortReversalOfImpairmentLossRecognisedInProfitOrLossIntangibleAssets" Then
                                                                    strCurrentYearStartDate = 0
                                                                Else
                                                                    strCurrentYearStartDate = Val(IIf(IsDBNull(dt.Rows(intRow)(strTmpColRef)) = True, 0, dt.Rows(intRow)(strTmpColRef)))
                                                                End If

                                                                If strTmpColRef = "GrossAdditionsThroughInternalDevelopment" Or strTmpColRef = "GrossAdditionsOtherThanThroughBusinessCombinationsIntangibleAssets" Or strTmpColRef = "GrossAcquisitionsThroughBusinessCombinationsIntangibleAssets" Or strTmpColRef = "GrossAdditionsToIntangibleAssets" Then
                                                                    strPreviousYearStartDate = 0
                                                                ElseIf strTmpColRef = "AmortAmortizationIntangibleAssets" Or strTmpColRef = "AmortImpairmentLossRecognisedInProfitOrLossIntangibleAssets" Or strTmpColRef = "AmortReversalOfImpairmentLossRecognisedInProfitOrLossIntangibleAssets" Then
                                                                    'Amontization release is not increaseing value that it deducating value
                                                                    strPreviousYearStartDate = Val(IIf(IsDBNull(dt.Rows(intRow)(strTmpColRef)) = True, 0, dt.Rows(intRow)(strTmpColRef)))
                                                                Else
                                                                    strPreviousYearStartDate = Val(IIf(IsDBNull(dt.Rows(intRow)(strTmpColRef.Replace("Gross", "Amort"))) = True, 0, dt.Rows(intRow)(strTmpColRef.Replace("Gross", "Amort"))))
                                                                End If
                                                                textWriter.WriteString(FormatNumber((Val(strCurrentYearStartDate) - Val(strPreviousYearStartDate)) * 0.01, 6, TriState.True, TriState.False, TriState.False))
                                                            Case "GrossCarryingAmountMember"
                                                                textWriter.WriteString(FormatNumber(Val(IIf(IsDBNull(dt.Rows(intRow)(strTmpColRef)) = True, 0, dt.Rows(intRow)(strTmpColRef))) * 0.01, 6, TriState.True, TriState.False, TriState.False))
                                                            Case "AccumulatedAmortizationAndImpairmentMember"
                                                                textWriter.WriteString(FormatNumber(Val(IIf(IsDBNull(dt.Rows(intRow)(strTmpColRef)) = True, 0, dt.Rows(intRow)(strTmpColRef))) * 0.01, 6, TriState.True, TriState.False, TriState.False))
                                                        End Select
                                                    ' Pure items use unitRef Pure and the same 0.01
                                                    ' scaling and six-decimal format as percentages.
                                                    Case "xbrli:pureItemType", "xbrli:pureitemtype"
                                                        Call textWriter.WriteAttributeString("unitRef", "Pure")
                                                        Select Case strMemberDetails 'Amount to be take as value only if required column for clculation
                                                            Case "CarryingAmountMember"
                                                                If strTmpColRef = "AmortAmortizationIntangibleAssets" Or strTmpColRef = "AmortImpairmentLossRecognisedInProfitOrLossIntangibleAssets" Or strTmpColRef = "AmortReversalOfImpairmentLossRecognisedInProfitOrLossIntangibleAssets" Then
                                                                    strCurrentYearStartDate = 0
                                                                Else
                                                                    strCurrentYearStartDate = Val(IIf(IsDBNull(dt.Rows(intRow)(strTmpColRef)) = True, 0, dt.Rows(intRow)(strTmpColRef)))
                                                                End If
                                                                If strTmpColRef = "GrossAdditionsThroughInternalDevelopment" Or strTmpColRef = "GrossAdditionsOtherThanThroughBusinessCombinationsIntangibleAssets" Or strTmpColRef = "GrossAcquisitionsThroughBusinessCombinationsIntangibleAssets" Or strTmpColRef = "GrossAdditionsToIntangibleAssets" Then
                                                                    strPreviousYearStartDate = 0
                                                                ElseIf strTmpColRef = "AmortAmortizationIntangibleAssets" Or strTmpColRef = "AmortImpairmentLossRecognisedInProfitOrLossIntangibleAssets" Or strTmpColRef = "AmortReversalOfImpairmentLossRecognisedInProfitOrLossIntangibleAssets" Then
                                                                    'Amontization release is not increaseing value that it deducating value
                                                                    strPreviousYearStartDate = Val(IIf(IsDBNull(dt.Rows(intRow)(strTmpColRef)) = True, 0, dt.Rows(intRow)(strTmpColRef)))
                                                                Else
                                                                    strPreviousYearStartDate = Val(IIf(IsDBNull(dt.Rows(intRow)(strTmpColRef.Replace("Gross", "Amort"))) = True, 0, dt.Rows(intRow)(strTmpColRef.Replace("Gross", "Amort"))))
                                                                End If
                                                                textWriter.WriteString(FormatNumber((Val(strCurrentYearStartDate) - Val(strPreviousYearStartDate)) * 0.01, 6, TriState.True, TriState.False, TriState.False))
                                                            Case "GrossCarryingAmountMember"
                                                                textWriter.WriteString(FormatNumber(Val(IIf(IsDBNull(dt.Rows(intRow)(strTmpColRef)) = True, 0, dt.Rows(intRow)(strTmpColRef))) * 0.01, 6, TriState.True, TriState.False, TriState.False))
                                                            Case "AccumulatedAmortizationAndImpairmentMember"
                                                                textWriter.WriteString(FormatNumber(Val(IIf(IsDBNull(dt.Rows(intRow)(strTmpColRef)) = True, 0, dt.Rows(intRow)(strTmpColRef))) * 0.01, 6, TriState.True, TriState.False, TriState.False))
                                                        End Select
                                                    ' Share counts use unitRef Shares and the
                                                    ' carrying-amount arithmetic, written as plain
                                                    ' numbers.
                                                    Case "xbrli:sharesItemType", "xbrli:sharesitemtype"
                                                        Call textWriter.WriteAttributeString("unitRef", "Shares")
                                                        Select Case strMemberDetails 'Amount to be take as value only if required column for clculation
                                                            Case "CarryingAmountMember"
                                                                If strTmpColRef = "AmortAmortizationIntangibleAssets" Or strTmpColRef = "AmortImpairmentLossRecognisedInProfitOrLossIntangibleAssets" Or strTmpColRef = "AmortReversalOfImpairmentLossRecognisedInProfitOrLossIntangibleAssets" Then
                                                                    strCurrentYearStartDate = 0
                                                                Else
                                                                    strCurrentYearStartDate = Val(IIf(IsDBNull(dt.Rows(intRow)(strTmpColRef)) = True, 0, dt.Rows(intRow)(strTmpColRef)))
                                                                End If
                                                                If strTmpColRef = "GrossAdditionsThroughInternalDevelopment" Or strTmpColRef = "GrossAdditionsOtherThanThroughBusinessCombinationsIntangibleAssets" Or strTmpColRef = "GrossAcquisitionsThroughBusinessCombinationsIntangibleAssets" Or strTmpColRef = "GrossAdditionsToIntangibleAssets" Then
                                                                    strPreviousYearStartDate = 0
                                                                ElseIf strTmpColRef = "AmortAmortizationIntangibleAssets" Or strTmpColRef = "AmortImpairmentLossRecognisedInProfitOrLossIntangibleAssets" Or strTmpColRef = "AmortReversalOfImpairmentLossRecognisedInProfitOrLossIntangibleAssets" Then
                                                                    'Amontization release is not increaseing value that it deducating value
                                                                    strPreviousYearStartDate = Val(IIf(IsDBNull(dt.Rows(intRow)(strTmpColRef)) = True, 0, dt.Rows(intRow)(strTmpColRef)))
                                                                Else
                                                                    strPreviousYearStartDate = Val(IIf(IsDBNull(dt.Rows(intRow)(strTmpColRef.Replace("Gross", "Amort"))) = True, 0, dt.Rows(intRow)(strTmpColRef.Replace("Gross", "Amort"))))
                                                                End If
                                                                textWriter.WriteString(Val(strCurrentYearStartDate) - Val(strPreviousYearStartDate))
                                                            Case "GrossCarryingAmountMember"
                                                                textWriter.WriteString(Val(IIf(IsDBNull(dt.Rows(intRow)(strTmpColRef)) = True, 0, dt.Rows(intRow)(strTmpColRef))))
                                                            Case "AccumulatedAmortizationAndImpairmentMember"
                                                                textWriter.WriteString(Val(IIf(IsDBNull(dt.Rows(intRow)(strTmpColRef)) = True, 0, dt.Rows(intRow)(strTmpColRef))))
                                                        End Select
                                                    Case "nonnum:textBlockItemType", "nonnum:textblockitemtype"
                                                        'Textbox used to convert RTF to Html
                                                        ' Values beginning with "{\" are loaded as RTF, and
                                                        ' anything else as plain text. Either way, the HTML
                                                        ' conversion below reads back rDisclosure.Rtf.
                                                        If IIf(IsDBNull(dt.Rows(intRow)(strTmpColRef)) = True, "", dt.Rows(intRow)(strTmpColRef)).ToString.StartsWith("{\") Then
                                                            rDisclosure.Rtf = IIf(IsDBNull(dt.Rows(intRow)(strTmpColRef)) = True, "", dt.Rows(intRow)(strTmpColRef))
                                                        Else
                                                            rDisclosure.Text = IIf(IsDBNull(dt.Rows(intRow)(strTmpColRef)) = True, "", dt.Rows(intRow)(strTmpColRef))
                                                        End If
                                                        ' An empty text block writes no content, leaving an
                                                        ' empty element.
                                                        If rDisclosure.Text.Trim <> "" Then
                                                            ' ConvertToHTMLFile is tried first, with the border
                                                            ' and without-Word options taken from the form; an
                                                            ' empty result triggers the browser-based fallback
                                                            ' below.
                                                            Dim strHTMLDiscloser As String = ConvertToHTML.ConvertToHTMLFile(rDisclosure.Rtf.Trim, chkIncludeBorder.Checked, chkWriteDisclosureWithoutMSWord.Checked).Trim
                                                            If (strHTMLDiscloser = "") Then
                                                                ' A new hidden browser is created for each fallback
                                                                ' conversion.
                                                                Dim wb4 As New WebBrowser
                                                                Dim rtfToHtml As New RTFtoHTML
                                                                rtfToHtml.rtf = rDisclosure.Rtf
                                                                ' The fallback writes the RTFtoHTML output to
                                                                ' Temp\TPDisclosureCY<n>.htm under the application
                                                                ' folder. The Temp folder must already exist;
                                                                ' otherwise WriteAllText throws and the method stops
                                                                ' in Err_Handler.
                                                                System.IO.File.WriteAllText(Application.StartupPath + "\Temp\TPDisclosureCY" + lnDisclosure.ToString + ".htm", rtfToHtml.html)

                                                                wb4.Visible = False
                                                                ' The hidden browser loads that file, and the loop
                                                                ' keeps processing messages until ReadyState is
                                                                ' Complete, since navigation only advances while
                                                                ' messages are handled.
                                                                wb4.Navigate(Application.StartupPath + "\Temp\TPDisclosureCY" + lnDisclosure.ToString + ".htm")
                                                                While wb4.ReadyState <> WebBrowserReadyState.Complete
                                                                    Application.DoEvents()
                                                                End While
                                                                ' XmlTextWriter.WriteString escapes <, > and &, so
                                                                ' the HTML is stored as escaped text inside the
                                                                ' element rather than as child elements.
                                                                textWriter.WriteString(wb4.DocumentText)
                                                                ' lnDisclosure moves on so the next fallback writes
                                                                ' to a new file name.
                                                                lnDisclosure = lnDisclosure + 1
                                                                wb4.Stop()
                                                                ' The browser is stopped and disposed after each
                                                                ' disclosure.
                                                                wb4.Dispose()
                                                            Else
                                                                ' CleanHtml post-processes the converter output; if
                                                                ' that leaves nothing, the disclosure's plain text
                                                                ' is written instead.
                                                                strHTMLDiscloser = CleanHtml(strHTMLDiscloser, chkIncludeBorder.Checked)
                                                                textWriter.WriteString(IIf(String.IsNullOrEmpty(strHTMLDiscloser), rDisclosure.Text, strHTMLDiscloser).ToString)

                                                            End If
                                                        End If
                                                    Case Else
                                                        ' Other types, plain strings included, are trimmed
                                                        ' and passed through ReplaceSpecialCharacter; a null
                                                        ' cell becomes an empty string.
                                                        textWriter.WriteString(ReplaceSpecialCharacter(CType(IIf(IsDBNull(dt.Rows(intRow)(strTmpColRef)) = True, "", dt.Rows(intRow)(strTmpColRef)), String).Trim))
                                                End Select


                                                ' Closing the element here completes the fact before
                                                ' it is recorded.
                                                textWriter.WriteEndElement()
                                                blnElementOpen = False
                                                ' Recording element, TAG id, context id, table and
                                                ' company is what makes the duplicate test above and
                                                ' the previous-year checks at the start of each row
                                                ' find this fact.
                                                drTag = dtElementTaging.NewRow
                                                drTag("ElementName") = strElement
                                                drTag("TAGName") = "TAG" & lnTAG.ToString
                                                drTag("ContextRefence") = strMemberConRef
                                                drTag("TableName") = strTableName
                                                drTag("CompanyID") = intCompanyID
                                                dtElementTaging.Rows.Add(drTag)
                                            End If
                                        End If
                                    End If
                                End If
                            End If
' Target of every column that is filtered out; only the current column is abandoned.
EndLine:
                        Next intCol
                    End If
                End If
            End If
        Next intRow

' Normal exit, and the point where Err_Handler resumes.
AfterWriting:
        Exit Sub
' Any runtime error, including a missing column or taxonomy row, ends the whole method; rows and
' columns not yet processed are not written.
Err_Handler:
        MsgBox(Err.Description)
        ' Closes a fact left half-written so the writer's element nesting stays balanced for the
        ' rest of the document. lnTAG has already been advanced for that fact, and it is not added
        ' to dtElementTaging.
        If blnElementOpen = True Then
            textWriter.WriteEndElement()
        End If
        ' A second message names the table after the raw error text.
        MsgBox("There is some problem in writing the " & strTableName & vbCrLf & "Error : " & Err.Description, vbInformation)
        ' Resume clears the error and jumps to the exit, so the caller sees a normal return.
        Resume AfterWriting

    End Sub


End Class
