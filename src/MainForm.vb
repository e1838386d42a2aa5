' Drives a window for checking, fetching, editing, deploying and updating a local settings XML and
' the executables that work with it, all kept in the PathForOpen folder. InitMe loads the local
' settings into the shared mySettings, fetches the remote copy for comparison, and picks which
' panels to show. It runs on load and again after each action that changes files. Every download
' goes through the one WebClient1: each call starts an async download, then pumps
' Application.DoEvents until IsBusy clears, so downloads run one after another while the progress
' handler updates the labels. DownloadError collects the first failure of a sequence, and
' StartUpdate rethrows it at the end.
Imports System.IO
Imports System.ServiceModel

Public Class MainForm
    ''' <summary>
    ''' When this is non-empty at the time InitMe runs, only the update panel is shown. Setlanguage
    ''' also puts this value into the available-version label.
    ''' </summary>
    Public Property NewVersionInfo As String
    ''' <summary>
    ''' WithEvents lets the progress and completion handlers below attach to it. Every download in
    ''' the form shares this one client, and a WebClient refuses a new operation while IsBusy. That
    ''' is why each download waits in a DoEvents loop before the next one starts.
    ''' </summary>
    Private WithEvents WebClient1 As New Net.WebClient
    ''' <summary>
    ''' Set only in the non-update branch of InitMe. CloudSettings uploads this path, so it stays
    ''' empty until InitMe has taken that branch at least once.
    ''' </summary>
    Private IniFile As String = String.Empty
    ''' <summary>
    ''' Computed once, when the form is constructed, from PathForOpen's value at that moment.
    ''' StartUpdate fills it with the new cloud-config files, and it is then passed to
    ''' autoupdate.exe as the first argument.
    ''' </summary>
    Private PathForDownload As String = IO.Path.Combine(PathForOpen, "Update-tmp")

    ''' <summary>
    ''' gesamt and gesendet are overwritten on each progress event with the total and received byte
    ''' counts, both narrowed to Integer.
    ''' </summary>
    Private gesamt As Integer
    Private gesendet As Integer
    ''' <summary>
    ''' Holds the first failed download since StartUpdate last reset it to Nothing.
    ''' </summary>
    Private DownloadError As Exception

    ''' <summary>
    ''' The state panel stays hidden until a download sequence shows it.
    ''' </summary>
    Private Sub MainForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.lblstartup.Text = "Start: " & Application.StartupPath
        Me.lblLocalPath.Text = Application.StartupPath
        pnlState.Visible = False
        InitMe()
    End Sub

    ''' <summary>
    ''' Decides which panels the window shows. A non-empty NewVersionInfo shows only the update
    ''' panel. Otherwise, an existing settings XML shows the edit and deploy panels, and its absence
    ''' shows only the new-configuration panel. Labels are re-translated at the end because the edit
    ''' header depends on the settings just loaded.
    ''' </summary>
    Private Sub InitMe()
        Me.lblPath.Text = PathForOpen
        tbPath.Text = GetSetting(My.Application.Info.AssemblyName, "Optionen", "LastPath", "")
        If Not String.IsNullOrEmpty(NewVersionInfo) Then
            pnlUpdate.Visible = True
            pnlNew.Visible = False
            pnlEdit.Visible = False
            pnlDeploy.Visible = False
        Else
            pnlUpdate.Visible = False
            IniFile = IO.Path.Combine(PathForOpen, "CI-Sign.xml")
            If System.IO.File.Exists(IniFile) Then
                ' Any read error is swallowed, so mySettings keeps whatever it held before,
                ' possibly Nothing, and the code below must tolerate that.
                Try
                    mySettings = clsCISignXML.XMLReaderCISign(IniFile)
                Catch ex As Exception
                End Try
                'Check vorhandene Version aus dem Kundenverzeichnis...
                Dim CheckPath As String = IO.Path.Combine(PathForOpen, "__check-tmp")
                'Webpage Abfragerechte
                StartModul.EnsureDirectoryExist(CheckPath)
                ' With mySettings Nothing, the null-conditional passes Nothing for both codes
                ' instead of throwing.
                Dim CryptWebCode As String = PassWordEnCrypt(mySettings?.INI_WebCode)
                Dim CryptCustomerID As String = PassWordEnCrypt(mySettings?.INI_CustomerID)
                Dim myWebrequest As New WebRequestPage(CryptWebCode, CryptCustomerID)
                'Abfrage Replacements-Liste
                Dim FileName As String = "replacements2018.xml"
                ' When GetFile yields Nothing, nothing is written. A file left in CheckPath by an
                ' earlier call is then read at the next step.
                Dim filedata() As Byte = myWebrequest.GetFile(FileName)
                Dim SubPath As String = String.Empty
                ' Runs only when the name contains a backslash. For example, "a\b.xml" gives
                ' SubPath "a", which is created under CheckPath before the bytes are written.
                If FileName.LastIndexOf("\") > -1 Then
                    SubPath = FileName.Substring(0, FileName.LastIndexOf("\"))
                    StartModul.EnsureDirectoryExist(IO.Path.Combine(CheckPath, SubPath))
                End If
                If Not filedata Is Nothing Then
                    File.WriteAllBytes(IO.Path.Combine(CheckPath, FileName), filedata)
                End If
                Dim tmpSettings As clsCISignSettings = Nothing
                If System.IO.File.Exists(IO.Path.Combine(CheckPath, FileName)) Then
                    tmpSettings = clsCISignXML.XMLReaderCISign(IO.Path.Combine(CheckPath, FileName))
                End If
                If tmpSettings IsNot Nothing Then
                    lblExistVer.Text = tmpSettings.INI_SaveDateTimeUTC
                Else
                    lblExistVer.Text = "---"
                End If
                If Not mySettings Is Nothing Then
                    lblLocalVer.Text = mySettings.INI_SaveDateTimeUTC
                Else
                    lblLocalVer.Text = "---"
                End If
                ' Compares the two save timestamps as plain strings. Any difference, including one
                ' side being "---" (for example a local timestamp with no remote file), colours
                ' the deploy header OrangeRed. Matching values reuse the edit header's colour.
                If lblExistVer.Text <> lblLocalVer.Text Then
                    lblHeaderDeploy.BackColor = Color.OrangeRed
                Else
                    lblHeaderDeploy.BackColor = lblHeaderEdit.BackColor
                End If
                ' With mySettings Nothing, the null-conditional yields Nothing, which If treats as
                ' False. When the settings are not verified, pnlNew and pnlEdit keep their current
                ' visibility.
                If mySettings?.INI_IsCIPVerified Then
                    pnlNew.Visible = False
                    pnlEdit.Visible = True
                End If
                pnlDeploy.Visible = True
            Else
                pnlNew.Visible = True
                pnlEdit.Visible = False
                pnlDeploy.Visible = False
            End If
        End If
        Setlanguage(UserLanguage)
    End Sub

    ''' <summary>
    ''' After the config run, if the cloud-config executable exists in PathForOpen and this process
    ''' was started from a different folder (compared case-insensitively), control is handed to that
    ''' copy and this form closes.
    ''' </summary>
    Private Sub bnConnectNew_Click(sender As Object, e As EventArgs) Handles bnConnectNew.Click
        If IsCISignDialogOpen() Then Exit Sub
        MakeSureExeExist()
        StartExeAndTimer()
        Dim fPath As String = IO.Path.Combine(PathForOpen, "galveno-sign-cloud-config.exe")
        If System.IO.File.Exists(fPath) Then
            If Application.StartupPath.ToLower <> PathForOpen.ToLower Then
                Call Shell(fPath, AppWinStyle.MinimizedFocus)
                Me.Close()
            End If
        End If
    End Sub

    Private Sub bnEditExist_Click(sender As Object, e As EventArgs) Handles bnEditExist.Click
        If IsCISignDialogOpen() Then Exit Sub
        MakeSureExeExist()
        StartExeAndTimer()
    End Sub

    ''' <summary>
    ''' Returns True, after bringing the window to the front, when the first process with that name
    ''' shows a main window whose title contains either marker. Callers use this to stop before
    ''' starting a second instance. Only p(0) is inspected. Errors are shown and treated as not
    ''' open.
    ''' </summary>
    Private Function IsCISignDialogOpen() As Boolean
        Try
            Dim p() As Process = System.Diagnostics.Process.GetProcessesByName("CI-Sign")
            If p.Length > 0 Then
                If p(0).MainWindowTitle.Contains("CI-Sign ") Then
                    AppActivate(p(0).MainWindowTitle)
                    Return True
                ElseIf p(0).MainWindowTitle.Contains("Login") Then
                    AppActivate(p(0).MainWindowTitle)
                    Return True
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString, ex.Source, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Fetches the version text, then downloads the two config files and the two executables
    ''' whenever the main executable is missing or its FileVersion differs from that text. When the
    ''' text is empty, for example because its download left no file, an existing executable is kept
    ''' as is.
    ''' </summary>
    Private Sub MakeSureExeExist()
        pnlState.Visible = True
        Application.DoEvents()
        StartModul.EnsureDirectoryExist(PathForOpen)
        Dim fname As String = "Version7.txt"
        Dim MyUri = New Uri("https://downloads.vendor.example/base/galveno-sign/" & fname)
        lblname.Text = fname
        WebClient1.Proxy = Net.WebRequest.GetSystemWebProxy()
        WebClient1.DownloadFileAsync(MyUri, IO.Path.Combine(PathForOpen, fname))
        Do
            Application.DoEvents()
        Loop While WebClient1.IsBusy
        Dim newFileVersion As String = String.Empty

        If System.IO.File.Exists(IO.Path.Combine(PathForOpen, fname)) Then
            newFileVersion = System.IO.File.ReadAllText(IO.Path.Combine(PathForOpen, fname))
        End If
        Dim NeedDownload As Boolean = True
        ' These deletions also remove the version text just fetched, which is why its content was
        ' read into newFileVersion first.
        DeleteFilesByType(PathForOpen, "*.htm")
        DeleteFilesByType(PathForOpen, "*.rtf")
        DeleteFilesByType(PathForOpen, "*.txt")
        ' Welche Datei ist neuer
        If System.IO.File.Exists(IO.Path.Combine(PathForOpen, "CI-Sign.exe")) Then
            NeedDownload = False
            Dim CiSignFileVersion As FileVersionInfo = FileVersionInfo.GetVersionInfo(IO.Path.Combine(PathForOpen, "CI-Sign.exe"))
            If Not String.IsNullOrEmpty(newFileVersion) Then
                If Not CiSignFileVersion.FileVersion = newFileVersion Then ' externe vorhanden
                    NeedDownload = True
                End If
            End If
        End If
        ' Each config file is fetched before its executable, and each download finishes before the
        ' next begins because of the shared client.
        If NeedDownload Then
            fname = "CI-Sign.exe.config"
            MyUri = New Uri("https://downloads.vendor.example/base/galveno-sign/" & fname)
            lblname.Text = fname
            WebClient1.DownloadFileAsync(MyUri, IO.Path.Combine(PathForOpen, fname))
            Do
                Application.DoEvents()
            Loop While WebClient1.IsBusy
            fname = "CI-Sign.exe"
            MyUri = New Uri("https://downloads.vendor.example/base/galveno-sign/" & fname)
            lblname.Text = fname
            WebClient1.DownloadFileAsync(MyUri, IO.Path.Combine(PathForOpen, fname))
            Do
                Application.DoEvents()
            Loop While WebClient1.IsBusy

            fname = "galveno-sign-cloud-config.exe.config"
            MyUri = New Uri("https://downloads.vendor.example/base/galveno-sign/" & fname)
            lblname.Text = fname
            WebClient1.DownloadFileAsync(MyUri, IO.Path.Combine(PathForOpen, fname))
            Do
                Application.DoEvents()
            Loop While WebClient1.IsBusy
            fname = "galveno-sign-cloud-config.exe"
            MyUri = New Uri("https://downloads.vendor.example/base/galveno-sign/" & fname)
            lblname.Text = fname
            WebClient1.DownloadFileAsync(MyUri, IO.Path.Combine(PathForOpen, fname))
            Do
                Application.DoEvents()
            Loop While WebClient1.IsBusy
        End If
        pnlState.Visible = False
    End Sub

    ''' <summary>
    ''' Runs the main executable with "/config" and blocks this UI thread in WaitForExit until that
    ''' process ends. InitMe then re-reads whatever files it changed. If the executable is missing,
    ''' nothing happens and the window is not minimized.
    ''' </summary>
    Private Sub StartExeAndTimer()
        If System.IO.File.Exists(IO.Path.Combine(PathForOpen, "CI-Sign.exe")) Then
            Dim p As Process = New Process()
            p.StartInfo.FileName = IO.Path.Combine(PathForOpen, "CI-Sign.exe")
            p.StartInfo.Arguments = "/config"
            p.Start()
            Me.WindowState = FormWindowState.Minimized
            p.WaitForExit()
            Me.WindowState = FormWindowState.Normal
            InitMe()
        End If
    End Sub

    ''' <summary>
    ''' Both counts are cast to Integer. ProgressPercentage drives the bar directly, so no
    ''' percentage is computed here.
    ''' </summary>
    Private Sub WebClient1_DownloadProgressChanged(ByVal sender As Object, ByVal e As Net.DownloadProgressChangedEventArgs) Handles WebClient1.DownloadProgressChanged
        gesendet = CType(e.BytesReceived, Integer)
        gesamt = CType(e.TotalBytesToReceive, Integer)
        lblstatus.Text = gesendet & " von " & gesamt & " empfangen."
        ProgressBar1.Value = e.ProgressPercentage
    End Sub

    ''' <summary>
    ''' Keeps only the first error, so a later successful download in the same sequence cannot clear
    ''' an earlier failure.
    ''' </summary>
    Private Sub WebClient1_DownloadFileCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs) Handles WebClient1.DownloadFileCompleted
        If DownloadError Is Nothing Then DownloadError = e.Error
    End Sub

    ''' <summary>
    ''' Cancelling leaves tbPath unchanged. Setting the text fires TextChanged, which re-evaluates
    ''' the deploy button.
    ''' </summary>
    Private Sub bnLocalDeploy_Click(sender As Object, e As EventArgs) Handles bnLocalDeploy.Click
        If IsCISignDialogOpen() Then Exit Sub
        Dim dlg As New FolderBrowserDialog
        Dim dlgRes As DialogResult = dlg.ShowDialog()
        If dlgRes = DialogResult.OK Then
            Me.tbPath.Text = dlg.SelectedPath
        End If
        dlg = Nothing
    End Sub

    ''' <summary>
    ''' The path is lower-cased first so the placeholder matches in any case, which also lower-cases
    ''' the rest of the path. For example, "%LogonServer%\Netlogon\App" with logonserver "\\DC1"
    ''' becomes "\\DC1\netlogon\app".
    ''' </summary>
    Private Sub bnDeploy_Click(sender As Object, e As EventArgs) Handles bnDeploy.Click
        'Hauptverteilungs-Pfad
        Dim MainPath As String = tbPath.Text.ToLower.Replace("%logonserver%", Environ("logonserver"))
        ' With no local deploy checked, the copying is skipped and only the upload and refresh
        ' below run.
        If Not cbNoLocalDeploy.Checked Then
            If System.IO.Directory.Exists(MainPath) Then
                Try
                    'Löschen aus Hauptverteilungs-Pfad
                    DeleteFilesByType(MainPath, "*.exe")
                    DeleteFilesByType(MainPath, "*.dll")
                    DeleteFilesByType(MainPath, "*.config")
                    DeleteFilesByType(MainPath, "*.htm")
                    DeleteFilesByType(MainPath, "*.rtf")
                    DeleteFilesByType(MainPath, "*.txt")
                    DeleteFilesByType(MainPath, "*.xml")
                    DeleteFilesByType(MainPath, "*.vbs")
                    DeleteFilesByType(MainPath, "*.zip")
                    For Each dir As String In System.IO.Directory.GetDirectories(MainPath)
                        System.IO.Directory.Delete(dir, True)
                    Next

                    ' The maximum deploy copies the whole of PathForOpen, skipping subfolders
                    ' whose names start with "__" (such as __check-tmp) and the files CopyFolder
                    ' excludes.
                    If cbDeployMax.Checked Then
                        'Alle Dateien die für das Webportal gebraucht werden werden verteilt
                        CopyFolder(PathForOpen, MainPath, "__", True)
                    Else
                        'Jetzt besteht nur aus den nötigsten Dateien und keine Sprachenunterstützte Dateien wie von v4.2 und kleiner
                        If System.IO.File.Exists(IO.Path.Combine(PathForOpen, "CI-Sign.exe")) Then
                            System.IO.File.Copy(IO.Path.Combine(PathForOpen, "CI-Sign.exe"), IO.Path.Combine(MainPath, "CI-Sign.exe"), True)
                        Else
                            MessageBox.Show("File not exist: " & IO.Path.Combine(PathForOpen, "CI-Sign.exe"), "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End If
                        If System.IO.File.Exists(IO.Path.Combine(PathForOpen, "CI-Sign.exe.config")) Then
                            System.IO.File.Copy(IO.Path.Combine(PathForOpen, "CI-Sign.exe.config"), IO.Path.Combine(MainPath, "CI-Sign.exe.config"), True)
                        Else
                            MessageBox.Show("File not exist: " & IO.Path.Combine(PathForOpen, "CI-Sign.exe.config"), "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End If
                        If System.IO.File.Exists(IO.Path.Combine(PathForOpen, "CI-Sign.xml")) Then
                            System.IO.File.Copy(IO.Path.Combine(PathForOpen, "CI-Sign.xml"), IO.Path.Combine(MainPath, "CI-Sign.xml"), True)
                        Else
                            MessageBox.Show("File not exist: " & IO.Path.Combine(PathForOpen, "CI-Sign.xml"), "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End If
                    End If
                    ' The raw text, with any %logonserver% placeholder intact, is stored only
                    ' after the copy succeeded.
                    SaveSetting(My.Application.Info.AssemblyName, "Optionen", "LastPath", tbPath.Text)
                Catch ex As Exception
                    MessageBox.Show("Error 1: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            Else
                ' A missing target folder returns before the upload.
                MessageBox.Show("Directory not exist: " & MainPath, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If
        End If
        ' This also runs after an "Error 1" copy failure, because that catch does not exit the
        ' handler.
        Try
            CloudSettings()
            InitMe()
        Catch ex As Exception
            MessageBox.Show("Error 2: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    'Delete Files, for Example DeleteFilesByType("C:\Test", "*.exe")
    'http://support.microsoft.com/kb/309379/de
    Public Sub DeleteFilesByType(ByVal myPath As String, ByVal FileType As String)
        ' Any exception, such as a missing folder or a locked file, ends the whole loop silently.
        ' If the third file is locked, the files after it are not deleted.
        Try
            Dim myDirInfo As New System.IO.DirectoryInfo(myPath)
            Dim i As Integer
            Dim FileInfo() As System.IO.FileInfo

            FileInfo = myDirInfo.GetFiles(FileType)
            ' For an empty array GetUpperBound(0) is -1, so the loop body never runs.
            For i = 0 To FileInfo.GetUpperBound(0)
                FileInfo(i).Delete()
            Next i
        Catch e As Exception
        End Try
    End Sub

    'For Example CopyFolder("C:\test1", "C:\test2", "__", false)
    'Copies a folder or a single file. Ignores subfolders that start with something similar to __backup, for example: myFolder\__backupOfSomething
    Public Sub CopyFolder(ByVal Path As String, ByVal NewPath As String, ByVal sIgnoreSubFolderStartsWith As String, ByVal OverWrite As Boolean)
        ' Copies the files of Path into NewPath, then recurses into each subfolder. A fixed set of
        ' file names is excluded. Subfolders are skipped when the lower-cased folder name starts
        ' with sIgnoreSubFolderStartsWith, so that prefix must be written in lower case to match.
        Dim i As Integer
        Dim sFiles() As String = System.IO.Directory.GetFiles(Path) ' get the files
        Dim sFolders() As String = System.IO.Directory.GetDirectories(Path) ' folders
        If Not System.IO.Directory.Exists(NewPath) Then
            System.IO.Directory.CreateDirectory(NewPath) 'create the new folder.
        End If

        'Copy every file of the path
        For i = 0 To sFiles.Length - 1
            ' Names are matched with the directory separator in front, so only exact file names
            ' are excluded. The last test has no separator and matches any name ending in that
            ' suffix.
            If Not sFiles(i).ToLower.EndsWith(IO.Path.DirectorySeparatorChar & "thumbs.db") AndAlso Not sFiles(i).ToLower.EndsWith(IO.Path.DirectorySeparatorChar & "galveno-sign-cloud-config.exe") AndAlso Not sFiles(i).ToLower.EndsWith(IO.Path.DirectorySeparatorChar & "galveno-sign-cloud-config.exe.config") AndAlso Not sFiles(i).ToLower.EndsWith(IO.Path.DirectorySeparatorChar & "version-galveno-sign-cloud-config.txt") AndAlso Not sFiles(i).ToLower.EndsWith(IO.Path.DirectorySeparatorChar & "version7.txt") AndAlso Not sFiles(i).ToLower.EndsWith("__cloudfilelist.txt") Then
                ' When the delete fails, attributes such as read-only are reset and the delete is
                ' retried once. A second failure propagates to the caller.
                If OverWrite AndAlso System.IO.File.Exists(NewPath & "\" & IO.Path.GetFileName(sFiles(i))) Then
                    Try
                        System.IO.File.Delete(NewPath & "\" & IO.Path.GetFileName(sFiles(i)))
                    Catch ex As Exception
                        System.IO.File.SetAttributes(NewPath & "\" & IO.Path.GetFileName(sFiles(i)), IO.FileAttributes.Normal)
                        System.IO.File.Delete(NewPath & "\" & IO.Path.GetFileName(sFiles(i)))
                    End Try
                End If
                Try
                    ' Copy is called without its overwrite flag. With OverWrite False and an
                    ' existing target, both this attempt and the retry throw, and the exception
                    ' leaves CopyFolder.
                    System.IO.File.Copy(sFiles(i), NewPath & "\" & IO.Path.GetFileName(sFiles(i)))
                Catch ex As Exception
                    System.IO.File.SetAttributes(NewPath & "\" & IO.Path.GetFileName(sFiles(i)), IO.FileAttributes.Normal)
                    System.IO.File.Copy(sFiles(i), NewPath & "\" & IO.Path.GetFileName(sFiles(i)))
                End Try
            End If
        Next

        'Copy every Subfolder of the path if they not start with
        For i = 0 To sFolders.Length - 1
            ' An exact string comparison that skips the destination when it lies inside the
            ' source, which prevents copying the target into itself.
            If Not sFolders(i) = NewPath Then
                If String.IsNullOrEmpty(sIgnoreSubFolderStartsWith) OrElse Not IO.Path.GetFileName(sFolders(i)).ToLower.StartsWith(sIgnoreSubFolderStartsWith) Then
                    CopyFolder(sFolders(i), NewPath & "\" & IO.Path.GetFileName(sFolders(i)), sIgnoreSubFolderStartsWith, OverWrite)
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Uploads IniFile through WebRequestPage using the encrypted web code and customer ID.
    ''' Unverified settings show a message and return True without uploading. Exceptions go to the
    ''' bottom label and return False. bnDeploy ignores the returned value.
    ''' </summary>
    Private Function CloudSettings() As Boolean
        Try
            lblBtmInfo.Text = String.Empty
            If Not mySettings.INI_IsCIPVerified Then
                MessageBox.Show("Not verified in CI-Cloud-Portal", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return True
            End If
            Dim CryptWebCode As String = PassWordEnCrypt(mySettings.INI_WebCode)
            Dim CryptCustomerID As String = PassWordEnCrypt(mySettings.INI_CustomerID)
            Dim myWebrequest As New WebRequestPage(CryptWebCode, CryptCustomerID)
            Return myWebrequest.Uploadfile(IniFile)
        Catch ex As Exception
            lblBtmInfo.Text = ex.Message
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Whether the update succeeds or fails, the form closes. On success, with autoupdate.exe
    ''' present, the whole application exits after that tool starts.
    ''' </summary>
    Private Sub bnStartUpdate_Click(sender As Object, e As EventArgs) Handles bnStartUpdate.Click
        If StartUpdate() Then
            Delay(1)
            If System.IO.File.Exists(IO.Path.Combine(PathForOpen, "autoupdate.exe")) Then
                ' The three quoted arguments are the staging folder, the target folder and the
                ' cloud-config executable path. With PathForOpen "C:\App" they are
                ' "C:\App\Update-tmp", "C:\App" and the executable's full path in C:\App.
                Call Shell(PathForOpen & "\autoupdate.exe """ & PathForDownload & """ """ & PathForOpen & """ """ & PathForOpen & "\galveno-sign-cloud-config.exe""", AppWinStyle.NormalFocus)
                Application.Exit()
            End If
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns True only when all four downloads finished without a recorded error and no step
    ''' threw. The failure message is left in lblBtmInfo.
    ''' </summary>
    Private Function StartUpdate() As Boolean
        Try
            lblBtmInfo.Text = String.Empty
            DownloadError = Nothing
            pnlState.Visible = True
            Application.DoEvents()
            ' Removing the old tool first means the existence check in the click handler cannot
            ' find a copy left from an earlier run.
            If System.IO.File.Exists(IO.Path.Combine(PathForOpen, "autoupdate.exe")) Then
                System.IO.File.Delete(IO.Path.Combine(PathForOpen, "autoupdate.exe"))
            End If
            Try
                ' Removes every folder ending in "-tmp", including the check and staging folders.
                ' Each failure, and a failure to list the folders, is ignored.
                For Each dirTmp As String In System.IO.Directory.GetDirectories(PathForOpen, "*-tmp")
                    Try
                        StartModul.DeleteDirectory(dirTmp)
                    Catch ex As Exception
                    End Try
                Next
            Catch ex As Exception
            End Try
            Try
                StartModul.DeleteDirectory(PathForDownload)
            Catch ex As Exception
            End Try
            ' The staging folder is recreated empty. The updater files go to PathForOpen, while
            ' the two new cloud-config files go to staging instead of overwriting the copies in
            ' PathForOpen.
            StartModul.EnsureDirectoryExist(PathForDownload)
            Dim fname As String = "autoupdate.exe.config"
            Dim MyUri = New Uri("https://downloads.vendor.example/base/galveno-sign/" & fname)
            lblname.Text = fname
            WebClient1.Proxy = Net.WebRequest.GetSystemWebProxy()
            WebClient1.DownloadFileAsync(MyUri, IO.Path.Combine(PathForOpen, fname))
            Do
                Application.DoEvents()
            Loop While WebClient1.IsBusy

            fname = "autoupdate.exe"
            MyUri = New Uri("https://downloads.vendor.example/base/galveno-sign/" & fname)
            lblname.Text = fname
            WebClient1.Proxy = Net.WebRequest.GetSystemWebProxy()
            WebClient1.DownloadFileAsync(MyUri, IO.Path.Combine(PathForOpen, fname))
            Do
                Application.DoEvents()
            Loop While WebClient1.IsBusy

            fname = "galveno-sign-cloud-config.exe.config"
            MyUri = New Uri("https://downloads.vendor.example/base/galveno-sign/" & fname)
            lblname.Text = fname
            WebClient1.DownloadFileAsync(MyUri, IO.Path.Combine(PathForDownload, fname))
            Do
                Application.DoEvents()
            Loop While WebClient1.IsBusy
            fname = "galveno-sign-cloud-config.exe"
            MyUri = New Uri("https://downloads.vendor.example/base/galveno-sign/" & fname)
            lblname.Text = fname
            WebClient1.DownloadFileAsync(MyUri, IO.Path.Combine(PathForDownload, fname))
            Do
                Application.DoEvents()
            Loop While WebClient1.IsBusy
            ' One more DoEvents gives a completion event still queued on the UI thread a chance to
            ' record its error before DownloadError is checked.
            Application.DoEvents()
            ' Rethrowing sends the first download failure to the catch below, which reports it and
            ' returns False.
            If DownloadError IsNot Nothing Then Throw DownloadError
            pnlState.Visible = False
        Catch ex As Exception
            lblBtmInfo.Text = ex.Message
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Both language buttons store the choice in the shared UserLanguage before re-labelling.
    ''' </summary>
    Private Sub rbDe_Click(sender As Object, e As EventArgs) Handles rbDe.Click
        UserLanguage = "de"
        Setlanguage(UserLanguage)
    End Sub

    Private Sub rbEn_Click(sender As Object, e As EventArgs) Handles rbEn.Click
        UserLanguage = "en"
        Setlanguage(UserLanguage)
    End Sub

    ''' <summary>
    ''' "en" in any case selects English, and every other value falls through to German. Each branch
    ''' also checks its own radio button. When settings are loaded, the edit header gets the
    ''' encrypted customer ID appended.
    ''' </summary>
    Private Sub Setlanguage(language As String)
        Me.Text = "CI-Sign --- Cloud-Portal-Connector ©galveno solution GmbH 2017-2022 (" & Application.ProductVersion & ")"
        lblTitle.Text = "CI-Sign --- CI-Cloud-Portal-Connector"
        Select Case language.ToLower
            Case "en"
                rbEn.Checked = True
                llHelp.Text = "Help"
                lblHeaderUpdate.Text = "There is a newer Version - Update required"
                bnStartUpdate.Text = "Start Update..."
                lblManually.Text = "To run current Version: Login to CI-Cloud-Portal - CI-Sign Configration"
                lblVersionAvailable.Text = "Available Version: " & NewVersionInfo
                lblHeaderNew.Text = "A local configuration wasn't found"
                bnConnectNew.Text = "Create/Get configuration..."
                lblHeaderEdit.Text = "Found existing configuration"
                If Not mySettings Is Nothing Then
                    lblHeaderEdit.Text = lblHeaderEdit.Text & " - " & PassWordEnCrypt(mySettings.INI_CustomerID)
                End If
                bnEditExist.Text = "Edit configuration..."
                bnDeleteExist.Text = "Delete configuration"
                lblHeaderDeploy.Text = "Deploy for network use and update in CI-Cloud-Portal"
                lblDeploy1.Text = "1.) Select a Folder in NETLOGON Directory or a GPO"
                bnLocalDeploy.Text = "Select Path for deployment..."
                lblDeploy2.Text = "2.) Make sure CI-Sign.exe is active in Login-Script or GPO"
                bnDeploy.Text = "Deploy..."
                cbDeployMax.Text = "Deploy maximum"
                cbNoLocalDeploy.Text = "No local Deploy"
            Case Else
                rbDe.Checked = True
                llHelp.Text = "Hilfe"
                lblHeaderUpdate.Text = "Eine neuere Version ist verfügbar - Aktualisierung erforderlich"
                bnStartUpdate.Text = "Aktualisierung starten..."
                lblManually.Text = "Um die aktuelle Version auszuführen melden Sie sich am CI-Cloud-Portal an. CI-Sign Configration"
                lblVersionAvailable.Text = "Verfügbare Version: " & NewVersionInfo
                lblHeaderNew.Text = "Es wurde keine lokale Konfiguration gefunden"
                bnConnectNew.Text = "Erstelle/hole Konfiguration..."
                lblHeaderEdit.Text = "Vorhandene Konfiguration gefunden"
                If Not mySettings Is Nothing Then
                    lblHeaderEdit.Text = lblHeaderEdit.Text & " - " & PassWordEnCrypt(mySettings.INI_CustomerID)
                End If
                bnEditExist.Text = "Konfiguration bearbeiten..."
                bnDeleteExist.Text = "Lösche Konfiguration"
                lblHeaderDeploy.Text = "Verteile zur Verwendung im Netzwerk und aktualisierung im CI-Cloud-Portal"
                lblDeploy1.Text = "1.) Wählen Sie einen Ordner im NETLOGON Verzeichnis oder eine GPO"
                bnLocalDeploy.Text = "Pfad für Verteilung auswählen..."
                lblDeploy2.Text = "2.) Stellen Sie sicher das CI-Sign.exe per Login-Skript oder GPO ausfgeführt wird"
                bnDeploy.Text = "Verteilen..."
                cbDeployMax.Text = "Verteile maximal"
                cbNoLocalDeploy.Text = "Keine lokale Verteilung"
        End Select
    End Sub

    Private Sub tbPath_TextChanged(sender As Object, e As EventArgs) Handles tbPath.TextChanged
        CheckDeployButtonState()
    End Sub

    ''' <summary>
    ''' The button is enabled for a non-empty path, or always while no local deploy is checked. For
    ''' example, an empty path with the box checked still enables it.
    ''' </summary>
    Private Sub CheckDeployButtonState()
        bnDeploy.Enabled = tbPath.TextLength > 0
        If cbNoLocalDeploy.Checked Then
            bnDeploy.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Strips the "Start: " prefix added on load and opens the remaining folder path with the
    ''' shell.
    ''' </summary>
    Private Sub lblstartup_Click(sender As Object, e As EventArgs) Handles lblstartup.Click
        System.Diagnostics.Process.Start(Me.lblstartup.Text.Replace("Start: ", ""))
    End Sub
    Private Sub lblPath_Click(sender As Object, e As EventArgs) Handles lblPath.Click
        System.Diagnostics.Process.Start(Me.lblPath.Text)
    End Sub

    ''' <summary>
    ''' After confirmation, deletes every file in PathForOpen except the two cloud-config files,
    ''' then every subfolder. Each failure is reported and the loop continues. InitMe then refreshes
    ''' the panels for the emptied folder.
    ''' </summary>
    Private Sub bnDeleteExist_Click(sender As Object, e As EventArgs) Handles bnDeleteExist.Click
        If MessageBox.Show("Delete/Löschen?", "Question/Frage", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
            'Delete Files
            Dim FileInfo As System.IO.FileInfo() = Nothing
            Dim myDirInfo As New System.IO.DirectoryInfo(PathForOpen)
            FileInfo = myDirInfo.GetFiles("*.*")
            For i As Integer = 0 To FileInfo.Length - 1
                Try
                    If FileInfo(i).Name.ToLower = "galveno-sign-cloud-config.exe" Then Continue For
                    If FileInfo(i).Name.ToLower = "galveno-sign-cloud-config.exe.config" Then Continue For
                    System.IO.File.Delete(FileInfo(i).FullName)
                Catch ex As Exception
                    MessageBox.Show(FileInfo(i).FullName & ": " & ex.Message, ex.Source, MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            Next
            'Delete Folders
            For Each dirTmp As String In System.IO.Directory.GetDirectories(PathForOpen)
                Try
                    System.IO.Directory.Delete(dirTmp, True)
                Catch ex As Exception
                    MessageBox.Show(dirTmp & ": " & ex.Message, ex.Source, MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            Next
            InitMe()
        End If
    End Sub

    ''' <summary>
    ''' Opens the help page in the default browser through the shell.
    ''' </summary>
    Private Sub llHelp_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles llHelp.LinkClicked
        System.Diagnostics.Process.Start("https://www.vendor.example/support/de/galveno-faq/galveno-sign-verteilen/")
    End Sub

    ''' <summary>
    ''' A CheckBox updates Checked before raising Click, so the new state is already visible here.
    ''' </summary>
    Private Sub cbNoLocalDeploy_Click(sender As Object, e As EventArgs) Handles cbNoLocalDeploy.Click
        CheckDeployButtonState()
    End Sub
End Class
