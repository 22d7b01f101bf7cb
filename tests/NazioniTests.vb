Public Class NazioniTests
  <Fact>
  Public Sub ListOfNazioni_HoldsEveryRowKeyedOnID()
    Using objNazioni As New Nazioni(DBParams, Enumerati.CodLingua.Italiano)
      Assert.Equal(3, objNazioni.ListOfNazioni.Rows.Count)
      ' Rows.Find only works when ID is the primary key.
      Assert.Equal("FR", objNazioni.ListOfNazioni.Rows.Find(2)(Nazioni.TableField_Sigla))
    End Using
  End Sub

  <Fact>
  Public Sub ItemList_GivesChosenColumnsFilteredAndSorted()
    Using objNazioni As New Nazioni(DBParams, Enumerati.CodLingua.Italiano)
      ' Predefinito = 0 leaves FR and DE; "Sigla DESC" puts FR first.
      Dim dtResult As DataTable = objNazioni.ItemList({Nazioni.TableField_Sigla, Nazioni.TableField_Descrizione}, "Predefinito = 0", "Sigla DESC")

      Assert.Equal({Nazioni.TableField_Sigla, Nazioni.TableField_Descrizione}, dtResult.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName))
      Assert.Equal({"FR", "DE"}, dtResult.Rows.Cast(Of DataRow).Select(Function(r) r(Nazioni.TableField_Sigla).ToString()))
    End Using
  End Sub

  <Fact>
  Public Sub GetItemID_GivesIDOrMinusOne()
    Using objNazioni As New Nazioni(DBParams, Enumerati.CodLingua.Italiano)
      Assert.Equal(2, objNazioni.GetItemID("FR"))
      Assert.Equal(-1, objNazioni.GetItemID("XX"))
    End Using
  End Sub

  <Fact>
  Public Sub GetDescrizioneAndGetSigla_GiveTrimmedValuesOrEmpty()
    Using objNazioni As New Nazioni(DBParams, Enumerati.CodLingua.Italiano)
      Assert.Equal("Italia", objNazioni.GetDescrizione(1))
      Assert.Equal("DE", objNazioni.GetSigla(3))
      ' 99 matches no ID, so both give empty rather than throwing.
      Assert.Equal(String.Empty, objNazioni.GetDescrizione(99))
      Assert.Equal(String.Empty, objNazioni.GetSigla(99))
    End Using
  End Sub

  <Fact>
  Public Sub Dispose_ReleasesTheTable()
    Dim objNazioni As New Nazioni(DBParams, Enumerati.CodLingua.Italiano)

    objNazioni.Dispose()

    Assert.Null(objNazioni.ListOfNazioni)
  End Sub
End Class
