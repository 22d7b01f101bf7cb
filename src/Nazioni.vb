Imports Microsoft.VisualBasic.Strings
Imports System.Data.SqlClient

Public Class Nazioni
    Implements IDisposable

    Dim _DBConn As SqlConnection = Nothing
    Dim _dtNazioni As DataTable = Nothing
    Dim _strTableName As String = "Nazione"

#Region "Constants"
    Public Const TableField_ID As String = "IDNazione"
    Public Const TableField_Descrizione As String = "Descrizione"
    Public Const TableField_SiglaEstesa As String = "SiglaEstesa"
    Public Const TableField_Sigla As String = "Sigla"
    Public Const TableField_Predefinito As String = "Predefinito"
    Public Const TableField_TimeStampCol As String = "TimeStampCol"
#End Region

#Region "Properties"
    Public ReadOnly Property ListOfNazioni As DataTable
        Get
            Return _dtNazioni
        End Get
    End Property
#End Region

#Region "Methods"
    Public Function GetItemID(Sigla As String) As Integer
        ' Matches Sigla exactly with a DataTable filter expression, e.g. GetItemID("IT") filters
        ' on "Sigla = 'IT'"; if several rows match, the first one found wins.
        Dim Rows() As DataRow = _dtNazioni.Select($"{TableField_Sigla} = '{Sigla}'")

        ' -1 signals that no cached row has this Sigla.
        If Rows.Length = 0 Then Return -1

        Return CInt(Rows(0)(TableField_ID))
    End Function

    ''' <summary>
    ''' Builds the SQL text from its parts, e.g. Fields {"IDNazione","Sigla"}, Filter "Predefinito =
    ''' 1" and Sort "Descrizione" give "SELECT IDNazione,Sigla FROM Nazione WHERE Predefinito = 1
    ''' ORDER BY Descrizione"; Filter and Sort are pasted in as written.
    ''' </summary>
    Public Function ItemList(Optional Fields As String() = Nothing _
                                , Optional Filter As String = Nothing _
                                , Optional Sort As String = Nothing) As DataTable

        Dim strQuery As String = "SELECT {0} FROM {1}"

        ' A null or empty field list selects every column.
        If Fields Is Nothing OrElse Fields.Length = 0 _
          Then strQuery = String.Format(strQuery, "*", _strTableName) _
          Else strQuery = String.Format(strQuery, String.Join(",", Fields), _strTableName)

        If Not String.IsNullOrWhiteSpace(Filter) Then _
          strQuery &= " WHERE " & Filter

        If Not String.IsNullOrWhiteSpace(Sort) Then _
          strQuery &= " ORDER BY " & Sort


        Dim ObjDB As New TPSqlServer.MSSqlServer
        Dim dtResult As DataTable

        ' Runs on the shared connection, so the object must not be disposed before calling.
        dtResult = ObjDB.GetDataTable(strQuery _
                                    , _DBConn _
                                    , TableField_ID, 360)
        ' Names the result after the table so callers see the same name whatever columns were
        ' asked for.
        dtResult.TableName = _strTableName

        Return dtResult
    End Function

    Public Function GetDescrizione(IDNazione As Integer) As String

        ' Rows.Find searches the primary key and throws if the table has none, so it depends on
        ' the loaded table keyed on IDNazione; it returns Nothing for an unknown ID.
        Dim dr As DataRow = _dtNazioni.Rows.Find(IDNazione)

        If dr Is Nothing Then Return String.Empty

        Return dr(TableField_Descrizione).ToString.Trim

    End Function

    Public Function GetSigla(IDNazione As Integer) As String

        Dim dr As DataRow = _dtNazioni.Rows.Find(IDNazione)

        If dr Is Nothing Then Return String.Empty

        Return dr(TableField_Sigla).ToString.Trim

    End Function

#End Region

#Region "Constructor"
    Public Sub New(DBParams As TPSqlServer.MSSqlServer.DBParameters _
                   , Lingua As Enumerati.CodLingua)

        Dim ObjDB As New TPSqlServer.MSSqlServer

        ' The connection must be open before ItemList runs, because ItemList queries through
        ' _DBConn.
        _DBConn = ObjDB.OpenDBConn(DBParams, 400, 120)

        ' Loads every column and row once into the cache; on failure the connection is disposed
        ' before rethrowing, since the caller never gets an object to dispose.
        Try
            _dtNazioni = ItemList(Nothing _
                                 , Nothing _
                                 , Nothing)
        Catch
            _DBConn.Dispose()
            Throw
        End Try

    End Sub
#End Region


#Region "IDisposable Support"
    Private disposedValue As Boolean ' Per rilevare chiamate ridondanti

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' Releases resources only on the first call; later calls do nothing.
        If Not Me.disposedValue Then
            If disposing Then
                If _DBConn IsNot Nothing Then
                    _DBConn.Close()
                    _DBConn.Dispose()
                    _DBConn = Nothing
                End If

                If Not _dtNazioni Is Nothing Then
                    _dtNazioni.Dispose()
                    _dtNazioni = Nothing
                End If
            End If
        End If
        Me.disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Non modificare questo codice. Inserire il codice di pulitura in Dispose(disposing As Boolean).
        Dispose(True)
        ' Nothing is left for a finalizer once Dispose has run.
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
