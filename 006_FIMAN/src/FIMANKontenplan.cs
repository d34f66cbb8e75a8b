/*
 * Reads and writes rows of the FiBuKONTENPLAN table and holds each row as a FIMANKontenplan
 * object. Each row is addressed by column kp_SPALTE, row kp_ZEILE and booking year
 * kp_BUCHUNGSJAHR. Reads fill one instance, a caller-supplied grid indexed [Zeile, Spalte], or a
 * list of distinct booking years. Every query gets its command from FIMANDatenbank, applies the
 * mandant's timeout, pairs conOpen with conClose in finally, and logs and rethrows errors through
 * FIMANLogging. Save first asks Vorhanden whether the position exists, then updates or inserts the
 * record in the static KontoDB grid at that position, which callers must fill beforehand.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows;
using System.Data;
using System.Data.Common;
using FIMAN;
using System.Windows.Forms;

namespace FIMAN
{
    /// <summary>
    /// Each object carries one FiBuKONTENPLAN row as plain auto-properties, while the static grids
    /// and counters below are shared by every object in the process. The instance Read and the save
    /// path work on object fields; the static readers hand back new objects. No property has an
    /// initializer, so on a fresh object strings are null, numbers 0, flags false and Anlegen is
    /// DateTime.MinValue until a reader or Kontenplan_leer sets them.
    /// </summary>
    public class FIMANKontenplan
    {
        #region Variable
            /// <summary>
            /// Filled from kp_ID by every full reader, but kp_ID is in neither the INSERT column
            /// list nor any UPDATE SET list, so changing it here has no effect on the database;
            /// updates locate rows by position and year instead.
            /// </summary>
            public int ID { get; set; }
            /// <summary>
            /// Matched exactly by the static Read and by ReadListeNummer. Before any update it goes
            /// through Help.LaengePruefung with a limit of 15, both in Pruefen and in DBpruefen.
            /// </summary>
            public string Nummer { get; set; }
            public string Kurzzeichen { get; set; }
            /// <summary>
            /// ReadListeNamen1 searches this column with LIKE; the other five name properties are
            /// only copied through the reads and writes, each with the same limit of 40 before
            /// updates.
            /// </summary>
            public string Namen1 { get; set; }
            public string Namen2 { get; set; }
            public string Namen3 { get; set; }
            public string Namen4 { get; set; }
            public string Namen5 { get; set; }
            public string Namen6 { get; set; }
            public string Bemerkungen { get; set; }
            public string Unterkonto { get; set; }
            /// <summary>
            /// Kontenplan_leer sets this to DateTime.Now, and DBpruefen overwrites it with
            /// DateTime.Now before every update of a KontoDB slot, so after an update kp_ANLEGEN
            /// holds the save time. The insert path sends whatever value the object holds at that
            /// moment.
            /// </summary>
            public DateTime Anlegen { get; set; }
            public int Klasse { get; set; }
            public int Konto_belegt { get; set; }
            public int Kontenart_Gliederung_einfach { get; set; }
            /// <summary>
            /// Stored in an integer column. Readers turn it into bool with Convert.ToBoolean, so 0
            /// gives false and any other value, such as 1 or -1, gives true. The same conversion is
            /// used for Online, BankingPinTan, BankingHBCI, BankingDTA, Kennung4, Sparkonto and
            /// KontoSperre.
            /// </summary>
            public bool Steuerkennung { get; set; }
            public int Kontenart_Gliederung_komplex { get; set; }
            public string Erloesberichtigung { get; set; }
            public int SKONTO { get; set; }
            public int INDEX1 { get; set; }
            public int INDEX2 { get; set; }
            public double INDEX5 { get; set; }
            public int UST_Jahresmeldung_Kennung { get; set; }
            public int UST_Jahresmeldung_Spalte { get; set; }
            /// <summary>
            /// The only mapped column without the kp_ prefix; it is read and written under the name
            /// ad_ID in the same way as the other integer columns.
            /// </summary>
            public int ad_ID { get; set; }
            public string Reserve1 { get; set; }
            public string Reserve2 { get; set; }
            public int UST_Voranmeldung_Kennung { get; set; }
            public int UST_Voranmeldung_Spalte { get; set; }
            public int Pos_Gliederung { get; set; }
            /// <summary>
            /// Bank details. Before updates they pass through Help.LaengePruefung with limits of 40
            /// for Bank, 8 for BLZ, 34 for IBAN, 11 for BIC and 15 for Kontonummer.
            /// </summary>
            public string Bank { get; set; }
            public string BLZ { get; set; }
            public string IBAN { get; set; }
            public string BIC { get; set; }
            public string Kontonummer { get; set; }

            public bool Online { get; set; }
            /// <summary>
            /// Property names differ from column names here: this text, the user below and the
            /// BankingPinTan flag map to kp_KENNUNG1_TEXT, kp_KENNUNG1_USER and kp_KENNUNG1, while
            /// Kennwort maps to kp_KENNWORT rather than to a kp_KENNUNG1_ column.
            /// </summary>
            public string BankingPinTan_Text { get; set; }
            public string Kennwort { get; set; }
            public string BankingPinTan_User { get; set; }
            public bool BankingPinTan { get; set; }
            /// <summary>
            /// Maps to the kp_KENNUNG2 column group: flag, _TEXT, _USER and _KENNWORT.
            /// </summary>
            public string BankingHBCI_Text { get; set; }
            public bool BankingHBCI { get; set; }
            public string BankingHBCI_Kennwort { get; set; }
            public string BankingHBCI_User { get; set; }
            /// <summary>
            /// Maps to the kp_KENNUNG3 column group: flag, _TEXT, _USER and _KENNWORT.
            /// </summary>
            public string BankingDTA_Text { get; set; }
            public bool BankingDTA { get; set; }
            public string BankingDTA_Kennwort { get; set; }
            public string BankingDTA_User { get; set; }
            /// <summary>
            /// Maps to the kp_KENNUNG4 column group. Unlike the first three groups, Kontenplan_leer
            /// does not reset these four, but the instance reader overwrites them from each row
            /// anyway.
            /// </summary>
            public string Kennung4_Text { get; set; }
            public bool Kennung4 { get; set; }
            public string Kennung4_Kennwort { get; set; }
            public string Kennung4_User { get; set; }
            /// <summary>
            /// Written by Add and by Change, but left out of the ChangeOhneSumme SET list, so
            /// Save_ohneSumme updates an existing row without touching kp_SUMME_SOLL and
            /// kp_SUMME_HABEN.
            /// </summary>
            public double Summe_Soll { get; set; }
            public double Summe_Haben { get; set; }
            public bool Sparkonto { get; set; }
            public bool KontoSperre { get; set; }

            /// <summary>
            /// Has no column: every reader sets it to an empty string and no insert or update sends
            /// it.
            /// </summary>
            public string Adresse { get; set; }
            //
            public int kp_SPALTE { get; set; }
            /// <summary>
            /// kp_SPALTE and kp_ZEILE are filled by no reader. KontenplanDatenbank_aendern and its
            /// ohneSumme twin set them on the KontoDB slot right before the update, where they
            /// become the WHERE values.
            /// </summary>
            public int kp_ZEILE { get; set; }
            /// <summary>
            /// Set together with the two position fields above before updates, and also the only
            /// field ReadListeBuchungsjahre fills, through the one-column Auslesen overload.
            /// </summary>
            public string kp_BUCHUNGSJAHR { get; set; }

            //
            public string Waehrung { get; set; }
         #endregion Variable
        public static int GInt_Kontenplan_Format;
        public static string GStr_KP__KontenPlanName;
        /// <summary>
        /// Sizes the three TYPE_DEF_KONTENART grids below to GCInt_MaxKonten_Arten + 1 = 251 rows,
        /// so row indices 0 through 250 are valid; each of those grids has 2 columns.
        /// </summary>
        public const int GCInt_MaxKonten_Arten = 250;

        /// <summary>
        /// Length limit for Bemerkungen used by both Pruefen and DBpruefen, far larger than the 15
        /// or 40 used for the other text fields.
        /// </summary>
        public const int GCInt_MaxLaengeBemerkungen = 3000;
        public static int GInt_Konten_Arten_Gruppe;
        public static int GInt_List_Konten_Arten_Gruppe;
        /// <summary>
        /// Static 331 x 10 grid indexed [Zeile, Spalte], so valid indices run 0..330 and 0..9.
        /// Save, Save_ohneSumme and DBpruefen take the record to write from the slot at the given
        /// position, so a caller must place a filled object there first; an untouched slot is null.
        /// </summary>
        public static FIMANKontenplan[,] KontoDB = new FIMANKontenplan[331, 10];
        /// <summary>
        /// Same shape as KontoDB. The grid readers fill whatever array the caller passes in, so
        /// either grid, or any other two-dimensional array, can serve as the target.
        /// </summary>
        public static FIMANKontenplan[,] KontenPlan = new FIMANKontenplan[331, 10];
        public static TYPE_DEF_KONTENART[,] T_BilanzGliederung_Art = new TYPE_DEF_KONTENART[GCInt_MaxKonten_Arten + 1, 2];
        public static TYPE_DEF_KONTENART[,] T_BilanzGliederung_Original = new TYPE_DEF_KONTENART[GCInt_MaxKonten_Arten + 1, 2];
        public static TYPE_DEF_KONTENART[,] T_BilanzGliederung_Art_Export = new TYPE_DEF_KONTENART[GCInt_MaxKonten_Arten + 1, 2];
        public static int[] GInt_T_KoAnz = new int[2];
        public static int[] GInt_T_KoAnz_list = new int[2];
        public static int[] T_Nichtkonten_Arten = new int[2];
        //
        //read im einzelnen Kontenplan aus der Datenbank
        public bool Read(int LInt_Klasse, int LInt_Zeile, string LStr_Buchungsjahr, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            // Starts false and becomes true only if the private overload read a row, so false
            // means no row at that position in that year; read errors arrive as exceptions, never
            // as false.
            bool booRueckmeldung = false;
            try
            {
                // A connection is fetched per call and handed on; the private overload opens and
                // closes it around the query.
                DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                //
                booRueckmeldung = Read(LInt_Klasse, LInt_Zeile, LStr_Buchungsjahr, con, LMandant, LSQLServer);
            }
            catch (Exception myException)
            {
                // The private overload has already logged twice under its own labels before
                // rethrowing, so one failure leaves several entries in the error log on its way
                // up.
                FIMANLogging.WriteErrorLog("ERROR", "FIMANKontenplan_read", myException);
                throw;
            }
            return booRueckmeldung;
        }

        

        //
        public static FIMANKontenplan Read(string LStr_Suchbegriff, string LStr_Buchungsjahr, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            FIMANKontenplan instance = new FIMANKontenplan();
            try
            {
                DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                //
                instance = FIMANKontenplan.Read(LStr_Suchbegriff, LStr_Buchungsjahr, con, LMandant, LSQLServer);
            }
            catch (Exception myException)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANKontenplan:read_Suchbegriff", myException);
                throw;
            }
            return instance;
        }


        //
        //prüfen ob Konto vorhanden
        private static bool Vorhanden(int LInt_Klasse, int LInt_Zeile, string LStr_Buchungsjahr, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            // Returns true when at least one row exists at this kp_SPALTE and kp_ZEILE in the
            // year. Save uses it to pick UPDATE or INSERT: with Klasse 2 and Zeile 14, a matching
            // row leads to an update, no row to an insert.
            bool booRueckmeldung = false;
            try
            {
                string L_StrSql = "";
                // The same statement as the private Read; all columns are fetched although only
                // existence matters, because the answer comes from running the full instance
                // reader.
                L_StrSql = "Select * from FiBuKONTENPLAN where kp_SPALTE=@kp_SPALTE and kp_ZEILE=@kp_ZEILE and kp_BUCHUNGSJAHR = @kp_BUCHUNGSJAHR";
                DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
                cmd.Connection = con;

                //
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                // Holds what conOpen reported and is handed to conClose in finally, so the close
                // step matches the open on both the success and the error path.
                bool bopencon = false;
                try
                {
                    cmd.CommandText = L_StrSql;

                    // LInt_Klasse is bound to kp_SPALTE: the class argument selects the grid
                    // column, not the kp_KLASSE value.
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_SPALTE", DbType.Int32, LSQLServer, LInt_Klasse));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_ZEILE", DbType.Int32, LSQLServer, LInt_Zeile));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_BUCHUNGSJAHR", DbType.String, LSQLServer, LStr_Buchungsjahr));

                    //**************************
                    //

                    bopencon = FIMANDatenbank.conOpen(con);

                    // The instance reader overwrites fields, so the check reads into a throwaway
                    // object and the record being saved, in KontoDB or elsewhere, stays untouched.
                    FIMANKontenplan myInstance = new FIMANKontenplan();
                    // false goes in and comes back unchanged when no row matches; any matching row
                    // turns it into true.
                    booRueckmeldung = myInstance.Auslesen(booRueckmeldung, cmd);
                }
                catch (Exception myException)
                {
                    // Both this catch and the outer one log before rethrowing, so one failure is
                    // logged twice under slightly different labels.
                    booRueckmeldung = false;
                    FIMANLogging.WriteErrorLog("ERROR", "FIMANKontenplan_Vorhanden", myException);
                    throw;
                }
                finally
                {
                    //Kontenplandatenverbindung schliessen
                    FIMANDatenbank.conClose(bopencon, con);
                }

            }
            catch (Exception myException)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANKontenplan_vorhanden", myException);
                throw;
            }
            return booRueckmeldung;
        }

        //
        //read im einzelnen Kontenplan aus der Datenbank
        private bool Read(int LInt_Klasse, int LInt_Zeile, string LStr_Buchungsjahr, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            // Instance counterpart of Vorhanden with the same query, but rows are copied into this
            // object, so on success every mapped field reflects the stored row.
            bool booRueckmeldung = false;
            try
            {
                string L_StrSql = "";
                L_StrSql = "Select * from FiBuKONTENPLAN where kp_SPALTE=@kp_SPALTE and kp_ZEILE=@kp_ZEILE and kp_BUCHUNGSJAHR = @kp_BUCHUNGSJAHR";
                DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
                cmd.Connection = con;

                //
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                bool bopencon = false;
                try
                {
                    cmd.CommandText = L_StrSql;

                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_SPALTE", DbType.Int32, LSQLServer, LInt_Klasse));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_ZEILE", DbType.Int32, LSQLServer, LInt_Zeile));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_BUCHUNGSJAHR", DbType.String, LSQLServer, LStr_Buchungsjahr));

                    //**************************
                    //

                    bopencon = FIMANDatenbank.conOpen(con);

                    // If several rows share the position and year, each one overwrites the
                    // previous, so the last row read is what this object keeps.
                    booRueckmeldung = Auslesen(booRueckmeldung, cmd);
                }
                catch (Exception myException)
                {
                    booRueckmeldung = false;
                    FIMANLogging.WriteErrorLog("ERROR", "FIMANKontenplan_read", myException);
                    throw;
                }
                finally
                {
                    //Kontenplandatenverbindung schliessen
                    FIMANDatenbank.conClose(bopencon, con);
                }

            }
            catch (Exception myException)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANKontenplan_read", myException);
                throw;
            }
            return booRueckmeldung;
        }
        //read im einzelnen Konto aus der Datenbank
        private static FIMANKontenplan Read(string LStr_Suchbegriff, string LStr_Buchungsjahr, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            FIMANKontenplan booRueckmeldung = new FIMANKontenplan();
            try
            {
                string L_StrSql = "";
                // Looks up by kp_NUMMER instead of position; if the number occurs at more than one
                // position in the year, the last row read is returned.
                L_StrSql = "Select * from FiBuKONTENPLAN where kp_NUMMER=@kp_NUMMER and kp_BUCHUNGSJAHR = @kp_BUCHUNGSJAHR";
                DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
                cmd.Connection = con;

                //
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                bool bopencon = false;
                try
                {
                    cmd.CommandText = L_StrSql;

                    // Number and year are both bound as strings, the year in the same way as in
                    // the position-based queries.
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_NUMMER", DbType.String, LSQLServer, LStr_Suchbegriff));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_BUCHUNGSJAHR", DbType.String, LSQLServer, LStr_Buchungsjahr));

                    //**************************
                    //

                    bopencon = FIMANDatenbank.conOpen(con);

                    // The static reader builds its own object and does not reset it between rows,
                    // so the result reflects the last row read.
                    booRueckmeldung = Auslesen(cmd);
                }
                catch (Exception myException)
                {
                    booRueckmeldung = null;
                    FIMANLogging.WriteErrorLog("ERROR", "FIMANKontenplan_read", myException);
                    throw;
                }
                finally
                {
                    //Kontenplandatenverbindung schliessen
                    FIMANDatenbank.conClose(bopencon, con);
                }

            }
            catch (Exception myException)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANKontenplan_read", myException);
                throw;
            }
            return booRueckmeldung;
        }
        //
        //variable über Zuweisung schreiben
        private bool Auslesen(bool booRueckmeldung, DbCommand cmd)
        {
            // Copies every mapped column of each row into this object and returns true once any
            // row was read. With zero rows the incoming flag comes back unchanged and the object
            // keeps its previous values, because the reset below only runs inside the loop.
            try
            {
                //
                DbDataReader myDataReader = cmd.ExecuteReader();
                //
                while (myDataReader.Read() == true)
                {
                    // Resetting before each row starts from known values, but kp_SPALTE, kp_ZEILE,
                    // kp_BUCHUNGSJAHR and Waehrung are neither reset there nor read below, so they
                    // keep whatever they held before the call.
                    Kontenplan_leer();

                    // Columns are fetched by name through the FIMANDatenbank helpers, so a renamed
                    // column has to be changed here, in the two other full readers, in the INSERT
                    // text and in both UPDATE texts.
                    ID = FIMANDatenbank.IntMyDataReader(myDataReader, "kp_ID");
                    Nummer = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_NUMMER");
                    Kurzzeichen = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_KURZZEICHEN");
                    Namen1 = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_NAMEN1");
                    Namen2 = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_NAMEN2");
                    Namen3 = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_NAMEN3");
                    Namen4 = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_NAMEN4");
                    Namen5 = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_NAMEN5");
                    Namen6 = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_NAMEN6");
                    Bemerkungen = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_Bemerkungen");
                    Unterkonto = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_UNTERKONTO");
                    Anlegen = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "kp_ANLEGEN");
                    Klasse = FIMANDatenbank.IntMyDataReader(myDataReader, "kp_KLASSE");
                    Konto_belegt = FIMANDatenbank.IntMyDataReader(myDataReader, "kp_KONTO_BELEGT");
                    Kontenart_Gliederung_einfach = FIMANDatenbank.IntMyDataReader(myDataReader, "kp_KONTENART_GLIEDERUNG_EINFACH");
                    Steuerkennung = Convert.ToBoolean(FIMANDatenbank.IntMyDataReader(myDataReader, "kp_STEUERKENNUNG"));
                    Kontenart_Gliederung_komplex = FIMANDatenbank.IntMyDataReader(myDataReader, "kp_KONTENART_GLIEDERUNG_KOMPLEX");
                    Erloesberichtigung = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_ERLOESBERICHTIGUNG");
                    SKONTO = FIMANDatenbank.IntMyDataReader(myDataReader, "kp_SKONTO");
                    INDEX1 = FIMANDatenbank.IntMyDataReader(myDataReader, "kp_INDEX1");
                    INDEX2 = FIMANDatenbank.IntMyDataReader(myDataReader, "kp_INDEX2");
                    INDEX5 = FIMANDatenbank.DoubleMyDataReader(myDataReader, "kp_INDEX5");
                    UST_Jahresmeldung_Kennung = FIMANDatenbank.IntMyDataReader(myDataReader, "kp_UST_JAHRESMELDUNG_KENNUNG");
                    UST_Jahresmeldung_Spalte = FIMANDatenbank.IntMyDataReader(myDataReader, "kp_UST_JAHRESMELDUNG_SPALTE");
                    ad_ID = FIMANDatenbank.IntMyDataReader(myDataReader, "ad_ID");
                    Reserve1 = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_RESERVE1");
                    Reserve2 = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_RESERVE2");
                    UST_Voranmeldung_Kennung = FIMANDatenbank.IntMyDataReader(myDataReader, "kp_UST_VORANMELDUNG_KENNUNG");
                    UST_Voranmeldung_Spalte = FIMANDatenbank.IntMyDataReader(myDataReader, "kp_UST_VORANMELDUNG_SPALTE");
                    Pos_Gliederung = FIMANDatenbank.IntMyDataReader(myDataReader, "kp_POS_GLIEDERUNG");
                    Bank = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_BANK");
                    BLZ = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_BLZ");
                    IBAN = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_IBAN");
                    BIC = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_BIC");
                    Kontonummer = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_KONTONUMMER");
                    //
                    Online = Convert.ToBoolean(FIMANDatenbank.IntMyDataReader(myDataReader, "kp_ONLINE"));
                    BankingPinTan_Text = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_KENNUNG1_TEXT");
                    Kennwort = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_KENNWORT");
                    BankingPinTan_User = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_KENNUNG1_USER");
                    BankingPinTan = Convert.ToBoolean(FIMANDatenbank.IntMyDataReader(myDataReader, "kp_KENNUNG1"));
                    //
                    BankingHBCI_Text = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_KENNUNG2_TEXT");
                    BankingHBCI = Convert.ToBoolean(FIMANDatenbank.IntMyDataReader(myDataReader, "kp_KENNUNG2"));
                    BankingHBCI_Kennwort = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_KENNUNG2_KENNWORT");
                    BankingHBCI_User = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_KENNUNG2_USER");//
                    //
                    BankingDTA_Text = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_KENNUNG3_TEXT");
                    BankingDTA = Convert.ToBoolean(FIMANDatenbank.IntMyDataReader(myDataReader, "kp_KENNUNG3"));
                    BankingDTA_Kennwort = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_KENNUNG3_KENNWORT");
                    BankingDTA_User = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_KENNUNG3_USER");//
                    //
                    Kennung4_Text = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_KENNUNG4_TEXT");
                    Kennung4 = Convert.ToBoolean(FIMANDatenbank.IntMyDataReader(myDataReader, "kp_KENNUNG4"));
                    Kennung4_Kennwort = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_KENNUNG4_KENNWORT");
                    Kennung4_User = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_KENNUNG4_USER");

                    Summe_Soll = FIMANDatenbank.DoubleMyDataReader(myDataReader, "kp_SUMME_SOLL");
                    Summe_Haben = FIMANDatenbank.DoubleMyDataReader(myDataReader, "kp_SUMME_HABEN");

                    Sparkonto = Convert.ToBoolean(FIMANDatenbank.IntMyDataReader(myDataReader, "kp_Sparkonto"));
                    KontoSperre = Convert.ToBoolean(FIMANDatenbank.IntMyDataReader(myDataReader, "kp_Kontosperre"));
                    //

                    Adresse = "";
                    
                    // Set inside the loop, so it also reports success when several rows were read;
                    // only the fields of the last one remain.
                    booRueckmeldung = true;
                }
            }
            catch (Exception myException)
            {
                // The exception is logged and rethrown, so a read error never reaches the caller
                // as a false result; false from this method always means no row.
                booRueckmeldung = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANKontenplan_auslesen", myException);
                throw;
            }
            return booRueckmeldung;
        }
        //variable über Zuweisung schreiben

        private static FIMANKontenplan Auslesen(DbCommand cmd)
        {
            // Starts with defaults (ID 0, null strings, Anlegen DateTime.MinValue) and is returned
            // as is when no row matches.
            FIMANKontenplan instance = new FIMANKontenplan();
            try
            {
                //
                DbDataReader myDataReader = cmd.ExecuteReader();
                //
                while (myDataReader.Read() == true)
                {
                    // Same column-to-property mapping as the instance reader, but without a reset,
                    // so a property only changes when a row is read.
                    instance.ID = FIMANDatenbank.IntMyDataReader(myDataReader, "kp_ID");
                    instance.Nummer = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_NUMMER");
                    instance.Kurzzeichen = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_KURZZEICHEN");
                    instance.Namen1 = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_NAMEN1");
                    instance.Namen2 = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_NAMEN2");
                    instance.Namen3 = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_NAMEN3");
                    instance.Namen4 = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_NAMEN4");
                    instance.Namen5 = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_NAMEN5");
                    instance.Namen6 = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_NAMEN6");
                    instance.Bemerkungen = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_Bemerkungen");
                    instance.Unterkonto = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_UNTERKONTO");
                    instance.Anlegen = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "kp_ANLEGEN");
                    instance.Klasse = FIMANDatenbank.IntMyDataReader(myDataReader, "kp_KLASSE");
                    instance.Konto_belegt = FIMANDatenbank.IntMyDataReader(myDataReader, "kp_KONTO_BELEGT");
                    instance.Kontenart_Gliederung_einfach = FIMANDatenbank.IntMyDataReader(myDataReader, "kp_KONTENART_GLIEDERUNG_EINFACH");
                    instance.Steuerkennung = Convert.ToBoolean(FIMANDatenbank.IntMyDataReader(myDataReader, "kp_STEUERKENNUNG"));
                    instance.Kontenart_Gliederung_komplex = FIMANDatenbank.IntMyDataReader(myDataReader, "kp_KONTENART_GLIEDERUNG_KOMPLEX");
                    instance.Erloesberichtigung = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_ERLOESBERICHTIGUNG");
                    instance.SKONTO = FIMANDatenbank.IntMyDataReader(myDataReader, "kp_SKONTO");
                    instance.INDEX1 = FIMANDatenbank.IntMyDataReader(myDataReader, "kp_INDEX1");
                    instance.INDEX2 = FIMANDatenbank.IntMyDataReader(myDataReader, "kp_INDEX2");
                    instance.INDEX5 = FIMANDatenbank.DoubleMyDataReader(myDataReader, "kp_INDEX5");
                    instance.UST_Jahresmeldung_Kennung = FIMANDatenbank.IntMyDataReader(myDataReader, "kp_UST_JAHRESMELDUNG_KENNUNG");
                    instance.UST_Jahresmeldung_Spalte = FIMANDatenbank.IntMyDataReader(myDataReader, "kp_UST_JAHRESMELDUNG_SPALTE");
                    instance.ad_ID = FIMANDatenbank.IntMyDataReader(myDataReader, "ad_ID");
                    instance.Reserve1 = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_RESERVE1");
                    instance.Reserve2 = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_RESERVE2");
                    instance.UST_Voranmeldung_Kennung = FIMANDatenbank.IntMyDataReader(myDataReader, "kp_UST_VORANMELDUNG_KENNUNG");
                    instance.UST_Voranmeldung_Spalte = FIMANDatenbank.IntMyDataReader(myDataReader, "kp_UST_VORANMELDUNG_SPALTE");
                    instance.Pos_Gliederung = FIMANDatenbank.IntMyDataReader(myDataReader, "kp_POS_GLIEDERUNG");
                    instance.Bank = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_BANK");
                    instance.BLZ = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_BLZ");
                    instance.IBAN = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_IBAN");
                    instance.BIC = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_BIC");
                    instance.Kontonummer = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_KONTONUMMER");
                    //
                    instance.Online = Convert.ToBoolean(FIMANDatenbank.IntMyDataReader(myDataReader, "kp_ONLINE"));
                    instance.BankingPinTan_Text = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_KENNUNG1_TEXT");
                    instance.Kennwort = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_KENNWORT");
                    instance.BankingPinTan_User = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_KENNUNG1_USER");
                    instance.BankingPinTan = Convert.ToBoolean(FIMANDatenbank.IntMyDataReader(myDataReader, "kp_KENNUNG1"));
                    //
                    instance.BankingHBCI_Text = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_KENNUNG2_TEXT");
                    instance.BankingHBCI = Convert.ToBoolean(FIMANDatenbank.IntMyDataReader(myDataReader, "kp_KENNUNG2"));
                    instance.BankingHBCI_Kennwort = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_KENNUNG2_KENNWORT");
                    instance.BankingHBCI_User = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_KENNUNG2_USER");//
                    //
                    instance.BankingDTA_Text = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_KENNUNG3_TEXT");
                    instance.BankingDTA = Convert.ToBoolean(FIMANDatenbank.IntMyDataReader(myDataReader, "kp_KENNUNG3"));
                    instance.BankingDTA_Kennwort = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_KENNUNG3_KENNWORT");
                    instance.BankingDTA_User = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_KENNUNG3_USER");
                    //
                    instance.Kennung4_Text = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_KENNUNG4_TEXT");
                    instance.Kennung4 = Convert.ToBoolean(FIMANDatenbank.IntMyDataReader(myDataReader, "kp_KENNUNG4"));
                    instance.Kennung4_Kennwort = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_KENNUNG4_KENNWORT");
                    instance.Kennung4_User = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_KENNUNG4_USER");
                    //    
                    instance.Summe_Soll = FIMANDatenbank.DoubleMyDataReader(myDataReader, "kp_SUMME_SOLL");
                    instance.Summe_Haben = FIMANDatenbank.DoubleMyDataReader(myDataReader, "kp_SUMME_HABEN");
                    //    
                    instance.Sparkonto = Convert.ToBoolean(FIMANDatenbank.IntMyDataReader(myDataReader, "kp_Sparkonto"));
                    instance.KontoSperre = Convert.ToBoolean(FIMANDatenbank.IntMyDataReader(myDataReader, "kp_Kontosperre"));

                    instance.Adresse = "";
                }
            }
            catch (Exception myException)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANKontenplan_auslesen", myException);
                throw;
            }
            return instance;
        }
        /// <summary>
        /// Clears the object to empty strings, zeros, false and the current time before a row is
        /// copied in. It covers most properties but not SKONTO, the INDEX values, Reserve1,
        /// Reserve2, Pos_Gliederung or the Kennung4 group, which keep earlier values unless the
        /// following read sets them.
        /// </summary>
        private void Kontenplan_leer()
        {
            ID = 0;
            Nummer = "";
            Kurzzeichen = "";
            Namen1 = "";
            Namen2 = "";
            Namen3 = "";
            Namen4 = "";
            Namen5 = "";
            Namen6 = "";
            Bemerkungen = "";
            Unterkonto = "";
            // DateTime.Now rather than a fixed value, so an object that is reset but then not
            // filled carries the time of the reset.
            Anlegen = DateTime.Now;
            Klasse = 0;
            Konto_belegt = 0;
            Kontenart_Gliederung_einfach = 0;
            Steuerkennung = false;
            Kontenart_Gliederung_komplex = 0;
            Erloesberichtigung = "";
            UST_Jahresmeldung_Kennung = 0;
            UST_Jahresmeldung_Spalte = 0;
            ad_ID = 0;
            UST_Voranmeldung_Kennung = 0;
            UST_Voranmeldung_Spalte = 0;
            Bank = "";
            BLZ = "";
            IBAN = "";
            BIC = "";
            Kontonummer = "";
            Online = false;
            BankingPinTan_Text = "";
            Kennwort = "";
            BankingPinTan_User = "";
            BankingPinTan = false;
            BankingHBCI_Text = "";
            BankingHBCI = false;
            BankingHBCI_Kennwort = "";
            BankingHBCI_User = "";
            BankingDTA_Text = "";
            BankingDTA = false;
            BankingDTA_Kennwort = "";
            BankingDTA_User = "";
            //
          
            Summe_Soll = 0.0;
            Summe_Haben = 0.0;
            //
            Adresse = "";
            Sparkonto = false; //
            KontoSperre = false; //
        }
        //
        //read alle Kontenpläne bzw. Kontentummern aus der Datenbank
        private static FIMANKontenplan[,] ReadListe(FIMANKontenplan[,] ListeKontenplan, string LStrSQL, List<DbParameter> ParameterListe, DbConnection con, int maxZeile, int maxKlassen, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            // Shared core of the three grid readers: builds a command from the given SQL and
            // parameter list, runs it and places each row in ListeKontenplan by its own position.
            // The array passed in is returned, filled further; cells with no matching row keep
            // their earlier content, null or an older object.
            bool bOpenCon = false;
            try
            {
                //
                DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
                // Each incoming parameter is rebuilt through FIMANDatenbank.Parameter for this
                // server, and any whose Value is null is left out of the command, unlike the
                // string-list ReadListe, which adds every one.
                foreach (var param in ParameterListe)
                {
                    if (param.Value != null)
                    {
                        cmd.Parameters.Add(FIMANDatenbank.Parameter(param.ParameterName, param.DbType, LSQLServer, param.Value));
                    }
                }
                cmd.Connection = con;
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                cmd.CommandText = LStrSQL;
                //**************************
                bOpenCon = FIMANDatenbank.conOpen(con);

                // The reader writes into the same array object; the returned reference is that
                // array.
                ListeKontenplan = Auslesen(ListeKontenplan, cmd, maxZeile, maxKlassen);
            }
            catch (Exception myException)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANKontenplan_readListe", myException);
                throw;
            }
            finally
            {
                //Kontenplandatenverbindung schliessen
                FIMANDatenbank.conClose(bOpenCon, con);
            }
            //
            return ListeKontenplan;
        }

        /// <summary>
        /// Places the rows whose kp_NUMMER equals the term exactly, in the given year, into
        /// ListeKontenplan at [kp_ZEILE, kp_SPALTE], skipping rows beyond maxZeile or maxKlassen.
        /// The array is not cleared first, so cells from an earlier call remain unless a new row
        /// lands on them.
        /// </summary>
        public static FIMANKontenplan[,] ReadListeNummer(string LStr_Suchbegriff, string LStr_Buchungsjahr, int maxZeile, int maxKlassen, FIMANKontenplan[,] ListeKontenplan, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            try
            {
                // The ORDER BY only decides which row wins when two rows share a cell, because
                // placement follows each row's position and not its sort rank.
                string strSQL = "Select * from FiBuKONTENPLAN where kp_NUMMER = @Suchbegriff and kp_BUCHUNGSJAHR = @kp_BUCHUNGSJAHR order by kp_NUMMER ";
                DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                List<DbParameter> p = new List<DbParameter>();

                p.Add(FIMANDatenbank.Parameter("@Suchbegriff", DbType.String, LSQLServer, LStr_Suchbegriff));
                p.Add(FIMANDatenbank.Parameter("@kp_BUCHUNGSJAHR", DbType.String, LSQLServer, LStr_Buchungsjahr));

                ListeKontenplan = ReadListe(ListeKontenplan, strSQL, p, con, maxZeile, maxKlassen, LMandant, LSQLServer);
            }
            catch (Exception myException)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANKontenplan_readListeNummer", myException);
                throw;
            }
            return ListeKontenplan;
        }
        /// <summary>
        /// Loads every row of one kp_SPALTE for the year; LInt_Klasse is the column index, bound
        /// the same way as in Vorhanden and Read. With maxKlassen below LInt_Klasse nothing is
        /// placed at all, because every row fails the column check.
        /// </summary>
        public static FIMANKontenplan[,] ReadListeSpalte(int LInt_Klasse, string LStr_Buchungsjahr, int maxZeile, int maxKlassen, FIMANKontenplan[,] ListeKontenplan, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            try
            {
                // No ORDER BY here, so if two rows share a cell, the winner depends on the order
                // in which the database returns them.
                string strSQL = @"Select * from FiBuKONTENPLAN where kp_SPALTE=@kp_SPALTE and kp_BUCHUNGSJAHR = @kp_BUCHUNGSJAHR";
                DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                List<DbParameter> p = new List<DbParameter>();

                p.Add(FIMANDatenbank.Parameter("@kp_SPALTE", DbType.Int32, LSQLServer, LInt_Klasse));
                p.Add(FIMANDatenbank.Parameter("@kp_BUCHUNGSJAHR", DbType.String, LSQLServer, LStr_Buchungsjahr));

                ListeKontenplan = ReadListe(ListeKontenplan, strSQL, p, con, maxZeile, maxKlassen, LMandant, LSQLServer);
            }
            catch (Exception myException)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANKontenplan_readListeSpalte", myException);
                throw;
            }
            return ListeKontenplan;
        }
        /// <summary>
        /// Substring search on kp_NAMEN1 with an optional year filter; matching rows are placed in
        /// the grid by their position like in the other grid readers.
        /// </summary>
        public static FIMANKontenplan[,] ReadListeNamen1(string LStr_Suchbegriff, string LStr_Buchungsjahr, int maxZeile, int maxKlassen, FIMANKontenplan[,] ListeKontenplan, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            try
            {
                // 
                string X_StrSql = "";

                // A null term becomes empty, which after wrapping gives the pattern %% and so
                // matches every row whose kp_NAMEN1 is not null.
                if (LStr_Suchbegriff == null)
                {
                    LStr_Suchbegriff = "";
                }

                // A null year drops both the year condition and its parameter, so the search
                // covers all years; rows from different years at the same position then overwrite
                // each other, and the one sorting last by kp_NUMMER stays in the cell.
                if (LStr_Buchungsjahr != null)
                {
                    X_StrSql = " and kp_BUCHUNGSJAHR = @kp_BUCHUNGSJAHR ";
                }

                // Only fixed condition text is concatenated into the statement; the search term
                // itself travels as a parameter.
                string strSQL = @"Select * from FiBuKONTENPLAN where kp_NAMEN1 LIKE @Suchbegriff " + X_StrSql + " order by kp_NUMMER ";
                // Wraps the term for a contains-match, so Kasse becomes %Kasse%; a % or _ inside
                // the term keeps its LIKE wildcard meaning.
                LStr_Suchbegriff = "%" + LStr_Suchbegriff + "%";
                DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                List<DbParameter> p = new List<DbParameter>();

                p.Add(FIMANDatenbank.Parameter("@Suchbegriff", DbType.String, LSQLServer, LStr_Suchbegriff));
                if(LStr_Buchungsjahr != null)  p.Add(FIMANDatenbank.Parameter("@kp_BUCHUNGSJAHR", DbType.String, LSQLServer, LStr_Buchungsjahr));

                ListeKontenplan = ReadListe(ListeKontenplan, strSQL, p, con, maxZeile, maxKlassen, LMandant, LSQLServer);
            }
            catch (Exception myException)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANKontenplan_readListeNamen1", myException);
                throw;
            }
            return ListeKontenplan;
        }

        /// <summary>
        /// Returns each distinct kp_BUCHUNGSJAHR in the table as a string, in descending order of
        /// the stored value; an empty table gives an empty list.
        /// </summary>
        public static List<string> ReadListeBuchungsjahre(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            List<string> Liste = new List<string>();
            try
            {
                // Sorting is on the stored string; for years written with the same number of
                // digits, descending order puts the highest year first.
                string strSQL = @"Select distinct kp_BUCHUNGSJAHR from FiBuKONTENPLAN order by kp_BUCHUNGSJAHR desc";
                DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                // No parameters are needed, but the string-list ReadListe iterates a list, so an
                // empty one is passed.
                List<DbParameter> p = new List<DbParameter>();
                Liste = ReadListe(strSQL, con, p, LSQLServer, LMandant);
            }
            catch (Exception myException)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANKontenplan_readListeBuchungsjahre", myException);
                throw;
            }
            return Liste;
        }

        /// <summary>
        /// Runs a query and collects the kp_BUCHUNGSJAHR value of each row into a list, so it only
        /// suits statements that return that column.
        /// </summary>
        private static List<string> ReadListe(string LStrSQL, DbConnection con, List<DbParameter> ParameterListe, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            List<string> Liste = new List<string>();
            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.Connection = con;
            bool bOpenCon = false;
            try
            {
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                cmd.CommandText = LStrSQL;

                // Every parameter is added, including any whose Value is null, unlike the grid
                // ReadListe.
                foreach (var param in ParameterListe)
                {
                    cmd.Parameters.Add(FIMANDatenbank.Parameter(param.ParameterName, param.DbType, LSQLServer, param.Value));
                }

                //**************************
                bOpenCon = FIMANDatenbank.conOpen(con);
                //
                DbDataReader dbDataReader = cmd.ExecuteReader();
                //

                while (dbDataReader.Read() == true)
                {
                    // A fresh object per row, because the one-column reader writes kp_BUCHUNGSJAHR
                    // onto the object it is called on.
                    FIMANKontenplan instance = new FIMANKontenplan();
                    // That reader returns true unless it throws, so every row read adds one entry;
                    // with the DISTINCT query the entries are unique.
                    if (instance.Auslesen(dbDataReader) == true)
                    {
                        Liste.Add(instance.kp_BUCHUNGSJAHR);
                    }
                }
            }
            catch (Exception myException)
            {

                FIMANLogging.WriteErrorLog("ERROR", "FIMANKontenplan_readListe", myException);
                throw;
            }
            finally
            {
                //Kontenplandatenverbindung schliessen
                FIMANDatenbank.conClose(bOpenCon, con);
            }
            //
            return Liste;
        }

        //variable über Zuweisung schreiben
        private bool Auslesen(DbDataReader myDataReader)
        {
            // Reads only kp_BUCHUNGSJAHR, so it works with the one-column DISTINCT query; every
            // other field stays at its default.
            bool booRueckmeldung = false;
            try
            {
                //
                kp_BUCHUNGSJAHR = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_BUCHUNGSJAHR");
                // A read failure is logged and rethrown, so the false start value is never
                // returned.
                booRueckmeldung = true;
            }
            catch (Exception myException)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANKontenplan_auslesen", myException);
                throw;
            }
            return booRueckmeldung;
        }


        //variable über Zuweisung schreiben
        private static FIMANKontenplan[,] Auslesen(FIMANKontenplan[,] ListeKontenplan, DbCommand cmd, int maxZeile, int maxKlassen)
        {
            // Grid reader: for each row it reads kp_ZEILE and kp_SPALTE first and builds a new
            // object only for rows inside the limits.
            try
            {
                //
                DbDataReader myDataReader = cmd.ExecuteReader();
                //
                while (myDataReader.Read() == true)
                {
                    // Despite the L_Str prefix, both are ints read from the row's position
                    // columns.
                    int L_StrZeile = FIMANDatenbank.IntMyDataReader(myDataReader, "kp_ZEILE");
                    int L_StrKlasse = FIMANDatenbank.IntMyDataReader(myDataReader, "kp_SPALTE");
                    // Only upper bounds are checked, so the limits passed in must lie within the
                    // array's bounds. With maxZeile 330 and maxKlassen 9, a row at kp_ZEILE 12 and
                    // kp_SPALTE 3 lands in [12, 3], while a row at kp_SPALTE 10 is skipped.
                    if (L_StrKlasse <= maxKlassen && L_StrZeile <= maxZeile)
                    {
                        // A new object per accepted row, so no two cells of the grid share an
                        // instance.
                        FIMANKontenplan myInstance = new FIMANKontenplan();
                        myInstance.ID = FIMANDatenbank.IntMyDataReader(myDataReader, "kp_ID");
                        myInstance.Nummer = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_NUMMER");
                        myInstance.Kurzzeichen = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_KURZZEICHEN");
                        myInstance.Namen1 = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_NAMEN1");
                        myInstance.Namen2 = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_NAMEN2");
                        myInstance.Namen3 = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_NAMEN3");
                        myInstance.Namen4 = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_NAMEN4");
                        myInstance.Namen5 = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_NAMEN5");
                        myInstance.Namen6 = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_NAMEN6");
                        myInstance.Bemerkungen = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_Bemerkungen");
                        myInstance.Unterkonto = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_UNTERKONTO");
                        myInstance.Anlegen = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "kp_ANLEGEN");
                        myInstance.Klasse = FIMANDatenbank.IntMyDataReader(myDataReader, "kp_KLASSE");
                        myInstance.Konto_belegt = FIMANDatenbank.IntMyDataReader(myDataReader, "kp_KONTO_BELEGT");
                        myInstance.Kontenart_Gliederung_einfach = FIMANDatenbank.IntMyDataReader(myDataReader, "kp_KONTENART_GLIEDERUNG_EINFACH");
                        myInstance.Steuerkennung = Convert.ToBoolean(FIMANDatenbank.IntMyDataReader(myDataReader, "kp_STEUERKENNUNG"));
                        myInstance.Kontenart_Gliederung_komplex = FIMANDatenbank.IntMyDataReader(myDataReader, "kp_KONTENART_GLIEDERUNG_KOMPLEX");
                        myInstance.Erloesberichtigung = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_ERLOESBERICHTIGUNG");
                        myInstance.SKONTO = FIMANDatenbank.IntMyDataReader(myDataReader, "kp_SKONTO");
                        myInstance.INDEX1 = FIMANDatenbank.IntMyDataReader(myDataReader, "kp_INDEX1");
                        myInstance.INDEX2 = FIMANDatenbank.IntMyDataReader(myDataReader, "kp_INDEX2");
                        myInstance.INDEX5 = FIMANDatenbank.DoubleMyDataReader(myDataReader, "kp_INDEX5");
                        myInstance.UST_Jahresmeldung_Kennung = FIMANDatenbank.IntMyDataReader(myDataReader, "kp_UST_JAHRESMELDUNG_KENNUNG");
                        myInstance.UST_Jahresmeldung_Spalte = FIMANDatenbank.IntMyDataReader(myDataReader, "kp_UST_JAHRESMELDUNG_SPALTE");
                        myInstance.ad_ID = FIMANDatenbank.IntMyDataReader(myDataReader, "ad_ID");
                        myInstance.Reserve1 = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_RESERVE1");
                        myInstance.Reserve2 = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_RESERVE2");
                        myInstance.UST_Voranmeldung_Kennung = FIMANDatenbank.IntMyDataReader(myDataReader, "kp_UST_VORANMELDUNG_KENNUNG");
                        myInstance.UST_Voranmeldung_Spalte = FIMANDatenbank.IntMyDataReader(myDataReader, "kp_UST_VORANMELDUNG_SPALTE");
                        myInstance.Pos_Gliederung = FIMANDatenbank.IntMyDataReader(myDataReader, "kp_POS_GLIEDERUNG");
                        myInstance.Bank = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_BANK");
                        myInstance.BLZ = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_BLZ");
                        myInstance.IBAN = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_IBAN");
                        myInstance.BIC = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_BIC");
                        myInstance.Kontonummer = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_KONTONUMMER");
                        //
                        myInstance.Online = Convert.ToBoolean(FIMANDatenbank.IntMyDataReader(myDataReader, "kp_ONLINE"));
                        myInstance.BankingPinTan_Text = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_KENNUNG1_TEXT");
                        myInstance.Kennwort = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_KENNWORT");
                        myInstance.BankingPinTan_User = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_KENNUNG1_USER");
                        myInstance.BankingPinTan = Convert.ToBoolean(FIMANDatenbank.IntMyDataReader(myDataReader, "kp_KENNUNG1"));
                        //
                        myInstance.BankingHBCI_Text = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_KENNUNG2_TEXT");
                        myInstance.BankingHBCI = Convert.ToBoolean(FIMANDatenbank.IntMyDataReader(myDataReader, "kp_KENNUNG2"));
                        myInstance.BankingHBCI_Kennwort = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_KENNUNG2_KENNWORT");
                        myInstance.BankingHBCI_User = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_KENNUNG2_USER");//
                        //
                        myInstance.BankingDTA_Text = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_KENNUNG3_TEXT");
                        myInstance.BankingDTA = Convert.ToBoolean(FIMANDatenbank.IntMyDataReader(myDataReader, "kp_KENNUNG3"));
                        myInstance.BankingDTA_Kennwort = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_KENNUNG3_KENNWORT");
                        myInstance.BankingDTA_User = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_KENNUNG3_USER");
                        //
                        myInstance.Kennung4_Text = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_KENNUNG4_TEXT");
                        myInstance.Kennung4 = Convert.ToBoolean(FIMANDatenbank.IntMyDataReader(myDataReader, "kp_KENNUNG4"));
                        myInstance.Kennung4_Kennwort = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_KENNUNG4_KENNWORT");
                        myInstance.Kennung4_User = FIMANDatenbank.StringMyDataReader(myDataReader, "kp_KENNUNG4_USER");
                        //    
                        myInstance.Summe_Soll = FIMANDatenbank.DoubleMyDataReader(myDataReader, "kp_SUMME_SOLL");
                        myInstance.Summe_Haben = FIMANDatenbank.DoubleMyDataReader(myDataReader, "kp_SUMME_HABEN");
                        //    
                        myInstance.Sparkonto = Convert.ToBoolean(FIMANDatenbank.IntMyDataReader(myDataReader, "kp_Sparkonto"));
                        myInstance.KontoSperre = Convert.ToBoolean(FIMANDatenbank.IntMyDataReader(myDataReader, "kp_Kontosperre"));

                        myInstance.Adresse = "";
                        // Row index first, then column; a later row for the same cell replaces the
                        // earlier one.
                        ListeKontenplan[L_StrZeile, L_StrKlasse] = myInstance;
                    }
                }
            }
            catch (Exception myException)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANKontenplan_auslesen", myException);
                throw;
            }
            return ListeKontenplan;
        }

    //Save (Change oder hinzufügen) des einzelnen Kontenplans in der Datenbank
    public bool Save_ohneSumme(SQLDatenbank LSQLServer, FIMANMandant LMandant, string LStr_Buchungsjahr, int LInt_Zeile, int LInt_Klasse)
        {
            // Same flow as Save, but an existing row is updated through ChangeOhneSumme, so
            // kp_SUMME_SOLL and kp_SUMME_HABEN stay as stored; a missing row is still inserted
            // with the sums held in the KontoDB slot. Returns false only when the update or insert
            // reports false; errors propagate as exceptions.
            bool booRueckmeldung = true;
            // This connection serves only the existence check; the update or insert fetches its
            // own connection.
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);

            // Argument order differs: Vorhanden takes Klasse before Zeile, while the helpers below
            // take Zeile before Klasse.
            if (Vorhanden(LInt_Klasse, LInt_Zeile, LStr_Buchungsjahr, con, LMandant, LSQLServer) == true)
            {
                if (KontenplanDatenbank_aendern_ohneSumme(LStr_Buchungsjahr, LInt_Zeile, LInt_Klasse, LSQLServer, LMandant) == false)
                {
                    booRueckmeldung = false;
                    return booRueckmeldung;
                }

            }
            else
            {
                // Inserting is identical for Save and Save_ohneSumme, and it writes the sums held
                // in the KontoDB slot.
                if (KontenplanDatenbank_hinzufuegen(LStr_Buchungsjahr, LInt_Zeile, LInt_Klasse, LSQLServer, LMandant) == false)
                {
                    booRueckmeldung = false;
                    return booRueckmeldung;
                }
            }

            return booRueckmeldung;
        }

        //Save (Change oder hinzufügen) des einzelnen Kontenplans in der Datenbank
        public bool Save(SQLDatenbank LSQLServer, FIMANMandant LMandant, string LStr_Buchungsjahr, int LInt_Zeile, int LInt_Klasse)
        {
            // Upserts the KontoDB record at [LInt_Zeile, LInt_Klasse] for the year, writing the
            // Summe_Soll and Summe_Haben totals as well when it updates. The fields of the object
            // this is called on are not written; only the KontoDB slot supplies data.
            bool booRueckmeldung = true;
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);

            if (Vorhanden(LInt_Klasse, LInt_Zeile, LStr_Buchungsjahr, con, LMandant, LSQLServer) == true)
            {
                if (KontenplanDatenbank_aendern(LStr_Buchungsjahr, LInt_Zeile, LInt_Klasse, LSQLServer, LMandant) == false)
                {
                    booRueckmeldung = false;
                    return booRueckmeldung;
                }

            }
            else
            {
                if (KontenplanDatenbank_hinzufuegen(LStr_Buchungsjahr, LInt_Zeile, LInt_Klasse, LSQLServer, LMandant) == false)
                {
                    booRueckmeldung = false;
                    return booRueckmeldung;
                }
            }

            return booRueckmeldung;
        }
        //
        //Hinzufügen des Kontos in Datenbank
        private bool KontenplanDatenbank_hinzufuegen(string LStr_Buchungsjahr, int LInt_Zeile, int LInt_Klasse, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool booRueckmeldung = false;
            try
            {
                // Add runs on the KontoDB slot, not on this object, so the slot must hold a filled
                // record. Unlike the update path no DBpruefen runs first, and year, row and column
                // go into the statement from these arguments.
                booRueckmeldung = KontoDB[LInt_Zeile, LInt_Klasse].Add(LSQLServer, LMandant, LStr_Buchungsjahr, LInt_Zeile, LInt_Klasse);
            }
            catch (Exception myException)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANKontenplan_KontenplanDatenbank_hinzufuegen", myException);
                throw;
            }
            //
            return booRueckmeldung;
        }

        //Ändern des Kontos in Datenbank ohne Summe (Minimal_ mehr nicht)
        private bool KontenplanDatenbank_aendern_ohneSumme(string LStr_Buchungsjahr, int LInt_Zeile, int LInt_Klasse, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool booRueckmeldung = false;
            try
            {
                // Applies the length limits and the save time to the slot before its keys are set.
                DBpruefen(LInt_Zeile, LInt_Klasse);

                // A reference to the slot itself, so the key fields set below stay on the object
                // in KontoDB after the call.
                FIMANKontenplan myFIMANKontenplan = KontoDB[LInt_Zeile, LInt_Klasse];

                // These become the WHERE values of the update; LInt_Klasse goes to kp_SPALTE.
                myFIMANKontenplan.kp_SPALTE = LInt_Klasse;
                myFIMANKontenplan.kp_ZEILE = LInt_Zeile;
                myFIMANKontenplan.kp_BUCHUNGSJAHR = LStr_Buchungsjahr;

                // ChangeOhneSumme runs Pruefen on the same object, so on this path the length
                // limits are applied twice.
                booRueckmeldung = myFIMANKontenplan.ChangeOhneSumme(LSQLServer, LMandant);
            }
            catch (Exception myException)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANKontenplan_KontenplanDatenbank_ChangeOhneSumme", myException);
                throw;
            }
            //
            return booRueckmeldung;
        }
        //Ändern des Kontos in Datenbank
        private bool KontenplanDatenbank_aendern(string LStr_Buchungsjahr, int LInt_Zeile, int LInt_Klasse, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool booRueckmeldung = false;
            try
            {
                // Same preparation as the ohneSumme variant: limits and save time first, then the
                // three key fields.
                DBpruefen(LInt_Zeile, LInt_Klasse);

                FIMANKontenplan myFIMANKontenplan = KontoDB[LInt_Zeile, LInt_Klasse];

                myFIMANKontenplan.kp_SPALTE = LInt_Klasse;
                myFIMANKontenplan.kp_ZEILE = LInt_Zeile;
                myFIMANKontenplan.kp_BUCHUNGSJAHR = LStr_Buchungsjahr;

                // Change writes every mapped column, including both sums.
                booRueckmeldung = myFIMANKontenplan.Change(LSQLServer, LMandant);
            }
            catch (Exception myException)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANKontenplan_KontenplanDatenbank_aendern", myException);
                throw;
            }
            //
            return booRueckmeldung;
        }
        //
        //Prüfung auf Gültigkeit
        public static void DBpruefen(int LInt_Zeile, int LInt_Klasse)
        {
           
            // Works only on the KontoDB slot at [LInt_Zeile, LInt_Klasse] and needs that slot to
            // be non-null. It applies the same limits as Pruefen, each result stored back into the
            // slot, and additionally stamps Anlegen.
            KontoDB[LInt_Zeile, LInt_Klasse].Nummer = Help.LaengePruefung(KontoDB[LInt_Zeile, LInt_Klasse].Nummer, 15);
            KontoDB[LInt_Zeile, LInt_Klasse].Kurzzeichen = Help.LaengePruefung(KontoDB[LInt_Zeile, LInt_Klasse].Kurzzeichen, 15);
            KontoDB[LInt_Zeile, LInt_Klasse].Namen1 = Help.LaengePruefung(KontoDB[LInt_Zeile, LInt_Klasse].Namen1, 40);
            KontoDB[LInt_Zeile, LInt_Klasse].Namen2 = Help.LaengePruefung(KontoDB[LInt_Zeile, LInt_Klasse].Namen2, 40);
            KontoDB[LInt_Zeile, LInt_Klasse].Namen3 = Help.LaengePruefung(KontoDB[LInt_Zeile, LInt_Klasse].Namen3, 40);
            KontoDB[LInt_Zeile, LInt_Klasse].Namen4 = Help.LaengePruefung(KontoDB[LInt_Zeile, LInt_Klasse].Namen4, 40);
            KontoDB[LInt_Zeile, LInt_Klasse].Namen5 = Help.LaengePruefung(KontoDB[LInt_Zeile, LInt_Klasse].Namen5, 40);
            KontoDB[LInt_Zeile, LInt_Klasse].Namen6 = Help.LaengePruefung(KontoDB[LInt_Zeile, LInt_Klasse].Namen6, 40);
            KontoDB[LInt_Zeile, LInt_Klasse].Bemerkungen = Help.LaengePruefung(KontoDB[LInt_Zeile, LInt_Klasse].Bemerkungen, FIMANKontenplan.GCInt_MaxLaengeBemerkungen);
            KontoDB[LInt_Zeile, LInt_Klasse].Unterkonto = Help.LaengePruefung(KontoDB[LInt_Zeile, LInt_Klasse].Unterkonto, 15);
            // The only non-string field changed here, so every update through the
            // KontenplanDatenbank_aendern helpers records the save time in kp_ANLEGEN.
            KontoDB[LInt_Zeile, LInt_Klasse].Anlegen = DateTime.Now;
            KontoDB[LInt_Zeile, LInt_Klasse].Erloesberichtigung = Help.LaengePruefung(KontoDB[LInt_Zeile, LInt_Klasse].Erloesberichtigung, 15);
            KontoDB[LInt_Zeile, LInt_Klasse].Reserve1 = Help.LaengePruefung(KontoDB[LInt_Zeile, LInt_Klasse].Reserve1, 40);
            KontoDB[LInt_Zeile, LInt_Klasse].Reserve2 = Help.LaengePruefung(KontoDB[LInt_Zeile, LInt_Klasse].Reserve2, 40);
            KontoDB[LInt_Zeile, LInt_Klasse].Bank = Help.LaengePruefung(KontoDB[LInt_Zeile, LInt_Klasse].Bank, 40);
            KontoDB[LInt_Zeile, LInt_Klasse].BLZ = Help.LaengePruefung(KontoDB[LInt_Zeile, LInt_Klasse].BLZ, 8);
            KontoDB[LInt_Zeile, LInt_Klasse].IBAN = Help.LaengePruefung(KontoDB[LInt_Zeile, LInt_Klasse].IBAN, 34);
            KontoDB[LInt_Zeile, LInt_Klasse].BIC = Help.LaengePruefung(KontoDB[LInt_Zeile, LInt_Klasse].BIC, 11);
            KontoDB[LInt_Zeile, LInt_Klasse].Kontonummer = Help.LaengePruefung(KontoDB[LInt_Zeile, LInt_Klasse].Kontonummer, 15);
            KontoDB[LInt_Zeile, LInt_Klasse].BankingPinTan_Text = Help.LaengePruefung(KontoDB[LInt_Zeile, LInt_Klasse].BankingPinTan_Text, 40);
            KontoDB[LInt_Zeile, LInt_Klasse].BankingPinTan_User = Help.LaengePruefung(KontoDB[LInt_Zeile, LInt_Klasse].BankingPinTan_User, 40);
            KontoDB[LInt_Zeile, LInt_Klasse].Kennwort = Help.LaengePruefung(KontoDB[LInt_Zeile, LInt_Klasse].Kennwort, 40);
            KontoDB[LInt_Zeile, LInt_Klasse].BankingHBCI_Text = Help.LaengePruefung(KontoDB[LInt_Zeile, LInt_Klasse].BankingHBCI_Text, 40);
            KontoDB[LInt_Zeile, LInt_Klasse].BankingHBCI_User = Help.LaengePruefung(KontoDB[LInt_Zeile, LInt_Klasse].BankingHBCI_User, 40);
            KontoDB[LInt_Zeile, LInt_Klasse].BankingHBCI_Kennwort = Help.LaengePruefung(KontoDB[LInt_Zeile, LInt_Klasse].BankingHBCI_Kennwort, 40);
            KontoDB[LInt_Zeile, LInt_Klasse].BankingDTA_Text = Help.LaengePruefung(KontoDB[LInt_Zeile, LInt_Klasse].BankingDTA_Text, 40);
            KontoDB[LInt_Zeile, LInt_Klasse].BankingDTA_User = Help.LaengePruefung(KontoDB[LInt_Zeile, LInt_Klasse].BankingDTA_User, 40);
            KontoDB[LInt_Zeile, LInt_Klasse].BankingDTA_Kennwort = Help.LaengePruefung(KontoDB[LInt_Zeile, LInt_Klasse].BankingDTA_Kennwort, 40);
            KontoDB[LInt_Zeile, LInt_Klasse].Kennung4_Text = Help.LaengePruefung(KontoDB[LInt_Zeile, LInt_Klasse].Kennung4_Text, 40);
            KontoDB[LInt_Zeile, LInt_Klasse].Kennung4_User = Help.LaengePruefung(KontoDB[LInt_Zeile, LInt_Klasse].Kennung4_User, 40);
            KontoDB[LInt_Zeile, LInt_Klasse].Kennung4_Kennwort = Help.LaengePruefung(KontoDB[LInt_Zeile, LInt_Klasse].Kennung4_Kennwort, 40);
           
        }
        //
        //Aufruf Insert Befehl für Konto -> Prüfung -> Wenn richtig wird Insert Befehl ausgeführt
        public bool Add(SQLDatenbank LSQLServer, FIMANMandant LMandant, string LStr_Buchungsjahr, int LInt_Zeile, int LInt_Klasse)
        {
            // Inserts this object's fields as a new row at the given year, row and column, using a
            // connection created just for this call. Returns true once the statement ran without
            // an exception.
            bool booRueckmeldung = false;
            try
            {
                //
                DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);

                booRueckmeldung = Add(con, LMandant, LStr_Buchungsjahr, LInt_Zeile, LInt_Klasse, LSQLServer);
            }
            catch (Exception myException)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANKontenplan_Add", myException);
                throw;
            }
            //
            return booRueckmeldung;
        }
        //
        //Insert Befehl
        private bool Add(DbConnection con, FIMANMandant LMandant, string LStr_Buchungsjahr, int LInt_Zeile, int LInt_Klasse, SQLDatenbank LSQLServer)
        {
            // The statement text comes from SQL_Command, so its placeholder names and the
            // parameter names below must stay in step.
            string query = SQL_Command();
            bool booRueckmeldung = false;
            // The using block disposes the connection when the insert ends, so the connection
            // passed in cannot serve a later call; the public Add supplies a fresh one each time.
            using (con)
            {
                var cmd = FIMANDatenbank.Command(LSQLServer);
                //
                cmd.CommandText = query;
                cmd.Connection = con;
                //

                //
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_BUCHUNGSJAHR", DbType.String, LSQLServer, LStr_Buchungsjahr));
                // Parameters are added in the same order as the placeholders in SQL_Command, so
                // the binding is the same whether the provider matches them by name or by
                // position.
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_NUMMER", DbType.String, LSQLServer, Nummer));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_KURZZEICHEN", DbType.String, LSQLServer, Kurzzeichen));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_NAMEN1", DbType.String, LSQLServer, Namen1));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_NAMEN2", DbType.String, LSQLServer, Namen2));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_NAMEN3", DbType.String, LSQLServer, Namen3));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_NAMEN4", DbType.String, LSQLServer, Namen4));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_NAMEN5", DbType.String, LSQLServer, Namen5));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_NAMEN6", DbType.String, LSQLServer, Namen6));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_Bemerkungen", DbType.String, LSQLServer, Bemerkungen));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_UNTERKONTO", DbType.String, LSQLServer, Unterkonto));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_ANLEGEN", DbType.DateTime, LSQLServer, Anlegen));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_KLASSE", DbType.Int32, LSQLServer, Klasse));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_KONTO_BELEGT", DbType.Int32, LSQLServer, Konto_belegt));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_KONTENART_GLIEDERUNG_EINFACH", DbType.Int32, LSQLServer, Kontenart_Gliederung_einfach));
                // The bool goes in as is under DbType.Int32, while both update paths convert it
                // with Help.CInt first; the other flags in this insert are passed the same way.
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_STEUERKENNUNG", DbType.Int32, LSQLServer, Steuerkennung));
                //Steuerkennung1
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_KONTENART_GLIEDERUNG_KOMPLEX", DbType.Int32, LSQLServer, Kontenart_Gliederung_komplex));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_ERLOESBERICHTIGUNG", DbType.String, LSQLServer, Erloesberichtigung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_SKONTO", DbType.Int32, LSQLServer, SKONTO));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_INDEX1", DbType.Int32, LSQLServer, INDEX1));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_INDEX2", DbType.Int32, LSQLServer, INDEX2));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_INDEX5", DbType.Double, LSQLServer, INDEX5));
                //
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_UST_VORANMELDUNG_SPALTE", DbType.Int32, LSQLServer, UST_Voranmeldung_Spalte));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_UST_VORANMELDUNG_KENNUNG", DbType.Int32, LSQLServer, UST_Voranmeldung_Kennung));

                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_UST_JAHRESMELDUNG_SPALTE", DbType.Int32, LSQLServer, UST_Jahresmeldung_Spalte));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_UST_JAHRESMELDUNG_KENNUNG", DbType.Int32, LSQLServer, UST_Jahresmeldung_Kennung));

                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_POS_GLIEDERUNG", DbType.Int32, LSQLServer, Pos_Gliederung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@ad_ID", DbType.Int32, LSQLServer, ad_ID));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_RESERVE1", DbType.String, LSQLServer, Reserve1));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_RESERVE2", DbType.String, LSQLServer, Reserve2));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_ONLINE", DbType.Int32, LSQLServer, Online));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_BANK", DbType.String, LSQLServer, Bank));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_BLZ", DbType.String, LSQLServer, BLZ));
                //
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_IBAN", DbType.String, LSQLServer, IBAN));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_BIC", DbType.String, LSQLServer, BIC));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_KONTONUMMER", DbType.String, LSQLServer, Kontonummer));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_KENNUNG1", DbType.Int32, LSQLServer, BankingPinTan));
                //Annahme
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_KENNUNG1_TEXT", DbType.String, LSQLServer, BankingPinTan_Text));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_KENNUNG1_USER", DbType.String, LSQLServer, BankingPinTan_User));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_KENNWORT", DbType.String, LSQLServer, Kennwort));
                //
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_KENNUNG2", DbType.Int32, LSQLServer, BankingHBCI));
                //Annahme
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_KENNUNG2_TEXT", DbType.String, LSQLServer, BankingHBCI_Text));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_KENNUNG2_USER", DbType.String, LSQLServer, BankingHBCI_User));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_KENNUNG2_KENNWORT", DbType.String, LSQLServer, BankingHBCI_Kennwort));
                //
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_KENNUNG3", DbType.Int32, LSQLServer, BankingDTA));
                //Annahme
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_KENNUNG3_TEXT", DbType.String, LSQLServer, BankingDTA_Text));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_KENNUNG3_USER", DbType.String, LSQLServer, BankingDTA_User));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_KENNUNG3_KENNWORT", DbType.String, LSQLServer, BankingDTA_Kennwort));
                //
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_KENNUNG4", DbType.Int32, LSQLServer, Kennung4));
                //Annahme
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_KENNUNG4_TEXT", DbType.String, LSQLServer, Kennung4_Text));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_KENNUNG4_USER", DbType.String, LSQLServer, Kennung4_User));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_KENNUNG4_KENNWORT", DbType.String, LSQLServer, Kennung4_Kennwort));
                //
                //neu
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_SUMME_SOLL", DbType.Double, LSQLServer, Summe_Soll));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_SUMME_HABEN", DbType.Double, LSQLServer, Summe_Haben));
                //

                
                //
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_Sparkonto", DbType.Int32, LSQLServer, Sparkonto));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_Kontosperre", DbType.Int32, LSQLServer, KontoSperre));
                
                // The position comes from the arguments rather than from the kp_SPALTE and
                // kp_ZEILE properties.
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_SPALTE", DbType.Int32, LSQLServer, LInt_Klasse));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_ZEILE", DbType.Int32, LSQLServer, LInt_Zeile));
                //
                try
                {
                    //
                    con.Open();
                    // The affected row count is not checked; success is judged only by the absence
                    // of an exception.
                    cmd.ExecuteNonQuery();
                    booRueckmeldung = true;
                }
                catch (Exception myException)
                {
                    // Logged under the same label as the public Add, which logs again before
                    // rethrowing.
                    FIMANLogging.WriteErrorLog("ERROR", "FIMANKontenplan_Add", myException);
                    throw;
                }
                finally
                {
                    // Closes on both the success and the error path; the using block then disposes
                    // the connection.
                    if (con.State != ConnectionState.Closed)
                    {
                        con.Close();
                    }
                }
            }
            //
            return booRueckmeldung;
        }
        //
        //Insert SQL Befehl
        public static string SQL_Command()
        {
            // Returns the fixed INSERT text. Each column in the first list pairs with the
            // placeholder at the same place in the VALUES list, so a new column must go at
            // matching places in both lists and be added as a parameter in Add; kp_ID is not
            // listed.
            return
                "INSERT INTO FiBuKONTENPLAN (" +
                                                    "kp_BUCHUNGSJAHR," +
                                                    "kp_NUMMER," +
                                                    "kp_KURZZEICHEN," +
                                                    "kp_NAMEN1," +
                                                    "kp_NAMEN2," +
                                                    "kp_NAMEN3," +
                                                    "kp_NAMEN4," +
                                                    "kp_NAMEN5," +
                                                    "kp_NAMEN6," +
                                                    "kp_Bemerkungen," +
                                                    "kp_UNTERKONTO," +
                                                    "kp_ANLEGEN," +
                                                    "kp_KLASSE," +
                                                    "kp_KONTO_BELEGT ," +
                                                    "kp_KONTENART_GLIEDERUNG_EINFACH," +
                                                    "kp_STEUERKENNUNG," +
                                                    "kp_KONTENART_GLIEDERUNG_KOMPLEX," +
                                                    "kp_ERLOESBERICHTIGUNG," +
                                                    "kp_SKONTO," +
                                                    "kp_INDEX1," +
                                                    "kp_INDEX2," +
                                                    "kp_INDEX5," +
                                                    "kp_UST_VORANMELDUNG_SPALTE," +
                                                    "kp_UST_VORANMELDUNG_KENNUNG," +
                                                    "kp_UST_JAHRESMELDUNG_SPALTE," +
                                                    "kp_UST_JAHRESMELDUNG_KENNUNG," +
                                                    "kp_POS_GLIEDERUNG," +
                                                    "ad_ID," +
                                                    "kp_RESERVE1," +
                                                    "kp_RESERVE2," +
                                                    "kp_ONLINE," +
                                                    "kp_BANK," +
                                                    "kp_BLZ," +
                                                    "kp_IBAN," +
                                                    "kp_BIC," +
                                                    "kp_KONTONUMMER," +
                                                    "kp_KENNUNG1," +
                                                    "kp_KENNUNG1_TEXT," +
                                                    "kp_KENNUNG1_USER," +
                                                    "kp_KENNWORT," +
                                                    "kp_KENNUNG2," +
                                                    "kp_KENNUNG2_TEXT," +
                                                    "kp_KENNUNG2_USER," +
                                                    "kp_KENNUNG2_KENNWORT," +
                                                    "kp_KENNUNG3," +
                                                    "kp_KENNUNG3_TEXT," +
                                                    "kp_KENNUNG3_USER," +
                                                    "kp_KENNUNG3_KENNWORT," +
                                                    "kp_KENNUNG4," +
                                                    "kp_KENNUNG4_TEXT," +
                                                    "kp_KENNUNG4_USER," +
                                                    "kp_KENNUNG4_KENNWORT," +

                                                    "kp_SUMME_SOLL," +
                                                    "kp_SUMME_HABEN," +
                                                    
                                                    "kp_Sparkonto, " +
                                                    "kp_Kontosperre, " +
                                                    "kp_SPALTE , " +
                                                    "kp_ZEILE)" +
                                    "Values (" +
                                                "@kp_BUCHUNGSJAHR," +
                                                    "@kp_NUMMER," +
                                                    "@kp_KURZZEICHEN," +
                                                    "@kp_NAMEN1," +
                                                    "@kp_NAMEN2," +
                                                    "@kp_NAMEN3," +
                                                    "@kp_NAMEN4," +
                                                    "@kp_NAMEN5," +
                                                    "@kp_NAMEN6," +
                                                    "@kp_Bemerkungen," +
                                                    "@kp_UNTERKONTO," +
                                                    "@kp_ANLEGEN," +
                                                    "@kp_KLASSE," +
                                                    "@kp_KONTO_BELEGT ," +
                                                    "@kp_KONTENART_GLIEDERUNG_EINFACH," +
                                                    "@kp_STEUERKENNUNG," +
                                                    "@kp_KONTENART_GLIEDERUNG_KOMPLEX," +
                                                    "@kp_ERLOESBERICHTIGUNG," +
                                                    "@kp_SKONTO," +
                                                    "@kp_INDEX1," +
                                                    "@kp_INDEX2," +
                                                    "@kp_INDEX5," +
                                                    "@kp_UST_VORANMELDUNG_SPALTE," +
                                                    "@kp_UST_VORANMELDUNG_KENNUNG," +
                                                    "@kp_UST_JAHRESMELDUNG_SPALTE," +
                                                    "@kp_UST_JAHRESMELDUNG_KENNUNG," +
                                                    "@kp_POS_GLIEDERUNG," +
                                                    "@ad_ID," +
                                                    "@kp_RESERVE1," +
                                                    "@kp_RESERVE2," +
                                                    "@kp_ONLINE," +
                                                    "@kp_BANK," +
                                                    "@kp_BLZ," +
                                                    "@kp_IBAN," +
                                                    "@kp_BIC," +
                                                    "@kp_KONTONUMMER," +
                                                    "@kp_KENNUNG1," +
                                                    "@kp_KENNUNG1_TEXT," +
                                                    "@kp_KENNUNG1_USER," +
                                                    "@kp_KENNWORT," +
                                                    "@kp_KENNUNG2," +
                                                    "@kp_KENNUNG2_TEXT," +
                                                    "@kp_KENNUNG2_USER," +
                                                    "@kp_KENNUNG2_KENNWORT," +
                                                    "@kp_KENNUNG3," +
                                                    "@kp_KENNUNG3_TEXT," +
                                                    "@kp_KENNUNG3_USER," +
                                                    "@kp_KENNUNG3_KENNWORT," +
                                                    "@kp_KENNUNG4," +
                                                    "@kp_KENNUNG4_TEXT," +
                                                    "@kp_KENNUNG4_USER," +
                                                    "@kp_KENNUNG4_KENNWORT," +
                                                    "@kp_SUMME_SOLL," +
                                                    "@kp_SUMME_HABEN," +
                                                    
                                                    "@kp_Sparkonto," +
                                                    "@kp_Kontosperre," +
                                                    "@kp_SPALTE ," +
                                                    "@kp_ZEILE)";
        }
        //
        //Change SQL Befehl
        private bool ChangeOhneSumme(string LStr_SQL, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            // Runs an UPDATE built by the public ChangeOhneSumme, binding this object's fields
            // plus the kp_SPALTE, kp_ZEILE and kp_BUCHUNGSJAHR keys. It binds no sum parameters,
            // so the SQL it is given must not reference @kp_SUMME_SOLL or @kp_SUMME_HABEN.
            bool booRueckmeldung = false;
            //
            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.CommandText = LStr_SQL;
            cmd.Connection = con;
            //
            bool bopencon = false;
            //
            try
            {
                //
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_NUMMER", DbType.String, LSQLServer, Nummer));
                // Same parameters in the same order as the SET list of the ohneSumme statement,
                // followed by the three WHERE keys.
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_KURZZEICHEN", DbType.String, LSQLServer, Kurzzeichen));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_NAMEN1", DbType.String, LSQLServer, Namen1));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_NAMEN2", DbType.String, LSQLServer, Namen2));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_NAMEN3", DbType.String, LSQLServer, Namen3));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_NAMEN4", DbType.String, LSQLServer, Namen4));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_NAMEN5", DbType.String, LSQLServer, Namen5));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_NAMEN6", DbType.String, LSQLServer, Namen6));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_Bemerkungen", DbType.String, LSQLServer, Bemerkungen));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_UNTERKONTO", DbType.String, LSQLServer, Unterkonto));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_ANLEGEN", DbType.DateTime, LSQLServer, Anlegen));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_KLASSE", DbType.Int32, LSQLServer, Klasse));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_KONTO_BELEGT", DbType.Int32, LSQLServer, Konto_belegt));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_KONTENART_GLIEDERUNG_EINFACH", DbType.Int32, LSQLServer, Kontenart_Gliederung_einfach));
                // Help.CInt turns the bool into an integer for the Int32 column, the reverse of
                // the Convert.ToBoolean used by the readers.
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_STEUERKENNUNG", DbType.Int32, LSQLServer, Help.CInt(Steuerkennung)));
                //Steuerkennung1
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_KONTENART_GLIEDERUNG_KOMPLEX", DbType.Int32, LSQLServer, Kontenart_Gliederung_komplex));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_ERLOESBERICHTIGUNG", DbType.String, LSQLServer, Erloesberichtigung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_SKONTO", DbType.Int32, LSQLServer, SKONTO));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_INDEX1", DbType.Int32, LSQLServer, INDEX1));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_INDEX2", DbType.Int32, LSQLServer, INDEX2));
                //
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_INDEX5", DbType.Double, LSQLServer, INDEX5));
                //
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_UST_VORANMELDUNG_SPALTE", DbType.Int32, LSQLServer, UST_Voranmeldung_Spalte));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_UST_VORANMELDUNG_KENNUNG", DbType.Int32, LSQLServer, UST_Voranmeldung_Kennung));
                //
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_UST_JAHRESMELDUNG_SPALTE", DbType.Int32, LSQLServer, UST_Jahresmeldung_Spalte));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_UST_JAHRESMELDUNG_KENNUNG", DbType.Int32, LSQLServer, UST_Jahresmeldung_Kennung));
                //
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_POS_GLIEDERUNG", DbType.Int32, LSQLServer, Pos_Gliederung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@ad_ID", DbType.Int32, LSQLServer, ad_ID));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_RESERVE1", DbType.String, LSQLServer, Reserve1));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_RESERVE2", DbType.String, LSQLServer, Reserve2));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_ONLINE", DbType.Int32, LSQLServer, Help.CInt(Online)));
                //
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_BANK", DbType.String, LSQLServer, Bank));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_BLZ", DbType.String, LSQLServer, BLZ));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_IBAN", DbType.String, LSQLServer, IBAN));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_BIC", DbType.String, LSQLServer, BIC));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_KONTONUMMER", DbType.String, LSQLServer, Kontonummer));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_KENNUNG1", DbType.Int32, LSQLServer, Help.CInt(BankingPinTan)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_KENNUNG1_TEXT", DbType.String, LSQLServer, BankingPinTan_Text));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_KENNUNG1_USER", DbType.String, LSQLServer, BankingPinTan_User));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_KENNWORT", DbType.String, LSQLServer, Kennwort));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_KENNUNG2", DbType.Int32, LSQLServer, Help.CInt(BankingHBCI)));
                //Annahme
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_KENNUNG2_TEXT", DbType.String, LSQLServer, BankingHBCI_Text));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_KENNUNG2_USER", DbType.String, LSQLServer, BankingHBCI_User));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_KENNUNG2_KENNWORT", DbType.String, LSQLServer, BankingHBCI_Kennwort));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_KENNUNG3", DbType.Int32, LSQLServer, Help.CInt(BankingDTA)));
                //Annahme
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_KENNUNG3_TEXT", DbType.String, LSQLServer, BankingDTA_Text));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_KENNUNG3_USER", DbType.String, LSQLServer, BankingDTA_User));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_KENNUNG3_KENNWORT", DbType.String, LSQLServer, BankingDTA_Kennwort));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_KENNUNG4", DbType.Int32, LSQLServer, Help.CInt(Kennung4)));
                //Annahme
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_KENNUNG4_TEXT", DbType.String, LSQLServer, Kennung4_Text));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_KENNUNG4_USER", DbType.String, LSQLServer, Kennung4_User));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_KENNUNG4_KENNWORT", DbType.String, LSQLServer, Kennung4_Kennwort));
                //
                
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_Sparkonto", DbType.Int32, LSQLServer, Help.CInt(Sparkonto)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_Kontosperre", DbType.Int32, LSQLServer, Help.CInt(KontoSperre)));

                //
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_SPALTE", DbType.Int32, LSQLServer, kp_SPALTE));
                // The keys come from the object's kp_ fields, which must be set first.
                // KontenplanDatenbank_aendern_ohneSumme sets them on the KontoDB slot; a direct
                // call on another object uses whatever those fields hold, since no reader sets
                // them.
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_ZEILE", DbType.Int32, LSQLServer, kp_ZEILE));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_BUCHUNGSJAHR", DbType.String, LSQLServer, kp_BUCHUNGSJAHR));
                //


             

                //innerhalb des try catchblocks!

                FIMANDatenbank.GetTimeout(cmd, LMandant);

                //**************************
                bopencon = FIMANDatenbank.conOpen(con);

                // Counts as success even when the WHERE matched nothing, because the returned row
                // count is ignored; the Save path checks existence with Vorhanden beforehand.
                cmd.ExecuteNonQuery();
                booRueckmeldung = true;
            }
            catch (Exception myException)
            {
                booRueckmeldung = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANKontenplan_change", myException);
                throw;
            }
            finally
            {
                //Kontenplandatenverbindung schliessen
                FIMANDatenbank.conClose(bopencon, con);
            }
            //
            return booRueckmeldung;
        }
        private bool Change(string LStr_SQL, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool booRueckmeldung = false;
            //
            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.CommandText = LStr_SQL;
            cmd.Connection = con;
            //
            bool bopencon = false;
            //
            try
            {
                //
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_NUMMER", DbType.String, LSQLServer, Nummer));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_KURZZEICHEN", DbType.String, LSQLServer, Kurzzeichen));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_NAMEN1", DbType.String, LSQLServer, Namen1));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_NAMEN2", DbType.String, LSQLServer, Namen2));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_NAMEN3", DbType.String, LSQLServer, Namen3));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_NAMEN4", DbType.String, LSQLServer, Namen4));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_NAMEN5", DbType.String, LSQLServer, Namen5));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_NAMEN6", DbType.String, LSQLServer, Namen6));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_Bemerkungen", DbType.String, LSQLServer, Bemerkungen));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_UNTERKONTO", DbType.String, LSQLServer, Unterkonto));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_ANLEGEN", DbType.DateTime, LSQLServer, Anlegen));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_KLASSE", DbType.Int32, LSQLServer, Klasse));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_KONTO_BELEGT", DbType.Int32, LSQLServer, Konto_belegt));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_KONTENART_GLIEDERUNG_EINFACH", DbType.Int32, LSQLServer, Kontenart_Gliederung_einfach));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_STEUERKENNUNG", DbType.Int32, LSQLServer, Help.CInt(Steuerkennung)));
                //Steuerkennung1
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_KONTENART_GLIEDERUNG_KOMPLEX", DbType.Int32, LSQLServer, Kontenart_Gliederung_komplex));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_ERLOESBERICHTIGUNG", DbType.String, LSQLServer, Erloesberichtigung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_SKONTO", DbType.Int32, LSQLServer, SKONTO));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_INDEX1", DbType.Int32, LSQLServer, INDEX1));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_INDEX2", DbType.Int32, LSQLServer, INDEX2));
                //
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_INDEX5", DbType.Double, LSQLServer, INDEX5));
                //
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_UST_VORANMELDUNG_SPALTE", DbType.Int32, LSQLServer, UST_Voranmeldung_Spalte));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_UST_VORANMELDUNG_KENNUNG", DbType.Int32, LSQLServer, UST_Voranmeldung_Kennung));
                //
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_UST_JAHRESMELDUNG_SPALTE", DbType.Int32, LSQLServer, UST_Jahresmeldung_Spalte));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_UST_JAHRESMELDUNG_KENNUNG", DbType.Int32, LSQLServer, UST_Jahresmeldung_Kennung));
                //
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_POS_GLIEDERUNG", DbType.Int32, LSQLServer, Pos_Gliederung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@ad_ID", DbType.Int32, LSQLServer, ad_ID));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_RESERVE1", DbType.String, LSQLServer, Reserve1));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_RESERVE2", DbType.String, LSQLServer, Reserve2));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_ONLINE", DbType.Int32, LSQLServer, Help.CInt(Online)));
                //
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_BANK", DbType.String, LSQLServer, Bank));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_BLZ", DbType.String, LSQLServer, BLZ));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_IBAN", DbType.String, LSQLServer, IBAN));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_BIC", DbType.String, LSQLServer, BIC));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_KONTONUMMER", DbType.String, LSQLServer, Kontonummer));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_KENNUNG1", DbType.Int32, LSQLServer, Help.CInt(BankingPinTan)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_KENNUNG1_TEXT", DbType.String, LSQLServer, BankingPinTan_Text));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_KENNUNG1_USER", DbType.String, LSQLServer, BankingPinTan_User));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_KENNWORT", DbType.String, LSQLServer, Kennwort));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_KENNUNG2", DbType.Int32, LSQLServer, Help.CInt(BankingHBCI)));
                //Annahme
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_KENNUNG2_TEXT", DbType.String, LSQLServer, BankingHBCI_Text));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_KENNUNG2_USER", DbType.String, LSQLServer, BankingHBCI_User));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_KENNUNG2_KENNWORT", DbType.String, LSQLServer, BankingHBCI_Kennwort));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_KENNUNG3", DbType.Int32, LSQLServer, Help.CInt(BankingDTA)));
                //Annahme
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_KENNUNG3_TEXT", DbType.String, LSQLServer, BankingDTA_Text));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_KENNUNG3_USER", DbType.String, LSQLServer, BankingDTA_User));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_KENNUNG3_KENNWORT", DbType.String, LSQLServer, BankingDTA_Kennwort));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_KENNUNG4", DbType.Int32, LSQLServer, Help.CInt(Kennung4)));
                //Annahme
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_KENNUNG4_TEXT", DbType.String, LSQLServer, Kennung4_Text));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_KENNUNG4_USER", DbType.String, LSQLServer, Kennung4_User));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_KENNUNG4_KENNWORT", DbType.String, LSQLServer, Kennung4_Kennwort));
                //
                //
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_SUMME_SOLL", DbType.Double, LSQLServer, Summe_Soll));
                // The two sum parameters are the only difference from ChangeOhneSumme; they sit
                // between the Kennung4 group and Sparkonto in both the SET list and this parameter
                // list.
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_SUMME_HABEN", DbType.Double, LSQLServer, Summe_Haben));
                //


                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_Sparkonto", DbType.Int32, LSQLServer, Help.CInt(Sparkonto)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_Kontosperre", DbType.Int32, LSQLServer, Help.CInt(KontoSperre)));

                //
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_SPALTE", DbType.Int32, LSQLServer, kp_SPALTE));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_ZEILE", DbType.Int32, LSQLServer, kp_ZEILE));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kp_BUCHUNGSJAHR", DbType.String, LSQLServer, kp_BUCHUNGSJAHR));
                //




                //innerhalb des try catchblocks!

                FIMANDatenbank.GetTimeout(cmd, LMandant);

                //**************************
                bopencon = FIMANDatenbank.conOpen(con);

                // As in the other writers, the affected row count is not checked.
                cmd.ExecuteNonQuery();
                booRueckmeldung = true;
            }
            catch (Exception myException)
            {
                booRueckmeldung = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANKontenplan_change", myException);
                throw;
            }
            finally
            {
                //Kontenplandatenverbindung schliessen
                FIMANDatenbank.conClose(bopencon, con);
            }
            //
            return booRueckmeldung;
        }

        /// <summary>
        /// Applies the length limits, then builds an UPDATE of every mapped column except the two
        /// sums and kp_ID, keyed on kp_SPALTE, kp_ZEILE and kp_BUCHUNGSJAHR. Pruefen runs before
        /// the try block, so an error there is not logged by this method.
        /// </summary>
        public bool ChangeOhneSumme(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool booRueckmeldung = false;
            //Prüfung Einhaltung-> Zeichenlänge

            Pruefen(LSQLServer);
            //sqlbefehle
            try
            {
                //

                string query = "Update FiBuKONTENPLAN set ";
                // The statement is assembled from fixed strings only; all values travel as
                // parameters.
                query += "kp_NUMMER = @kp_NUMMER,";
                query += "kp_KURZZEICHEN = @kp_KURZZEICHEN,";
                query += "kp_NAMEN1 = @kp_NAMEN1,";
                query += "kp_NAMEN2 = @kp_NAMEN2,";
                query += "kp_NAMEN3 = @kp_NAMEN3,";
                query += "kp_NAMEN4 = @kp_NAMEN4,";
                query += "kp_NAMEN5 = @kp_NAMEN5,";
                query += "kp_NAMEN6 = @kp_NAMEN6,";
                query += "kp_Bemerkungen = @kp_Bemerkungen,";
                query += "kp_UNTERKONTO = @kp_UNTERKONTO,";
                query += "kp_ANLEGEN = @kp_ANLEGEN,";
                query += "kp_KLASSE = @kp_KLASSE,";
                query += "kp_KONTO_BELEGT = @kp_KONTO_BELEGT,";
                query += "kp_KONTENART_GLIEDERUNG_EINFACH = @kp_KONTENART_GLIEDERUNG_EINFACH,";
                query += "kp_STEUERKENNUNG = @kp_STEUERKENNUNG,";
                query += "kp_KONTENART_GLIEDERUNG_KOMPLEX = @kp_KONTENART_GLIEDERUNG_KOMPLEX,";
                query += "kp_ERLOESBERICHTIGUNG = @kp_ERLOESBERICHTIGUNG,";
                query += "kp_SKONTO = @kp_SKONTO,";
                query += "kp_INDEX1 = @kp_INDEX1,";
                query += "kp_INDEX2 = @kp_INDEX2,";
                query += "kp_INDEX5 = @kp_INDEX5,";
                query += "kp_UST_VORANMELDUNG_SPALTE = @kp_UST_VORANMELDUNG_SPALTE,";
                query += "kp_UST_VORANMELDUNG_KENNUNG = @kp_UST_VORANMELDUNG_KENNUNG,";
                query += "kp_UST_JAHRESMELDUNG_SPALTE = @kp_UST_JAHRESMELDUNG_SPALTE,";
                query += "kp_UST_JAHRESMELDUNG_KENNUNG = @kp_UST_JAHRESMELDUNG_KENNUNG,";
                query += "kp_POS_GLIEDERUNG = @kp_POS_GLIEDERUNG,";
                query += "ad_ID = @ad_ID,";
                query += "kp_RESERVE1 = @kp_RESERVE1,";
                query += "kp_RESERVE2 = @kp_RESERVE2,";
                query += "kp_ONLINE = @kp_ONLINE,";
                query += "kp_BANK = @kp_BANK,";
                query += "kp_BLZ = @kp_BLZ,";
                query += "kp_IBAN = @kp_IBAN,";
                query += "kp_BIC = @kp_BIC,";
                query += "kp_KONTONUMMER = @kp_KONTONUMMER,";
                query += "kp_KENNUNG1 = @kp_KENNUNG1,";
                query += "kp_KENNUNG1_TEXT = @kp_KENNUNG1_TEXT,";
                query += "kp_KENNUNG1_USER = @kp_KENNUNG1_USER,";
                query += "kp_KENNWORT = @kp_KENNWORT,";
                query += "kp_KENNUNG2 = @kp_KENNUNG2,";
                query += "kp_KENNUNG2_TEXT = @kp_KENNUNG2_TEXT,";
                query += "kp_KENNUNG2_USER = @kp_KENNUNG2_USER,";
                query += "kp_KENNUNG2_KENNWORT = @kp_KENNUNG2_KENNWORT,";
                query += "kp_KENNUNG3 = @kp_KENNUNG3,";
                query += "kp_KENNUNG3_TEXT = @kp_KENNUNG3_TEXT,";
                query += "kp_KENNUNG3_USER = @kp_KENNUNG3_USER,";
                query += "kp_KENNUNG3_KENNWORT =@kp_KENNUNG3_KENNWORT,";
                query += "kp_KENNUNG4 = @kp_KENNUNG4,";
                query += "kp_KENNUNG4_TEXT = @kp_KENNUNG4_TEXT,";
                query += "kp_KENNUNG4_USER = @kp_KENNUNG4_USER,";
                query += "kp_KENNUNG4_KENNWORT = @kp_KENNUNG4_KENNWORT,";
                //
                //
                query += "kp_Sparkonto = @kp_Sparkonto, ";
                // The last SET item has no comma, and its trailing space separates it from WHERE;
                // a column appended after it needs a comma added here.
                query += "kp_Kontosperre = @kp_Kontosperre ";

                //
                query += "WHERE kp_SPALTE= @kp_SPALTE And kp_ZEILE= @kp_ZEILE And kp_BUCHUNGSJAHR = @kp_BUCHUNGSJAHR";

                // A new connection per update, handed to the private overload, which opens and
                // closes it.
                DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                // The private overload binds the key fields from this object, so kp_SPALTE,
                // kp_ZEILE and kp_BUCHUNGSJAHR must already be set.
                booRueckmeldung = ChangeOhneSumme(query, con, LMandant, LSQLServer);

            }
            catch (Exception myException)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANKontenplan_change", myException);
                throw;
            }
            //
            return booRueckmeldung;
        }



        /// <summary>
        /// Same as ChangeOhneSumme, but the SET list also writes kp_SUMME_SOLL and kp_SUMME_HABEN,
        /// so the stored totals become this object's values.
        /// </summary>
        public bool Change(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool booRueckmeldung = false;
            //Prüfung Einhaltung-> Zeichenlänge

            Pruefen(LSQLServer);
            //sqlbefehle
            try
            {
                //

                string query = "Update FiBuKONTENPLAN set ";
                query += "kp_NUMMER = @kp_NUMMER,";
                query += "kp_KURZZEICHEN = @kp_KURZZEICHEN,";
                query += "kp_NAMEN1 = @kp_NAMEN1,";
                query += "kp_NAMEN2 = @kp_NAMEN2,";
                query += "kp_NAMEN3 = @kp_NAMEN3,";
                query += "kp_NAMEN4 = @kp_NAMEN4,";
                query += "kp_NAMEN5 = @kp_NAMEN5,";
                query += "kp_NAMEN6 = @kp_NAMEN6,";
                query += "kp_Bemerkungen = @kp_Bemerkungen,";
                query += "kp_UNTERKONTO = @kp_UNTERKONTO,";
                query += "kp_ANLEGEN = @kp_ANLEGEN,";
                query += "kp_KLASSE = @kp_KLASSE,";
                query += "kp_KONTO_BELEGT = @kp_KONTO_BELEGT,";
                query += "kp_KONTENART_GLIEDERUNG_EINFACH = @kp_KONTENART_GLIEDERUNG_EINFACH,";
                query += "kp_STEUERKENNUNG = @kp_STEUERKENNUNG,";
                query += "kp_KONTENART_GLIEDERUNG_KOMPLEX = @kp_KONTENART_GLIEDERUNG_KOMPLEX,";
                query += "kp_ERLOESBERICHTIGUNG = @kp_ERLOESBERICHTIGUNG,";
                query += "kp_SKONTO = @kp_SKONTO,";
                query += "kp_INDEX1 = @kp_INDEX1,";
                query += "kp_INDEX2 = @kp_INDEX2,";
                query += "kp_INDEX5 = @kp_INDEX5,";
                query += "kp_UST_VORANMELDUNG_SPALTE = @kp_UST_VORANMELDUNG_SPALTE,";
                query += "kp_UST_VORANMELDUNG_KENNUNG = @kp_UST_VORANMELDUNG_KENNUNG,";
                query += "kp_UST_JAHRESMELDUNG_SPALTE = @kp_UST_JAHRESMELDUNG_SPALTE,";
                query += "kp_UST_JAHRESMELDUNG_KENNUNG = @kp_UST_JAHRESMELDUNG_KENNUNG,";
                query += "kp_POS_GLIEDERUNG = @kp_POS_GLIEDERUNG,";
                query += "ad_ID = @ad_ID,";
                query += "kp_RESERVE1 = @kp_RESERVE1,";
                query += "kp_RESERVE2 = @kp_RESERVE2,";
                query += "kp_ONLINE = @kp_ONLINE,";
                query += "kp_BANK = @kp_BANK,";
                query += "kp_BLZ = @kp_BLZ,";
                query += "kp_IBAN = @kp_IBAN,";
                query += "kp_BIC = @kp_BIC,";
                query += "kp_KONTONUMMER = @kp_KONTONUMMER,";
                query += "kp_KENNUNG1 = @kp_KENNUNG1,";
                query += "kp_KENNUNG1_TEXT = @kp_KENNUNG1_TEXT,";
                query += "kp_KENNUNG1_USER = @kp_KENNUNG1_USER,";
                query += "kp_KENNWORT = @kp_KENNWORT,";
                query += "kp_KENNUNG2 = @kp_KENNUNG2,";
                query += "kp_KENNUNG2_TEXT = @kp_KENNUNG2_TEXT,";
                query += "kp_KENNUNG2_USER = @kp_KENNUNG2_USER,";
                query += "kp_KENNUNG2_KENNWORT = @kp_KENNUNG2_KENNWORT,";
                query += "kp_KENNUNG3 = @kp_KENNUNG3,";
                query += "kp_KENNUNG3_TEXT = @kp_KENNUNG3_TEXT,";
                query += "kp_KENNUNG3_USER = @kp_KENNUNG3_USER,";
                query += "kp_KENNUNG3_KENNWORT =@kp_KENNUNG3_KENNWORT,";
                query += "kp_KENNUNG4 = @kp_KENNUNG4,";
                query += "kp_KENNUNG4_TEXT = @kp_KENNUNG4_TEXT,";
                query += "kp_KENNUNG4_USER = @kp_KENNUNG4_USER,";
                query += "kp_KENNUNG4_KENNWORT = @kp_KENNUNG4_KENNWORT,";
                // These two SET items are what Save writes on top of Save_ohneSumme.
                query += "kp_SUMME_SOLL = @kp_SUMME_SOLL,";
                query += "kp_SUMME_HABEN = @kp_SUMME_HABEN, ";
                //
                query += "kp_Sparkonto = @kp_Sparkonto, ";
                query += "kp_Kontosperre = @kp_Kontosperre ";

                //
                query += "WHERE kp_SPALTE= @kp_SPALTE And kp_ZEILE= @kp_ZEILE And kp_BUCHUNGSJAHR = @kp_BUCHUNGSJAHR";

                //




                DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                // The private Change binds the two sum parameters this statement needs.
                booRueckmeldung = Change(query, con, LMandant, LSQLServer);

            }
            catch (Exception myException)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANKontenplan_change", myException);
                throw;
            }
            //
            return booRueckmeldung;
        }
        //

        //
        //Prüfung und ggf. kürzen der staterfeldgrößen
        private void Pruefen(SQLDatenbank LSQLServer)
        {
            //
            //bei Bedarf Ändern der Länge!!!!
            Nummer = Help.LaengePruefung(Nummer, 15);

            // Applies the same limits as DBpruefen, but to this object and without touching
            // Anlegen; each field's result from Help.LaengePruefung replaces the field.
            Kurzzeichen = Help.LaengePruefung(Kurzzeichen, 15);
            Namen1 = Help.LaengePruefung(Namen1, 40);
            Namen2 = Help.LaengePruefung(Namen2, 40);
            Namen3 = Help.LaengePruefung(Namen3, 40);
            Namen4 = Help.LaengePruefung(Namen4, 40);
            Namen5 = Help.LaengePruefung(Namen5, 40);
            Namen6 = Help.LaengePruefung(Namen6, 40);
            // Uses the class constant, so this limit and the one in DBpruefen come from one place.
            Bemerkungen = Help.LaengePruefung(Bemerkungen, FIMANKontenplan.GCInt_MaxLaengeBemerkungen);
            Unterkonto = Help.LaengePruefung(Unterkonto, 15);
            Erloesberichtigung = Help.LaengePruefung(Erloesberichtigung, 15);
            Reserve1 = Help.LaengePruefung(Reserve1, 40);
            Reserve2 = Help.LaengePruefung(Reserve2, 40);
            Bank = Help.LaengePruefung(Bank, 40);
            // Limits differ per field, such as 8 for BLZ and 11 for BIC; on the update path both
            // this method and DBpruefen run, so their values should match.
            BLZ = Help.LaengePruefung(BLZ, 8);
            IBAN = Help.LaengePruefung(IBAN, 34);
            BIC = Help.LaengePruefung(BIC, 11);
            Kontonummer = Help.LaengePruefung(Kontonummer, 15);
            BankingPinTan_Text = Help.LaengePruefung(BankingPinTan_Text, 40);
            BankingPinTan_User = Help.LaengePruefung(BankingPinTan_User, 40);
            Kennwort = Help.LaengePruefung(Kennwort, 40);
            BankingHBCI_Text = Help.LaengePruefung(BankingHBCI_Text, 40);
            BankingHBCI_User = Help.LaengePruefung(BankingHBCI_User, 40);
            BankingHBCI_Kennwort = Help.LaengePruefung(BankingHBCI_Kennwort, 40);
            BankingDTA_Text = Help.LaengePruefung(BankingDTA_Text, 40);
            BankingDTA_User = Help.LaengePruefung(BankingDTA_User, 40);
            BankingDTA_Kennwort = Help.LaengePruefung(BankingDTA_Kennwort, 40);
            Kennung4_Text = Help.LaengePruefung(Kennung4_Text, 40);
            Kennung4_User = Help.LaengePruefung(Kennung4_User, 40);
            // The Kennung4 group uses the same limit of 40 as the other three credential groups.
            Kennung4_Kennwort = Help.LaengePruefung(Kennung4_Kennwort, 40);
        
    }
}
}
