Imports System.Data.SqlClient

''' <summary>
''' The product's helper for SQL Server: opens connections and reads query results into a
''' Hashtable or a DataTable. The caller owns the connections it is given and closes them.
''' </summary>
Public Class MSSqlServer
  ''' <summary>
  ''' Where a connection goes and who it signs in as.
  ''' </summary>
  Public Class DBParameters
    ''' <summary>Host and port, as "host,port".</summary>
    Public Property Server As String
    Public Property Database As String
    Public Property User As String = String.Empty
    Public Property Password As String = String.Empty
  End Class

  ''' <summary>
  ''' Opens and returns a connection to DBParams' database.
  ''' </summary>
  Public Function OpenDBConn(DBParams As DBParameters, MaxPoolSize As Integer, ConnectTimeout As Integer) As SqlConnection
    Dim csb As New SqlConnectionStringBuilder With {
      .DataSource = DBParams.Server,
      .InitialCatalog = DBParams.Database,
      .UserID = DBParams.User,
      .Password = DBParams.Password,
      .MaxPoolSize = MaxPoolSize,
      .ConnectTimeout = ConnectTimeout
    }
    Dim DBConn As New SqlConnection(csb.ConnectionString)
    DBConn.Open()
    Return DBConn
  End Function

  ''' <summary>
  ''' Runs Query and maps each row's KeyField value to its ValueField value, both as read.
  ''' </summary>
  Public Function GetHashTable(Query As String, KeyField As String, ValueField As String, DBConn As SqlConnection) As Hashtable
    Dim htResult As New Hashtable
    Using cmd As New SqlCommand(Query, DBConn)
      Using dr As SqlDataReader = cmd.ExecuteReader()
        While dr.Read()
          htResult(dr(KeyField)) = dr(ValueField)
        End While
      End Using
    End Using
    Return htResult
  End Function

  ''' <summary>
  ''' Fills a DataTable from Query. Where the result holds KeyField, that column is the primary key.
  ''' </summary>
  Public Function GetDataTable(Query As String, DBConn As SqlConnection, KeyField As String, CommandTimeout As Integer) As DataTable
    Dim dtResult As New DataTable
    Using da As New SqlDataAdapter(Query, DBConn)
      da.SelectCommand.CommandTimeout = CommandTimeout
      da.Fill(dtResult)
    End Using
    If dtResult.Columns.Contains(KeyField) Then dtResult.PrimaryKey = {dtResult.Columns(KeyField)}
    Return dtResult
  End Function
End Class
