''' <summary>
''' Drives MainForm through its panels and buttons in a fresh install folder per test, using the
''' helpers to show the form, click controls and answer its message boxes. The tests cover which
''' panel appears with missing or unreadable settings, deletion after a Yes/No question, switching
''' languages, when bnDeploy is enabled, the message for a missing target and what a maximum deploy
''' copies. Each test starts with NewInstallFolder because PathForOpen and mySettings are shared
''' module state that the form reads on load.
''' </summary>
Public Class MainFormTests
    <Fact>
    Sub NoLocalConfigurationShowsTheNewPanel()
        Dim sInstall = NewInstallFolder()
        Using f = ShowMainForm()
            Assert.True(f.pnlNew.Visible)
            Assert.False(f.pnlEdit.Visible)
            Assert.False(f.pnlDeploy.Visible)
            Assert.False(f.pnlUpdate.Visible)
        End Using
        ' A truncated XML file counts as no configuration, so the new panel stays visible and the
        ' local label shows "---" instead of a save stamp.
        File.WriteAllText(Path.Combine(sInstall, "CI-Sign.xml"), "<clsCISignSettings><INI_Version>")
        Using f = ShowMainForm()
            Assert.True(f.pnlNew.Visible)
            Assert.Equal("---", f.lblLocalVer.Text)
        End Using
    End Sub

    <Fact>
    Sub DeleteConfigurationKeepsOnlyTheProgramsOwnFiles()
        Dim sInstall = NewInstallFolder()
        For Each sName In {"galveno-sign-cloud-config.exe", "galveno-sign-cloud-config.exe.config", "CI-Sign.exe", "CI-Sign.xml"}
            File.WriteAllText(Path.Combine(sInstall, sName), "x")
        Next
        Directory.CreateDirectory(Path.Combine(sInstall, "__check-tmp", "sub"))
        Using f = ShowMainForm()
            ' The first click is answered No and must ask exactly one question while leaving
            ' CI-Sign.xml in place; only the second click, answered Yes, deletes.
            Dim asked = AnswerMessageBoxes(Sub() f.bnDeleteExist.PerformClick(), DialogResult.No)
            Assert.Single(asked)
            Assert.True(File.Exists(Path.Combine(sInstall, "CI-Sign.xml")))
            AnswerMessageBoxes(Sub() f.bnDeleteExist.PerformClick(), DialogResult.Yes)
        End Using
        ' Only the program's own exe and its .config survive, so CI-Sign.exe, CI-Sign.xml and the
        ' whole __check-tmp tree with its subfolder are removed.
        Assert.Equal({"galveno-sign-cloud-config.exe", "galveno-sign-cloud-config.exe.config"},
                     Directory.GetFiles(sInstall).Select(Function(s) Path.GetFileName(s)).OrderBy(Function(s) s, StringComparer.Ordinal))
        Assert.Empty(Directory.GetDirectories(sInstall))
    End Sub

    <Fact>
    Sub LanguageButtonsSwitchEveryText()
        NewInstallFolder()
        Using f = ShowMainForm("9.9.9.9")
            f.rbEn.PerformClick()
            Assert.Equal("Start Update...", f.bnStartUpdate.Text)
            Assert.Equal("Available Version: 9.9.9.9", f.lblVersionAvailable.Text)
            Assert.Equal("Deploy maximum", f.cbDeployMax.Text)
            f.rbDe.PerformClick()
            Assert.Equal("Aktualisierung starten...", f.bnStartUpdate.Text)
            Assert.Equal("Verfügbare Version: 9.9.9.9", f.lblVersionAvailable.Text)
            Assert.Equal("Verteile maximal", f.cbDeployMax.Text)
            ' Choosing German also sets the shared StartModul.UserLanguage, not only the texts on
            ' this form.
            Assert.Equal("de", StartModul.UserLanguage)
        End Using
    End Sub

    <Fact>
    Sub DeployIsEnabledByAPathOrNoLocalDeploy()
        NewInstallFolder()
        Using f = ShowMainForm()
            ' The enabled state follows the path text alone: an empty path disables deploy and any
            ' non-empty text enables it, even a path that does not exist.
            f.tbPath.Text = ""
            Assert.False(f.bnDeploy.Enabled)
            f.tbPath.Text = "/some/where"
            Assert.True(f.bnDeploy.Enabled)
            f.tbPath.Text = ""
            ' With the path still empty, ticking cbNoLocalDeploy is enough to enable deploy; the
            ' panel is shown first, as in the other deploy tests.
            f.pnlDeploy.Visible = True
            ClickOn(f.cbNoLocalDeploy)
            Assert.True(f.bnDeploy.Enabled)
        End Using
    End Sub

    <Fact>
    Sub DeployIntoAMissingFolderSaysSo()
        NewInstallFolder()
        Using f = ShowMainForm()
            f.pnlDeploy.Visible = True
            f.tbPath.Text = Path.Combine(PathForOpen, "missing")
            Dim texts = AnswerMessageBoxes(Sub() f.bnDeploy.PerformClick(), DialogResult.OK)
            ' The folder is checked only on the click, and the single message carries the full
            ' missing path.
            Assert.Equal({"Directory not exist: " & Path.Combine(PathForOpen, "missing")}, texts)
        End Using
    End Sub

    <Fact>
    Sub DeployMaximumCopiesTheInstallFolderButDoubleUnderscoreFoldersAndTheProgramsFiles()
        Dim sInstall = NewInstallFolder()
        Dim sTarget = Path.Combine(Path.GetDirectoryName(sInstall), "netlogon")
        Directory.CreateDirectory(sTarget)
        ' Of these files only CI-Sign.exe and rules.xml are expected in the target, so the
        ' program's own exe, Version7.txt and Thumbs.db are left out.
        For Each sName In {"CI-Sign.exe", "rules.xml", "galveno-sign-cloud-config.exe", "Version7.txt", "Thumbs.db"}
            File.WriteAllText(Path.Combine(sInstall, sName), sName)
        Next
        ' Subfolders are copied with their contents, except those whose names start with "__",
        ' such as __check-tmp.
        Directory.CreateDirectory(Path.Combine(sInstall, "de"))
        File.WriteAllText(Path.Combine(sInstall, "de", "CI-Sign.resources.dll"), "de")
        Directory.CreateDirectory(Path.Combine(sInstall, "__check-tmp"))
        File.WriteAllText(Path.Combine(sInstall, "__check-tmp", "replacements2018.xml"), "x")
        Using f = ShowMainForm()
            f.pnlDeploy.Visible = True
            f.tbPath.Text = sTarget
            f.cbDeployMax.Checked = True
            Assert.Empty(AnswerMessageBoxes(Sub() f.bnDeploy.PerformClick(), DialogResult.OK))
        End Using
        Assert.Equal({"CI-Sign.exe", "rules.xml"}, Directory.GetFiles(sTarget).Select(Function(s) Path.GetFileName(s)).OrderBy(Function(s) s, StringComparer.Ordinal))
        Assert.Equal("de", File.ReadAllText(Path.Combine(sTarget, "de", "CI-Sign.resources.dll")))
        Assert.False(Directory.Exists(Path.Combine(sTarget, "__check-tmp")))
    End Sub
End Class
