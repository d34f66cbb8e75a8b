using System;

namespace FIMAN
{
    /// <summary>
    /// Static helpers that create or drop the search indexes, one method per table. Each public
    /// method handles a fixed list of columns, and each Create has a Delete with the same list, so
    /// a table can be reindexed by calling Delete and then Create.
    /// </summary>
    public class FIMANIndex
    {

        #region " FIMAN StandardIndizierung auf Datenbank "

        /// <summary>
        /// Steps run in the order listed. The first one that throws ends the method, so the indexes
        /// already dropped stay dropped and the later ones are left as they are. A repeat call then
        /// fails on the first index that no longer exists.
        /// </summary>
        public static void DeleteAKTIENINTRADAY(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            try
            {
                // The column list here must match CreateAKTIENINTRADAY one for one, or a Delete
                // followed by a Create leaves an index behind or tries to drop one that was never
                // made.
                DeleteIndex(LSQLServer, LMandant, "INTRADAY", "NR_AKTIE");
                DeleteIndex(LSQLServer, LMandant, "INTRADAY", "WKN");
                DeleteIndex(LSQLServer, LMandant, "INTRADAY", "ISIN");
                DeleteIndex(LSQLServer, LMandant, "INTRADAY", "AKTIE");
            }
            catch (Exception e)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANIndex_DeleteINTRADAY", e);
                // The exception is passed on unchanged after logging, so the caller decides
                // whether a failed table stops the whole run.
                throw;
            }
        }

        /// <summary>
        /// Fifteen indexes on AKTIEN, dropped one at a time with no transaction around them. A
        /// failure part way leaves the table with only some of its indexes.
        /// </summary>
        public static void DeleteAKTIEN(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            try
            {
                // Keep this list in the same columns as CreateAKTIEN; the order only affects which
                // indexes are already gone when a step fails.
                DeleteIndex(LSQLServer, LMandant, "AKTIEN", "AKTIE");
                DeleteIndex(LSQLServer, LMandant, "AKTIEN", "INFO");
                DeleteIndex(LSQLServer, LMandant, "AKTIEN", "ISIN");
                DeleteIndex(LSQLServer, LMandant, "AKTIEN", "KENNNR");
                DeleteIndex(LSQLServer, LMandant, "AKTIEN", "KENNUNG");
                DeleteIndex(LSQLServer, LMandant, "AKTIEN", "KURSDATUM");
                DeleteIndex(LSQLServer, LMandant, "AKTIEN", "KURSDATUM2");
                DeleteIndex(LSQLServer, LMandant, "AKTIEN", "NAME2");
                DeleteIndex(LSQLServer, LMandant, "AKTIEN", "NR");
                DeleteIndex(LSQLServer, LMandant, "AKTIEN", "SEGMENT");
                DeleteIndex(LSQLServer, LMandant, "AKTIEN", "SUCHNAME");
                DeleteIndex(LSQLServer, LMandant, "AKTIEN", "TICKER");
                DeleteIndex(LSQLServer, LMandant, "AKTIEN", "TICKER2");
                DeleteIndex(LSQLServer, LMandant, "AKTIEN", "WAEHRUNG");
                DeleteIndex(LSQLServer, LMandant, "AKTIEN", "IntradayYahoo");
            }
            catch (Exception e)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANIndex_DeleteAKTIEN", e);
                throw;
            }
        }

        public static void DeleteAKTIENINFO(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            try
            {
                DeleteIndex(LSQLServer, LMandant, "AKTIENINFO", "AKTIENFIRMA");
            }
            catch (Exception e)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANIndex_DeleteAKTIENINFO", e);
                throw;
            }
        }

        public static void DeleteAKTIENDEPOT(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            try
            {
                DeleteIndex(LSQLServer, LMandant, "AKTIEN_DEPOT", "AKTIENFIRMA");
                DeleteIndex(LSQLServer, LMandant, "AKTIEN_DEPOT", "WKN");
                DeleteIndex(LSQLServer, LMandant, "AKTIEN_DEPOT", "ISIN");
                DeleteIndex(LSQLServer, LMandant, "AKTIEN_DEPOT", "KUERZEL");
            }
            catch (Exception e)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANIndex_DeleteAKTIENDEPOT", e);
                throw;
            }
        }

        /// <summary>
        /// Creates the five AKTIENKURSE indexes. If one already exists, its step throws and the
        /// ones after it are not created, so it is usual to run DeleteAKTIENKURSE first.
        /// </summary>
        public static void CreateAKTIENKURSE(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            try
            {
                CreateIndex(LSQLServer, LMandant, "AKTIENKURSE", "AKTIENFIRMA");
                CreateIndex(LSQLServer, LMandant, "AKTIENKURSE", "DATUM");
                CreateIndex(LSQLServer, LMandant, "AKTIENKURSE", "WKN");
                CreateIndex(LSQLServer, LMandant, "AKTIENKURSE", "ISIN");
                CreateIndex(LSQLServer, LMandant, "AKTIENKURSE", "KUERZEL");
            }
            catch (Exception e)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANIndex_CreateAKTIENKURSE", e);
                throw;
            }
        }

        /// <summary>
        /// Must cover the same columns as CreateAKTIENKURSE so that recreating the indexes starts
        /// from a table without them.
        /// </summary>
        public static void DeleteAKTIENKURSE(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            try
            {
                DeleteIndex(LSQLServer, LMandant, "AKTIENKURSE", "AKTIENFIRMA");
                DeleteIndex(LSQLServer, LMandant, "AKTIENKURSE", "DATUM");
                DeleteIndex(LSQLServer, LMandant, "AKTIENKURSE", "WKN");
                DeleteIndex(LSQLServer, LMandant, "AKTIENKURSE", "ISIN");
                DeleteIndex(LSQLServer, LMandant, "AKTIENKURSE", "KUERZEL");
            }
            catch (Exception e)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANIndex_DeleteAKTIENKURSE", e);
                throw;
            }
        }

        /// <summary>
        /// The kp_ column names are passed exactly as written. Only the column is bracketed in the
        /// SQL, so the table name must be a plain name as it stands.
        /// </summary>
        public static void DeleteFibuKontenplan(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            try
            {
                DeleteIndex(LSQLServer, LMandant, "FiBuKONTENPLAN", "kp_Buchungsjahr");
                DeleteIndex(LSQLServer, LMandant, "FiBuKONTENPLAN", "kp_NUMMER");
                DeleteIndex(LSQLServer, LMandant, "FiBuKONTENPLAN", "kp_KLASSE");
                DeleteIndex(LSQLServer, LMandant, "FiBuKONTENPLAN", "kp_SPALTE");
                DeleteIndex(LSQLServer, LMandant, "FiBuKONTENPLAN", "kp_ZEILE");
            }
            catch (Exception e)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANIndex_DeleteFibuKontenplan", e);
                throw;
            }
        }

        /// <summary>
        /// Same three journal columns as CreateFibuJOURNAL; booking year first, then debit and
        /// credit account numbers.
        /// </summary>
        public static void DeleteFibuJournal(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            try
            {
                DeleteIndex(LSQLServer, LMandant, "FiBuJOURNAL", "joBUCHUNGSJAHR");
                DeleteIndex(LSQLServer, LMandant, "FiBuJOURNAL", "joSOLLNR");
                DeleteIndex(LSQLServer, LMandant, "FiBuJOURNAL", "joHABENNR");
            }
            catch (Exception e)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANIndex_DeleteFibuJournal", e);
                throw;
            }
        }

        /// <summary>
        /// Same three columns as CreateFibuKONTOAUSZUG.
        /// </summary>
        public static void DeleteFibuKONTOAUSZUG(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            try
            {
                DeleteIndex(LSQLServer, LMandant, "FiBuKONTOAUSZUG", "koBuchungsjahr");
                DeleteIndex(LSQLServer, LMandant, "FiBuKONTOAUSZUG", "koKontonummer");
                DeleteIndex(LSQLServer, LMandant, "FiBuKONTOAUSZUG", "koJournalID");
            }
            catch (Exception e)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANIndex_DeleteFibuKONTENPLAN", e);
                throw;
            }
        }

        /// <summary>
        /// Each of the fifteen columns gets an index of its own named after it, so the list must
        /// stay in step with DeleteAKTIEN for reindexing to work.
        /// </summary>
        public static void CreateAKTIEN(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            try
            {
                CreateIndex(LSQLServer, LMandant, "AKTIEN", "AKTIE");
                CreateIndex(LSQLServer, LMandant, "AKTIEN", "INFO");
                CreateIndex(LSQLServer, LMandant, "AKTIEN", "ISIN");
                CreateIndex(LSQLServer, LMandant, "AKTIEN", "KENNNR");
                CreateIndex(LSQLServer, LMandant, "AKTIEN", "KENNUNG");
                CreateIndex(LSQLServer, LMandant, "AKTIEN", "KURSDATUM");
                CreateIndex(LSQLServer, LMandant, "AKTIEN", "KURSDATUM2");
                CreateIndex(LSQLServer, LMandant, "AKTIEN", "NAME2");
                CreateIndex(LSQLServer, LMandant, "AKTIEN", "NR");
                CreateIndex(LSQLServer, LMandant, "AKTIEN", "SEGMENT");
                CreateIndex(LSQLServer, LMandant, "AKTIEN", "SUCHNAME");
                CreateIndex(LSQLServer, LMandant, "AKTIEN", "TICKER");
                CreateIndex(LSQLServer, LMandant, "AKTIEN", "TICKER2");
                CreateIndex(LSQLServer, LMandant, "AKTIEN", "WAEHRUNG");
                CreateIndex(LSQLServer, LMandant, "AKTIEN", "IntradayYahoo");
            }
            catch (Exception e)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANIndex_CreateAktien", e);
                throw;
            }
        }

        public static void CreateAKTIENINFO(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            try
            {
                CreateIndex(LSQLServer, LMandant, "AKTIENINFO", "AKTIENFIRMA");
            }
            catch (Exception e)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANIndex_CreateAKTIENINFO", e);
                throw;
            }
        }

        /// <summary>
        /// Creates the INTRADAY indexes. A failure stops at that column and leaves the earlier
        /// indexes in place.
        /// </summary>
        public static void CreateAKTIENINTRADAY(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            try
            {
                CreateIndex(LSQLServer, LMandant, "INTRADAY", "NR_AKTIE");
                CreateIndex(LSQLServer, LMandant, "INTRADAY", "WKN");
                CreateIndex(LSQLServer, LMandant, "INTRADAY", "ISIN");
                CreateIndex(LSQLServer, LMandant, "INTRADAY", "AKTIE");
            }
            catch (Exception e)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANIndex_CreateAKTIENINTRADAY", e);
                throw;
            }
        }

        public static void CreateAKTIENDEPOT(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            try
            {
                CreateIndex(LSQLServer, LMandant, "AKTIEN_DEPOT", "AKTIENFIRMA");
                CreateIndex(LSQLServer, LMandant, "AKTIEN_DEPOT", "WKN");
                CreateIndex(LSQLServer, LMandant, "AKTIEN_DEPOT", "ISIN");
                CreateIndex(LSQLServer, LMandant, "AKTIEN_DEPOT", "KUERZEL");
            }
            catch (Exception e)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANIndex_CreateAKTIENDEPOT", e);
                throw;
            }
        }

        /// <summary>
        /// Builds the statement indexes on booking year, account number and journal id, one index
        /// per column.
        /// </summary>
        public static void CreateFibuKONTOAUSZUG(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            try
            {
                CreateIndex(LSQLServer, LMandant, "FiBuKONTOAUSZUG", "koBuchungsjahr");
                CreateIndex(LSQLServer, LMandant, "FiBuKONTOAUSZUG", "koKontonummer");
                CreateIndex(LSQLServer, LMandant, "FiBuKONTOAUSZUG", "koJournalID");
            }
            catch (Exception e)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANIndex_CreateFibuKONTOAUSZUG", e);
                throw;
            }
        }

        /// <summary>
        /// Ratenzahlung and Investitionen both index Objekt and Haendler. An index named after a
        /// column is created on each table, so both tables end up with an index of the same name.
        /// </summary>
        public static void CreateRatenzahlung(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            try
            {
                CreateIndex(LSQLServer, LMandant, "Ratenzahlung", "Objekt");
                CreateIndex(LSQLServer, LMandant, "Ratenzahlung", "Haendler");
            }
            catch (Exception e)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANIndex:CreateRatenzahlung", e);
                throw;
            }
        }

        public static void DeleteRatenzahlung(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            try
            {
                DeleteIndex(LSQLServer, LMandant, "Ratenzahlung", "Objekt");
                DeleteIndex(LSQLServer, LMandant, "Ratenzahlung", "Haendler");
            }
            catch (Exception e)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANIndex:DeleteRatenzahlung", e);
                throw;
            }
        }

        /// <summary>
        /// Kredit and Freistellung both index BANK; each table gets its own index named BANK.
        /// </summary>
        public static void CreateKredit(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            try
            {
                CreateIndex(LSQLServer, LMandant, "Kredit", "BANK");
                CreateIndex(LSQLServer, LMandant, "Kredit", "VertragsNR");
            }
            catch (Exception e)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANIndex:CreateKredit", e);
                throw;
            }
        }

        public static void DeleteKredit(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            try
            {
                DeleteIndex(LSQLServer, LMandant, "Kredit", "BANK");
                DeleteIndex(LSQLServer, LMandant, "Kredit", "VertragsNR");
            }
            catch (Exception e)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANIndex:DeleteKredit", e);
                throw;
            }
        }

        public static void CreateInvestitionen(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            try
            {
                CreateIndex(LSQLServer, LMandant, "Investitionen", "Objekt");
                CreateIndex(LSQLServer, LMandant, "Investitionen", "Haendler");
            }
            catch (Exception e)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANIndex:CreateInvestitionen", e);
                throw;
            }
        }

        public static void DeleteInvestitionen(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            try
            {
                DeleteIndex(LSQLServer, LMandant, "Investitionen", "Objekt");
                DeleteIndex(LSQLServer, LMandant, "Investitionen", "Haendler");
            }
            catch (Exception e)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANIndex:DeleteInvestitionen", e);
                throw;
            }
        }

        public static void CreateAktienKIAktivitaeten(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            try
            {
                CreateIndex(LSQLServer, LMandant, "AktienKIAktivitaeten", "Gesellschaft");
                CreateIndex(LSQLServer, LMandant, "AktienKIAktivitaeten", "AktieNR");
            }
            catch (Exception e)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANIndex:AktienKIAktivitaeten", e);
                throw;
            }
        }

        public static void DeleteAktienKIAktivitaeten(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            try
            {
                DeleteIndex(LSQLServer, LMandant, "AktienKIAktivitaeten", "Gesellschaft");
                DeleteIndex(LSQLServer, LMandant, "AktienKIAktivitaeten", "AktieNR");
            }
            catch (Exception e)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANIndex_DeleteAKTIENDEPOT", e);
                throw;
            }
        }

        /// <summary>
        /// Sparvertrag, Versicherung and Bausparen each index VertragsNR and a company column. Each
        /// table gets its own index named after the column.
        /// </summary>
        public static void CreateSparvertrag(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            try
            {
                CreateIndex(LSQLServer, LMandant, "Sparvertrag", "VERSICHERUNG_SPARVERTRAG");
                CreateIndex(LSQLServer, LMandant, "Sparvertrag", "GESELLSCHAFT");
                CreateIndex(LSQLServer, LMandant, "Sparvertrag", "VertragsNR");
            }
            catch (Exception e)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANIndex:Sparvertrag", e);
                throw;
            }
        }

        public static void DeleteSparvertrag(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            try
            {
                DeleteIndex(LSQLServer, LMandant, "Sparvertrag", "VERSICHERUNG_SPARVERTRAG");
                DeleteIndex(LSQLServer, LMandant, "Sparvertrag", "GESELLSCHAFT");
                DeleteIndex(LSQLServer, LMandant, "Sparvertrag", "VertragsNR");
            }
            catch (Exception e)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANIndex:DeleteSparvertrag", e);
                throw;
            }
        }

        public static void CreateSonstigeVertraege(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            try
            {
                CreateIndex(LSQLServer, LMandant, "SonstigeVertraege", "BEZEICHNUNG");
                CreateIndex(LSQLServer, LMandant, "SonstigeVertraege", "VERTRAGSPARTNER");
            }
            catch (Exception e)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANIndex:SonstigeVertraege", e);
                throw;
            }
        }

        public static void DeleteSonstigeVertraege(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            try
            {
                DeleteIndex(LSQLServer, LMandant, "SonstigeVertraege", "BEZEICHNUNG");
                DeleteIndex(LSQLServer, LMandant, "SonstigeVertraege", "VERTRAGSPARTNER");
            }
            catch (Exception e)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANIndex:DeleteSonstigeVertraege", e);
                throw;
            }
        }

        /// <summary>
        /// Gehalt gets separate indexes on Jahr and Monat, not one combined index.
        /// </summary>
        public static void CreateGehalt(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            try
            {
                CreateIndex(LSQLServer, LMandant, "Gehalt", "Jahr");
                CreateIndex(LSQLServer, LMandant, "Gehalt", "Monat");
            }
            catch (Exception e)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANIndex:CreateGehalt", e);
                throw;
            }
        }

        public static void DeleteGehalt(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            try
            {
                DeleteIndex(LSQLServer, LMandant, "Gehalt", "Jahr");
                DeleteIndex(LSQLServer, LMandant, "Gehalt", "Monat");
            }
            catch (Exception e)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANIndex:DeleteGehalt", e);
                throw;
            }
        }

        public static void CreateFreistellung(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            try
            {
                CreateIndex(LSQLServer, LMandant, "Freistellung", "BANK");
                CreateIndex(LSQLServer, LMandant, "Freistellung", "Nummer");
            }
            catch (Exception e)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANIndex:CreateFreistellung", e);
                throw;
            }
        }

        public static void DeleteFreistellung(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            try
            {
                DeleteIndex(LSQLServer, LMandant, "Freistellung", "BANK");
                DeleteIndex(LSQLServer, LMandant, "Freistellung", "Nummer");
            }
            catch (Exception e)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANIndex:DeleteFreistellung", e);
                throw;
            }
        }

        /// <summary>
        /// EinkommensSpiegel is passed with this capitalisation. DeleteEinkommensspiegel uses
        /// another, so whether both reach the same table depends on the database's name comparison.
        /// </summary>
        public static void CreateEinkommensspiegel(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            try
            {
                CreateIndex(LSQLServer, LMandant, "EinkommensSpiegel", "Jahr");
            }
            catch (Exception e)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANIndex:CreateEinkommensspiegel", e);
                throw;
            }
        }

        public static void DeleteEinkommensspiegel(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            try
            {
                DeleteIndex(LSQLServer, LMandant, "Einkommensspiegel", "Jahr");
            }
            catch (Exception e)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANIndex:DeleteEinkommensspiegel", e);
                throw;
            }
        }

        /// <summary>
        /// Titel and Beschreibung are indexed beside DBNR. A text column the database cannot index
        /// makes its step throw and stops the rest.
        /// </summary>
        public static void CreateDokumente(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            try
            {
                CreateIndex(LSQLServer, LMandant, "DOKUMENTE", "DBNR");
                CreateIndex(LSQLServer, LMandant, "DOKUMENTE", "Titel");
                CreateIndex(LSQLServer, LMandant, "DOKUMENTE", "Beschreibung");
            }
            catch (Exception e)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANIndex:CreateDokumente", e);
                throw;
            }
        }

        public static void DeleteDokumente(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            try
            {
                DeleteIndex(LSQLServer, LMandant, "DOKUMENTE", "DBNR");
                DeleteIndex(LSQLServer, LMandant, "DOKUMENTE", "Titel");
                DeleteIndex(LSQLServer, LMandant, "DOKUMENTE", "Beschreibung");
            }
            catch (Exception e)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANIndex:DeleteDokumente", e);
                throw;
            }
        }

        /// <summary>
        /// Same three-column pattern as Sparvertrag, with Versicherung_Bausparen as the first
        /// column.
        /// </summary>
        public static void CreateBausparen(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            try
            {
                CreateIndex(LSQLServer, LMandant, "Bausparen", "Versicherung_Bausparen");
                CreateIndex(LSQLServer, LMandant, "Bausparen", "Gesellschaft");
                CreateIndex(LSQLServer, LMandant, "Bausparen", "VertragsNR");
            }
            catch (Exception e)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANIndex:CreateBausparen", e);
                throw;
            }
        }

        public static void DeleteBausparen(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            try
            {
                DeleteIndex(LSQLServer, LMandant, "Bausparen", "Versicherung_Bausparen");
                DeleteIndex(LSQLServer, LMandant, "Bausparen", "Gesellschaft");
                DeleteIndex(LSQLServer, LMandant, "Bausparen", "VertragsNR");
            }
            catch (Exception e)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANIndex:DeleteBausparen", e);
                throw;
            }
        }

        public static void CreateVersicherung(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            try
            {
                CreateIndex(LSQLServer, LMandant, "Versicherung", "VERSICHERUNG");
                CreateIndex(LSQLServer, LMandant, "Versicherung", "GESELLSCHAFT");
                CreateIndex(LSQLServer, LMandant, "Versicherung", "VertragsNR");
            }
            catch (Exception e)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANIndex_CreateFibuJOURNAL", e);
                throw;
            }
        }

        public static void DeleteVersicherung(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            try
            {
                DeleteIndex(LSQLServer, LMandant, "Versicherung", "VERSICHERUNG");
                DeleteIndex(LSQLServer, LMandant, "Versicherung", "GESELLSCHAFT");
                DeleteIndex(LSQLServer, LMandant, "Versicherung", "VertragsNR");
            }
            catch (Exception e)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANIndex:DeleteVersicherung", e);
                throw;
            }
        }

        /// <summary>
        /// Index on booking year plus one each on the debit and credit account numbers of the
        /// journal.
        /// </summary>
        public static void CreateFibuJOURNAL(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            try
            {
                CreateIndex(LSQLServer, LMandant, "FiBuJOURNAL", "joBUCHUNGSJAHR");
                CreateIndex(LSQLServer, LMandant, "FiBuJOURNAL", "joSOLLNR");
                CreateIndex(LSQLServer, LMandant, "FiBuJOURNAL", "joHABENNR");
            }
            catch (Exception e)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANIndex:CreateFibuJOURNAL", e);
                throw;
            }
        }

        /// <summary>
        /// Five separate indexes on the chart of accounts, starting with the booking year.
        /// </summary>
        public static void CreateFibuKONTENPLAN(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            try
            {
                CreateIndex(LSQLServer, LMandant, "FiBuKONTENPLAN", "kp_Buchungsjahr");
                CreateIndex(LSQLServer, LMandant, "FiBuKONTENPLAN", "kp_NUMMER");
                CreateIndex(LSQLServer, LMandant, "FiBuKONTENPLAN", "kp_KLASSE");
                CreateIndex(LSQLServer, LMandant, "FiBuKONTENPLAN", "kp_SPALTE");
                CreateIndex(LSQLServer, LMandant, "FiBuKONTENPLAN", "kp_ZEILE");
            }
            catch (Exception e)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANIndex:CreateFibuKONTENPLAN", e);
                throw;
            }
        }

        /// <summary>
        /// Runs one SQL command for the given database and Mandant, writes an INFO line naming the
        /// column and the task word, and returns Datenbank_Befehl's result. Exceptions are logged
        /// and passed on, not turned into false. CreateIndex and DeleteIndex ignore the returned
        /// value.
        /// </summary>
        public static bool SQLExecute(string LStr_Spalte, string LStr_Aufgabe, string LStr_SQL, bool LBoo_FehlerAnzeige, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool functionReturnValue = default(bool);

            try
            {
                // The statement text is passed on unchanged. Within this class it is always built
                // from the fixed table and column literals in the public Create and Delete
                // methods.
                functionReturnValue = FIMANDatenbank.Datenbank_Befehl(LStr_SQL, LSQLServer, LMandant);
                // This line is written whenever Datenbank_Befehl returns without throwing,
                // including when it returns false, so a "wurde erstellt" or "wurde gelöscht" entry
                // does not by itself show the command took effect. Callers who need that must
                // check the returned value.
                FIMANLogging.WriteInfoZeile_FIMAN(Konstanten.Programmname(), "INFO", "FIMANIndex_SQLExecute:Die Indizierung für " + LStr_Spalte + " wurde " + LStr_Aufgabe, "");
            }
            catch (Exception e)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANIndex_SQLExecute", e);
                throw;
            }

            return functionReturnValue;
        }

        /// <summary>
        /// Drops the index named after the column on the given table. DEBUG lines with the local
        /// time are written before and after, so their gap shows how long the drop took. If the
        /// drop throws, the "(out)" line is not written.
        /// </summary>
        private static void DeleteIndex(SQLDatenbank LSQLServer, FIMANMandant LMandant, string LStr_Tabelle, string LStr_Spalte)
        {
            try
            {
                FIMANLogging.WriteInfoZeile_FIMAN(Konstanten.Programmname(), "DEBUG", "DeleteIndex " + LStr_Tabelle + "/" + LStr_Spalte + " (in):" + DateTime.Now.ToLongTimeString(), "");
                // The index is dropped by the same name CreateIndex gives it, the bare column
                // name, so the two methods must keep the same naming or a drop will no longer find
                // its index.
                SQLExecute(LStr_Tabelle + "/" + LStr_Spalte, "gelöscht", "DROP INDEX [" + LStr_Spalte + "] On " + LStr_Tabelle, true, LSQLServer, LMandant);
                FIMANLogging.WriteInfoZeile_FIMAN(Konstanten.Programmname(), "DEBUG", "DeleteIndex " + LStr_Tabelle + "/" + LStr_Spalte + " (out):" + DateTime.Now.ToLongTimeString(), "");
            }
            catch (Exception e)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANIndex_DeleteAKTIENDEPOT", e);
                throw;
            }
        }

        /// <summary>
        /// Creates a single-column index named after the column. As in DeleteIndex, the DEBUG lines
        /// before and after give the duration, and the error entry carries table and column, e.g.
        /// "(AKTIEN/ISIN)".
        /// </summary>
        private static void CreateIndex(SQLDatenbank LSQLServer, FIMANMandant LMandant, string LStr_Tabelle, string LStr_Spalte)
        {
            try
            {
                FIMANLogging.WriteInfoZeile_FIMAN(Konstanten.Programmname(), "DEBUG", "CreateIndex " + LStr_Tabelle + "/" + LStr_Spalte + " (in):" + DateTime.Now.ToLongTimeString(), "");
                // The index takes the column's name, so one column gets one index and a second
                // create for the same table and column hits an index that already exists. The
                // column is bracketed in the column list, but the index name is not, so a name
                // that would need brackets must first be bracketed on both sides.
                SQLExecute(LStr_Tabelle + "/" + LStr_Spalte, "erstellt", "CREATE INDEX " + LStr_Spalte + " On " + LStr_Tabelle + " ([" + LStr_Spalte + "])", true, LSQLServer, LMandant);
                FIMANLogging.WriteInfoZeile_FIMAN(Konstanten.Programmname(), "DEBUG", "CreateIndex " + LStr_Tabelle + "/" + LStr_Spalte + " (out):" + DateTime.Now.ToLongTimeString(), "");
            }
            catch (Exception e)
            {
                // Together with the entry from SQLExecute and the one from the calling public
                // method, a single failing statement appears up to three times in the error log,
                // from the innermost level outward.
                FIMANLogging.WriteErrorLog("ERROR", "FIMANIndex:CreateIndex" + " (" + LStr_Tabelle + "/" + LStr_Spalte + ")", e);
                throw;
            }
        }

        #endregion

    }
}
