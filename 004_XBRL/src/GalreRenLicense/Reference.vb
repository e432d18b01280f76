' Calls a remote SOAP licensing and registration service through WCF. The interface declares each
' remote operation, and every operation takes and returns a wrapper message whose Body holds the
' parameters. The client class implements that interface on top of ClientBase, and offers each
' operation in two forms. One form forwards a ready-made wrapper unchanged to MyBase.Channel. The
' other takes plain arguments, builds the wrapper, sends it back through the interface and returns
' only the XElement result from the reply Body.
Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Xml.Serialization
Imports System.Xml.Linq
Imports System.ServiceModel

Namespace GalreRenLicense
    
    ''' <summary>
    ''' ConfigurationName is the contract name that endpoint entries in the application
    ''' configuration must reference, so renaming it breaks the parameterless and name-based
    ''' constructors below. Namespace qualifies the XML element names sent on the wire.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(Namespace:="http://www.galreren.co.in/", ConfigurationName:="GalreRenLicense.GetLicenseFileSoap")>  _
    Public Interface GetLicenseFileSoap
        
        ''' <summary>
        ''' Action is the SOAPAction value the service routes on and must match the service exactly.
        ''' ReplyAction "*" lets the client accept a reply carrying any action value.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.galreren.co.in/GetLicenseFile", ReplyAction:="*")>  _
        Function GetLicenseFile(ByVal request As GetLicenseFileRequest) As GetLicenseFileResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.galreren.co.in/UpdateGSTIN", ReplyAction:="*")>  _
        Function UpdateGSTIN(ByVal request As UpdateGSTINRequest) As UpdateGSTINResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.galreren.co.in/ActivateProduct", ReplyAction:="*")>  _
        Function ActivateProduct(ByVal request As ActivateProductRequest) As ActivateProductResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.galreren.co.in/GetTPCRNInfo", ReplyAction:="*")>  _
        Function GetTPCRNInfo(ByVal request As GetTPCRNInfoRequest) As GetTPCRNInfoResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.galreren.co.in/UpdateProfile", ReplyAction:="*")>  _
        Function UpdateProfile(ByVal request As UpdateProfileRequest) As UpdateProfileResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.galreren.co.in/GenerateTRCRN", ReplyAction:="*")>  _
        Function GenerateTRCRN(ByVal request As GenerateTRCRNRequest) As GenerateTRCRNResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.galreren.co.in/RegisterFreeUser", ReplyAction:="*")>  _
        Function RegisterFreeUser(ByVal request As RegisterFreeUserRequest) As RegisterFreeUserResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.galreren.co.in/GetRegisteredUserProfile", ReplyAction:="*")>  _
        Function GetRegisteredUserProfile(ByVal request As GetRegisteredUserProfileRequest) As GetRegisteredUserProfileResponse
        
        ''' <summary>
        ''' This operation's own name ends in "Request", so its wrapper types gain a second suffix,
        ''' as in UpdateRegisteredUserProfileRequestRequest. Do not confuse it with
        ''' UpdateRegisteredUserProfile below, whose request wrapper is
        ''' UpdateRegisteredUserProfileRequest.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.galreren.co.in/UpdateRegisteredUserProfileRequest", ReplyAction:="*")>  _
        Function UpdateRegisteredUserProfileRequest(ByVal request As UpdateRegisteredUserProfileRequestRequest) As UpdateRegisteredUserProfileRequestResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://www.galreren.co.in/UpdateRegisteredUserProfile", ReplyAction:="*")>  _
        Function UpdateRegisteredUserProfile(ByVal request As UpdateRegisteredUserProfileRequest) As UpdateRegisteredUserProfileResponse
    End Interface
    
    ''' <summary>
    ''' DebuggerStepThrough makes the debugger step over these members, so breakpoints are better
    ''' set in calling code. Inheriting ClientBase supplies channel creation, opening and closing,
    ''' and the Implements clause ties each method to a contract operation.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class GetLicenseFileSoapClient
        Inherits System.ServiceModel.ClientBase(Of XBRL.GalreRenLicense.GetLicenseFileSoap)
        Implements XBRL.GalreRenLicense.GetLicenseFileSoap
        
        ''' <summary>
        ''' Uses the endpoint configured for the contract's ConfigurationName. WCF throws
        ''' InvalidOperationException if the configuration has no endpoint for it, or has more than
        ''' one.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Selects a named endpoint element from configuration, for use when several endpoints
        ''' exist for the contract.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Takes binding settings from the named configuration entry but sends to the given address
        ''' string instead of the configured one.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Same as the string overload, with the address already parsed into an EndpointAddress.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Needs no configuration file at all: the caller supplies the binding and the address
        ''' directly.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' EditorBrowsable Advanced keeps this message-level overload out of the default
        ''' IntelliSense list, so callers are steered to the string overload.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Overloads Function GetLicenseFile(ByVal request As GetLicenseFileRequest) As GetLicenseFileResponse Implements GetLicenseFileSoap.GetLicenseFile
            ' ClientBase opens the channel on first use. Communication errors and SOAP faults are
            ' not caught here and reach the caller as exceptions.
            Return MyBase.Channel.GetLicenseFile(request)
        End Function
        
        ''' <summary>
        ''' Builds a fresh request and Body for each call, so nothing is shared between calls. The
        ''' arguments are copied into Body fields of the same name.
        ''' </summary>
        Overloads Function GetLicenseFile(ByVal strTPCRN As String, ByVal strLocation As String) As XElement
            Dim inValue As GetLicenseFileRequest = New GetLicenseFileRequest()
            inValue.Body = New GetLicenseFileRequestBody()
            inValue.Body.strTPCRN = strTPCRN
            inValue.Body.strLocation = strLocation
            ' Casting Me to the interface dispatches to whichever member implements the operation,
            ' here the message-level overload above.
            Dim retVal As GetLicenseFileResponse = CType(Me, GetLicenseFileSoap).GetLicenseFile(inValue)
            ' The reply Body is read without a check, so a Body of Nothing raises
            ' NullReferenceException. The XElement is returned as received, and the caller must
            ' interpret its content.
            Return retVal.Body.GetLicenseFileResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Overloads Function UpdateGSTIN(ByVal request As UpdateGSTINRequest) As UpdateGSTINResponse Implements GetLicenseFileSoap.UpdateGSTIN
            Return MyBase.Channel.UpdateGSTIN(request)
        End Function
        
        ''' <summary>
        ''' Follows the same pattern: the TPCRN identifies the record and the GSTIN string is passed
        ''' through unchanged.
        ''' </summary>
        Overloads Function UpdateGSTIN(ByVal strTPCRN As String, ByVal strGSTIN As String) As XElement
            Dim inValue As UpdateGSTINRequest = New UpdateGSTINRequest()
            inValue.Body = New UpdateGSTINRequestBody()
            inValue.Body.strTPCRN = strTPCRN
            inValue.Body.strGSTIN = strGSTIN
            Dim retVal As UpdateGSTINResponse = CType(Me, GetLicenseFileSoap).UpdateGSTIN(inValue)
            Return retVal.Body.UpdateGSTINResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Overloads Function ActivateProduct(ByVal request As ActivateProductRequest) As ActivateProductResponse Implements GetLicenseFileSoap.ActivateProduct
            Return MyBase.Channel.ActivateProduct(request)
        End Function
        
        ''' <summary>
        ''' All six parameters are String, so swapping two arguments still compiles and silently
        ''' sends values in the wrong fields. Keep the order of arguments in line with the Body
        ''' assignments below.
        ''' </summary>
        Overloads Function ActivateProduct(ByVal strTPCRN As String, ByVal strPassword As String, ByVal strLocation As String, ByVal strProductName As String, ByVal strSiteKey As String, ByVal strClientPCName As String) As XElement
            Dim inValue As ActivateProductRequest = New ActivateProductRequest()
            inValue.Body = New ActivateProductRequestBody()
            inValue.Body.strTPCRN = strTPCRN
            inValue.Body.strPassword = strPassword
            inValue.Body.strLocation = strLocation
            inValue.Body.strProductName = strProductName
            inValue.Body.strSiteKey = strSiteKey
            inValue.Body.strClientPCName = strClientPCName
            Dim retVal As ActivateProductResponse = CType(Me, GetLicenseFileSoap).ActivateProduct(inValue)
            Return retVal.Body.ActivateProductResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Overloads Function GetTPCRNInfo(ByVal request As GetTPCRNInfoRequest) As GetTPCRNInfoResponse Implements GetLicenseFileSoap.GetTPCRNInfo
            Return MyBase.Channel.GetTPCRNInfo(request)
        End Function
        
        ''' <summary>
        ''' Both strings are sent as given. The result XElement is returned without any local check
        ''' of whether the credentials were accepted.
        ''' </summary>
        Overloads Function GetTPCRNInfo(ByVal strTPCRN As String, ByVal strPassword As String) As XElement
            Dim inValue As GetTPCRNInfoRequest = New GetTPCRNInfoRequest()
            inValue.Body = New GetTPCRNInfoRequestBody()
            inValue.Body.strTPCRN = strTPCRN
            inValue.Body.strPassword = strPassword
            Dim retVal As GetTPCRNInfoResponse = CType(Me, GetLicenseFileSoap).GetTPCRNInfo(inValue)
            Return retVal.Body.GetTPCRNInfoResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Overloads Function UpdateProfile(ByVal request As UpdateProfileRequest) As UpdateProfileResponse Implements GetLicenseFileSoap.UpdateProfile
            Return MyBase.Channel.UpdateProfile(request)
        End Function
        
        ''' <summary>
        ''' The ProfileInfo object is placed in the Body by reference and serialized when the call
        ''' is made. Changes made to it after the call returns have no effect on what was sent.
        ''' </summary>
        Overloads Function UpdateProfile(ByVal strTPCRN As String, ByVal strPassword As String, ByVal objProfileInfo As ProfileInfo) As XElement
            Dim inValue As UpdateProfileRequest = New UpdateProfileRequest()
            inValue.Body = New UpdateProfileRequestBody()
            inValue.Body.strTPCRN = strTPCRN
            inValue.Body.strPassword = strPassword
            inValue.Body.objProfileInfo = objProfileInfo
            Dim retVal As UpdateProfileResponse = CType(Me, GetLicenseFileSoap).UpdateProfile(inValue)
            Return retVal.Body.UpdateProfileResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Overloads Function GenerateTRCRN(ByVal request As GenerateTRCRNRequest) As GenerateTRCRNResponse Implements GetLicenseFileSoap.GenerateTRCRN
            Return MyBase.Channel.GenerateTRCRN(request)
        End Function
        
        ''' <summary>
        ''' Unlike most operations here, this one takes no TPCRN: only a password and a state string
        ''' are sent.
        ''' </summary>
        Overloads Function GenerateTRCRN(ByVal strPassword As String, ByVal strState As String) As XElement
            Dim inValue As GenerateTRCRNRequest = New GenerateTRCRNRequest()
            inValue.Body = New GenerateTRCRNRequestBody()
            inValue.Body.strPassword = strPassword
            inValue.Body.strState = strState
            Dim retVal As GenerateTRCRNResponse = CType(Me, GetLicenseFileSoap).GenerateTRCRN(inValue)
            Return retVal.Body.GenerateTRCRNResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Overloads Function RegisterFreeUser(ByVal request As RegisterFreeUserRequest) As RegisterFreeUserResponse Implements GetLicenseFileSoap.RegisterFreeUser
            Return MyBase.Channel.RegisterFreeUser(request)
        End Function
        
        ''' <summary>
        ''' The Body field here is strSitekey, with a lower-case k, while ActivateProduct uses
        ''' strSiteKey. Each name must match its own Body type exactly.
        ''' </summary>
        Overloads Function RegisterFreeUser(ByVal strEmail As String, ByVal strMobile As String, ByVal strProductCode As String, ByVal strSitekey As String, ByVal strPCName As String) As XElement
            Dim inValue As RegisterFreeUserRequest = New RegisterFreeUserRequest()
            inValue.Body = New RegisterFreeUserRequestBody()
            inValue.Body.strEmail = strEmail
            inValue.Body.strMobile = strMobile
            inValue.Body.strProductCode = strProductCode
            inValue.Body.strSitekey = strSitekey
            inValue.Body.strPCName = strPCName
            Dim retVal As RegisterFreeUserResponse = CType(Me, GetLicenseFileSoap).RegisterFreeUser(inValue)
            Return retVal.Body.RegisterFreeUserResult
        End Function
        
        ''' <summary>
        ''' This implementation has a prefixed name, not Overloads, so the plain name
        ''' GetRegisteredUserProfile is left for the string version below.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function GalreRenLicense_GetLicenseFileSoap_GetRegisteredUserProfile(ByVal request As GetRegisteredUserProfileRequest) As GetRegisteredUserProfileResponse Implements GetLicenseFileSoap.GetRegisteredUserProfile
            Return MyBase.Channel.GetRegisteredUserProfile(request)
        End Function
        
        ''' <summary>
        ''' Because the interface member is implemented under another name, this method is the only
        ''' one callers reach by the plain name.
        ''' </summary>
        Function GetRegisteredUserProfile(ByVal strMobile As String) As XElement
            Dim inValue As GetRegisteredUserProfileRequest = New GetRegisteredUserProfileRequest()
            inValue.Body = New GetRegisteredUserProfileRequestBody()
            inValue.Body.strMobile = strMobile
            ' The cast is required here: calling through the interface is the only way the plain
            ' name reaches the renamed message-level implementation.
            Dim retVal As GetRegisteredUserProfileResponse = CType(Me, GetLicenseFileSoap).GetRegisteredUserProfile(inValue)
            Return retVal.Body.GetRegisteredUserProfileResult
        End Function
        
        ''' <summary>
        ''' Also implemented under a prefixed name, so the string overload below can keep the
        ''' operation's plain name.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function GalreRenLicense_GetLicenseFileSoap_UpdateRegisteredUserProfileRequest(ByVal request As UpdateRegisteredUserProfileRequestRequest) As UpdateRegisteredUserProfileRequestResponse Implements GetLicenseFileSoap.UpdateRegisteredUserProfileRequest
            Return MyBase.Channel.UpdateRegisteredUserProfileRequest(request)
        End Function
        
        ''' <summary>
        ''' Sends only the mobile number. The reply is returned as raw XElement content.
        ''' </summary>
        Function UpdateRegisteredUserProfileRequest(ByVal strMobile As String) As XElement
            Dim inValue As UpdateRegisteredUserProfileRequestRequest = New UpdateRegisteredUserProfileRequestRequest()
            inValue.Body = New UpdateRegisteredUserProfileRequestRequestBody()
            inValue.Body.strMobile = strMobile
            Dim retVal As UpdateRegisteredUserProfileRequestResponse = CType(Me, GetLicenseFileSoap).UpdateRegisteredUserProfileRequest(inValue)
            Return retVal.Body.UpdateRegisteredUserProfileRequestResult
        End Function
        
        ''' <summary>
        ''' Unlike the two operations above, this one keeps its plain name with Overloads, because
        ''' its string overload has a different signature.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Overloads Function UpdateRegisteredUserProfile(ByVal request As UpdateRegisteredUserProfileRequest) As UpdateRegisteredUserProfileResponse Implements GetLicenseFileSoap.UpdateRegisteredUserProfile
            Return MyBase.Channel.UpdateRegisteredUserProfile(request)
        End Function
        
        ''' <summary>
        ''' Sends the mobile number and the OTP string together with the whole
        ''' FreeLicenseRegisteredUser object, which is serialized into the Body at call time.
        ''' Nothing here checks the OTP; the call only passes it along.
        ''' </summary>
        Overloads Function UpdateRegisteredUserProfile(ByVal strMobile As String, ByVal strOTP As String, ByVal objUserProfile As FreeLicenseRegisteredUser) As XElement
            Dim inValue As UpdateRegisteredUserProfileRequest = New UpdateRegisteredUserProfileRequest()
            inValue.Body = New UpdateRegisteredUserProfileRequestBody()
            inValue.Body.strMobile = strMobile
            inValue.Body.strOTP = strOTP
            inValue.Body.objUserProfile = objUserProfile
            Dim retVal As UpdateRegisteredUserProfileResponse = CType(Me, GetLicenseFileSoap).UpdateRegisteredUserProfile(inValue)
            Return retVal.Body.UpdateRegisteredUserProfileResult
        End Function
        
    End Class
    
End Namespace
