' The tests share one SQL Server stand-in, started in this process on a free loopback port with
' src/Schema.sql and Data.sql; they run one at a time, since some read the log files.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Friend Module StandIn
  Friend ReadOnly DBParams As MSSqlServer.DBParameters = Start()

  Private Function Start() As MSSqlServer.DBParameters
    Dim srvSql As New SqlServer.TdsServer(0, {"Schema.sql", "Data.sql"}.Select(Function(f) Path.Combine(AppDomain.CurrentDomain.BaseDirectory, f)))
    Return New MSSqlServer.DBParameters With {.Server = "127.0.0.1," & srvSql.Port, .Database = "BelviLin"}
  End Function

  ''' <summary>
  ''' The lines in Logger's file so far.
  ''' </summary>
  Friend Function LogLines(Logger As Log.LoggerType) As String()
    Dim strPath As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, Logger.ToString() & ".log")
    Return If(File.Exists(strPath), File.ReadAllLines(strPath), New String() {})
  End Function
End Module
