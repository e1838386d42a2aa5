Imports System.Runtime.Serialization

Namespace RequestPageHttp
    
    ''' <summary>
    ''' The contract namespace must match the service's namespace; if it differs, the serialized
    ''' elements no longer line up with what the service reads.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class GetServiceStateAndLicencesRequestBody
        
        ''' <summary>
        ''' EmitDefaultValue:=false means a member left as Nothing is left out of the message
        ''' entirely rather than sent as a nil element. Order fixes the element sequence on the
        ''' wire, whatever order the fields are declared in, and must match the sequence the service
        ''' expects.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public webcode As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public customer As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public pass As String
        
        ''' <summary>
        ''' Unlike the string members, this one has no EmitDefaultValue:=false, so it is always
        ''' written, even when it holds the enum's zero value.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(Order:=3)>  _
        Public ssService As ServiceStates
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Arguments are stored as given and not checked; any string passed as Nothing is simply
        ''' omitted from the message.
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
    ''' Same members, order and defaults as GetServiceStateAndLicencesRequestBody, but a separate
    ''' type, so a change to one is not carried over to the other.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class GetServiceStateAndLicences_2019RequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public webcode As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public customer As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public pass As String
        
        <System.Runtime.Serialization.DataMemberAttribute(Order:=3)>  _
        Public ssService As ServiceStates
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal webcode As String, ByVal customer As String, ByVal pass As String, ByVal ssService As ServiceStates)
            MyBase.New
            Me.webcode = webcode
            Me.customer = customer
            Me.pass = pass
            Me.ssService = ssService
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class GetFileRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public webcode As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public customer As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public pass As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public DocumentName As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal webcode As String, ByVal customer As String, ByVal pass As String, ByVal DocumentName As String)
            MyBase.New
            Me.webcode = webcode
            Me.customer = customer
            Me.pass = pass
            Me.DocumentName = DocumentName
        End Sub
    End Class
    
    ''' <summary>
    ''' Same layout as GetFileRequestBody; the two types share no code, so keep their member order
    ''' and defaults in step by hand.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class GetUserFileRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public webcode As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public customer As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public pass As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public DocumentName As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal webcode As String, ByVal customer As String, ByVal pass As String, ByVal DocumentName As String)
            MyBase.New
            Me.webcode = webcode
            Me.customer = customer
            Me.pass = pass
            Me.DocumentName = DocumentName
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class UploadFileRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public webcode As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public customer As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public pass As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public filename As String
        
        ''' <summary>
        ''' The byte array is written as base64 text, so the payload grows by about a third: 3,000
        ''' bytes become 4,000 characters. Nothing leaves the element out, but an empty array is not
        ''' Nothing and is still written.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public content() As Byte
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal webcode As String, ByVal customer As String, ByVal pass As String, ByVal filename As String, ByVal content() As Byte)
            MyBase.New
            Me.webcode = webcode
            Me.customer = customer
            Me.pass = pass
            Me.filename = filename
            Me.content = content
        End Sub
    End Class
End Namespace
