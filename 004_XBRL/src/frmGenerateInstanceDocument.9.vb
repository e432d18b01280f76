' Sets up the instance-document form and writes single general-information facts into an XBRL
' instance. On load it resets the status, hides the main panel, copies the button styling and
' loads mandatory elements and user data. WriteGeneralInformation writes one in-ca element and
' records its tag id in dtElementTaging.
Imports System.Xml
Imports System.IO
Imports System.Runtime.InteropServices

Partial Public Class frmGenerateInstanceDocument
    Inherits System.Windows.Forms.Form

    Private Sub frmGenerateInstanceDocument_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any failure is logged under the handler's name and the remaining load steps are skipped,
        ' but the form still opens.
        On Error GoTo ErrHandler
        lblStatus.Text = ""
        chkFirstYearOfFiling.Checked = False
        frmMainForm.pnlMain.Visible = False
        Me.BackColor = Color.FromArgb(intRed, intGreen, intBlue)

        btnGenerateFinancialStatementInstanceDocument.BackgroundImage = frmCompanyIndex.Button1.BackgroundImage
        btnGenerateFinancialStatementInstanceDocument.BackgroundImageLayout = ImageLayout.Stretch
        btnMCAFileValidationUtility.BackgroundImage = frmCompanyIndex.Button1.BackgroundImage
        btnMCAFileValidationUtility.BackgroundImageLayout = ImageLayout.Stretch
        btnDeletedElement.BackgroundImage = frmCompanyIndex.Button1.BackgroundImage
        btnDeletedElement.BackgroundImageLayout = ImageLayout.Stretch
        LoadMandatoryElement()
        LoadUserInfo()
ExitPoint:
        Exit Sub
ErrHandler:
        LogError(Err.Description, "frmGenerateInstanceDocument_Load")
        Resume ExitPoint
    End Sub

    Private Sub WriteGeneralInformation(ByVal strElementName As String, ByRef textWriter As XmlTextWriter, ByRef lnTAG As Long, ByVal strElementValue As String)
        textWriter.WriteStartElement("in-ca:" & strElementName)
        lblStatus2.Text = "Writing Taxonomy Element : " & strElementName
        ' Lets the status label repaint between element writes.
        Application.DoEvents()
        textWriter.WriteAttributeString("id", "TAG" + lnTAG.ToString)
        ' The context id is "D" plus the last four characters of strFY, so "2019-2020" gives
        ' "D2020".
        textWriter.WriteAttributeString("contextRef", "D" + Strings.Right(strFY, 4))
        textWriter.WriteString(strElementValue)
        textWriter.WriteEndElement()
        ' Each element name is paired with its id, so the tag name matches the "id" attribute
        ' written above.
        Dim dr As DataRow = dtElementTaging.NewRow
        dr("ElementName") = strElementName
        dr("TAGName") = "TAG" & lnTAG.ToString
        dtElementTaging.Rows.Add(dr)
    End Sub

End Class
