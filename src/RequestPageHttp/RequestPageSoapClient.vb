' Wraps the RequestPageSoap service contract in a WCF ClientBase client, so callers can invoke
' each remote operation with plain arguments. Every operation appears twice. One form implements
' the interface member and hands a ready-made request object to MyBase.Channel. The other overload
' fills a new request body from its parameters, calls the first form through the interface and
' unwraps the single result field from the response body. The endpoint, binding and address are
' fixed at construction, and the channel built from them serves all later calls on the instance.
' No method catches anything, so communication errors and error replies from the service reach the
' caller as exceptions.
Option Strict On
Option Explicit On


Namespace RequestPageHttp
	
	''' <summary>
	''' DebuggerStepThrough makes the debugger step over every member here, so to watch a call go
	''' out, set a breakpoint in the calling code rather than stepping into the wrapper.
	''' </summary>
	<System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
	Public Class RequestPageSoapClient
		Inherits System.ServiceModel.ClientBase(Of RequestPageSoap)
		Implements RequestPageSoap
		
		''' <summary>
		''' Uses the single endpoint configured for RequestPageSoap in the application config. With
		''' no such endpoint, or with several, construction throws. StartModul writes
		''' galveno-sign-cloud-config.exe.config into the install folder only when that file is missing.
		''' </summary>
		Public Sub New()
			MyBase.New
		End Sub
		
		''' <summary>
		''' Chooses the client endpoint in configuration whose name matches; this is required when
		''' more than one endpoint for this contract is configured, and an unknown name makes
		''' construction throw.
		''' </summary>
		Public Sub New(ByVal endpointConfigurationName As String)
			MyBase.New(endpointConfigurationName)
		End Sub
		
		''' <summary>
		''' Takes binding and behaviours from the named endpoint but sends to this address instead;
		''' the string becomes an EndpointAddress, so it has to be an absolute URI.
		''' </summary>
		Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
			MyBase.New(endpointConfigurationName, remoteAddress)
		End Sub
		
		''' <summary>
		''' Same as the string form, but the address object can also carry an identity and headers
		''' that a bare string cannot.
		''' </summary>
		Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
			MyBase.New(endpointConfigurationName, remoteAddress)
		End Sub
		
		''' <summary>
		''' Reads nothing from configuration: binding and address both come from the caller, so this
		''' constructor still works when no config file or endpoint entry exists.
		''' </summary>
		Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
			MyBase.New(binding, remoteAddress)
		End Sub
		
		''' <summary>
		''' Request-object form of Check, which the overload below also goes through. Each call uses
		''' the channel that ClientBase builds from the constructor's endpoint, and the client opens
		''' on first use, so one instance can serve many calls in turn.
		''' </summary>
		<System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
		Public Function Check(ByVal request As CheckRequest) As CheckResponse Implements RequestPageSoap.Check
			Return MyBase.Channel.Check(request)
		End Function
		
		''' <summary>
		''' Copies webcode, customer and pass into a fresh request body exactly as given, with no
		''' trimming, validation or defaulting, then keeps only CheckResult and drops the rest of
		''' the response.
		''' </summary>
		Public Function Check(ByVal webcode As String, ByVal customer As String, ByVal pass As String) As returnString
			Dim inValue As CheckRequest = New CheckRequest()
			inValue.Body = New CheckRequestBody()
			inValue.Body.webcode = webcode
			inValue.Body.customer = customer
			inValue.Body.pass = pass
			' Casting to the interface reaches whichever class member implements
			' RequestPageSoap.Check, whatever it is named here; the TestConnection wrapper further
			' down depends on exactly this.
			Dim retVal As CheckResponse = CType(Me,RequestPageSoap).Check(inValue)
			' Body is read without a check, so a response that arrives without a body raises a
			' NullReferenceException here instead of returning Nothing.
			Return retVal.Body.CheckResult
		End Function
		
		<System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
		Public Function GetCustomerbyDomain(ByVal request As GetCustomerbyDomainRequest) As GetCustomerbyDomainResponse Implements RequestPageSoap.GetCustomerbyDomain
			Return MyBase.Channel.GetCustomerbyDomain(request)
		End Function
		
		''' <summary>
		''' Identifies the customer by domain rather than by webcode and sends only domain and pass;
		''' the answer is the returnString in GetCustomerbyDomainResult.
		''' </summary>
		Public Function GetCustomerbyDomain(ByVal domain As String, ByVal pass As String) As returnString
			Dim inValue As GetCustomerbyDomainRequest = New GetCustomerbyDomainRequest()
			inValue.Body = New GetCustomerbyDomainRequestBody()
			inValue.Body.domain = domain
			inValue.Body.pass = pass
			Dim retVal As GetCustomerbyDomainResponse = CType(Me,RequestPageSoap).GetCustomerbyDomain(inValue)
			Return retVal.Body.GetCustomerbyDomainResult
		End Function
		
		<System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
		Public Function GetCustomerByWebCode(ByVal request As GetCustomerByWebCodeRequest) As GetCustomerByWebCodeResponse Implements RequestPageSoap.GetCustomerByWebCode
			Return MyBase.Channel.GetCustomerByWebCode(request)
		End Function
		
		''' <summary>
		''' Same webcode, customer and pass triple as Check, but the result is a returnCustomer
		''' object taken from GetCustomerByWebCodeResult rather than a returnString.
		''' </summary>
		Public Function GetCustomerByWebCode(ByVal webcode As String, ByVal customer As String, ByVal pass As String) As returnCustomer
			Dim inValue As GetCustomerByWebCodeRequest = New GetCustomerByWebCodeRequest()
			inValue.Body = New GetCustomerByWebCodeRequestBody()
			inValue.Body.webcode = webcode
			inValue.Body.customer = customer
			inValue.Body.pass = pass
			Dim retVal As GetCustomerByWebCodeResponse = CType(Me,RequestPageSoap).GetCustomerByWebCode(inValue)
			Return retVal.Body.GetCustomerByWebCodeResult
		End Function
		
		<System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
		Public Function GetGSCArchiveCode(ByVal request As GetGSCArchiveCodeRequest) As GetGSCArchiveCodeResponse Implements RequestPageSoap.GetGSCArchiveCode
			Return MyBase.Channel.GetGSCArchiveCode(request)
		End Function
		
		''' <summary>
		''' Sends the usual triple and returns the returnString held in GetGSCArchiveCodeResult;
		''' nothing is cached, so every call is a new round trip.
		''' </summary>
		Public Function GetGSCArchiveCode(ByVal webcode As String, ByVal customer As String, ByVal pass As String) As returnString
			Dim inValue As GetGSCArchiveCodeRequest = New GetGSCArchiveCodeRequest()
			inValue.Body = New GetGSCArchiveCodeRequestBody()
			inValue.Body.webcode = webcode
			inValue.Body.customer = customer
			inValue.Body.pass = pass
			Dim retVal As GetGSCArchiveCodeResponse = CType(Me,RequestPageSoap).GetGSCArchiveCode(inValue)
			Return retVal.Body.GetGSCArchiveCodeResult
		End Function
		
		<System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
		Public Function GetAllUsersFromCustomerByWebCode(ByVal request As GetAllUsersFromCustomerByWebCodeRequest) As GetAllUsersFromCustomerByWebCodeResponse Implements RequestPageSoap.GetAllUsersFromCustomerByWebCode
			Return MyBase.Channel.GetAllUsersFromCustomerByWebCode(request)
		End Function
		
		''' <summary>
		''' Returns the returnUserList from the response as it stands; no paging, filtering or
		''' sorting happens on this side.
		''' </summary>
		Public Function GetAllUsersFromCustomerByWebCode(ByVal webcode As String, ByVal customer As String, ByVal pass As String) As returnUserList
			Dim inValue As GetAllUsersFromCustomerByWebCodeRequest = New GetAllUsersFromCustomerByWebCodeRequest()
			inValue.Body = New GetAllUsersFromCustomerByWebCodeRequestBody()
			inValue.Body.webcode = webcode
			inValue.Body.customer = customer
			inValue.Body.pass = pass
			Dim retVal As GetAllUsersFromCustomerByWebCodeResponse = CType(Me,RequestPageSoap).GetAllUsersFromCustomerByWebCode(inValue)
			Return retVal.Body.GetAllUsersFromCustomerByWebCodeResult
		End Function
		
		<System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
		Public Function GetUserDetailsFromCustomerByWebCode(ByVal request As GetUserDetailsFromCustomerByWebCodeRequest) As GetUserDetailsFromCustomerByWebCodeResponse Implements RequestPageSoap.GetUserDetailsFromCustomerByWebCode
			Return MyBase.Channel.GetUserDetailsFromCustomerByWebCode(request)
		End Function
		
		''' <summary>
		''' Adds a fourth field, userNameOrEmail, to the usual triple; one string serves as either
		''' key, and the client does not tell the two apart.
		''' </summary>
		Public Function GetUserDetailsFromCustomerByWebCode(ByVal webcode As String, ByVal customer As String, ByVal pass As String, ByVal userNameOrEmail As String) As returnUserDetails
			Dim inValue As GetUserDetailsFromCustomerByWebCodeRequest = New GetUserDetailsFromCustomerByWebCodeRequest()
			inValue.Body = New GetUserDetailsFromCustomerByWebCodeRequestBody()
			inValue.Body.webcode = webcode
			inValue.Body.customer = customer
			inValue.Body.pass = pass
			inValue.Body.userNameOrEmail = userNameOrEmail
			Dim retVal As GetUserDetailsFromCustomerByWebCodeResponse = CType(Me,RequestPageSoap).GetUserDetailsFromCustomerByWebCode(inValue)
			Return retVal.Body.GetUserDetailsFromCustomerByWebCodeResult
		End Function
		
		<System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
		Public Function GetUserFullFromCustomerByWebCode(ByVal request As GetUserFullFromCustomerByWebCodeRequest) As GetUserFullFromCustomerByWebCodeResponse Implements RequestPageSoap.GetUserFullFromCustomerByWebCode
			Return MyBase.Channel.GetUserFullFromCustomerByWebCode(request)
		End Function
		
		''' <summary>
		''' Takes the same four inputs as GetUserDetailsFromCustomerByWebCode but calls a different
		''' operation and yields a returnString instead of returnUserDetails.
		''' </summary>
		Public Function GetUserFullFromCustomerByWebCode(ByVal webcode As String, ByVal customer As String, ByVal pass As String, ByVal userNameOrEmail As String) As returnString
			Dim inValue As GetUserFullFromCustomerByWebCodeRequest = New GetUserFullFromCustomerByWebCodeRequest()
			inValue.Body = New GetUserFullFromCustomerByWebCodeRequestBody()
			inValue.Body.webcode = webcode
			inValue.Body.customer = customer
			inValue.Body.pass = pass
			inValue.Body.userNameOrEmail = userNameOrEmail
			Dim retVal As GetUserFullFromCustomerByWebCodeResponse = CType(Me,RequestPageSoap).GetUserFullFromCustomerByWebCode(inValue)
			Return retVal.Body.GetUserFullFromCustomerByWebCodeResult
		End Function
		
		<System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
		Public Function GetCIUserFullFromCustomerByWebCode(ByVal request As GetCIUserFullFromCustomerByWebCodeRequest) As GetCIUserFullFromCustomerByWebCodeResponse Implements RequestPageSoap.GetCIUserFullFromCustomerByWebCode
			Return MyBase.Channel.GetCIUserFullFromCustomerByWebCode(request)
		End Function
		
		''' <summary>
		''' Seven fields: the usual four, a comma-separated list sent as one string, and two flags.
		''' For example, "a,b" stays a single value and is not split here. Both flags are Booleans,
		''' which cannot be Nothing, so every caller must choose True or False for each.
		''' </summary>
		Public Function GetCIUserFullFromCustomerByWebCode(ByVal webcode As String, ByVal customer As String, ByVal pass As String, ByVal userNameOrEmail As String, ByVal AdditionaPropertiesToLoadCSV As String, ByVal bthumbnailPhoto As Boolean, ByVal bjpegPhoto As Boolean) As returnString
			Dim inValue As GetCIUserFullFromCustomerByWebCodeRequest = New GetCIUserFullFromCustomerByWebCodeRequest()
			inValue.Body = New GetCIUserFullFromCustomerByWebCodeRequestBody()
			inValue.Body.webcode = webcode
			inValue.Body.customer = customer
			inValue.Body.pass = pass
			inValue.Body.userNameOrEmail = userNameOrEmail
			inValue.Body.AdditionaPropertiesToLoadCSV = AdditionaPropertiesToLoadCSV
			inValue.Body.bthumbnailPhoto = bthumbnailPhoto
			inValue.Body.bjpegPhoto = bjpegPhoto
			' As in every wrapper, an error from the service surfaces as an exception from this
			' call, so retVal is never assigned and the next line is not reached.
			Dim retVal As GetCIUserFullFromCustomerByWebCodeResponse = CType(Me,RequestPageSoap).GetCIUserFullFromCustomerByWebCode(inValue)
			Return retVal.Body.GetCIUserFullFromCustomerByWebCodeResult
		End Function
		
		<System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
		Public Function GetServiceState(ByVal request As GetServiceStateRequest) As GetServiceStateResponse Implements RequestPageSoap.GetServiceState
			Return MyBase.Channel.GetServiceState(request)
		End Function
		
		''' <summary>
		''' ssService is a ServiceStates value copied without any range check; the answer is read
		''' from GetServiceStateResult.
		''' </summary>
		Public Function GetServiceState(ByVal webcode As String, ByVal customer As String, ByVal pass As String, ByVal ssService As ServiceStates) As returnString
			Dim inValue As GetServiceStateRequest = New GetServiceStateRequest()
			inValue.Body = New GetServiceStateRequestBody()
			inValue.Body.webcode = webcode
			inValue.Body.customer = customer
			inValue.Body.pass = pass
			inValue.Body.ssService = ssService
			Dim retVal As GetServiceStateResponse = CType(Me,RequestPageSoap).GetServiceState(inValue)
			Return retVal.Body.GetServiceStateResult
		End Function
		
		<System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
		Public Function GetServiceStateAndLicences(ByVal request As GetServiceStateAndLicencesRequest) As GetServiceStateAndLicencesResponse Implements RequestPageSoap.GetServiceStateAndLicences
			Return MyBase.Channel.GetServiceStateAndLicences(request)
		End Function
		
		''' <summary>
		''' Same inputs as GetServiceState; only the operation called and the result field read,
		''' GetServiceStateAndLicencesResult, differ.
		''' </summary>
		Public Function GetServiceStateAndLicences(ByVal webcode As String, ByVal customer As String, ByVal pass As String, ByVal ssService As ServiceStates) As returnString
			Dim inValue As GetServiceStateAndLicencesRequest = New GetServiceStateAndLicencesRequest()
			inValue.Body = New GetServiceStateAndLicencesRequestBody()
			inValue.Body.webcode = webcode
			inValue.Body.customer = customer
			inValue.Body.pass = pass
			inValue.Body.ssService = ssService
			Dim retVal As GetServiceStateAndLicencesResponse = CType(Me,RequestPageSoap).GetServiceStateAndLicences(inValue)
			Return retVal.Body.GetServiceStateAndLicencesResult
		End Function
		
		<System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
		Public Function GetServiceStateAndLicences_2019(ByVal request As GetServiceStateAndLicences_2019Request) As GetServiceStateAndLicences_2019Response Implements RequestPageSoap.GetServiceStateAndLicences_2019
			Return MyBase.Channel.GetServiceStateAndLicences_2019(request)
		End Function
		
		''' <summary>
		''' A third operation with the GetServiceState inputs; its name, suffix included, is used
		''' exactly as the contract declares it.
		''' </summary>
		Public Function GetServiceStateAndLicences_2019(ByVal webcode As String, ByVal customer As String, ByVal pass As String, ByVal ssService As ServiceStates) As returnString
			Dim inValue As GetServiceStateAndLicences_2019Request = New GetServiceStateAndLicences_2019Request()
			inValue.Body = New GetServiceStateAndLicences_2019RequestBody()
			inValue.Body.webcode = webcode
			inValue.Body.customer = customer
			inValue.Body.pass = pass
			inValue.Body.ssService = ssService
			Dim retVal As GetServiceStateAndLicences_2019Response = CType(Me,RequestPageSoap).GetServiceStateAndLicences_2019(inValue)
			Return retVal.Body.GetServiceStateAndLicences_2019Result
		End Function
		
		<System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
		Public Function CheckIfUserIsMaster(ByVal request As CheckIfUserIsMasterRequest) As CheckIfUserIsMasterResponse Implements RequestPageSoap.CheckIfUserIsMaster
			Return MyBase.Channel.CheckIfUserIsMaster(request)
		End Function
		
		''' <summary>
		''' Sends email in place of customer, so the user is named by address; the answer is a
		''' returnBoolean object, not a plain Boolean.
		''' </summary>
		Public Function CheckIfUserIsMaster(ByVal webcode As String, ByVal email As String, ByVal pass As String) As returnBoolean
			Dim inValue As CheckIfUserIsMasterRequest = New CheckIfUserIsMasterRequest()
			inValue.Body = New CheckIfUserIsMasterRequestBody()
			inValue.Body.webcode = webcode
			inValue.Body.email = email
			inValue.Body.pass = pass
			Dim retVal As CheckIfUserIsMasterResponse = CType(Me,RequestPageSoap).CheckIfUserIsMaster(inValue)
			Return retVal.Body.CheckIfUserIsMasterResult
		End Function
		
		<System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
		Public Function CheckIfUserIsMaster_2019(ByVal request As CheckIfUserIsMaster_2019Request) As CheckIfUserIsMaster_2019Response Implements RequestPageSoap.CheckIfUserIsMaster_2019
			Return MyBase.Channel.CheckIfUserIsMaster_2019(request)
		End Function
		
		''' <summary>
		''' Identical inputs to CheckIfUserIsMaster but addressed to the _2019 operation; its answer
		''' is read from CheckIfUserIsMaster_2019Result.
		''' </summary>
		Public Function CheckIfUserIsMaster_2019(ByVal webcode As String, ByVal email As String, ByVal pass As String) As returnBoolean
			Dim inValue As CheckIfUserIsMaster_2019Request = New CheckIfUserIsMaster_2019Request()
			inValue.Body = New CheckIfUserIsMaster_2019RequestBody()
			inValue.Body.webcode = webcode
			inValue.Body.email = email
			inValue.Body.pass = pass
			Dim retVal As CheckIfUserIsMaster_2019Response = CType(Me,RequestPageSoap).CheckIfUserIsMaster_2019(inValue)
			Return retVal.Body.CheckIfUserIsMaster_2019Result
		End Function
		
		<System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
		Public Function GetFilesList(ByVal request As GetFilesListRequest) As GetFilesListResponse Implements RequestPageSoap.GetFilesList
			Return MyBase.Channel.GetFilesList(request)
		End Function
		
		''' <summary>
		''' Sends the usual triple and returns the GetFilesListResult string unchanged.
		''' </summary>
		Public Function GetFilesList(ByVal webcode As String, ByVal customer As String, ByVal pass As String) As returnString
			Dim inValue As GetFilesListRequest = New GetFilesListRequest()
			inValue.Body = New GetFilesListRequestBody()
			inValue.Body.webcode = webcode
			inValue.Body.customer = customer
			inValue.Body.pass = pass
			Dim retVal As GetFilesListResponse = CType(Me,RequestPageSoap).GetFilesList(inValue)
			Return retVal.Body.GetFilesListResult
		End Function
		
		<System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
		Public Function GetFile(ByVal request As GetFileRequest) As GetFileResponse Implements RequestPageSoap.GetFile
			Return MyBase.Channel.GetFile(request)
		End Function
		
		''' <summary>
		''' Unlike most operations here, the result is a raw Byte array taken straight from
		''' GetFileResult with no wrapper type, so the caller receives exactly the array the
		''' response carries, which may be empty or Nothing.
		''' </summary>
		Public Function GetFile(ByVal webcode As String, ByVal customer As String, ByVal pass As String, ByVal DocumentName As String) As Byte()
			Dim inValue As GetFileRequest = New GetFileRequest()
			inValue.Body = New GetFileRequestBody()
			inValue.Body.webcode = webcode
			inValue.Body.customer = customer
			inValue.Body.pass = pass
			inValue.Body.DocumentName = DocumentName
			Dim retVal As GetFileResponse = CType(Me,RequestPageSoap).GetFile(inValue)
			Return retVal.Body.GetFileResult
		End Function
		
		<System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
		Public Function GetUserFile(ByVal request As GetUserFileRequest) As GetUserFileResponse Implements RequestPageSoap.GetUserFile
			Return MyBase.Channel.GetUserFile(request)
		End Function
		
		''' <summary>
		''' Same four inputs and Byte array result as GetFile, sent to the separate GetUserFile
		''' operation.
		''' </summary>
		Public Function GetUserFile(ByVal webcode As String, ByVal customer As String, ByVal pass As String, ByVal DocumentName As String) As Byte()
			Dim inValue As GetUserFileRequest = New GetUserFileRequest()
			inValue.Body = New GetUserFileRequestBody()
			inValue.Body.webcode = webcode
			inValue.Body.customer = customer
			inValue.Body.pass = pass
			inValue.Body.DocumentName = DocumentName
			Dim retVal As GetUserFileResponse = CType(Me,RequestPageSoap).GetUserFile(inValue)
			Return retVal.Body.GetUserFileResult
		End Function
		
		<System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
		Public Function GetUserFilesList(ByVal request As GetUserFilesListRequest) As GetUserFilesListResponse Implements RequestPageSoap.GetUserFilesList
			Return MyBase.Channel.GetUserFilesList(request)
		End Function
		
		''' <summary>
		''' Counterpart of GetFilesList for the GetUserFilesList operation: the same triple goes in
		''' and a returnString comes out.
		''' </summary>
		Public Function GetUserFilesList(ByVal webcode As String, ByVal customer As String, ByVal pass As String) As returnString
			Dim inValue As GetUserFilesListRequest = New GetUserFilesListRequest()
			inValue.Body = New GetUserFilesListRequestBody()
			inValue.Body.webcode = webcode
			inValue.Body.customer = customer
			inValue.Body.pass = pass
			Dim retVal As GetUserFilesListResponse = CType(Me,RequestPageSoap).GetUserFilesList(inValue)
			Return retVal.Body.GetUserFilesListResult
		End Function
		
		<System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
		Public Function UploadFile(ByVal request As UploadFileRequest) As UploadFileResponse Implements RequestPageSoap.UploadFile
			Return MyBase.Channel.UploadFile(request)
		End Function
		
		''' <summary>
		''' The whole content array travels inside one SOAP message, so the message size limits of
		''' the binding on both ends cap the largest file that can be sent. A Boolean comes back,
		''' not a wrapper object.
		''' </summary>
		Public Function UploadFile(ByVal webcode As String, ByVal customer As String, ByVal pass As String, ByVal filename As String, ByVal content() As Byte) As Boolean
			Dim inValue As UploadFileRequest = New UploadFileRequest()
			inValue.Body = New UploadFileRequestBody()
			inValue.Body.webcode = webcode
			inValue.Body.customer = customer
			inValue.Body.pass = pass
			inValue.Body.filename = filename
			inValue.Body.content = content
			Dim retVal As UploadFileResponse = CType(Me,RequestPageSoap).UploadFile(inValue)
			Return retVal.Body.UploadFileResult
		End Function
		
		<System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
		Public Function UploadAnyFile(ByVal request As UploadAnyFileRequest) As UploadAnyFileResponse Implements RequestPageSoap.UploadAnyFile
			Return MyBase.Channel.UploadAnyFile(request)
		End Function
		
		''' <summary>
		''' sPath, sLocation and sPathRelative go out as three separate strings exactly as given;
		''' nothing is combined with filename or normalised here.
		''' </summary>
		Public Function UploadAnyFile(ByVal webcode As String, ByVal customer As String, ByVal pass As String, ByVal sPath As String, ByVal sLocation As String, ByVal sPathRelative As String, ByVal filename As String, ByVal content() As Byte) As Boolean
			Dim inValue As UploadAnyFileRequest = New UploadAnyFileRequest()
			inValue.Body = New UploadAnyFileRequestBody()
			inValue.Body.webcode = webcode
			inValue.Body.customer = customer
			inValue.Body.pass = pass
			inValue.Body.sPath = sPath
			inValue.Body.sLocation = sLocation
			inValue.Body.sPathRelative = sPathRelative
			inValue.Body.filename = filename
			inValue.Body.content = content
			Dim retVal As UploadAnyFileResponse = CType(Me,RequestPageSoap).UploadAnyFile(inValue)
			Return retVal.Body.UploadAnyFileResult
		End Function
		
		<System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
		Public Function GetSystemsCrypted(ByVal request As GetSystemsCryptedRequest) As GetSystemsCryptedResponse Implements RequestPageSoap.GetSystemsCrypted
			Return MyBase.Channel.GetSystemsCrypted(request)
		End Function
		
		''' <summary>
		''' Takes no webcode, customer or pass: only spath and sFile are sent, and the answer is
		''' GetSystemsCryptedResult.
		''' </summary>
		Public Function GetSystemsCrypted(ByVal spath As String, ByVal sFile As String) As returnString
			Dim inValue As GetSystemsCryptedRequest = New GetSystemsCryptedRequest()
			inValue.Body = New GetSystemsCryptedRequestBody()
			inValue.Body.spath = spath
			inValue.Body.sFile = sFile
			Dim retVal As GetSystemsCryptedResponse = CType(Me,RequestPageSoap).GetSystemsCrypted(inValue)
			Return retVal.Body.GetSystemsCryptedResult
		End Function
		
		<System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
		Public Function GetSystemStatesCrypted(ByVal request As GetSystemStatesCryptedRequest) As GetSystemStatesCryptedResponse Implements RequestPageSoap.GetSystemStatesCrypted
			Return MyBase.Channel.GetSystemStatesCrypted(request)
		End Function
		
		''' <summary>
		''' Same two inputs as GetSystemsCrypted, sent to the GetSystemStatesCrypted operation.
		''' </summary>
		Public Function GetSystemStatesCrypted(ByVal spath As String, ByVal sFile As String) As returnString
			Dim inValue As GetSystemStatesCryptedRequest = New GetSystemStatesCryptedRequest()
			inValue.Body = New GetSystemStatesCryptedRequestBody()
			inValue.Body.spath = spath
			inValue.Body.sFile = sFile
			Dim retVal As GetSystemStatesCryptedResponse = CType(Me,RequestPageSoap).GetSystemStatesCrypted(inValue)
			Return retVal.Body.GetSystemStatesCryptedResult
		End Function
		
		<System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
		Public Function GetCustomerBookings(ByVal request As GetCustomerBookingsRequest) As GetCustomerBookingsResponse Implements RequestPageSoap.GetCustomerBookings
			Return MyBase.Channel.GetCustomerBookings(request)
		End Function
		
		''' <summary>
		''' Sends only webcode and sEmail; this request body has no pass field.
		''' </summary>
		Public Function GetCustomerBookings(ByVal webcode As String, ByVal sEmail As String) As returnString
			Dim inValue As GetCustomerBookingsRequest = New GetCustomerBookingsRequest()
			inValue.Body = New GetCustomerBookingsRequestBody()
			inValue.Body.webcode = webcode
			inValue.Body.sEmail = sEmail
			Dim retVal As GetCustomerBookingsResponse = CType(Me,RequestPageSoap).GetCustomerBookings(inValue)
			Return retVal.Body.GetCustomerBookingsResult
		End Function
		
		<System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
		Public Function GetCISignatureXML(ByVal request As GetCISignatureXMLRequest) As GetCISignatureXMLResponse Implements RequestPageSoap.GetCISignatureXML
			Return MyBase.Channel.GetCISignatureXML(request)
		End Function
		
		''' <summary>
		''' Same webcode and sEmail pair as GetCustomerBookings, sent to the GetCISignatureXML
		''' operation.
		''' </summary>
		Public Function GetCISignatureXML(ByVal webcode As String, ByVal sEmail As String) As returnString
			Dim inValue As GetCISignatureXMLRequest = New GetCISignatureXMLRequest()
			inValue.Body = New GetCISignatureXMLRequestBody()
			inValue.Body.webcode = webcode
			inValue.Body.sEmail = sEmail
			Dim retVal As GetCISignatureXMLResponse = CType(Me,RequestPageSoap).GetCISignatureXML(inValue)
			Return retVal.Body.GetCISignatureXMLResult
		End Function
		
		<System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
		Public Function GetCISignature(ByVal request As GetCISignatureRequest) As GetCISignatureResponse Implements RequestPageSoap.GetCISignature
			Return MyBase.Channel.GetCISignature(request)
		End Function
		
		''' <summary>
		''' Adds sSignature to the webcode and sEmail pair; all three strings are copied unchanged.
		''' </summary>
		Public Function GetCISignature(ByVal webcode As String, ByVal sEmail As String, ByVal sSignature As String) As returnString
			Dim inValue As GetCISignatureRequest = New GetCISignatureRequest()
			inValue.Body = New GetCISignatureRequestBody()
			inValue.Body.webcode = webcode
			inValue.Body.sEmail = sEmail
			inValue.Body.sSignature = sSignature
			Dim retVal As GetCISignatureResponse = CType(Me,RequestPageSoap).GetCISignature(inValue)
			Return retVal.Body.GetCISignatureResult
		End Function
		
		''' <summary>
		''' Implements RequestPageSoap.TestConnection under a longer name. On a
		''' RequestPageSoapClient variable, the name TestConnection therefore reaches only the
		''' string overload below, and code holding a request object must call through the
		''' interface.
		''' </summary>
		<System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
		Public Function RequestPageHttp_RequestPageSoap_TestConnection(ByVal request As TestConnectionRequest) As TestConnectionResponse Implements RequestPageSoap.TestConnection
			Return MyBase.Channel.TestConnection(request)
		End Function
		
		''' <summary>
		''' Sends nothing but webcode, so no customer or password is needed for this call.
		''' </summary>
		Public Function TestConnection(ByVal webcode As String) As returnString
			Dim inValue As TestConnectionRequest = New TestConnectionRequest()
			inValue.Body = New TestConnectionRequestBody()
			inValue.Body.webcode = webcode
			' Here the interface cast is the only route to the request-object member, because no
			' class member named TestConnection takes a request.
			Dim retVal As TestConnectionResponse = CType(Me,RequestPageSoap).TestConnection(inValue)
			Return retVal.Body.TestConnectionResult
		End Function
	End Class
End Namespace
