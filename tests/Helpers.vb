<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Runs the program's forms as a user would: shows them, answers its message boxes, finds its windows.</summary>
Module Helpers
    ''' <summary>
    ''' A fresh install folder (modBase.PathForOpen), where StartModul.Main finds it too: LocalApplicationData
    ''' points at a new temp folder, so copies of the program started from there use it as well.
    ''' </summary>
    Function NewInstallFolder() As String
        Dim sHome = Path.Combine(Path.GetTempPath(), "cisign-home-" & Guid.NewGuid().ToString("N"))
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", sHome)
        PathForOpen = Path.Combine(sHome, "ci-sign", "__config")
        Directory.CreateDirectory(PathForOpen)
        mySettings = Nothing
        Return PathForOpen
    End Function

    ''' <summary>The sample customer of the portal stand-in (stubs/portal/data.xml).</summary>
    Public Const WebCode As String = "WC-7F3A-1001"
    Public Const CustomerId As String = "1001"

    ''' <summary>The download tree that stubs/start.sh lays out and the stand-in serves.</summary>
    Function DownloadFolder() As String
        Dim sDir = AppDomain.CurrentDomain.BaseDirectory
        Do Until Directory.Exists(Path.Combine(sDir, "stubs"))
            sDir = Path.GetDirectoryName(sDir.TrimEnd(Path.DirectorySeparatorChar))
        Loop
        Return Path.Combine(sDir, "stubs", ".run", "downloads", "base")
    End Function

    ''' <summary>Writes CI-Sign.xml as CI-Sign.exe /config does, with the stored secrets encrypted.</summary>
    Sub WriteLocalSettings(ByVal sFile As String, ByVal sSaved As String, Optional ByVal bVerified As Boolean = True,
                           Optional ByVal sWebCode As String = WebCode, Optional ByVal sCustomerId As String = CustomerId)
        Dim settings As New clsCISignSettings With {.INI_Version = 6, .INI_WebCode = PassWordCrypt(sWebCode),
            .INI_CustomerID = PassWordCrypt(sCustomerId), .INI_SaveDateTimeUTC = sSaved, .INI_IsCIPVerified = bVerified}
        Using w As New StreamWriter(sFile)
            Call New Xml.Serialization.XmlSerializer(GetType(clsCISignSettings)).Serialize(w, settings)
        End Using
    End Sub

    ''' <summary>
    ''' Waits up to 10 s for copies of the program that a job started from the given folder (not autoupdate),
    ''' ends them and returns how many there were.
    ''' </summary>
    Function EndStartedCopies(ByVal sFolder As String) As Integer
        For i = 1 To 50
            Threading.Thread.Sleep(200)
            Dim iCount As Integer = 0
            For Each sProc In Directory.GetDirectories("/proc")
                Dim iPid As Integer
                If Not Integer.TryParse(Path.GetFileName(sProc), iPid) OrElse iPid = Process.GetCurrentProcess().Id Then Continue For
                Try
                    Dim sCmd = File.ReadAllText(Path.Combine(sProc, "cmdline"))
                    If sCmd.Contains(sFolder) AndAlso sCmd.Contains("galveno-sign-cloud-config.exe") AndAlso Not sCmd.Contains("autoupdate.exe") Then
                        Process.GetProcessById(iPid).Kill()
                        iCount += 1
                    End If
                Catch ex As Exception
                End Try
            Next
            If iCount > 0 Then Return iCount
        Next
        Return 0
    End Function

    ''' <summary>Creates MainForm, shows it (Load runs InitMe) and lets it paint.</summary>
    Function ShowMainForm(Optional ByVal sNewVersion As String = Nothing) As MainForm
        Dim f As New MainForm With {.NewVersionInfo = sNewVersion}
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>Clicks a control that has no PerformClick, as the mouse would (a CheckBox toggles).</summary>
    Sub ClickOn(ByVal c As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Runs an action while a timer answers every message box with the given result; returns the
    ''' texts of the boxes it answered.
    ''' </summary>
    Function AnswerMessageBoxes(ByVal action As Action, ByVal answer As DialogResult) As List(Of String)
        Dim texts As New List(Of String)
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               For Each frm As Form In Application.OpenForms.Cast(Of Form).ToList()
                                   If frm.GetType().Name = "MessageBoxForm" Then
                                       Dim fText = frm.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                       texts.Add(If(fText Is Nothing, frm.Text, CStr(fText.GetValue(frm))))
                                       frm.DialogResult = answer
                                   End If
                               Next
                           End Sub
        t.Start()
        Try
            action()
        Finally
            t.Stop()
            t.Dispose()
        End Try
        Return texts
    End Function
End Module
