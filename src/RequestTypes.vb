' Declares the plain result records the web-request layer hands back. Every class except
' returnUser pairs a responseState and a responseValue string with a payload field, which is
' returnValue except in returnCustomer. returnUserList and returnUserDetails carry returnUser
' entries. ServiceStates numbers the services 0 to 6.
Namespace RequestTypes
    ''' <summary>The answers WebRequestPage hands to its callers, filled from the portal's RequestPageHttp types.</summary>
    Public Class returnBoolean
        Public responseState As String
        Public responseValue As String
        Public returnValue As Boolean
    End Class

    Public Class returnString
        Public responseState As String
        Public responseValue As String
        Public returnValue As String
    End Class

    Public Class returnCustomer
        Public responseState As String
        Public responseValue As String
        Public customer_id As String
        Public customer_companyName As String
        Public customer_OfficeEndPoint As String
    End Class

    Public Class returnUser
        Public objectId As String
        Public userprincipalname As String
        Public displayName As String
        Public mail As String
        Public givenName As String
        Public sn As String
    End Class

    Public Class returnUserList
        Public responseState As String
        Public responseValue As String
        ''' <summary>
        ''' Nothing here creates the list, so a fresh instance holds Nothing until a caller assigns
        ''' one.
        ''' </summary>
        Public returnValue As List(Of returnUser)
    End Class

    Public Class returnUserDetails
        Public responseState As String
        Public responseValue As String
        Public returnValue As returnUser
    End Class

    ''' <summary>Same members and values as RequestPageHttp.ServiceStates.</summary>
    Public Enum ServiceStates
        ''' <summary>
        ''' The values are set explicitly, so reordering the members keeps each name's number, and a
        ''' number converted to the matching enum keeps naming the same service.
        ''' </summary>
        stCloudPortalServiceState = 0
        stMainServiceState = 1
        stCampaignServiceState = 2
        stOofLiteServiceState = 3
        stOutOfOfficeServiceState = 4
        stArchiveServiceState = 5
        stCiSignServiceState = 6
    End Enum
End Namespace
