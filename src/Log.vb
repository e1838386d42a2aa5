''' <summary>
''' Static logging helpers. Debug sends Warning and Error entries to WriteToEventLog with that type
''' and writes every other type as Information. Error goes through modEventLog.WriteToEventLogError
''' instead.
''' </summary>
Public Class Log

    Public Sub New()

    End Sub

    Public Shared Sub Debug(ByVal msg As String, ByVal EventType As EventLogEntryType)
        If EventType = EventLogEntryType.Warning Then
            WriteToEventLog(msg, EventLogEntryType.Warning)
            Exit Sub
        End If
        If EventType = EventLogEntryType.Error Then
            WriteToEventLog(msg, EventLogEntryType.Error)
            Exit Sub
        End If
        WriteToEventLog(msg, EventLogEntryType.Information)
    End Sub

    Public Shared Sub [Error](ByVal msg As String)
        modEventLog.WriteToEventLogError(msg)
    End Sub
End Class
