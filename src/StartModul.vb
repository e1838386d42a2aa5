' Starts the configuration tool. If galveno-sign-cloud-config.exe exists in the per-user
' ci-sign\__config folder and this process runs from elsewhere, it launches that copy and exits.
' Otherwise it shows a splash, writes a default .exe.config into that folder if one is absent,
' picks German or English, and downloads a version file to compare with the executable in
' StartupPath. Both paths end in MainForm, and NewVersionInfo is set only when the versions
' differ.
Option Strict On
Option Explicit On
Imports System.Reflection
Imports System.Globalization
Imports System.Threading
Imports System.IO

Module StartModul
	Public mySplash As frmSplash
	Public UserLanguage As String = "de"

	Private WithEvents WebClient1 As New Net.WebClient

	<STAThread()>
	Sub Main()
		Application.EnableVisualStyles()
		Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12

		PathForOpen = System.IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "ci-sign")
		PathForOpen = System.IO.Path.Combine(PathForOpen, "__config")

		Dim sFullExe As String = System.IO.Path.Combine(PathForOpen, "galveno-sign-cloud-config.exe")
		Dim bExeExist As Boolean = System.IO.File.Exists(sFullExe)

		If bExeExist Then
			' Without this check, the copy in that folder would keep relaunching itself.
			If Not Application.StartupPath.ToLower = PathForOpen.ToLower Then
				Shell(sFullExe, AppWinStyle.NormalFocus)
				Exit Sub
			End If
		End If

		mySplash = New frmSplash : mySplash.Show() : Application.DoEvents() : Delay(1)

		Try
			Dim sFullExeConfig As String = System.IO.Path.Combine(PathForOpen, "galveno-sign-cloud-config.exe.config")
			Dim bExeConfigExist As Boolean = System.IO.File.Exists(sFullExeConfig)

			If Not bExeConfigExist Then
				' Failures are swallowed, so a denied write leaves no config file and startup goes
				' on.
				System.IO.File.WriteAllText(sFullExeConfig, My.Resources.ci_sign_cloud_config_exe)
			End If
		Catch ex As Exception

		End Try

		UserLanguage = CultureInfo.CurrentUICulture.Name
		' For example, de-CH gives "de" and fr-FR gives "en".
		If UserLanguage.ToLower.StartsWith("de", StringComparison.InvariantCultureIgnoreCase) Then
			UserLanguage = "de"
		Else
			UserLanguage = "en"
		End If

		Try
			Dim sFileVersionName As String = "Version-galveno-sign-cloud-config.txt"
			Dim url As New Uri("https://downloads.example/base/ci-sign/" + sFileVersionName)

			WebClient1.Proxy = System.Net.WebRequest.GetSystemWebProxy()
			WebClient1.DownloadFileAsync(url, System.IO.Path.Combine(PathForOpen, sFileVersionName))

			' Pumps messages while the download runs, so the splash stays responsive.
			Do
				Application.DoEvents()
			Loop While (WebClient1.IsBusy = True)

			Dim sNewVersion As String = String.Empty
			Dim sFileNewVersion As String = System.IO.Path.Combine(PathForOpen, sFileVersionName)
			Dim bFileExist As Boolean = System.IO.File.Exists(sFileNewVersion)

			If bFileExist Then
				sNewVersion = System.IO.File.ReadAllText(sFileNewVersion)
			End If

			Dim bIsNewVersion As Boolean = False

			Dim AssemblyInfo As System.Diagnostics.FileVersionInfo = System.Diagnostics.FileVersionInfo.GetVersionInfo(IO.Path.Combine(Application.StartupPath, "galveno-sign-cloud-config.exe"))
			If Not String.IsNullOrEmpty(sNewVersion) Then
				If AssemblyInfo.FileVersion <> sNewVersion Then
					bIsNewVersion = True
				End If
			End If

			mySplash.Close()

			If bIsNewVersion Then
				Dim myUpdateForm As New MainForm
				myUpdateForm.NewVersionInfo = sNewVersion
				myUpdateForm.ShowDialog()
				Exit Sub
			End If

		Catch ex As Exception
			' Any failure, such as a missing exe in StartupPath, skips the update form.
			mySplash.Close()
		End Try

		Dim myTestConfig As New MainForm
		myTestConfig.BringToFront()
		myTestConfig.ShowDialog()
	End Sub


	Public Function Delay(ByVal seconds As Integer) As Integer
		Dim mStart As DateTime
		Dim mNow As DateTime
		Dim mSpan As TimeSpan
		mStart = DateTime.Now
		' A zero or negative argument ends after one pass.
		Do
			Application.DoEvents()
			mNow = DateTime.Now
			mSpan = mNow.Subtract(mStart)
		Loop Until mSpan.TotalSeconds >= seconds
		Return seconds
	End Function

	Public Sub DeleteDirectory(ByVal path As String)
		If IO.Directory.Exists(path) Then
			DeleteFiles(path)

			For Each Directory As String In IO.Directory.GetDirectories(path)
				DeleteDirectory(Directory)
			Next

			' A non-recursive delete, so it throws if a file survived.
			IO.Directory.Delete(path)
		End If
	End Sub

	Public Sub DeleteFiles(ByVal PathForDelete As String)
		Try
			Dim myDir As New IO.DirectoryInfo(PathForDelete)
			Dim File As IO.FileInfo
			For Each File In myDir.GetFiles()
				Try
					File.Attributes = IO.FileAttributes.Normal
				Catch ex As Exception

				End Try
				' A failure here jumps to the outer catch and stops the remaining files.
				File.Delete()
			Next
		Catch ex As Exception

		End Try
	End Sub

	Public Function EnsureDirectoryExist(ByVal sDir As String) As Boolean
		Dim iCount As Integer = 0
		' Up to six attempts, each failure followed by 500 ms, so roughly three seconds pass
		' before False.
		Do
			IO.Directory.CreateDirectory(sDir)
			If IO.Directory.Exists(sDir) Then
				Return True
			Else
				Thread.Sleep(500)
			End If
			iCount += 1
		Loop Until iCount > 5
		Return False
	End Function
End Module
