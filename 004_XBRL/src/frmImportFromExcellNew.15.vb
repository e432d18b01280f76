' Part of a partial Windows Forms class, it turns a schedule title into a small Int16 number and
' raises a form-level flag when the sprSchedule grid changes. The lookup matches the trimmed title
' against fixed strings, grouped by their bracketed numeric prefix. The Change handler and the
' rest of the class share blnApplicableSchedule, and this handler only ever sets it to True.
Imports System.Data.OleDb
Imports FarPoint.Win.Spread
Imports System.Drawing
Imports FarPoint.Win.Spread.CellType
Imports Microsoft.Office.Interop

Partial Public Class frmImportFromExcellNew
    Inherits System.Windows.Forms.Form

#Region "Fix Functions"
    ''' <summary>
    ''' The result is 11 only for "[100000] Sources and Application of Funds". Any other name,
    ''' listed or not, leaves the Select without a Return, so VB returns the Int16 default of 0. For
    ''' example, " [100100] Schedule - Share capital " trims to a listed label, matches its empty
    ''' Case and yields 0.
    ''' </summary>
    Private Function GetScheduleIndexInExcelSheet(ByVal strScheduleName As String) As Int16
        ' Trim removes leading and trailing spaces, so a padded copy of the first title still
        ' gives 11. Trim is called on the argument, so a Nothing argument throws here instead of
        ' returning a value.
        Select Case strScheduleName.Trim
            'Balance Sheet
            Case "[100000] Sources and Application of Funds"
                Return 11
            ' A Case with no body ends the search but runs nothing, so control drops out of the
            ' Select and the function returns 0.
            Case "[100010] Total Assets and Liabilties"
            Case "[100100] Schedule - Share capital"
            Case "[100200] Schedule - Reserves and Surplus"
            Case "[100210] Schedule - Reserves and Surplus [Summary]"
            Case "[100300] Schedule - Secured debt"
            Case "[100400] Schedule - Unsecured debt"
            Case "[100600] Schedule - Fixed assets"
            Case "[100610] Schedule - Fixed assets, net-gross classification"
            Case "[100700] Schedule - Investments"
            Case "[100800] Schedule - Sundry debtors"
            Case "[100900] Schedule - Cash and bank balances"
            Case "[101000] Schedule - Inventories"
            Case "[101100] Schedule - Other current assets"
            Case "[101200] Schedule - Loans and advances"
            Case "[101300] Schedule - Current liabilities"
            Case "[101400] Schedule - Provisions"
            Case "[101500] Schedule - Miscellaneous Expenditure Not Written Off"
            Case "[101600] Additional Details -  Balance Sheet"

            ' The income statement titles in the 200000 range also fall through to the 0 default.
            Case "[200000] Income Statement [Main]"
            Case "[200010] Income Statement [Alternative]"
            Case "[200100] Schedule - Income"
            Case "[200200] Schedule - Expenditure"
            Case "[200300] Additional Details - Income Statement"

            Case "[300000] Statement of Cash Flow, Indirect Method"
            Case "[300010] Statement of Cash Flow, Direct Method"

            Case "[400100] Notes - Accounting policies and basis of presentation"
            Case "[400200] Notes - Changes in Accounting Policies and estimates"
            Case "[400300] Notes - Events Occuring After Balance Sheet Date "
            Case "[400400] Notes - Prior period and extra-ordinary items"
            Case "[400500] Notes - Foreign Exchange Transactions"
            Case "[400600] Notes - Government grants and subsidies"
            Case "[400700] Notes - Amalgamation"
            Case "[400800] Notes - Employee Benefits"
            Case "[400900] Notes - Segment Reporting"
            Case "[401000] Notes - Related Parties"
            Case "[401100] Notes - Leases"
            Case "[401200] Notes - Earnings Per Share"
            Case "[401300] Notes - Subsidiary Information"

            Case "[401400] Notes - Deferred Tax Assets and Liabilities "
            Case "[401410] Notes - Net Deferred Tax Assets"
            Case "[401420] Notes - Net Deferred Tax Liabilities "
            Case "[401500] Notes - Investments in Associates"
            Case "[401600] Notes - Investments in joint-ventures"
            Case "[401700] Notes - Discontinuing Operations"
            Case "[401800] Notes - Intangible Assets"
            Case "[401900] Notes - Impairment of Assets"
            Case "[402000] Notes - Provisions and Contingencies "
            Case "[402100] Notes - Cash flow statement and balances"
            Case "[402200] Notes - Due to micro, medium and small enterprises"

            Case "[402300] Notes - Directors Remuneration and Other Information"
            Case "[402400] Notes - Auditors Remuneration"
            Case "[402500] Notes - Other Disclosures"
            ' The 600000-series general information and disclosure titles likewise have no body
            ' and return 0.
            Case "[610000] General information about financial statements"
            Case "[620000] Disclosures - Auditors report"
            Case "[630000] Disclosures - Directors report"
            Case "[640000] Disclosures - Signatories of balance sheet"
        End Select
    End Function
#End Region

    ''' <summary>
    ''' It runs on every Change event from sprSchedule, whichever cell was edited. It sets the flag
    ''' to True and never back to False.
    ''' </summary>
    Private Sub sprSchedule_Change(ByVal sender As Object, ByVal e As ChangeEventArgs) Handles sprSchedule.Change
        blnApplicableSchedule = True
    End Sub
End Class
