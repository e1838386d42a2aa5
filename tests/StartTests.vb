Public Class StartTests
    ''' <summary>Points LocalApplicationData (and so the install folder StartModul.Main picks) at a fresh temp folder.</summary>
    Private Shared Function NewDataHome() As String
        Dim sHome = Path.Combine(Path.GetTempPath(), "cisign-home-" & Guid.NewGuid().ToString("N"))
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", sHome)
        Dim sInstall = Path.Combine(sHome, "ci-sign", "__config")
        Directory.CreateDirectory(sInstall)
        Return sInstall
    End Function

    ''' <summary>Runs StartModul.Main and reads the main window it shows: (update panel visible, available version text).</summary>
    Private Shared Function RunMain() As Tuple(Of Boolean, String)
        Dim shown As Tuple(Of Boolean, String) = Nothing
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               For Each f In Application.OpenForms.OfType(Of MainForm)().Where(Function(m) m.Visible).ToList()
                                   shown = Tuple.Create(f.pnlUpdate.Visible, f.lblVersionAvailable.Text)
                                   f.Close()
                               Next
                           End Sub
        t.Start()
        StartModul.Main()
        t.Dispose()
        Return shown
    End Function

    <Fact>
    Sub UpdateCheckComparesTheServersVersionWithItsOwn()
        Dim sInstall = NewDataHome()
        Dim sVersionFile = Path.Combine(DownloadFolder(), "ci-sign", "Version-galveno-sign-cloud-config.txt")
        Dim sServed = File.ReadAllText(sVersionFile)
        ' Main reads its own version from the exe in its startup folder, the test host's here.
        Dim sOwnExe = Path.Combine(Application.StartupPath, "galveno-sign-cloud-config.exe")
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "galveno-sign-cloud-config.exe"), sOwnExe, True)
        Try
            Assert.False(RunMain().Item1)
        Finally
            File.Delete(sOwnExe)
        End Try
        Dim sConfig = Path.Combine(sInstall, "galveno-sign-cloud-config.exe.config")
        Assert.Contains("RequestPageHttp.RequestPageSoap", File.ReadAllText(sConfig))
        File.WriteAllText(sConfig, "<configuration />")
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "galveno-sign-cloud-config.exe"), sOwnExe, True)
        Try
            File.WriteAllText(sVersionFile, "9.9.9.9")
            Dim shown = RunMain()
            Assert.True(shown.Item1)
            Assert.EndsWith(" 9.9.9.9", shown.Item2)
        Finally
            File.WriteAllText(sVersionFile, sServed)
            File.Delete(sOwnExe)
        End Try
        Assert.Equal("<configuration />", File.ReadAllText(sConfig))
    End Sub

    <Fact>
    Sub AnInstalledCopyIsStartedAndThisCopyEnds()
        Dim sInstall = NewDataHome()
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "galveno-sign-cloud-config.exe"), Path.Combine(sInstall, "galveno-sign-cloud-config.exe"))
        StartModul.Main()
        Assert.Empty(Application.OpenForms.Cast(Of Form))
        Dim iStarted As Integer = 0
        For i = 1 To 50
            Threading.Thread.Sleep(200)
            iStarted = KillStartedCopies(sInstall)
            If iStarted > 0 Then Exit For
        Next
        Assert.Equal(1, iStarted)
    End Sub
End Class
