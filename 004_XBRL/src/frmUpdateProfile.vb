''' <summary>
''' Fetches a licence holder's profile from the GalreRenLicense SOAP service by TPCRN and password,
''' shows it in the form's fields, and sends edited values back. On load it first adds the
''' ProfileUpdated column to LicenseDetails through cnDraleTix. It then fills the TPCRN from
''' LicenseTPCRN and the password from a registry value, and fetches at once when that password is
''' non-empty. The fetch shows btnUpdateProfile only when the Response element reads "Record Found".
''' After a "success" reply the update sets ProfileUpdated to 1 and closes the form; any other reply
''' is shown, and the form still closes.
''' </summary>
Public Class frmUpdateProfile
    Private Sub UpdateLicenseTable()
        ' The ALTER fails once the column exists, so On Error Resume Next makes this safe to run
        ' on every load. It needs cnDraleTix to be open, and it must run before the update in
        ' btnUpdateProfile_Click, which writes ProfileUpdated.
        On Error Resume Next

        Dim sStr As String
        Dim cmd As SqlClient.SqlCommand

        sStr = "Alter Table LicenseDetails Add ProfileUpdated tinyint null"

        cmd = New SqlClient.SqlCommand(sStr, cnDraleTix)
        cmd.ExecuteNonQuery()

    End Sub
    Private Sub btnGetProfileInfo_Click(sender As Object, e As EventArgs) Handles btnGetProfileInfo.Click
        ' Any failure skips to the next statement. If the service call fails, xml_response is
        ' Nothing, sResponse stays Nothing, and the comparison with "Record Found" is False. The
        ' Else branch then runs, so a failed fetch hides the update button and clears the fields.
        On Error Resume Next
        Dim staff As New GalreRenLicense.GetLicenseFileSoapClient
        Dim xml_response As System.Xml.Linq.XElement = staff.GetTPCRNInfo(txtTPCRN.Text, txtPassword.Text)
        Dim xmlDoc As New Xml.XmlDocument
        Dim xmlElement As Xml.XmlElement
        ' ReadNode turns the LINQ XElement into a DOM XmlElement so GetElementsByTagName and the
        ' child-name indexer can be used below.
        xmlElement = xmlDoc.ReadNode(xml_response.CreateReader)
        Dim sResponse As String
        sResponse = xmlElement.GetElementsByTagName("Response").Item(0).InnerText
        lblResponse.Text = sResponse
        If sResponse = "Record Found" Then
            btnUpdateProfile.Visible = True
            ' i is never assigned, so it stays 0 and every field below reads the first TPCRNInfo
            ' element. A missing child element makes its line fail, and under Resume Next that
            ' control keeps its previous text.
            Dim i As Integer
            txtCompanyName.Text = xmlElement.GetElementsByTagName("TPCRNInfo").Item(i)("CompanyName").InnerText
            txtPrefix1.Text = xmlElement.GetElementsByTagName("TPCRNInfo").Item(i)("PrefixCP1").InnerText
            txtCP1.Text = xmlElement.GetElementsByTagName("TPCRNInfo").Item(i)("ContactPerson1").InnerText
            mskMobileNo1.Text = xmlElement.GetElementsByTagName("TPCRNInfo").Item(i)("MobileNo1").InnerText
            txtPrefix2.Text = xmlElement.GetElementsByTagName("TPCRNInfo").Item(i)("PrefixCP2").InnerText
            txtCP2.Text = xmlElement.GetElementsByTagName("TPCRNInfo").Item(i)("ContactPerson2").InnerText
            mskMobileNo2.Text = xmlElement.GetElementsByTagName("TPCRNInfo").Item(i)("MobileNo2").InnerText
            txtSTD.Text = xmlElement.GetElementsByTagName("TPCRNInfo").Item(i)("STDNo").InnerText
            txtPhone.Text = xmlElement.GetElementsByTagName("TPCRNInfo").Item(i)("PhoneNo").InnerText
            txtGSTIN.Text = xmlElement.GetElementsByTagName("TPCRNInfo").Item(i)("GSTIN").InnerText
            txtAddress1.Text = xmlElement.GetElementsByTagName("TPCRNInfo").Item(i)("Address1").InnerText
            txtAddress2.Text = xmlElement.GetElementsByTagName("TPCRNInfo").Item(i)("Address2").InnerText
            txtAddress3.Text = xmlElement.GetElementsByTagName("TPCRNInfo").Item(i)("Address3").InnerText
            txtCity.Text = xmlElement.GetElementsByTagName("TPCRNInfo").Item(i)("City").InnerText
            txtState.Text = xmlElement.GetElementsByTagName("TPCRNInfo").Item(i)("State").InnerText
            txtPIN.Text = xmlElement.GetElementsByTagName("TPCRNInfo").Item(i)("Pin").InnerText
            cboProfession.Text = xmlElement.GetElementsByTagName("TPCRNInfo").Item(i)("Profession").InnerText
            txtEmail.Text = xmlElement.GetElementsByTagName("TPCRNInfo").Item(i)("EmailID").InnerText
            txtNoOfTaxPayer.Text = xmlElement.GetElementsByTagName("TPCRNInfo").Item(i)("NoOfTaxPayer").InnerText
            ' Only the value "1" checks a box. Any other value leaves the box's current state as
            ' it was.
            If xmlElement.GetElementsByTagName("TPCRNInfo").Item(i)("InterestedGSTDesktop").InnerText = "1" Then
                chkInterestedInGSTDesktopApp.Checked = True
            End If
            If xmlElement.GetElementsByTagName("TPCRNInfo").Item(i)("InterestedGSTWeb").InnerText = "1" Then
                chkInterestedInGSTWebApp.Checked = True
            End If
            If xmlElement.GetElementsByTagName("TPCRNInfo").Item(i)("InterestedCloudDB").InnerText = "1" Then
                chkInterestedInCloudDB.Checked = True
            End If
            If xmlElement.GetElementsByTagName("TPCRNInfo").Item(i)("InstalledGSTDesktopAppl").InnerText = "1" Then
                chkInstalledGalreRenGST.Checked = True
            End If
        Else
            ' No record was found, or the response could not be read, so the form's text and check
            ' boxes are emptied and updating is not offered.
            btnUpdateProfile.Visible = False
            txtCompanyName.Text = ""
            txtPrefix1.Text = ""
            txtCP1.Text = ""
            mskMobileNo1.Text = ""
            txtPrefix2.Text = ""
            txtCP2.Text = ""
            mskMobileNo2.Text = ""
            txtSTD.Text = ""
            txtPhone.Text = ""
            txtGSTIN.Text = ""
            txtAddress1.Text = ""
            txtAddress2.Text = ""
            txtAddress3.Text = ""
            txtCity.Text = ""
            txtState.Text = ""
            txtPIN.Text = ""
            cboProfession.Text = ""
            txtEmail.Text = ""
            chkInterestedInGSTDesktopApp.Checked = False
            chkInterestedInGSTWebApp.Checked = False
            chkInterestedInCloudDB.Checked = False
            chkInstalledGalreRenGST.Checked = False

        End If
    End Sub
    Private Sub frmUpdateProfile_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' This covers the schema step and the registry read, so neither can stop the load.
        ' GetValue returns the "" default when the value is missing and Nothing when the key is
        ' missing; both fail the <> "" test below.
        On Error Resume Next
        UpdateLicenseTable()
        Dim sPassword As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\JalviDex\GalreRen Forms", "TPW", "")
        ' From here on, errors are shown in a message, and Resume L0 leaves the Sub.
        On Error GoTo L1
        txtTPCRN.Text = LicenseTPCRN
        txtPassword.Text = sPassword
        If sPassword <> "" Then
            ' The click handler is called directly, so saved credentials load the profile without
            ' a click.
            btnGetProfileInfo_Click(sender, e)
        End If
L0:
        Exit Sub
L1:
        MsgBox("Error at frmUpdateProfile_Load " & Err.Description)
        Resume L0
    End Sub
    Private Sub btnUpdateProfile_Click(sender As Object, e As EventArgs) Handles btnUpdateProfile.Click

        ' This check runs before any error handler is set, so a blank TPCRN or password never
        ' reaches the service.
        If txtTPCRN.Text = "" Or txtPassword.Text = "" Then
            MsgBox("TPCRN and Password is mandatory")
            Exit Sub
        End If
        If txtNoOfTaxPayer.Text = "" Then
            MsgBox("For How many No. TaxPayer you will be filing GST Return, can not be blank")
            Exit Sub
        End If
        On Error GoTo L1
        Dim staff As New GalreRenLicense.GetLicenseFileSoapClient
        Dim pInfo As New GalreRenLicense.ProfileInfo

        pInfo.CompanyName = txtCompanyName.Text
        pInfo.PrefixCP1 = txtPrefix1.Text
        pInfo.ContactPerson1 = txtCP1.Text
        ' Any text IsNumeric rejects, including an empty box, is sent as an empty string rather
        ' than as typed.
        If IsNumeric(mskMobileNo1.Text) = True Then
            pInfo.MobileNo1 = mskMobileNo1.Text
        Else
            pInfo.MobileNo1 = ""
        End If
        pInfo.PrefixCP2 = txtPrefix2.Text
        pInfo.ContactPerson2 = txtCP2.Text
        If IsNumeric(mskMobileNo2.Text) = True Then
            pInfo.MobileNo2 = mskMobileNo2.Text
        Else
            pInfo.MobileNo2 = ""
        End If
        pInfo.STDNo = txtSTD.Text
        pInfo.PhoneNo = txtPhone.Text
        pInfo.GSTIN = txtGSTIN.Text
        pInfo.Address1 = txtAddress1.Text
        pInfo.Address2 = txtAddress2.Text
        pInfo.Address3 = txtAddress3.Text
        pInfo.City = txtCity.Text
        pInfo.Pin = txtPIN.Text
        pInfo.Profession = cboProfession.Text
        pInfo.Email = txtEmail.Text
        ' Val reads only the leading number: "12abc" gives 12, and "abc" gives 0.
        pInfo.NoOfTaxPayer = Val(txtNoOfTaxPayer.Text)
        pInfo.InterestedGSTDesktop = chkInterestedInGSTDesktopApp.Checked
        pInfo.InterestedGSTWeb = chkInterestedInGSTWebApp.Checked
        pInfo.InterestedCloudDB = chkInterestedInCloudDB.Checked
        pInfo.InstalledGSTDesktopAppl = chkInstalledGalreRenGST.Checked

        ' The reply is parsed the same way as in btnGetProfileInfo_Click. A missing Response
        ' element raises an error that jumps to L1.
        Dim xml_response As System.Xml.Linq.XElement = staff.UpdateProfile(txtTPCRN.Text, txtPassword.Text, pInfo)
        Dim xmlDoc As New Xml.XmlDocument
        Dim xmlElement As Xml.XmlElement
        xmlElement = xmlDoc.ReadNode(xml_response.CreateReader)
        Dim sResponse As String
        sResponse = xmlElement.GetElementsByTagName("Response").Item(0).InnerText
        If sResponse = "success" Then
            MsgBox("Profile Updated Successfully")
            Dim sStr As String
            Dim cmd As SqlClient.SqlCommand
            ' There is no WHERE clause, so every row of LicenseDetails gets ProfileUpdated = 1.
            ' This needs the column added by UpdateLicenseTable on load.
            sStr = "Update LicenseDetails Set ProfileUpdated = 1"
            cmd = New SqlClient.SqlCommand(sStr, cnDraleTix)
            cmd.ExecuteNonQuery()
            Me.Close()
        Else
            ' The service's text is shown as returned, and the form closes without touching the
            ' local table.
            MsgBox(sResponse)
            Me.Close()
        End If
L0:
        Exit Sub
L1:
        ' Reached for a failed service call, a parse failure or a failed local update. Resume L0
        ' clears the error and exits, so the form stays open.
        MsgBox("Error at btnUpdateProfile_Click " & Err.Description)
        Resume L0

    End Sub
End Class
