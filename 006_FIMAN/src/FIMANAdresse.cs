using HtmlAgilityPack;
using Newtonsoft.Json;
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.Common;
using System.Linq;
using System.Management;
using System.Windows.Forms;

namespace FIMAN
{
    /// <summary>
    /// One address row of table DRAVENO. Instance methods read, add, change and delete a row; static
    /// methods fill a list box by key search and move the key and number between form controls.
    /// </summary>
    public class FIMANAdresse
    {
        /// <summary>
        /// Shared by all instances, since it is static.
        /// </summary>
        public static bool Adressen_Anzeige;
        /// <summary>
        /// Static, so one value holds for the whole process; starts at 0.
        /// </summary>
        public static double Max_Darstellung_Adressen = 0;
        /// <summary>
        /// Maximum length for WWW, used by Pruefen when trimming.
        /// </summary>
        public const int Laenge_WWW = 255;

        /// <summary>
        ///  Datenbank: DRAVENO
        /// </summary>
        public int NR { get; set; } // int

        /// <summary>
        ///  Datenbank: SCHLUESSEL Länge 40
        /// </summary>
        public string SCHLUESSEL { get; set; } // Char 40

        /// <summary>
        ///  Datenbank: ANREDE Länge 15
        /// </summary>
        public string ANREDE { get; set; } // Char 15

        /// <summary>
        ///  Datenbank: NACHNAME Länge 30
        /// </summary>
        public string NACHNAME { get; set; } // Char 30

        /// <summary>
        ///  Datenbank: VORNAME Länge 30
        /// </summary>
        public string VORNAME { get; set; } // Char 30

        /// <summary>
        ///  Datenbank: TITEL Länge 40
        /// </summary>
        public string TITEL { get; set; } // Char 40

        /// <summary>
        ///  Datenbank: straße Länge 50
        /// </summary>
        public string STRAßE { get; set; } // Char 50

        /// <summary>
        ///  Datenbank: plz1 Länge 8
        /// </summary>
        public string PLZ1 { get; set; } // Char 8

        /// <summary>
        ///  Datenbank: ort1 Länge 50
        /// </summary>
        public string ORT1 { get; set; } // Char 50

        /// <summary>
        ///  Datenbank: postfach Länge 10
        /// </summary>
        public string POSTFACH { get; set; } // Char 10

        /// <summary>
        ///  Datenbank: plz2 Länge 8
        /// </summary>
        public string PLZ2 { get; set; } // Char 8

        /// <summary>
        ///  Datenbank: ort2 Länge 50
        /// </summary>
        public string ORT2 { get; set; } // Char 50


        /// <summary>
        ///  Datenbank: TELEFON Länge 25
        /// </summary>
        public string TELEFON { get; set; } // Char 25

        /// <summary>
        ///  Datenbank: TELEFAX Länge 50
        /// </summary>
        public string TELEFAX { get; set; } // Char 50

        /// <summary>
        ///  Datenbank: GEBURTSTAG
        /// </summary>
        public double GEBURTSTAG { get; set; } // Date

        /// <summary>
        ///  Datenbank: BERUF Länge 40
        /// </summary>
        public string BERUF { get; set; } // Char 40

        /// <summary>
        ///  Datenbank: KUNDEN-NR Länge 40
        /// </summary>
        public string KUNDENNR { get; set; } // Char 40

        /// <summary>
        ///  Datenbank: Zahlungsziel Länge 40
        /// </summary>
        public string ZAHLUNGSZIEL { get; set; } // Char 40

        /// <summary>
        /// wichtig festlegung brache
        /// </summary>
        public string BRANCHE { get; set; }

        /// <summary>
        ///  Datenbank: Konto_Ford/ Debitorenkonto Länge 15
        /// </summary>
        public string KONTO_FORD { get; set; } // Char 15

        /// <summary>
        ///  Datenbank: konto_erlöse/Ersatzkonto Länge 15
        /// </summary>
        public string KONTO_ERLÖSE { get; set; } // Char 15

        /// <summary>
        ///  Datenbank: Bank Länge 27
        /// </summary>
        public string BANK { get; set; } // Char 27

        /// <summary>
        ///  Datenbank: BLZ Länge 8
        /// </summary>
        public string BLZ { get; set; } // Char 8

        /// <summary>
        ///  Datenbank: KONTO Länge 15
        /// </summary>
        public string KONTO { get; set; } // Char 15

        /// <summary>
        ///  Datenbank: IBAN Länge 34
        /// </summary>
        public string IBAN { get; set; } // Char 34

        /// <summary>
        ///  Datenbank: BIC Länge 11
        /// </summary>
        public string BIC { get; set; } // Char 11

        public string RESERVE1 { get; set; } // Char 40
        public string RESERVE2 { get; set; } // Char 40
        public string BEMERKUNG { get; set; }
        public int INDEX1 { get; set; }
        public int LEER { get; set; }
        public double ANGELEGT { get; set; } // Date
        public string WWW { get; set; }


        /// <summary>
        ///  Delete DRAVENO
        /// </summary>
        public bool Delete(int LInt_Nr, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool Ergebnis = false;
            try
            {
                // The number is formatted from an int, so the statement text only ever holds
                // digits and an optional minus sign.
                Ergebnis = FIMANDatenbank.Datenbank_Befehl("Delete From DRAVENO WHERE NR = " + LInt_Nr.ToString(), LSQLServer, LMandant);
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAdresse_delete", ex);
                throw;
            }
            // Returns whatever the command helper reports; a failure is logged and rethrown, so
            // callers see either an exception or that result, never a silent false from an
            // exception.
            return Ergebnis;
        }

        public bool Read(int LInt_Nr, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string LStr_SQL = "Select * from DRAVENO where NR= @NR";
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            List<DbParameter> ParameterListe = new List<DbParameter>();
            ParameterListe.Add(FIMANDatenbank.Parameter("@Nr", DbType.Int32, LSQLServer, LInt_Nr));
            return Read(LStr_SQL, con, ParameterListe, LSQLServer, LMandant);
        }
        private bool Read(string LStrSQL, DbConnection con, List<DbParameter> ParameterListe, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool Erg = false;
            DbCommand Befehl = FIMANDatenbank.Command(LSQLServer);
            Befehl.Connection = con;

            bool Verbindung_offen = false;
            try
            {
                FIMANDatenbank.GetTimeout(Befehl, LMandant);
                Befehl.CommandText = LStrSQL;
                foreach (DbParameter ParameterWert in ParameterListe)
                {
                    // The parameters are rebuilt from name, type and value instead of reusing the
                    // passed objects, so the list a caller built is not attached to this command.
                    Befehl.Parameters.Add(FIMANDatenbank.Parameter(ParameterWert.ParameterName, ParameterWert.DbType, LSQLServer, ParameterWert.Value));
                }
                // The open state is remembered so the finally block can hand it to conClose, which
                // then decides whether this call is the one that closes the connection.
                Verbindung_offen = FIMANDatenbank.conOpen(con);
                Erg = Auslesen(Befehl);
            }
            catch (Exception ex)
            {
                Erg = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAdresse_read", ex);
                throw;
            }
            finally
            {
                // Runs on success and on the rethrown exception alike, so the connection is
                // released either way.
                FIMANDatenbank.conClose(Verbindung_offen, con);
            }
            return Erg;
        }
        private bool Auslesen(DbCommand cmd)
        {
            bool Erg = false;
            try
            {
                // Every matching row overwrites the same properties, so if more than one row came
                // back the object would hold the last one. With no row the properties keep their
                // previous values and the method returns false.
                using (DbDataReader Reader = cmd.ExecuteReader())

                while (Reader.Read() == true)
                {
                    // Column names are passed in mixed case to the reader helper, so changing
                    // their spelling here must match how that helper looks up columns.
                    this.NR = FIMANDatenbank.IntMyDataReader(Reader, "nr");
                    this.SCHLUESSEL = FIMANDatenbank.StringMyDataReader(Reader, "schluessel");
                    this.ANREDE = FIMANDatenbank.StringMyDataReader(Reader, "anrede");
                    this.NACHNAME = FIMANDatenbank.StringMyDataReader(Reader, "Nachname");
                    this.VORNAME = FIMANDatenbank.StringMyDataReader(Reader, "Vorname");
                    this.TITEL = FIMANDatenbank.StringMyDataReader(Reader, "titel");
                    this.STRAßE = FIMANDatenbank.StringMyDataReader(Reader, "straße");
                    this.PLZ1 = FIMANDatenbank.StringMyDataReader(Reader, "plz1");
                    this.ORT1 = FIMANDatenbank.StringMyDataReader(Reader, "ort1");
                    this.POSTFACH = FIMANDatenbank.StringMyDataReader(Reader, "postfach");
                    this.PLZ2 = FIMANDatenbank.StringMyDataReader(Reader, "plz2");
                    this.ORT2 = FIMANDatenbank.StringMyDataReader(Reader, "ort2");
                    this.TELEFON = FIMANDatenbank.StringMyDataReader(Reader, "telefon");
                    this.TELEFAX = FIMANDatenbank.StringMyDataReader(Reader, "telefax");
                    this.GEBURTSTAG = FIMANDatenbank.DoubleMyDataReader(Reader, "geburtstag");
                    this.BERUF = FIMANDatenbank.StringMyDataReader(Reader, "beruf");
                    this.KUNDENNR = FIMANDatenbank.StringMyDataReader(Reader, "kundennr");
                    this.ZAHLUNGSZIEL = FIMANDatenbank.StringMyDataReader(Reader, "zahlungsziel");
                    this.BRANCHE = FIMANDatenbank.StringMyDataReader(Reader, "branche");
                    this.KONTO_FORD = FIMANDatenbank.StringMyDataReader(Reader, "konto_ford");
                    this.KONTO_ERLÖSE = FIMANDatenbank.StringMyDataReader(Reader, "konto_erlöse");
                    this.BANK = FIMANDatenbank.StringMyDataReader(Reader, "bank");
                    this.BLZ = FIMANDatenbank.StringMyDataReader(Reader, "blz");
                    this.KONTO = FIMANDatenbank.StringMyDataReader(Reader, "konto");
                    this.IBAN = FIMANDatenbank.StringMyDataReader(Reader, "iban");
                    this.BIC = FIMANDatenbank.StringMyDataReader(Reader, "bic");
                    this.RESERVE1 = FIMANDatenbank.StringMyDataReader(Reader, "reserve1");
                    this.INDEX1 = FIMANDatenbank.IntMyDataReader(Reader, "index1");
                    this.LEER = FIMANDatenbank.IntMyDataReader(Reader, "leer");
                    this.ANGELEGT = FIMANDatenbank.DoubleMyDataReader(Reader, "angelegt");
                    this.RESERVE2 = FIMANDatenbank.StringMyDataReader(Reader, "reserve2");
                    this.BEMERKUNG = FIMANDatenbank.StringMyDataReader(Reader, "bemerkung");
                    this.WWW = FIMANDatenbank.StringMyDataReader(Reader, "WWW");
                    Erg = true;
                }
            }
            catch (Exception ex)
            {
                Erg = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAdresse_auslesen", ex);
                throw;
            }
            return Erg;
        }


        public bool Change(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string SQL_Str = "Update DRAVENO set schluessel = @schluessel, ";
            SQL_Str += "anrede = @anrede, ";
            SQL_Str += "nachname = @nachname, ";
            SQL_Str += "vorname = @vorname, ";
            SQL_Str += "titel = @titel, ";
            SQL_Str += "postfach = @postfach, ";
            SQL_Str += "plz1 = @plz1, ";
            SQL_Str += "ort1 = @ort1, ";
            SQL_Str += "straße = @straße, ";

            SQL_Str += "plz2 = @plz2, ";
            SQL_Str += "ort2 = @ort2, ";

            SQL_Str += "telefon = @telefon, ";
            SQL_Str += "telefax = @telefax, ";
            SQL_Str += "geburtstag = @geburtstag, ";
            SQL_Str += "beruf = @beruf, ";
            SQL_Str += "kundennr = @kundennr, ";
            SQL_Str += "zahlungsziel = @zahlungsziel, ";
            SQL_Str += "index1 = @index1, ";
            SQL_Str += "leer = @leer, ";
            SQL_Str += "angelegt = @angelegt, ";

            SQL_Str += "bank = @bank, ";
            SQL_Str += "blz = @blz, ";
            SQL_Str += "konto = @konto, ";
            SQL_Str += "iban = @iban, ";
            SQL_Str += "bic = @bic, ";

            SQL_Str += "konto_ford = @konto_ford, ";
            SQL_Str += "konto_erlöse = @konto_erlöse, ";

            SQL_Str += "branche = @branche, ";

            SQL_Str += "reserve1 = @reserve1, ";
            SQL_Str += "reserve2 = @reserve2, ";
            SQL_Str += "WWW = @WWW, ";
            SQL_Str += "bemerkung = @bemerkung ";
            SQL_Str += "WHERE NR = @NR";

            // Lengths are trimmed before any parameter is built, because the parameters read the
            // property values when they are created; trimming later would not reach the database.
            this.Pruefen(LSQLServer);

            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            return Change(SQL_Str, con, LSQLServer, LMandant);
        }
        /// <summary>
        /// Cuts each text property to its column length so the statement does not fail on overlong
        /// input. This changes the object itself, so the caller sees the trimmed values afterwards.
        /// BEMERKUNG uses a limit that depends on the database, WWW uses Laenge_WWW (255).
        /// </summary>
        private void Pruefen(SQLDatenbank LSQLServer)
        {
            this.SCHLUESSEL = Help.LaengePruefung(this.SCHLUESSEL, 40);
            this.ANREDE = Help.LaengePruefung(this.ANREDE, 15);
            this.NACHNAME = Help.LaengePruefung(this.NACHNAME, 30);
            this.VORNAME = Help.LaengePruefung(this.VORNAME, 30);
            this.TITEL = Help.LaengePruefung(this.TITEL, 40);
            this.STRAßE = Help.LaengePruefung(this.STRAßE, 50);
            this.PLZ1 = Help.LaengePruefung(this.PLZ1, 8);
            this.ORT1 = Help.LaengePruefung(this.ORT1, 50);
            this.POSTFACH = Help.LaengePruefung(this.POSTFACH, 10);
            this.PLZ2 = Help.LaengePruefung(this.PLZ2, 8);
            this.ORT2 = Help.LaengePruefung(this.ORT2, 50);
            this.TELEFON = Help.LaengePruefung(this.TELEFON, 25);
            this.TELEFAX = Help.LaengePruefung(this.TELEFAX, 50);
            this.BERUF = Help.LaengePruefung(this.BERUF, 40);
            this.KUNDENNR = Help.LaengePruefung(this.KUNDENNR, 40);
            this.ZAHLUNGSZIEL = Help.LaengePruefung(this.ZAHLUNGSZIEL, 40);
            this.BRANCHE = Help.LaengePruefung(this.BRANCHE, 40);

            this.KONTO_FORD = Help.LaengePruefung(this.KONTO_FORD, 15);
            this.KONTO_ERLÖSE = Help.LaengePruefung(this.KONTO_ERLÖSE, 15);

            this.BANK = Help.LaengePruefung(this.BANK, 27);
            this.BLZ = Help.LaengePruefung(this.BLZ, 8);
            this.KONTO = Help.LaengePruefung(this.KONTO, 15);
            this.IBAN = Help.LaengePruefung(this.IBAN, 34);
            this.BIC = Help.LaengePruefung(this.BIC, 11);

            this.RESERVE1 = Help.LaengePruefung(this.RESERVE1, 40);
            this.RESERVE2 = Help.LaengePruefung(this.RESERVE2, 40);
            this.WWW = Help.LaengePruefung(this.WWW, Laenge_WWW);
            this.BEMERKUNG = Help.LaengePruefung(this.BEMERKUNG, Konstante.MaxLaenge_Nachrichtenfeld(LSQLServer));

        }

        private bool Change(string LStr_SQL, DbConnection con, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool Erg = false;
            // The using block disposes the connection passed in when the update ends, so the
            // connection object cannot be reused after Change returns.
            using (con)
            {
                DbCommand CMD = FIMANDatenbank.Command(LSQLServer);
                CMD.CommandText = LStr_SQL;
                CMD.Connection = con;

                CMD.Parameters.Add(FIMANDatenbank.Parameter("@schluessel", DbType.String, LSQLServer, this.SCHLUESSEL));
                CMD.Parameters.Add(FIMANDatenbank.Parameter("@anrede", DbType.String, LSQLServer, this.ANREDE));
                CMD.Parameters.Add(FIMANDatenbank.Parameter("@nachname", DbType.String, LSQLServer, this.NACHNAME));
                CMD.Parameters.Add(FIMANDatenbank.Parameter("@vorname", DbType.String, LSQLServer, this.VORNAME));
                CMD.Parameters.Add(FIMANDatenbank.Parameter("@titel", DbType.String, LSQLServer, this.TITEL));
                CMD.Parameters.Add(FIMANDatenbank.Parameter("@postfach", DbType.String, LSQLServer, this.POSTFACH));
                CMD.Parameters.Add(FIMANDatenbank.Parameter("@plz1", DbType.String, LSQLServer, this.PLZ1));
                CMD.Parameters.Add(FIMANDatenbank.Parameter("@ort1", DbType.String, LSQLServer, this.ORT1));
                CMD.Parameters.Add(FIMANDatenbank.Parameter("@straße", DbType.String, LSQLServer, this.STRAßE));
                CMD.Parameters.Add(FIMANDatenbank.Parameter("@plz2", DbType.String, LSQLServer, this.PLZ2));
                CMD.Parameters.Add(FIMANDatenbank.Parameter("@ort2", DbType.String, LSQLServer, this.ORT2));
                CMD.Parameters.Add(FIMANDatenbank.Parameter("@telefon", DbType.String, LSQLServer, this.TELEFON));
                CMD.Parameters.Add(FIMANDatenbank.Parameter("@telefax", DbType.String, LSQLServer, this.TELEFAX));
                CMD.Parameters.Add(FIMANDatenbank.Parameter("@geburtstag", DbType.Double, LSQLServer, this.GEBURTSTAG));
                CMD.Parameters.Add(FIMANDatenbank.Parameter("@beruf", DbType.String, LSQLServer, this.BERUF));
                CMD.Parameters.Add(FIMANDatenbank.Parameter("@kundennr", DbType.String, LSQLServer, this.KUNDENNR));
                CMD.Parameters.Add(FIMANDatenbank.Parameter("@zahlungsziel", DbType.String, LSQLServer, this.ZAHLUNGSZIEL));
                CMD.Parameters.Add(FIMANDatenbank.Parameter("@index1", DbType.Int32, LSQLServer, this.INDEX1));
                CMD.Parameters.Add(FIMANDatenbank.Parameter("@leer", DbType.Int32, LSQLServer, this.LEER));
                CMD.Parameters.Add(FIMANDatenbank.Parameter("@angelegt", DbType.Double, LSQLServer, this.ANGELEGT));

                CMD.Parameters.Add(FIMANDatenbank.Parameter("@bank", DbType.String, LSQLServer, this.BANK));
                CMD.Parameters.Add(FIMANDatenbank.Parameter("@blz", DbType.String, LSQLServer, this.BLZ));
                CMD.Parameters.Add(FIMANDatenbank.Parameter("@konto", DbType.String, LSQLServer, this.KONTO));
                CMD.Parameters.Add(FIMANDatenbank.Parameter("@iban", DbType.String, LSQLServer, this.IBAN));
                CMD.Parameters.Add(FIMANDatenbank.Parameter("@bic", DbType.String, LSQLServer, this.BIC));

                CMD.Parameters.Add(FIMANDatenbank.Parameter("@konto_ford", DbType.String, LSQLServer, this.KONTO_FORD));
                CMD.Parameters.Add(FIMANDatenbank.Parameter("@konto_erlöse", DbType.String, LSQLServer, this.KONTO_ERLÖSE));

                CMD.Parameters.Add(FIMANDatenbank.Parameter("@branche", DbType.String, LSQLServer, this.BRANCHE));

                CMD.Parameters.Add(FIMANDatenbank.Parameter("@reserve1", DbType.String, LSQLServer, this.RESERVE1));
                CMD.Parameters.Add(FIMANDatenbank.Parameter("@reserve2", DbType.String, LSQLServer, this.RESERVE2));
                CMD.Parameters.Add(FIMANDatenbank.Parameter("@WWW", DbType.String, LSQLServer, this.WWW));
                CMD.Parameters.Add(FIMANDatenbank.Parameter("@bemerkung", DbType.String, LSQLServer, this.BEMERKUNG));

                // NR selects the row to update; it is not part of the SET list, so the key itself
                // never changes here.
                CMD.Parameters.Add(FIMANDatenbank.Parameter("@NR", DbType.Int32, LSQLServer, NR));
                bool Verbindung_Offen = false;
                try
                {
                    Verbindung_Offen = FIMANDatenbank.conOpen(con);
                    CMD.ExecuteNonQuery();
                    // True only means the statement ran without an exception; an NR with no
                    // matching row still updates nothing and returns true.
                    Erg = true;
                }
                catch (Exception ex)
                {
                    FIMANLogging.WriteErrorLog("ERROR", "FIMANAdresse_change", ex);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.conClose(Verbindung_Offen, con);
                }
            }
            return Erg;
        }
        /// <summary>
        /// NR is neither a column in the insert nor set on the object, so after Add this object
        /// does not know the number of the new row.
        /// </summary>
        public bool Add(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string SQL_Str = "INSERT INTO DRAVENO (";
            SQL_Str += "schluessel ,";
            SQL_Str += "anrede ,";
            SQL_Str += "nachname ,";
            SQL_Str += "vorname ,";
            SQL_Str += "titel ,";
            SQL_Str += "postfach ,";
            SQL_Str += "plz1 ,";
            SQL_Str += "ort1 ,";
            SQL_Str += "straße ,";
            SQL_Str += "plz2 ,";
            SQL_Str += "ort2 ,";
            SQL_Str += "telefon ,";
            SQL_Str += "telefax ,";
            SQL_Str += "geburtstag ,";
            SQL_Str += "beruf ,";
            SQL_Str += "kundennr ,";
            SQL_Str += "zahlungsziel ,";
            SQL_Str += "index1 ,";
            SQL_Str += "leer ,";
            SQL_Str += "angelegt ,";
            SQL_Str += "bank ,";
            SQL_Str += "blz ,";
            SQL_Str += "konto ,";
            SQL_Str += "iban ,";
            SQL_Str += "bic ,";
            SQL_Str += "konto_ford ,";
            SQL_Str += "konto_erlöse ,";
            SQL_Str += "branche ,";
            SQL_Str += "reserve1 ,";
            SQL_Str += "reserve2 ,";
            SQL_Str += "WWW ,";
            SQL_Str += "bemerkung )";
            // The value list must keep the same order and count as the column list above; a shift
            // would put data into the wrong columns.
            SQL_Str += "Values (@schluessel";
            SQL_Str += ",@anrede";
            SQL_Str += ",@nachname";
            SQL_Str += ",@vorname";
            SQL_Str += ",@titel";
            SQL_Str += ",@postfach";
            SQL_Str += ",@plz1";
            SQL_Str += ",@ort1";
            SQL_Str += ",@straße";
            SQL_Str += ",@plz2";
            SQL_Str += ",@ort2";
            SQL_Str += ",@telefon";
            SQL_Str += ",@telefax";
            SQL_Str += ",@geburtstag";
            SQL_Str += ",@beruf";
            SQL_Str += ",@kundennr";
            SQL_Str += ",@zahlungsziel";
            SQL_Str += ",@index1";
            SQL_Str += ",@leer";
            SQL_Str += ",@angelegt";

            SQL_Str += ",@bank";
            SQL_Str += ",@blz";
            SQL_Str += ",@konto";
            SQL_Str += ",@iban";
            SQL_Str += ",@bic";

            SQL_Str += ",@konto_ford";
            SQL_Str += ",@konto_erlöse";

            SQL_Str += ",@branche";

            SQL_Str += ",@reserve1";
            SQL_Str += ",@reserve2";
            SQL_Str += ",@WWW";
            SQL_Str += ",@bemerkung)";

            this.Pruefen(LSQLServer);
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            return Add(SQL_Str, con, LSQLServer, LMandant);
        }
        private bool Add(string LStr_SQL, DbConnection con, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool Abfrage = false;
            DbCommand CMD = FIMANDatenbank.Command(LSQLServer);
            CMD.CommandText = LStr_SQL;
            CMD.Connection = con;

            bool Verbindung_Offen = false;
            try
            {
                CMD.Parameters.Add(FIMANDatenbank.Parameter("@schluessel", DbType.String, LSQLServer, this.SCHLUESSEL));
                CMD.Parameters.Add(FIMANDatenbank.Parameter("@anrede", DbType.String, LSQLServer, this.ANREDE));
                CMD.Parameters.Add(FIMANDatenbank.Parameter("@nachname", DbType.String, LSQLServer, this.NACHNAME));
                CMD.Parameters.Add(FIMANDatenbank.Parameter("@vorname", DbType.String, LSQLServer, this.VORNAME));
                CMD.Parameters.Add(FIMANDatenbank.Parameter("@titel", DbType.String, LSQLServer, this.TITEL));
                CMD.Parameters.Add(FIMANDatenbank.Parameter("@postfach", DbType.String, LSQLServer, this.POSTFACH));
                CMD.Parameters.Add(FIMANDatenbank.Parameter("@plz1", DbType.String, LSQLServer, this.PLZ1));
                CMD.Parameters.Add(FIMANDatenbank.Parameter("@ort1", DbType.String, LSQLServer, this.ORT1));
                CMD.Parameters.Add(FIMANDatenbank.Parameter("@straße", DbType.String, LSQLServer, this.STRAßE));
                CMD.Parameters.Add(FIMANDatenbank.Parameter("@plz2", DbType.String, LSQLServer, this.PLZ2));
                CMD.Parameters.Add(FIMANDatenbank.Parameter("@ort2", DbType.String, LSQLServer, this.ORT2));
                CMD.Parameters.Add(FIMANDatenbank.Parameter("@telefon", DbType.String, LSQLServer, this.TELEFON));
                CMD.Parameters.Add(FIMANDatenbank.Parameter("@telefax", DbType.String, LSQLServer, this.TELEFAX));
                CMD.Parameters.Add(FIMANDatenbank.Parameter("@geburtstag", DbType.Double, LSQLServer, this.GEBURTSTAG));
                CMD.Parameters.Add(FIMANDatenbank.Parameter("@beruf", DbType.String, LSQLServer, this.BERUF));
                CMD.Parameters.Add(FIMANDatenbank.Parameter("@kundennr", DbType.String, LSQLServer, this.KUNDENNR));
                CMD.Parameters.Add(FIMANDatenbank.Parameter("@zahlungsziel", DbType.String, LSQLServer, this.ZAHLUNGSZIEL));
                CMD.Parameters.Add(FIMANDatenbank.Parameter("@index1", DbType.Int32, LSQLServer, this.INDEX1));
                CMD.Parameters.Add(FIMANDatenbank.Parameter("@leer", DbType.Int32, LSQLServer, this.LEER));
                CMD.Parameters.Add(FIMANDatenbank.Parameter("@angelegt", DbType.Double, LSQLServer, this.ANGELEGT));

                CMD.Parameters.Add(FIMANDatenbank.Parameter("@bank", DbType.String, LSQLServer, this.BANK));
                CMD.Parameters.Add(FIMANDatenbank.Parameter("@blz", DbType.String, LSQLServer, this.BLZ));
                CMD.Parameters.Add(FIMANDatenbank.Parameter("@konto", DbType.String, LSQLServer, this.KONTO));
                CMD.Parameters.Add(FIMANDatenbank.Parameter("@iban", DbType.String, LSQLServer, this.IBAN));
                CMD.Parameters.Add(FIMANDatenbank.Parameter("@bic", DbType.String, LSQLServer, this.BIC));

                CMD.Parameters.Add(FIMANDatenbank.Parameter("@konto_ford", DbType.String, LSQLServer, this.KONTO_FORD));
                CMD.Parameters.Add(FIMANDatenbank.Parameter("@konto_erlöse", DbType.String, LSQLServer, this.KONTO_ERLÖSE));

                CMD.Parameters.Add(FIMANDatenbank.Parameter("@branche", DbType.String, LSQLServer, this.BRANCHE));

                CMD.Parameters.Add(FIMANDatenbank.Parameter("@reserve1", DbType.String, LSQLServer, this.RESERVE1));
                CMD.Parameters.Add(FIMANDatenbank.Parameter("@reserve2", DbType.String, LSQLServer, this.RESERVE2));
                CMD.Parameters.Add(FIMANDatenbank.Parameter("@WWW", DbType.String, LSQLServer, this.WWW));
                CMD.Parameters.Add(FIMANDatenbank.Parameter("@bemerkung", DbType.String, LSQLServer, this.BEMERKUNG));

                // The timeout is set before the connection opens and the statement runs, so it
                // applies to this insert.
                FIMANDatenbank.GetTimeout(CMD, LMandant);
                Verbindung_Offen = FIMANDatenbank.conOpen(con);
                CMD.ExecuteNonQuery();
                // True means the insert ran without an exception; any failure is logged and
                // rethrown instead of returning false.
                Abfrage = true;
            }
            catch (Exception ex)
            {
                Abfrage = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAdresse_add", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(Verbindung_Offen, con);
            }
            return Abfrage;
        }
        public static void CreateDataTable_Adressen(ListBox lbAdresse, string LStr_SuchText, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            try
            {
                DataSet ds = new DataSet();
                // The term is wrapped in wildcards so the key matches anywhere, for example "mei"
                // finds "Meier" and "Hameister". An empty term gives "%%", which lists every row
                // whose key is not null.
                LStr_SuchText = "%" + LStr_SuchText + "%";
                FIMANAdresse.CreateDataTable_Adressen("Select * from DRAVENO where schluessel like @Suchtext order by schluessel", lbAdresse, LStr_SuchText, LSQLServer, LMandant, ds);
                // The table name "DRAVENO" must match the name used in Fill, otherwise Tables
                // returns null here.
                DataView dv = ds.Tables["DRAVENO"].DefaultView;

                // DataSource is set before DisplayMember and ValueMember; the list box shows
                // SCHLUESSEL and returns NR as SelectedValue.
                lbAdresse.DataSource = dv;
                lbAdresse.DisplayMember = "SCHLUESSEL";
                lbAdresse.ValueMember = "NR";
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAdresse_CreateDataTable_Adressen", ex);
                throw;
            }
        }
        public static void CreateDataTable_Adressen(string LStr_SQL, ListBox lbAdresse, string LStr_Suchbegriff, SQLDatenbank LSQLServer, FIMANMandant LMandant, System.Data.DataSet ds)
        {
            try
            {
                DbConnection LconString = FIMANDatenbank.GetConnection(LSQLServer);
                DbDataAdapter da = FIMANDatenbank.DataAdapter(LSQLServer, LStr_SQL, LconString);

                da.SelectCommand.Parameters.Add(FIMANDatenbank.Parameter("@Suchtext", DbType.String, LSQLServer, LStr_Suchbegriff));
                // Fill opens and closes the connection itself when it is not already open.
                da.Fill(ds, "DRAVENO");
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAdresse_CreateDataTable_Adressen", ex);
                throw;
            }
        }
        /// <summary>
        /// Reads the address number kept in the Tag of a text box. An empty Tag is treated as 0,
        /// which the ID methods below use to mean no address.
        /// </summary>
        public static int Adresse_Schluessel_Name(TextBox Adresse_Schluessel)
        {
            int Erg = 0;
            try
            {
                string LStr_ID = Helper.ConvertToString(Adresse_Schluessel.Tag);
                // Without this step an empty Tag would reach the integer conversion as an empty
                // string; with it the result is 0.
                if (LStr_ID == "")
                {
                    LStr_ID = "0";
                }
                Erg = Helper.ConvertToInteger(LStr_ID);
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAdresse_Adresse_Schluessel_Name", ex);
                throw;
            }
            return Erg;
        }
        /// <summary>
        /// Same as the text box version, for a label.
        /// </summary>
        public static int Adresse_Schluessel_Name(Label Adresse_Schluessel)
        {
            int Erg = 0;
            try
            {
                string LStr_ID = Helper.ConvertToString(Adresse_Schluessel.Tag);
                if (LStr_ID == "")
                {
                    LStr_ID = "0";
                }
                Erg = Helper.ConvertToInteger(LStr_ID);
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAdresse_Adresse_Schluessel_Name", ex);
                throw;
            }
            return Erg;
        }
        /// <summary>
        /// Shows the key of an address in a text box and stores its number in Tag, so
        /// Adresse_Schluessel_Name can read it back later. Zero or a negative number clears the box
        /// and sets Tag to 0.
        /// </summary>
        public static void Adresse_Schluessel_ID(int LInt_Adresse_Schluessel, TextBox Adresse_Schlussel, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            if (LInt_Adresse_Schluessel > 0)
            {
                FIMANAdresse AdresseVar = new FIMANAdresse();
                // If no row is found, the text box is left as it was, neither cleared nor changed.
                if (AdresseVar.Read(LInt_Adresse_Schluessel, LSQLServer, LMandant))
                {
                    Adresse_Schlussel.Text = AdresseVar.SCHLUESSEL;
                    Adresse_Schlussel.Tag = AdresseVar.NR;
                }
            }
            else
            {
                Adresse_Schlussel.Text = "";
                Adresse_Schlussel.Tag = 0;
            }
        }
        /// <summary>
        /// Same as the text box version, for a label; a number that is not found leaves the label
        /// unchanged.
        /// </summary>
        public static void Adresse_Schluessel_ID(int LInt_Adresse_Schluessel, Label Adresse_Schlussel, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            if (LInt_Adresse_Schluessel > 0)
            {
                FIMANAdresse AdresseVar = new FIMANAdresse();
                if (AdresseVar.Read(LInt_Adresse_Schluessel, LSQLServer, LMandant))
                {
                    Adresse_Schlussel.Text = AdresseVar.SCHLUESSEL;
                    Adresse_Schlussel.Tag = AdresseVar.NR;
                }
            }
            else
            {
                Adresse_Schlussel.Text = "";
                Adresse_Schlussel.Tag = 0;
            }
        }
        /// <summary>
        /// Returns the key for an address number, or an empty string when the number is 0 or
        /// negative or no row is found.
        /// </summary>
        public static string Adresse_Schluessel_ID(int LInt_Adresse_Schluessel, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string Erg = "";
            if (LInt_Adresse_Schluessel > 0)
            {
                FIMANAdresse AdresseVar = new FIMANAdresse();
                if (AdresseVar.Read(LInt_Adresse_Schluessel, LSQLServer, LMandant))
                {
                    Erg = AdresseVar.SCHLUESSEL;
                }
            }
            return Erg;
        }
    }
}
