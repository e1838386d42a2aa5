Module modEventLog
    Private Const sLogName As String = "Application"

    ''' <summary>Writes to the system event log under the program's own source name; a failing log is not the caller's error.</summary>
    Public Sub WriteToEventLog(ByVal message As String, ByVal entryType As EventLogEntryType)
        Dim sSource As String = My.Application.Info.AssemblyName
        Try
            If Not EventLog.SourceExists(sSource) Then
                EventLog.CreateEventSource(sSource, sLogName)
            End If
            EventLog.WriteEntry(sSource, message, entryType)
        Catch ex As Exception
        End Try
    End Sub

    Public Sub WriteToEventLogError(ByVal message As String)
        WriteToEventLog(message, EventLogEntryType.Error)
    End Sub
End Module
