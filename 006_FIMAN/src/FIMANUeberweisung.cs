/*
 * Saves, loads, lists and deletes bank transfer records in two tables of the same layout: one for
 * single transfers ("[Ueberweisung]") and one for standing transfers ("[DauerUeberweisung]"). Each
 * public Einzel… or Dauer… method only picks the table name and hands it to one shared private
 * routine. Before an insert or update, Pruefen shortens the text fields to their limits. The
 * amount is multiplied by a currency factor on the way into the database and divided by the same
 * factor on the way out. Reading either fills the current instance or builds a list of new
 * instances. Insert writes the new key back into NR, which later update and delete calls depend
 * on.
 */
using System;
using System.Data;
using System.Data.Common;
using System.Collections.Generic;

namespace FIMAN
{
    /// <summary>
    /// One instance holds one transfer row; the same class serves both tables, so a record read
    /// from the standing-transfer table must also be saved and deleted through the Dauer… methods
    /// to reach the same row.
    /// </summary>
    [Serializable()]
    public class FIMANUeberweisung
    {
        #region "STruktur der Tabelle"
        /*
        [NR]                             [int] NOT NULL
        [AUFTRAGGEBER_BANK]              [nvarchar] (255)
        [AUFTRAGGEBER_BLZ]               [nvarchar] (255)
        [TERMIN_DATUM]                   [datetime] NULL
        [TERMIN_DATUM_ENDE]              [datetime] NULL
        [EMPFAENGER_NAME]                [nvarchar] (255)
        [EMPFAENGER_KONTO]               [nvarchar] (255)
        [EMPFAENGER_BLZ]                 [nvarchar] (255)
        [EMPFAENGER_BANK]                [nvarchar] (255)
        [BETRAG]                         [float] NULL
        [Waehrung]                       nvarchar(3)
        [Adresse_Schluessel]             Int
        [VERWENDUNGSZWECK1]              [nvarchar] (255)
        [VERWENDUNGSZWECK2]              [nvarchar] (255)
        [VERWENDUNGSZWECK3]              [nvarchar] (255)
        [VERWENDUNGSZWECK4]              [nvarchar] (255)
        [AUFTRAGGEBER_NAME]              [nvarchar] (255)
        [AUFTRAGGEBER_KONTO]             [nvarchar] (255)
        [ZEIT_RHYMTMUS]                  [int] NULL
        [UEBERWEISUNG_DURCHGEFUEHRT]     [int] NULL
        [BELEG]                          [nvarchar] (255)
        [KONTO_SOLL]                     [nvarchar] (255)
        [KONTO_HABEN]                    [nvarchar] (255)
        [Konto_Soll_Ausgleich]           [nvarchar] (255)
        [Konto_Haben_Ausgleich]          [nvarchar] (255)
        [BUCHEN]                         [int] null
        [Jo_ID]                          [int] null
        [BANKMETHODE]                    [nvarchar] (255)
        [AUSFUEHREN_HBCI]                [int] null
        [AUSFUEHREN_DTA]                 [int] null
        [AUSFUEHREN_PIN]                 [int] null
        [AUSFUEHREN_Auslandsueberweisung][int] null
        [IBAN]                           [nvarchar](34) Null
        [BIC]                            [nvarchar](11) Null
        [Zielland]                       [nvarchar](20) Null
        [Kostenart]                      [int] null
        [Ausgabeart]                     [int] null
        [Objekt ]                        [int] null
        [NurBuchungsjahr]                [int] null
        [AUFTRAGGEBER_IBAN]              [nvarchar] (34)
        [AUFTRAGGEBER_BIC]               [nvarchar] (11)
        [Steuerrelevanz]                 [bool] null
        [SteuerrelevanzKategorie]        [nvarchar] (255)        
         */
        #endregion


        //Die Variablen die notwendig sind um eine Ueberweisung sauber zu füllen
        public const int Laenge_BIC = 11;
        /// <summary>
        /// Maximum lengths for IBAN, BIC and destination country; Pruefen uses Laenge_BIC,
        /// Laenge_Zielland and Laenge_IBAN directly, so changing them changes how much is kept on
        /// every save.
        /// </summary>
        public const int Laenge_IBAN = 34;
        public const int Laenge_Zielland = 20;

        /// <summary>
        /// Length limits for the originator fields and the purpose lines; Pruefen uses literal
        /// numbers with the same values (27, 34, 8) instead of these constants, so changing a
        /// constant here does not change what Pruefen keeps.
        /// </summary>
        public const int Laenge_AUFTRAGGEBER = 27;
        public const int Laenge_AUFTRAGGEBER_IBAN = 34;
        public const int Laenge_AUFTRAGGEBER_BANK = 27;
        public const int Laenge_AUFTRAGGEBER_BLZ = 8;

        /// <summary>
        /// Matches the three-character Waehrung column; Pruefen normalises the currency through
        /// Helper.LaengePruefungWaehrung rather than through this constant.
        /// </summary>
        public const int Laenge_Waehrung = 3;
        public const int Laenge_Verwendungszweck = 27;

        /// <summary>
        /// Static, so one value is shared by every instance and every caller in the process;
        /// nothing in this class sets or reads it.
        /// </summary>
        public static bool GBoo_ÜberweisungenDatenbank_geprueft = false;

        /// <summary>
        /// Static switch shared process-wide; it is not read by any method in this class.
        /// </summary>
        public static bool GBoo_HBCI_Monitor_anzeigen = false;

        /// <summary>
        /// Static amount threshold shared by all callers, starting at 100; no method in this class
        /// compares BETRAG against it.
        /// </summary>
        public static double GDou_BetragSicherheitsabfrageBanking = 100;

        #region "Variablen"
        /// <summary>
        /// Die eindeutige Nummer der Überweisung
        /// </summary>
        public int NR { get; set; }

        /// <summary>
        /// Shortened to 27 characters by Pruefen before every insert or update.
        /// </summary>
        public string AUFTRAGGEBER_BANK { get; set; }

        public string AUFTRAGGEBER_BLZ { get; set; }

        /// <summary>
        /// Non-nullable in memory although the column allows NULL, so what a NULL column becomes
        /// here depends on FIMANDatenbank.DatetimeMyDataReader.
        /// </summary>
        public DateTime TERMIN_DATUM { get; set; }

        /// <summary>
        /// Bound as a DateTime parameter on every insert and update, even for single transfers, so
        /// it is written as well when no end date is meant.
        /// </summary>
        public DateTime TERMIN_DATUM_ENDE { get; set; }

        /// <summary>
        /// Limited to 27 characters by Pruefen.
        /// </summary>
        public string EMPFAENGER_NAME { get; set; }

        /// <summary>
        /// Limited to 34 characters by Pruefen, the same length as an IBAN.
        /// </summary>
        public string EMPFAENGER_KONTO { get; set; }

        /// <summary>
        /// Limited to 8 characters by Pruefen.
        /// </summary>
        public string EMPFAENGER_BLZ { get; set; }

        public string EMPFAENGER_BANK { get; set; }


        /// <summary>
        /// Stored in the column IBAN, not in a column carrying the EMPFAENGER prefix; the readers
        /// map it back from IBAN.
        /// </summary>
        public string EMPFAENGER_IBAN { get; set; }

        /// <summary>
        /// Stored in the column BIC and limited to Laenge_BIC characters.
        /// </summary>
        public string EMPFAENGER_BIC { get; set; }


        /// <summary>
        /// Held in currency units in memory; the database value is BETRAG times
        /// Helper.WaehrungsFaktor(WAEHRUNG). If the factor were 2, an amount of 12.5 would be
        /// written as 25 and read back as 25 / 2 = 12.5.
        /// </summary>
        public double BETRAG { get; set; }

        /// <summary>
        /// The four purpose lines are each limited to 27 characters by Pruefen.
        /// </summary>
        public string VERWENDUNGSZWECK1 { get; set; }

        public string VERWENDUNGSZWECK2 { get; set; }

        public string VERWENDUNGSZWECK3 { get; set; }

        public string VERWENDUNGSZWECK4 { get; set; }

        /// <summary>
        /// Limited to 27 characters by Pruefen.
        /// </summary>
        public string AUFTRAGGEBER_NAME { get; set; }

        /// <summary>
        /// Limited to 34 characters by Pruefen.
        /// </summary>
        public string AUFTRAGGEBER_KONTO { get; set; }

        /// <summary>
        /// Limited to Laenge_IBAN characters by Pruefen, written to AUFTRAGGEBER_IBAN.
        /// </summary>
        public string AUFTRAGGEBER_IBAN { get; set; }

        public string AUFTRAGGEBER_BIC { get; set; }

        /// <summary>
        /// 0=Einzelüberweisung, >0 Zeit in Tagen
        /// </summary>
        /// <returns></returns>

        public int ZEIT_RHYMTMUS { get; set; }
        /// <summary>
        /// 0=nein,1=ja
        /// </summary>
        /// <returns></returns>
        public int UEBERWEISUNG_DURCHGEFUEHRT { get; set; }
        /// <summary>
        /// Limited to 250 characters by Pruefen.
        /// </summary>
        public string BELEG { get; set; }

        /// <summary>
        /// Stored in the column KONTO_SOLL; Konto_Haben_Erstellung likewise goes to KONTO_HABEN.
        /// Both are limited to 15 characters.
        /// </summary>
        public string Konto_Soll_Erstellung { get; set; }

        public string Konto_Haben_Erstellung { get; set; }

        /// <summary>
        /// The two …_Ausgleich accounts keep their own column names and are also limited to 15
        /// characters.
        /// </summary>
        public string Konto_Soll_Ausgleich { get; set; }

        public string Konto_Haben_Ausgleich { get; set; }
        /// <summary>
        /// Wenn diese ÜW überwiesen wird soll sie gebucht werden. 0=nein 1=ja
        /// </summary>
        /// <returns></returns>
        public bool BUCHEN { get; set; }

        /// <summary>
        /// Free text limited to 250 characters by Pruefen.
        /// </summary>
        public string BANKMETHODE { get; set; }
        /// <summary>
        /// Read before BETRAG in both readers, because the amount is divided by this currency's
        /// factor; Pruefen normalises it before saving.
        /// </summary>
        public string WAEHRUNG { get; set; }

        /// <summary>
        /// The execution flags are stored as integers through Helper.CInt and turned back into
        /// booleans with Convert.ToBoolean, so any non-zero value in the column reads as true.
        /// </summary>
        public bool AUSFUEHREN_HBCI { get; set; }
        public bool AUSFUEHREN_DTA { get; set; }
        public bool AUSFUEHREN_PIN { get; set; }

        /// <summary>
        /// Persisted in the column AUSFUEHREN_Auslandsueberweisung, not in a column named SEPA.
        /// </summary>
        public bool AUSFUEHREN_SEPA { get; set; }
        /// <summary>
        /// Stored in the column Zielland and limited to Laenge_Zielland characters.
        /// </summary>
        public string EMPFAENGER_Zielland { get; set; }
        //Stammdaten

        public int Adresse_Schluessel { get; set; }
        /// <summary>
        /// Plain integer keys written and read unchanged; Kostenart, Ausgabeart and Objekt get no
        /// range check here.
        /// </summary>
        public int Kostenart { get; set; }
        public int Ausgabeart { get; set; }
        public int Objekt { get; set; }

        /// <summary>
        /// Kept as a boolean in memory but bound with DbType.Int32 and read back through
        /// IntMyDataReader with Convert.ToBoolean.
        /// </summary>
        public bool NurBuchungsjahr { get; set; }

        /// <summary>
        /// Written and read as a plain integer with no range check in this class.
        /// </summary>
        public int Jo_ID { get; set; }

        /// <summary>
        /// Bound as DbType.Boolean when writing but read through IntMyDataReader, so the column
        /// value must convert to an integer that Convert.ToBoolean turns into a flag.
        /// </summary>
        public bool Steuerrelevanz { get; set; }
        public string SteuerrelevanzKategorie { get; set; }
        #endregion

        #region "ÄndernFunktion"

        /// <summary>
        /// Updates the row in the single-transfer table whose NR equals this instance's NR; returns
        /// false without touching the database when NR is not positive.
        /// </summary>
        public bool EinzelAendern(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            return Change(LSQLServer, "[Ueberweisung]", LMandant);
        }
         
        /// <summary>
        /// Same update against the standing-transfer table.
        /// </summary>
        public bool DauerAendern(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            return Change(LSQLServer, "[DauerUeberweisung]", LMandant);
        }

        /// <summary>
        /// Binds every property as a parameter and runs the given UPDATE on the connection passed
        /// in; returns true once ExecuteNonQuery has finished, whether or not a row matched.
        /// </summary>
        private bool Change(string LStr_SQL, DbConnection con, string LStr_Tabelle, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool booRueckmeldung = false;
            // The using block disposes the connection when the method ends, so the caller must not
            // reuse con afterwards.
            using (con)
            {
                // The command comes from FIMANDatenbank.Command so it matches the provider chosen
                // by LSQLServer.
                DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
                cmd.CommandText = LStr_SQL;
                cmd.Connection = con;
                //Datenbankhelper
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@AUFTRAGGEBER_BANK", DbType.String, LSQLServer, AUFTRAGGEBER_BANK));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@AUFTRAGGEBER_BLZ", DbType.String, LSQLServer, AUFTRAGGEBER_BLZ));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@TERMIN_DATUM", DbType.DateTime, LSQLServer, TERMIN_DATUM));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@TERMIN_DATUM_ENDE", DbType.DateTime, LSQLServer, TERMIN_DATUM_ENDE));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@EMPFAENGER_NAME", DbType.String, LSQLServer, EMPFAENGER_NAME));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@EMPFAENGER_KONTO", DbType.String, LSQLServer, EMPFAENGER_KONTO));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@EMPFAENGER_BLZ", DbType.String, LSQLServer, EMPFAENGER_BLZ));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@EMPFAENGER_BANK", DbType.String, LSQLServer, EMPFAENGER_BANK));
                
                // Scales the amount with the currency factor, using WAEHRUNG as already normalised
                // by Pruefen in the calling Change overload.
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@BETRAG", DbType.Double, LSQLServer, BETRAG * Helper.WaehrungsFaktor(WAEHRUNG)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Waehrung", DbType.String, LSQLServer, WAEHRUNG));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Adresse_Schluessel", DbType.Int32, LSQLServer, Adresse_Schluessel));

                cmd.Parameters.Add(FIMANDatenbank.Parameter("@VERWENDUNGSZWECK1", DbType.String, LSQLServer, VERWENDUNGSZWECK1));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@VERWENDUNGSZWECK2", DbType.String, LSQLServer, VERWENDUNGSZWECK2));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@VERWENDUNGSZWECK3", DbType.String, LSQLServer, VERWENDUNGSZWECK3));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@VERWENDUNGSZWECK4", DbType.String, LSQLServer, VERWENDUNGSZWECK4));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@AUFTRAGGEBER_NAME", DbType.String, LSQLServer, AUFTRAGGEBER_NAME));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@AUFTRAGGEBER_KONTO", DbType.String, LSQLServer, AUFTRAGGEBER_KONTO));

                // Interval and executed-state are bound as their stored integers without
                // conversion.
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@ZEIT_RHYMTMUS", DbType.Int32, LSQLServer, ZEIT_RHYMTMUS));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@UEBERWEISUNG_DURCHGEFUEHRT", DbType.Int32, LSQLServer, UEBERWEISUNG_DURCHGEFUEHRT));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@BELEG", DbType.String, LSQLServer, BELEG));

                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Konto_Soll_Erstellung", DbType.String, LSQLServer, Konto_Soll_Erstellung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Konto_Haben_Erstellung", DbType.String, LSQLServer, Konto_Haben_Erstellung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Konto_Soll_Ausgleich", DbType.String, LSQLServer, Konto_Soll_Ausgleich));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Konto_Haben_Ausgleich", DbType.String, LSQLServer, Konto_Haben_Ausgleich));
                // The boolean is turned into an integer because the column is an int.
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@BUCHEN", DbType.Int32, LSQLServer, Helper.CInt(BUCHEN)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Jo_ID", DbType.Int32, LSQLServer, Jo_ID));

                cmd.Parameters.Add(FIMANDatenbank.Parameter("@BANKMETHODE", DbType.String, LSQLServer, BANKMETHODE));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@AUSFUEHREN_HBCI", DbType.Int32, LSQLServer, Helper.CInt(AUSFUEHREN_HBCI)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@AUSFUEHREN_DTA", DbType.Int32, LSQLServer, Helper.CInt(AUSFUEHREN_DTA)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@AUSFUEHREN_PIN", DbType.Int32, LSQLServer, Helper.CInt(AUSFUEHREN_PIN)));
                // AUSFUEHREN_SEPA feeds the parameter for the AUSFUEHREN_Auslandsueberweisung
                // column.
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@AUSFUEHREN_Auslandsueberweisung", DbType.Int32, LSQLServer, Helper.CInt(AUSFUEHREN_SEPA)));
                // Recipient IBAN, BIC and country feed the IBAN, BIC and Zielland columns.
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@IBAN", DbType.String, LSQLServer, EMPFAENGER_IBAN));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@BIC", DbType.String, LSQLServer, EMPFAENGER_BIC));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Zielland", DbType.String, LSQLServer, EMPFAENGER_Zielland));

                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Kostenart", DbType.Int32, LSQLServer, Kostenart));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Ausgabeart", DbType.Int32, LSQLServer, Ausgabeart));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Objekt", DbType.Int32, LSQLServer, Objekt));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@NurBuchungsjahr", DbType.Int32, LSQLServer, NurBuchungsjahr));

                cmd.Parameters.Add(FIMANDatenbank.Parameter("@AUFTRAGGEBER_IBAN", DbType.String, LSQLServer, AUFTRAGGEBER_IBAN));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@AUFTRAGGEBER_BIC", DbType.String, LSQLServer, AUFTRAGGEBER_BIC));

                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Steuerrelevanz", DbType.Boolean, LSQLServer, Steuerrelevanz));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@SteuerrelevanzKategorie", DbType.String, LSQLServer, SteuerrelevanzKategorie));

                // NR is used only by the WHERE clause, selecting the single row to overwrite.
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@NR", DbType.Int32, LSQLServer, NR));


                // Passed to conClose so the connection is closed only if conOpen reports having
                // opened it.
                bool booÖffnen = false;
                try
                {
                    // Applies the timeout configured for the client (Mandant) to the command
                    // before it runs.
                    FIMANDatenbank.GetTimeout(cmd, LMandant);
                    // Verbindung öffnen
                    booÖffnen = FIMANDatenbank.conOpen(con);
                    // The result is true only if the statement runs without an exception; the
                    // count of changed rows is not checked.
                    cmd.ExecuteNonQuery(); 
                    booRueckmeldung = true;


                }
                catch (Exception ex)
                {
                    // The false assignment never reaches a caller, since the exception is rethrown
                    // after being logged.
                    booRueckmeldung = false;
                    FIMANLogging.WriteErrorLog("ERROR", "FIMANUeberweisung_Change", ex);
                    throw;
                }
                finally
                {
                    //---------------------------------------------
                    // Verbindung schliessen
                    FIMANDatenbank.conClose(booÖffnen, con);
                }
            }
            // Reached only on success, so callers see either true or an exception.
            return booRueckmeldung;
        }

        /// <summary>
        /// Builds the UPDATE for the given table, lets Pruefen shorten the fields, then runs it
        /// only for an existing key. Example: NR = 0 on a fresh object gives false with no database
        /// call.
        /// </summary>
        private bool Change(SQLDatenbank LSQLServer, string LStr_Tabelle, FIMANMandant LMandant)
        {
            // The table name is concatenated into the SQL, so it must come from the fixed names
            // passed by the public wrappers.
            string SQL = " Update " + LStr_Tabelle + " set ";
            SQL += "AUFTRAGGEBER_BANK              = @AUFTRAGGEBER_BANK ,";
            SQL += "AUFTRAGGEBER_BLZ               = @AUFTRAGGEBER_BLZ ,";
            SQL += "TERMIN_DATUM                   = @TERMIN_DATUM ,";
            SQL += "TERMIN_DATUM_ENDE              = @TERMIN_DATUM_ENDE ,";
            SQL += "EMPFAENGER_NAME                = @EMPFAENGER_NAME ,";
            SQL += "EMPFAENGER_KONTO               = @EMPFAENGER_KONTO ,";
            SQL += "EMPFAENGER_BLZ                 = @EMPFAENGER_BLZ ,";
            SQL += "EMPFAENGER_BANK                = @EMPFAENGER_BANK ,";
            SQL += "BETRAG                         = @BETRAG ,";
            SQL += "Waehrung                       = @Waehrung ,";
            SQL += "Adresse_Schluessel             = @Adresse_Schluessel ,";
            SQL += "VERWENDUNGSZWECK1              = @VERWENDUNGSZWECK1 ,";
            SQL += "VERWENDUNGSZWECK2              = @VERWENDUNGSZWECK2 ,";
            SQL += "VERWENDUNGSZWECK3              = @VERWENDUNGSZWECK3 ,";
            SQL += "VERWENDUNGSZWECK4              = @VERWENDUNGSZWECK4 ,";
            SQL += "AUFTRAGGEBER_NAME              = @AUFTRAGGEBER_NAME ,";
            SQL += "AUFTRAGGEBER_KONTO             = @AUFTRAGGEBER_KONTO ,";
            SQL += "ZEIT_RHYMTMUS                  = @ZEIT_RHYMTMUS ,";
            SQL += "UEBERWEISUNG_DURCHGEFUEHRT     = @UEBERWEISUNG_DURCHGEFUEHRT ,";
            SQL += "BELEG                          = @BELEG ,";
            // The Erstellung properties land in the KONTO_SOLL and KONTO_HABEN columns.
            SQL += "KONTO_SOLL                     = @KONTO_SOLL_Erstellung ,";
            SQL += "KONTO_HABEN                    = @KONTO_HABEN_Erstellung ,";
            SQL += "Konto_Soll_Ausgleich           = @Konto_Soll_Ausgleich,";
            SQL += "Konto_Haben_Ausgleich          = @Konto_Haben_Ausgleich,";
            SQL += "BUCHEN                         = @BUCHEN ,";
            SQL += "Jo_ID                          = @Jo_ID ,";
            SQL += "BANKMETHODE                    = @BANKMETHODE ,";
           
            SQL += "AUSFUEHREN_HBCI                = @AUSFUEHREN_HBCI ,";
            SQL += "AUSFUEHREN_DTA                 = @AUSFUEHREN_DTA ,";
            SQL += "AUSFUEHREN_PIN                 = @AUSFUEHREN_PIN ,";
            SQL += "AUSFUEHREN_Auslandsueberweisung= @AUSFUEHREN_Auslandsueberweisung ,";
            SQL += "IBAN                           = @IBAN ,";
            SQL += "BIC                            = @BIC ,";
            SQL += "Zielland                       = @Zielland ,";
            SQL += "Kostenart                      = @Kostenart ,";
            SQL += "Ausgabeart                     = @Ausgabeart ,";
            SQL += "Objekt                         = @Objekt ,";
            SQL += "NurBuchungsjahr                = @NurBuchungsjahr ,";
            SQL += "AUFTRAGGEBER_IBAN              = @AUFTRAGGEBER_IBAN ,";
            SQL += "AUFTRAGGEBER_BIC               = @AUFTRAGGEBER_BIC ,";
            SQL += "Steuerrelevanz                 = @Steuerrelevanz ,";
            // The last assignment has no trailing comma, so any column added later must put a
            // comma before this line.
            SQL += "SteuerrelevanzKategorie        = @SteuerrelevanzKategorie ";
            // Restricts the update to the row with this instance's key.
            SQL += "WHERE NR                       = @NR ";

            bool booRueckmeldung = false;

            //Feldlängen prüfen
            Pruefen(LSQLServer);


            // Skips the database for objects without a key, such as ones never inserted or read.
            if (NR > 0)
            {
                // A new connection is made here and handed over; the inner Change disposes it.
                DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                booRueckmeldung = Change(SQL, con, LStr_Tabelle, LMandant, LSQLServer);
            }

            // False when NR was not positive, otherwise true from the inner Change, which rethrows
            // on failure.
            return booRueckmeldung;
        }
        #endregion

        #region "Hinzufügen"
        /// <summary>
        /// Diese Funktion fügt eine Überweisung hinzu, wird diese erfolgreich hinzugefügt gibt die Funktion den Schlüssel zurück.
        /// Im Fehlerfall wird 0 zurückgegeben.
        /// </summary>
        /// <returns></returns>
        public int EinzelHinzufuegen(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            // Inserts into the single-transfer table; on success NR holds the new key and is also
            // returned.
            return Add(LSQLServer, "[Ueberweisung]", LMandant);
        }

        /// <summary>
        /// Same insert into the standing-transfer table.
        /// </summary>
        public int DauerHinzufuegen(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            return Add(LSQLServer, "[DauerUeberweisung]", LMandant);
        }

        /// <summary>
        /// Binds the properties and runs the INSERT, getting the new key in a way that depends on
        /// the database format; the key goes both into NR and into the return value.
        /// </summary>
        private int Add(string LStr_SQL, DbConnection con, string LStr_Tabelle, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            int intRueckmeldung = 0;
            // Disposes the connection at the end, just like the Change overload does.
            using (con)
            {

                DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
                cmd.CommandText = LStr_SQL;
                cmd.Connection = con;
                //Datenbankhelper
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@AUFTRAGGEBER_BANK", DbType.String, LSQLServer, AUFTRAGGEBER_BANK));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@AUFTRAGGEBER_BLZ", DbType.String, LSQLServer, AUFTRAGGEBER_BLZ));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@TERMIN_DATUM", DbType.DateTime, LSQLServer, TERMIN_DATUM));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@TERMIN_DATUM_ENDE", DbType.DateTime, LSQLServer, TERMIN_DATUM_ENDE));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@EMPFAENGER_NAME", DbType.String, LSQLServer, EMPFAENGER_NAME));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@EMPFAENGER_KONTO", DbType.String, LSQLServer, EMPFAENGER_KONTO));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@EMPFAENGER_BLZ", DbType.String, LSQLServer, EMPFAENGER_BLZ));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@EMPFAENGER_BANK", DbType.String, LSQLServer, EMPFAENGER_BANK));
               
                // Stores the amount times the currency factor, mirrored by the division in
                // Auslesen.
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@BETRAG", DbType.Double, LSQLServer, BETRAG * Helper.WaehrungsFaktor(WAEHRUNG)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Waehrung", DbType.String, LSQLServer, WAEHRUNG));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Adresse_Schluessel", DbType.Int32, LSQLServer, Adresse_Schluessel));

                cmd.Parameters.Add(FIMANDatenbank.Parameter("@VERWENDUNGSZWECK1", DbType.String, LSQLServer, VERWENDUNGSZWECK1));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@VERWENDUNGSZWECK2", DbType.String, LSQLServer, VERWENDUNGSZWECK2));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@VERWENDUNGSZWECK3", DbType.String, LSQLServer, VERWENDUNGSZWECK3));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@VERWENDUNGSZWECK4", DbType.String, LSQLServer, VERWENDUNGSZWECK4));

                cmd.Parameters.Add(FIMANDatenbank.Parameter("@AUFTRAGGEBER_NAME", DbType.String, LSQLServer, AUFTRAGGEBER_NAME));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@AUFTRAGGEBER_KONTO", DbType.String, LSQLServer, AUFTRAGGEBER_KONTO));

                cmd.Parameters.Add(FIMANDatenbank.Parameter("@ZEIT_RHYMTMUS", DbType.Int32, LSQLServer, ZEIT_RHYMTMUS));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@UEBERWEISUNG_DURCHGEFUEHRT", DbType.Int32, LSQLServer, UEBERWEISUNG_DURCHGEFUEHRT));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@BELEG", DbType.String, LSQLServer, BELEG));

                // These names match the placeholders written into the INSERT text by the other Add
                // overload.
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@KONTO_SOLL_Erstellung", DbType.String, LSQLServer, Konto_Soll_Erstellung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@KONTO_HABEN_Erstellung", DbType.String, LSQLServer, Konto_Haben_Erstellung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@KONTO_SOLL_Ausgleich", DbType.String, LSQLServer, Konto_Soll_Ausgleich));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@KONTO_HABEN_Ausgleich", DbType.String, LSQLServer, Konto_Haben_Ausgleich));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@BUCHEN", DbType.Int32, LSQLServer, Helper.CInt(BUCHEN)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Jo_ID", DbType.Int32, LSQLServer, Jo_ID));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@BANKMETHODE", DbType.String, LSQLServer, BANKMETHODE));
              
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@AUSFUEHREN_HBCI", DbType.Int32, LSQLServer, Helper.CInt(AUSFUEHREN_HBCI)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@AUSFUEHREN_DTA", DbType.Int32, LSQLServer, Helper.CInt(AUSFUEHREN_DTA)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@AUSFUEHREN_PIN", DbType.Int32, LSQLServer, Helper.CInt(AUSFUEHREN_PIN)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@AUSFUEHREN_Auslandsueberweisung", DbType.Int32, LSQLServer, Helper.CInt(AUSFUEHREN_SEPA)));
                // The INSERT refers to @EMPFAENGER_IBAN and @EMPFAENGER_BIC here, while the UPDATE
                // uses @IBAN and @BIC for the same properties.
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@EMPFAENGER_IBAN", DbType.String, LSQLServer, EMPFAENGER_IBAN));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@EMPFAENGER_BIC", DbType.String, LSQLServer, EMPFAENGER_BIC));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Zielland", DbType.String, LSQLServer, EMPFAENGER_Zielland));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Kostenart", DbType.Int32, LSQLServer, Kostenart));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Ausgabeart", DbType.Int32, LSQLServer, Ausgabeart));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Objekt", DbType.Int32, LSQLServer, Objekt));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@NurBuchungsjahr", DbType.Int32, LSQLServer, NurBuchungsjahr));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@AUFTRAGGEBER_IBAN", DbType.String, LSQLServer, AUFTRAGGEBER_IBAN));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@AUFTRAGGEBER_BIC", DbType.String, LSQLServer, AUFTRAGGEBER_BIC));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Steuerrelevanz", DbType.Boolean, LSQLServer, Steuerrelevanz));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@SteuerrelevanzKategorie", DbType.String, LSQLServer, SteuerrelevanzKategorie));

                

                // Tells conClose whether this method opened the connection.
                bool booÖffnen = false;
                try
                {
                    // Applies the client's timeout before execution.
                    FIMANDatenbank.GetTimeout(cmd, LMandant);
                    // Verbindung öffnen
                    booÖffnen = FIMANDatenbank.conOpen(con);

                    // Only the three listed formats run the INSERT; for any other format no
                    // statement is executed, NR stays as it was and 0 is returned.
                    switch (LSQLServer.SQLDatenbankFormat)
                    {
                        case DatenbankFormat.SQLServer:
                        case DatenbankFormat.SQLExpress:

                            // The command text ends in SELECT SCOPE_IDENTITY(), so one
                            // ExecuteScalar both inserts and returns the identity generated in
                            // this scope.
                            NR = Convert.ToInt32(cmd.ExecuteScalar());
                            intRueckmeldung = NR;
                            break;

                        // This format gets no identity query appended, so the key is fetched in a
                        // second statement.
                        case DatenbankFormat.SQLCompact_5:

                            // Runs the plain INSERT first; the identity is read afterwards.
                            cmd.ExecuteNonQuery();
                            //Holen der letzten Eintragsnummer
                            string SQL = " SELECT @@IDENTITY AS ID;";
                            // The second command uses the same still-open connection, because
                            // @@IDENTITY reports the last identity produced on that connection.
                            DbCommand MAXID = FIMANDatenbank.Command(LSQLServer);
                            MAXID.CommandText = SQL;
                            MAXID.Connection = con;
                            // Convert.ToInt32 turns the scalar result, such as a decimal, into the
                            // int key.
                            object Ergebnis = MAXID.ExecuteScalar();
                            NR = Convert.ToInt32(Ergebnis);
                            intRueckmeldung = NR;
                            break;
                    }

                }
                catch (Exception ex)
                {
                    // Overwritten only for form, since the exception is rethrown after being
                    // logged.
                    intRueckmeldung = 0;
                    FIMANLogging.WriteErrorLog("ERROR", "FIMANUeberweisung_Add", ex);
                    throw;
                }
                finally
                {
                    //---------------------------------------------
                    // Verbindung schliessen
                    FIMANDatenbank.conClose(booÖffnen, con);
                }
            }
            // The new key on success; 0 only when the database format matched neither case.
            return intRueckmeldung;
        }

        /// <summary>
        /// Assembles the column list and the matching parameter list in the same order, adds the
        /// identity query for server formats, lets Pruefen shorten the fields, then runs the
        /// insert. NR is not part of the column list, so the database assigns it.
        /// </summary>
        private int Add(SQLDatenbank LSQLServer, string LStr_Tabelle, FIMANMandant LMandant)
        {
            // The table name is concatenated, so only the fixed names from the public wrappers
            // should reach this point.
            string SQL = " INSERT INTO " + LStr_Tabelle + " (";
            SQL += "AUFTRAGGEBER_BANK,";
            SQL += "AUFTRAGGEBER_BLZ,";
            SQL += "TERMIN_DATUM,";
            SQL += "TERMIN_DATUM_ENDE,";
            SQL += "EMPFAENGER_NAME,";
            SQL += "EMPFAENGER_KONTO,";
            SQL += "EMPFAENGER_BLZ,";
            SQL += "EMPFAENGER_BANK,";
            SQL += "BETRAG,";
            SQL += "Waehrung,";
            SQL += "Adresse_Schluessel,";
            SQL += "VERWENDUNGSZWECK1,";
            SQL += "VERWENDUNGSZWECK2,";
            SQL += "VERWENDUNGSZWECK3,";
            SQL += "VERWENDUNGSZWECK4,";
            SQL += "AUFTRAGGEBER_NAME,";
            SQL += "AUFTRAGGEBER_KONTO,";
            SQL += "ZEIT_RHYMTMUS,";
            SQL += "UEBERWEISUNG_DURCHGEFUEHRT,";
            SQL += "BELEG,"; 
            SQL += "KONTO_SOLL,";            
            SQL += "KONTO_HABEN,";
            SQL += "Konto_Soll_Ausgleich,";
            SQL += "Konto_Haben_Ausgleich,";
            SQL += "BUCHEN,";
            SQL += "Jo_ID,";
            SQL += "BANKMETHODE,";

            SQL += "AUSFUEHREN_HBCI,";
            SQL += "AUSFUEHREN_DTA,";
            SQL += "AUSFUEHREN_PIN,";
            SQL += "AUSFUEHREN_Auslandsueberweisung,";
            SQL += "IBAN,";
            SQL += "BIC,";
            SQL += "Zielland,";
            SQL += "Kostenart,";
            SQL += "Ausgabeart,";
            SQL += "Objekt,";
            SQL += "NurBuchungsjahr,";
            SQL += "AUFTRAGGEBER_IBAN,";
            SQL += "AUFTRAGGEBER_BIC,";
            SQL += "Steuerrelevanz,";
            SQL += "SteuerrelevanzKategorie)";

            // Each placeholder must stay in the same position as its column above; a shifted entry
            // would store a value in the wrong column.
            SQL += "Values (@AUFTRAGGEBER_BANK";
            SQL += ",@AUFTRAGGEBER_BLZ";
            SQL += ",@TERMIN_DATUM";
            SQL += ",@TERMIN_DATUM_ENDE";
            SQL += ",@EMPFAENGER_NAME";
            SQL += ",@EMPFAENGER_KONTO";
            SQL += ",@EMPFAENGER_BLZ";
            SQL += ",@EMPFAENGER_BANK";            
            SQL += ",@BETRAG";
            SQL += ",@Waehrung";
            SQL += ",@Adresse_Schluessel";
            SQL += ",@VERWENDUNGSZWECK1";
            SQL += ",@VERWENDUNGSZWECK2";
            SQL += ",@VERWENDUNGSZWECK3";
            SQL += ",@VERWENDUNGSZWECK4";
            SQL += ",@AUFTRAGGEBER_NAME";
            SQL += ",@AUFTRAGGEBER_KONTO";
            SQL += ",@ZEIT_RHYMTMUS";
            SQL += ",@UEBERWEISUNG_DURCHGEFUEHRT";
            SQL += ",@BELEG";
            SQL += ",@KONTO_SOLL_Erstellung";
            SQL += ",@KONTO_HABEN_Erstellung";
            SQL += ",@KONTO_SOLL_Ausgleich";
            SQL += ",@KONTO_HABEN_Ausgleich";
            SQL += ",@BUCHEN";
            SQL += ",@Jo_ID";
            SQL += ",@BANKMETHODE";
           
            SQL += ",@AUSFUEHREN_HBCI";
            SQL += ",@AUSFUEHREN_DTA";
            SQL += ",@AUSFUEHREN_PIN";
            SQL += ",@AUSFUEHREN_Auslandsueberweisung";
            SQL += ",@EMPFAENGER_IBAN";
            SQL += ",@EMPFAENGER_BIC";
            SQL += ",@Zielland";
            SQL += ",@Kostenart";
            SQL += ",@Ausgabeart";
            SQL += ",@Objekt";
            SQL += ",@NurBuchungsjahr";
            SQL += ",@AUFTRAGGEBER_IBAN";
            SQL += ",@AUFTRAGGEBER_BIC";
            SQL += ",@Steuerrelevanz";
            SQL += ",@SteuerrelevanzKategorie)";

            // SQLServer and SQLExpress append the identity query; other formats leave the SQL as a
            // plain INSERT.
            switch (LSQLServer.SQLDatenbankFormat)
            {
                case DatenbankFormat.SQLServer:
                case DatenbankFormat.SQLExpress:

                    // Lets the inner Add read the new key with a single ExecuteScalar call.
                    SQL += " SELECT SCOPE_IDENTITY();";
                    break;
            }

            //Feldlängen prüfen
            Pruefen(LSQLServer);

            // The connection is made here and disposed by the inner Add.
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            return Add(SQL, con, LStr_Tabelle, LMandant, LSQLServer);
        }
        #endregion

        #region "Lesen"

        /// <summary>
        /// Loads the single transfer with key SuchID into this instance; true if a row was found.
        /// </summary>
        public bool EinzelLesen(int SuchID, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            return Read(SuchID, LSQLServer, "[Ueberweisung]", LMandant);
        }

        /// <summary>
        /// Loads from the standing-transfer table into this instance.
        /// </summary>
        public bool DauerLesen(int SuchID, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            return Read(SuchID, LSQLServer, "[DauerUeberweisung]", LMandant);
        }

        /// <summary>
        /// Runs a keyed SELECT and copies the row into this object through the instance Auslesen.
        /// When no row matches it returns false and leaves the properties as they were.
        /// </summary>
        private bool Read(int SuchID, SQLDatenbank LSQLServer, string LStr_Tabelle, FIMANMandant LMandant)
        {
            //Rückmeldung des Unterprogramms
            bool booRueckmeldung = false;

            string SQL = "";
            // NR is the key, so at most one row is expected; the ORDER BY only decides which row
            // would be copied last if several matched.
            SQL = "Select * from " + LStr_Tabelle + " WHERE NR=@nr order by AUFTRAGGEBER_BANK ASC";

            // The command and connection are created here and released in the finally block.
            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            cmd.Connection = con;

            bool booÖffnen = false;
            try
            {
                FIMANDatenbank.GetTimeout(cmd, LMandant);

                // SQL-COmmando generieren
                cmd.CommandText = SQL;
                // Binds the key looked for; the rows returned depend on it alone.
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Nr", DbType.Int32, LSQLServer, SuchID));
                // Verbindung öffnen
                booÖffnen = FIMANDatenbank.conOpen(con);

                //Auslesen
                booRueckmeldung = Auslesen(booRueckmeldung, cmd);
            }
            catch (Exception ex)
            {
                // Set before rethrowing, so callers never receive this false.
                booRueckmeldung = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANUeberweisung_Read", ex);
                throw;
            }
            finally
            {
                //---------------------------------------------
                // Verbindung schliessen
                FIMANDatenbank.conClose(booÖffnen, con);
            }
            // True only if the reader produced at least one row.
            return booRueckmeldung;
        }
        #endregion

        #region "Liste" 
        /// <summary>
        /// Returns all single transfers sorted by the given column list.
        /// </summary>
        public static List<FIMANUeberweisung> EinzelListe(SQLDatenbank LSQLServer, FIMANMandant LMandant,string LStr_Sortierung)
        {
            return Liste(LSQLServer, "[Ueberweisung]", LMandant, LStr_Sortierung);
        }

        /// <summary>
        /// Returns all standing transfers sorted the same way.
        /// </summary>
        public static List<FIMANUeberweisung> DauerListe(SQLDatenbank LSQLServer, FIMANMandant LMandant, string LStr_Sortierung)
        {
            return Liste(LSQLServer, "[DauerUeberweisung]", LMandant, LStr_Sortierung);
        }
        /// <summary>
        /// Selects every row of the table, sorted by the checked sort text, and builds one new
        /// object per row through the static Auslesen.
        /// </summary>
        private static List<FIMANUeberweisung> Liste(SQLDatenbank LSQLServer, string LStr_Tabelle, FIMANMandant LMandant,string LStr_Sortierung)
        {

            // Starts empty and is replaced by the reader's list, so an empty table yields an empty
            // list, not null.
            List<FIMANUeberweisung> L_List = new List<FIMANUeberweisung>();
            try
            {

                string SQL = "";
                // The sort text is concatenated into the SQL only after SortierungPruefen; " ASC"
                // is always appended. Example: "KONTO_SOLL, BETRAG" gives "order by KONTO_SOLL,
                // BETRAG ASC".
                SQL = "Select * from " + LStr_Tabelle + " order by " + SortierungPruefen(LStr_Sortierung) + " ASC";

                DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
                DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                cmd.Connection = con;

                bool booÖffnen = false;
                try
                {
                    FIMANDatenbank.GetTimeout(cmd, LMandant);

                    // SQL-COmmando generieren
                    cmd.CommandText = SQL;
                    // Verbindung öffnen
                    booÖffnen = FIMANDatenbank.conOpen(con);

                    // Replaces the empty list with the objects read; any row whose NR is not
                    // positive is left out.
                    L_List = Auslesen(cmd);
                }
                catch (Exception ex)
                {
                    // The inner handler logs and rethrows, and the outer handler then logs the
                    // same exception a second time under another label.
                    FIMANLogging.WriteErrorLog("ERROR", "FIMANUeberweisung_Liste", ex);
                    throw;
                }
                finally
                {
                    //---------------------------------------------
                    // Verbindung schliessen
                    FIMANDatenbank.conClose(booÖffnen, con);
                }

            }
            catch (Exception ex1)
            {
                // The outer handler also catches failures from building the command or getting the
                // connection, which happen before the inner try.
                FIMANLogging.WriteErrorLog("ERROR", "FIMANUeberweisung:Liste", ex1);
                throw;
            }

            // Returned only when no exception occurred.
            return L_List;
        }
        #endregion
        #region "Löschen"

        /// <summary>
        /// Deletes the single transfer whose key is this instance's NR.
        /// </summary>
        public bool EinzelLoeschen(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            return Delete(LSQLServer, "[Ueberweisung]", LMandant);
        }

        /// <summary>
        /// Deletes from the standing-transfer table by NR.
        /// </summary>
        public bool DauerLoeschen(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            return Delete(LSQLServer, "[DauerUeberweisung]", LMandant);
        }

        /// <summary>
        /// Deletes the row with this instance's NR inside a transaction; returns true after commit
        /// even when no row matched, because the affected row count is not checked.
        /// </summary>
        private bool Delete(SQLDatenbank LSQLServer, string LStr_Tabelle, FIMANMandant LMandant)
        {
            bool booRueckmeldung = false;

            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            cmd.Connection = con;

            //Datenbankhelper
            cmd.Parameters.Add(FIMANDatenbank.Parameter("@NR",DbType.Int32, LSQLServer, NR));

            // Stays null if opening the connection or starting the transaction fails, which is why
            // the rollback below checks for null.
            DbTransaction tr = null;
            bool booÖffnen = false;
            try
            {
                FIMANDatenbank.GetTimeout(cmd, LMandant);

                // Verbindung öffnen
                booÖffnen = FIMANDatenbank.conOpen(con);

                // The transaction must be started after the connection is open and assigned to the
                // command before it executes.
                tr = con.BeginTransaction();
                cmd.Transaction = tr;

                // The table name is concatenated from the fixed names of the public wrappers; NR
                // is bound as a parameter.
                cmd.CommandText = "Delete from " + LStr_Tabelle + " WHERE NR= @NR";
                cmd.ExecuteNonQuery();

                // Commits before the connection is closed, so the delete is durable once this line
                // has finished.
                tr.Commit();
                //---------------------------------------------
                // Verbindung schliessen
                FIMANDatenbank.conClose(booÖffnen, con);
                // Set only after commit and close have both succeeded.
                booRueckmeldung = true;
            }
            catch (Exception ex)
            {
                // Undoes the delete if the failure happened after the transaction began.
                if (tr != null)
                {
                    tr.Rollback();
                }
                booRueckmeldung = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANUeberweisung:Delete", ex);
                throw;
            }

            // Always true here, since every failure path rethrows.
            return booRueckmeldung;
        }
        #endregion

        #region"Privates"

        /// <summary>
        /// Copies every row from the reader into this instance; with several rows the last one
        /// wins. Returns true once any row was read, otherwise the incoming flag, which callers
        /// pass as false.
        /// </summary>
        private bool Auslesen(bool booRueckmeldung, DbCommand cmd)
        {
            try
            {

                // Runs the SELECT; the reader depends on the connection that the caller opened and
                // later closes.
                DbDataReader L_DS = cmd.ExecuteReader();
                // Each loop pass overwrites all properties, so fields of an earlier row do not mix
                // with later ones.
                while (L_DS.Read())
                {

                    // Column names are passed as strings, so renaming a column in the table needs
                    // the same change here.
                    NR                          = FIMANDatenbank.IntMyDataReader(L_DS,  "NR");
                    AUFTRAGGEBER_BANK           = FIMANDatenbank.StringMyDataReader(L_DS, "AUFTRAGGEBER_BANK");
                    // Read early so the currency factor applied to BETRAG below uses this row's
                    // currency.
                    WAEHRUNG                    = FIMANDatenbank.StringMyDataReader(L_DS, "Waehrung");
                    Adresse_Schluessel          = FIMANDatenbank.IntMyDataReader(L_DS, "Adresse_Schluessel");
                    AUFTRAGGEBER_BLZ            = FIMANDatenbank.StringMyDataReader(L_DS, "AUFTRAGGEBER_BLZ");
                    TERMIN_DATUM                = FIMANDatenbank.DatetimeMyDataReader(L_DS, "TERMIN_DATUM");
                    TERMIN_DATUM_ENDE           = FIMANDatenbank.DatetimeMyDataReader(L_DS, "TERMIN_DATUM_ENDE");
                    EMPFAENGER_NAME             = FIMANDatenbank.StringMyDataReader(L_DS, "EMPFAENGER_NAME");
                    EMPFAENGER_KONTO            = FIMANDatenbank.StringMyDataReader(L_DS, "EMPFAENGER_KONTO");
                    EMPFAENGER_BLZ              = FIMANDatenbank.StringMyDataReader(L_DS, "EMPFAENGER_BLZ");
                    EMPFAENGER_BANK             = FIMANDatenbank.StringMyDataReader(L_DS, "EMPFAENGER_BANK");                      
                    // The raw value is the stored amount, scaled by the currency factor when it
                    // was saved.
                    BETRAG                      = FIMANDatenbank.DoubleMyDataReader(L_DS, "BETRAG");
                    // Undoes the multiplication from Add and Change. If the factor were 2, a
                    // stored 25 becomes 12.5.
                    BETRAG                      /= Helper.WaehrungsFaktor(WAEHRUNG);
                    VERWENDUNGSZWECK1           = FIMANDatenbank.StringMyDataReader(L_DS, "VERWENDUNGSZWECK1");
                    VERWENDUNGSZWECK2           = FIMANDatenbank.StringMyDataReader(L_DS, "VERWENDUNGSZWECK2");
                    VERWENDUNGSZWECK3           = FIMANDatenbank.StringMyDataReader(L_DS, "VERWENDUNGSZWECK3");
                    VERWENDUNGSZWECK4           = FIMANDatenbank.StringMyDataReader(L_DS, "VERWENDUNGSZWECK4");
                    AUFTRAGGEBER_NAME           = FIMANDatenbank.StringMyDataReader(L_DS, "AUFTRAGGEBER_NAME");
                    AUFTRAGGEBER_KONTO          = FIMANDatenbank.StringMyDataReader(L_DS, "AUFTRAGGEBER_KONTO");
                    ZEIT_RHYMTMUS               = FIMANDatenbank.IntMyDataReader(L_DS, "ZEIT_RHYMTMUS");
                    UEBERWEISUNG_DURCHGEFUEHRT  = FIMANDatenbank.IntMyDataReader(L_DS, "UEBERWEISUNG_DURCHGEFUEHRT");
                    BELEG                       = FIMANDatenbank.StringMyDataReader(L_DS, "BELEG");
                    Konto_Soll_Erstellung       = FIMANDatenbank.StringMyDataReader(L_DS, "KONTO_SOLL");
                    Konto_Haben_Erstellung      = FIMANDatenbank.StringMyDataReader(L_DS, "KONTO_HABEN");
                    Konto_Soll_Ausgleich        = FIMANDatenbank.StringMyDataReader(L_DS, "KONTO_SOLL_Ausgleich");
                    Konto_Haben_Ausgleich       = FIMANDatenbank.StringMyDataReader(L_DS, "KONTO_HABEN_Ausgleich");
                    // Non-zero integers become true, zero becomes false.
                    BUCHEN                      = Convert.ToBoolean(FIMANDatenbank.IntMyDataReader(L_DS, "BUCHEN"));
                    // IntMyDataReader already yields an int, so this conversion leaves the value
                    // unchanged.
                    Jo_ID                       = Convert.ToInt32(FIMANDatenbank.IntMyDataReader(L_DS, "Jo_ID"));
                    BANKMETHODE                 = FIMANDatenbank.StringMyDataReader(L_DS, "BANKMETHODE");                                         
                 
                    AUSFUEHREN_HBCI             = Convert.ToBoolean(FIMANDatenbank.IntMyDataReader(L_DS, "AUSFUEHREN_HBCI"));
                    AUSFUEHREN_DTA              = Convert.ToBoolean(FIMANDatenbank.IntMyDataReader(L_DS, "AUSFUEHREN_DTA"));
                    AUSFUEHREN_PIN              = Convert.ToBoolean(FIMANDatenbank.IntMyDataReader(L_DS, "AUSFUEHREN_PIN"));
                    // Maps the Auslandsueberweisung column back onto AUSFUEHREN_SEPA.
                    AUSFUEHREN_SEPA             = Convert.ToBoolean(FIMANDatenbank.IntMyDataReader(L_DS, "AUSFUEHREN_Auslandsueberweisung"));
                    // Recipient IBAN and BIC come from the plain IBAN and BIC columns.
                    EMPFAENGER_IBAN             = FIMANDatenbank.StringMyDataReader(L_DS, "IBAN");
                    EMPFAENGER_BIC              = FIMANDatenbank.StringMyDataReader(L_DS, "BIC");                    
                    EMPFAENGER_Zielland         = FIMANDatenbank.StringMyDataReader(L_DS, "Zielland");
                    Kostenart                   = FIMANDatenbank.IntMyDataReader(L_DS, "Kostenart");
                    Ausgabeart                  = FIMANDatenbank.IntMyDataReader(L_DS, "Ausgabeart");
                    Objekt                      = FIMANDatenbank.IntMyDataReader(L_DS, "Objekt"); 
                    NurBuchungsjahr             = Convert.ToBoolean(FIMANDatenbank.IntMyDataReader(L_DS, "NurBuchungsjahr"));
                    AUFTRAGGEBER_IBAN           = FIMANDatenbank.StringMyDataReader(L_DS, "AUFTRAGGEBER_IBAN");
                    AUFTRAGGEBER_BIC            = FIMANDatenbank.StringMyDataReader(L_DS, "AUFTRAGGEBER_BIC"); 
                    // Read as an integer and turned into a flag, though it is written with
                    // DbType.Boolean.
                    Steuerrelevanz              = Convert.ToBoolean(FIMANDatenbank.IntMyDataReader(L_DS, "Steuerrelevanz"));
                    SteuerrelevanzKategorie     = FIMANDatenbank.StringMyDataReader(L_DS, "SteuerrelevanzKategorie");

                    // Marks that at least one row was copied.
                    booRueckmeldung = true;
                }
            }
            catch (Exception ex)
            {
                booRueckmeldung = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANUeberweisung_Auslesen", ex);
                throw;
            }
            // The reader is not closed here; closing the connection in the caller ends it.
            return booRueckmeldung;
        }

        /// <summary>
        /// Builds a fresh object for each row, fills it the same way as the instance reader, and
        /// keeps only rows with a positive NR; closes the reader when done.
        /// </summary>
        static private List<FIMANUeberweisung> Auslesen(DbCommand cmd)
        {
            List<FIMANUeberweisung> L_List = new List<FIMANUeberweisung>();

            try
            {
                // Runs the command on the connection that the caller opened.
                DbDataReader L_DS = cmd.ExecuteReader();
                while (L_DS.Read())
                {
                    // A new object per row, so list entries share no state.
                    FIMANUeberweisung L_FIMANUeberweisung = new FIMANUeberweisung();

                    L_FIMANUeberweisung.NR                          = FIMANDatenbank.IntMyDataReader(L_DS, "NR");
                    // Currency is read before the amount so the division below uses this row's
                    // factor.
                    L_FIMANUeberweisung.WAEHRUNG                    = FIMANDatenbank.StringMyDataReader(L_DS, "Waehrung");
                    L_FIMANUeberweisung.Adresse_Schluessel          = FIMANDatenbank.IntMyDataReader(L_DS, "Adresse_Schluessel");
                    L_FIMANUeberweisung.AUFTRAGGEBER_BANK           = FIMANDatenbank.StringMyDataReader(L_DS, "AUFTRAGGEBER_BANK");
                    L_FIMANUeberweisung.AUFTRAGGEBER_BLZ            = FIMANDatenbank.StringMyDataReader(L_DS, "AUFTRAGGEBER_BLZ");
                    L_FIMANUeberweisung.TERMIN_DATUM                = FIMANDatenbank.DatetimeMyDataReader(L_DS, "TERMIN_DATUM");
                    L_FIMANUeberweisung.TERMIN_DATUM_ENDE           = FIMANDatenbank.DatetimeMyDataReader(L_DS, "TERMIN_DATUM_ENDE");
                    L_FIMANUeberweisung.EMPFAENGER_NAME             = FIMANDatenbank.StringMyDataReader(L_DS, "EMPFAENGER_NAME");
                    L_FIMANUeberweisung.EMPFAENGER_KONTO            = FIMANDatenbank.StringMyDataReader(L_DS, "EMPFAENGER_KONTO");
                    L_FIMANUeberweisung.EMPFAENGER_BLZ              = FIMANDatenbank.StringMyDataReader(L_DS, "EMPFAENGER_BLZ");
                    L_FIMANUeberweisung.EMPFAENGER_BANK             = FIMANDatenbank.StringMyDataReader(L_DS, "EMPFAENGER_BANK");
                    // The stored, scaled amount, before division.
                    L_FIMANUeberweisung.BETRAG                      = FIMANDatenbank.DoubleMyDataReader(L_DS, "BETRAG");
                    // Divides by the factor for this object's own currency, matching the
                    // multiplication on write.
                    L_FIMANUeberweisung.BETRAG                      /= Helper.WaehrungsFaktor(L_FIMANUeberweisung.WAEHRUNG);
                    L_FIMANUeberweisung.VERWENDUNGSZWECK1           = FIMANDatenbank.StringMyDataReader(L_DS, "VERWENDUNGSZWECK1");
                    L_FIMANUeberweisung.VERWENDUNGSZWECK2           = FIMANDatenbank.StringMyDataReader(L_DS, "VERWENDUNGSZWECK2");
                    L_FIMANUeberweisung.VERWENDUNGSZWECK3           = FIMANDatenbank.StringMyDataReader(L_DS, "VERWENDUNGSZWECK3");
                    L_FIMANUeberweisung.VERWENDUNGSZWECK4           = FIMANDatenbank.StringMyDataReader(L_DS, "VERWENDUNGSZWECK4");
                    L_FIMANUeberweisung.AUFTRAGGEBER_NAME           = FIMANDatenbank.StringMyDataReader(L_DS, "AUFTRAGGEBER_NAME");
                    L_FIMANUeberweisung.AUFTRAGGEBER_KONTO          = FIMANDatenbank.StringMyDataReader(L_DS, "AUFTRAGGEBER_KONTO");
                    L_FIMANUeberweisung.ZEIT_RHYMTMUS               = FIMANDatenbank.IntMyDataReader(L_DS, "ZEIT_RHYMTMUS");
                    L_FIMANUeberweisung.UEBERWEISUNG_DURCHGEFUEHRT  = FIMANDatenbank.IntMyDataReader(L_DS, "UEBERWEISUNG_DURCHGEFUEHRT");
                    L_FIMANUeberweisung.BELEG                       = FIMANDatenbank.StringMyDataReader(L_DS, "BELEG");
                    L_FIMANUeberweisung.Konto_Soll_Erstellung       = FIMANDatenbank.StringMyDataReader(L_DS, "KONTO_SOLL");
                    L_FIMANUeberweisung.Konto_Haben_Erstellung      = FIMANDatenbank.StringMyDataReader(L_DS, "KONTO_HABEN");
                    L_FIMANUeberweisung.Konto_Soll_Ausgleich        = FIMANDatenbank.StringMyDataReader(L_DS, "Konto_Soll_Ausgleich");
                    L_FIMANUeberweisung.Konto_Haben_Ausgleich       = FIMANDatenbank.StringMyDataReader(L_DS, "Konto_Haben_Ausgleich");
                    L_FIMANUeberweisung.BUCHEN                      = Convert.ToBoolean(FIMANDatenbank.IntMyDataReader(L_DS, "BUCHEN"));
                    L_FIMANUeberweisung.Jo_ID                       = Convert.ToInt32(FIMANDatenbank.IntMyDataReader(L_DS, "Jo_ID"));
                    L_FIMANUeberweisung.BANKMETHODE                 = FIMANDatenbank.StringMyDataReader(L_DS, "BANKMETHODE");                    
                    L_FIMANUeberweisung.AUSFUEHREN_HBCI             = Convert.ToBoolean(FIMANDatenbank.IntMyDataReader(L_DS, "AUSFUEHREN_HBCI"));
                    L_FIMANUeberweisung.AUSFUEHREN_DTA              = Convert.ToBoolean(FIMANDatenbank.IntMyDataReader(L_DS, "AUSFUEHREN_DTA"));
                    L_FIMANUeberweisung.AUSFUEHREN_PIN              = Convert.ToBoolean(FIMANDatenbank.IntMyDataReader(L_DS, "AUSFUEHREN_PIN"));
                    L_FIMANUeberweisung.AUSFUEHREN_SEPA             = Convert.ToBoolean(FIMANDatenbank.IntMyDataReader(L_DS, "AUSFUEHREN_Auslandsueberweisung"));
                    L_FIMANUeberweisung.EMPFAENGER_IBAN             = FIMANDatenbank.StringMyDataReader(L_DS, "IBAN");
                    L_FIMANUeberweisung.EMPFAENGER_BIC              = FIMANDatenbank.StringMyDataReader(L_DS, "BIC");
                    L_FIMANUeberweisung.EMPFAENGER_Zielland         = FIMANDatenbank.StringMyDataReader(L_DS, "Zielland");
                    L_FIMANUeberweisung.Kostenart                   = FIMANDatenbank.IntMyDataReader(L_DS, "Kostenart");
                    L_FIMANUeberweisung.Ausgabeart                  = FIMANDatenbank.IntMyDataReader(L_DS, "Ausgabeart");
                    L_FIMANUeberweisung.Objekt                      = FIMANDatenbank.IntMyDataReader(L_DS, "Objekt");
                    L_FIMANUeberweisung.NurBuchungsjahr             = Convert.ToBoolean(FIMANDatenbank.IntMyDataReader(L_DS, "NurBuchungsjahr"));
                    L_FIMANUeberweisung.AUFTRAGGEBER_IBAN           = FIMANDatenbank.StringMyDataReader(L_DS, "AUFTRAGGEBER_IBAN");
                    L_FIMANUeberweisung.AUFTRAGGEBER_BIC            = FIMANDatenbank.StringMyDataReader(L_DS, "AUFTRAGGEBER_BIC");
                    L_FIMANUeberweisung.Steuerrelevanz              = Convert.ToBoolean(FIMANDatenbank.IntMyDataReader(L_DS, "Steuerrelevanz"));
                    L_FIMANUeberweisung.SteuerrelevanzKategorie     = FIMANDatenbank.StringMyDataReader(L_DS, "SteuerrelevanzKategorie");

                   
                    // Rows with a key of 0 or less, as IntMyDataReader might return for a missing
                    // value, are left out of the list.
                    if (L_FIMANUeberweisung.NR > 0)
                    { L_List.Add(L_FIMANUeberweisung); }
                }

                // Closed explicitly here before the caller closes the connection.
                L_DS.Close();

            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANUeberweisung_Auslesen", ex);
                throw;
            }
            // Holds one object for each row that has a positive key, in the order the query
            // returned them.
            return L_List;
        }

        /// <summary>
        /// Passes null or empty text through unchanged. Otherwise, if any character is not a
        /// letter, digit, underscore, square bracket, space or comma, the whole text is replaced by
        /// "NR". Example: "BETRAG;" gives "NR".
        /// </summary>
        private static string SortierungPruefen(string LStr_Sortierung)
        {
            //Nur Spaltennamen zulassen, sonst nach NR sortieren
            if (string.IsNullOrEmpty(LStr_Sortierung))
            { return LStr_Sortierung; }

            // Checks every character, so a single disallowed one rejects the entire sort text
            // rather than just trimming it.
            foreach (char Zeichen in LStr_Sortierung)
            {
                // Commas and spaces are allowed so several columns can be listed; brackets allow
                // quoted names like "[Objekt]".
                if (!(char.IsLetterOrDigit(Zeichen) || Zeichen == '_' || Zeichen == '[' || Zeichen == ']' || Zeichen == ' ' || Zeichen == ','))
                { return "NR"; }
            }
            // Reached only when every character passed, and the text is returned exactly as given.
            return LStr_Sortierung;
        }

        /// <summary>
        /// Replaces each text property with the result of its length check, so the object itself
        /// changes on every insert or update. Add and Change call this before binding parameters.
        /// </summary>
        private void Pruefen(SQLDatenbank LSQLServer)
        {
            //Diese Funktion Prüft die Datensätze auf die richtige Länge! und korrigiert sie wenn nötig.
            AUFTRAGGEBER_BANK                       = FIMANDatenbank.LaengenPrüfung(AUFTRAGGEBER_BANK, 27);
            // The limits here are literal numbers, except for BIC, Zielland and the originator
            // IBAN, which use the class constants.
            AUFTRAGGEBER_BLZ                        = FIMANDatenbank.LaengenPrüfung(AUFTRAGGEBER_BLZ, 8);
            EMPFAENGER_NAME                         = FIMANDatenbank.LaengenPrüfung(EMPFAENGER_NAME, 27);
            // The recipient and originator account fields allow 34 characters, the same length as
            // the IBAN fields.
            EMPFAENGER_KONTO                        = FIMANDatenbank.LaengenPrüfung(EMPFAENGER_KONTO, 34);
            EMPFAENGER_BLZ                          = FIMANDatenbank.LaengenPrüfung(EMPFAENGER_BLZ, 8);
            EMPFAENGER_BANK                         = FIMANDatenbank.LaengenPrüfung(EMPFAENGER_BANK, 27);
            VERWENDUNGSZWECK1                       = FIMANDatenbank.LaengenPrüfung(VERWENDUNGSZWECK1, 27);
            VERWENDUNGSZWECK2                       = FIMANDatenbank.LaengenPrüfung(VERWENDUNGSZWECK2, 27);
            VERWENDUNGSZWECK3                       = FIMANDatenbank.LaengenPrüfung(VERWENDUNGSZWECK3, 27);
            VERWENDUNGSZWECK4                       = FIMANDatenbank.LaengenPrüfung(VERWENDUNGSZWECK4, 27);
            AUFTRAGGEBER_NAME                       = FIMANDatenbank.LaengenPrüfung(AUFTRAGGEBER_NAME, 27);
            AUFTRAGGEBER_KONTO                      = FIMANDatenbank.LaengenPrüfung(AUFTRAGGEBER_KONTO, 34);
            // BELEG, BANKMETHODE and SteuerrelevanzKategorie share the 250-character limit, below
            // the 255 of their columns.
            BELEG                                   = FIMANDatenbank.LaengenPrüfung(BELEG, 250);
            // The four booking account fields are limited to 15 characters.
            Konto_Soll_Erstellung                   = FIMANDatenbank.LaengenPrüfung(Konto_Soll_Erstellung, 15);
            Konto_Haben_Erstellung                  = FIMANDatenbank.LaengenPrüfung(Konto_Haben_Erstellung, 15);
            Konto_Soll_Ausgleich                    = FIMANDatenbank.LaengenPrüfung(Konto_Soll_Ausgleich, 15);
            Konto_Haben_Ausgleich                   = FIMANDatenbank.LaengenPrüfung(Konto_Haben_Ausgleich, 15);
            BANKMETHODE                             = FIMANDatenbank.LaengenPrüfung(BANKMETHODE, 250);            
            // The currency goes through its own helper instead of LaengenPrüfung; the value it
            // returns is the one the currency factor is later computed from.
            WAEHRUNG                                = Helper.LaengePruefungWaehrung(WAEHRUNG);
            EMPFAENGER_IBAN                         = FIMANDatenbank.LaengenPrüfung(EMPFAENGER_IBAN, 34);
            // Uses the constants, so changing Laenge_BIC or Laenge_Zielland takes effect here.
            EMPFAENGER_BIC                          = FIMANDatenbank.LaengenPrüfung(EMPFAENGER_BIC, Laenge_BIC);
            EMPFAENGER_Zielland                     = FIMANDatenbank.LaengenPrüfung(EMPFAENGER_Zielland, Laenge_Zielland);
            AUFTRAGGEBER_IBAN                       = FIMANDatenbank.LaengenPrüfung(AUFTRAGGEBER_IBAN, Laenge_IBAN);
            AUFTRAGGEBER_BIC                        = FIMANDatenbank.LaengenPrüfung(AUFTRAGGEBER_BIC, Laenge_BIC);
            // Last field checked; the numeric, date and flag properties are not touched by this
            // method.
            SteuerrelevanzKategorie                 = FIMANDatenbank.LaengenPrüfung(SteuerrelevanzKategorie, 250);
        }

        #endregion         

    }
}
