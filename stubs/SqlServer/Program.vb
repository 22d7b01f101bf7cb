''' <summary>
''' Starts the SQL Server stand-in: SqlServer port [script.sql ...]. It runs until stopped.
''' </summary>
Module Program
  Sub Main(args As String())
    Dim srvSql As New TdsServer(CInt(args(0)), args.Skip(1))
    Console.WriteLine("Listening on 127.0.0.1," & srvSql.Port)
    Thread.Sleep(Timeout.Infinite)
  End Sub
End Module
