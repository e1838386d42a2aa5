' Wraps the RequestPage SOAP service. Most public methods first reject an empty WebCode, then call
' one service operation on a new client from GetService. They pass WebCode, CustomerID and
' Password as read through the base getters and copy the proxy result into the matching
' RequestTypes object. Exceptions are logged through Log and turned into an error state carrying
' the exception text, or into Nothing or False for the file methods. No state is kept beyond the
' credentials held by the base class.
Imports System.IO
Public Class WebRequestPage
    Inherits WebRequestBase(Of RequestPageHttp.RequestPageSoap, RequestPageHttp.RequestPageSoapClient)

    Public Sub New(ByVal webcode As String, ByVal customerid As String)
        MyBase.New(webcode, customerid)
    End Sub

    Public Overrides ReadOnly Property ServiceAddress As String
        Get
            Return "WebService/RequestPage.asmx"
        End Get
    End Property
#Region "Restricted Area"
    ''' <summary>
    ''' Succeeds only when the service returns the CustomerID value passed once more through
    ''' EnCryptString. The service state and message are copied even when that match fails, so
    ''' responseState can read ok while returnValue is False.
    ''' </summary>
    Public Function ConnectPortal() As RequestTypes.returnBoolean
        Dim rReturn As New RequestTypes.returnBoolean With {.responseState = sOK, .responseValue = String.Empty, .returnValue = False}

        ' WebCode is read through its CryptString getter, so this checks the transformed value.
        ' The same guard opens most methods below.
        If String.IsNullOrEmpty(WebCode) Then
            rReturn.responseState = sError
            rReturn.responseValue = "Wrong or Empty WebCode."
            rReturn.returnValue = False
            Return rReturn
        End If

        Try
            ' A new client is built for this single call, and CustomerID and Password are read
            ' through their getters at call time.
            Dim cReturn As RequestPageHttp.returnString = GetService().Check(WebCode, CustomerID, Password)
            rReturn.responseState = cReturn.responseState
            rReturn.responseValue = cReturn.responseValue
            Dim id As String = SecurityCI.CryptEncryptCI.EnCryptString(CustomerID)
            If cReturn.returnValue = id Then
                rReturn.returnValue = True
            End If
        Catch ex As Exception
            ' The full exception is logged, but only its Message goes back to the caller.
            Log.Debug("ERROR: " + ex.ToString(), EventLogEntryType.Error)
            rReturn.responseState = sError
            rReturn.responseValue = ex.Message
            rReturn.returnValue = False
        End Try
        Return rReturn
    End Function
#End Region

    ''' <summary>
    ''' Sends the email instead of CustomerID, and transforms the email with CryptString before
    ''' sending.
    ''' </summary>
    Public Function CheckMasterUser(ByVal email As String) As RequestTypes.returnBoolean

        Dim rReturn As New RequestTypes.returnBoolean With {.responseState = sOK, .responseValue = String.Empty, .returnValue = False}

        If String.IsNullOrEmpty(WebCode) Then
            rReturn.responseState = sError
            rReturn.responseValue = "Wrong or Empty WebCode."
            rReturn.returnValue = False
            Return rReturn
        End If

        email = SecurityCI.CryptEncryptCI.CryptString(email)

        Try
            Dim cReturn As RequestPageHttp.returnBoolean = GetService().CheckIfUserIsMaster(WebCode, email, Password)
            ' State, message and flag come straight from the service; only exceptions raised on
            ' this side produce sError.
            rReturn.responseState = cReturn.responseState
            rReturn.responseValue = cReturn.responseValue
            rReturn.returnValue = cReturn.returnValue
        Catch ex As Exception
            Log.Debug("ERROR: " + ex.ToString(), EventLogEntryType.Error)
            rReturn.responseState = sError
            rReturn.responseValue = ex.Message
            rReturn.returnValue = False
        End Try

        Return rReturn
    End Function

    ''' <summary>
    ''' Uses a caller-supplied password, transformed by CryptString, instead of the base Password
    ''' property. email and sPass are ByVal, so reassigning them leaves the caller's strings
    ''' unchanged.
    ''' </summary>
    Public Function CheckMasterUser_2019(ByVal email As String, ByVal sPass As String) As RequestTypes.returnBoolean

        Dim rReturn As New RequestTypes.returnBoolean With {.responseState = sOK, .responseValue = String.Empty, .returnValue = False}

        If String.IsNullOrEmpty(WebCode) Then
            rReturn.responseState = sError
            rReturn.responseValue = "Wrong or Empty WebCode."
            rReturn.returnValue = False
            Return rReturn
        End If

        email = SecurityCI.CryptEncryptCI.CryptString(email)

        sPass = SecurityCI.CryptEncryptCI.CryptString(sPass)

        Try
            Dim cReturn As RequestPageHttp.returnBoolean = GetService().CheckIfUserIsMaster_2019(WebCode, email, sPass)
            rReturn.responseState = cReturn.responseState
            rReturn.responseValue = cReturn.responseValue
            rReturn.returnValue = cReturn.returnValue
        Catch ex As Exception
            Log.Debug("ERROR: " + ex.ToString(), EventLogEntryType.Error)
            rReturn.responseState = sError
            rReturn.responseValue = ex.Message
            rReturn.returnValue = False
        End Try

        Return rReturn
    End Function


    Public Function GetUsers() As RequestTypes.returnUserList

        ' Starts with an empty list, so callers get a non-null list even when the WebCode guard
        ' returns early or a call fails.
        Dim rReturn As New RequestTypes.returnUserList With {.responseState = sOK, .responseValue = String.Empty, .returnValue = New List(Of RequestTypes.returnUser)}

        If String.IsNullOrEmpty(WebCode) Then
            rReturn.responseState = sError
            rReturn.responseValue = "Wrong or Empty WebCode."
            Return rReturn
        End If

        Try
            Dim cReturn As RequestPageHttp.returnUserList = GetService().GetAllUsersFromCustomerByWebCode(WebCode, CustomerID, Password)
            rReturn.responseState = cReturn.responseState
            rReturn.responseValue = cReturn.responseValue

            ' Copies field by field because the proxy user type and RequestTypes.returnUser are
            ' separate classes. A Nothing list from the service makes Count throw, and the catch
            ' turns that into an error state.
            For i As Integer = 0 To cReturn.returnValue.Count - 1
                Dim user As New RequestTypes.returnUser
                user.objectId = cReturn.returnValue.Item(i).objectId
                user.userprincipalname = cReturn.returnValue.Item(i).userprincipalname
                user.displayName = cReturn.returnValue.Item(i).displayName
                user.mail = cReturn.returnValue.Item(i).mail
                user.givenName = cReturn.returnValue.Item(i).givenName
                user.sn = cReturn.returnValue.Item(i).sn
                rReturn.returnValue.Add(user)
            Next
        Catch ex As Exception
            Log.Debug("ERROR: " + ex.ToString(), EventLogEntryType.Error)
            rReturn.responseState = sError
            ' From here on, most methods return ex.ToString, including the stack trace, rather
            ' than ex.Message.
            rReturn.responseValue = ex.ToString
        End Try
        Return rReturn
    End Function

    ''' <summary>
    ''' Fills the pre-created returnUser in place. If the service returns no user object, reading
    ''' its fields throws, and the catch overwrites the state fields already copied.
    ''' </summary>
    Public Function GetUser(ByVal userNameOrEmail As String) As RequestTypes.returnUserDetails
        Dim sReturn As New RequestTypes.returnUserDetails With {.responseState = sOK, .responseValue = String.Empty, .returnValue = New RequestTypes.returnUser}
        If String.IsNullOrEmpty(WebCode) Then
            sReturn.responseState = sError
            sReturn.responseValue = "Wrong or Empty WebCode."
            Return sReturn
        End If

        Try
            ' userNameOrEmail is sent as given, without the CryptString step that CheckMasterUser
            ' applies to emails.
            Dim cReturn As RequestPageHttp.returnUserDetails = GetService().GetUserDetailsFromCustomerByWebCode(WebCode, CustomerID, Password, userNameOrEmail)
            sReturn.responseState = cReturn.responseState
            sReturn.responseValue = cReturn.responseValue
            sReturn.returnValue.objectId = cReturn.returnValue.objectId
            sReturn.returnValue.userprincipalname = cReturn.returnValue.userprincipalname
            sReturn.returnValue.displayName = cReturn.returnValue.displayName
            sReturn.returnValue.mail = cReturn.returnValue.mail
            sReturn.returnValue.givenName = cReturn.returnValue.givenName
            sReturn.returnValue.sn = cReturn.returnValue.sn
        Catch ex As Exception
            Log.Debug("ERROR: " + ex.ToString(), EventLogEntryType.Error)
            sReturn.responseState = sError
            sReturn.responseValue = ex.ToString
        End Try
        Return sReturn
    End Function

    ''' <summary>
    ''' Same pattern as GetUser, but the user comes back as a single string that is copied as it is.
    ''' </summary>
    Public Function GetUserFull(ByVal userNameOrEmail As String) As RequestTypes.returnString

        Dim sReturn As New RequestTypes.returnString With {.responseState = sOK, .responseValue = String.Empty}

        If String.IsNullOrEmpty(WebCode) Then
            sReturn.responseState = sError
            sReturn.responseValue = "Wrong or Empty WebCode."
            Return sReturn
        End If

        Try
            Dim cReturn As RequestPageHttp.returnString = GetService().GetUserFullFromCustomerByWebCode(WebCode, CustomerID, Password, userNameOrEmail)
            sReturn.responseState = cReturn.responseState
            sReturn.responseValue = cReturn.responseValue
            sReturn.returnValue = cReturn.returnValue
        Catch ex As Exception
            Log.Debug("ERROR: " + ex.ToString(), EventLogEntryType.Error)
            sReturn.responseState = sError
            sReturn.responseValue = ex.ToString
        End Try
        Return sReturn
    End Function

    ''' <summary>
    ''' Forwards a CSV of extra properties and two photo flags, for thumbnail and jpeg, to the
    ''' service unchanged.
    ''' </summary>
    Public Function GetCIUserFull(ByVal userNameOrEmail As String, ByVal AdditionaPropertiesToLoadCSV As String,
                                  ByVal bthumbnailPhoto As Boolean, ByVal bjpegPhoto As Boolean) As RequestTypes.returnString

        Dim sReturn As New RequestTypes.returnString With {.responseState = sOK, .responseValue = String.Empty}

        If String.IsNullOrEmpty(WebCode) Then
            sReturn.responseState = sError
            sReturn.responseValue = "Wrong or Empty WebCode."
            Return sReturn
        End If

        Try
            Dim cReturn As RequestPageHttp.returnString = GetService().GetCIUserFullFromCustomerByWebCode(WebCode, CustomerID, Password, userNameOrEmail,
                                                                                                          AdditionaPropertiesToLoadCSV,
                                                                                                          bthumbnailPhoto, bjpegPhoto)
            sReturn.responseState = cReturn.responseState
            sReturn.responseValue = cReturn.responseValue
            sReturn.returnValue = cReturn.returnValue
        Catch ex As Exception
            Log.Debug("ERROR: " + ex.ToString(), EventLogEntryType.Error)
            sReturn.responseState = sError
            sReturn.responseValue = ex.ToString
        End Try
        Return sReturn
    End Function

    Public Function GetCustomerId() As RequestTypes.returnCustomer
        Dim cReturn As New RequestTypes.returnCustomer With {.responseState = sOK, .responseValue = String.Empty}
        If String.IsNullOrEmpty(WebCode) Then
            cReturn.responseState = sError
            cReturn.responseValue = "Wrong or Empty WebCode."
            Return cReturn
        End If

        Try
            Dim sReturn As RequestPageHttp.returnCustomer = GetService().GetCustomerByWebCode(WebCode, CustomerID, Password)
            cReturn.responseState = sReturn.responseState
            cReturn.responseValue = sReturn.responseValue
            ' Copies the id, company name and office endpoint from the proxy result.
            cReturn.customer_id = sReturn.customer_id
            cReturn.customer_companyName = sReturn.customer_companyName
            cReturn.customer_OfficeEndPoint = sReturn.customer_OfficeEndPoint
        Catch ex As Exception
            Log.Debug("ERROR: " + ex.ToString(), EventLogEntryType.Error)
            ' Uses the literal "ERROR", which differs in case from sError ("error"), so a
            ' case-sensitive comparison with sError does not match this failure.
            cReturn.responseState = "ERROR"
            cReturn.responseValue = ex.ToString
        End Try
        Return cReturn
    End Function

    ''' <summary>
    ''' Has no WebCode guard; the lookup uses only the domain part of the email plus Password.
    ''' </summary>
    Public Function GetCustomerByDomain(ByVal email As String) As RequestTypes.returnString
        Dim sReturn As New RequestTypes.returnString With {.responseState = sOK, .responseValue = String.Empty}
        Dim sDomain As String
        Try
            sDomain = email.Substring(email.IndexOf("@") + 1)
        Catch ex As Exception
            ' Returns Nothing rather than an error result, so callers must check for Nothing as
            ' well as responseState.
            Return Nothing
        End Try
        ' Only the extracted domain, not the full email, is transformed with CryptString before
        ' sending.
        sDomain = SecurityCI.CryptEncryptCI.CryptString(sDomain)

        Try
            Dim Ret As RequestPageHttp.returnString = GetService().GetCustomerbyDomain(sDomain, Password)
            sReturn.responseState = Ret.responseState
            sReturn.responseValue = Ret.responseValue
            sReturn.returnValue = Ret.returnValue
        Catch ex As Exception
            Log.Debug("ERROR: " + ex.ToString(), EventLogEntryType.Error)
            sReturn.responseState = sError
            sReturn.responseValue = ex.Message
        End Try
        Return sReturn

    End Function

    ''' <summary>
    ''' Unlike most methods, this one has no WebCode check, so an empty WebCode is still sent to the
    ''' service.
    ''' </summary>
    Public Function GetFilesList() As RequestTypes.returnString

        Dim rReturn As New RequestTypes.returnString With {.responseState = sOK, .responseValue = String.Empty}

        Try
            Dim Ret As RequestPageHttp.returnString = GetService().GetFilesList(WebCode, CustomerID, Password)
            rReturn.responseState = Ret.responseState
            rReturn.responseValue = Ret.responseValue
            rReturn.returnValue = Ret.returnValue
        Catch ex As Exception
            Log.Debug("ERROR: " + ex.ToString(), EventLogEntryType.Error)
            rReturn.responseState = sError
            rReturn.responseValue = ex.Message
        End Try
        Return rReturn

    End Function

    ''' <summary>
    ''' Same as GetFilesList, but calls the user-file listing operation.
    ''' </summary>
    Public Function GetUserFilesList() As RequestTypes.returnString

        Dim rReturn As New RequestTypes.returnString With {.responseState = sOK, .responseValue = String.Empty}

        Try
            Dim Ret As RequestPageHttp.returnString = GetService().GetUserFilesList(WebCode, CustomerID, Password)
            rReturn.responseState = Ret.responseState
            rReturn.responseValue = Ret.responseValue
            rReturn.returnValue = Ret.returnValue
        Catch ex As Exception
            Log.Debug("ERROR: " + ex.ToString(), EventLogEntryType.Error)
            rReturn.responseState = sError
            rReturn.responseValue = ex.Message
        End Try
        Return rReturn

    End Function

    ''' <summary>
    ''' Returns Nothing both for an empty WebCode and for any failure, so a Nothing result cannot
    ''' tell the two apart. The log entry includes the document name.
    ''' </summary>
    Public Function GetFile(ByVal sDocument As String) As Byte()
        Dim RES As Byte()
        If String.IsNullOrEmpty(WebCode) Then Return Nothing
        Try
            ' The service's byte array is returned as received, so Nothing from the service also
            ' looks like a failure.
            RES = GetService().GetFile(WebCode, CustomerID, Password, sDocument)
        Catch ex As Exception
            Log.Debug("ERROR GetFile [" + sDocument + "]:" + ex.ToString(), EventLogEntryType.Error)
            Return Nothing
        End Try
        Return RES
    End Function

    ''' <summary>
    ''' Mirrors GetFile against the user-file operation; its log entry uses the same GetFile tag.
    ''' </summary>
    Public Function GetUSerFile(ByVal sDocument As String) As Byte()
        Dim RES As Byte()
        If String.IsNullOrEmpty(WebCode) Then Return Nothing
        Try
            RES = GetService().GetUserFile(WebCode, CustomerID, Password, sDocument)
        Catch ex As Exception
            Log.Debug("ERROR GetFile [" + sDocument + "]:" + ex.ToString(), EventLogEntryType.Error)
            Return Nothing
        End Try
        Return RES
    End Function


    ''' <summary>
    ''' Reads the bytes from the local path first, then replaces sDocument with a fixed server name
    ''' when the path matches a known file. Other paths are sent exactly as given.
    ''' </summary>
    Public Function Uploadfile(ByVal sDocument As String) As Boolean
        Dim RES As Boolean
        If String.IsNullOrEmpty(WebCode) Then Return False
        Try
            Dim sFile As Byte() = File.ReadAllBytes(sDocument)
            ' A file ending in ci-sign.xml is uploaded as replacements2018.xml, and the check
            ' below leaves that name unchanged.
            If sDocument.ToLower.EndsWith("ci-sign.xml") Then
                sDocument = "replacements2018.xml"
            End If
            ' EndsWith matches any name with that suffix, so "C:\cfg\my-rules.xml" becomes
            ' "rules.xml" and the folder is dropped.
            If sDocument.ToLower.EndsWith("rules.xml") Then
                sDocument = "rules.xml"
            ElseIf sDocument.ToLower.EndsWith("replacements2018.xml") Then
                sDocument = "replacements2018.xml"
            End If
            ' Returns the service's Boolean. An unreadable local file makes ReadAllBytes throw,
            ' which yields False after logging.
            RES = GetService().UploadFile(WebCode, CustomerID, Password, sDocument, sFile)
        Catch ex As Exception
            ' sDocument may already hold the replaced name when it is logged.
            Log.Debug("ERROR Uploadfile [" + sDocument + "]:" + ex.ToString(), EventLogEntryType.Error)
            Return False
        End Try
        Return RES
    End Function

    ''' <summary>
    ''' Reads the file from sPath combined with sDocument and applies the same two name rules. It
    ''' then sends sPath, sLocation and sPathRelative unchanged together with the bytes.
    ''' </summary>
    Public Function UploadAnyfile(ByVal sPath As String, ByVal sLocation As String, ByVal sPathRelative As String, ByVal sDocument As String) As Boolean
        Dim RES As Boolean
        If String.IsNullOrEmpty(WebCode) Then Return False
        Try
            ' Path.Combine returns sDocument alone when sDocument is already rooted, so an
            ' absolute sDocument ignores sPath.
            Dim sFile As Byte() = File.ReadAllBytes(IO.Path.Combine(sPath, sDocument))
            If sDocument.ToLower.EndsWith("rules.xml") Then
                sDocument = "rules.xml"
            ElseIf sDocument.ToLower.EndsWith("replacements2018.xml") Then
                sDocument = "replacements2018.xml"
            End If
            RES = GetService().UploadAnyFile(WebCode, CustomerID, Password, sPath, sLocation, sPathRelative, sDocument, sFile)
        Catch ex As Exception
            Log.Debug("ERROR UploadAnyfile [" + sDocument + "]:" + ex.ToString(), EventLogEntryType.Error)
            Return False
        End Try
        Return RES
    End Function

    Public Function GetServiceState(ByVal ServiceState As RequestTypes.ServiceStates) As RequestTypes.returnString
        Dim rReturn As New RequestTypes.returnString With {.responseState = sOK, .responseValue = String.Empty}
        If String.IsNullOrEmpty(WebCode) Then
            rReturn.responseState = sError
            rReturn.responseValue = "Wrong or Empty WebCode."
            Return rReturn
        End If

        Try
            Dim sReturn As RequestPageHttp.returnString = GetService().GetServiceState(WebCode, CustomerID, Password, ServiceState)
            rReturn.responseState = sReturn.responseState
            rReturn.responseValue = sReturn.responseValue
            rReturn.returnValue = sReturn.returnValue
        Catch ex As Exception
            ' Logs only ex.Message while the caller receives ex.ToString; the two licence variants
            ' below do the same.
            Log.Debug("ERROR: " + ex.Message, EventLogEntryType.Error)
            rReturn.responseState = sError
            rReturn.responseValue = ex.ToString
        End Try
        Return rReturn
    End Function

    ''' <summary>
    ''' Same shape as GetServiceState, but calls the operation that also reports licences.
    ''' </summary>
    Public Function GetServiceStateAndLicences(ByVal ServiceState As RequestTypes.ServiceStates) As RequestTypes.returnString
        Dim rReturn As New RequestTypes.returnString With {.responseState = sOK, .responseValue = String.Empty}
        If String.IsNullOrEmpty(WebCode) Then
            rReturn.responseState = sError
            rReturn.responseValue = "Wrong or Empty WebCode."
            Return rReturn
        End If

        Try
            Dim sReturn As RequestPageHttp.returnString = GetService().GetServiceStateAndLicences(WebCode, CustomerID, Password, ServiceState)
            rReturn.responseState = sReturn.responseState
            rReturn.responseValue = sReturn.responseValue
            rReturn.returnValue = sReturn.returnValue
        Catch ex As Exception
            Log.Debug("ERROR: " + ex.Message, EventLogEntryType.Error)
            rReturn.responseState = sError
            rReturn.responseValue = ex.ToString
        End Try
        Return rReturn
    End Function

    ''' <summary>
    ''' Identical to GetServiceStateAndLicences except for the _2019 service operation it calls.
    ''' </summary>
    Public Function GetServiceStateAndLicences_2019(ByVal ServiceState As RequestTypes.ServiceStates) As RequestTypes.returnString
        Dim rReturn As New RequestTypes.returnString With {.responseState = sOK, .responseValue = String.Empty}
        If String.IsNullOrEmpty(WebCode) Then
            rReturn.responseState = sError
            rReturn.responseValue = "Wrong or Empty WebCode."
            Return rReturn
        End If

        Try
            Dim sReturn As RequestPageHttp.returnString = GetService().GetServiceStateAndLicences_2019(WebCode, CustomerID, Password, ServiceState)
            rReturn.responseState = sReturn.responseState
            rReturn.responseValue = sReturn.responseValue
            rReturn.returnValue = sReturn.returnValue
        Catch ex As Exception
            Log.Debug("ERROR: " + ex.Message, EventLogEntryType.Error)
            rReturn.responseState = sError
            rReturn.responseValue = ex.ToString
        End Try
        Return rReturn
    End Function

    ''' <summary>
    ''' Sends the webcode parameter rather than the WebCode property, skips the empty-code guard,
    ''' and logs through Log.Error instead of Log.Debug.
    ''' </summary>
    Public Function WRP_TestConnection(ByVal webcode As String) As RequestTypes.returnString
        Dim rReturn As New RequestTypes.returnString With {.responseState = sOK, .responseValue = String.Empty}
        Try
            Dim cReturn As RequestPageHttp.returnString = GetService().TestConnection(webcode)
            rReturn.responseState = cReturn.responseState
            rReturn.responseValue = cReturn.responseValue
            rReturn.returnValue = cReturn.returnValue
        Catch ex As Exception
            Log.Error("ERROR: " + ex.ToString())
            rReturn.responseState = sError
            rReturn.responseValue = ex.Message
        End Try
        Return rReturn
    End Function
End Class
