' Plain stand-in for the vendor's CI-Sign.exe (not the vendor's program).
' "CI-Sign.exe /config" writes CI-Sign.xml into the folder of its own exe, in the form
' clsCISignSettings/XmlSerializer gives it (web code and customer id encrypted with
' modBase.PassWordCrypt), and ends. Without /config it just ends.
' Web code and customer id come from appSettings WebCode and CustomerID in CI-Sign.exe.config.
Option Strict On
Option Explicit On

Module CISignMain
    Private Const SettingsVersion As Integer = 6
    Private Const XmlFileName As String = "CI-Sign.xml"

    Function Main(args As String()) As Integer
        Dim isConfig As Boolean = False
        For Each a As String In args
            Dim t As String = a.Trim().ToLowerInvariant()
            If t = "/config" Then isConfig = True
        Next
        If Not isConfig Then Return 0

        Try
            Dim webCode As String = System.Configuration.ConfigurationManager.AppSettings("WebCode")
            Dim customerId As String = System.Configuration.ConfigurationManager.AppSettings("CustomerID")
            If String.IsNullOrEmpty(webCode) OrElse String.IsNullOrEmpty(customerId) Then
                Throw New InvalidOperationException("appSettings WebCode and CustomerID must be set in CI-Sign.exe.config")
            End If

            Dim settings As New clsCISignSettings With {
                .INI_Version = SettingsVersion,
                .INI_WebCode = PassWordCrypt(webCode),
                .INI_CustomerID = PassWordCrypt(customerId),
                .INI_SaveDateTimeUTC = DateTime.UtcNow.ToString("o"),
                .INI_IsCIPVerified = True
            }

            Dim exeDir As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetEntryAssembly().Location)
            Dim target As String = System.IO.Path.Combine(exeDir, XmlFileName)
            Using fs As New System.IO.FileStream(target, System.IO.FileMode.Create, System.IO.FileAccess.Write, System.IO.FileShare.Read)
                Dim serializer As New System.Xml.Serialization.XmlSerializer(GetType(clsCISignSettings))
                serializer.Serialize(fs, settings)
            End Using
            Console.WriteLine("CI-Sign stand-in: wrote " & target)
            Return 0
        Catch ex As Exception
            Console.Error.WriteLine("CI-Sign stand-in: " & ex.ToString())
            WriteToEventLogError("CI-Sign stand-in /config failed: " & ex.ToString())
            Return 1
        End Try
    End Function
End Module
