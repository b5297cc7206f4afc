' Declares the shared database objects that the program's data access goes through: SqlCommand
' fields for SQL Server, two OleDbConnection fields with their OleDbCommand fields, three
' SqlTransaction fields, one SqlConnection, a StreamReader and the small Selezionato result class.
' Nothing here is created or opened, so each field starts as Nothing. Whatever code assigns the
' connections, command text and parameters must run before any caller uses a command, or the call
' throws NullReferenceException. Module members are shared, so each command is a single instance
' for the whole process, reused by every caller in turn. Option Strict Off allows late binding and
' implicit narrowing conversions throughout the module.
Option Strict Off
Option Explicit On

Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.IO
Imports System.IO.Path

Partial Module Generale

    ''' <summary>
    ''' These commands are single shared instances, so each keeps its Parameters collection and the
    ''' values in it between calls. A caller that reuses one must set every parameter it relies on
    ''' rather than trust what an earlier call left. SqlCommand instances are not guaranteed
    ''' thread-safe, so two threads should not run the same field at once.
    ''' </summary>
    Public cmdLegTermine As SqlCommand
    Public cmdModTermine As SqlCommand
    Public cmdInsTermine As SqlCommand
    Public cmdDelTermine As SqlCommand

    ''' <summary>
    ''' These are the only OLE DB connections declared here, apart from the SQL Server commands
    ''' around them. An OleDbCommand can run only over an OleDbConnection, so the cmdAS commands
    ''' below cannot execute on a SqlConnection.
    ''' </summary>
    Public ConDBEtichette As OleDbConnection
    Public ConDBTracciabilita As OleDbConnection

    ''' <summary>
    ''' The OLE DB provider binds OleDbCommand parameters by position rather than by name. Values
    ''' must be added in the same order as their placeholders appear in CommandText, or they are
    ''' matched to the wrong placeholders without any error.
    ''' </summary>
    Public cmdASCancellaIngredienti As OleDbCommand
    Public cmdASAggiungiRigaIngredienti As OleDbCommand
    Public cmdASCancellaLotto As OleDbCommand
    Public cmdASAggiungiRigaLotto As OleDbCommand
    Public cmdASCancellaTabella1 As OleDbCommand
    Public cmdASLeggiTabella1 As OleDbCommand

    Public cmdLeggiDescArticoli As SqlCommand

    Public cmdAggiornaDescArtIngredienti As SqlCommand
    Public cmdAggiornaDescArtLotto As SqlCommand
    Public cmdAggiornaDescArtLottoIN As SqlCommand
    Public cmdAggiornaDescArtLottoOUT As SqlCommand
    Public cmdAggiornaDescArtTracciabilita As SqlCommand

    Public cmdIsTaxLess As SqlCommand

    Public cmdHaSottoLavorazioni_OUT As SqlCommand
    Public cmdHaSottoLavorazioni_IN As SqlCommand

    Public cmdAggiungiAssociazioneLottiIN As SqlCommand
    Public cmdCancellaAssociazioniLottoIN As SqlCommand
    Public cmdAggiungiAssociazioneLottiOUT As SqlCommand
    Public cmdCancellaAssociazioniLottoOUT As SqlCommand
    Public cmdTrovaUltimaSequenzaAssociazione As SqlCommand
    Public cmdPiu1SequenzaAssociazioni As SqlCommand
    Public cmdMeno1SequenzaAssociazioni As SqlCommand
    Public cmdLeggiSequenzaAssociazione As SqlCommand
    Public cmdModificaAssociazione As SqlCommand

    Public cmdAggiungiTabella1 As SqlCommand

    Public cmdCalcola_Pezzi_Colli As SqlCommand
    Public cmdCalcola_Pezzi_Colli_PlanetLink As SqlCommand
    Public cmdModifica_Pezzi_Colli_LottoOUT As SqlCommand

    Public cmdLeggiTracciabilita As SqlCommand
    Public cmdTestLinkServer As SqlCommand

    Public cmdCancellaTabArticoli As SqlCommand
    Public cmdAggiornaTabArticoli As SqlCommand
    Public cmdAggiornaTabClienti As SqlCommand
    Public cmdCancellaTabClienti As SqlCommand
    Public cmdAggiornaTabFornitori As SqlCommand
    Public cmdCancellaTabFornitori As SqlCommand
    Public cmdAggiornaTabSediClienti As SqlCommand
    Public cmdCancellaTabSediClienti As SqlCommand
    Public cmdAggiornaTabArtCli As SqlCommand
    Public cmdCancellaTabArtCli As SqlCommand
    Public cmdAggiornaTabCausale As SqlCommand
    Public cmdCancellaTabCausale As SqlCommand
    Public cmdTrovaSconto_ArtCli As SqlCommand
    Public cmdTrovaSconto_Cli As SqlCommand

    Public cmdCercaProgressivo As SqlCommand
    Public cmdSettaProgressivo As SqlCommand

    Public cmdCliente As SqlCommand
    Public cmdFornitore As SqlCommand
    Public cmdLeggiArticolo As SqlCommand
    Public cmdLeggiUoMArticolo As SqlCommand
    Public cmdLeggiArticoli As SqlCommand
    Public cmdLeggiArticoliIN As SqlCommand
    Public cmdLeggiArticoliOUT As SqlCommand
    Public cmdLeggiFornitori As SqlCommand
    Public cmdLeggiClienti As SqlCommand

    ''' <summary>
    ''' A SqlConnection without Multiple Active Result Sets allows only one open SqlDataReader at a
    ''' time. A reader opened from one of these commands must be closed before another command runs
    ''' on the same connection, otherwise ExecuteReader or ExecuteNonQuery throws
    ''' InvalidOperationException.
    ''' </summary>
    Public cmdLeggiLottiIN As SqlCommand
    Public cmdLeggiLottiINQtaResPositiva As SqlCommand
    Public cmdLeggiLottoIN As SqlCommand
    Public cmdAggiungiLottoIN As SqlCommand
    Public cmdCancellaLottoIN As SqlCommand
    Public cmdModificaLimitataLottoIN As SqlCommand
    Public cmdModificaLottoIN As SqlCommand
    Public cmdTrovaAssociazioneLottoIN As SqlCommand
    Public cmdTrovaLottoIN As SqlCommand

    Public cmdCancellaMovimentoCaricoLottoIN As SqlCommand

    Public cmdSettaQtaResiduaLottoIN As SqlCommand
    Public cmdLottiINAssociati As SqlCommand

    Public cmdLeggiMovimentoUtente As SqlCommand
    Public cmdLeggiMovimentiUtenteIN As SqlCommand
    Public cmdLeggiMovimentiUtenteOUT As SqlCommand
    Public cmdAggiungiMovimento As SqlCommand
    Public cmdCancellaMovimento As SqlCommand
    Public cmdCancellaMovimentiAssociazioneCodiceIN As SqlCommand
    Public cmdCancellaMovimentiAssociazioneCodiceOUT As SqlCommand
    Public cmdCancellaMovimentoAssociazione As SqlCommand
    Public cmdCancellaMovimentoDellaBolla As SqlCommand
    Public cmdCancellaMovimentiDellaBolla As SqlCommand
    Public cmdAggiornaMovimentoAssociazione As SqlCommand
    Public cmdModificaMovimento As SqlCommand
    Public cmdModificaMovimentoBollaPerCodiceLotto As SqlCommand
    Public cmdModificaMovimentoLottoIN As SqlCommand
    Public cmdQuantitaTotaleLottoIN As SqlCommand

    Public cmdLeggiLottiOUT As SqlCommand
    Public cmdLeggiLottoOUT As SqlCommand
    Public cmdAggiungiLottoOUT As SqlCommand
    Public cmdCancellaLottoOUT As SqlCommand
    Public cmdModificaLottoOUT As SqlCommand
    Public cmdModificaLimitataLottoOUT As SqlCommand
    Public cmdTrovaLottiOUTAssociati As SqlCommand

    Public cmdAggiungiAssociazione As SqlCommand
    Public cmdCancellaAssociazione As SqlCommand
    Public cmdCancellaAssociazioniLotto As SqlCommand


    Public cmdLeggiEtichetta As SqlCommand
    Public cmdAggiungiEtichetta As SqlCommand
    Public cmdModificaEtichetta As SqlCommand
    Public cmdModificaLimitataEtichetta As SqlCommand
    Public cmdCancellaEtichetta As SqlCommand

    Public cmdLeggiIngrediente As SqlCommand
    Public cmdAggiungiIngrediente As SqlCommand
    Public cmdModificaIngrediente As SqlCommand
    Public cmdCancellaIngredienti As SqlCommand
    Public cmdTrovaIndiceSequenza As SqlCommand

    Public cmdLeggiTestataBolla As SqlCommand
    Public cmdLeggiTestataBollaCliFor As SqlCommand
    Public cmdLeggiTestateBolla As SqlCommand
    Public cmdLeggiTestateBollaFiltrate As SqlCommand
    Public cmdAggiungiTestataBolla As SqlCommand
    Public cmdModificaTestataBolla As SqlCommand
    Public cmdSettaNumeroBolla As SqlCommand
    Public cmdCancellaBolla As SqlCommand

    Public cmdLeggiMovimentiTestataBolla As SqlCommand
    Public cmdLeggiMovimentoBolla As SqlCommand
    Public cmdLeggiMovimentiConCodiceLottoOUT As SqlCommand
    Public cmdAggiungiMovimentoBolla As SqlCommand
    Public cmdModificaMovimentoBolla As SqlCommand
    Public cmdModificaMovimentoBollaPerCodiceLottoOUT As SqlCommand
    Public cmdCancellaMovimentoBolla As SqlCommand
    Public cmdLeggiMovimentoBollaPerCodiceLottoOut As SqlCommand
    Public cmdLeggiTipoProduzione As SqlCommand

    Public cmdStampamovimentibolla As SqlCommand


    Public cmdLeggiSediCliente As SqlCommand
    Public cmdLeggiSedeCliente As SqlCommand

    Public cmdSettaQtaResiduaLottoOUT As SqlCommand
    Public cmdSettaQtaLottoOUT As SqlCommand
    Public cmdQuantitaCaricataLottoOUT As SqlCommand
    Public cmdQuantitaResiduaLottoOUT As SqlCommand

    Public cmdRptSchedaProdotto As SqlCommand
    Public cmdRptSchedaProdotto1 As SqlCommand
    Public cmdRptColliPezzi As SqlCommand


    Public cmdRptMovimenti As SqlCommand
    Public cmdRptMovimenti2 As SqlCommand
    Public cmdRptGiacenzaArticoliIN As SqlCommand
    Public cmdRptGiacenzaArticoliIN_Filtrato As SqlCommand
    Public cmdRptGiacenzaArticoliOUT As SqlCommand
    Public cmdRptGiacenzaArticoliOUT_Filtrato As SqlCommand
    Public cmdRptGiacenzaLottiIN As SqlCommand
    Public cmdRptGiacenzaLottiIN_Filtrato As SqlCommand
    Public cmdRptGiacenzaLottiOUT As SqlCommand
    Public cmdRptGiacenzaLottiOUT_Filtrato As SqlCommand
    Public cmdRptMovimenti3 As SqlCommand
    Public cmdRptOrdiniDaProdurre As SqlCommand

    Public cmdLeggiTemperatura As SqlCommand

    Public cmdCercaAssociazioneArticoloNomi As SqlCommand
    Public cmdLeggiNomi As SqlCommand

    Public cmdNuovaAssociazioneNomiArticolo As SqlCommand
    Public cmdModificaAssociazioneNomiArticolo As SqlCommand

    ''' <summary>
    ''' Unlike the surrounding fields, these are Private. Only code inside module Generale,
    ''' including any other Partial declaration of it, can reach these commands and CnnMagoXP.
    ''' </summary>
    Private cmdLeggiEXPMovimenti As SqlCommand
    Private cmdLeggiEXPBolle As SqlCommand

    Private cmdAggiungiEXPMovimento As SqlCommand

    Private cmdModificaEsportataMovimento As SqlCommand
    Private cmdModificaEsportataBolla As SqlCommand
    Private cmdModificaEsportataTestataBolla As SqlCommand
    Private cmdAggiungiEXPBolla As SqlCommand

    Private cmdConteggioEXPBolle As SqlCommand
    Private cmdConteggioEXPMovimenti As SqlCommand

    Private cmdCTRLMovimento As SqlCommand
    Private cmdCTRLMovimentiLottoIN As SqlCommand
    Private cmdCTRLMovimentiLottoOUT As SqlCommand
    Private cmdCTRLMovimentiAssociazione As SqlCommand
    ''' <summary>
    ''' This is the only SqlConnection field declared here. A SqlCommand executes on whatever its
    ''' Connection property names, so no command in this file is tied to CnnMagoXP unless some code
    ''' assigns it.
    ''' </summary>
    Private CnnMagoXP As SqlClient.SqlConnection
    ''' <summary>
    ''' A SqlConnection supports only one pending transaction at a time, so these three can be open
    ''' together only if they belong to different connections. While one is pending, every
    ''' SqlCommand run on its connection must have its Transaction property set to it, or execution
    ''' throws InvalidOperationException. The isolation level actually in force is whatever was
    ''' passed to BeginTransaction, since these declarations do not fix it.
    ''' </summary>
    Public TransactionSerializable As SqlTransaction
    Public TransactionReadCommitted As SqlTransaction
    Public TransactionReadCommitted_1 As SqlTransaction


    Public cmdLeggiTestataOrdine As SqlCommand
    Public cmdLeggiTestateOrdini As SqlCommand
    Public cmdLeggiTestateOrdiniFiltrate As SqlCommand
    Public cmdLeggiRigheTestataOrdine As SqlCommand
    Public cmdCancellaTestataOrdine As SqlCommand
    Public cmdCancellaRigheOrdine As SqlCommand
    Public cmdAggiungiTestataOrdine As SqlCommand
    Public cmdModificaTestataOrdine As SqlCommand
    Public cmdAggiungiMovimentoOrdine As SqlCommand
    Public cmdCancellaRigaOrdine As SqlCommand
    Public cmdSettaNumeroOrdine As SqlCommand
    Public cmdAggiornaRigheInProduzione As SqlCommand
    Public cmdLeggiMovimentoOrdinePerCodArt As SqlCommand
    Public cmdModificaMovimentoOrdine As SqlCommand
    Public cmdTrovaPrezzoBaseArt As SqlCommand

    Public cmdRigheOrdineDaProdurre As SqlCommand


    Public cmdLeggiProduzionePlanet As SqlCommand
    Public cmdNuovoProduzionePlanet As SqlCommand
    Public cmdRigalottoDaProdurre As SqlCommand
    Public cmdAggiornaMovOrdiniEsportati As SqlCommand
    Public cmdAggiornaMovProduzioneEsportate As SqlCommand
    Public cmdCancellaMovProduzioneDaEsportare As SqlCommand


    Public cmdLeggiPrezzoBaseArticolo As SqlCommand

    Public cmdLeggiPrenConfT As SqlCommand
    Public cmdNuovoPrenConfT As SqlCommand
    Public cmdModificaPrenConfT As SqlCommand
    Public cmdCancellaPrenConfT As SqlCommand
    Public cmdLeggiPrenConfD As SqlCommand
    Public cmdNuovoPrenConfD As SqlCommand
    Public cmdModificaPrenConfD As SqlCommand
    Public cmdCancellaPrenConfD As SqlCommand
    Public cmdPrenotazione As SqlCommand

    Public cmdConferme As SqlCommand
    Public cmdConfermeRighe As SqlCommand
    Public cmdModificaQtaConfRigheOrdine As SqlCommand
    Public cmdConfermeTotali As SqlCommand

    Public cmdAggiornaStatoMovOrdini As SqlCommand

    Public cmdAggiornaDataSpedTO As SqlCommand
    Public cmdAggiornaDataSpedMO As SqlCommand

    Public cmdLeggiTestateBollaXConf As SqlCommand
    Public cmdLeggiTestateBollaFiltrateXConf As SqlCommand
    Public cmdLeggiTestateOrdiniXPren As SqlCommand
    Public cmdLeggiTestateOrdiniFiltrateXPren As SqlCommand

    Public settaSpedizioneBolle As SqlCommand
    Public settaSpedizioneOrdini As SqlCommand

    Public cmdLeggiTestateOrdiniPerDiventareDaProdurre As SqlCommand
    Public cmdLeggiTestateOrdiniPerDiventareProdotte As SqlCommand

    ''' <summary>
    ''' A StreamReader keeps its underlying stream or file open until Close or Dispose is called. A
    ''' reader left assigned to this field therefore holds that file open across calls until some
    ''' code releases it.
    ''' </summary>
    Private streamToPrint As StreamReader

    ''' <summary>
    ''' What a picker returns: Valore_1 the code, Valore_2 the description; both empty when nothing
    ''' was picked.
    ''' </summary>
    Public Class Selezionato
        ''' <summary>
        ''' On a new instance both fields start as Nothing rather than as empty strings. The VB =
        ''' string comparison treats Nothing as equal to an empty string, so equality checks behave
        ''' the same either way. Calling a member such as Length or Trim on an unset field, however,
        ''' throws NullReferenceException.
        ''' </summary>
        Public Valore_1 As String
        Public Valore_2 As String
    End Class

End Module
