''' <summary>
''' Runs StartModul.Main end to end and inspects the window it shows, through a timer that reads and
''' then closes each visible MainForm. One test compares the version file on the download tree with
''' the program's own version, and the other places a copy of the program in the install folder and
''' expects Main to start it and show no window.
''' </summary>
Public Class StartTests
    ''' <summary>Runs StartModul.Main and reads the main window it shows: (update panel visible, available version text).</summary>
    Private Shared Function RunMain() As Tuple(Of Boolean, String)
        ' Stays Nothing when no visible MainForm appears before Main returns.
        Dim shown As Tuple(Of Boolean, String) = Nothing
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               ' The timer runs on the UI thread during Main's message loop, and
                               ' closing the form lets Main return.
                               For Each f In Application.OpenForms.OfType(Of MainForm)().Where(Function(m) m.Visible).ToList()
                                   shown = Tuple.Create(f.pnlUpdate.Visible, f.lblVersionAvailable.Text)
                                   f.Close()
                               Next
                           End Sub
        t.Start()
        ' Blocks until every form it showed is closed.
        StartModul.Main()
        t.Dispose()
        Return shown
    End Function

    <Fact>
    Sub UpdateCheckComparesTheServersVersionWithItsOwn()
        Dim sInstall = NewInstallFolder()
        Dim sVersionFile = Path.Combine(DownloadFolder(), "ci-sign", "Version-galveno-sign-cloud-config.txt")
        Dim sServed = File.ReadAllText(sVersionFile)
        ' Main reads its own version from the exe in its startup folder, the test host's here.
        Dim sOwnExe = Path.Combine(Application.StartupPath, "galveno-sign-cloud-config.exe")
        ' Main reads its own version from the exe in the startup folder, so the test host's copy
        ' is placed there and deleted in Finally.
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "galveno-sign-cloud-config.exe"), sOwnExe, True)
        Try
            ' When the served version equals the program's own, the update panel stays hidden.
            Assert.False(RunMain().Item1)
            Dim sConfig = Path.Combine(sInstall, "galveno-sign-cloud-config.exe.config")
            ' The first run writes the .config into the install folder, and it names the portal
            ' service binding.
            Assert.Contains("RequestPageHttp.RequestPageSoap", File.ReadAllText(sConfig))
            File.WriteAllText(sConfig, "<configuration />")
            ' A higher served version combined with a replaced .config shows whether the second
            ' run shows the update and whether it rewrites an existing .config.
            File.WriteAllText(sVersionFile, "9.9.9.9")
            Dim shown = RunMain()
            Assert.True(shown.Item1)
            Assert.EndsWith(" 9.9.9.9", shown.Item2)
            ' The existing .config is left as it is, not overwritten.
            Assert.Equal("<configuration />", File.ReadAllText(sConfig))
        Finally
            ' The served version file is shared by the other tests, so it is restored.
            File.WriteAllText(sVersionFile, sServed)
            File.Delete(sOwnExe)
        End Try
    End Sub

    <Fact>
    Sub AnInstalledCopyIsStartedAndThisCopyEnds()
        Dim sInstall = NewInstallFolder()
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "galveno-sign-cloud-config.exe"), Path.Combine(sInstall, "galveno-sign-cloud-config.exe"))
        ' Nothing means Main showed no window, because it started the installed copy instead,
        ' which the helper then finds and ends.
        Assert.Null(RunMain())
        Assert.Equal(1, EndStartedCopies(sInstall))
    End Sub
End Class
