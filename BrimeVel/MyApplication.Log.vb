Namespace My

    ''' <summary>
    ''' My.Application is one object per thread, each with its own log file writer. Under Mono a second
    ''' writer cannot open the log file while the first holds it (a sharing violation, thrown from
    ''' every My.Application.Log call on a worker thread), so every thread's log writes through the
    ''' first writer.
    ''' </summary>
    Partial Friend Class MyApplication
        Private Shared s_fileLog As TraceListener
        Private ReadOnly m_oneFileLog As Boolean = UseOneFileLog(Log)

        Private Shared Function UseOneFileLog(ByVal appLog As Logging.Log) As Boolean
            SyncLock GetType(MyApplication)
                If s_fileLog Is Nothing Then
                    s_fileLog = appLog.TraceSource.Listeners("FileLog")
                Else
                    appLog.TraceSource.Listeners.Remove("FileLog")
                    appLog.TraceSource.Listeners.Add(s_fileLog)
                End If
            End SyncLock
            Return True
        End Function
    End Class

End Namespace
