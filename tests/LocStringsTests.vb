Public Class LocStringsTests
  ''' <summary>
  ''' Both codes exceed Integer's range, so lookups must take Long. Riga has a text in both
  ''' languages and width 120; Totale has a null width.
  ''' </summary>
  Private Const Riga As Long = 9000000001
  Private Const Totale As Long = 9000000002

  <Fact>
  Public Sub GetText_ExpandsCRLFMarkersAndTrims()
    Using objLocStrings As New LocStrings(DBParams, Enumerati.CodLingua.Italiano)
      Assert.Equal("Riga1" & vbCrLf & "Riga2", objLocStrings.GetText(Riga))
      Assert.Equal("Riga1 / Riga2", objLocStrings.GetText(Riga, " / "))
      Assert.Equal("Totale", objLocStrings.GetText(Totale))
    End Using
  End Sub

  <Fact>
  Public Sub GetText_SeesOnlyItsLanguage()
    Using objItaliano As New LocStrings(DBParams, Enumerati.CodLingua.Italiano),
          objInglese As New LocStrings(DBParams, Enumerati.CodLingua.Inglese)
      Assert.Equal("Line1" & vbCrLf & "Line2", objInglese.GetText(Riga))
      ' Code 5 has only an English text, so the Italian instance gives empty for it.
      Assert.Equal("Only English", objInglese.GetText(5))
      Assert.Equal(String.Empty, objItaliano.GetText(5))
    End Using
  End Sub

  <Fact>
  Public Sub GetText_UnknownCode_GivesEmptyAndLogs()
    Using objLocStrings As New LocStrings(DBParams, Enumerati.CodLingua.Italiano)
      ' The log files outlive each test, so only the lines added after these counts are checked.
      Dim intMessages As Integer = LogLines(Log.LoggerType.SyncToMainDB).Length
      Dim intExceptions As Integer = LogLines(Log.LoggerType.WriteFileLog).Length

      ' A miss returns empty rather than throwing, yet logs a NullReferenceException.
      Assert.Equal(String.Empty, objLocStrings.GetText(123))

      Assert.Single(LogLines(Log.LoggerType.SyncToMainDB).Skip(intMessages))
      Assert.Contains("NullReferenceException", Assert.Single(LogLines(Log.LoggerType.WriteFileLog).Skip(intExceptions)))
    End Using
  End Sub

  <Fact>
  Public Sub GetTextWidth_GivesStoredWidth_ZeroForUnknownUnlogged()
    Using objLocStrings As New LocStrings(DBParams, Enumerati.CodLingua.Italiano)
      Dim intExceptions As Integer = LogLines(Log.LoggerType.WriteFileLog).Length

      Assert.Equal(120S, objLocStrings.GetTextWidth(Riga))
      ' Unlike GetText, an unknown code gives 0 without logging anything.
      Assert.Equal(0S, objLocStrings.GetTextWidth(123))

      Assert.Equal(intExceptions, LogLines(Log.LoggerType.WriteFileLog).Length)
    End Using
  End Sub

  <Fact>
  Public Sub GetTextWidth_NullWidth_GivesZeroAndLogs()
    Using objLocStrings As New LocStrings(DBParams, Enumerati.CodLingua.Italiano)
      Dim intMessages As Integer = LogLines(Log.LoggerType.SyncToMainDB).Length
      Dim intExceptions As Integer = LogLines(Log.LoggerType.WriteFileLog).Length

      ' A null width gives 0, with a DBNull message and an InvalidCastException logged.
      Assert.Equal(0S, objLocStrings.GetTextWidth(Totale))

      Assert.Contains("DBNull", Assert.Single(LogLines(Log.LoggerType.SyncToMainDB).Skip(intMessages)))
      Assert.Contains("InvalidCastException", Assert.Single(LogLines(Log.LoggerType.WriteFileLog).Skip(intExceptions)))
    End Using
  End Sub

  <Fact>
  Public Sub Dispose_EmptiesTextsAndKeepsWidths()
    Dim objLocStrings As New LocStrings(DBParams, Enumerati.CodLingua.Italiano)

    ' After Dispose, texts read as empty while widths still come back.
    objLocStrings.Dispose()

    Assert.Equal(String.Empty, objLocStrings.GetText(Riga))
    Assert.Equal(120S, objLocStrings.GetTextWidth(Riga))
  End Sub
End Class
