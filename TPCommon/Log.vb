Imports System.IO

''' <summary>
''' Writes the product's log lines. Each logger has its own file beside the running program,
''' named after the logger, and every call appends one line to it.
''' </summary>
Public Class Log
  Public Enum LevelType
    Info
  End Enum

  Public Enum LoggerType
    ''' <summary>Gets the message only.</summary>
    SyncToMainDB
    ''' <summary>The file logger: gets the exception.</summary>
    WriteFileLog
  End Enum

  Private Shared ReadOnly _Lock As New Object

  ''' <summary>
  ''' Appends time, level and the message, or the exception where no message is given, to the
  ''' logger's file. Logging never throws into its caller.
  ''' </summary>
  Public Shared Sub WriteLog(Level As LevelType, Logger As LoggerType, Message As String, Ex As Exception, Extra As Object)
    Try
      Dim strText As String = If(Message, If(Ex Is Nothing, String.Empty, Ex.ToString()))
      SyncLock _Lock
        File.AppendAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, Logger.ToString() & ".log"),
                           String.Format("{0:yyyy-MM-dd HH:mm:ss} {1} {2}{3}", Now, Level, strText.Replace(vbCrLf, " | ").Replace(vbLf, " | "), vbLf))
      End SyncLock
    Catch
    End Try
  End Sub
End Class
