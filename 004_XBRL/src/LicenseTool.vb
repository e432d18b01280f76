' Works out which license tier this installation runs under and keeps the RegistrationDetails
' table in step with it. CheckLicenseFromDB is the entry point. It first looks for a stored row
' that matches this machine's site key (or, on a client, the server's name) and the requested
' financial year, then decrypts that row's license blob and maps its product name and multiuser
' flag to LicenseType. When only rows for other years exist, it calls CheckOnlineLicense with the
' stored credentials to fetch and save the new year's license. When no usable row exists, it falls
' back to CheckOldLicense, which runs ImportLicFile to merge a license file into the legacy
' LicenseDetails table, and then queries the registration service by TPCRN. Results go into shared
' variables such as LicenseType, LicenseUserId and strLicenseLocation rather than being returned,
' and every method reuses the shared connection cnDraleTix and the shared StrSql.
Imports System.Data.SqlClient

Public Class LicenseTool

    ''' <summary>
    ''' Site key read from the machine binding at the start of CheckLicenseFromDB; it picks this
    ''' machine's row and is the decryption key for licenses fetched online there.
    ''' </summary>
    Public ThisMachineSiteKey As String
    ''' <summary>
    ''' Prefixed to the context text CheckOldLicense passes to LogError.
    ''' </summary>
    Private strFormName As String = "LicenseTool"

    ''' <summary>
    ''' Sets the shared license variables for ForFY. ServerMachineName names the machine holding the
    ''' license, and an empty name or this machine's own name selects the local path. Any exception
    ''' is logged, and shared values already set before the failure remain.
    ''' </summary>
    Public Sub CheckLicenseFromDB(ServerMachineName As String, ForFY As String)
        Try
            Try
                ' A failure reading the bound site key is swallowed so the lookup still runs, and
                ' ThisMachineSiteKey keeps its earlier value.
                ThisMachineSiteKey = PrideTor.LicenseKey.GetServerBoundSiteKey()
            Catch
            End Try
            ' The trimmed, upper-cased name is compared case-sensitively with
            ' Environment.MachineName, so "srv1 " matches only when the machine name is exactly
            ' "SRV1". A Nothing name throws here and is caught by the outer handler.
            If ServerMachineName.Trim().ToUpper() = Environment.MachineName Then
                blnServer = True
            Else
                blnClientVer = True
            End If
            CheckDBConnection()

            Dim TPSiteKey = ThisMachineSiteKey
            ' The whole table is loaded once, and each branch below filters it in memory with
            ' DataTable.Select.
            StrSql = "Select * from RegistrationDetails"
            Dim DaRegDet As SqlDataAdapter = New SqlDataAdapter(StrSql, cnDraleTix)
            Dim DT As DataTable = New DataTable()
            DaRegDet.Fill(DT)
            If DT.Rows.Count > 0 And DT.Select("FY ='" & ForFY & "'").Length > 0 Then
                If String.IsNullOrEmpty(ServerMachineName) Or ServerMachineName.Trim().ToUpper() = Environment.MachineName Then
                    ' Local path: the row must carry this machine's site key and the requested
                    ' year.
                    If DT.Select("SiteKey='" & TPSiteKey & "' And FY ='" & ForFY & "'").Length > 0 Then
                        Dim Row As DataRow = DT.Select("SiteKey='" & TPSiteKey & "' And FY ='" & ForFY & "'")(0)
                        LicenseUserId = Row("UserID").ToString()
                        LicenseSiteKey = Row("SiteKey").ToString()
                        LicenseTPCRN = Row("TPCRN").ToString()
                        LicensePWD = Row("Password").ToString()
                        If Not String.IsNullOrEmpty(Row("LicenseKey").ToString()) Then

                            ' The first three characters of the stored key are dropped, and the
                            ' rest is AES-decrypted with the row's own SiteKey and parsed as JSON.
                            ' A decryption or format error throws to the outer Catch, while a JSON
                            ' null gives the demo type.
                            Dim objSoftLicense = Newtonsoft.Json.JsonConvert.DeserializeObject(Of PrideTor.LicenseDetailsV2)(PrideTor.TPCrypto.AesDecryptBase64ToUTF8(Row("LicenseKey").ToString().Substring(3), LicenseSiteKey))
                            If IsNothing(objSoftLicense) Then
                                LicenseType = License_Type.DEMO_ACTIVE
                                Exit Sub
                            Else
                                LicenseProductName = objSoftLicense.PN
                                LicenseFY = objSoftLicense.Ver
                                strLicenseLocation = objSoftLicense.LO
                                IsLicenseBlocked = objSoftLicense.IsLicenseBlocked
                                IsLicenseMultiuser = objSoftLicense.IsMultiuser
                                ' Product name and multiuser flag choose LicenseType; any name not
                                ' listed falls back to DEMO_ACTIVE.
                                If LicenseProductName = "GalreRen XBRL Gold" Then
                                    LicenseType = IIf(IsLicenseMultiuser, License_Type.LIC_GOLDMultiuser, License_Type.LIC_GOLD)
                                ElseIf LicenseProductName = "GalreRen XBRL Platinum" Then
                                    LicenseType = IIf(IsLicenseMultiuser, License_Type.LIC_PLATINUMMultiuser, License_Type.LIC_PLATINUM)
                                ElseIf LicenseProductName = "GalreRen XBRL Standard" Then
                                    LicenseType = IIf(IsLicenseMultiuser, License_Type.LIC_PLATINUMMultiuser, License_Type.LIC_STANDARD)
                                Else
                                    LicenseType = License_Type.DEMO_ACTIVE
                                End If
                                ' Only the local path records which machine holds the site key
                                ' here.
                                LicenseSiteKeyComputerName = ServerMachineName
                            End If

                        End If
                    End If
                ElseIf blnClientVer Then
                    ' Client path: the row must name the server as both license and site-key
                    ' computer for this year, so a client reads the server's row rather than one
                    ' of its own.
                    If DT.Select("LicenseComputerName='" & ServerMachineName & "' And SiteKeyComputerName='" & ServerMachineName & "' And FY ='" & ForFY & "'").Length > 0 Then
                        Dim Row As DataRow = DT.Select("LicenseComputerName='" & ServerMachineName & "' And SiteKeyComputerName='" & ServerMachineName & "' And FY ='" & ForFY & "'")(0)
                        ' A client takes on the server's license only when the stored row is
                        ' flagged multiuser; otherwise none of the shared values are changed.
                        If Row("IsMultiuser").ToString() = "1" Then
                            LicenseUserId = Row("UserID").ToString()
                            LicenseSiteKey = Row("SiteKey").ToString()
                            LicenseTPCRN = Row("TPCRN").ToString()
                            LicensePWD = Row("Password").ToString()
                            If Not String.IsNullOrEmpty(Row("LicenseKey").ToString()) Then

                                ' Decrypts with the SiteKey from the server's row, not with
                                ' ThisMachineSiteKey.
                                Dim objSoftLicense = Newtonsoft.Json.JsonConvert.DeserializeObject(Of PrideTor.LicenseDetailsV2)(PrideTor.TPCrypto.AesDecryptBase64ToUTF8(Row("LicenseKey").ToString().Substring(3), LicenseSiteKey))
                                If IsNothing(objSoftLicense) Then
                                    LicenseType = License_Type.DEMO_ACTIVE
                                    Exit Sub
                                Else
                                    LicenseProductName = objSoftLicense.PN
                                    LicenseFY = objSoftLicense.Ver
                                    strLicenseLocation = objSoftLicense.LO
                                    IsLicenseBlocked = objSoftLicense.IsLicenseBlocked
                                    IsLicenseMultiuser = objSoftLicense.IsMultiuser
                                    If LicenseProductName = "GalreRen XBRL Gold" Then
                                        LicenseType = IIf(IsLicenseMultiuser, License_Type.LIC_GOLDMultiuser, License_Type.LIC_GOLD)
                                    ElseIf LicenseProductName = "GalreRen XBRL Platinum" Then
                                        LicenseType = IIf(IsLicenseMultiuser, License_Type.LIC_PLATINUMMultiuser, License_Type.LIC_PLATINUM)
                                    ElseIf LicenseProductName = "GalreRen XBRL Standard" Then
                                        LicenseType = IIf(IsLicenseMultiuser, License_Type.LIC_PLATINUMMultiuser, License_Type.LIC_STANDARD)
                                    Else
                                        LicenseType = License_Type.DEMO_ACTIVE
                                    End If
                                End If

                            End If
                        End If

                    End If
                End If
            ElseIf DT.Rows.Count > 0 And DT.Select("FY <>'" & ForFY & "'").Length > 0 And (String.IsNullOrEmpty(ServerMachineName) Or ServerMachineName.Trim().ToUpper() = Environment.MachineName) Then
                ' Reached on the local path when the table has rows but none for ForFY. A row from
                ' another year supplies the saved user ID, password and location used to request
                ' the new year's license online.
                If DT.Select("SiteKey='" & TPSiteKey & "' And FY <> '" & ForFY & "'").Length > 0 Then
                    Dim Row As DataRow = DT.Select("SiteKey='" & TPSiteKey & "' And FY <> '" & ForFY & "'")(0)
                    LicenseUserId = Row("UserID").ToString()
                    LicenseSiteKey = Row("SiteKey").ToString()
                    LicenseTPCRN = Row("TPCRN").ToString()
                    LicensePWD = Row("Password").ToString()
                    strLicenseLocation = Row("Location").ToString()
                    ' This machine is passed as both license and site-key computer. ShowResponse
                    ' True shows the result message, and because no row exists for ForFY,
                    ' CheckOnlineLicense inserts one.
                    CheckOnlineLicense(LicenseUserId, LicensePWD, TPSiteKey, strLicenseLocation, Environment.MachineName, Environment.MachineName, ForFY, True, False)
                End If

            ElseIf String.IsNullOrEmpty(ServerMachineName) Or ServerMachineName.Trim().ToUpper() = Environment.MachineName Then
                ' Last resort on the local path, reached when no row carries a financial year, for
                ' example when RegistrationDetails is empty.
                CheckOldLicense(ServerMachineName)
                ' TPCRN and location come from the legacy table that CheckOldLicense reads; the
                ' online lookup needs both.
                If Not String.IsNullOrEmpty(LicenseTPCRN) And Not String.IsNullOrEmpty(strLicenseLocation) Then
                    ' The lookup is keyed by TPCRN plus this machine's site key, so no user ID or
                    ' password is needed yet.
                    Dim savedObj = PrideTor.RegistrationApi.GetLicenseByTPCRN(LicenseTPCRN, TPSiteKey, strLicenseLocation, "GalreRen XBRL", Environment.MachineName, ForFY, IsCloudHosted)
                    If savedObj.IsSuccess And Not IsNothing(savedObj.RespObj) Then
                        ' DBNull values in the response become empty strings.
                        LicenseUserId = IIf(IsDBNull(savedObj.RespObj.UserId), "", savedObj.RespObj.UserId)
                        LicensePWD = IIf(IsDBNull(savedObj.RespObj.UserPassword), "", savedObj.RespObj.UserPassword)
                        LicenseSiteKey = TPSiteKey
                        If Not String.IsNullOrEmpty(savedObj.RespObj.EncLicDetail) Then

                            ' Decrypted with this machine's site key, which is also the SiteKey
                            ' saved in the new row below.
                            Dim objSoftLicense = Newtonsoft.Json.JsonConvert.DeserializeObject(Of PrideTor.LicenseDetailsV2)(PrideTor.TPCrypto.AesDecryptBase64ToUTF8(savedObj.RespObj.EncLicDetail.Substring(3), TPSiteKey))
                            If IsNothing(objSoftLicense) Then
                                LicenseType = License_Type.DEMO_ACTIVE
                                Exit Sub
                            Else
                                LicenseProductName = objSoftLicense.PN
                                LicenseFY = objSoftLicense.Ver
                                strLicenseLocation = objSoftLicense.LO
                                IsLicenseBlocked = objSoftLicense.IsLicenseBlocked
                                IsLicenseMultiuser = objSoftLicense.IsMultiuser
                                If LicenseProductName = "GalreRen XBRL Gold" Then
                                    LicenseType = IIf(IsLicenseMultiuser, License_Type.LIC_GOLDMultiuser, License_Type.LIC_GOLD)
                                ElseIf LicenseProductName = "GalreRen XBRL Platinum" Then
                                    LicenseType = IIf(IsLicenseMultiuser, License_Type.LIC_PLATINUMMultiuser, License_Type.LIC_PLATINUM)
                                ElseIf LicenseProductName = "GalreRen XBRL Standard" Then
                                    LicenseType = IIf(IsLicenseMultiuser, License_Type.LIC_PLATINUMMultiuser, License_Type.LIC_STANDARD)
                                Else
                                    LicenseType = License_Type.DEMO_ACTIVE
                                End If

                                LicenseSiteKeyComputerName = Environment.MachineName
                                ' Saves the fetched license as a new row so a later local call for
                                ' the same year and site key is served by the first branch.
                                ' LicenseComputerName stores the caller's server name, possibly
                                ' empty, while SiteKeyComputerName is this machine.
                                StrSql = "Insert into [RegistrationDetails]([FY],[UserID],[Location],[Password],LicenseComputerName,SiteKeyComputerName,TPCRN,SiteKey,LicenseKey,BlockLicense,IsMultiuser) Values (@FY,@UserID,@Location,@Password,@LicenseComputerName,@SiteKeyComputerName,@TPCRN,@SiteKey,@LicenseKey,@BlockLicense,@IsMultiuser)"
                                Dim cmd = New SqlCommand(StrSql, cnDraleTix)
                                cmd.Parameters.AddWithValue("@FY", If(ForFY, ""))
                                cmd.Parameters.AddWithValue("@UserID", If(LicenseUserId, ""))
                                cmd.Parameters.AddWithValue("@Location", If(strLicenseLocation, ""))
                                cmd.Parameters.AddWithValue("@Password", If(LicensePWD, ""))
                                cmd.Parameters.AddWithValue("@LicenseComputerName", If(ServerMachineName, ""))
                                cmd.Parameters.AddWithValue("@SiteKeyComputerName", Environment.MachineName)
                                cmd.Parameters.AddWithValue("@TPCRN", If(LicenseTPCRN, ""))
                                cmd.Parameters.AddWithValue("@SiteKey", If(TPSiteKey, ""))
                                cmd.Parameters.AddWithValue("@LicenseKey", savedObj.RespObj.EncLicDetail)
                                ' The flag columns receive 1 or 0 from the decrypted license.
                                cmd.Parameters.AddWithValue("@BlockLicense", IIf(objSoftLicense.IsLicenseBlocked, 1, 0))
                                cmd.Parameters.AddWithValue("@IsMultiuser", IIf(objSoftLicense.IsMultiuser, 1, 0))
                                cmd.ExecuteNonQuery()
                            End If

                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            ' Errors are logged rather than rethrown, so the caller sees only the shared values
            ' set before the failure.
            Dim str = ex.Message
            Errors.LogError(ex.Message, "LicenseTool : CheckOnlineLicense")
        End Try
    End Sub
    ''' <summary>
    ''' Asks the registration service for the license tied to the given user ID, password and site
    ''' key for ForFY, applies it to the shared license variables, and updates or inserts the
    ''' matching RegistrationDetails row. ShowResponse turns message boxes on, and IsAutoRenewal
    ''' suppresses failure messages even when ShowResponse is set.
    ''' </summary>
    Public Sub CheckOnlineLicense(strUserID As String, strPassword As String, strSiteKey As String, strLocation As String, LicenseMachineName As String, strSiteKeyMachineName As String, ForFY As String, Optional ShowResponse As Boolean = False, Optional IsAutoRenewal As Boolean = False)
        ' Runs outside the Try, so a failure here reaches the caller instead of being logged.
        CheckDBConnection()
        Try
            ' Forces TLS 1.2 for the service call; this setting is process-wide and stays in
            ' effect for later connections.
            Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12
            ' Current rows are loaded only to choose between UPDATE and INSERT below.
            StrSql = "Select * from RegistrationDetails"
            Dim DaRegDet As SqlDataAdapter = New SqlDataAdapter(StrSql, cnDraleTix)
            Dim DT As DataTable = New DataTable()
            DaRegDet.Fill(DT)
            Dim cmd As SqlCommand = New SqlCommand

            Dim savedObj = PrideTor.RegistrationApi.GetLicenseByUserID(strUserID, strPassword, strSiteKey, strLocation, "GalreRen XBRL", False, strSiteKeyMachineName, ForFY)
            If savedObj.IsSuccess And Not IsNothing(savedObj.RespObj) Then
                ' The user ID comes from the service response, but the password and site key are
                ' the caller's own values.
                LicenseUserId = savedObj.RespObj.UserId
                LicensePWD = strPassword
                LicenseSiteKey = strSiteKey
                Dim IsUpdated As Boolean = False
                If Not String.IsNullOrEmpty(savedObj.RespObj.EncLicDetail) Then

                    ' Same decryption scheme as the stored rows, keyed by the caller's site key.
                    Dim objSoftLicense = Newtonsoft.Json.JsonConvert.DeserializeObject(Of PrideTor.LicenseDetailsV2)(PrideTor.TPCrypto.AesDecryptBase64ToUTF8(savedObj.RespObj.EncLicDetail.Substring(3), strSiteKey))
                    If IsNothing(objSoftLicense) Then
                        LicenseType = License_Type.DEMO_ACTIVE
                    Else
                        LicenseProductName = objSoftLicense.PN
                        ' IsUpdated is set when the license's year differs from the value
                        ' LicenseFY held before this call, which switches the message from
                        ' Activated to Updated. If LicenseFY was never set, any non-empty version
                        ' counts as a change.
                        If Not LicenseFY = objSoftLicense.Ver Then
                            IsUpdated = True
                        End If
                        LicenseFY = objSoftLicense.Ver
                        strLicenseLocation = objSoftLicense.LO
                        LicenseProductName = objSoftLicense.PN
                        LicenseFY = objSoftLicense.Ver
                        strLicenseLocation = objSoftLicense.LO
                        IsLicenseBlocked = objSoftLicense.IsLicenseBlocked
                        IsLicenseMultiuser = objSoftLicense.IsMultiuser
                        If LicenseProductName = "GalreRen XBRL Gold" Then
                            LicenseType = IIf(IsLicenseMultiuser, License_Type.LIC_GOLDMultiuser, License_Type.LIC_GOLD)
                        ElseIf LicenseProductName = "GalreRen XBRL Platinum" Then
                            LicenseType = IIf(IsLicenseMultiuser, License_Type.LIC_PLATINUMMultiuser, License_Type.LIC_PLATINUM)
                        ElseIf LicenseProductName = "GalreRen XBRL Standard" Then
                            LicenseType = IIf(IsLicenseMultiuser, License_Type.LIC_PLATINUMMultiuser, License_Type.LIC_STANDARD)
                        Else
                            LicenseType = License_Type.DEMO_ACTIVE
                        End If
                        ' Records the site-key machine passed by the caller.
                        LicenseSiteKeyComputerName = strSiteKeyMachineName

                        ' The match uses user ID, site key, ForFY and the location from the
                        ' decrypted license, not strLocation. A match leads to UPDATE; otherwise a
                        ' full row is inserted.
                        If DT.Select("UserID ='" & LicenseUserId & "' And Location='" & strLicenseLocation & "' And SiteKey='" & LicenseSiteKey & "' And FY='" & ForFY & "'").Length > 0 Then
                            ' The update rewrites machine names, license blob and flags but keeps
                            ' the stored Password and TPCRN.
                            StrSql = "Update [RegistrationDetails] Set LicenseComputerName =@LicenseComputerName, SiteKeyComputerName=@SiteKeyComputerName, LicenseKey=@LicenseKey, BlockLicense=@BlockLicense, IsMultiuser =@IsMultiuser Where UserID =@UserID And Location=@Location And SiteKey=@SiteKey And FY =@FY"
                        Else

                            StrSql = "Insert into [RegistrationDetails]([FY],[UserID],[Location],[Password],LicenseComputerName,SiteKeyComputerName,TPCRN,SiteKey,LicenseKey,BlockLicense,IsMultiuser) Values (@FY,@UserID,@Location,@Password,@LicenseComputerName,@SiteKeyComputerName,@TPCRN,@SiteKey,@LicenseKey,@BlockLicense,@IsMultiuser)"
                        End If
                        cmd = New SqlCommand(StrSql, cnDraleTix)
                        cmd.Parameters.AddWithValue("@FY", If(ForFY, ""))
                        cmd.Parameters.AddWithValue("@UserID", If(LicenseUserId, ""))
                        cmd.Parameters.AddWithValue("@Location", If(strLicenseLocation, ""))
                        cmd.Parameters.AddWithValue("@Password", If(LicensePWD, ""))
                        cmd.Parameters.AddWithValue("@LicenseComputerName", If(LicenseMachineName, ""))
                        cmd.Parameters.AddWithValue("@SiteKeyComputerName", If(strSiteKeyMachineName, ""))
                        ' TPCRN is whatever the shared LicenseTPCRN holds at this point, since the
                        ' response is not used to set it here.
                        cmd.Parameters.AddWithValue("@TPCRN", If(LicenseTPCRN, ""))
                        cmd.Parameters.AddWithValue("@SiteKey", If(LicenseSiteKey, ""))
                        cmd.Parameters.AddWithValue("@LicenseKey", savedObj.RespObj.EncLicDetail)
                        cmd.Parameters.AddWithValue("@BlockLicense", IIf(objSoftLicense.IsLicenseBlocked, 1, 0))
                        cmd.Parameters.AddWithValue("@IsMultiuser", IIf(objSoftLicense.IsMultiuser, 1, 0))
                        cmd.ExecuteNonQuery()

                    End If
                End If
                ' Messages follow any successful service reply, even one without license details,
                ' in which case LicenseFY still shows its earlier value.
                If IsUpdated And ShowResponse Then
                    MsgBox("Dear Valued Client Your License Updated for F.Y." & LicenseFY)
                ElseIf ShowResponse Then
                    MsgBox("Dear Valued Client Your License Activated for F.Y." & LicenseFY)
                End If
            Else
                ' Service failures show as error code and outcome only for interactive calls that
                ' are not auto-renewals.
                If ShowResponse And Not IsAutoRenewal Then
                    MsgBox(savedObj.ErrorCode & " - " & savedObj.TxnOutcome)
                End If
            End If

        Catch ex As Exception

            Dim str = ex.Message
            If ShowResponse And Not IsAutoRenewal Then
                MsgBox(ex.Message)
            End If
            ' Every exception is logged, whatever the message flags.
            Errors.LogError(ex.Message, "LicenseTool : CheckOnlineLicense")
        End Try
    End Sub
    ''' <summary>
    ''' Lets ImportLicFile merge any pending license file, then reads the single legacy
    ''' LicenseDetails row into strStoredSiteKey, LicenseTPCRN and strLicenseLocation. Errors are
    ''' logged and end the method through the On Error handler.
    ''' </summary>
    Public Sub CheckOldLicense(strSitekeyServerName As String)
        On Error GoTo Err_Renamed
        Dim objGetMac As New CIGetMAC.GetMacClassClass
        Dim DsTemp As New DataSet
        Dim DtTemp As New DataTable
        Dim DaTemp As SqlDataAdapter
        ' Opens a fresh connection from strRegConnectionString when the shared one is closed or
        ' broken; an open connection is reused.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        ' The import runs first, so the values read below include anything just taken from the
        ' file.
        ImportLicFile()
        ' LicenseType is reset to demo here; CheckLicenseFromDB raises it only after a successful
        ' online lookup.
        LicenseType = License_Type.DEMO_ACTIVE
        strStoredSiteKey = ""
        StrSql = "Select * from LicenseDetails"
        DaTemp = New SqlDataAdapter(StrSql, cnDraleTix)
        DaTemp.Fill(DsTemp, "LicenseDetails")
        DtTemp = DsTemp.Tables("LicenseDetails")
        If DtTemp.Rows.Count > 0 Then
            ' Only the first row is read. Stored columns are encrypted and decrypted here; a
            ' DBNull column becomes the literal "Not Available", which the non-empty checks in
            ' CheckLicenseFromDB accept.
            strStoredSiteKey = IIf(IsDBNull(DtTemp.Rows(0).Item("SiteKey")) = True, "Not Available", DecryptString(CStr(DtTemp.Rows(0).Item("SiteKey"))))
            LicenseTPCRN = IIf(IsDBNull(DtTemp.Rows(0).Item("TPCRN")) = True, "Not Available", DecryptString(CStr(DtTemp.Rows(0).Item("TPCRN"))))
            strLicenseLocation = IIf(IsDBNull(DtTemp.Rows(0).Item("Location")) = True, "Not Available", DecryptString(CStr(DtTemp.Rows(0).Item("Location"))))
        End If
Err_Outgoing:
        Exit Sub
' Any runtime error lands here, is logged with the form name, and resumes at the plain exit.
Err_Renamed:
        Call LogError(Err.Description, strFormName & " - CheckLicense")
        Resume Err_Outgoing
    End Sub
    ''' <summary>
    ''' Counts how many leading entries of SiteKey can be indexed, up to eleven. The counter
    ''' advances only after a successful read, so an index error jumps to the handler with Counter
    ''' equal to the failing index. A three-item argument fails at index 3 and returns 3, while
    ''' eleven or more items return 11.
    ''' </summary>
    Private Function GetNoOfSiteKey(SiteKey) As Integer
        On Error GoTo Err_Renamed
        Dim Counter As Integer
        Counter = 0
        While Counter <= 10
            Dim Key As String = SiteKey(Counter)
            Counter = Counter + 1
        End While
Err_Outgoing:
        Return Counter
Err_Renamed:
        Call LogError(Err.Description)
        Resume Err_Outgoing
    End Function

    ''' <summary>
    ''' Merges the license file under the startup folder into LicenseDetails and LicenseProducts,
    ''' then overwrites the file with an encrypted "1" marker so it is not imported again. The file
    ''' is a run of fixed-width fields read in sequence, so the reads below must keep their order
    ''' and widths.
    ''' </summary>
    Public Sub ImportLicFile()
        On Error GoTo Err_Renamed

        Dim DaTemp As SqlDataAdapter
        Dim DsTemp As New DataSet
        Dim DtTemp As New DataTable
        Dim DtRow As DataRow
        Dim objFileSystem As Object
        Dim objStream As Object
        Dim strfile As String
        Dim strCheckKey As String
        Dim strActCNO As String
        Dim bytActCNO As Long
        Dim strOldActCNO As Long
        Dim intNoOfProducts As Integer
        Dim i As Short
        Dim DaTemp1 As SqlDataAdapter
        Dim DsTemp1 As DataSet
        Dim DtTemp1 As DataTable
        Dim drTemp1 As DataRow

        ' Same reopen rule as in CheckOldLicense; the queries below need an open connection.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        strfile = Application.StartupPath & "\License\TPLicense.tpl"

        ' Dir returns an empty string for a missing file, so an absent file is a silent no-op.
        If Dir(strfile) = "" Then Exit Sub

        objFileSystem = CreateObject("Scripting.FileSystemObject")

        objStream = objFileSystem.GetFile(strfile)
        ' Mode 1 opens for reading and -1 selects Unicode, so each read count below is in
        ' characters.
        objStream = objStream.OpenAsTextStream(1, -1)


        ' The first character is the import marker; when it decrypts to "1" the file has already
        ' been imported and is left as it is.
        If DecryptString(objStream.read(1)) = "1" Then
            objStream.Close()
            Exit Sub
        Else
            ' Next come a one-character check key and a ten-character activation cycle number; a
            ' check key of "1" also stops the import.
            strCheckKey = DecryptString(objStream.read(1))
            strActCNO = objStream.read(10)
            ' Val turns the decrypted text into a number, and text that is not numeric yields 0.
            bytActCNO = Val(Trim(DecryptString(strActCNO)))
            If strCheckKey = "1" Then
                objStream.Close()
                Exit Sub
            End If
        End If

        StrSql = "Select * From LicenseDetails"
        DaTemp = New SqlDataAdapter(StrSql, cnDraleTix)
        DaTemp.Fill(DsTemp, "LicenseDetails")
        DtTemp = DsTemp.Tables("LicenseDetails")
        If DtTemp.Rows.Count > 0 Then
            strOldActCNO = Val(Trim(DecryptString(CStr(DtTemp.Rows(0).Item("ActivationCycleNo")))))
            ' The file is accepted only when its cycle number equals the stored one or is exactly
            ' one higher. For example, a stored 4 accepts 4 or 5 and rejects 3 or 6.
            If strOldActCNO = bytActCNO Or strOldActCNO + 1 = bytActCNO Then
                ' Fields are stored still encrypted, exactly as read, and CheckOldLicense decrypts
                ' them later. The 45 characters after the surrender date are read and discarded to
                ' keep the position aligned.
                DtTemp.Rows(0).Item("TPCRN") = objStream.read(10)
                DtTemp.Rows(0).Item("Location") = objStream.read(25)
                DtTemp.Rows(0).Item("SiteKey") = objStream.read(70)
                DtTemp.Rows(0).Item("surrenderDate") = objStream.read(22)
                DtTemp.Rows(0).Item("ActivationCycleNo") = strActCNO
                objStream.read(45)
            Else
                ' Both cycle numbers are shown multiplied by 1000, so stored 4 and file 6 appear
                ' as 4000 and 6000. The method leaves both tables unchanged.
                MsgBox("ACN Error, Failed to Import File. Please import correct file or contact GalreRen Support." & vbCrLf & "DBACN: " & strOldActCNO * 1000 & ", FLACN: " & bytActCNO * 1000)
                Exit Sub
            End If
        Else
            ' With no existing row, the cycle check is skipped and a first row is built from the
            ' file.
            strOldActCNO = 0
            drTemp1 = DtTemp.NewRow()
            drTemp1.Item("TPCRN") = objStream.read(10)
            drTemp1.Item("Location") = objStream.read(25)
            drTemp1.Item("SiteKey") = objStream.read(70)
            drTemp1.Item("surrenderDate") = objStream.read(22)
            drTemp1.Item("ActivationCycleNo") = strActCNO
            objStream.read(45)
            DtTemp.Rows.Add(drTemp1)
        End If
        Dim DtTmpComm As New SqlCommandBuilder()
        ' The command builder derives INSERT and UPDATE commands from the SELECT, so Update can
        ' write the added or changed row back.
        DtTmpComm = New SqlCommandBuilder(DaTemp)
        DaTemp.Update(DtTemp)

        ' Existing product rows are deleted before the file's list is read. The new rows are
        ' written only by the Update after the loop, so an error while reading them leaves
        ' LicenseProducts empty.
        StrSql = "DELETE FROM LicenseProducts"
        Dim cmd As New SqlCommand(StrSql, cnDraleTix)
        cmd.ExecuteNonQuery()

        ' A five-character encrypted count of the product entries that follow.
        intNoOfProducts = Val(DecryptString(objStream.read(5)))

        DsTemp1 = New DataSet
        DtTemp1 = New DataTable
        StrSql = "Select * From LicenseProducts"
        DaTemp1 = New SqlDataAdapter(StrSql, cnDraleTix)
        DaTemp1.Fill(DsTemp1, "LicenseProduct")
        DtTemp1 = DsTemp1.Tables("LicenseProduct")

        ' Each entry is 50 characters of encrypted product name, 16 of PC name and one flag
        ' character. Every entry is read to stay aligned, but only names whose decrypted text
        ' starts with the product family prefix are kept.
        For i = 1 To intNoOfProducts
            drTemp1 = DtTemp1.NewRow()
            Dim strProductName As String
            strProductName = objStream.read(50)
            drTemp1.Item("ProductName") = strProductName
            drTemp1.Item("PCName") = objStream.read(16)
            drTemp1.Item("UnlimitedClientFlag") = objStream.read(1)
            If DecryptString(strProductName).StartsWith("GalreRen XBRL") Then
                DtTemp1.Rows.Add(drTemp1)
            End If
        Next

        Dim DtTmpComm1 As New SqlCommandBuilder()
        DtTmpComm1 = New SqlCommandBuilder(DaTemp1)
        DaTemp1.Update(DtTemp1)

        objStream.Close()

        ' WRITE FILE

        objStream = objFileSystem.GetFile(strfile)
        ' Mode 2 opens for writing and replaces the whole file with the single encrypted "1",
        ' which the first check above recognises on later runs.
        objStream = objStream.OpenAsTextStream(2, -1)
        objStream.Write(EncryptString("1"))
        objStream.Close()


Err_Outgoing:
        Exit Sub
' Any error is logged under this context and the method exits; an open stream is left as it
' stands.
Err_Renamed:
        Call LogError(Err.Description, "FRMRegistration - ImportLicFile")
        Resume Err_Outgoing
    End Sub
End Class
