''' <summary>MainForm's jobs against the stand-ins: the portal, the download server, CI-Sign.exe and autoupdate.exe.</summary>
Public Class ConfigurationTests
    <Fact>
    Sub PortalCopyIsShownBesideTheLocalOneAndDiffersInOrange()
        Dim sInstall = NewInstallFolder()
        Dim sUpload = Path.Combine(sInstall, "upload")
        Directory.CreateDirectory(sUpload)
        ' The portal copy is written in an upload subfolder first, with a stamp starting
        ' "portal-", so that it differs from the local file written later; customer "2002" and its
        ' web code replace the defaults.
        WriteLocalSettings(Path.Combine(sUpload, "CI-Sign.xml"), "portal-" & Guid.NewGuid().ToString("N"), True, "WC-9B2E-2002", "2002")
        Dim sPortal = File.ReadAllText(Path.Combine(sUpload, "CI-Sign.xml"))
        ' The upload has to succeed, because the form compares the local file against the copy the
        ' portal holds.
        Assert.True(New WebRequestPage("WC-9B2E-2002", "2002").Uploadfile(Path.Combine(sUpload, "CI-Sign.xml")))
        WriteLocalSettings(Path.Combine(sInstall, "CI-Sign.xml"), "local", True, "WC-9B2E-2002", "2002")
        Using f = ShowMainForm()
            ' On load, the form is expected to fetch the portal copy into __check-tmp under the
            ' name replacements2018.xml, unchanged from what was uploaded.
            Assert.Equal(sPortal, File.ReadAllText(Path.Combine(sInstall, "__check-tmp", "replacements2018.xml")))
            Assert.StartsWith("portal-", f.lblExistVer.Text)
            Assert.Equal("local", f.lblLocalVer.Text)
            ' OrangeRed on the deploy header marks that the portal stamp differs from the local
            ' one, while a match gives the edit header's colour, as checked after deploy in the
            ' next test.
            Assert.Equal(Drawing.Color.OrangeRed, f.lblHeaderDeploy.BackColor)
            Assert.True(f.pnlEdit.Visible)
            Assert.True(f.pnlDeploy.Visible)
            Assert.False(f.pnlNew.Visible)
            Assert.EndsWith(" - 2002", f.lblHeaderEdit.Text)
        End Using
    End Sub

    <Fact>
    Sub DeployCopiesTheThreeFilesAndUploadsTheConfiguration()
        Dim sInstall = NewInstallFolder()
        ' The target sits beside the install folder, so it lives inside the same fresh temp home.
        Dim sTarget = Path.Combine(Path.GetDirectoryName(sInstall), "netlogon")
        ' After deploy, the old subfolder and old.txt are expected to be gone while keep.doc
        ' remains next to the three copied files.
        Directory.CreateDirectory(Path.Combine(sTarget, "old"))
        File.WriteAllText(Path.Combine(sTarget, "old.txt"), "old")
        File.WriteAllText(Path.Combine(sTarget, "keep.doc"), "keep")
        File.WriteAllText(Path.Combine(sInstall, "CI-Sign.exe"), "exe")
        File.WriteAllText(Path.Combine(sInstall, "CI-Sign.exe.config"), "config")
        WriteLocalSettings(Path.Combine(sInstall, "CI-Sign.xml"), Guid.NewGuid().ToString("N"))
        Using f = ShowMainForm()
            f.tbPath.Text = sTarget
            ' An empty list means no message box appeared during the deploy.
            Assert.Empty(AnswerMessageBoxes(Sub() f.bnDeploy.PerformClick(), DialogResult.OK))
            ' Ordinal ordering keeps the comparison independent of culture.
            Assert.Equal({"CI-Sign.exe", "CI-Sign.exe.config", "CI-Sign.xml", "keep.doc"}, Directory.GetFiles(sTarget).Select(Function(s) Path.GetFileName(s)).OrderBy(Function(s) s, StringComparer.Ordinal))
            Assert.Empty(Directory.GetDirectories(sTarget))
            ' Equal labels show that the upload replaced the portal copy with the local
            ' configuration.
            Assert.Equal(f.lblLocalVer.Text, f.lblExistVer.Text)
            Assert.Equal(f.lblHeaderEdit.BackColor, f.lblHeaderDeploy.BackColor)
        End Using
        ' A second form reading the path back shows that the deploy target is stored across
        ' instances.
        Using f = ShowMainForm()
            Assert.Equal(sTarget, f.tbPath.Text)
        End Using
    End Sub

    <Fact>
    Sub DeployOfAnUnverifiedConfigurationIsNotUploaded()
        Dim sInstall = NewInstallFolder()
        WriteLocalSettings(Path.Combine(sInstall, "CI-Sign.xml"), "unverified", False)
        Using f = ShowMainForm()
            f.pnlDeploy.Visible = True
            ClickOn(f.cbNoLocalDeploy)
            ' Exactly one box with this text appears, and the portal label must not take the
            ' "unverified" stamp, so nothing was uploaded.
            Assert.Equal({"Not verified in CI-Cloud-Portal"}, AnswerMessageBoxes(Sub() f.bnDeploy.PerformClick(), DialogResult.OK))
            Assert.NotEqual("unverified", f.lblExistVer.Text)
        End Using
    End Sub

    <Fact>
    Sub CreateConfigurationDownloadsRunsCISignAndHandsOver()
        Dim sInstall = NewInstallFolder()
        ' Not in a Using, because the job is expected to close the form itself.
        Dim f = ShowMainForm()
        f.bnConnectNew.PerformClick()
        Assert.True(File.Exists(Path.Combine(sInstall, "CI-Sign.exe")))
        Assert.True(File.Exists(Path.Combine(sInstall, "CI-Sign.exe.config")))
        Assert.True(File.Exists(Path.Combine(sInstall, "galveno-sign-cloud-config.exe.config")))
        ' The shared mySettings reads as verified once CI-Sign has written the configuration and
        ' the form has loaded it back.
        Assert.True(mySettings.INI_IsCIPVerified)
        Assert.EndsWith(" - " & CustomerId, f.lblHeaderEdit.Text)
        Assert.True(f.pnlEdit.Visible)
        Assert.True(f.IsDisposed)
        ' Exactly one copy of the program is started from the install folder, and the helper ends
        ' it.
        Assert.Equal(1, EndStartedCopies(sInstall))
    End Sub

    <Fact>
    Sub EditConfigurationRunsTheInstalledCISignWithoutDownloadingItAgain()
        Dim sInstall = NewInstallFolder()
        Dim sCISign = Path.Combine(sInstall, "CI-Sign.exe")
        File.Copy(Path.Combine(DownloadFolder(), "galveno-sign", "CI-Sign.exe"), sCISign)
        File.Copy(Path.Combine(DownloadFolder(), "galveno-sign", "CI-Sign.exe.config"), sCISign & ".config")
        ' An old, fixed write time makes a new download visible, and the test expects it unchanged
        ' afterwards.
        File.SetLastWriteTimeUtc(sCISign, New DateTime(2001, 1, 1))
        WriteLocalSettings(Path.Combine(sInstall, "CI-Sign.xml"), "before")
        Using f = ShowMainForm()
            f.bnEditExist.PerformClick()
            Assert.Equal(New DateTime(2001, 1, 1), File.GetLastWriteTimeUtc(sCISign))
            Assert.NotEqual("before", f.lblLocalVer.Text)
            ' The label shows the save stamp of the settings reloaded after CI-Sign ran, replacing
            ' "before".
            Assert.Equal(mySettings.INI_SaveDateTimeUTC, f.lblLocalVer.Text)
        End Using
    End Sub

    <Fact>
    Sub UpdateDownloadsTheNewProgramAndHandsItToAutoupdate()
        Dim sInstall = NewInstallFolder()
        Dim sServed = Path.Combine(DownloadFolder(), "galveno-sign", "galveno-sign-cloud-config.exe")
        File.WriteAllText(Path.Combine(sInstall, "galveno-sign-cloud-config.exe"), "old program")
        ' With the served .config moved away, the first attempt fails with a 404 shown in
        ' lblBtmInfo, and Finally puts the file back for the second attempt and for other tests.
        File.Move(sServed & ".config", sServed & ".away")
        Try
            Using fFailed = ShowMainForm("9.9.9.9")
                fFailed.bnStartUpdate.PerformClick()
                Assert.Contains("404", fFailed.lblBtmInfo.Text)
            End Using
        Finally
            File.Move(sServed & ".away", sServed & ".config")
        End Try
        ' Not in a Using, because the handover to autoupdate is expected to close the form.
        Dim f = ShowMainForm("9.9.9.9")
        f.bnStartUpdate.PerformClick()
        Assert.True(f.IsDisposed)
        Assert.True(File.Exists(Path.Combine(sInstall, "autoupdate.exe.config")))
        ' The downloaded program lands unchanged in Update-tmp.
        Assert.Equal(File.ReadAllBytes(sServed), File.ReadAllBytes(Path.Combine(sInstall, "Update-tmp", "galveno-sign-cloud-config.exe")))
        Assert.Equal(1, EndStartedCopies(sInstall))
        ' By the time a copy has started from the install folder, the "old program" text there has
        ' been replaced by the served bytes.
        Assert.Equal(File.ReadAllBytes(sServed), File.ReadAllBytes(Path.Combine(sInstall, "galveno-sign-cloud-config.exe")))
    End Sub
End Class
