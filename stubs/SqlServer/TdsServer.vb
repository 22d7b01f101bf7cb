' Stand-in for Microsoft SQL Server, which can't run here: not the real server. It listens on
' 127.0.0.1, answers Mono's SqlClient over TDS (PRELOGIN without encryption, LOGIN7 accepting every
' login, SQL batches) and hands the SQL to one SQLite database in memory, shared by all connections.
Imports Mono.Data.Sqlite

Public Class TdsServer
  Private ReadOnly _Db As New SqliteConnection("Data Source=:memory:")
  Private ReadOnly _Listener As TcpListener

  ''' <summary>
  ''' Runs Scripts in order, then listens on 127.0.0.1 at Port (0 takes a free one).
  ''' </summary>
  Public Sub New(Port As Integer, Scripts As IEnumerable(Of String))
    _Db.Open()
    For Each strScript In Scripts
      Using cmd As New SqliteCommand(File.ReadAllText(strScript), _Db)
        cmd.ExecuteNonQuery()
      End Using
    Next
    _Listener = New TcpListener(IPAddress.Loopback, Port)
    _Listener.Start()
    Dim thAccept As New Thread(AddressOf AcceptLoop) With {.IsBackground = True}
    thAccept.Start()
  End Sub

  Public ReadOnly Property Port As Integer
    Get
      Return CType(_Listener.LocalEndpoint, IPEndPoint).Port
    End Get
  End Property

  Private Sub AcceptLoop()
    Do
      Dim client As TcpClient = _Listener.AcceptTcpClient()
      Dim thClient As New Thread(Sub() Serve(client)) With {.IsBackground = True}
      thClient.Start()
    Loop
  End Sub

  Private Sub Serve(Client As TcpClient)
    Using Client
      Dim ns As NetworkStream = Client.GetStream()
      Try
        Do
          Dim bytType As Byte
          Dim msg As Byte() = ReadMessage(ns, bytType)
          If msg Is Nothing Then Exit Do
          Select Case bytType
            Case &H12 : Send(ns, PreloginAnswer())
            Case &H10 : Send(ns, LoginAnswer())
            Case &H1
              ' ALL_HEADERS comes first; its first 4 bytes are its length.
              Dim intHeaders As Integer = BitConverter.ToInt32(msg, 0)
              Send(ns, RunBatch(Encoding.Unicode.GetString(msg, intHeaders, msg.Length - intHeaders)))
            Case Else : Send(ns, ErrorAnswer("Message type " & bytType & " is not supported"))
          End Select
        Loop
      Catch ex As IOException
      End Try
    End Using
  End Sub

  ''' <summary>
  ''' Reads the packets of one message and returns their bodies joined; Nothing when the client has
  ''' gone.
  ''' </summary>
  Private Shared Function ReadMessage(ns As NetworkStream, ByRef MsgType As Byte) As Byte()
    Dim msBody As New MemoryStream
    Dim bytHeader(7) As Byte
    Do
      If Not ReadFull(ns, bytHeader) Then Return Nothing
      MsgType = bytHeader(0)
      Dim bytBody(bytHeader(2) * 256 + bytHeader(3) - 9) As Byte
      If Not ReadFull(ns, bytBody) Then Return Nothing
      msBody.Write(bytBody, 0, bytBody.Length)
      If (bytHeader(1) And 1) = 1 Then Return msBody.ToArray()
    Loop
  End Function

  Private Shared Function ReadFull(ns As NetworkStream, Buffer As Byte()) As Boolean
    Dim intRead As Integer = 0
    While intRead < Buffer.Length
      Dim n As Integer = ns.Read(Buffer, intRead, Buffer.Length - intRead)
      If n = 0 Then Return False
      intRead += n
    End While
    Return True
  End Function

  ''' <summary>
  ''' Sends an answer as packets of at most 4096 bytes, header included.
  ''' </summary>
  Private Shared Sub Send(ns As NetworkStream, Answer As Byte())
    Dim intPos As Integer = 0
    Dim bytPacketID As Byte = 1
    Do
      Dim intLen As Integer = Math.Min(4088, Answer.Length - intPos)
      Dim blnLast As Boolean = intPos + intLen = Answer.Length
      Dim bytPacket(intLen + 7) As Byte
      bytPacket(0) = 4
      bytPacket(1) = If(blnLast, CByte(1), CByte(0))
      bytPacket(2) = CByte((intLen + 8) >> 8)
      bytPacket(3) = CByte((intLen + 8) And 255)
      bytPacket(6) = bytPacketID
      Array.Copy(Answer, intPos, bytPacket, 8, intLen)
      ns.Write(bytPacket, 0, bytPacket.Length)
      intPos += intLen
      bytPacketID = CByte((bytPacketID + 1) And 255)
      If blnLast Then Exit Do
    Loop
  End Sub

  Private Shared Function PreloginAnswer() As Byte()
    ' Options VERSION, ENCRYPTION (not supported), INSTOPT, THREADID, MARS: token, offset, length
    ' (both BE); then 0xFF and the data.
    Return {0, 0, 26, 0, 6, 1, 0, 32, 0, 1, 2, 0, 33, 0, 1, 3, 0, 34, 0, 0, 4, 0, 34, 0, 1, &HFF,
            15, 0, 7, &HD0, 0, 0, 2, 0, 0}
  End Function

  Private Shared Function LoginAnswer() As Byte()
    Dim ms As New MemoryStream
    Dim w As New BinaryWriter(ms, Encoding.Unicode)
    Dim strProgram As String = "SqlServer"
    ' LOGINACK: interface 1, TDS 7.4 (BE), program name and version.
    w.Write(CByte(&HAD))
    w.Write(CShort(1 + 4 + 1 + strProgram.Length * 2 + 4))
    w.Write({CByte(1), CByte(&H74), CByte(0), CByte(0), CByte(4)})
    WriteBVarChar(w, strProgram)
    w.Write({CByte(15), CByte(0), CByte(7), CByte(&HD0)})
    WriteDone(w, 0, 0)
    Return ms.ToArray()
  End Function

  Private Shared Function ErrorAnswer(Message As String) As Byte()
    Dim ms As New MemoryStream
    Dim w As New BinaryWriter(ms, Encoding.Unicode)
    Dim strServer As String = "SqlServer"
    ' ERROR: number, state, class 16, message, server, procedure, line; then DONE with the error bit.
    w.Write(CByte(&HAA))
    w.Write(CShort(4 + 1 + 1 + 2 + Message.Length * 2 + 1 + strServer.Length * 2 + 1 + 4))
    w.Write(50000)
    w.Write(CByte(1))
    w.Write(CByte(16))
    w.Write(CShort(Message.Length))
    w.Write(Encoding.Unicode.GetBytes(Message))
    WriteBVarChar(w, strServer)
    WriteBVarChar(w, String.Empty)
    w.Write(1)
    WriteDone(w, 2, 0)
    Return ms.ToArray()
  End Function

  ''' <summary>
  ''' Runs a batch on the database and answers with its results, or with the error it raised.
  ''' </summary>
  Private Function RunBatch(Sql As String) As Byte()
    Dim ms As New MemoryStream
    Dim w As New BinaryWriter(ms, Encoding.Unicode)
    Dim lngLastDoneStatus As Long = -1
    Try
      SyncLock _Db
        Using cmd As New SqliteCommand(Sql, _Db)
          Using dr As SqliteDataReader = cmd.ExecuteReader()
            Do
              If dr.FieldCount > 0 Then
                WriteResult(w, dr)
                lngLastDoneStatus = ms.Position - 12
              End If
            Loop While dr.NextResult()
            If lngLastDoneStatus < 0 Then WriteDone(w, &H10, Math.Max(dr.RecordsAffected, 0))
          End Using
        End Using
      End SyncLock
    Catch ex As Exception
      Return ErrorAnswer(ex.Message)
    End Try
    Dim bytAnswer As Byte() = ms.ToArray()
    ' The last result's DONE ends the answer: no more results follow it.
    If lngLastDoneStatus >= 0 Then bytAnswer(CInt(lngLastDoneStatus)) = &H10
    Return bytAnswer
  End Function

  ''' <summary>
  ''' Writes COLMETADATA, the rows and a DONE that says more results follow.
  ''' </summary>
  Private Shared Sub WriteResult(w As BinaryWriter, dr As SqliteDataReader)
    Dim lstRows As New List(Of Object())
    While dr.Read()
      Dim objRow(dr.FieldCount - 1) As Object
      dr.GetValues(objRow)
      lstRows.Add(objRow)
    End While

    w.Write(CByte(&H81))
    w.Write(CShort(dr.FieldCount))
    Dim typColumns(dr.FieldCount - 1) As Type
    For i As Integer = 0 To dr.FieldCount - 1
      Dim intColumn As Integer = i
      typColumns(i) = ColumnType(dr.GetDataTypeName(i), lstRows.Select(Function(r) r(intColumn)).FirstOrDefault(Function(v) Not IsDBNull(v)))
      ' User type 0, flags: nullable.
      w.Write(0)
      w.Write(CShort(1))
      Select Case typColumns(i)
        Case GetType(Boolean) : w.Write({CByte(&H68), CByte(1)})
        Case GetType(Double) : w.Write({CByte(&H6D), CByte(8)})
        Case GetType(String) : w.Write({CByte(&HE7), CByte(&H40), CByte(&H1F), CByte(9), CByte(4), CByte(&HD0), CByte(0), CByte(&H34)})
        Case Else : w.Write({CByte(&H26), CByte(Runtime.InteropServices.Marshal.SizeOf(typColumns(i)))})
      End Select
      WriteBVarChar(w, dr.GetName(i))
    Next

    For Each objRow In lstRows
      w.Write(CByte(&HD1))
      For i As Integer = 0 To objRow.Length - 1
        WriteValue(w, typColumns(i), objRow(i))
      Next
    Next
    WriteDone(w, &H11, lstRows.Count)
  End Sub

  ''' <summary>
  ''' The .NET type of a column, from its declared type, or from its first value where it has none.
  ''' </summary>
  Private Shared Function ColumnType(Declared As String, FirstValue As Object) As Type
    Select Case Declared.Split("("c)(0).Trim().ToLowerInvariant()
      Case "bigint" : Return GetType(Long)
      Case "int", "integer" : Return GetType(Integer)
      Case "smallint" : Return GetType(Short)
      Case "tinyint" : Return GetType(Byte)
      Case "bit" : Return GetType(Boolean)
      Case "float", "real" : Return GetType(Double)
      Case "" : If TypeOf FirstValue Is Long OrElse TypeOf FirstValue Is Double Then Return FirstValue.GetType()
    End Select
    Return GetType(String)
  End Function

  Private Shared Sub WriteValue(w As BinaryWriter, ColumnType As Type, Value As Object)
    If ColumnType Is GetType(String) Then
      If IsDBNull(Value) Then
        w.Write(UShort.MaxValue)
      Else
        Dim bytText As Byte() = Encoding.Unicode.GetBytes(Convert.ToString(Value, Globalization.CultureInfo.InvariantCulture))
        w.Write(CShort(bytText.Length))
        w.Write(bytText)
      End If
    ElseIf IsDBNull(Value) Then
      w.Write(CByte(0))
    Else
      Dim bytValue As Byte()
      Select Case ColumnType
        Case GetType(Boolean) : bytValue = {If(Convert.ToBoolean(Value), CByte(1), CByte(0))}
        Case GetType(Double) : bytValue = BitConverter.GetBytes(Convert.ToDouble(Value))
        Case GetType(Long) : bytValue = BitConverter.GetBytes(Convert.ToInt64(Value))
        Case GetType(Integer) : bytValue = BitConverter.GetBytes(Convert.ToInt32(Value))
        Case GetType(Short) : bytValue = BitConverter.GetBytes(Convert.ToInt16(Value))
        Case Else : bytValue = {Convert.ToByte(Value)}
      End Select
      w.Write(CByte(bytValue.Length))
      w.Write(bytValue)
    End If
  End Sub

  Private Shared Sub WriteBVarChar(w As BinaryWriter, Text As String)
    w.Write(CByte(Text.Length))
    w.Write(Encoding.Unicode.GetBytes(Text))
  End Sub

  Private Shared Sub WriteDone(w As BinaryWriter, Status As Short, RowCount As Long)
    w.Write(CByte(&HFD))
    w.Write(Status)
    w.Write(CShort(0))
    w.Write(RowCount)
  End Sub
End Class
