Option Strict On
Option Explicit On

Imports System
Imports System.Xml.Linq

' The message and data contract types of the GetLicenseFileSoap service reference (Reference.vb),
' in the shape the generated client above them expects: each operation's request and response wrap
' a body whose members are the wrapper's parameters and its XElement result.
Namespace GalreRenLicense

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GetLicenseFileRequest
        
        ''' <summary>
        ''' With IsWrapped false, this single body member is the whole SOAP body. It is written as
        ''' an element named GetLicenseFile in the service namespace, not as Body, and that element
        ''' stands in for the operation wrapper the server reads. Renaming the Name here changes
        ''' what goes on the wire, even though the field name stays the same.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLicenseFile", [Namespace]:="http://www.galreren.co.in/", Order:=0)>  _
        Public Body As GetLicenseFileRequestBody
        
        ''' <summary>
        ''' The parameterless form leaves Body as Nothing. A caller using it must set Body before
        ''' the message is sent.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Wraps an already filled body in one step. Body is a class, so the reference is stored as
        ''' given: later changes to the body object still reach the message.
        ''' </summary>
        Public Sub New(ByVal Body As GetLicenseFileRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.galreren.co.in/")>  _
    Partial Public Class GetLicenseFileRequestBody
        
        ''' <summary>
        ''' Because EmitDefaultValue is false, a Nothing strTPCRN leaves its element out of the
        ''' request instead of sending it as nil. Order 0 puts it first. Without Order the
        ''' serializer sorts members by name, which would put strLocation ahead of it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public strTPCRN As String
        
        ''' <summary>
        ''' Order 1 keeps strLocation second, after strTPCRN, whatever the alphabetical order of the
        ''' names.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public strLocation As String
        
        ''' <summary>
        ''' Both fields start as Nothing. With EmitDefaultValue false, a field that is never set
        ''' sends no element at all.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GetLicenseFileResponse
        
        ''' <summary>
        ''' The reply's body is read from the element named GetLicenseFileResponse in the same
        ''' namespace as the request element. The unwrapped form means no further wrapper sits
        ''' around it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetLicenseFileResponse", [Namespace]:="http://www.galreren.co.in/", Order:=0)>  _
        Public Body As GetLicenseFileResponseBody
        
        ''' <summary>
        ''' Leaves Body as Nothing until the reply is read into it or a caller assigns one.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the given body reference unchanged.
        ''' </summary>
        Public Sub New(ByVal Body As GetLicenseFileResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.galreren.co.in/")>  _
    Partial Public Class GetLicenseFileResponseBody
        
        ''' <summary>
        ''' The operation's entire result arrives as one XElement, and its inner structure is left
        ''' for the caller to read. With EmitDefaultValue false, a Nothing result writes no element
        ''' when this type is serialized.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public GetLicenseFileResult As System.Xml.Linq.XElement
        
        ''' <summary>
        ''' GetLicenseFileResult stays Nothing until filled.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class UpdateGSTINRequest
        
        ''' <summary>
        ''' The unwrapped body is written under the element name UpdateGSTIN, which must match the
        ''' operation name the service expects for this request.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateGSTIN", [Namespace]:="http://www.galreren.co.in/", Order:=0)>  _
        Public Body As UpdateGSTINRequestBody
        
        ''' <summary>
        ''' Leaves Body unset; assign an UpdateGSTINRequestBody before sending.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Keeps the caller's body object as the message body.
        ''' </summary>
        Public Sub New(ByVal Body As UpdateGSTINRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.galreren.co.in/")>  _
    Partial Public Class UpdateGSTINRequestBody
        
        ''' <summary>
        ''' Order 0: strTPCRN is written before strGSTIN. A Nothing value is dropped from the
        ''' request rather than sent empty.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public strTPCRN As String
        
        ''' <summary>
        ''' Order 1. Alphabetically strGSTIN would come first, so the explicit order keeps the
        ''' sequence the service defines.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public strGSTIN As String
        
        ''' <summary>
        ''' Both string fields start as Nothing and are left out of the request until they are set.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class UpdateGSTINResponse
        
        ''' <summary>
        ''' The reply body is taken from the element UpdateGSTINResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateGSTINResponse", [Namespace]:="http://www.galreren.co.in/", Order:=0)>  _
        Public Body As UpdateGSTINResponseBody
        
        ''' <summary>
        ''' Body stays Nothing until the reply fills it.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the body reference as passed.
        ''' </summary>
        Public Sub New(ByVal Body As UpdateGSTINResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.galreren.co.in/")>  _
    Partial Public Class UpdateGSTINResponseBody
        
        ''' <summary>
        ''' UpdateGSTINResult holds the reply content as a raw XElement. No typed fields are pulled
        ''' out of it here.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public UpdateGSTINResult As System.Xml.Linq.XElement
        
        ''' <summary>
        ''' The result field starts as Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class ActivateProductRequest
        
        ''' <summary>
        ''' The request body goes out as the element ActivateProduct. It is the only body part,
        ''' since Order 0 is the only order used.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="ActivateProduct", [Namespace]:="http://www.galreren.co.in/", Order:=0)>  _
        Public Body As ActivateProductRequestBody
        
        ''' <summary>
        ''' Body is Nothing after this constructor.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Sets the body in one call; the same object is referenced, not a new one.
        ''' </summary>
        Public Sub New(ByVal Body As ActivateProductRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.galreren.co.in/")>  _
    Partial Public Class ActivateProductRequestBody
        
        ''' <summary>
        ''' First of six ordered members. The explicit orders 0 to 5 send strTPCRN, strPassword,
        ''' strLocation, strProductName, strSiteKey, strClientPCName. Sorting by name would give
        ''' strClientPCName, strLocation, strPassword, strProductName, strSiteKey, strTPCRN.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public strTPCRN As String
        
        ''' <summary>
        ''' Order 1, directly after strTPCRN. When Nothing, it is omitted rather than sent as an
        ''' empty element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public strPassword As String
        
        ''' <summary>
        ''' Order 2.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public strLocation As String
        
        ''' <summary>
        ''' Order 3.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public strProductName As String
        
        ''' <summary>
        ''' Order 4. The spelling strSiteKey, with a capital K, is the member name written on the
        ''' wire, so it must match the service's contract exactly.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public strSiteKey As String
        
        ''' <summary>
        ''' Order 5, the last element of the request body.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public strClientPCName As String
        
        ''' <summary>
        ''' All six fields begin as Nothing, and each unset one is simply absent from the request.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class ActivateProductResponse
        
        ''' <summary>
        ''' The reply is read from the body element ActivateProductResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="ActivateProductResponse", [Namespace]:="http://www.galreren.co.in/", Order:=0)>  _
        Public Body As ActivateProductResponseBody
        
        ''' <summary>
        ''' Body stays Nothing until set.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Holds on to the given body.
        ''' </summary>
        Public Sub New(ByVal Body As ActivateProductResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.galreren.co.in/")>  _
    Partial Public Class ActivateProductResponseBody
        
        ''' <summary>
        ''' ActivateProductResult carries the reply as an XElement for the caller to inspect.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public ActivateProductResult As System.Xml.Linq.XElement
        
        ''' <summary>
        ''' ActivateProductResult starts as Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GetTPCRNInfoRequest
        
        ''' <summary>
        ''' The body is written as the element GetTPCRNInfo.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetTPCRNInfo", [Namespace]:="http://www.galreren.co.in/", Order:=0)>  _
        Public Body As GetTPCRNInfoRequestBody
        
        ''' <summary>
        ''' Body starts as Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the body reference as given.
        ''' </summary>
        Public Sub New(ByVal Body As GetTPCRNInfoRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.galreren.co.in/")>  _
    Partial Public Class GetTPCRNInfoRequestBody
        
        ''' <summary>
        ''' Order 0: strTPCRN comes before strPassword. Nothing values are left out of the request.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public strTPCRN As String
        
        ''' <summary>
        ''' Order 1. It would also follow strTPCRN by name, but the explicit order fixes it either
        ''' way.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public strPassword As String
        
        ''' <summary>
        ''' Both fields start as Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GetTPCRNInfoResponse
        
        ''' <summary>
        ''' Read from the element GetTPCRNInfoResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetTPCRNInfoResponse", [Namespace]:="http://www.galreren.co.in/", Order:=0)>  _
        Public Body As GetTPCRNInfoResponseBody
        
        ''' <summary>
        ''' Body is Nothing until the reply is read or a body is assigned.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the given body.
        ''' </summary>
        Public Sub New(ByVal Body As GetTPCRNInfoResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.galreren.co.in/")>  _
    Partial Public Class GetTPCRNInfoResponseBody
        
        ''' <summary>
        ''' The whole reply content arrives in GetTPCRNInfoResult as an XElement.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public GetTPCRNInfoResult As System.Xml.Linq.XElement
        
        ''' <summary>
        ''' GetTPCRNInfoResult starts as Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class UpdateProfileRequest
        
        ''' <summary>
        ''' Written as the element UpdateProfile, the one body part of the request.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateProfile", [Namespace]:="http://www.galreren.co.in/", Order:=0)>  _
        Public Body As UpdateProfileRequestBody
        
        ''' <summary>
        ''' Body starts as Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the body object passed in.
        ''' </summary>
        Public Sub New(ByVal Body As UpdateProfileRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.galreren.co.in/")>  _
    Partial Public Class UpdateProfileRequestBody
        
        ''' <summary>
        ''' Order 0 of three members: strTPCRN, strPassword, then objProfileInfo.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public strTPCRN As String
        
        ''' <summary>
        ''' Order 1.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public strPassword As String
        
        ''' <summary>
        ''' Order 2. The nested ProfileInfo is serialized as a child data contract. If it is
        ''' Nothing, EmitDefaultValue false drops the whole element, so no profile data is sent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public objProfileInfo As ProfileInfo
        
        ''' <summary>
        ''' All three members start as Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class UpdateProfileResponse
        
        ''' <summary>
        ''' Read from the element UpdateProfileResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateProfileResponse", [Namespace]:="http://www.galreren.co.in/", Order:=0)>  _
        Public Body As UpdateProfileResponseBody
        
        ''' <summary>
        ''' Body starts as Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Keeps the given body reference.
        ''' </summary>
        Public Sub New(ByVal Body As UpdateProfileResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.galreren.co.in/")>  _
    Partial Public Class UpdateProfileResponseBody
        
        ''' <summary>
        ''' UpdateProfileResult holds the reply as an XElement.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public UpdateProfileResult As System.Xml.Linq.XElement
        
        ''' <summary>
        ''' The result field starts as Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GenerateTRCRNRequest
        
        ''' <summary>
        ''' Written as the element GenerateTRCRN.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GenerateTRCRN", [Namespace]:="http://www.galreren.co.in/", Order:=0)>  _
        Public Body As GenerateTRCRNRequestBody
        
        ''' <summary>
        ''' Body starts as Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the body as passed.
        ''' </summary>
        Public Sub New(ByVal Body As GenerateTRCRNRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.galreren.co.in/")>  _
    Partial Public Class GenerateTRCRNRequestBody
        
        ''' <summary>
        ''' Order 0 puts strPassword first. Sorting by name would also put it ahead of strState.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public strPassword As String
        
        ''' <summary>
        ''' Order 1. A Nothing strState is omitted, so the request then carries strPassword alone.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public strState As String
        
        ''' <summary>
        ''' Both fields start as Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GenerateTRCRNResponse
        
        ''' <summary>
        ''' Read from the element GenerateTRCRNResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GenerateTRCRNResponse", [Namespace]:="http://www.galreren.co.in/", Order:=0)>  _
        Public Body As GenerateTRCRNResponseBody
        
        ''' <summary>
        ''' Body starts as Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the given body reference.
        ''' </summary>
        Public Sub New(ByVal Body As GenerateTRCRNResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.galreren.co.in/")>  _
    Partial Public Class GenerateTRCRNResponseBody
        
        ''' <summary>
        ''' GenerateTRCRNResult carries the reply as an XElement.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public GenerateTRCRNResult As System.Xml.Linq.XElement
        
        ''' <summary>
        ''' The result field starts as Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class RegisterFreeUserRequest
        
        ''' <summary>
        ''' Written as the element RegisterFreeUser.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="RegisterFreeUser", [Namespace]:="http://www.galreren.co.in/", Order:=0)>  _
        Public Body As RegisterFreeUserRequestBody
        
        ''' <summary>
        ''' Body starts as Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Keeps the body object passed in.
        ''' </summary>
        Public Sub New(ByVal Body As RegisterFreeUserRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.galreren.co.in/")>  _
    Partial Public Class RegisterFreeUserRequestBody
        
        ''' <summary>
        ''' Five ordered members: strEmail, strMobile, strProductCode, strSitekey, strPCName. The
        ''' explicit orders keep this sequence; sorting by name would give strEmail, strMobile,
        ''' strPCName, strProductCode, strSitekey.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public strEmail As String
        
        ''' <summary>
        ''' Order 1.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public strMobile As String
        
        ''' <summary>
        ''' Order 2, ahead of strSitekey and strPCName.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public strProductCode As String
        
        ''' <summary>
        ''' Order 3. Unlike the activation body's strSiteKey, this member is spelled strSitekey with
        ''' a lower-case k, and that spelling is the wire element name for this operation.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public strSitekey As String
        
        ''' <summary>
        ''' Order 4, the last element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public strPCName As String
        
        ''' <summary>
        ''' Every field starts as Nothing and is omitted until it is set.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class RegisterFreeUserResponse
        
        ''' <summary>
        ''' Read from the element RegisterFreeUserResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="RegisterFreeUserResponse", [Namespace]:="http://www.galreren.co.in/", Order:=0)>  _
        Public Body As RegisterFreeUserResponseBody
        
        ''' <summary>
        ''' Body starts as Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the given body.
        ''' </summary>
        Public Sub New(ByVal Body As RegisterFreeUserResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.galreren.co.in/")>  _
    Partial Public Class RegisterFreeUserResponseBody
        
        ''' <summary>
        ''' RegisterFreeUserResult holds the reply as an XElement.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public RegisterFreeUserResult As System.Xml.Linq.XElement
        
        ''' <summary>
        ''' The result field starts as Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GetRegisteredUserProfileRequest
        
        ''' <summary>
        ''' Written as the element GetRegisteredUserProfile.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetRegisteredUserProfile", [Namespace]:="http://www.galreren.co.in/", Order:=0)>  _
        Public Body As GetRegisteredUserProfileRequestBody
        
        ''' <summary>
        ''' Body starts as Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the body as passed.
        ''' </summary>
        Public Sub New(ByVal Body As GetRegisteredUserProfileRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.galreren.co.in/")>  _
    Partial Public Class GetRegisteredUserProfileRequestBody
        
        ''' <summary>
        ''' The only request member. If strMobile is Nothing, the request body element goes out with
        ''' no child.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public strMobile As String
        
        ''' <summary>
        ''' strMobile starts as Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class GetRegisteredUserProfileResponse
        
        ''' <summary>
        ''' Read from the element GetRegisteredUserProfileResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetRegisteredUserProfileResponse", [Namespace]:="http://www.galreren.co.in/", Order:=0)>  _
        Public Body As GetRegisteredUserProfileResponseBody
        
        ''' <summary>
        ''' Body starts as Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Keeps the given body reference.
        ''' </summary>
        Public Sub New(ByVal Body As GetRegisteredUserProfileResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.galreren.co.in/")>  _
    Partial Public Class GetRegisteredUserProfileResponseBody
        
        ''' <summary>
        ''' GetRegisteredUserProfileResult carries the reply as an XElement.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public GetRegisteredUserProfileResult As System.Xml.Linq.XElement
        
        ''' <summary>
        ''' The result field starts as Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class UpdateRegisteredUserProfileRequestRequest
        
        ''' <summary>
        ''' The doubled Request in the type name comes from an operation itself named
        ''' UpdateRegisteredUserProfileRequest. This body element carries that operation name, and
        ''' it is a separate operation from UpdateRegisteredUserProfile.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateRegisteredUserProfileRequest", [Namespace]:="http://www.galreren.co.in/", Order:=0)>  _
        Public Body As UpdateRegisteredUserProfileRequestRequestBody
        
        ''' <summary>
        ''' Body starts as Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the body object as given.
        ''' </summary>
        Public Sub New(ByVal Body As UpdateRegisteredUserProfileRequestRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.galreren.co.in/")>  _
    Partial Public Class UpdateRegisteredUserProfileRequestRequestBody
        
        ''' <summary>
        ''' The only member; a Nothing value leaves the element out.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public strMobile As String
        
        ''' <summary>
        ''' strMobile starts as Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class UpdateRegisteredUserProfileRequestResponse
        
        ''' <summary>
        ''' Read from the element UpdateRegisteredUserProfileRequestResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateRegisteredUserProfileRequestResponse", [Namespace]:="http://www.galreren.co.in/", Order:=0)>  _
        Public Body As UpdateRegisteredUserProfileRequestResponseBody
        
        ''' <summary>
        ''' Body starts as Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the given body.
        ''' </summary>
        Public Sub New(ByVal Body As UpdateRegisteredUserProfileRequestResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.galreren.co.in/")>  _
    Partial Public Class UpdateRegisteredUserProfileRequestResponseBody
        
        ''' <summary>
        ''' The reply content of this operation arrives as one XElement.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public UpdateRegisteredUserProfileRequestResult As System.Xml.Linq.XElement
        
        ''' <summary>
        ''' The result field starts as Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class UpdateRegisteredUserProfileRequest
        
        ''' <summary>
        ''' Written as the element UpdateRegisteredUserProfile. The message type with the doubled
        ''' Request name is the other operation.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateRegisteredUserProfile", [Namespace]:="http://www.galreren.co.in/", Order:=0)>  _
        Public Body As UpdateRegisteredUserProfileRequestBody
        
        ''' <summary>
        ''' Body starts as Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the body reference passed in.
        ''' </summary>
        Public Sub New(ByVal Body As UpdateRegisteredUserProfileRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.galreren.co.in/")>  _
    Partial Public Class UpdateRegisteredUserProfileRequestBody
        
        ''' <summary>
        ''' Order 0 of three: strMobile, strOTP, then objUserProfile.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public strMobile As String
        
        ''' <summary>
        ''' Order 1. Sorting by name would also keep it between the other two, so the explicit order
        ''' matches alphabetical here.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public strOTP As String
        
        ''' <summary>
        ''' Order 2. Nested FreeLicenseRegisteredUser contract; when Nothing, the element is dropped
        ''' from the request.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public objUserProfile As FreeLicenseRegisteredUser
        
        ''' <summary>
        ''' All three members start as Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Partial Public Class UpdateRegisteredUserProfileResponse
        
        ''' <summary>
        ''' Read from the element UpdateRegisteredUserProfileResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateRegisteredUserProfileResponse", [Namespace]:="http://www.galreren.co.in/", Order:=0)>  _
        Public Body As UpdateRegisteredUserProfileResponseBody
        
        ''' <summary>
        ''' Body starts as Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the given body.
        ''' </summary>
        Public Sub New(ByVal Body As UpdateRegisteredUserProfileResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://www.galreren.co.in/")>  _
    Partial Public Class UpdateRegisteredUserProfileResponseBody
        
        ''' <summary>
        ''' UpdateRegisteredUserProfileResult carries the reply as an XElement.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public UpdateRegisteredUserProfileResult As System.Xml.Linq.XElement
        
        ''' <summary>
        ''' The result field starts as Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ProfileInfo", [Namespace]:="http://www.galreren.co.in/")>  _
    Partial Public Class ProfileInfo
        
        ''' <summary>
        ''' ProfileInfo has no constructor of its own, so its default one leaves the strings Nothing
        ''' and the numbers and flags at their defaults. Orders 0 to 21 fix the element sequence,
        ''' starting with CompanyName.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public CompanyName As String
        
        ''' <summary>
        ''' PrefixCP1, ContactPerson1 and MobileNo1 take orders 1 to 3, grouping the first contact's
        ''' details together in the request.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public PrefixCP1 As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public ContactPerson1 As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public MobileNo1 As String
        
        ''' <summary>
        ''' The second contact's fields follow at orders 4 to 6, after all of the first contact's.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public PrefixCP2 As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public ContactPerson2 As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=6)>  _
        Public MobileNo2 As String
        
        ''' <summary>
        ''' Orders 7 and 8 place STDNo ahead of PhoneNo.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=7)>  _
        Public STDNo As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=8)>  _
        Public PhoneNo As String
        
        ''' <summary>
        ''' A Nothing GSTIN sends no element, the same as every other string member here.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=9)>  _
        Public GSTIN As String
        
        ''' <summary>
        ''' Address1 to Address3 use orders 10 to 12, then City and Pin follow at 13 and 14.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=10)>  _
        Public Address1 As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=11)>  _
        Public Address2 As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=12)>  _
        Public Address3 As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=13)>  _
        Public City As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=14)>  _
        Public Pin As String
        
        ''' <summary>
        ''' Order 15.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=15)>  _
        Public Profession As String
        
        ''' <summary>
        ''' Order 16, the last string member before the numeric and Boolean members.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=16)>  _
        Public Email As String
        
        ''' <summary>
        ''' With EmitDefaultValue false, an Integer equal to its default 0 is not written. A profile
        ''' with NoOfTaxPayer 0 therefore sends no element for it, and on the wire absence stands
        ''' for 0.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=17)>  _
        Public NoOfTaxPayer As Integer
        
        ''' <summary>
        ''' The same rule applies to Booleans, so only True values are written. A profile with only
        ''' InterestedCloudDB set to True sends that one element out of the four flags.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=18)>  _
        Public InterestedGSTDesktop As Boolean
        
        ''' <summary>
        ''' Left out when False.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=19)>  _
        Public InterestedGSTWeb As Boolean
        
        ''' <summary>
        ''' Left out when False.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=20)>  _
        Public InterestedCloudDB As Boolean
        
        ''' <summary>
        ''' Order 21, the last member. It too is written only when True.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=21)>  _
        Public InstalledGSTDesktopAppl As Boolean
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="FreeLicenseRegisteredUser", [Namespace]:="http://www.galreren.co.in/")>  _
    Partial Public Class FreeLicenseRegisteredUser
    End Class
End Namespace
