''' <summary>
''' Enumerations shared by the product's libraries.
''' </summary>
Public Class Enumerati
  ''' <summary>
  ''' Language of the interface texts. The number is what table LocStrings stores in CodLingua.
  ''' </summary>
  Public Enum CodLingua
    Italiano = 1
    Inglese = 2
  End Enum
End Class
