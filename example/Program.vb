''' <summary>
''' Uses BelviLin as the product's programs do:
''' Example host,port database language sigla code [code ...]
''' </summary>
Module Program
  ''' <summary>
  ''' args(0) is "host,port" and args(1) the database; User and Password keep their empty defaults.
  ''' </summary>
  Sub Main(args As String())
    Dim DBParams As New MSSqlServer.DBParameters With {.Server = args(0), .Database = args(1)}
    ' args(2) must be a whole number; CType does not check that it is one of CodLingua's values, 1
    ' or 2.
    Dim Lingua As Enumerati.CodLingua = CType(CInt(args(2)), Enumerati.CodLingua)

    Using objLocStrings As New LocStrings(DBParams, Lingua), objNazioni As New Nazioni(DBParams, Lingua)
      ' Skip(4) passes over server, database, language and sigla; CLng throws on any code that is
      ' not a number.
      For Each strCodice As String In args.Skip(4)
        Console.WriteLine("{0}: [{1}] width {2}", strCodice, objLocStrings.GetText(CLng(strCodice)), objLocStrings.GetTextWidth(CLng(strCodice)))
      Next
      For Each drNazione As DataRow In objNazioni.ListOfNazioni.Rows
        Console.WriteLine("{0} {1} {2}", drNazione(Nazioni.TableField_ID), drNazione(Nazioni.TableField_Sigla), drNazione(Nazioni.TableField_Descrizione))
      Next
      ' args(3) is a sigla; GetItemID gives -1 when no row has it.
      Dim intID As Integer = objNazioni.GetItemID(args(3))
      Console.WriteLine("{0}: {1} {2}", args(3), intID, objNazioni.GetDescrizione(intID))
    End Using
  End Sub
End Module
