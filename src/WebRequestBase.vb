' Base for SOAP service wrappers. A subclass supplies ServiceAddress, and GetService builds a new
' generated client pointed at the chosen host plus that address. The host comes from the module
' flags isLocal and isConnectTestSystem. Credentials are stored as given, but the public getters
' return them through SecurityCI.CryptEncryptCI.CryptString, so subclasses send the transformed
' values.
Imports System.ServiceModel

''' <summary>
''' SoapClientClass needs a parameterless constructor so that Activator.CreateInstance in GetService
''' can build it.
''' </summary>
Public MustInherit Class WebRequestBase(Of SoapClass As Class, SoapClientClass As {ClientBase(Of SoapClass), New})
    Protected sPassword As String = "<SERVICE_PASSWORD>"

    Public MustOverride ReadOnly Property ServiceAddress As String

    Protected sOK As String = "ok"
    Protected sError As String = "error"
    Private _localEndpoint As String = "https://localhost:44381/"
    Private _mainEndpoint As String = "https://portal.example/"

    Protected ReadOnly Property Endpoint() As String
        Get
            If isConnectTestSystem = True Then _mainEndpoint = "https://testportal.example/"
            ' isLocal takes precedence over the test flag. For WebRequestPage with neither flag
            ' set, the result is the main host followed by WebService/RequestPage.asmx.
            Return (IIf(isLocal = True, _localEndpoint, _mainEndpoint)).ToString + ServiceAddress
        End Get
    End Property
    Public Function GetService() As SoapClientClass
        Dim client = Activator.CreateInstance(Of SoapClientClass)()
        client.Endpoint.Address = New EndpointAddress(Endpoint)

        ' The security mode follows the URL scheme: https gets transport security, and anything
        ' else uses plain HTTP.
        Dim binding As New BasicHttpBinding(If(Endpoint.ToLower().StartsWith("https"), BasicHttpSecurityMode.Transport, BasicHttpSecurityMode.None))
        ' These limits and the reader quotas below are all raised to Integer.MaxValue, so large
        ' replies such as file byte arrays fit.
        binding.MaxReceivedMessageSize = Integer.MaxValue
        binding.MaxBufferSize = Integer.MaxValue
        binding.MaxBufferPoolSize = Integer.MaxValue
        binding.UseDefaultWebProxy = True

        binding.ReaderQuotas.MaxStringContentLength = Integer.MaxValue
        binding.ReaderQuotas.MaxDepth = Integer.MaxValue
        binding.ReaderQuotas.MaxArrayLength = Integer.MaxValue
        binding.ReaderQuotas.MaxBytesPerRead = Integer.MaxValue
        binding.ReaderQuotas.MaxNameTableCharCount = Integer.MaxValue

        client.Endpoint.Binding = binding
        Return client
    End Function

    Public Property Password() As String
        Get
            ' Each read returns the CryptString result, not the value stored by the setter, so
            ' reading after setting does not return the same string.
            Return SecurityCI.CryptEncryptCI.CryptString(sPassword)
        End Get
        Set(value As String)
            sPassword = value
        End Set
    End Property

    Private _webcode As String
    Public Property WebCode() As String
        Get
            Return SecurityCI.CryptEncryptCI.CryptString(_webcode)
        End Get
        Set(value As String)
            _webcode = value
        End Set
    End Property
    Private _customerid As String
    Public Property CustomerID() As String
        Get
            Return SecurityCI.CryptEncryptCI.CryptString(_customerid)
        End Get
        Set(value As String)
            _customerid = value
        End Set
    End Property
    ''' <summary>
    ''' Returns the customer id exactly as it was stored, without applying CryptString.
    ''' </summary>
    ReadOnly Property CustomerIDEncrypted() As String
        Get
            Return _customerid
        End Get
    End Property

    Public Sub New(ByVal webcode As String, ByVal customerid As String)
        _webcode = webcode
        _customerid = customerid
    End Sub

End Class
