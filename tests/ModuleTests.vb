''' <summary>
''' Checks module-level functions: the round trip of PassWordCrypt and PassWordEnCrypt, the key
''' choice that follows the shared mySettings.INI_Version, and Log writing entries of the right type
''' to the Application event log.
''' </summary>
Public Class ModuleTests
    <Fact>
    Sub StoredSecretsRoundTrip()
        ' The round trip must work both with no settings loaded and with version 6 settings, so
        ' both cases are checked against the same crypted text.
        mySettings = Nothing
        Dim sCrypted = PassWordCrypt("WC-7F3A-1001")
        Assert.NotEqual("WC-7F3A-1001", sCrypted)
        Assert.Equal("WC-7F3A-1001", PassWordEnCrypt(sCrypted))
        mySettings = New clsCISignSettings With {.INI_Version = 6}
        Assert.Equal("WC-7F3A-1001", PassWordEnCrypt(sCrypted))
        ' An empty input comes back empty rather than failing.
        Assert.Equal(String.Empty, PassWordEnCrypt(String.Empty))
    End Sub

    <Fact>
    Sub OldSettingsAreReadWithTheLegacyKey()
        ' With version 5 settings, PassWordEnCrypt uses a different key, so text crypted by
        ' PassWordCrypt does not come back, and input that is not base64 yields an empty string
        ' instead of an exception.
        mySettings = New clsCISignSettings With {.INI_Version = 5}
        Try
            Assert.NotEqual("WC-7F3A-1001", PassWordEnCrypt(PassWordCrypt("WC-7F3A-1001")))
            Assert.Equal(String.Empty, PassWordEnCrypt("not base64"))
        Finally
            ' mySettings is shared module state, so it is reset to keep version 5 from leaking
            ' into later tests.
            mySettings = Nothing
        End Try
    End Sub

    <Fact>
    Sub ErrorsLandInTheEventLog()
        Dim sMessage = "test entry " & Guid.NewGuid().ToString("N")
        ' Log.Error writes an Error entry, and Log.Debug writes the type it is given; the random
        ' message lets Single find exactly one entry of each.
        Log.Error(sMessage)
        Log.Debug(sMessage & " warning", EventLogEntryType.Warning)
        Dim entries = New EventLog("Application").Entries.Cast(Of EventLogEntry)().ToList()
        Dim eError = entries.Single(Function(e) e.Message = sMessage)
        Assert.Equal(EventLogEntryType.Error, eError.EntryType)
        Assert.Equal(EventLogEntryType.Warning, entries.Single(Function(e) e.Message = sMessage & " warning").EntryType)
    End Sub
End Class
