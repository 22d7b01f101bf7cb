Imports System.Data.SqlClient
Imports TPCommon
Imports TPSqlServer

''' <summary>
''' Looks up interface texts and display widths by numeric code for one language. Everything is
''' loaded in the constructor. It implements IDisposable because it holds the SqlConnection opened
''' there.
''' </summary>
Public Class LocStrings
  Implements IDisposable
#Region "Dichiarazione costanti"
  ''' <summary>
  ''' Codes are Int64 because most exceed Int32: 9000000001 is above 2147483647. In each area the
  ''' messages take one prefix and the grid captions the same prefix with a 9 in the next digit. For
  ''' example, 400000000001 is an article message and 409000000001 an article grid caption.
  ''' </summary>
  Public Const Generiche_MSG_ImportTerm As Int64 = 1
  ''' <summary>
  ''' Generic messages count up in one sequence whatever their kind: MSG_ImportTerm is 1,
  ''' MSG_ImportTerm2 is 2 and ERR_ImportTerm3 is 3. The MSG or ERR in a name therefore does not
  ''' choose the range. A new generic message takes the next value after 6, which stays far below
  ''' the 9000000001 captions.
  ''' </summary>
  Public Const Generiche_MSG_ImportTerm2 As Int64 = 2
  Public Const Generiche_ERR_ImportTerm3 As Int64 = 3
  Public Const Generiche_MSG_NoDataExport As Int64 = 4
  Public Const Generiche_MSG_CreaFileExcel As Int64 = 5
  ''' <summary>
  ''' ERR_CreaFileExcel (6) is a separate key from MSG_CreaFileExcel (5), so the two texts are
  ''' stored and translated as separate rows of the table.
  ''' </summary>
  Public Const Generiche_ERR_CreaFileExcel As Int64 = 6
  ''' <summary>
  ''' Generic grid captions start at 9000000001, well clear of the 1..6 generic messages.
  ''' </summary>
  Public Const Generiche_GridCaption_Codice As Int64 = 9000000001
  ''' <summary>
  ''' Generic captions count up from 9000000001, and Descrizione is the second. Area captions with
  ''' the same suffix are different keys: Art_GridCaption_Descrizione is 409000000002 and
  ''' CodCassa_GridCaption_Descrizione is 509000000002. Each area can therefore show its own text
  ''' for a caption with the same name.
  ''' </summary>
  Public Const Generiche_GridCaption_Descrizione As Int64 = 9000000002
#End Region

#Region "Dichiarazione funzioni/metodi per Articolo"
  ''' <summary>
  ''' Article messages use the 4000000000xx range, and the values declared here are 001, 002, 004,
  ''' 005 and 006. A new article message should be checked against these values and against the
  ''' 4500000000xx ArtFornCat range, which shares the leading 4.
  ''' </summary>
  Public Const CercaCodArt_MSG_InsCodiceArt As Int64 = 400000000001
  Public Const CercaCodArt_MSG_CodiceNonTrovato As Int64 = 400000000002
  Public Const Art_MSG_AcqDatiArt As Int64 = 400000000004
  Public Const Art_MSG_SelArtEdit As Int64 = 400000000005
  Public Const Art_MSG_SelArtRead As Int64 = 400000000006
  ''' <summary>
  ''' Article grid captions run 409000000001..022 without gaps, in declaration order. The prefix 409
  ''' is the article message prefix 400 with a 9 in the third digit.
  ''' </summary>
  Public Const Art_GridCaption_Codice As Int64 = 409000000001
  Public Const Art_GridCaption_Descrizione As Int64 = 409000000002
  Public Const Art_GridCaption_QtaConf As Int64 = 409000000003
  Public Const Art_GridCaption_CodRepartoCassa As Int64 = 409000000004
  Public Const Art_GridCaption_CodCategoria As Int64 = 409000000005
  Public Const Art_GridCaption_CodClasse As Int64 = 409000000006
  Public Const Art_GridCaption_CodSottoClasse As Int64 = 409000000007
  Public Const Art_GridCaption_DescrCategoria As Int64 = 409000000008
  Public Const Art_GridCaption_DescrClasse As Int64 = 409000000009
  Public Const Art_GridCaption_DescrSottoClasse As Int64 = 409000000010
  Public Const Art_GridCaption_AliquotaIVA As Int64 = 409000000011
  Public Const Art_GridCaption_UnitaMisuraConf As Int64 = 409000000012
  Public Const Art_GridCaption_DescrRepartoCassa As Int64 = 409000000013
  Public Const Art_GridCaption_DescrProduttore As Int64 = 409000000014
  Public Const Art_GridCaption_CodiceCassa As Int64 = 409000000015
  Public Const Art_GridCaption_PrezzoAcq As Int64 = 409000000016
  Public Const Art_GridCaption_PrezzoVendIvato As Int64 = 409000000017
  Public Const Art_GridCaption_DescrStato As Int64 = 409000000018
  Public Const Art_GridCaption_QtaGiacenza As Int64 = 409000000019
  Public Const Art_GridCaption_QtaMisuraGiacenza As Int64 = 409000000020
  Public Const Art_GridCaption_DescrGruppoArt As Int64 = 409000000021
  ''' <summary>
  ''' UltimoCodiceCassa at 022 closes the Art_ captions. The ArtPrzVend block below picks up at 023
  ''' in the same range, so the two name prefixes form one numbering sequence.
  ''' </summary>
  Public Const Art_GridCaption_UltimoCodiceCassa As Int64 = 409000000022

  ''' <summary>
  ''' ArtPrzVend captions continue the Art_ numbering from 023. The first price level has no digit
  ''' suffix and levels 2 to 5 carry the suffixes 2..5. Each level has its own key, so each level
  ''' can be captioned differently.
  ''' </summary>
  Public Const ArtPrzVend_GridCaption_Descrizione As Int64 = 409000000023
  Public Const ArtPrzVend_GridCaption_PrezzoAcq As Int64 = 409000000024
  Public Const ArtPrzVend_GridCaption_PrezzoAcqIvato As Int64 = 409000000025
  Public Const ArtPrzVend_GridCaption_DataModifica As Int64 = 409000000026
  Public Const ArtPrzVend_GridCaption_PercMargine As Int64 = 409000000027
  Public Const ArtPrzVend_GridCaption_PercRicarico As Int64 = 409000000028
  ''' <summary>
  ''' PrezzoVendIvato for level 1 is 029. The level-1 PrezzoVend declared next is 097, not 030, and
  ''' this is where the numbering order starts to differ from the declaration order.
  ''' </summary>
  Public Const ArtPrzVend_GridCaption_PrezzoVendIvato As Int64 = 409000000029
  ''' <summary>
  ''' Values in this block are not in declaration order. The PrezzoVend captions use 097..101 and
  ''' Codice/DescrArt 102..103, placed among 023..044. A new value has to be checked against the
  ''' whole 4090000000xx range, not only its neighbours.
  ''' </summary>
  Public Const ArtPrzVend_GridCaption_PrezzoVend As Int64 = 409000000097
  ''' <summary>
  ''' After the 097 exception the numbering resumes at 030, right after PrezzoVendIvato (029).
  ''' </summary>
  Public Const ArtPrzVend_GridCaption_PrezzoVendCons As Int64 = 409000000030
  Public Const ArtPrzVend_GridCaption_PrezzoVendConsData As Int64 = 409000000031
  ''' <summary>
  ''' Levels 2 to 5 each follow one pattern. PercMargine, PercRicarico and PrezzoVendIvato take
  ''' three consecutive values, and PrezzoVend takes the next value of 098..101. Level 2 gives 032,
  ''' 033, 098, 034, and level 5 gives 041, 042, 101, 043.
  ''' </summary>
  Public Const ArtPrzVend_GridCaption_PercMargine2 As Int64 = 409000000032
  Public Const ArtPrzVend_GridCaption_PercRicarico2 As Int64 = 409000000033
  Public Const ArtPrzVend_GridCaption_PrezzoVend2 As Int64 = 409000000098
  Public Const ArtPrzVend_GridCaption_PrezzoVendIvato2 As Int64 = 409000000034
  Public Const ArtPrzVend_GridCaption_PercMargine3 As Int64 = 409000000035
  Public Const ArtPrzVend_GridCaption_PercRicarico3 As Int64 = 409000000036
  Public Const ArtPrzVend_GridCaption_PrezzoVend3 As Int64 = 409000000099
  Public Const ArtPrzVend_GridCaption_PrezzoVendIvato3 As Int64 = 409000000037
  Public Const ArtPrzVend_GridCaption_PercMargine4 As Int64 = 409000000038
  Public Const ArtPrzVend_GridCaption_PercRicarico4 As Int64 = 409000000039
  Public Const ArtPrzVend_GridCaption_PrezzoVend4 As Int64 = 409000000100
  Public Const ArtPrzVend_GridCaption_PrezzoVendIvato4 As Int64 = 409000000040
  Public Const ArtPrzVend_GridCaption_PercMargine5 As Int64 = 409000000041
  Public Const ArtPrzVend_GridCaption_PercRicarico5 As Int64 = 409000000042
  Public Const ArtPrzVend_GridCaption_PrezzoVend5 As Int64 = 409000000101
  Public Const ArtPrzVend_GridCaption_PrezzoVendIvato5 As Int64 = 409000000043
  ''' <summary>
  ''' CodStatoAssortimento at 044 is the last value of the consecutive run 023..044. The ArtPVCont
  ''' block starts at 045, right after it.
  ''' </summary>
  Public Const ArtPrzVend_GridCaption_CodStatoAssortimento As Int64 = 409000000044
  ''' <summary>
  ''' Codice and DescrArt take 102 and 103, the highest values declared in the 4090000000xx range.
  ''' Every value from 001 to 103 is used by some constant in this region, so a new article caption
  ''' has to take 104 or above.
  ''' </summary>
  Public Const ArtPrzVend_GridCaption_Codice As Int64 = 409000000102
  Public Const ArtPrzVend_GridCaption_DescrArt As Int64 = 409000000103

  ''' <summary>
  ''' ArtPVCont captions fill 045..060 in declaration order. Each Qta, QtaMisura and Val group gets
  ''' its own consecutive keys, for example 047, 048, 049 for the initial stock, so each column
  ''' heading is translated on its own.
  ''' </summary>
  Public Const ArtPVCont_GridCaption_CodPV As Int64 = 409000000045
  Public Const ArtPVCont_GridCaption_DescrPV As Int64 = 409000000046
  Public Const ArtPVCont_GridCaption_QtaGiacenzaIniziale As Int64 = 409000000047
  Public Const ArtPVCont_GridCaption_QtaMisuraGiacenzaIniziale As Int64 = 409000000048
  Public Const ArtPVCont_GridCaption_ValGiacenzaIniziale As Int64 = 409000000049
  Public Const ArtPVCont_GridCaption_QtaAcquistato As Int64 = 409000000050
  Public Const ArtPVCont_GridCaption_QtaMisuraAcquistato As Int64 = 409000000051
  Public Const ArtPVCont_GridCaption_ValAcquistato As Int64 = 409000000052
  Public Const ArtPVCont_GridCaption_QtaVenduto As Int64 = 409000000053
  Public Const ArtPVCont_GridCaption_QtaMisuraVenduto As Int64 = 409000000054
  Public Const ArtPVCont_GridCaption_ValVenduto As Int64 = 409000000055
  Public Const ArtPVCont_GridCaption_QuantitaImpegnata As Int64 = 409000000056
  Public Const ArtPVCont_GridCaption_QtaMisuraImpegnata As Int64 = 409000000057
  Public Const ArtPVCont_GridCaption_QtaGiacenza As Int64 = 409000000058
  Public Const ArtPVCont_GridCaption_QtaMisuraGiacenza As Int64 = 409000000059
  Public Const ArtPVCont_GridCaption_ValGiacenza As Int64 = 409000000060

  ''' <summary>
  ''' ArtStoricoPrzVend takes 061..068. Its five PrezzoVendIvato captions follow the same suffix
  ''' convention as ArtPrzVend (no suffix, then 2 to 5) but are separate keys.
  ''' ArtPrzVend_GridCaption_PrezzoVendIvato is 029, while the one declared here is 064.
  ''' </summary>
  Public Const ArtStoricoPrzVend_GridCaption_DescrCausale As Int64 = 409000000061
  Public Const ArtStoricoPrzVend_GridCaption_DescrClusterPrezzi As Int64 = 409000000062
  Public Const ArtStoricoPrzVend_GridCaption_Data As Int64 = 409000000063
  Public Const ArtStoricoPrzVend_GridCaption_PrezzoVendIvato As Int64 = 409000000064
  Public Const ArtStoricoPrzVend_GridCaption_PrezzoVendIvato2 As Int64 = 409000000065
  Public Const ArtStoricoPrzVend_GridCaption_PrezzoVendIvato3 As Int64 = 409000000066
  Public Const ArtStoricoPrzVend_GridCaption_PrezzoVendIvato4 As Int64 = 409000000067
  Public Const ArtStoricoPrzVend_GridCaption_PrezzoVendIvato5 As Int64 = 409000000068

  ''' <summary>
  ''' ArtPV captions run 069..082 in order. The Ordine group and the Acq group each list Data, Qta,
  ''' Val, CodForn and DescrForn at consecutive values: 073..077 and 078..082.
  ''' </summary>
  Public Const ArtPV_GridCaption_CodPV As Int64 = 409000000069
  Public Const ArtPV_GridCaption_DescrPV As Int64 = 409000000070
  Public Const ArtPV_GridCaption_ScortaMin As Int64 = 409000000071
  Public Const ArtPV_GridCaption_ScortaMax As Int64 = 409000000072
  Public Const ArtPV_GridCaption_DataUltimoOrdine As Int64 = 409000000073
  Public Const ArtPV_GridCaption_QtaUltimoOrdine As Int64 = 409000000074
  Public Const ArtPV_GridCaption_ValUltimoOrdine As Int64 = 409000000075
  Public Const ArtPV_GridCaption_CodFornOrd As Int64 = 409000000076
  Public Const ArtPV_GridCaption_DescrFornOrd As Int64 = 409000000077
  Public Const ArtPV_GridCaption_DataUltimoAcq As Int64 = 409000000078
  Public Const ArtPV_GridCaption_QtaUltimoAcq As Int64 = 409000000079
  ''' <summary>
  ''' The name keeps a lower-case u in ValultimoAcq. Visual Basic identifiers are case-insensitive,
  ''' so code that writes ArtPV_GridCaption_ValUltimoAcq still binds to this constant.
  ''' </summary>
  Public Const ArtPV_GridCaption_ValultimoAcq As Int64 = 409000000080
  Public Const ArtPV_GridCaption_CodFornAcq As Int64 = 409000000081
  Public Const ArtPV_GridCaption_DescrFornAcq As Int64 = 409000000082

  ''' <summary>
  ''' ArtDiBa takes 083..088, and ArtDiBaComponente continues at 089..096. That run ends just below
  ''' 097, the first of the PrezzoVend captions declared out of order above.
  ''' </summary>
  Public Const ArtDiBa_GridCaption_Codice As Int64 = 409000000083
  Public Const ArtDiBa_GridCaption_Descrizione As Int64 = 409000000084
  Public Const ArtDiBa_GridCaption_SiglaUM As Int64 = 409000000085
  Public Const ArtDiBa_GridCaption_Quantita As Int64 = 409000000086
  Public Const ArtDiBa_GridCaption_Tempo As Int64 = 409000000087
  Public Const ArtDiBa_GridCaption_Nota As Int64 = 409000000088

  ''' <summary>
  ''' Component captions reuse names from the ArtDiBa block (Quantita, Nota, SiglaUM, Descrizione)
  ''' with different values. ArtDiBa_GridCaption_Nota (088) and ArtDiBaComponente_GridCaption_Nota
  ''' (092) are looked up separately and may show different texts.
  ''' </summary>
  Public Const ArtDiBaComponente_GridCaption_Quantita As Int64 = 409000000089
  Public Const ArtDiBaComponente_GridCaption_Costo As Int64 = 409000000090
  Public Const ArtDiBaComponente_GridCaption_FLFisso As Int64 = 409000000091
  Public Const ArtDiBaComponente_GridCaption_Nota As Int64 = 409000000092
  Public Const ArtDiBaComponente_GridCaption_SiglaUM As Int64 = 409000000093
  Public Const ArtDiBaComponente_GridCaption_Descrizione As Int64 = 409000000094
  Public Const ArtDiBaComponente_GridCaption_PercScarto As Int64 = 409000000095
  Public Const ArtDiBaComponente_GridCaption_DescrTipo As Int64 = 409000000096

#End Region

#Region "Dichiarazione funzioni/metodi per Codice Cassa"
  ''' <summary>
  ''' Codice Cassa uses the area digit 5, with messages at 5000000000xx and grid captions at
  ''' 5090000000xx. This follows the same rule as the article area, a 9 in the digit after the
  ''' prefix. IncCodiceCassa is 500000000001 and CodCassa_GridCaption_Codice is 509000000001.
  ''' </summary>
  Public Const CercaCodCassa_MSG_IncCodiceCassa As Int64 = 500000000001
  Public Const CercaCodCassa_MSG_CodiceCassaNonTrovato As Int64 = 500000000002

  ''' <summary>
  ''' CodCassa captions run 001..010 without gaps.
  ''' </summary>
  Public Const CodCassa_GridCaption_Codice As Int64 = 509000000001
  Public Const CodCassa_GridCaption_Descrizione As Int64 = 509000000002
  Public Const CodCassa_GridCaption_NumPezzi As Int64 = 509000000003
  Public Const CodCassa_GridCaption_Prezzo As Int64 = 509000000004
  Public Const CodCassa_GridCaption_ScontoVal As Int64 = 509000000005
  Public Const CodCassa_GridCaption_ScontoPerc As Int64 = 509000000006
  Public Const CodCassa_GridCaption_DataUltimaVend As Int64 = 509000000007
  Public Const CodCassa_GridCaption_DescrTipo As Int64 = 509000000008
  Public Const CodCassa_GridCaption_DescrStato As Int64 = 509000000009
  Public Const CodCassa_GridCaption_PrezzoVendPVLocale As Int64 = 509000000010
#End Region

#Region "Dichiarazione funzioni/metodi per Codice Bilancia"
  ''' <summary>
  ''' Codice Bilancia declares only grid captions, under 519. They sit beside the CodCassa captions
  ''' (509) in area 5 and differ from them in the third digit. CodCassa_GridCaption_Codice
  ''' (509000000001) and CodBilancia_GridCaption_Codice (519000000001) therefore never collide.
  ''' </summary>
  Public Const CodBilancia_GridCaption_Codice As Int64 = 519000000001
  Public Const CodBilancia_GridCaption_CodTasto As Int64 = 519000000002
  Public Const CodBilancia_GridCaption_Descrizione As Int64 = 519000000003
  Public Const CodBilancia_GridCaption_Prezzo As Int64 = 519000000004
  Public Const CodBilancia_GridCaption_ScontoVal As Int64 = 519000000005
  Public Const CodBilancia_GridCaption_GGConservazione As Int64 = 519000000006
  Public Const CodBilancia_GridCaption_CodLayout As Int64 = 519000000007
  Public Const CodBilancia_GridCaption_Tara As Int64 = 519000000008
  Public Const CodBilancia_GridCaption_FLTracciabilita As Int64 = 519000000009
  Public Const CodBilancia_GridCaption_Varieta As Int64 = 519000000010
  Public Const CodBilancia_GridCaption_Origine As Int64 = 519000000011
  Public Const CodBilancia_GridCaption_Categoria As Int64 = 519000000012
  Public Const CodBilancia_GridCaption_Calibro As Int64 = 519000000013
  Public Const CodBilancia_GridCaption_Nota As Int64 = 519000000014
  Public Const CodBilancia_GridCaption_DescrStato As Int64 = 519000000015
  Public Const CodBilancia_GridCaption_DescrTipo As Int64 = 519000000016
  ''' <summary>
  ''' DescrBancoBilancia at 017 is the last CodBilancia caption, and all of 001..017 are in use.
  ''' </summary>
  Public Const CodBilancia_GridCaption_DescrBancoBilancia As Int64 = 519000000017
#End Region

#Region "Dichiarazione funzioni/metodi per ArtFornCat"
  ''' <summary>
  ''' ArtFornCat sits in area 4 with the articles but has its own prefixes: 450 for texts and
  ''' messages, 459 for captions. Both are above every article code (400 and 409), so the two blocks
  ''' share no value; 450000000001 is greater than 409000000103.
  ''' </summary>
  Public Const ArtFornCat_TXT_Title As Int64 = 450000000001
  Public Const ArtFornCat_TXT_AssociatiForn As Int64 = 450000000002
  Public Const ArtFornCat_TXT_TuttiArt As Int64 = 450000000003
  ''' <summary>
  ''' TXT and MSG entries share the 4500000000xx sequence. The three TXT texts take 001..003 and the
  ''' messages continue at 004, so the kind in a name reserves no separate range.
  ''' </summary>
  Public Const ArtFornCat_MSG_SelArt As Int64 = 450000000004
  Public Const ArtFornCat_MSG_SelArtMultiSel As Int64 = 450000000005
  ''' <summary>
  ''' The CercaArtForn messages continue the 4500000000xx range of ArtFornCat (006..008), so the two
  ''' prefixes of names share one sequence.
  ''' </summary>
  Public Const CercaArtForn_MSG_SelectForn As Int64 = 450000000006
  Public Const CercaArtForn_MSG_InsCodArtForn As Int64 = 450000000007
  Public Const CercaArtForn_MSG_CodArtFornNonTrovato As Int64 = 450000000008

  ''' <summary>
  ''' ArtFornCat captions take 459000000001..015. The ArtForn and ArtFornPV captions continue the
  ''' same run after DescrTipoPrezzoListino (015).
  ''' </summary>
  Public Const ArtFornCat_GridCaption_CodiceCassa As Int64 = 459000000001
  Public Const ArtFornCat_GridCaption_CodArt As Int64 = 459000000002
  Public Const ArtFornCat_GridCaption_CodArtForn As Int64 = 459000000003
  Public Const ArtFornCat_GridCaption_CodRepartoCassa As Int64 = 459000000004
  Public Const ArtFornCat_GridCaption_DescrRepartoCassa As Int64 = 459000000005
  Public Const ArtFornCat_GridCaption_Descrizione As Int64 = 459000000006
  Public Const ArtFornCat_GridCaption_SiglaUnitaMisuraConf As Int64 = 459000000007
  Public Const ArtFornCat_GridCaption_QtaConf As Int64 = 459000000008
  Public Const ArtFornCat_GridCaption_PrezzoAcq As Int64 = 459000000009
  Public Const ArtFornCat_GridCaption_PrezzoVend As Int64 = 459000000010
  Public Const ArtFornCat_GridCaption_PezziCartone As Int64 = 459000000011
  Public Const ArtFornCat_GridCaption_DataVariazione As Int64 = 459000000012
  Public Const ArtFornCat_GridCaption_FLOrdinabile As Int64 = 459000000013
  Public Const ArtFornCat_GridCaption_PrezzoListino As Int64 = 459000000014
  Public Const ArtFornCat_GridCaption_DescrTipoPrezzoListino As Int64 = 459000000015
  ''' <summary>
  ''' ArtForn and ArtFornPV captions continue the 4590000000xx sequence of ArtFornCat (016..026),
  ''' and ArtFornPrzListino follows at 027.
  ''' </summary>
  Public Const ArtForn_GridCaption_CodForn As Int64 = 459000000016
  Public Const ArtForn_GridCaption_DescrForn As Int64 = 459000000017
  Public Const ArtForn_GridCaption_CodArtForn As Int64 = 459000000018
  Public Const ArtForn_GridCaption_PezziCartone As Int64 = 459000000019
  ''' <summary>
  ''' FLattivo is spelled with a lower-case a. Identifiers are case-insensitive, so
  ''' ArtForn_GridCaption_FLAttivo refers to this same constant.
  ''' </summary>
  Public Const ArtForn_GridCaption_FLattivo As Int64 = 459000000020
  ''' <summary>
  ''' ArtFornPV takes 021..026, straight after the ArtForn captions, with no gap between the two
  ''' name prefixes.
  ''' </summary>
  Public Const ArtFornPV_GridCaption_FLOrdinabile As Int64 = 459000000021
  Public Const ArtFornPV_GridCaption_DataNPO As Int64 = 459000000022
  Public Const ArtFornPV_GridCaption_CodDepositoForn As Int64 = 459000000023
  Public Const ArtFornPV_GridCaption_DescrDepositoForn As Int64 = 459000000024
  Public Const ArtFornPV_GridCaption_CodPV As Int64 = 459000000025
  Public Const ArtFornPV_GridCaption_DescrPV As Int64 = 459000000026

  ''' <summary>
  ''' ArtFornPrzListino runs 027..041, the highest values in the 4590000000xx range. Every value
  ''' from 001 to 041 is used by some constant in this region, so a new caption here starts at 042.
  ''' </summary>
  Public Const ArtFornPrzListino_GridCaption_CodForn As Int64 = 459000000027
  Public Const ArtFornPrzListino_GridCaption_DescrForn As Int64 = 459000000028
  Public Const ArtFornPrzListino_GridCaption_CodArtForn As Int64 = 459000000029
  Public Const ArtFornPrzListino_GridCaption_CodClusterPrezzi As Int64 = 459000000030
  Public Const ArtFornPrzListino_GridCaption_DescrClusterPrezzi As Int64 = 459000000031
  Public Const ArtFornPrzListino_GridCaption_DescrTipo As Int64 = 459000000032
  Public Const ArtFornPrzListino_GridCaption_Prezzo As Int64 = 459000000033
  Public Const ArtFornPrzListino_GridCaption_DataInizioValidita As Int64 = 459000000034
  Public Const ArtFornPrzListino_GridCaption_DataFineValidita As Int64 = 459000000035
  Public Const ArtFornPrzListino_GridCaption_CostoAggVal As Int64 = 459000000036
  Public Const ArtFornPrzListino_GridCaption_CostoAggPerc As Int64 = 459000000037
  Public Const ArtFornPrzListino_GridCaption_ScontoVal As Int64 = 459000000038
  Public Const ArtFornPrzListino_GridCaption_ScontoPerc As Int64 = 459000000039
  Public Const ArtFornPrzListino_GridCaption_PrezzoNetto As Int64 = 459000000040
  Public Const ArtFornPrzListino_GridCaption_Nota As Int64 = 459000000041
#End Region

#Region "Dichiarazione funzioni/metodi per DocAcq"

  ''' <summary>
  ''' Purchase documents use 8100000000xx for messages, questions and errors, and 8190000000xx for
  ''' grid captions. The MSG, QST and ERR kinds share one sequence. In the 810 range, the values
  ''' 010, 034, 035 and 044..046 are taken by no constant in this class.
  ''' </summary>
  Public Const DocAcq_MSG_Edit As Int64 = 810000000001
  Public Const DocAcq_MSG_Read As Int64 = 810000000002
  Public Const DocAcq_MSG_Del As Int64 = 810000000003
  Public Const DocAcq_QST_Del As Int64 = 810000000004
  Public Const DocAcq_MSG_DelEnd As Int64 = 810000000005
  Public Const DocAcq_MSG_NoDel As Int64 = 810000000006
  Public Const DocAcq_MSG_Import As Int64 = 810000000007
  Public Const DocAcq_MSG_ImportDescrOp As Int64 = 810000000008
  Public Const DocAcq_MSG_ImportEnd As Int64 = 810000000009
  ''' <summary>
  ''' FornObbligatorio and PVObbligatorio take 011 and 012, after ImportEnd at 009. DocAcqRiga then
  ''' uses 013..017 before DocAcq resumes.
  ''' </summary>
  Public Const DocAcq_MSG_FornObbligatorio As Int64 = 810000000011
  Public Const DocAcq_MSG_PVObbligatorio As Int64 = 810000000012
  ''' <summary>
  ''' DocAcq_ERR_Import resumes the DocAcq run at 018, right after DocAcqRiga_ERR_AddRow (017). The
  ''' error codes named after header fields follow at 019..023.
  ''' </summary>
  Public Const DocAcq_ERR_Import As Int64 = 810000000018
  Public Const DocAcq_ERR_TipoDoc As Int64 = 810000000019
  Public Const DocAcq_ERR_NumDoc As Int64 = 810000000020
  Public Const DocAcq_ERR_DataDoc As Int64 = 810000000021
  Public Const DocAcq_ERR_DataMovDoc As Int64 = 810000000022
  Public Const DocAcq_ERR_DuplicateDoc As Int64 = 810000000023
  Public Const DocAcq_MSG_DocSalvato As Int64 = 810000000024
  Public Const DocAcq_MSG_ExportExcel As Int64 = 810000000025
  Public Const DocAcq_ERR_ExportExcel As Int64 = 810000000026
  ''' <summary>
  ''' The three TXT_ExportExcel texts (027..029) are separate keys from MSG_ExportExcel (025) and
  ''' ERR_ExportExcel (026). They are also separate from Generiche_MSG_CreaFileExcel and
  ''' Generiche_ERR_CreaFileExcel (5 and 6).
  ''' </summary>
  Public Const DocAcq_TXT_ExportExcel As Int64 = 810000000027
  Public Const DocAcq_TXT_ExportExcel2 As Int64 = 810000000028
  Public Const DocAcq_TXT_ExportExcel3 As Int64 = 810000000029
  Public Const DocAcq_ERR_PrintDoc As Int64 = 810000000030
  Public Const DocAcq_ERR_PrintDoc2 As Int64 = 810000000031
  Public Const DocAcq_ERR_PrintDoc3 As Int64 = 810000000032
  ''' <summary>
  ''' MustSave at 033 is the highest DocAcq message, and DocAcqRiga resumes at 036.
  ''' </summary>
  Public Const DocAcq_MSG_MustSave As Int64 = 810000000033

  ''' <summary>
  ''' DocAcqRiga codes share the 81000000xxxx range with DocAcq and interleave with it (013..017,
  ''' 036..043). Check both blocks together when adding a value.
  ''' </summary>
  Public Const DocAcqRiga_MSG_Edit As Int64 = 810000000013
  Public Const DocAcqRiga_MSG_Del As Int64 = 810000000014
  Public Const DocAcqRiga_QST_Del As Int64 = 810000000015
  Public Const DocAcqRiga_QST_Del2 As Int64 = 810000000016
  Public Const DocAcqRiga_ERR_AddRow As Int64 = 810000000017
  ''' <summary>
  ''' The second DocAcqRiga group starts at 036 and runs to 043 without gaps, with one ERR code per
  ''' named field.
  ''' </summary>
  Public Const DocAcqRiga_ERR_CodArtForn As Int64 = 810000000036
  Public Const DocAcqRiga_ERR_PezziCartone As Int64 = 810000000037
  Public Const DocAcqRiga_ERR_Quantita As Int64 = 810000000038
  Public Const DocAcqRiga_ERR_QtaMisura As Int64 = 810000000039
  Public Const DocAcqRiga_ERR_CostoArt As Int64 = 810000000040
  Public Const DocAcqRiga_ERR_ArtNONAssociato As Int64 = 810000000041
  Public Const DocAcqRiga_ERR_Descrizione As Int64 = 810000000042
  Public Const DocAcqRiga_ERR_Valore As Int64 = 810000000043

  ''' <summary>
  ''' DocAcqElenco also draws from the 81000000xxxx range.
  ''' </summary>
  Public Const DocAcqElenco_MSG_SelDoc As Int64 = 810000000047


  ''' <summary>
  ''' DocAcq grid captions run 819000000001..061 without gaps, in declaration order. The 819 prefix
  ''' is the 810 message prefix with a 9 in the third digit.
  ''' </summary>
  Public Const DocAcq_GridCaption_DescrTipo As Int64 = 819000000001
  Public Const DocAcq_GridCaption_DescrStato As Int64 = 819000000002
  Public Const DocAcq_GridCaption_Numero As Int64 = 819000000003
  Public Const DocAcq_GridCaption_Data As Int64 = 819000000004
  ''' <summary>
  ''' FLMultiFornitore (005) and FLMultiForn (015), declared ten lines apart, are two different
  ''' keys, each with its own text row.
  ''' </summary>
  Public Const DocAcq_GridCaption_FLMultiFornitore As Int64 = 819000000005
  Public Const DocAcq_GridCaption_FLTrasmesso As Int64 = 819000000006
  Public Const DocAcq_GridCaption_DataTrasmissione As Int64 = 819000000007
  Public Const DocAcq_GridCaption_CodPV As Int64 = 819000000008
  Public Const DocAcq_GridCaption_CodForn As Int64 = 819000000009
  Public Const DocAcq_GridCaption_DescrPV As Int64 = 819000000010
  Public Const DocAcq_GridCaption_DescrForn As Int64 = 819000000011
  Public Const DocAcq_GridCaption_Imponibile As Int64 = 819000000012
  Public Const DocAcq_GridCaption_Imposta As Int64 = 819000000013
  Public Const DocAcq_GridCaption_Totale As Int64 = 819000000014
  Public Const DocAcq_GridCaption_FLMultiForn As Int64 = 819000000015
  Public Const DocAcq_GridCaption_CodArt As Int64 = 819000000016
  Public Const DocAcq_GridCaption_CodArtForn As Int64 = 819000000017
  Public Const DocAcq_GridCaption_CodVendita As Int64 = 819000000018
  Public Const DocAcq_GridCaption_CodLetturaTerm As Int64 = 819000000019
  Public Const DocAcq_GridCaption_QtaConf As Int64 = 819000000020
  Public Const DocAcq_GridCaption_Descrizione As Int64 = 819000000021
  Public Const DocAcq_GridCaption_PezziCartone As Int64 = 819000000022
  Public Const DocAcq_GridCaption_AliquotaIVA As Int64 = 819000000023
  Public Const DocAcq_GridCaption_FLOrdinabile As Int64 = 819000000024
  Public Const DocAcq_GridCaption_SiglaUnitaMisura As Int64 = 819000000025
  Public Const DocAcq_GridCaption_SiglaUnitaMisuraAcq As Int64 = 819000000026
  Public Const DocAcq_GridCaption_Costo As Int64 = 819000000027
  Public Const DocAcq_GridCaption_CostoAggVal As Int64 = 819000000028
  Public Const DocAcq_GridCaption_CostoAggPerc As Int64 = 819000000029
  Public Const DocAcq_GridCaption_ScontoVal As Int64 = 819000000030
  Public Const DocAcq_GridCaption_ScontoPerc As Int64 = 819000000031
  Public Const DocAcq_GridCaption_ScontoMerce As Int64 = 819000000032
  Public Const DocAcq_GridCaption_CostoNettoSconti As Int64 = 819000000033
  Public Const DocAcq_GridCaption_Quantita As Int64 = 819000000034
  Public Const DocAcq_GridCaption_QtaMisura As Int64 = 819000000035
  Public Const DocAcq_GridCaption_Importo As Int64 = 819000000036
  Public Const DocAcq_GridCaption_FLOrdDeposito As Int64 = 819000000037
  Public Const DocAcq_GridCaption_FLOmaggio As Int64 = 819000000038
  ''' <summary>
  ''' The UltimoAcq captions here (039..044) are separate keys from the similarly named
  ''' ArtPV_GridCaption constants (078..082), so the headings of each grid are looked up separately.
  ''' </summary>
  Public Const DocAcq_GridCaption_DataUltimoAcq As Int64 = 819000000039
  Public Const DocAcq_GridCaption_QtaUltimoAcq As Int64 = 819000000040
  Public Const DocAcq_GridCaption_ValUltimoAcq As Int64 = 819000000041
  Public Const DocAcq_GridCaption_CostoUnitarioUltimoAcq As Int64 = 819000000042
  Public Const DocAcq_GridCaption_CodFornUltimoAcq As Int64 = 819000000043
  Public Const DocAcq_GridCaption_DescrFornUltimoAcq As Int64 = 819000000044
  Public Const DocAcq_GridCaption_CodRepartoCassa As Int64 = 819000000045
  Public Const DocAcq_GridCaption_CodCategoria As Int64 = 819000000046
  Public Const DocAcq_GridCaption_CodClasse As Int64 = 819000000047
  Public Const DocAcq_GridCaption_CodSottoClasse As Int64 = 819000000048
  Public Const DocAcq_GridCaption_DescrCategoria As Int64 = 819000000049
  Public Const DocAcq_GridCaption_DescrClasse As Int64 = 819000000050
  Public Const DocAcq_GridCaption_DescrSottoClasse As Int64 = 819000000051
  Public Const DocAcq_GridCaption_DescrRepartoCassa As Int64 = 819000000052
  Public Const DocAcq_GridCaption_DescrProduttore As Int64 = 819000000053
  Public Const DocAcq_GridCaption_QtaGiacenza As Int64 = 819000000054
  Public Const DocAcq_GridCaption_QtaMisuraGiacenza As Int64 = 819000000055
  Public Const DocAcq_GridCaption_QtaGiacenzaDeposito As Int64 = 819000000056
  Public Const DocAcq_GridCaption_FLStampaEtichettaScaffale As Int64 = 819000000057
  Public Const DocAcq_GridCaption_FLStampaEtichettaProdotto As Int64 = 819000000058
  Public Const DocAcq_GridCaption_NumRigaListino As Int64 = 819000000059
  Public Const DocAcq_GridCaption_DescrArtForn As Int64 = 819000000060
  ''' <summary>
  ''' CostoUnitarioNettoSconti at 061 is the last DocAcq caption, so a new caption in this range
  ''' takes 062.
  ''' </summary>
  Public Const DocAcq_GridCaption_CostoUnitarioNettoSconti As Int64 = 819000000061

#End Region

#Region "Dichiarazione funzioni/metodi per DocVend"
  ''' <summary>
  ''' DocVend uses 850 in area 8, next to the 810 and 819 codes of DocAcq. The only DocVend constant
  ''' is 850000000001, and no 859 caption range is declared.
  ''' </summary>
  Public Const DocVend_RigaNotaImportDoc As Int64 = 850000000001
#End Region

#Region "Dichiarazione funzioni/metodi di carattere generale"
  ''' <summary>
  ''' General codes are 14 digits, above every area code, and split by prefix: 9000... touch screen,
  ''' 9002... menus, 9003... labels, 9004... output messages.
  ''' </summary>
  Public Const TPTouch_MSG_OpNonAmmessa As Int64 = 90000000000001
  Public Const TPTouch_MSG_SequenzaErrata As Int64 = 90000000000002
  Public Const TPTouch_MSG_ValNonAmmesso As Int64 = 90000000000003
  ''' <summary>
  ''' Touch texts count up in one sequence regardless of MSG, TXT or ERR in the name. For example,
  ''' ERR_CodePwdErrati (015) sits between ChiusuraOperatore (014) and OperatoreAttivo (016).
  ''' </summary>
  Public Const TPTouch_TXT_ScontoPercArt As Int64 = 90000000000004
  Public Const TPTouch_TXT_ScontoValArt As Int64 = 90000000000005
  Public Const TPTouch_TXT_ScontoValSubtot As Int64 = 90000000000006
  Public Const TPTouch_TXT_ScontoPercSubtot As Int64 = 90000000000007
  Public Const TPTouch_TXT_NPezzi As Int64 = 90000000000008
  Public Const TPTouch_TXT_Transazione As Int64 = 90000000000009
  Public Const TPTouch_TXT_DataScFisc As Int64 = 90000000000010
  Public Const TPTouch_TXT_SubTotale As Int64 = 90000000000011
  Public Const TPTouch_TXT_CassaChiusa As Int64 = 90000000000012
  Public Const TPTouch_TXT_AperturaOperatore As Int64 = 90000000000013
  Public Const TPTouch_TXT_ChiusuraOperatore As Int64 = 90000000000014
  Public Const TPTouch_ERR_CodePwdErrati As Int64 = 90000000000015
  Public Const TPTouch_TXT_OperatoreAttivo As Int64 = 90000000000016
  Public Const TPTouch_TXT_CassaAperta As Int64 = 90000000000017
  Public Const TPTouch_ERR_QtaMisuraTroppiDecimali As Int64 = 90000000000018
  Public Const TPTouch_ERR_ArticoloNonTrovato As Int64 = 90000000000019
  Public Const TPTouch_ERR_ArticoloSenzaPrzVend As Int64 = 90000000000020
  Public Const TPTouch_ERR_ArticoloNonVendibile As Int64 = 90000000000021
  Public Const TPTouch_ERR_RigaVendNonTrovata As Int64 = 90000000000022
  Public Const TPTouch_TXT_Reso As Int64 = 90000000000023
  Public Const TPTouch_TXT_InizioReso As Int64 = 90000000000024
  Public Const TPTouch_TXT_FineReso As Int64 = 90000000000025
  Public Const TPTouch_ERR_ScontrinoNonTrovato As Int64 = 90000000000026
  Public Const TPTouch_TXT_ClienteFatt As Int64 = 90000000000027
  Public Const TPTouch_TXT_Totale As Int64 = 90000000000028
  Public Const TPTouch_TXT_Resto As Int64 = 90000000000029
  Public Const TPTouch_TXT_Rientri As Int64 = 90000000000030
  Public Const TPTouch_ERR_ImportoPagNonAmmesso As Int64 = 90000000000031
  Public Const TPTouch_TXT_AnnulloScontrino As Int64 = 90000000000032
  Public Const TPTouch_TXT_ScontrinoAnnullato As Int64 = 90000000000033
  Public Const TPTouch_TXT_SospendiScontrino As Int64 = 90000000000034
  Public Const TPTouch_TXT_ScontrinoSospeso As Int64 = 90000000000035
  ''' <summary>
  ''' The tender texts Contanti to Credito take the consecutive values 036..040. Tender_Rientri,
  ''' declared right after them, is 044.
  ''' </summary>
  Public Const TPTouch_TXT_Tender_Contanti As Int64 = 90000000000036
  Public Const TPTouch_TXT_Tender_CartaCredito As Int64 = 90000000000037
  Public Const TPTouch_TXT_Tender_Assegno As Int64 = 90000000000038
  Public Const TPTouch_TXT_Tender_BuoniPasto As Int64 = 90000000000039
  Public Const TPTouch_TXT_Tender_Credito As Int64 = 90000000000040
  ''' <summary>
  ''' This block is not sequential either: Tender_Rientri is 044 after the 036..040 tenders, and
  ''' RistampaUltimoScontrino is 081 among 053..055. Check a new value against the whole 9000...
  ''' block.
  ''' </summary>
  Public Const TPTouch_TXT_Tender_Rientri As Int64 = 90000000000044
  ''' <summary>
  ''' Pagamento (041), Operatore (042) and Modificatori (043) fill the values between the tenders
  ''' and Tender_Rientri. Operatore, however, is declared further down, after FunzioniOperatore
  ''' (061).
  ''' </summary>
  Public Const TPTouch_TXT_Pagamento As Int64 = 90000000000041
  Public Const TPTouch_TXT_Modificatori As Int64 = 90000000000043
  ''' <summary>
  ''' The Mod_ texts take 056..060. The earlier discount texts ScontoPercArt to ScontoPercSubtot
  ''' (004..007) and Reso (023) have similar names but different keys, so both sets are translated
  ''' separately.
  ''' </summary>
  Public Const TPTouch_TXT_Mod_ScontoPercArt As Int64 = 90000000000056
  Public Const TPTouch_TXT_Mod_ScontoValArt As Int64 = 90000000000057
  Public Const TPTouch_TXT_Mod_ScontoPercSubTot As Int64 = 90000000000058
  Public Const TPTouch_TXT_Mod_ScontoValSubTot As Int64 = 90000000000059
  Public Const TPTouch_TXT_Mod_Reso As Int64 = 90000000000060
  Public Const TPTouch_TXT_FunzioniOperatore As Int64 = 90000000000061
  Public Const TPTouch_TXT_Operatore As Int64 = 90000000000042
  ''' <summary>
  ''' Correttore through ChiusuraFiscale take 045..052 in declaration order, after Tender_Rientri
  ''' (044).
  ''' </summary>
  Public Const TPTouch_TXT_Correttore As Int64 = 90000000000045
  Public Const TPTouch_TXT_VisualizzaPrezzo As Int64 = 90000000000046
  Public Const TPTouch_TXT_ApriCassetto As Int64 = 90000000000047
  Public Const TPTouch_TXT_Spegni As Int64 = 90000000000048
  Public Const TPTouch_TXT_OrdineCliente As Int64 = 90000000000049
  Public Const TPTouch_TXT_Fattura As Int64 = 90000000000050
  Public Const TPTouch_TXT_CercaArticolo As Int64 = 90000000000051
  Public Const TPTouch_TXT_ChiusuraFiscale As Int64 = 90000000000052
  ''' <summary>
  ''' RiprendiScontrino is 053. The next declared constant jumps to 081, and the two after it return
  ''' to 054 and 055.
  ''' </summary>
  Public Const TPTouch_TXT_RiprendiScontrino As Int64 = 90000000000053
  Public Const TPTouch_TXT_RistampaUltimoScontrino As Int64 = 90000000000081
  Public Const TPTouch_TXT_CercaClienteFatt As Int64 = 90000000000054
  Public Const TPTouch_TXT_ScontrinoCortesia As Int64 = 90000000000055
  ''' <summary>
  ''' From InfoScontrinoParlante on, the run is consecutive again, 062..080, and it ends at
  ''' TXT_PasswordAmministrativa. Every value from 001 to 081 in the 9000... block is taken by some
  ''' constant, so a new touch text needs 082 or above.
  ''' </summary>
  Public Const TPTouch_TXT_InfoScontrinoParlante As Int64 = 90000000000062
  Public Const TPTouch_TXT_Pezzi As Int64 = 90000000000063
  Public Const TPTouch_TXT_TotaleVendite As Int64 = 90000000000064
  Public Const TPTouch_TXT_TotaleRientri As Int64 = 90000000000065
  ''' <summary>
  ''' MSG_PasswordAmministrativa (066) and TXT_PasswordAmministrativa (080) share a name suffix but
  ''' are distinct keys, each with its own stored text.
  ''' </summary>
  Public Const TPTouch_MSG_PasswordAmministrativa As Int64 = 90000000000066
  Public Const TPTouch_TXT_ConfermaEOD As Int64 = 90000000000067
  Public Const TPTouch_TXT_PasswordErrata As Int64 = 90000000000068
  Public Const TPTouch_TXT_ChiudereOperatore As Int64 = 90000000000069
  Public Const TPTouch_ERR_ScontrinoNoRigheVend As Int64 = 90000000000070
  Public Const TPTouch_TXT_Cliente As Int64 = 90000000000071
  Public Const TPTouch_TXT_CodiceFiscale As Int64 = 90000000000072
  Public Const TPTouch_TXT_PartitaIVA As Int64 = 90000000000073
  Public Const TPTouch_TXT_Correzione As Int64 = 90000000000074
  Public Const TPTouch_TXT_ArticoliMaster As Int64 = 90000000000075
  Public Const TPTouch_TXT_CambiaImportoRiga As Int64 = 90000000000076
  Public Const TPTouch_MSG_CambiaImportoRiga As Int64 = 90000000000077
  Public Const TPTouch_TXT_Categorie As Int64 = 90000000000078
  Public Const TPTouch_TXT_InfoFinanziarie As Int64 = 90000000000079
  Public Const TPTouch_TXT_PasswordAmministrativa As Int64 = 90000000000080

  ''' <summary>
  ''' Menu texts use the 9002 prefix and run 001..115 without gaps, in declaration order.
  ''' TPPosMenu_TXT_Base is 90020000000001, clear of the touch texts under 9000.
  ''' </summary>
  Public Const TPPosMenu_TXT_Base As Int64 = 90020000000001
  Public Const TPPosMenu_TXT_PuntiVendita As Int64 = 90020000000002
  Public Const TPPosMenu_TXT_AlberoMerc As Int64 = 90020000000003
  Public Const TPPosMenu_TXT_AliquoteIVA As Int64 = 90020000000004
  Public Const TPPosMenu_TXT_GruppiArticoli As Int64 = 90020000000005
  Public Const TPPosMenu_TXT_ComposizioniArticoli As Int64 = 90020000000006
  Public Const TPPosMenu_TXT_ProvenienzeArticoli As Int64 = 90020000000007
  Public Const TPPosMenu_TXT_ClientiFatt As Int64 = 90020000000008
  Public Const TPPosMenu_TXT_Produttori As Int64 = 90020000000009
  Public Const TPPosMenu_TXT_Fornitori As Int64 = 90020000000010
  Public Const TPPosMenu_TXT_SchemiPagamentoFornitore As Int64 = 90020000000011
  Public Const TPPosMenu_TXT_EOD_Casse As Int64 = 90020000000012
  Public Const TPPosMenu_TXT_Casse As Int64 = 90020000000013
  Public Const TPPosMenu_TXT_Bilance As Int64 = 90020000000014
  Public Const TPPosMenu_TXT_RepartiCassa As Int64 = 90020000000015
  Public Const TPPosMenu_TXT_Cassieri As Int64 = 90020000000016
  Public Const TPPosMenu_TXT_InitialLoadCasse As Int64 = 90020000000017
  Public Const TPPosMenu_TXT_BanchiBilancia As Int64 = 90020000000018
  Public Const TPPosMenu_TXT_InitialLoadBilance As Int64 = 90020000000019
  Public Const TPPosMenu_TXT_Produzione As Int64 = 90020000000020
  Public Const TPPosMenu_TXT_RepartiProduzione As Int64 = 90020000000021
  Public Const TPPosMenu_TXT_MagazziniProduzione As Int64 = 90020000000022
  Public Const TPPosMenu_TXT_OperatoriProduzione As Int64 = 90020000000023
  Public Const TPPosMenu_TXT_ComponentiDistintaBase As Int64 = 90020000000024
  Public Const TPPosMenu_TXT_AssortimentoMagProd As Int64 = 90020000000025
  Public Const TPPosMenu_TXT_ManageArt As Int64 = 90020000000026
  Public Const TPPosMenu_TXT_LayoutEtichette As Int64 = 90020000000027
  Public Const TPPosMenu_TXT_Articoli As Int64 = 90020000000028
  Public Const TPPosMenu_TXT_FastInsArt As Int64 = 90020000000029
  Public Const TPPosMenu_TXT_MergeArt As Int64 = 90020000000030
  Public Const TPPosMenu_TXT_ArtsNonTrattati As Int64 = 90020000000031
  Public Const TPPosMenu_TXT_TPTermImportVarPrz As Int64 = 90020000000032
  Public Const TPPosMenu_TXT_Offerte As Int64 = 90020000000033
  Public Const TPPosMenu_TXT_GestPrzVendListinoForn As Int64 = 90020000000034
  Public Const TPPosMenu_TXT_VarArt As Int64 = 90020000000035
  Public Const TPPosMenu_TXT_GiacenzeArtPuntiVendita As Int64 = 90020000000036
  Public Const TPPosMenu_TXT_Docs As Int64 = 90020000000037
  Public Const TPPosMenu_TXT_Inventari As Int64 = 90020000000038
  Public Const TPPosMenu_TXT_DocProduzione As Int64 = 90020000000039
  Public Const TPPosMenu_TXT_DocRettifica As Int64 = 90020000000040
  Public Const TPPosMenu_TXT_DocTrasfMerci As Int64 = 90020000000041
  Public Const TPPosMenu_TXT_DocOrdini As Int64 = 90020000000042
  Public Const TPPosMenu_TXT_DocVend_Ordini As Int64 = 90020000000043
  Public Const TPPosMenu_TXT_DocAcq_Ordini As Int64 = 90020000000044
  Public Const TPPosMenu_TXT_DocAcquisto As Int64 = 90020000000045
  Public Const TPPosMenu_TXT_DocAcq_DDT_Fatture_Resi_NoteCredito As Int64 = 90020000000046
  Public Const TPPosMenu_TXT_ScadenzarioPagamentiFornitore As Int64 = 90020000000047
  Public Const TPPosMenu_TXT_DocVendita As Int64 = 90020000000048
  Public Const TPPosMenu_TXT_DocVend_DDT_Fatture As Int64 = 90020000000049
  Public Const TPPosMenu_TXT_Scontrini As Int64 = 90020000000050
  Public Const TPPosMenu_TXT_TPTermImportDoc As Int64 = 90020000000051
  Public Const TPPosMenu_TXT_Loyalty As Int64 = 90020000000052
  Public Const TPPosMenu_TXT_RaccolteFidelity As Int64 = 90020000000053
  Public Const TPPosMenu_TXT_ClientiFidelity As Int64 = 90020000000054
  Public Const TPPosMenu_TXT_FidelityCards As Int64 = 90020000000055
  Public Const TPPosMenu_TXT_Reports As Int64 = 90020000000056
  Public Const TPPosMenu_TXT_EtichetteScaffale As Int64 = 90020000000057
  Public Const TPPosMenu_TXT_EtichetteProdotto As Int64 = 90020000000058
  Public Const TPPosMenu_TXT_ReportMagazzino As Int64 = 90020000000059
  Public Const TPPosMenu_TXT_ReportVendite As Int64 = 90020000000060
  Public Const TPPosMenu_TXT_ReporLoyalty As Int64 = 90020000000061
  Public Const TPPosMenu_TXT_Exports As Int64 = 90020000000062
  Public Const TPPosMenu_TXT_ExportInfoscan As Int64 = 90020000000063
  Public Const TPPosMenu_TXT_ExportVenditeArtMargine As Int64 = 90020000000064
  Public Const TPPosMenu_TXT_ShowHistoryVersion As Int64 = 90020000000065
  Public Const TPPosMenu_TXT_DocVend As Int64 = 90020000000066
  Public Const TPPosMenu_TXT_DocAcq As Int64 = 90020000000067
  Public Const TPPosMenu_TXT_NewRow As Int64 = 90020000000068
  Public Const TPPosMenu_TXT_NewRowArticolo As Int64 = 90020000000069
  Public Const TPPosMenu_TXT_NewRowValorizzata As Int64 = 90020000000070
  Public Const TPPosMenu_TXT_NewRowNota As Int64 = 90020000000071
  Public Const TPPosMenu_TXT_NewRowArtCodiceArt As Int64 = 90020000000072
  Public Const TPPosMenu_TXT_NewRowArtCodiceCassa As Int64 = 90020000000073
  Public Const TPPosMenu_TXT_NewRowArtCodArtForn As Int64 = 90020000000074
  Public Const TPPosMenu_TXT_NewRowArtCatalogo As Int64 = 90020000000075
  Public Const TPPosMenu_TXT_NewRowNewArt As Int64 = 90020000000076
  Public Const TPPosMenu_TXT_EditRow As Int64 = 90020000000077
  Public Const TPPosMenu_TXT_DelRow As Int64 = 90020000000078
  Public Const TPPosMenu_TXT_Save As Int64 = 90020000000079
  Public Const TPPosMenu_TXT_PrintDoc As Int64 = 90020000000080
  ''' <summary>
  ''' TPPosMenu_TXT_ImportTerm (90020000000081) and Generiche_MSG_ImportTerm (1) are unrelated keys
  ''' despite the shared suffix, so the menu entry and the message are stored and translated
  ''' separately.
  ''' </summary>
  Public Const TPPosMenu_TXT_ImportTerm As Int64 = 90020000000081
  Public Const TPPosMenu_TXT_ImportDoc As Int64 = 90020000000082
  Public Const TPPosMenu_TXT_ExportExcel As Int64 = 90020000000083
  ''' <summary>
  ''' Three different Chiudi keys exist in this class: this menu entry (084), TPPosLabel_TXT_Chiudi
  ''' (122) and the loyalty Label_Chiudi (10000019). Each caller gets the text stored under the key
  ''' it passes.
  ''' </summary>
  Public Const TPPosMenu_TXT_Chiudi As Int64 = 90020000000084
  Public Const TPPosMenu_TXT_Import As Int64 = 90020000000085
  Public Const TPPosMenu_TXT_SelectAll As Int64 = 90020000000086
  Public Const TPPosMenu_TXT_InvertSelect As Int64 = 90020000000087
  Public Const TPPosMenu_TXT_UnselectAll As Int64 = 90020000000088
  Public Const TPPosMenu_TXT_Conferma As Int64 = 90020000000089
  Public Const TPPosMenu_TXT_Select As Int64 = 90020000000090
  Public Const TPPosMenu_TXT_New As Int64 = 90020000000091
  Public Const TPPosMenu_TXT_NewDDT As Int64 = 90020000000092
  Public Const TPPosMenu_TXT_NewFattAccompagnatoria As Int64 = 90020000000093
  Public Const TPPosMenu_TXT_NewFatturaDifferita As Int64 = 90020000000094
  Public Const TPPosMenu_TXT_NewResoMerce As Int64 = 90020000000095
  Public Const TPPosMenu_TXT_NewNotaCredito As Int64 = 90020000000096
  Public Const TPPosMenu_TXT_Edit As Int64 = 90020000000097
  Public Const TPPosMenu_TXT_Del As Int64 = 90020000000098
  Public Const TPPosMenu_TXT_Visualizza As Int64 = 90020000000099
  Public Const TPPosMenu_TXT_Copia As Int64 = 90020000000100
  Public Const TPPosMenu_TXT_Aggiorna As Int64 = 90020000000101
  Public Const TPPosMenu_TXT_GeneraEAN As Int64 = 90020000000102
  Public Const TPPosMenu_TXT_GeneraPLUBreve As Int64 = 90020000000103
  Public Const TPPosMenu_TXT_NewEAN As Int64 = 90020000000104
  Public Const TPPosMenu_TXT_NewPLU As Int64 = 90020000000105
  Public Const TPPosMenu_TXT_NewBilanciaImporto As Int64 = 90020000000106
  Public Const TPPosMenu_TXT_NewBilanciaPeso As Int64 = 90020000000107
  Public Const TPPosMenu_TXT_NewEANCartone As Int64 = 90020000000108
  Public Const TPPosMenu_TXT_NewAlfa As Int64 = 90020000000109
  Public Const TPPosMenu_TXT_NewPremioFidelity As Int64 = 90020000000110
  Public Const TPPosMenu_TXT_Set As Int64 = 90020000000111
  Public Const TPPosMenu_TXT_GestPrzVend As Int64 = 90020000000112
  Public Const TPPosMenu_TXT_RepartiStatistici As Int64 = 90020000000113
  Public Const TPPosMenu_TXT_SchemiPagamentoClienteFatt As Int64 = 90020000000114
  ''' <summary>
  ''' SchemiPAgamento at 115 is the highest menu value, so a new menu text takes 116.
  ''' </summary>
  Public Const TPPosMenu_TXT_SchemiPAgamento As Int64 = 90020000000115

  ''' <summary>
  ''' Labels use the 9003 prefix and begin at 011. Values 001..010 under this prefix are taken by no
  ''' constant in this class. The run also has gaps at 035, 061, 062, 068 and 121.
  ''' </summary>
  Public Const TPPosLabel_TXT_NumDoc As Int64 = 90030000000011
  Public Const TPPosLabel_TXT_TipoDoc As Int64 = 90030000000012
  Public Const TPPosLabel_TXT_DataDoc As Int64 = 90030000000013
  Public Const TPPosLabel_TXT_StatoDoc As Int64 = 90030000000014
  Public Const TPPosLabel_TXT_CodiceArt As Int64 = 90030000000015
  Public Const TPPosLabel_TXT_CodiceCassa As Int64 = 90030000000016
  Public Const TPPosLabel_TXT_PLUBilancia As Int64 = 90030000000017
  Public Const TPPosLabel_TXT_CodArtForn As Int64 = 90030000000018
  Public Const TPPosLabel_TXT_Reparto As Int64 = 90030000000019
  Public Const TPPosLabel_TXT_Categoria As Int64 = 90030000000020
  Public Const TPPosLabel_TXT_Classe As Int64 = 90030000000021
  Public Const TPPosLabel_TXT_SottoClasse As Int64 = 90030000000022
  Public Const TPPosLabel_TXT_PuntoVendita As Int64 = 90030000000023
  Public Const TPPosLabel_TXT_Fornitore As Int64 = 90030000000024
  Public Const TPPosLabel_TXT_Produttore As Int64 = 90030000000025
  Public Const TPPosLabel_TXT_Codifiche As Int64 = 90030000000026
  Public Const TPPosLabel_TXT_Classificazioni As Int64 = 90030000000027
  Public Const TPPosLabel_TXT_Associazioni As Int64 = 90030000000028
  Public Const TPPosLabel_TXT_CeDi As Int64 = 90030000000029
  Public Const TPPosLabel_TXT_Pagamento As Int64 = 90030000000030
  Public Const TPPosLabel_TXT_Numero As Int64 = 90030000000031
  Public Const TPPosLabel_TXT_Data As Int64 = 90030000000032
  Public Const TPPosLabel_TXT_DataMov As Int64 = 90030000000033
  Public Const TPPosLabel_TXT_Stato As Int64 = 90030000000034
  Public Const TPPosLabel_TXT_DocRif As Int64 = 90030000000036
  Public Const TPPosLabel_TXT_CostoAggVal As Int64 = 90030000000037
  Public Const TPPosLabel_TXT_CostoAggPerc As Int64 = 90030000000038
  Public Const TPPosLabel_TXT_ScontoVal As Int64 = 90030000000039
  Public Const TPPosLabel_TXT_ScontoPerc As Int64 = 90030000000040
  Public Const TPPosLabel_TXT_Valore As Int64 = 90030000000041
  Public Const TPPosLabel_TXT_Percentuale As Int64 = 90030000000042
  Public Const TPPosLabel_TXT_AliquotaIVA As Int64 = 90030000000043
  Public Const TPPosLabel_TXT_TestataDocumento As Int64 = 90030000000044
  Public Const TPPosLabel_TXT_PiedeDocumento As Int64 = 90030000000045
  Public Const TPPosLabel_TXT_Totali As Int64 = 90030000000046
  Public Const TPPosLabel_TXT_Merce As Int64 = 90030000000047
  Public Const TPPosLabel_TXT_CostiSconti As Int64 = 90030000000048
  Public Const TPPosLabel_TXT_SpeseTrasp As Int64 = 90030000000049
  Public Const TPPosLabel_TXT_Imponibile As Int64 = 90030000000050
  Public Const TPPosLabel_TXT_Imposta As Int64 = 90030000000051
  Public Const TPPosLabel_TXT_Totale As Int64 = 90030000000052
  Public Const TPPosLabel_TXT_PezziCartone As Int64 = 90030000000053
  Public Const TPPosLabel_TXT_UnitaMisuraAcq As Int64 = 90030000000054
  Public Const TPPosLabel_TXT_Quantita As Int64 = 90030000000055
  Public Const TPPosLabel_TXT_QtaMisura As Int64 = 90030000000056
  Public Const TPPosLabel_TXT_Costo As Int64 = 90030000000057
  Public Const TPPosLabel_TXT_ScontoMerce As Int64 = 90030000000058
  Public Const TPPosLabel_TXT_Omaggio As Int64 = 90030000000059
  Public Const TPPosLabel_TXT_CostoNetto As Int64 = 90030000000060
  Public Const TPPosLabel_TXT_Annulla As Int64 = 90030000000063
  Public Const TPPosLabel_TXT_Articolo As Int64 = 90030000000064
  Public Const TPPosLabel_TXT_DaVerificate As Int64 = 90030000000065
  Public Const TPPosLabel_TXT_NonTrattato As Int64 = 90030000000066
  Public Const TPPosLabel_TXT_Codice As Int64 = 90030000000067
  Public Const TPPosLabel_TXT_Pagina As Int64 = 90030000000069
  Public Const TPPosLabel_TXT_Utente As Int64 = 90030000000070
  Public Const TPPosLabel_TXT_Password As Int64 = 90030000000071
  Public Const TPPosLabel_TXT_CloseProgramConfirm As Int64 = 90030000000072
  Public Const TPPosLabel_TXT_Ordinamento As Int64 = 90030000000073
  Public Const TPPosLabel_TXT_GruppoArt As Int64 = 90030000000074
  Public Const TPPosLabel_TXT_Articoli As Int64 = 90030000000075
  Public Const TPPosLabel_TXT_NonTrattati As Int64 = 90030000000076
  Public Const TPPosLabel_TXT_DocumentiMag As Int64 = 90030000000077
  Public Const TPPosLabel_TXT_DocumentoMag As Int64 = 90030000000078
  Public Const TPPosLabel_TXT_RigaDocArt As Int64 = 90030000000079
  Public Const TPPosLabel_TXT_RigaDocVal As Int64 = 90030000000080
  Public Const TPPosLabel_TXT_RigaDocNota As Int64 = 90030000000081
  Public Const TPPosLabel_TXT_DocAcqList As Int64 = 90030000000082
  Public Const TPPosLabel_TXT_DescrBreve As Int64 = 90030000000083
  Public Const TPPosLabel_TXT_Caratteristiche As Int64 = 90030000000084
  Public Const TPPosLabel_TXT_Posizionamento As Int64 = 90030000000085
  Public Const TPPosLabel_TXT_Stagionalita As Int64 = 90030000000086
  Public Const TPPosLabel_TXT_UnitaMisuraConf As Int64 = 90030000000087
  Public Const TPPosLabel_TXT_QtaConf As Int64 = 90030000000088
  Public Const TPPosLabel_TXT_Composizione As Int64 = 90030000000089
  Public Const TPPosLabel_TXT_Provenienza As Int64 = 90030000000090
  Public Const TPPosLabel_TXT_EvidenziaDocAcq As Int64 = 90030000000091
  Public Const TPPosLabel_TXT_LayoutEtichette As Int64 = 90030000000092
  Public Const TPPosLabel_TXT_LayoutEtichettaNormali As Int64 = 90030000000093
  Public Const TPPosLabel_TXT_LayoutEtichettaOfferte As Int64 = 90030000000094
  Public Const TPPosLabel_TXT_LayoutEtichettaProdotto As Int64 = 90030000000095
  Public Const TPPosLabel_TXT_DescrEtichettaLinea1 As Int64 = 90030000000096
  Public Const TPPosLabel_TXT_DescrEtichettaLinea2 As Int64 = 90030000000097
  Public Const TPPosLabel_TXT_OpzioniVend As Int64 = 90030000000098
  Public Const TPPosLabel_TXT_ImpostaPrezzo As Int64 = 90030000000099
  Public Const TPPosLabel_TXT_ImpostaQuantita As Int64 = 90030000000100
  Public Const TPPosLabel_TXT_ResoConsentito As Int64 = 90030000000101
  Public Const TPPosLabel_TXT_ScontiSubtotale As Int64 = 90030000000102
  Public Const TPPosLabel_TXT_Scontabile As Int64 = 90030000000103
  Public Const TPPosLabel_TXT_ObbligoCodAccessorio As Int64 = 90030000000104
  Public Const TPPosLabel_TXT_FinalizzaScontrino As Int64 = 90030000000105
  Public Const TPPosLabel_TXT_VerQtaResidua As Int64 = 90030000000106
  Public Const TPPosLabel_TXT_Generale As Int64 = 90030000000107
  Public Const TPPosLabel_TXT_Vendita As Int64 = 90030000000108
  Public Const TPPosLabel_TXT_CodiciVendita As Int64 = 90030000000109
  Public Const TPPosLabel_TXT_Acquisto As Int64 = 90030000000110
  Public Const TPPosLabel_TXT_Magazzino As Int64 = 90030000000111
  Public Const TPPosLabel_TXT_ECommerce As Int64 = 90030000000112
  Public Const TPPosLabel_TXT_DistintaBase As Int64 = 90030000000113
  Public Const TPPosLabel_TXT_TipoVendArt As Int64 = 90030000000114
  Public Const TPPosLabel_TXT_RepartoCassa As Int64 = 90030000000115
  Public Const TPPosLabel_TXT_Prezzi As Int64 = 90030000000116
  Public Const TPPosLabel_TXT_StoricoPrezziVend As Int64 = 90030000000117
  Public Const TPPosLabel_TXT_CodiciBilancia As Int64 = 90030000000118
  Public Const TPPosLabel_TXT_CodiciCassa As Int64 = 90030000000119
  Public Const TPPosLabel_TXT_AssociazioniForn As Int64 = 90030000000120
  Public Const TPPosLabel_TXT_Chiudi As Int64 = 90030000000122
  Public Const TPPosLabel_TXT_InfoApprovigionamento As Int64 = 90030000000123
  Public Const TPPosLabel_TXT_ContatoriMagazzino As Int64 = 90030000000124
  Public Const TPPosLabel_TXT_Attivo As Int64 = 90030000000125
  Public Const TPPosLabel_TXT_ECommQtaWarning As Int64 = 90030000000126
  Public Const TPPosLabel_TXT_ECommQtaEsclusione As Int64 = 90030000000127
  Public Const TPPosLabel_TXT_DescrEstesa As Int64 = 90030000000128
  Public Const TPPosLabel_TXT_StatoAssortimento As Int64 = 90030000000129
  Public Const TPPosLabel_TXT_GridInfoEtichettaProdTitle As Int64 = 90030000000130
  Public Const TPPosLabel_TXT_NumPezzi As Int64 = 90030000000131
  ''' <summary>
  ''' IngredientiAllergeniLotti at 132 is the highest label value. A new label goes at 133 or into
  ''' one of the free values listed where the labels begin.
  ''' </summary>
  Public Const TPPosLabel_TXT_IngredientiAllergeniLotti As Int64 = 90030000000132
#End Region

#Region "Dichiarazione delle stringhe di output"
  ''' <summary>
  ''' Output messages use the 9004 prefix and run 001..033 without gaps. They are grouped by entity:
  ''' GruppoArt, CodCassa, CodBilancia, ArtForn, DiBa, ECommImg and then article editing.
  ''' </summary>
  Public Const MSG_SelGruppoArt As Int64 = 90040000000001

  ''' <summary>
  ''' The CodCassa group (002..007) and the CodBilancia group (008..013) list the same suffixes in
  ''' the same order: SelEdit, SelDel, DelConfirm, DelAlreadySet, Del and Del2.
  ''' </summary>
  Public Const MSG_SelCodCassaEdit As Int64 = 90040000000002
  Public Const MSG_SelCodCassaDel As Int64 = 90040000000003
  Public Const MSG_CodCassaDelConfirm As Int64 = 90040000000004
  Public Const MSG_CodCassaDelAlreadySet As Int64 = 90040000000005
  Public Const MSG_CodCassaDel As Int64 = 90040000000006
  Public Const MSG_CodCassaDel2 As Int64 = 90040000000007

  Public Const MSG_SelCodBilanciaEdit As Int64 = 90040000000008
  Public Const MSG_SelCodBilanciaDel As Int64 = 90040000000009
  Public Const MSG_CodBilanciaDelConfirm As Int64 = 90040000000010
  Public Const MSG_CodBilanciaDelAlreadySet As Int64 = 90040000000011
  Public Const MSG_CodBilanciaDel As Int64 = 90040000000012
  Public Const MSG_CodBilanciaDel2 As Int64 = 90040000000013

  ''' <summary>
  ''' ArtForn has SelEdit, SelDel, DelConfirm and Del (014..017) but no AlreadySet or Del2.
  ''' ScortaMinErrata (018) ends the group before DiBa starts at 019.
  ''' </summary>
  Public Const MSG_SelArtFornEdit As Int64 = 90040000000014
  Public Const MSG_SelArtFornDel As Int64 = 90040000000015
  Public Const MSG_ArtFornDelConfirm As Int64 = 90040000000016
  Public Const MSG_ArtFornDel As Int64 = 90040000000017
  Public Const MSG_ScortaMinErrata As Int64 = 90040000000018

  ''' <summary>
  ''' DiBa repeats the four ArtForn suffixes at 019..022.
  ''' </summary>
  Public Const MSG_SelDiBaEdit As Int64 = 90040000000019
  Public Const MSG_SelDiBaDel As Int64 = 90040000000020
  Public Const MSG_DiBaDelConfirm As Int64 = 90040000000021
  Public Const MSG_DiBaDel As Int64 = 90040000000022


  Public Const MSG_SelECommImg As Int64 = 90040000000023
  Public Const MSG_SelECommImgDel As Int64 = 90040000000024

  ''' <summary>
  ''' The article editing messages take 025..033. MSG_DatiSalvati here (90040000000033) and the
  ''' loyalty MSG_InfoDatiSalvati (20000004) are separate keys.
  ''' </summary>
  Public Const MSG_ArtModificheNonSalvate As Int64 = 90040000000025
  Public Const MSG_CodArtRequired As Int64 = 90040000000026
  Public Const MSG_CodArtNonUnivoco As Int64 = 90040000000027
  Public Const MSG_DescrArtObbligatoria As Int64 = 90040000000028
  Public Const MSG_UMConfRequired As Int64 = 90040000000029
  Public Const MSG_ArtIVARequired As Int64 = 90040000000030
  Public Const MSG_ArtRepCassaRequired As Int64 = 90040000000031
  Public Const MSG_ArtNonTrattato As Int64 = 90040000000032
  Public Const MSG_DatiSalvati As Int64 = 90040000000033

#End Region

#Region "Loyalty - Dichiarazione delle label"
  ''' <summary>
  ''' Loyalty codes are declared Int32 and widen to Int64 when passed to GetText. They therefore
  ''' share one key space with the Int64 codes above and must stay distinct from them; the
  ''' 10000001.. and 20000001.. ranges overlap none of the codes declared above.
  ''' </summary>
  Public Const Label_Utente As Int32 = 10000001
  ''' <summary>
  ''' Label codes run 10000001..10000088 without gaps. Their 8 digits place them between the generic
  ''' messages 1..6 and the generic captions from 9000000001, and below the 20000001 dialog
  ''' messages.
  ''' </summary>
  Public Const Label_Password As Int32 = 10000002
  Public Const Label_Conferma As Int32 = 10000003
  Public Const Label_Codice As Int32 = 10000004
  Public Const Label_Cognome As Int32 = 10000005
  Public Const Label_Nome As Int32 = 10000006
  Public Const Label_DataNascita As Int32 = 10000007
  Public Const Label_PuntoVendita As Int32 = 10000008
  Public Const Label_DataUltimaSpesa As Int32 = 10000009
  Public Const Label_Stato As Int32 = 10000010
  Public Const Label_Categoria As Int32 = 10000011
  Public Const Label_Circuito As Int32 = 10000012
  Public Const Label_TesseraMadre As Int32 = 10000013
  Public Const Label_Filtro As Int32 = 10000014
  Public Const Label_Modifica As Int32 = 10000015
  Public Const Label_Sostituisci As Int32 = 10000016
  Public Const Label_PuntiManuali As Int32 = 10000017
  Public Const Label_ExportExcel As Int32 = 10000018
  Public Const Label_Chiudi As Int32 = 10000019
  Public Const Label_Raccolta As Int32 = 10000020
  Public Const Label_Accumulatore As Int32 = 10000021
  Public Const Label_Casse As Int32 = 10000022
  Public Const Label_DataPrimaSpesa As Int32 = 10000023
  Public Const Label_SaldoInterno As Int32 = 10000024
  Public Const Label_SaldoManuale As Int32 = 10000025
  ''' <summary>
  ''' The name contains an accented letter. Visual Basic accepts Unicode letters in identifiers, so
  ''' callers must write Label_SaldoCircolarità with the accent to reach this constant.
  ''' </summary>
  Public Const Label_SaldoCircolarità As Int32 = 10000026
  Public Const Label_SaldoPrenotati As Int32 = 10000027
  Public Const Label_SaldoUtilizzati As Int32 = 10000028
  Public Const Label_SaldoTotale As Int32 = 10000029
  Public Const Label_TitoloPagLoyaltyTessere As Int32 = 10000030
  Public Const Label_CodiceTessera As Int32 = 10000031
  Public Const Label_Applica As Int32 = 10000032
  Public Const Label_Pulisci As Int32 = 10000033
  Public Const Label_Creazione As Int32 = 10000034
  Public Const Label_Emissione As Int32 = 10000035
  Public Const Label_Scadenza As Int32 = 10000036
  Public Const Label_Salva As Int32 = 10000037
  Public Const Label_VecchiaTessera As Int32 = 10000038
  Public Const Label_NuovaTessera As Int32 = 10000039
  Public Const Label_PrimaSpesa As Int32 = 10000040
  Public Const Label_UltimaSpesa As Int32 = 10000041
  Public Const Label_Punti As Int32 = 10000042
  Public Const Label_CAPResidenza As Int32 = 10000043
  Public Const Label_CittaResidenza As Int32 = 10000044
  Public Const Label_TitoloCliente As Int32 = 10000045
  Public Const Label_TitoloPagLoyaltyClienti As Int32 = 10000046
  Public Const Label_Nuovo As Int32 = 10000047
  Public Const Label_Cancella As Int32 = 10000048
  Public Const Label_Sesso As Int32 = 10000049
  Public Const Label_StatoCivile As Int32 = 10000050
  Public Const Label_Istruzione As Int32 = 10000051
  Public Const Label_Professione As Int32 = 10000052
  Public Const Label_NumTel As Int32 = 10000053
  Public Const Label_NumTelMobile As Int32 = 10000054
  Public Const Label_EMail As Int32 = 10000055
  Public Const Label_Residenza As Int32 = 10000056
  Public Const Label_Nascita As Int32 = 10000057
  Public Const Label_Citta As Int32 = 10000058
  Public Const Label_Prov As Int32 = 10000059
  Public Const Label_CAP As Int32 = 10000060
  Public Const Label_Indirizzo As Int32 = 10000061
  Public Const Label_Data As Int32 = 10000062
  Public Const Label_Nota As Int32 = 10000063
  Public Const Label_Associa As Int32 = 10000064
  ''' <summary>
  ''' Long is the same type as Int64. The value fits Int32 like its neighbours, and either
  ''' declaration reaches GetText as the same Int64 key.
  ''' </summary>
  Public Const Label_Dissocia As Long = 10000065
  ''' <summary>
  ''' Label_Cliente continues at 10000066 after Label_Dissocia; the Long declaration above does not
  ''' break the sequence.
  ''' </summary>
  Public Const Label_Cliente As Int32 = 10000066
  Public Const Label_Tessera As Int32 = 10000067
  Public Const Label_SostituzioneTessera As Int32 = 10000068
  Public Const Label_Si As Int32 = 10000069
  Public Const Label_No As Int32 = 10000070
  Public Const Label_Descrizione As Int32 = 10000071
  Public Const Label_DataInizio As Int32 = 10000072
  Public Const Label_DataFine As Int32 = 10000073
  Public Const Label_Indietro As Int32 = 10000074
  Public Const Label_Avanti As Int32 = 10000075
  Public Const Label_EstrattoContoTessera As Int32 = 10000076
  Public Const Label_ClientiCrescitaFlessione As Int32 = 10000077
  Public Const Label_TessereAttivePeriodo As Int32 = 10000078
  ''' <summary>
  ''' label_Inizio and label_Fine begin with a lower-case l. Identifiers are case-insensitive, so
  ''' Label_Inizio and Label_Fine name these same constants.
  ''' </summary>
  Public Const label_Inizio As Int32 = 10000079
  Public Const label_Fine As Int32 = 10000080
  Public Const Label_TitoloPagReports As Int32 = 10000081
  Public Const Label_NessunaTesseraAssociata As Int32 = 10000082
  Public Const Label_Consensi As Int32 = 10000083
  Public Const Label_Tessere As Int32 = 10000084
  Public Const Label_Clienti As Int32 = 10000085
  Public Const Label_PanieriArticoli As Int32 = 10000086
  Public Const Label_ListeClienti As Int32 = 10000087
  ''' <summary>
  ''' TenderECommerce at 10000088 is the last label, and all of 10000001..10000088 are in use.
  ''' </summary>
  Public Const Label_TenderECommerce As Int32 = 10000088
#End Region

#Region "Loyalty - Messaggi dialog"
  ''' <summary>
  ''' Loyalty dialog messages take 20000001.., beside the 10000001.. label range.
  ''' </summary>
  Public Const MSG_ErrUtentePassword As Int32 = 20000001
  ''' <summary>
  ''' Dialog messages run 20000001..20000046 without gaps. The MSG_ prefix is also used by the Int64
  ''' output messages under 9004, so the prefix alone does not show a name's range; the declared
  ''' type and value do.
  ''' </summary>
  Public Const MSG_LoginWaitMsg As Int32 = 20000002
  Public Const MSG_WarnSelTessFidEdit As Int32 = 20000003
  Public Const MSG_InfoDatiSalvati As Int32 = 20000004
  Public Const MSG_InfoTesseraSostituita As Int32 = 20000005
  Public Const MSG_ErrGenerico As Int32 = 20000006
  Public Const MSG_ErrOldCardEmpty As Int32 = 20000007
  Public Const MSG_ErrNewCardEmpty As Int32 = 20000008
  Public Const MSG_ErrSameCardCode As Int32 = 20000009
  Public Const MSG_ErrCardCodeNotFound As Int32 = 20000010
  Public Const MSG_ErrOldCardDisabled As Int32 = 20000011
  Public Const MSG_ErrNewCardDisabled As Int32 = 20000012
  Public Const MSG_ErrNotSameIDCliente As Int32 = 20000013
  Public Const MSG_ErrCardsCrossReference As Int32 = 20000014
  Public Const MSG_ErrCodiceTesseraVuoto As Int32 = 20000015
  Public Const MSG_ErrManualPointsTesseraNonAttiva As Int32 = 20000016
  Public Const MSG_InfoOperazioneEseguita As Int32 = 20000017
  Public Const MSG_ErrManualPointsValorePuntiErrato As Int32 = 20000018
  Public Const MSG_ErrManualPointsIDAccumulatoreErrato As Int32 = 20000019
  Public Const MSG_ErrManualPointsIDPVErrato As Int32 = 20000020
  Public Const MSG_ErrNomeClienteObbligatorio As Int32 = 20000021
  Public Const MSG_ErrCognomeClienteObbligatorio As Int32 = 20000022
  Public Const MSG_ErrFormatoTelefonoErrato As Int32 = 20000023
  Public Const MSG_ErrFormatoEMailErrato As Int32 = 20000024
  Public Const MSG_WarnSelClienteFidEdit As Int32 = 20000025
  Public Const MSG_ErrSelRaccoltaFid As Int32 = 20000026
  Public Const MSG_ErrCodNonTrovato As Int32 = 20000027
  Public Const MSG_ErrTessGiaAssociataCliente As Int32 = 20000028
  Public Const MSG_ErrTessAssociataAltroCliente As Int32 = 20000029
  Public Const MSG_WarnSelTessFidRemove As Int32 = 20000030
  Public Const MSG_ConfirmTessFidRemove As Int32 = 20000031
  Public Const MSG_WarnSelClienteFidDel As Int32 = 20000032
  Public Const MSG_ConfirmClienteDel As Int32 = 20000033
  Public Const MSG_RptWizardCardCodeInfo As Int32 = 20000034
  Public Const MSG_RptWizardRaccolteFidInfo As Int32 = 20000035
  Public Const MSG_RptWizardPuntiVenditaInfo As Int32 = 20000036
  Public Const MSG_RptWizardDoubleDateIntervalInfo As Int32 = 20000037
  Public Const MSG_ErrSelPuntoVendita As Int32 = 20000038
  Public Const MSG_ErrDataErrata As Int32 = 20000039
  Public Const MSG_RptWizardDateIntervalInfo As Int32 = 20000040
  Public Const MSG_RptWizardValueIntervalInfo As Int32 = 20000041
  Public Const MSG_ErrValNumericoErrato As Int32 = 20000042
  Public Const MSG_ErrNumTelMobileObbligatorio As Int32 = 20000043
  Public Const MSG_ErrNumTelMobileAssociatoAltroCliente As Int32 = 20000044
  Public Const MSG_ErrIndirizzoEMailObbligatorio As Int32 = 20000045
  Public Const MSG_ErrIndirizzoEMailAssociatoAltroCliente As Int32 = 20000046
#End Region

#Region "Proprietà private"
  ''' <summary>
  ''' Opened in New and passed to both GetHashTable calls in InitList. Dispose closes it, disposes
  ''' it and resets it to Nothing. GetText and GetTextWidth never use it, since they read only the
  ''' loaded tables.
  ''' </summary>
  Private _DBConn As SqlConnection = Nothing
  ''' <summary>
  ''' Language of every text in this instance; set once in the constructor.
  ''' </summary>
  Private ReadOnly _Lingua As Enumerati.CodLingua
  ''' <summary>
  ''' Codice to Testo for the instance language; set to Nothing by Dispose.
  ''' </summary>
  Private _dtLocStrings As Hashtable = Nothing
  ''' <summary>
  ''' Codice to WebWidth for the same language; left in place by Dispose.
  ''' </summary>
  Private _dtLocStringsWidth As Hashtable = Nothing

  ' Dichiarazione delle costanti per la tabella LocStrings
  Public Const TableName As String = "LocStrings"
  ''' <summary>
  ''' Column names that InitList writes into its queries; each must match the table, or the load
  ''' fails in the constructor.
  ''' </summary>
  Public Const TableField_CodLingua As String = "CodLingua"
  ''' <summary>
  ''' Codice is the key column of both lookup tables. Testo fills the text table and WebWidth fills
  ''' the width table.
  ''' </summary>
  Public Const TableField_Codice As String = "Codice"
  Public Const TableField_Testo As String = "Testo"
  Public Const TableField_WebWidth As String = "WebWidth"
#End Region

#Region "Private Sub, Private Function"
  ''' <summary>
  ''' Fills both lookup tables through _DBConn. _Lingua and _DBConn must be set first, which the
  ''' constructor does before calling it.
  ''' </summary>
  Private Sub InitList()
    ' Helper that runs only the two loading queries. Both calls are given _DBConn as the
    ' connection.
    Dim objLocStringsDB As MSSqlServer

    objLocStringsDB = New MSSqlServer()

    ' Loads every Codice/Testo pair of the instance language in one query. GetText reads only this
    ' table afterwards, so texts changed in the database after construction are not seen by this
    ' instance. {4:D} writes the enum as its number; without "D" the member name would go into the
    ' SQL. Example: an enum value of 1 gives "SELECT Codice, Testo FROM LocStrings WHERE CodLingua
    ' = 1".
    _dtLocStrings = objLocStringsDB.GetHashTable(String.Format("SELECT {0}, {1} FROM {2} WHERE {3} = {4:D}",
                    TableField_Codice,
                    TableField_Testo,
                    TableName,
                    TableField_CodLingua,
                    _Lingua),
                    TableField_Codice, TableField_Testo, _DBConn)

    ' A second query with the same filter fills the width table read by GetTextWidth. The two
    ' tables are filled independently, and each method looks only at its own.
    _dtLocStringsWidth = objLocStringsDB.GetHashTable(String.Format("SELECT {0}, {1} FROM {2} WHERE {3} = {4:D}",
                    TableField_Codice,
                    TableField_WebWidth,
                    TableName,
                    TableField_CodLingua,
                    _Lingua),
                    TableField_Codice, TableField_WebWidth, _DBConn)

    ' Only drops the local helper reference; _DBConn stays owned by this instance.
    objLocStringsDB = Nothing
  End Sub

#End Region

#Region "Public Function"
  ''' <summary>
  ''' Returns the text for Codice in the instance language, with "&lt;CRLF&gt;" markers expanded and
  ''' surrounding white space trimmed. It never throws for an unknown code and never returns
  ''' Nothing; an unknown code gives "".
  ''' </summary>
  Public Function GetText(Codice As Int64, Optional ReplaceCRLF As String = Nothing) As String
    ' Starts as Nothing, so any failure in the Try leaves Nothing for the empty-string check
    ' below.
    Dim retValue As String = Nothing
    Try
      ' A code absent from the table makes Item return Nothing, and ToString then throws. That,
      ' and the table cleared by Dispose, both land in the Catch. Hashtable compares keys with
      ' Equals, and a boxed Int64 only equals another boxed Int64, so the stored keys must be
      ' Int64 for a lookup to hit.
      retValue = _dtLocStrings.Item(Codice).ToString()
    Catch ex As Exception
      ' Failures are logged at Info level and then swallowed. A missing code therefore shows up as
      ' an empty caption, not as an exception, and is logged again on every call.
      Log.WriteLog(Log.LevelType.Info, Log.LoggerType.SyncToMainDB, ex.Message, Nothing, Nothing)
      ' The file logger receives the exception object; the logger above receives only its message.
      Log.WriteLog(Log.LevelType.Info, Log.LoggerType.WriteFileLog, Nothing, ex, Nothing)
    End Try
    ' Turns Nothing (lookup failed) and an empty stored text into String.Empty, so the Replace
    ' below never runs on Nothing.
    If String.IsNullOrEmpty(retValue) Then retValue = String.Empty
    ' Replace is ordinal and case-sensitive, so only the exact "<CRLF>" is expanded. Nothing and
    ' "" for ReplaceCRLF both mean vbCrLf, so passing "" does not strip the markers. Example:
    ' "Riga1<CRLF>Riga2" with ReplaceCRLF " " gives "Riga1 Riga2". Trim runs after the
    ' replacement, so a marker at either end disappears: "Totale<CRLF>" returns "Totale".
    retValue = If(String.IsNullOrEmpty(ReplaceCRLF), retValue.Replace("<CRLF>", vbCrLf), retValue.Replace("<CRLF>", ReplaceCRLF)).Trim
    Return retValue
  End Function

  ''' <summary>
  ''' Returns the stored WebWidth for Codice. It returns 0 when the code is missing or its value
  ''' cannot convert, so 0 stands both for a stored zero and for no usable width.
  ''' </summary>
  Public Function GetTextWidth(Codice As Int64) As Short
    ' Starts at 0, and a failed conversion returns this 0 because the Catch assigns nothing.
    Dim retValue As Int16 = 0
    Try
      ' A code absent from the table gives Item = Nothing, which CShort turns into 0 without
      ' throwing, so that case is not logged. A stored value that cannot convert throws into the
      ' Catch and also yields 0: DBNull, non-numeric text, or anything outside -32768..32767. A
      ' fractional value is rounded to even, so 12.5 gives 12.
      retValue = CShort(_dtLocStringsWidth.Item(Codice))
    Catch ex As Exception
      ' Same pair of log calls as in GetText, at Info level. Only conversion failures are logged
      ' here, because a missing code converts to 0 without throwing.
      Log.WriteLog(Log.LevelType.Info, Log.LoggerType.SyncToMainDB, ex.Message, Nothing, Nothing)
      Log.WriteLog(Log.LevelType.Info, Log.LoggerType.WriteFileLog, Nothing, ex, Nothing)
    End Try
    Return retValue
  End Function

#End Region

#Region "New(), Dispose()"
  ''' <summary>
  ''' Opens the connection and loads all texts and widths for Lingua. An exception from opening or
  ''' loading reaches the caller and no instance is returned; a failed load closes the connection
  ''' first.
  ''' </summary>
  Sub New(DBParams As TPSqlServer.MSSqlServer.DBParameters, Lingua As Enumerati.CodLingua)


    ' Must be assigned before InitList, whose queries filter on it. Being ReadOnly, the language
    ' is fixed for the instance; another language needs another instance.
    _Lingua = Lingua
    ' Kept in _DBConn for the life of the instance and closed in Dispose.
    _DBConn = New TPSqlServer.MSSqlServer().OpenDBConn(DBParams, 400, 120)

    ' All texts are read here: construction costs two queries, and every later lookup is in
    ' memory.
    Try
      ' Runs only after _Lingua and _DBConn are assigned. Moved above either line, the queries
      ' would filter on the enum's default value or receive Nothing as the connection.
      InitList()
    Catch
      ' Disposes the just-opened connection before the exception leaves New. No instance reaches
      ' the caller, so Dispose could never be called on this one.
      _DBConn.Dispose()
      ' Throw with no argument rethrows the same exception with its original stack trace.
      Throw
    End Try

  End Sub

#Region "IDisposable Support"
  ''' <summary>
  ''' False until the first Dispose call; Dispose(Boolean) sets it at the end.
  ''' </summary>
  Private disposedValue As Boolean ' Per rilevare chiamate ridondanti

  ' IDisposable
  Protected Overridable Sub Dispose(disposing As Boolean)
    ' disposedValue makes repeated Dispose calls do nothing.
    If Not Me.disposedValue Then
      ' Managed objects are released only when disposing is True, which is the path the public
      ' Dispose takes.
      If disposing Then
        If _DBConn IsNot Nothing Then
          ' Close and Dispose are both called. Because the field is then reset to Nothing, the
          ' connection cannot be reached again through this instance.
          _DBConn.Close()
          _DBConn.Dispose()
          _DBConn = Nothing
        End If
        ' After this, GetText fails in the lookup and returns "". The width table is not cleared,
        ' so GetTextWidth keeps answering from it.
        If _dtLocStrings IsNot Nothing Then
          _dtLocStrings = Nothing
        End If
      End If
    End If
    ' Set even when disposing is False, so a later Dispose(True) does nothing.
    Me.disposedValue = True
  End Sub

  ' Questo codice è aggiunto da Visual Basic per implementare in modo corretto il modello Disposable.
  Public Sub Dispose() Implements IDisposable.Dispose
    ' Non modificare questo codice. Inserire il codice di pulitura in Dispose(disposing As Boolean).
    Dispose(True)
    ' No finalizer is declared here. The call keeps a finalizer added by a derived class from
    ' running after explicit disposal.
    GC.SuppressFinalize(Me)
  End Sub
#End Region
#End Region

End Class
