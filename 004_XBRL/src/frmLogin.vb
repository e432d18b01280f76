Imports System.Data.SqlClient

''' <summary>
''' Start-up login: the user ID and password are checked against [Login Details]. ADMIN gets the
''' administrator level that User Management asks for.
''' </summary>
Public Class frmLogin

    Private Shared m_FormDefInstance As frmLogin
    Private Shared m_InitializingDefInstance As Boolean
    Public Shared Property DefInstance() As frmLogin
        Get
            ' A closed form is disposed; checking IsDisposed as well as Nothing makes the next
            ' read build a fresh form instead of returning a dead one.
            If m_FormDefInstance Is Nothing OrElse m_FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_FormDefInstance = New frmLogin()
                m_InitializingDefInstance = False
            End If
            ' Assigning to the property's own name inside Get sets the value the getter returns.
            DefInstance = m_FormDefInstance
        End Get
        Set(ByVal value As frmLogin)
            m_FormDefInstance = value
        End Set
    End Property

    Private Sub frmLogin_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = Color.FromArgb(intRed, intGreen, intBlue)
        ' Cleared on every load, so only a matching password in btnOk_Click can set it True again.
        blnSucceccfulLogin = False
        lblStatus.Text = ""
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        On Error GoTo ErrLabel
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        StrSql = "Select UserID,Password From [Login Details] Where UserID = @UserID"
        Dim cmd As New SqlCommand(StrSql, cnDraleTix)
        ' Only the user ID is trimmed; the password is compared exactly as typed.
        cmd.Parameters.AddWithValue("@UserID", Trim(txtUserID.Text))
        Dim rdr As SqlDataReader = cmd.ExecuteReader
        Dim blnValid As Boolean = False
        Dim strUser As String = ""
        While rdr.Read
            ' The server compares user IDs without case; the password must match exactly.
            If rdr("Password").ToString = txtPassword.Text Then
                blnValid = True
                ' strUser takes the UserID as stored, so typing admin against a stored Admin sets
                ' the globals to Admin.
                strUser = rdr("UserID").ToString
            End If
        End While
        rdr.Close()
        If Not blnValid Then
            lblStatus.Text = "Invalid User ID or Password."
            txtPassword.Text = ""
            txtPassword.Focus()
            Exit Sub
        End If
        strUserID = strUser
        strLoginUserName = strUser
        ' UCase makes the check case-free: a stored Admin or admin also gets the administrator
        ' level.
        blnAdminLevel = (UCase(strUser) = "ADMIN")
        blnReadOnly = False
        blnSucceccfulLogin = True
        Me.DialogResult = DialogResult.OK
        Me.Close()
        Exit Sub
' An error is logged and its text shown in lblStatus; the form stays open for another try.
ErrLabel:
        Call LogError(Err.Description, "frmLogin_btnOk_Click")
        lblStatus.Text = Err.Description
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Without a login the program does not go on.
        End
    End Sub

End Class
