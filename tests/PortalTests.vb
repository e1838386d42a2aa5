' Exercises WebRequestPage against the portal service, with one right web code and customer and
' one wrong web code. Each test checks responseState, responseValue or returnValue for login
' checks, users, customer lookup, file upload and download, and service states. The wrong code
' must give a failing or empty answer rather than an exception.
Imports ci_sign_cloud_config.RequestTypes

''' <summary>WebRequestPage against the portal stand-in (stubs/portal), with its sample customer.</summary>
Public Class PortalTests
    ''' <summary>
    ''' xUnit creates a new instance for each test, so these two pages are built afresh every time.
    ''' </summary>
    Private ReadOnly right As New WebRequestPage(WebCode, CustomerId)
    Private ReadOnly wrongCode As New WebRequestPage("WC-0000-0000", CustomerId)

    <Fact>
    Sub ConnectPortalIsTrueOnlyForTheRightWebCodeAndCustomer()
        Dim r = right.ConnectPortal()
        Assert.Equal("ok", r.responseState)
        Assert.True(r.returnValue)
        ' The right web code with another customer id also fails, so both values have to match.
        Assert.False(New WebRequestPage(WebCode, "2002").ConnectPortal().returnValue)
        Assert.False(wrongCode.ConnectPortal().returnValue)
        ' An empty web code returns the "error" state with its reason in responseValue.
        Dim empty = New WebRequestPage("", CustomerId).ConnectPortal()
        Assert.Equal("Wrong or Empty WebCode.", empty.responseValue)
        Assert.Equal("error", empty.responseState)
        Assert.Equal("ok", right.WRP_TestConnection(right.WebCode).responseState)
        Assert.Equal("error", wrongCode.WRP_TestConnection(wrongCode.WebCode).responseState)
    End Sub

    <Fact>
    Sub MasterUserNeedsTheMasterFlagAndIn2019ThePassword()
        ' Only a user with the master flag passes, and the same user fails under the wrong web
        ' code.
        Assert.True(right.CheckMasterUser("anna@customer.example").returnValue)
        Assert.False(right.CheckMasterUser("ben@customer.example").returnValue)
        Assert.False(wrongCode.CheckMasterUser("anna@customer.example").returnValue)
        ' The 2019 variant also checks the password, so the master user fails with the wrong one.
        Assert.True(right.CheckMasterUser_2019("anna@customer.example", "Secret-1").returnValue)
        Assert.False(right.CheckMasterUser_2019("anna@customer.example", "Secret-2").returnValue)
    End Sub

    <Fact>
    Sub UsersOfTheCustomer()
        Dim users = right.GetUsers()
        Assert.Equal("ok", users.responseState)
        ' The mails are ordered so the comparison does not depend on the order the portal returns.
        Assert.Equal({"anna@customer.example", "ben@customer.example"}, users.returnValue.Select(Function(u) u.mail).OrderBy(Function(s) s))
        Dim ben = right.GetUser("ben@customer.example")
        Assert.Equal("Ben Berger", ben.returnValue.displayName)
        Assert.Equal("u-2", ben.returnValue.objectId)
        Assert.Contains("Anna Admin", right.GetUserFull("anna@customer.example").returnValue)
        Assert.Contains("Anna Admin", right.GetCIUserFull("anna@customer.example", "", False, False).returnValue)
        ' With the wrong code, returnValue is an empty list rather than Nothing, and the state is
        ' "error".
        Assert.Empty(wrongCode.GetUsers().returnValue)
        Assert.Equal("error", wrongCode.GetUsers().responseState)
    End Sub

    <Fact>
    Sub CustomerByWebCodeAndByMailDomain()
        Dim c = right.GetCustomerId()
        Assert.Equal("1001", c.customer_id)
        Assert.Equal("Example Customer GmbH", c.customer_companyName)
        Assert.Equal("https://office.customer.example/ews", c.customer_OfficeEndPoint)
        ' The customer is found from the domain part of a mail address.
        Assert.Equal("1001", right.GetCustomerByDomain("someone@customer.example").returnValue)
        ' With the wrong code, an object still comes back, but its customer_id is Nothing.
        Assert.Null(wrongCode.GetCustomerId().customer_id)
    End Sub

    <Fact>
    Sub UploadedFilesAreListedAndFetchedBack()
        Dim sDir = Path.Combine(Path.GetTempPath(), "cisign-upload-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(sDir)
        ' Random content makes sure the file fetched back can only come from this upload.
        Dim sContent = "rules " & Guid.NewGuid().ToString("N")
        File.WriteAllText(Path.Combine(sDir, "rules.xml"), sContent)
        Assert.True(right.Uploadfile(Path.Combine(sDir, "rules.xml")))
        Assert.Contains("rules.xml", right.GetFilesList().returnValue)
        Assert.Equal(sContent, Text.Encoding.UTF8.GetString(right.GetFile("rules.xml")))
        Dim sName = "notes-" & Guid.NewGuid().ToString("N") & ".txt"
        File.WriteAllText(Path.Combine(sDir, sName), "hello portal")
        ' UploadAnyfile takes the folder and file name separately, and its files appear in the
        ' user list and not in GetFilesList.
        Assert.True(right.UploadAnyfile(sDir, "user", "", sName))
        Assert.Contains(sName, right.GetUserFilesList().returnValue)
        Assert.Equal("hello portal", Text.Encoding.UTF8.GetString(right.GetUSerFile(sName)))
        ' The wrong code fetches Nothing and its upload returns False.
        Assert.Null(wrongCode.GetFile("rules.xml"))
        Assert.False(wrongCode.Uploadfile(Path.Combine(sDir, "rules.xml")))
    End Sub

    <Fact>
    Sub ServiceStatesOfTheCustomer()
        Assert.Equal("active", right.GetServiceState(ServiceStates.stCiSignServiceState).returnValue)
        ' The licence count appears inside the returned text for both variants.
        Assert.Contains("25", right.GetServiceStateAndLicences(ServiceStates.stCiSignServiceState).returnValue)
        Assert.Contains("25", right.GetServiceStateAndLicences_2019(ServiceStates.stCiSignServiceState).returnValue)
        Assert.Equal("inactive", right.GetServiceState(ServiceStates.stArchiveServiceState).returnValue)
        ' An unknown customer gets the "error" state rather than "inactive".
        Assert.Equal("error", wrongCode.GetServiceState(ServiceStates.stCiSignServiceState).responseState)
    End Sub
End Class
