''' <summary>
''' The settings CI-Sign.exe /config saves as CI-Sign.xml (and uploads as replacements2018.xml).
''' Web code and customer id are stored encrypted, as modBase.PassWordCrypt writes them.
''' </summary>
Public Class clsCISignSettings
    Public INI_Version As Integer
    Public INI_WebCode As String
    Public INI_CustomerID As String
    Public INI_SaveDateTimeUTC As String
    Public INI_IsCIPVerified As Boolean
End Class

Public Class clsCISignXML
    Public Shared Function XMLReaderCISign(ByVal sPath As String) As clsCISignSettings
        Using myStream As New IO.FileStream(sPath, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite)
            Return CType(New Xml.Serialization.XmlSerializer(GetType(clsCISignSettings)).Deserialize(myStream), clsCISignSettings)
        End Using
    End Function
End Class
