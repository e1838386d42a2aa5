' Defines the request and response shapes that a System.ServiceModel client exchanges with one
' SOAP service: a pair of message contracts for each operation, plus the data contracts they
' carry. A call starts by filling a ...RequestBody and placing it in the Body field of the
' matching ...Request message. It ends with a ...Response whose Body holds a single ...Result
' field. Most results use one of the shared return classes, which put responseState and
' responseValue first and the payload after them. Every element name, namespace and Order value
' here is part of the wire format, so renaming a field or reordering members changes what the
' service receives or what this side can read back.
Imports System.Runtime.Serialization

Namespace RequestPageHttp
    
    ''' <summary>
    ''' Body for GetServiceStateAndLicences; unlike most bodies here it has a positional constructor
    ''' as well as a parameterless one. DebuggerStepThrough makes the debugger step over its
    ''' members, and EditorBrowsable Advanced keeps it out of default member lists in editors that
    ''' honor that attribute. The DataContract namespace places every member element in the same
    ''' namespace the message contracts use, so it must stay equal to theirs.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class GetServiceStateAndLicencesRequestBody
        
        ''' <summary>
        ''' Order 0 puts webcode first in the serialized body; Order values, not declaration
        ''' sequence, decide element order. With EmitDefaultValue False, a Nothing value leaves the
        ''' element out rather than writing a nil element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public webcode As String
        
        ''' <summary>
        ''' Order 1. The member has no Name, so the field name is the element name, and renaming the
        ''' field renames the element the service reads.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public customer As String
        
        ''' <summary>
        ''' Order 2; like the two strings before it, this element is omitted entirely when the field
        ''' is Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public pass As String
        
        ''' <summary>
        ''' ssService has no EmitDefaultValue setting, so it is written on every call, even when it
        ''' holds its type's default value, and the service always sees an element for it.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=3)>  _
        Public ssService As ServiceStates
        
        ''' <summary>
        ''' Leaves every field at its default; the serializer uses this constructor, as do callers
        ''' that set fields one at a time.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Assigns the arguments in the same sequence as their Order values, so New("A", "C", "P",
        ''' s) maps to webcode, customer, pass and ssService. Swapping two string arguments still
        ''' compiles but sends each value under the wrong element name.
        ''' </summary>
        Public Sub New(ByVal webcode As String, ByVal customer As String, ByVal pass As String, ByVal ssService As ServiceStates)
            MyBase.New
            Me.webcode = webcode
            Me.customer = customer
            Me.pass = pass
            Me.ssService = ssService
        End Sub
    End Class
    
    ''' <summary>
    ''' Same member layout as GetServiceStateAndLicencesRequestBody. On the wire, only the element
    ''' name set in GetServiceStateAndLicences_2019Request tells the two operations apart, so each
    ''' class must keep matching its own operation when edited.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class GetServiceStateAndLicences_2019RequestBody
        
        ''' <summary>
        ''' Order 0; a Nothing webcode is left out of the body.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public webcode As String
        
        ''' <summary>
        ''' Order 1; omitted when Nothing, with the element named after the field.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public customer As String
        
        ''' <summary>
        ''' Order 2; omitted when Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public pass As String
        
        ''' <summary>
        ''' Always serialized, because EmitDefaultValue keeps its default of True here.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=3)>  _
        Public ssService As ServiceStates
        
        ''' <summary>
        ''' Used by the serializer when reading a message, and by callers that set fields
        ''' individually.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Positional constructor whose argument order mirrors Order 0 through 3; the array-free
        ''' fields are assigned as given, without checks.
        ''' </summary>
        Public Sub New(ByVal webcode As String, ByVal customer As String, ByVal pass As String, ByVal ssService As ServiceStates)
            MyBase.New
            Me.webcode = webcode
            Me.customer = customer
            Me.pass = pass
            Me.ssService = ssService
        End Sub
    End Class
    
    ''' <summary>
    ''' Body for GetFile: the three identifying strings plus DocumentName. Its shape matches
    ''' GetUserFileRequestBody exactly, and only the wrapping request message decides which
    ''' operation the service runs.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class GetFileRequestBody
        
        ''' <summary>
        ''' Order 0, omitted when Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public webcode As String
        
        ''' <summary>
        ''' Order 1, omitted when Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public customer As String
        
        ''' <summary>
        ''' Order 2, omitted when Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public pass As String
        
        ''' <summary>
        ''' Fourth element. Every member of this class uses EmitDefaultValue False, so a body built
        ''' with the parameterless constructor and no fields set serializes as an empty element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public DocumentName As String
        
        ''' <summary>
        ''' Parameterless constructor for the serializer and for field-by-field setup.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Assigns the arguments in Order sequence, with DocumentName last.
        ''' </summary>
        Public Sub New(ByVal webcode As String, ByVal customer As String, ByVal pass As String, ByVal DocumentName As String)
            MyBase.New
            Me.webcode = webcode
            Me.customer = customer
            Me.pass = pass
            Me.DocumentName = DocumentName
        End Sub
    End Class
    
    ''' <summary>
    ''' Body for GetUserFile, with the same four strings as GetFileRequestBody; it is sent under the
    ''' GetUserFile element instead.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class GetUserFileRequestBody
        
        ''' <summary>
        ''' Order 0, omitted when Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public webcode As String
        
        ''' <summary>
        ''' Order 1, omitted when Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public customer As String
        
        ''' <summary>
        ''' Order 2, omitted when Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public pass As String
        
        ''' <summary>
        ''' Order 3. As with GetFileRequestBody, a Nothing DocumentName means the service receives
        ''' no DocumentName element at all.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public DocumentName As String
        
        ''' <summary>
        ''' Parameterless constructor for the serializer and for field-by-field setup.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Positional constructor in Order sequence.
        ''' </summary>
        Public Sub New(ByVal webcode As String, ByVal customer As String, ByVal pass As String, ByVal DocumentName As String)
            MyBase.New
            Me.webcode = webcode
            Me.customer = customer
            Me.pass = pass
            Me.DocumentName = DocumentName
        End Sub
    End Class
    
    ''' <summary>
    ''' Body for UploadFile and the only positional-constructor body that carries binary data; the
    ''' byte content follows filename as the last element.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class UploadFileRequestBody
        
        ''' <summary>
        ''' Order 0, omitted when Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public webcode As String
        
        ''' <summary>
        ''' Order 1, omitted when Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public customer As String
        
        ''' <summary>
        ''' Order 2, omitted when Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public pass As String
        
        ''' <summary>
        ''' Order 3; the name under which the content is sent.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public filename As String
        
        ''' <summary>
        ''' The serializer writes a non-null Byte array as base64 text and drops the element when
        ''' the array is Nothing. A zero-length array is not Nothing, so it is still written, as an
        ''' empty element.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public content() As Byte
        
        ''' <summary>
        ''' Parameterless constructor for the serializer and for field-by-field setup.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the array reference without copying it, because arrays are reference types. Any
        ''' change the caller makes to that array before the message is serialized is what gets
        ''' sent.
        ''' </summary>
        Public Sub New(ByVal webcode As String, ByVal customer As String, ByVal pass As String, ByVal filename As String, ByVal content() As Byte)
            MyBase.New
            Me.webcode = webcode
            Me.customer = customer
            Me.pass = pass
            Me.filename = filename
            Me.content = content
        End Sub
    End Class

    ''' <summary>
    ''' Shared result shape for string payloads. Every return class here opens with responseState at
    ''' Order 0 and responseValue at Order 1, followed by its payload.
    ''' </summary>
    <DataContract([Namespace]:="http://tempuri.org/")>
    Public Class returnString
        ''' <summary>
        ''' Omitted when Nothing. A response without this element deserializes with responseState
        ''' Nothing, so callers reading it must allow for that.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=0)>
        Public responseState As String
        ''' <summary>
        ''' Order 1, with the same omission rule as responseState.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=1)>
        Public responseValue As String
        ''' <summary>
        ''' The string payload at Order 2; it is Nothing whenever the reply carries no returnValue
        ''' element.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=2)>
        Public returnValue As String
    End Class

    ''' <summary>
    ''' Same two leading members as returnString, with a Boolean payload.
    ''' </summary>
    <DataContract([Namespace]:="http://tempuri.org/")>
    Public Class returnBoolean
        ''' <summary>
        ''' Order 0, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=0)>
        Public responseState As String
        ''' <summary>
        ''' Order 1, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=1)>
        Public responseValue As String
        ''' <summary>
        ''' No EmitDefaultValue, so False is written explicitly rather than dropped. If the element
        ''' is missing on receipt, the field still reads False, so callers cannot tell absence from
        ''' a real False.
        ''' </summary>
        <DataMember(Order:=2)>
        Public returnValue As Boolean
    End Class

    ''' <summary>
    ''' Returns customer data as flat string members at Orders 2 to 4 rather than as a nested
    ''' object.
    ''' </summary>
    <DataContract([Namespace]:="http://tempuri.org/")>
    Public Class returnCustomer
        ''' <summary>
        ''' Order 0, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=0)>
        Public responseState As String
        ''' <summary>
        ''' Order 1, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=1)>
        Public responseValue As String
        ''' <summary>
        ''' Order 2; the element name is the field name as it stands.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=2)>
        Public customer_id As String
        ''' <summary>
        ''' Order 3, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=3)>
        Public customer_companyName As String
        ''' <summary>
        ''' Order 4 and the last element of this contract.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=4)>
        Public customer_OfficeEndPoint As String
    End Class

    ''' <summary>
    ''' One user record, used on its own inside returnUserDetails and as the item type of
    ''' returnUserList. Every member is omitted when Nothing, so a user with only displayName set
    ''' serializes as a single displayName element.
    ''' </summary>
    <DataContract([Namespace]:="http://tempuri.org/")>
    Public Class returnUser
        ''' <summary>
        ''' Order 0; inside a list, each item carries its own copy of these two status members.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=0)>
        Public responseState As String
        ''' <summary>
        ''' Order 1, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=1)>
        Public responseValue As String
        ''' <summary>
        ''' Order 2, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=2)>
        Public objectId As String
        ''' <summary>
        ''' Order 3; the element is userprincipalname in lower case, and XML names are
        ''' case-sensitive.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=3)>
        Public userprincipalname As String
        ''' <summary>
        ''' Order 4, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=4)>
        Public displayName As String
        ''' <summary>
        ''' Order 5, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=5)>
        Public mail As String
        ''' <summary>
        ''' Order 6, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=6)>
        Public givenName As String
        ''' <summary>
        ''' Order 7 and the last element; the field name is used as it stands for the element name.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=7)>
        Public sn As String
    End Class

    ''' <summary>
    ''' Result for GetAllUsersFromCustomerByWebCode: the shared status pair plus a list of
    ''' returnUser.
    ''' </summary>
    <DataContract([Namespace]:="http://tempuri.org/")>
    Public Class returnUserList
        ''' <summary>
        ''' Order 0, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=0)>
        Public responseState As String
        ''' <summary>
        ''' Order 1, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=1)>
        Public responseValue As String
        ''' <summary>
        ''' When the list is Nothing, the element is dropped; an empty list is written as an empty
        ''' element. A caller can therefore receive either Nothing or an empty list and must check
        ''' before iterating.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=2)>
        Public returnValue As System.Collections.Generic.List(Of returnUser)
    End Class

    ''' <summary>
    ''' Result for GetUserDetailsFromCustomerByWebCode; the nested returnUser has its own
    ''' responseState and responseValue, separate from the outer pair.
    ''' </summary>
    <DataContract([Namespace]:="http://tempuri.org/")>
    Public Class returnUserDetails
        ''' <summary>
        ''' Outer status at Order 0, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=0)>
        Public responseState As String
        ''' <summary>
        ''' Outer status value at Order 1, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=1)>
        Public responseValue As String
        ''' <summary>
        ''' The single user at Order 2; it is Nothing when the reply has no returnValue element.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=2)>
        Public returnValue As returnUser
    End Class

    ''' <summary>
    ''' IsWrapped False means no extra wrapper element surrounds the body. The body member's Name,
    ''' Check, stands in for the operation element, so the body is placed directly in the SOAP body
    ''' as a Check element.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Public Class CheckRequest
        ''' <summary>
        ''' For example, webcode "A", customer Nothing and pass "B" produce a Check element holding
        ''' webcode and then pass, with no customer element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="Check", [Namespace]:="http://tempuri.org/", Order:=0)>
        Public Body As CheckRequestBody
    End Class

    ''' <summary>
    ''' Check takes the three identifying strings, each dropped when Nothing.
    ''' </summary>
    <DataContract([Namespace]:="http://tempuri.org/")>
    Public Class CheckRequestBody
        ''' <summary>
        ''' Order 0, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=0)>
        Public webcode As String
        ''' <summary>
        ''' Order 1, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=1)>
        Public customer As String
        ''' <summary>
        ''' Order 2, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=2)>
        Public pass As String
    End Class

    ''' <summary>
    ''' The Name on the body member must equal the element the service returns, or the result cannot
    ''' be matched to this field.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Public Class CheckResponse
        ''' <summary>
        ''' Response element name, in the same namespace as the request.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CheckResponse", [Namespace]:="http://tempuri.org/", Order:=0)>
        Public Body As CheckResponseBody
    End Class

    ''' <summary>
    ''' Carries the Check outcome as a returnString in CheckResult.
    ''' </summary>
    <DataContract([Namespace]:="http://tempuri.org/")>
    Public Class CheckResponseBody
        ''' <summary>
        ''' The result element, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=0)>
        Public CheckResult As returnString
    End Class

    ''' <summary>
    ''' Lower-case "by" in the element name GetCustomerbyDomain must be kept exactly, because XML
    ''' names are case-sensitive.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Public Class GetCustomerbyDomainRequest
        ''' <summary>
        ''' Body element for GetCustomerbyDomain; it is placed directly in the SOAP body because
        ''' IsWrapped is False.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetCustomerbyDomain", [Namespace]:="http://tempuri.org/", Order:=0)>
        Public Body As GetCustomerbyDomainRequestBody
    End Class

    ''' <summary>
    ''' Unlike most bodies here, it sends only domain and pass, with no webcode or customer.
    ''' </summary>
    <DataContract([Namespace]:="http://tempuri.org/")>
    Public Class GetCustomerbyDomainRequestBody
        ''' <summary>
        ''' Order 0, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=0)>
        Public domain As String
        ''' <summary>
        ''' Order 1, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=1)>
        Public pass As String
    End Class

    ''' <summary>
    ''' The response element keeps the same lower-case "by" as the request.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Public Class GetCustomerbyDomainResponse
        ''' <summary>
        ''' Response element name, GetCustomerbyDomainResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetCustomerbyDomainResponse", [Namespace]:="http://tempuri.org/", Order:=0)>
        Public Body As GetCustomerbyDomainResponseBody
    End Class

    ''' <summary>
    ''' The result is a returnString.
    ''' </summary>
    <DataContract([Namespace]:="http://tempuri.org/")>
    Public Class GetCustomerbyDomainResponseBody
        ''' <summary>
        ''' The result element, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=0)>
        Public GetCustomerbyDomainResult As returnString
    End Class

    ''' <summary>
    ''' Uses upper-case "By", unlike GetCustomerbyDomain, so the two names are not interchangeable.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Public Class GetCustomerByWebCodeRequest
        ''' <summary>
        ''' Body element for GetCustomerByWebCode.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetCustomerByWebCode", [Namespace]:="http://tempuri.org/", Order:=0)>
        Public Body As GetCustomerByWebCodeRequestBody
    End Class

    ''' <summary>
    ''' The three identifying strings, each dropped when Nothing.
    ''' </summary>
    <DataContract([Namespace]:="http://tempuri.org/")>
    Public Class GetCustomerByWebCodeRequestBody
        ''' <summary>
        ''' Order 0, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=0)>
        Public webcode As String
        ''' <summary>
        ''' Order 1, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=1)>
        Public customer As String
        ''' <summary>
        ''' Order 2, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=2)>
        Public pass As String
    End Class

    ''' <summary>
    ''' Response wrapper for GetCustomerByWebCode.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Public Class GetCustomerByWebCodeResponse
        ''' <summary>
        ''' Response element name, GetCustomerByWebCodeResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetCustomerByWebCodeResponse", [Namespace]:="http://tempuri.org/", Order:=0)>
        Public Body As GetCustomerByWebCodeResponseBody
    End Class

    ''' <summary>
    ''' The only operation here whose result is returnCustomer.
    ''' </summary>
    <DataContract([Namespace]:="http://tempuri.org/")>
    Public Class GetCustomerByWebCodeResponseBody
        ''' <summary>
        ''' The result element, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=0)>
        Public GetCustomerByWebCodeResult As returnCustomer
    End Class

    ''' <summary>
    ''' Request for GetGSCArchiveCode, with the same three-string body shape as Check.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Public Class GetGSCArchiveCodeRequest
        ''' <summary>
        ''' Body element for GetGSCArchiveCode.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetGSCArchiveCode", [Namespace]:="http://tempuri.org/", Order:=0)>
        Public Body As GetGSCArchiveCodeRequestBody
    End Class

    ''' <summary>
    ''' Body fields, each dropped when Nothing.
    ''' </summary>
    <DataContract([Namespace]:="http://tempuri.org/")>
    Public Class GetGSCArchiveCodeRequestBody
        ''' <summary>
        ''' Order 0, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=0)>
        Public webcode As String
        ''' <summary>
        ''' Order 1, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=1)>
        Public customer As String
        ''' <summary>
        ''' Order 2, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=2)>
        Public pass As String
    End Class

    ''' <summary>
    ''' Response wrapper for GetGSCArchiveCode.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Public Class GetGSCArchiveCodeResponse
        ''' <summary>
        ''' Response element name, GetGSCArchiveCodeResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetGSCArchiveCodeResponse", [Namespace]:="http://tempuri.org/", Order:=0)>
        Public Body As GetGSCArchiveCodeResponseBody
    End Class

    ''' <summary>
    ''' Holds the result as a returnString.
    ''' </summary>
    <DataContract([Namespace]:="http://tempuri.org/")>
    Public Class GetGSCArchiveCodeResponseBody
        ''' <summary>
        ''' The result element, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=0)>
        Public GetGSCArchiveCodeResult As returnString
    End Class

    ''' <summary>
    ''' Request for GetAllUsersFromCustomerByWebCode, with the three-string body shape.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Public Class GetAllUsersFromCustomerByWebCodeRequest
        ''' <summary>
        ''' Body element for GetAllUsersFromCustomerByWebCode.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetAllUsersFromCustomerByWebCode", [Namespace]:="http://tempuri.org/", Order:=0)>
        Public Body As GetAllUsersFromCustomerByWebCodeRequestBody
    End Class

    ''' <summary>
    ''' Body fields, each dropped when Nothing.
    ''' </summary>
    <DataContract([Namespace]:="http://tempuri.org/")>
    Public Class GetAllUsersFromCustomerByWebCodeRequestBody
        ''' <summary>
        ''' Order 0, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=0)>
        Public webcode As String
        ''' <summary>
        ''' Order 1, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=1)>
        Public customer As String
        ''' <summary>
        ''' Order 2, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=2)>
        Public pass As String
    End Class

    ''' <summary>
    ''' Response wrapper for GetAllUsersFromCustomerByWebCode.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Public Class GetAllUsersFromCustomerByWebCodeResponse
        ''' <summary>
        ''' Response element name, GetAllUsersFromCustomerByWebCodeResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetAllUsersFromCustomerByWebCodeResponse", [Namespace]:="http://tempuri.org/", Order:=0)>
        Public Body As GetAllUsersFromCustomerByWebCodeResponseBody
    End Class

    ''' <summary>
    ''' The result is a returnUserList, whose list may be Nothing or empty.
    ''' </summary>
    <DataContract([Namespace]:="http://tempuri.org/")>
    Public Class GetAllUsersFromCustomerByWebCodeResponseBody
        ''' <summary>
        ''' The result element, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=0)>
        Public GetAllUsersFromCustomerByWebCodeResult As returnUserList
    End Class

    ''' <summary>
    ''' Request for GetUserDetailsFromCustomerByWebCode.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Public Class GetUserDetailsFromCustomerByWebCodeRequest
        ''' <summary>
        ''' Body element for GetUserDetailsFromCustomerByWebCode.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetUserDetailsFromCustomerByWebCode", [Namespace]:="http://tempuri.org/", Order:=0)>
        Public Body As GetUserDetailsFromCustomerByWebCodeRequestBody
    End Class

    ''' <summary>
    ''' Adds userNameOrEmail at Order 3, after the three shared strings.
    ''' </summary>
    <DataContract([Namespace]:="http://tempuri.org/")>
    Public Class GetUserDetailsFromCustomerByWebCodeRequestBody
        ''' <summary>
        ''' Order 0, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=0)>
        Public webcode As String
        ''' <summary>
        ''' Order 1, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=1)>
        Public customer As String
        ''' <summary>
        ''' Order 2, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=2)>
        Public pass As String
        ''' <summary>
        ''' Order 3; when Nothing, the service receives no element to look up.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=3)>
        Public userNameOrEmail As String
    End Class

    ''' <summary>
    ''' Response wrapper for GetUserDetailsFromCustomerByWebCode.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Public Class GetUserDetailsFromCustomerByWebCodeResponse
        ''' <summary>
        ''' Response element name, GetUserDetailsFromCustomerByWebCodeResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetUserDetailsFromCustomerByWebCodeResponse", [Namespace]:="http://tempuri.org/", Order:=0)>
        Public Body As GetUserDetailsFromCustomerByWebCodeResponseBody
    End Class

    ''' <summary>
    ''' The result is a returnUserDetails holding a single returnUser.
    ''' </summary>
    <DataContract([Namespace]:="http://tempuri.org/")>
    Public Class GetUserDetailsFromCustomerByWebCodeResponseBody
        ''' <summary>
        ''' The result element, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=0)>
        Public GetUserDetailsFromCustomerByWebCodeResult As returnUserDetails
    End Class

    ''' <summary>
    ''' Request for GetUserFullFromCustomerByWebCode.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Public Class GetUserFullFromCustomerByWebCodeRequest
        ''' <summary>
        ''' Body element for GetUserFullFromCustomerByWebCode.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetUserFullFromCustomerByWebCode", [Namespace]:="http://tempuri.org/", Order:=0)>
        Public Body As GetUserFullFromCustomerByWebCodeRequestBody
    End Class

    ''' <summary>
    ''' Same four members as GetUserDetailsFromCustomerByWebCodeRequestBody, but the operation's
    ''' result is a returnString rather than a returnUserDetails.
    ''' </summary>
    <DataContract([Namespace]:="http://tempuri.org/")>
    Public Class GetUserFullFromCustomerByWebCodeRequestBody
        ''' <summary>
        ''' Order 0, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=0)>
        Public webcode As String
        ''' <summary>
        ''' Order 1, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=1)>
        Public customer As String
        ''' <summary>
        ''' Order 2, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=2)>
        Public pass As String
        ''' <summary>
        ''' Order 3, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=3)>
        Public userNameOrEmail As String
    End Class

    ''' <summary>
    ''' Response wrapper for GetUserFullFromCustomerByWebCode.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Public Class GetUserFullFromCustomerByWebCodeResponse
        ''' <summary>
        ''' Response element name, GetUserFullFromCustomerByWebCodeResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetUserFullFromCustomerByWebCodeResponse", [Namespace]:="http://tempuri.org/", Order:=0)>
        Public Body As GetUserFullFromCustomerByWebCodeResponseBody
    End Class

    ''' <summary>
    ''' Holds the result as a returnString.
    ''' </summary>
    <DataContract([Namespace]:="http://tempuri.org/")>
    Public Class GetUserFullFromCustomerByWebCodeResponseBody
        ''' <summary>
        ''' The result element, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=0)>
        Public GetUserFullFromCustomerByWebCodeResult As returnString
    End Class

    ''' <summary>
    ''' Request for GetCIUserFullFromCustomerByWebCode.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Public Class GetCIUserFullFromCustomerByWebCodeRequest
        ''' <summary>
        ''' Body element for GetCIUserFullFromCustomerByWebCode.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetCIUserFullFromCustomerByWebCode", [Namespace]:="http://tempuri.org/", Order:=0)>
        Public Body As GetCIUserFullFromCustomerByWebCodeRequestBody
    End Class

    ''' <summary>
    ''' Extends the user lookup with one string and two Boolean flags after userNameOrEmail.
    ''' </summary>
    <DataContract([Namespace]:="http://tempuri.org/")>
    Public Class GetCIUserFullFromCustomerByWebCodeRequestBody
        ''' <summary>
        ''' Order 0, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=0)>
        Public webcode As String
        ''' <summary>
        ''' Order 1, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=1)>
        Public customer As String
        ''' <summary>
        ''' Order 2, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=2)>
        Public pass As String
        ''' <summary>
        ''' Order 3, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=3)>
        Public userNameOrEmail As String
        ''' <summary>
        ''' A single string at Order 4, omitted when Nothing; the field name is the element name
        ''' exactly as spelled.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=4)>
        Public AdditionaPropertiesToLoadCSV As String
        ''' <summary>
        ''' Neither flag sets EmitDefaultValue, so both are always sent, including when False.
        ''' </summary>
        <DataMember(Order:=5)>
        Public bthumbnailPhoto As Boolean
        ''' <summary>
        ''' Order 6, the last element of this body.
        ''' </summary>
        <DataMember(Order:=6)>
        Public bjpegPhoto As Boolean
    End Class

    ''' <summary>
    ''' Response wrapper for GetCIUserFullFromCustomerByWebCode.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Public Class GetCIUserFullFromCustomerByWebCodeResponse
        ''' <summary>
        ''' Response element name, GetCIUserFullFromCustomerByWebCodeResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetCIUserFullFromCustomerByWebCodeResponse", [Namespace]:="http://tempuri.org/", Order:=0)>
        Public Body As GetCIUserFullFromCustomerByWebCodeResponseBody
    End Class

    ''' <summary>
    ''' Holds the result as a returnString.
    ''' </summary>
    <DataContract([Namespace]:="http://tempuri.org/")>
    Public Class GetCIUserFullFromCustomerByWebCodeResponseBody
        ''' <summary>
        ''' The result element, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=0)>
        Public GetCIUserFullFromCustomerByWebCodeResult As returnString
    End Class

    ''' <summary>
    ''' Request for GetServiceState.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Public Class GetServiceStateRequest
        ''' <summary>
        ''' Body element for GetServiceState.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetServiceState", [Namespace]:="http://tempuri.org/", Order:=0)>
        Public Body As GetServiceStateRequestBody
    End Class

    ''' <summary>
    ''' Same four members as GetServiceStateAndLicencesRequestBody, declared separately and without
    ''' the positional constructor.
    ''' </summary>
    <DataContract([Namespace]:="http://tempuri.org/")>
    Public Class GetServiceStateRequestBody
        ''' <summary>
        ''' Order 0, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=0)>
        Public webcode As String
        ''' <summary>
        ''' Order 1, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=1)>
        Public customer As String
        ''' <summary>
        ''' Order 2, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=2)>
        Public pass As String
        ''' <summary>
        ''' Always written, as in the other ssService members.
        ''' </summary>
        <DataMember(Order:=3)>
        Public ssService As ServiceStates
    End Class

    ''' <summary>
    ''' Response wrapper for GetServiceState.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Public Class GetServiceStateResponse
        ''' <summary>
        ''' Response element name, GetServiceStateResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetServiceStateResponse", [Namespace]:="http://tempuri.org/", Order:=0)>
        Public Body As GetServiceStateResponseBody
    End Class

    ''' <summary>
    ''' Holds the result as a returnString.
    ''' </summary>
    <DataContract([Namespace]:="http://tempuri.org/")>
    Public Class GetServiceStateResponseBody
        ''' <summary>
        ''' The result element, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=0)>
        Public GetServiceStateResult As returnString
    End Class

    ''' <summary>
    ''' Reuses GetServiceStateAndLicencesRequestBody, the class declared near the top with a
    ''' positional constructor.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Public Class GetServiceStateAndLicencesRequest
        ''' <summary>
        ''' Body element for GetServiceStateAndLicences.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetServiceStateAndLicences", [Namespace]:="http://tempuri.org/", Order:=0)>
        Public Body As GetServiceStateAndLicencesRequestBody
    End Class

    ''' <summary>
    ''' Response wrapper for GetServiceStateAndLicences.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Public Class GetServiceStateAndLicencesResponse
        ''' <summary>
        ''' Response element name, GetServiceStateAndLicencesResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetServiceStateAndLicencesResponse", [Namespace]:="http://tempuri.org/", Order:=0)>
        Public Body As GetServiceStateAndLicencesResponseBody
    End Class

    ''' <summary>
    ''' Holds the result as a returnString.
    ''' </summary>
    <DataContract([Namespace]:="http://tempuri.org/")>
    Public Class GetServiceStateAndLicencesResponseBody
        ''' <summary>
        ''' The result element, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=0)>
        Public GetServiceStateAndLicencesResult As returnString
    End Class

    ''' <summary>
    ''' The _2019 variant has the same body shape; only its element names differ.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Public Class GetServiceStateAndLicences_2019Request
        ''' <summary>
        ''' Body element for GetServiceStateAndLicences_2019.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetServiceStateAndLicences_2019", [Namespace]:="http://tempuri.org/", Order:=0)>
        Public Body As GetServiceStateAndLicences_2019RequestBody
    End Class

    ''' <summary>
    ''' Response wrapper for the _2019 variant.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Public Class GetServiceStateAndLicences_2019Response
        ''' <summary>
        ''' Response element name, GetServiceStateAndLicences_2019Response.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetServiceStateAndLicences_2019Response", [Namespace]:="http://tempuri.org/", Order:=0)>
        Public Body As GetServiceStateAndLicences_2019ResponseBody
    End Class

    ''' <summary>
    ''' Holds the result as a returnString.
    ''' </summary>
    <DataContract([Namespace]:="http://tempuri.org/")>
    Public Class GetServiceStateAndLicences_2019ResponseBody
        ''' <summary>
        ''' The result element, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=0)>
        Public GetServiceStateAndLicences_2019Result As returnString
    End Class

    ''' <summary>
    ''' Request for CheckIfUserIsMaster.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Public Class CheckIfUserIsMasterRequest
        ''' <summary>
        ''' Body element for CheckIfUserIsMaster.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CheckIfUserIsMaster", [Namespace]:="http://tempuri.org/", Order:=0)>
        Public Body As CheckIfUserIsMasterRequestBody
    End Class

    ''' <summary>
    ''' Puts email at Order 1, where most bodies here place customer.
    ''' </summary>
    <DataContract([Namespace]:="http://tempuri.org/")>
    Public Class CheckIfUserIsMasterRequestBody
        ''' <summary>
        ''' Order 0, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=0)>
        Public webcode As String
        ''' <summary>
        ''' Order 1, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=1)>
        Public email As String
        ''' <summary>
        ''' Order 2, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=2)>
        Public pass As String
    End Class

    ''' <summary>
    ''' Response wrapper for CheckIfUserIsMaster.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Public Class CheckIfUserIsMasterResponse
        ''' <summary>
        ''' Response element name, CheckIfUserIsMasterResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CheckIfUserIsMasterResponse", [Namespace]:="http://tempuri.org/", Order:=0)>
        Public Body As CheckIfUserIsMasterResponseBody
    End Class

    ''' <summary>
    ''' Holds the result as a returnBoolean, whose payload reads False both when the service sends
    ''' False and when the element is missing.
    ''' </summary>
    <DataContract([Namespace]:="http://tempuri.org/")>
    Public Class CheckIfUserIsMasterResponseBody
        ''' <summary>
        ''' The result element, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=0)>
        Public CheckIfUserIsMasterResult As returnBoolean
    End Class

    ''' <summary>
    ''' The _2019 variant of CheckIfUserIsMaster, with an identical body layout under its own
    ''' element names.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Public Class CheckIfUserIsMaster_2019Request
        ''' <summary>
        ''' Body element for CheckIfUserIsMaster_2019.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CheckIfUserIsMaster_2019", [Namespace]:="http://tempuri.org/", Order:=0)>
        Public Body As CheckIfUserIsMaster_2019RequestBody
    End Class

    ''' <summary>
    ''' Body fields; email again sits at Order 1.
    ''' </summary>
    <DataContract([Namespace]:="http://tempuri.org/")>
    Public Class CheckIfUserIsMaster_2019RequestBody
        ''' <summary>
        ''' Order 0, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=0)>
        Public webcode As String
        ''' <summary>
        ''' Order 1, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=1)>
        Public email As String
        ''' <summary>
        ''' Order 2, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=2)>
        Public pass As String
    End Class

    ''' <summary>
    ''' Response wrapper for the _2019 variant.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Public Class CheckIfUserIsMaster_2019Response
        ''' <summary>
        ''' Response element name, CheckIfUserIsMaster_2019Response.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="CheckIfUserIsMaster_2019Response", [Namespace]:="http://tempuri.org/", Order:=0)>
        Public Body As CheckIfUserIsMaster_2019ResponseBody
    End Class

    ''' <summary>
    ''' Holds the result as a returnBoolean.
    ''' </summary>
    <DataContract([Namespace]:="http://tempuri.org/")>
    Public Class CheckIfUserIsMaster_2019ResponseBody
        ''' <summary>
        ''' The result element, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=0)>
        Public CheckIfUserIsMaster_2019Result As returnBoolean
    End Class

    ''' <summary>
    ''' Request for GetFilesList, with the three-string body shape.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Public Class GetFilesListRequest
        ''' <summary>
        ''' Body element for GetFilesList.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetFilesList", [Namespace]:="http://tempuri.org/", Order:=0)>
        Public Body As GetFilesListRequestBody
    End Class

    ''' <summary>
    ''' Body fields, each dropped when Nothing.
    ''' </summary>
    <DataContract([Namespace]:="http://tempuri.org/")>
    Public Class GetFilesListRequestBody
        ''' <summary>
        ''' Order 0, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=0)>
        Public webcode As String
        ''' <summary>
        ''' Order 1, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=1)>
        Public customer As String
        ''' <summary>
        ''' Order 2, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=2)>
        Public pass As String
    End Class

    ''' <summary>
    ''' Response wrapper for GetFilesList.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Public Class GetFilesListResponse
        ''' <summary>
        ''' Response element name, GetFilesListResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetFilesListResponse", [Namespace]:="http://tempuri.org/", Order:=0)>
        Public Body As GetFilesListResponseBody
    End Class

    ''' <summary>
    ''' The list comes back as a returnString.
    ''' </summary>
    <DataContract([Namespace]:="http://tempuri.org/")>
    Public Class GetFilesListResponseBody
        ''' <summary>
        ''' The result element, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=0)>
        Public GetFilesListResult As returnString
    End Class

    ''' <summary>
    ''' Request for GetFile; it reuses GetFileRequestBody.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Public Class GetFileRequest
        ''' <summary>
        ''' Body element for GetFile.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetFile", [Namespace]:="http://tempuri.org/", Order:=0)>
        Public Body As GetFileRequestBody
    End Class

    ''' <summary>
    ''' Response wrapper for GetFile.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Public Class GetFileResponse
        ''' <summary>
        ''' Response element name, GetFileResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetFileResponse", [Namespace]:="http://tempuri.org/", Order:=0)>
        Public Body As GetFileResponseBody
    End Class

    ''' <summary>
    ''' Returns the file as a raw Byte array, with no responseState or responseValue.
    ''' </summary>
    <DataContract([Namespace]:="http://tempuri.org/")>
    Public Class GetFileResponseBody
        ''' <summary>
        ''' Read from base64. It is Nothing when the reply has no GetFileResult element, so callers
        ''' must check it before reading its length.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=0)>
        Public GetFileResult() As Byte
    End Class

    ''' <summary>
    ''' Request for GetUserFile; it reuses GetUserFileRequestBody.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Public Class GetUserFileRequest
        ''' <summary>
        ''' Body element for GetUserFile.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetUserFile", [Namespace]:="http://tempuri.org/", Order:=0)>
        Public Body As GetUserFileRequestBody
    End Class

    ''' <summary>
    ''' Response wrapper for GetUserFile.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Public Class GetUserFileResponse
        ''' <summary>
        ''' Response element name, GetUserFileResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetUserFileResponse", [Namespace]:="http://tempuri.org/", Order:=0)>
        Public Body As GetUserFileResponseBody
    End Class

    ''' <summary>
    ''' Returns raw bytes, like GetFileResponseBody.
    ''' </summary>
    <DataContract([Namespace]:="http://tempuri.org/")>
    Public Class GetUserFileResponseBody
        ''' <summary>
        ''' It is Nothing when the element is absent, so callers must check it before use.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=0)>
        Public GetUserFileResult() As Byte
    End Class

    ''' <summary>
    ''' Request for GetUserFilesList.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Public Class GetUserFilesListRequest
        ''' <summary>
        ''' Body element for GetUserFilesList.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetUserFilesList", [Namespace]:="http://tempuri.org/", Order:=0)>
        Public Body As GetUserFilesListRequestBody
    End Class

    ''' <summary>
    ''' Body fields, each dropped when Nothing.
    ''' </summary>
    <DataContract([Namespace]:="http://tempuri.org/")>
    Public Class GetUserFilesListRequestBody
        ''' <summary>
        ''' Order 0, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=0)>
        Public webcode As String
        ''' <summary>
        ''' Order 1, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=1)>
        Public customer As String
        ''' <summary>
        ''' Order 2, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=2)>
        Public pass As String
    End Class

    ''' <summary>
    ''' Response wrapper for GetUserFilesList.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Public Class GetUserFilesListResponse
        ''' <summary>
        ''' Response element name, GetUserFilesListResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetUserFilesListResponse", [Namespace]:="http://tempuri.org/", Order:=0)>
        Public Body As GetUserFilesListResponseBody
    End Class

    ''' <summary>
    ''' Holds the result as a returnString.
    ''' </summary>
    <DataContract([Namespace]:="http://tempuri.org/")>
    Public Class GetUserFilesListResponseBody
        ''' <summary>
        ''' The result element, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=0)>
        Public GetUserFilesListResult As returnString
    End Class

    ''' <summary>
    ''' Request for UploadFile; it reuses UploadFileRequestBody with its five members.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Public Class UploadFileRequest
        ''' <summary>
        ''' Body element for UploadFile.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UploadFile", [Namespace]:="http://tempuri.org/", Order:=0)>
        Public Body As UploadFileRequestBody
    End Class

    ''' <summary>
    ''' Response wrapper for UploadFile.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Public Class UploadFileResponse
        ''' <summary>
        ''' Response element name, UploadFileResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UploadFileResponse", [Namespace]:="http://tempuri.org/", Order:=0)>
        Public Body As UploadFileResponseBody
    End Class

    ''' <summary>
    ''' A bare Boolean result with no status strings.
    ''' </summary>
    <DataContract([Namespace]:="http://tempuri.org/")>
    Public Class UploadFileResponseBody
        ''' <summary>
        ''' Always written; if the element is absent on receipt, the field reads False.
        ''' </summary>
        <DataMember(Order:=0)>
        Public UploadFileResult As Boolean
    End Class

    ''' <summary>
    ''' Request for UploadAnyFile.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Public Class UploadAnyFileRequest
        ''' <summary>
        ''' Body element for UploadAnyFile.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UploadAnyFile", [Namespace]:="http://tempuri.org/", Order:=0)>
        Public Body As UploadAnyFileRequestBody
    End Class

    ''' <summary>
    ''' Places sPath, sLocation and sPathRelative between pass and filename, with content last at
    ''' Order 7.
    ''' </summary>
    <DataContract([Namespace]:="http://tempuri.org/")>
    Public Class UploadAnyFileRequestBody
        ''' <summary>
        ''' Order 0, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=0)>
        Public webcode As String
        ''' <summary>
        ''' Order 1, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=1)>
        Public customer As String
        ''' <summary>
        ''' Order 2, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=2)>
        Public pass As String
        ''' <summary>
        ''' Order 3, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=3)>
        Public sPath As String
        ''' <summary>
        ''' Order 4, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=4)>
        Public sLocation As String
        ''' <summary>
        ''' Order 5, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=5)>
        Public sPathRelative As String
        ''' <summary>
        ''' Order 6, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=6)>
        Public filename As String
        ''' <summary>
        ''' Written as base64 when set; a Nothing array sends no content element.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=7)>
        Public content() As Byte
    End Class

    ''' <summary>
    ''' Response wrapper for UploadAnyFile.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Public Class UploadAnyFileResponse
        ''' <summary>
        ''' Response element name, UploadAnyFileResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UploadAnyFileResponse", [Namespace]:="http://tempuri.org/", Order:=0)>
        Public Body As UploadAnyFileResponseBody
    End Class

    ''' <summary>
    ''' A bare Boolean result.
    ''' </summary>
    <DataContract([Namespace]:="http://tempuri.org/")>
    Public Class UploadAnyFileResponseBody
        ''' <summary>
        ''' Always written, with False as the value read when the element is missing.
        ''' </summary>
        <DataMember(Order:=0)>
        Public UploadAnyFileResult As Boolean
    End Class

    ''' <summary>
    ''' Request for GetSystemsCrypted.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Public Class GetSystemsCryptedRequest
        ''' <summary>
        ''' Body element for GetSystemsCrypted.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetSystemsCrypted", [Namespace]:="http://tempuri.org/", Order:=0)>
        Public Body As GetSystemsCryptedRequestBody
    End Class

    ''' <summary>
    ''' Carries only spath and sFile, without webcode, customer or pass.
    ''' </summary>
    <DataContract([Namespace]:="http://tempuri.org/")>
    Public Class GetSystemsCryptedRequestBody
        ''' <summary>
        ''' Order 0; the lower-case field name is the element name.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=0)>
        Public spath As String
        ''' <summary>
        ''' Order 1, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=1)>
        Public sFile As String
    End Class

    ''' <summary>
    ''' Response wrapper for GetSystemsCrypted.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Public Class GetSystemsCryptedResponse
        ''' <summary>
        ''' Response element name, GetSystemsCryptedResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetSystemsCryptedResponse", [Namespace]:="http://tempuri.org/", Order:=0)>
        Public Body As GetSystemsCryptedResponseBody
    End Class

    ''' <summary>
    ''' Holds the result as a returnString.
    ''' </summary>
    <DataContract([Namespace]:="http://tempuri.org/")>
    Public Class GetSystemsCryptedResponseBody
        ''' <summary>
        ''' The result element, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=0)>
        Public GetSystemsCryptedResult As returnString
    End Class

    ''' <summary>
    ''' Request for GetSystemStatesCrypted, with the same two-member body shape as
    ''' GetSystemsCrypted.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Public Class GetSystemStatesCryptedRequest
        ''' <summary>
        ''' Body element for GetSystemStatesCrypted.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetSystemStatesCrypted", [Namespace]:="http://tempuri.org/", Order:=0)>
        Public Body As GetSystemStatesCryptedRequestBody
    End Class

    ''' <summary>
    ''' Body fields, each dropped when Nothing.
    ''' </summary>
    <DataContract([Namespace]:="http://tempuri.org/")>
    Public Class GetSystemStatesCryptedRequestBody
        ''' <summary>
        ''' Order 0, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=0)>
        Public spath As String
        ''' <summary>
        ''' Order 1, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=1)>
        Public sFile As String
    End Class

    ''' <summary>
    ''' Response wrapper for GetSystemStatesCrypted.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Public Class GetSystemStatesCryptedResponse
        ''' <summary>
        ''' Response element name, GetSystemStatesCryptedResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetSystemStatesCryptedResponse", [Namespace]:="http://tempuri.org/", Order:=0)>
        Public Body As GetSystemStatesCryptedResponseBody
    End Class

    ''' <summary>
    ''' Holds the result as a returnString.
    ''' </summary>
    <DataContract([Namespace]:="http://tempuri.org/")>
    Public Class GetSystemStatesCryptedResponseBody
        ''' <summary>
        ''' The result element, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=0)>
        Public GetSystemStatesCryptedResult As returnString
    End Class

    ''' <summary>
    ''' Request for GetCustomerBookings.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Public Class GetCustomerBookingsRequest
        ''' <summary>
        ''' Body element for GetCustomerBookings.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetCustomerBookings", [Namespace]:="http://tempuri.org/", Order:=0)>
        Public Body As GetCustomerBookingsRequestBody
    End Class

    ''' <summary>
    ''' Sends webcode and sEmail only.
    ''' </summary>
    <DataContract([Namespace]:="http://tempuri.org/")>
    Public Class GetCustomerBookingsRequestBody
        ''' <summary>
        ''' Order 0, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=0)>
        Public webcode As String
        ''' <summary>
        ''' Order 1, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=1)>
        Public sEmail As String
    End Class

    ''' <summary>
    ''' Response wrapper for GetCustomerBookings.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Public Class GetCustomerBookingsResponse
        ''' <summary>
        ''' Response element name, GetCustomerBookingsResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetCustomerBookingsResponse", [Namespace]:="http://tempuri.org/", Order:=0)>
        Public Body As GetCustomerBookingsResponseBody
    End Class

    ''' <summary>
    ''' Holds the result as a returnString.
    ''' </summary>
    <DataContract([Namespace]:="http://tempuri.org/")>
    Public Class GetCustomerBookingsResponseBody
        ''' <summary>
        ''' The result element, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=0)>
        Public GetCustomerBookingsResult As returnString
    End Class

    ''' <summary>
    ''' Request for GetCISignatureXML, with the same two-string body shape as GetCustomerBookings.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Public Class GetCISignatureXMLRequest
        ''' <summary>
        ''' Body element for GetCISignatureXML.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetCISignatureXML", [Namespace]:="http://tempuri.org/", Order:=0)>
        Public Body As GetCISignatureXMLRequestBody
    End Class

    ''' <summary>
    ''' Body fields, each dropped when Nothing.
    ''' </summary>
    <DataContract([Namespace]:="http://tempuri.org/")>
    Public Class GetCISignatureXMLRequestBody
        ''' <summary>
        ''' Order 0, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=0)>
        Public webcode As String
        ''' <summary>
        ''' Order 1, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=1)>
        Public sEmail As String
    End Class

    ''' <summary>
    ''' Response wrapper for GetCISignatureXML.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Public Class GetCISignatureXMLResponse
        ''' <summary>
        ''' Response element name, GetCISignatureXMLResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetCISignatureXMLResponse", [Namespace]:="http://tempuri.org/", Order:=0)>
        Public Body As GetCISignatureXMLResponseBody
    End Class

    ''' <summary>
    ''' Holds the result as a returnString.
    ''' </summary>
    <DataContract([Namespace]:="http://tempuri.org/")>
    Public Class GetCISignatureXMLResponseBody
        ''' <summary>
        ''' The result element, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=0)>
        Public GetCISignatureXMLResult As returnString
    End Class

    ''' <summary>
    ''' Request for GetCISignature; it adds sSignature to the webcode and sEmail pair.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Public Class GetCISignatureRequest
        ''' <summary>
        ''' Body element for GetCISignature.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetCISignature", [Namespace]:="http://tempuri.org/", Order:=0)>
        Public Body As GetCISignatureRequestBody
    End Class

    ''' <summary>
    ''' Body fields in Order 0 to 2.
    ''' </summary>
    <DataContract([Namespace]:="http://tempuri.org/")>
    Public Class GetCISignatureRequestBody
        ''' <summary>
        ''' Order 0, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=0)>
        Public webcode As String
        ''' <summary>
        ''' Order 1, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=1)>
        Public sEmail As String
        ''' <summary>
        ''' Order 2; when Nothing, the service receives only webcode and sEmail.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=2)>
        Public sSignature As String
    End Class

    ''' <summary>
    ''' Response wrapper for GetCISignature.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Public Class GetCISignatureResponse
        ''' <summary>
        ''' Response element name, GetCISignatureResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="GetCISignatureResponse", [Namespace]:="http://tempuri.org/", Order:=0)>
        Public Body As GetCISignatureResponseBody
    End Class

    ''' <summary>
    ''' Holds the result as a returnString.
    ''' </summary>
    <DataContract([Namespace]:="http://tempuri.org/")>
    Public Class GetCISignatureResponseBody
        ''' <summary>
        ''' The result element, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=0)>
        Public GetCISignatureResult As returnString
    End Class

    ''' <summary>
    ''' Request for TestConnection.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Public Class TestConnectionRequest
        ''' <summary>
        ''' Body element for TestConnection.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="TestConnection", [Namespace]:="http://tempuri.org/", Order:=0)>
        Public Body As TestConnectionRequestBody
    End Class

    ''' <summary>
    ''' The smallest body here; if webcode is Nothing, it serializes as an empty TestConnection
    ''' element.
    ''' </summary>
    <DataContract([Namespace]:="http://tempuri.org/")>
    Public Class TestConnectionRequestBody
        ''' <summary>
        ''' Order 0, omitted when Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=0)>
        Public webcode As String
    End Class

    ''' <summary>
    ''' Response wrapper for TestConnection.
    ''' </summary>
    <System.ServiceModel.MessageContractAttribute(IsWrapped:=False)>
    Public Class TestConnectionResponse
        ''' <summary>
        ''' Response element name, TestConnectionResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="TestConnectionResponse", [Namespace]:="http://tempuri.org/", Order:=0)>
        Public Body As TestConnectionResponseBody
    End Class

    ''' <summary>
    ''' Holds the result as a returnString.
    ''' </summary>
    <DataContract([Namespace]:="http://tempuri.org/")>
    Public Class TestConnectionResponseBody
        ''' <summary>
        ''' The result element, omitted when Nothing, in which case callers see TestConnectionResult
        ''' as Nothing.
        ''' </summary>
        <DataMember(EmitDefaultValue:=False, Order:=0)>
        Public TestConnectionResult As returnString
    End Class
End Namespace
