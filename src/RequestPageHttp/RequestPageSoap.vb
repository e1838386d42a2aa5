' Declares the client-side SOAP contract for a remote request-page service and two enumerations
' that travel inside its messages. Each interface method maps to one remote operation, sends a
' single request wrapper object and receives a single response wrapper object, so callers build
' the matching request type, invoke the method through a WCF channel or client, and read results
' from the response type. The operations are independent: the contract imposes no call order, and
' no state is shared between them. The enums are serialized by member name, so their names form
' part of the wire format, while their numbers matter only inside .NET code.
Option Strict On
Option Explicit On


Namespace RequestPageHttp
    
    ''' <summary>
    ''' WCF matches the contract attribute of an endpoint element in configuration against this
    ''' ConfigurationName string, so renaming or moving the interface without updating that
    ''' configuration stops the client from finding its endpoint.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="RequestPageHttp.RequestPageSoap")>  _
    Public Interface RequestPageSoap
        
        ''' <summary>
        ''' The Action string becomes the SOAP action of the outgoing message, and the service
        ''' dispatches on it, so it must match the server exactly. ReplyAction "*" makes the client
        ''' accept a reply whatever action it carries.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/Check", ReplyAction:="*")>  _
        Function Check(ByVal request As ci_sign_cloud_config.RequestPageHttp.CheckRequest) As ci_sign_cloud_config.RequestPageHttp.CheckResponse
        
        ''' <summary>
        ''' Each method keeps the one-request, one-response shape: parameters and results live in
        ''' the wrapper types rather than in the method signature, so adding a field means changing
        ''' the wrapper, not this interface.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetCustomerbyDomain", ReplyAction:="*")>  _
        Function GetCustomerbyDomain(ByVal request As ci_sign_cloud_config.RequestPageHttp.GetCustomerbyDomainRequest) As ci_sign_cloud_config.RequestPageHttp.GetCustomerbyDomainResponse
        
        ''' <summary>
        ''' The method name and the last segment of the Action are spelled identically here,
        ''' including their casing, but only the Action string is seen by the server.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetCustomerByWebCode", ReplyAction:="*")>  _
        Function GetCustomerByWebCode(ByVal request As ci_sign_cloud_config.RequestPageHttp.GetCustomerByWebCodeRequest) As ci_sign_cloud_config.RequestPageHttp.GetCustomerByWebCodeResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetGSCArchiveCode", ReplyAction:="*")>  _
        Function GetGSCArchiveCode(ByVal request As ci_sign_cloud_config.RequestPageHttp.GetGSCArchiveCodeRequest) As ci_sign_cloud_config.RequestPageHttp.GetGSCArchiveCodeResponse
        
        ''' <summary>
        ''' This operation and the two user lookups below all carry "ByWebCode" in their names, yet
        ''' each has its own Action and its own request and response types, so none can stand in for
        ''' another.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetAllUsersFromCustomerByWebCode", ReplyAction:="*")>  _
        Function GetAllUsersFromCustomerByWebCode(ByVal request As ci_sign_cloud_config.RequestPageHttp.GetAllUsersFromCustomerByWebCodeRequest) As ci_sign_cloud_config.RequestPageHttp.GetAllUsersFromCustomerByWebCodeResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetUserDetailsFromCustomerByWebCode", ReplyAction:="*")>  _
        Function GetUserDetailsFromCustomerByWebCode(ByVal request As ci_sign_cloud_config.RequestPageHttp.GetUserDetailsFromCustomerByWebCodeRequest) As ci_sign_cloud_config.RequestPageHttp.GetUserDetailsFromCustomerByWebCodeResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetUserFullFromCustomerByWebCode", ReplyAction:="*")>  _
        Function GetUserFullFromCustomerByWebCode(ByVal request As ci_sign_cloud_config.RequestPageHttp.GetUserFullFromCustomerByWebCodeRequest) As ci_sign_cloud_config.RequestPageHttp.GetUserFullFromCustomerByWebCodeResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetCIUserFullFromCustomerByWebCode", ReplyAction:="*")>  _
        Function GetCIUserFullFromCustomerByWebCode(ByVal request As ci_sign_cloud_config.RequestPageHttp.GetCIUserFullFromCustomerByWebCodeRequest) As ci_sign_cloud_config.RequestPageHttp.GetCIUserFullFromCustomerByWebCodeResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetServiceState", ReplyAction:="*")>  _
        Function GetServiceState(ByVal request As ci_sign_cloud_config.RequestPageHttp.GetServiceStateRequest) As ci_sign_cloud_config.RequestPageHttp.GetServiceStateResponse
        
        ''' <summary>
        ''' This operation and its "_2019" counterpart have distinct Action strings, so both remain
        ''' callable side by side, and the caller picks one by choosing which method to invoke.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetServiceStateAndLicences", ReplyAction:="*")>  _
        Function GetServiceStateAndLicences(ByVal request As ci_sign_cloud_config.RequestPageHttp.GetServiceStateAndLicencesRequest) As ci_sign_cloud_config.RequestPageHttp.GetServiceStateAndLicencesResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetServiceStateAndLicences_2019", ReplyAction:="*")>  _
        Function GetServiceStateAndLicences_2019(ByVal request As ci_sign_cloud_config.RequestPageHttp.GetServiceStateAndLicences_2019Request) As ci_sign_cloud_config.RequestPageHttp.GetServiceStateAndLicences_2019Response
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/CheckIfUserIsMaster", ReplyAction:="*")>  _
        Function CheckIfUserIsMaster(ByVal request As ci_sign_cloud_config.RequestPageHttp.CheckIfUserIsMasterRequest) As ci_sign_cloud_config.RequestPageHttp.CheckIfUserIsMasterResponse
        
        ''' <summary>
        ''' As with the service-state pair, the "_2019" suffix yields a separate Action and separate
        ''' wrapper types, and the server treats this as a different operation from the unsuffixed
        ''' one.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/CheckIfUserIsMaster_2019", ReplyAction:="*")>  _
        Function CheckIfUserIsMaster_2019(ByVal request As ci_sign_cloud_config.RequestPageHttp.CheckIfUserIsMaster_2019Request) As ci_sign_cloud_config.RequestPageHttp.CheckIfUserIsMaster_2019Response
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetFilesList", ReplyAction:="*")>  _
        Function GetFilesList(ByVal request As ci_sign_cloud_config.RequestPageHttp.GetFilesListRequest) As ci_sign_cloud_config.RequestPageHttp.GetFilesListResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetFile", ReplyAction:="*")>  _
        Function GetFile(ByVal request As ci_sign_cloud_config.RequestPageHttp.GetFileRequest) As ci_sign_cloud_config.RequestPageHttp.GetFileResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetUserFile", ReplyAction:="*")>  _
        Function GetUserFile(ByVal request As ci_sign_cloud_config.RequestPageHttp.GetUserFileRequest) As ci_sign_cloud_config.RequestPageHttp.GetUserFileResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetUserFilesList", ReplyAction:="*")>  _
        Function GetUserFilesList(ByVal request As ci_sign_cloud_config.RequestPageHttp.GetUserFilesListRequest) As ci_sign_cloud_config.RequestPageHttp.GetUserFilesListResponse
        
        ''' <summary>
        ''' UploadFile and UploadAnyFile are separate operations with their own wrappers, and any
        ''' rule on which files each accepts lives in the server and the request types, not in this
        ''' contract.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/UploadFile", ReplyAction:="*")>  _
        Function UploadFile(ByVal request As ci_sign_cloud_config.RequestPageHttp.UploadFileRequest) As ci_sign_cloud_config.RequestPageHttp.UploadFileResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/UploadAnyFile", ReplyAction:="*")>  _
        Function UploadAnyFile(ByVal request As ci_sign_cloud_config.RequestPageHttp.UploadAnyFileRequest) As ci_sign_cloud_config.RequestPageHttp.UploadAnyFileResponse
        
        ''' <summary>
        ''' Both operations here and the next one return whatever their response types hold, and
        ''' this contract applies no decoding to it.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetSystemsCrypted", ReplyAction:="*")>  _
        Function GetSystemsCrypted(ByVal request As ci_sign_cloud_config.RequestPageHttp.GetSystemsCryptedRequest) As ci_sign_cloud_config.RequestPageHttp.GetSystemsCryptedResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetSystemStatesCrypted", ReplyAction:="*")>  _
        Function GetSystemStatesCrypted(ByVal request As ci_sign_cloud_config.RequestPageHttp.GetSystemStatesCryptedRequest) As ci_sign_cloud_config.RequestPageHttp.GetSystemStatesCryptedResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetCustomerBookings", ReplyAction:="*")>  _
        Function GetCustomerBookings(ByVal request As ci_sign_cloud_config.RequestPageHttp.GetCustomerBookingsRequest) As ci_sign_cloud_config.RequestPageHttp.GetCustomerBookingsResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetCISignatureXML", ReplyAction:="*")>  _
        Function GetCISignatureXML(ByVal request As ci_sign_cloud_config.RequestPageHttp.GetCISignatureXMLRequest) As ci_sign_cloud_config.RequestPageHttp.GetCISignatureXMLResponse
        
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetCISignature", ReplyAction:="*")>  _
        Function GetCISignature(ByVal request As ci_sign_cloud_config.RequestPageHttp.GetCISignatureRequest) As ci_sign_cloud_config.RequestPageHttp.GetCISignatureResponse
        
        ''' <summary>
        ''' TestConnection is dispatched like every other operation, so it exercises the same
        ''' endpoint, binding and action routing that the real calls use.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/TestConnection", ReplyAction:="*")>  _
        Function TestConnection(ByVal request As ci_sign_cloud_config.RequestPageHttp.TestConnectionRequest) As ci_sign_cloud_config.RequestPageHttp.TestConnectionResponse
        
    End Interface
    
    ''' <summary>
    ''' DataContract with Name "ServiceStates" fixes the XML type name and namespace this enum uses
    ''' on the wire. Renaming the .NET enum is harmless, but changing these attribute values breaks
    ''' compatibility with the service.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="ServiceStates", [Namespace]:="http://tempuri.org/")>  _
    Public Enum ServiceStates
        
        ''' <summary>
        ''' EnumMember without a Value sends the member name itself as text, so renaming any member
        ''' changes what is transmitted. Because this member is 0, an unset ServiceStates field
        ''' holds stCloudPortalServiceState.
        ''' </summary>
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        stCloudPortalServiceState = 0
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        stMainServiceState = 1
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        stCampaignServiceState = 2
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        stOofLiteServiceState = 3
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        stOutOfOfficeServiceState = 4
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        stArchiveServiceState = 5
        
        ''' <summary>
        ''' The DataContractSerializer rejects an enum value it does not recognise, so a name the
        ''' server sends that is missing from this list makes deserialization of the whole message
        ''' fail.
        ''' </summary>
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        stCiSignServiceState = 6
    End Enum
    
    ''' <summary>
    ''' The rtype enum follows the same rules as ServiceStates: its members are serialized by name
    ''' under the "rtype" data contract name, and only those names must agree with the service.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="rtype", [Namespace]:="http://tempuri.org/")>  _
    Public Enum rtype
        
        ''' <summary>
        ''' At 0, rtBoolean is also what an uninitialized rtype field holds, so a response in which
        ''' this field was never set cannot be told apart from one that really says rtBoolean.
        ''' </summary>
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        rtBoolean = 0
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        rtString = 1
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        rtToken = 2
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        rtCustomer = 3
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        rtUser = 4
        
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        rtUserList = 5
        
        ''' <summary>
        ''' This is the highest value at 6, and it is as strict as the ServiceStates list: adding a
        ''' member on the service side requires adding the same name here before such messages can
        ''' be read.
        ''' </summary>
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        rtCIUser = 6
    End Enum
    
End Namespace
