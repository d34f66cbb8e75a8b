using System;
using System.Collections.Generic;
using System.Data.SqlServerCe;

namespace FIMAN
{
    /// <summary>
    /// Expense row of table AUSGABEN for one property. Change, Add and the Read methods all share
    /// this instance's properties: writes send them as parameters, reads overwrite them from the
    /// row that was found.
    /// </summary>
    public class FIMANImmobilienAusgaben
    {
        #region Properties
        // Primärschlüssel
        public int Nr { get; set; }

        // Immobilie
        public int Nr_Immobilie { get; set; }

        // Lieferant
        public string QUELLE { get; set; }

        // Anmerkungen
        public string ANMERKUNGEN { get; set; }

        // Ausgabe
        public Double AUSGABE { get; set; }

        #region Haushaltsverbindlichkeiten

        ///<summary>
        ///VERBINDLICHKEIT
        /// stellt den gesamten Betrag zur Begleichung der Ausgabe dar bzw. den Betrag der Ausgabe
        ///</summary>
        public Double VERBINDLICHKEIT { get; set; }

        ///<summary>
        ///GEZAHLTE_VERBINDLICHKEIT
        ///stellt den gezahlten Betrag der Ausgabe dar, wenn die Zahlung noch nicht abgeschlossen ist:
        ///VERBINDLICHKEIT > GEZAHLTE_VERBINDLICHKEIT
        ///</summary>
        public Double GEZAHLTE_VERBINDLICHKEIT { get; set; }

        ///<summary>
        ///RÜCKSTAND_VERBINDLICHKEIT
        ///ist der noch zu zahlende Restbetrag der Ausgabe
        ///</summary>
        public Double RÜCKSTAND_VERBINDLICHKEIT { get; set; }

        ///<summary>
        ///DATUM_FORDERUNG
        /// Datum der Forderung (Handwerkerrechnung). Das Datum sollte nicht Eingangs der Rechnung sein!
        ///</summary>
        public DateTime DATUM_FORDERUNG { get; set; }

        ///<summary>
        ///DATUM_ZAHLUNGSAUSGANG
        ///Datum des Zahlungsausgangs 
        ///</summary>
        public DateTime DATUM_ZAHLUNGSAUSGANG { get; set; }

        #endregion

        ///<summary>
        ///BUCHUNGEN - SOLL
        ///</summary>
        public string KONTO_SOLL { get; set; }

        ///<summary>
        ///BUCHUNGEN - HABEN
        ///</summary>
        public string KONTO_HABEN { get; set; }

        //Basiswaehrung der Ausgabe
        public String Waehrung { get; set; }

        // Primärschlüssel für BHG_Adresse
        public int Adresse_Schluessel { get; set; }



        #endregion

        #region Methods

        /// <summary>
        /// Updates the row whose NR equals Nr. Every column except NR is overwritten from the
        /// properties, so properties that were never loaded or set are written with their defaults.
        /// If no row matches, the statement affects nothing and the method still returns true.
        /// </summary>
        public bool Change(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            String lStr_SQL = "Update AUSGABEN Set ";
            lStr_SQL = lStr_SQL + "NR_IMMOBILIE = @NR_IMMOBILIE, ";
            lStr_SQL = lStr_SQL + "QUELLE = @QUELLE, ";
            lStr_SQL = lStr_SQL + "ANMERKUNGEN = @ANMERKUNGEN, ";
            lStr_SQL = lStr_SQL + "AUSGABE = @AUSGABE, ";
            lStr_SQL = lStr_SQL + "Waehrung = @Waehrung, ";
            lStr_SQL = lStr_SQL + "VERBINDLICHKEIT = @VERBINDLICHKEIT, ";
            lStr_SQL = lStr_SQL + "GEZAHLTE_VERBINDLICHKEIT = @GEZAHLTE_VERBINDLICHKEIT, ";
            lStr_SQL = lStr_SQL + "RÜCKSTAND_VERBINDLICHKEIT = @RÜCKSTAND_VERBINDLICHKEIT, ";
            lStr_SQL = lStr_SQL + "DATUM_FORDERUNG = @DATUM_FORDERUNG, ";
            lStr_SQL = lStr_SQL + "DATUM_ZAHLUNGSAUSGANG = @DATUM_ZAHLUNGSAUSGANG, ";
            lStr_SQL = lStr_SQL + "KONTO_SOLL = @KONTO_SOLL, ";
            lStr_SQL = lStr_SQL + "KONTO_HABEN = @KONTO_HABEN WHERE NR = @NR";

            // Pruefen runs before the parameters are built, so the shortened values are both
            // stored and left on this object. The caller sees the truncated text afterwards.
            Pruefen(LSQLServer);

            // The connection may arrive already open. The delegated Change opens it only if needed
            // and closes it only if it opened it itself.
            var con = FIMANDatenbank.GetConnection(LSQLServer);

            return Change(lStr_SQL, con, LMandant, LSQLServer);
        }

        /// <summary>
        /// Cuts the text fields to the column sizes used by both Change and Add: supplier 40,
        /// accounts 15 each, notes to the limit Konstante reports for this server. The currency
        /// goes through its own helper.
        /// </summary>
        private void Pruefen(SQLDatenbank LSQLServer)
        {
            QUELLE = Help.LaengePruefung(QUELLE, 40);
            ANMERKUNGEN = Help.LaengePruefung(ANMERKUNGEN, Konstante.MaxLaenge_Nachrichtenfeld(LSQLServer));
            KONTO_SOLL = Help.LaengePruefung(KONTO_SOLL, 15);
            KONTO_HABEN = Help.LaengePruefung(KONTO_HABEN, 15);

            Waehrung = Helper.LaengePruefungWaehrung(Waehrung);
        }

        /// <summary>
        /// Provider-neutral path used by the public Change. Each parameter carries an explicit
        /// DbType, so a null string still gets a typed parameter.
        /// </summary>
        private bool Change(string LStr_SQL, System.Data.Common.DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool blnChangeOk = false;

            var myCommand = FIMANDatenbank.Command(LSQLServer);

            myCommand.CommandText = LStr_SQL;
            myCommand.Connection = con;

            bool lb_Opend = false;

            // The return value is true only after ExecuteNonQuery succeeds. On any error the
            // exception is logged and rethrown, so callers never receive false from this method.
            try
            {
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@NR_IMMOBILIE", System.Data.DbType.Int32, LSQLServer, Nr_Immobilie));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@QUELLE", System.Data.DbType.String, LSQLServer, QUELLE));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@ANMERKUNGEN", System.Data.DbType.String, LSQLServer, ANMERKUNGEN));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@AUSGABE", System.Data.DbType.Double, LSQLServer, AUSGABE * Helper.WaehrungsFaktor(Waehrung)));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Waehrung", System.Data.DbType.String, LSQLServer, Waehrung));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@VERBINDLICHKEIT", System.Data.DbType.Double, LSQLServer, VERBINDLICHKEIT * Helper.WaehrungsFaktor(Waehrung)));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@GEZAHLTE_VERBINDLICHKEIT", System.Data.DbType.Double, LSQLServer, GEZAHLTE_VERBINDLICHKEIT * Helper.WaehrungsFaktor(Waehrung)));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@RÜCKSTAND_VERBINDLICHKEIT", System.Data.DbType.Double, LSQLServer, RÜCKSTAND_VERBINDLICHKEIT * Helper.WaehrungsFaktor(Waehrung)));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@DATUM_FORDERUNG", System.Data.DbType.DateTime, LSQLServer, DATUM_FORDERUNG));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@DATUM_ZAHLUNGSAUSGANG", System.Data.DbType.DateTime, LSQLServer, DATUM_ZAHLUNGSAUSGANG));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@KONTO_SOLL", System.Data.DbType.String, LSQLServer, KONTO_SOLL));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@KONTO_HABEN", System.Data.DbType.String, LSQLServer, KONTO_HABEN));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@NR", System.Data.DbType.Int32, LSQLServer, Nr));

                FIMANDatenbank.GetTimeout(myCommand, LMandant);

                // conOpen reports whether this call opened the connection. Only then does conClose
                // in finally close it, which leaves a connection that was already open for its
                // owner.
                lb_Opend = FIMANDatenbank.conOpen(con);

                myCommand.ExecuteNonQuery();

                blnChangeOk = true;
            }
            catch (Exception ex)
            {
                blnChangeOk = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANImmobilienAusgaben_Change", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(lb_Opend, con);
            }

            return blnChangeOk;
        }

        /// <summary>
        /// SQL Server Compact overload with untyped parameters. None of the code shown calls it;
        /// the public Change always takes the DbConnection overload.
        /// </summary>
        private bool Change(string LStr_SQL, SqlCeConnection con, FIMANMandant LMandant)
        {
            bool blnChangeOk = false;

            SqlCeCommand myCommand = new SqlCeCommand(LStr_SQL, con);

            bool lb_Opend = false;

            try
            {
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@NR_IMMOBILIE", Nr_Immobilie));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@QUELLE", QUELLE));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@ANMERKUNGEN", ANMERKUNGEN));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@AUSGABE", AUSGABE));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Waehrung", Waehrung));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@VERBINDLICHKEIT", VERBINDLICHKEIT));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@GEZAHLTE_VERBINDLICHKEIT", GEZAHLTE_VERBINDLICHKEIT));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@RÜCKSTAND_VERBINDLICHKEIT", RÜCKSTAND_VERBINDLICHKEIT));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@DATUM_FORDERUNG", DATUM_FORDERUNG));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@DATUM_ZAHLUNGSAUSGANG", DATUM_ZAHLUNGSAUSGANG));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@KONTO_SOLL", KONTO_SOLL));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@KONTO_HABEN", KONTO_HABEN));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@NR", Nr));
                FIMANDatenbank.GetTimeout(myCommand, LMandant);

                lb_Opend = FIMANDatenbank.conOpen(con);

                myCommand.ExecuteNonQuery();

                blnChangeOk = true;
            }
            catch (Exception ex)
            {
                blnChangeOk = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANImmobilienAusgaben_Change", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(lb_Opend, con);
            }

            return blnChangeOk;
        }

        /// <summary>
        /// Inserts a new row. NR is not in the column list, so its value comes from the database,
        /// and the Nr property is neither sent nor updated afterwards. Pruefen truncates the same
        /// fields here as in Change.
        /// </summary>
        public bool Add(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string lStr_SQL = "INSERT INTO [AUSGABEN] (";
            lStr_SQL = lStr_SQL + "NR_IMMOBILIE ,";
            lStr_SQL = lStr_SQL + "QUELLE ,";
            lStr_SQL = lStr_SQL + "ANMERKUNGEN ,";
            lStr_SQL = lStr_SQL + "AUSGABE ,";
            lStr_SQL = lStr_SQL + "Waehrung ,";
            lStr_SQL = lStr_SQL + "VERBINDLICHKEIT ,";
            lStr_SQL = lStr_SQL + "GEZAHLTE_VERBINDLICHKEIT ,";
            lStr_SQL = lStr_SQL + "RÜCKSTAND_VERBINDLICHKEIT ,";
            lStr_SQL = lStr_SQL + "DATUM_FORDERUNG ,";
            lStr_SQL = lStr_SQL + "DATUM_ZAHLUNGSAUSGANG ,";
            lStr_SQL = lStr_SQL + "KONTO_SOLL ,";
            // No space follows the closing parenthesis, so the text continues directly as ")Values
            // (", which the SQL parser accepts.
            lStr_SQL = lStr_SQL + "KONTO_HABEN )";
            lStr_SQL = lStr_SQL + "Values (@NR_IMMOBILIE";
            lStr_SQL = lStr_SQL + ",@QUELLE";
            lStr_SQL = lStr_SQL + ",@ANMERKUNGEN";
            lStr_SQL = lStr_SQL + ",@AUSGABE";
            lStr_SQL = lStr_SQL + ",@Waehrung";
            lStr_SQL = lStr_SQL + ",@VERBINDLICHKEIT";
            lStr_SQL = lStr_SQL + ",@GEZAHLTE_VERBINDLICHKEIT";
            lStr_SQL = lStr_SQL + ",@RÜCKSTAND_VERBINDLICHKEIT";
            lStr_SQL = lStr_SQL + ",@DATUM_FORDERUNG";
            lStr_SQL = lStr_SQL + ",@DATUM_ZAHLUNGSAUSGANG";
            lStr_SQL = lStr_SQL + ",@KONTO_SOLL";
            lStr_SQL = lStr_SQL + ",@KONTO_HABEN)";

            Pruefen(LSQLServer);

            var con = FIMANDatenbank.GetConnection(LSQLServer);

            return Add(lStr_SQL, con, LMandant, LSQLServer);
        }

        private bool Add(string LStr_SQL, System.Data.Common.DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool blnAddOk = false;

            var myCommand = FIMANDatenbank.Command(LSQLServer);

            myCommand.CommandText = LStr_SQL;
            myCommand.Connection = con;

            bool lb_Opend = false;

            try
            {
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@NR_IMMOBILIE", System.Data.DbType.Int32, LSQLServer, Nr_Immobilie));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@QUELLE", System.Data.DbType.String, LSQLServer, QUELLE));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@ANMERKUNGEN", System.Data.DbType.String, LSQLServer, ANMERKUNGEN));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@AUSGABE", System.Data.DbType.Double, LSQLServer, AUSGABE * Helper.WaehrungsFaktor(Waehrung)));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Waehrung", System.Data.DbType.String, LSQLServer, Waehrung));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@VERBINDLICHKEIT", System.Data.DbType.Double, LSQLServer, VERBINDLICHKEIT * Helper.WaehrungsFaktor(Waehrung)));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@GEZAHLTE_VERBINDLICHKEIT", System.Data.DbType.Double, LSQLServer, GEZAHLTE_VERBINDLICHKEIT * Helper.WaehrungsFaktor(Waehrung)));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@RÜCKSTAND_VERBINDLICHKEIT", System.Data.DbType.Double, LSQLServer, RÜCKSTAND_VERBINDLICHKEIT * Helper.WaehrungsFaktor(Waehrung)));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@DATUM_FORDERUNG", System.Data.DbType.DateTime, LSQLServer, DATUM_FORDERUNG));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@DATUM_ZAHLUNGSAUSGANG", System.Data.DbType.DateTime, LSQLServer, DATUM_ZAHLUNGSAUSGANG));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@KONTO_SOLL", System.Data.DbType.String, LSQLServer, KONTO_SOLL));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@KONTO_HABEN", System.Data.DbType.String, LSQLServer, KONTO_HABEN));
                FIMANDatenbank.GetTimeout(myCommand, LMandant);

                lb_Opend = FIMANDatenbank.conOpen(con);

                myCommand.ExecuteNonQuery();

                blnAddOk = true;
            }
            catch (Exception ex)
            {
                blnAddOk = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANImmobilienAusgaben_Add", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(lb_Opend, con);
            }

            return blnAddOk;
        }

        /// <summary>
        /// Untyped SQL Server Compact variant of Add. None of the code shown calls it.
        /// </summary>
        private bool Add(string LStr_SQL, SqlCeConnection con, FIMANMandant LMandant)
        {
            bool blnAddOk = false;

            SqlCeCommand myCommand = new SqlCeCommand(LStr_SQL, con);

            bool lb_Opend = false;

            try
            {
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@NR_IMMOBILIE", Nr_Immobilie));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@QUELLE", QUELLE));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@ANMERKUNGEN", ANMERKUNGEN));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@AUSGABE", AUSGABE));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Waehrung", Waehrung));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@VERBINDLICHKEIT", VERBINDLICHKEIT));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@GEZAHLTE_VERBINDLICHKEIT", GEZAHLTE_VERBINDLICHKEIT));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@RÜCKSTAND_VERBINDLICHKEIT", RÜCKSTAND_VERBINDLICHKEIT));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@DATUM_FORDERUNG", DATUM_FORDERUNG));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@DATUM_ZAHLUNGSAUSGANG", DATUM_ZAHLUNGSAUSGANG));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@KONTO_SOLL", KONTO_SOLL));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@KONTO_HABEN", KONTO_HABEN));
                FIMANDatenbank.GetTimeout(myCommand, LMandant);

                lb_Opend = FIMANDatenbank.conOpen(con);

                myCommand.ExecuteNonQuery();

                blnAddOk = true;
            }
            catch (Exception ex)
            {
                blnAddOk = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANImmobilienAusgaben_Add", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(lb_Opend, con);
            }

            return blnAddOk;
        }

        /// <summary>
        /// Returns all expenses of one property, newest claim date first, and rows with the same
        /// date in whatever order the database gives. A property with no expenses yields an empty
        /// list, not null.
        /// </summary>
        public static List<FIMANImmobilienAusgaben> ReadListeNrImmobilie(int LInt_Nr_Immobilie, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            List<FIMANImmobilienAusgaben> list = new List<FIMANImmobilienAusgaben>();

            string lStr_SQL = "Select * from [AUSGABEN] where NR_IMMOBILIE = @NR_IMMOBILIE order by DATUM_FORDERUNG DESC";

            var con = FIMANDatenbank.GetConnection(LSQLServer);
            List<System.Data.Common.DbParameter> ParameterListe = new List<System.Data.Common.DbParameter>();
            ParameterListe.Add(FIMANDatenbank.Parameter("@NR_IMMOBILIE", System.Data.DbType.Int32, LSQLServer, LInt_Nr_Immobilie));
            list = ReadListe(lStr_SQL, con, ParameterListe, LSQLServer, LMandant);

            return list;
        }

        /// <summary>
        /// Each parameter in the list is rebuilt through FIMANDatenbank.Parameter for the current
        /// server, so callers can pass parameters they created elsewhere. Name, type and value are
        /// all that is carried over.
        /// </summary>
        private static List<FIMANImmobilienAusgaben> ReadListe(string LStrSQL, System.Data.Common.DbConnection con, List<System.Data.Common.DbParameter> ParameterListe, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            List<FIMANImmobilienAusgaben> ListOfData = new List<FIMANImmobilienAusgaben>();

            var myCommand = FIMANDatenbank.Command(LSQLServer);
            myCommand.Connection = con;

            bool lb_Opend = false;

            try
            {
                // Setting the timeout before the command text works as well as after, because
                // nothing runs until ExecuteReader.
                FIMANDatenbank.GetTimeout(myCommand, LMandant);

                myCommand.CommandText = LStrSQL;

                foreach (System.Data.Common.DbParameter value in ParameterListe)
                {
                    myCommand.Parameters.Add(FIMANDatenbank.Parameter(value.ParameterName, value.DbType, LSQLServer, value.Value));
                }

                lb_Opend = FIMANDatenbank.conOpen(con);

                var myDataReader = myCommand.ExecuteReader();

                while (myDataReader.Read())
                {
                    // Lade die Daten aus der Datenbank
                    FIMANImmobilienAusgaben daten = new FIMANImmobilienAusgaben();

                    // Auslesen either returns true or throws, so in practice every row that is
                    // read gets added. A failure stops the whole list: it is logged again here and
                    // rethrown.
                    if (daten.Auslesen(myDataReader))
                    {
                        ListOfData.Add(daten);
                    }
                }
            }
            catch (Exception LEx)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANImmobilienAusgaben_ReadListe", LEx);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(lb_Opend, con);
            }

            return ListOfData;
        }

        /// <summary>
        /// Fills this instance from the current reader row. Adresse_Schluessel is
        /// not read, so on a fresh object it stays 0.
        /// </summary>
        private bool Auslesen(System.Data.Common.DbDataReader myDataReader)
        {
            bool LBo_Ok = false;

            try
            {
                Nr = FIMANDatenbank.IntMyDataReader(myDataReader, "NR");

                Nr_Immobilie = FIMANDatenbank.IntMyDataReader(myDataReader, "NR_IMMOBILIE");

                // The currency must be read before the amounts, because each amount is divided by
                // the factor for this currency. For example, a stored 1000 with a factor of 100
                // loads as 10.
                Waehrung = FIMANDatenbank.StringMyDataReader(myDataReader, "Waehrung");

                QUELLE = FIMANDatenbank.StringMyDataReader(myDataReader, "QUELLE");

                ANMERKUNGEN = FIMANDatenbank.StringMyDataReader(myDataReader, "ANMERKUNGEN");

                // Add and Change multiply the amounts by this factor when writing, so saving a
                // loaded object stores the original value again.
                AUSGABE = FIMANDatenbank.DoubleMyDataReader(myDataReader, "AUSGABE") / Helper.WaehrungsFaktor(Waehrung);

                VERBINDLICHKEIT = FIMANDatenbank.DoubleMyDataReader(myDataReader, "VERBINDLICHKEIT") / Helper.WaehrungsFaktor(Waehrung);

                GEZAHLTE_VERBINDLICHKEIT = FIMANDatenbank.DoubleMyDataReader(myDataReader, "GEZAHLTE_VERBINDLICHKEIT") / Helper.WaehrungsFaktor(Waehrung);

                RÜCKSTAND_VERBINDLICHKEIT = FIMANDatenbank.DoubleMyDataReader(myDataReader, "RÜCKSTAND_VERBINDLICHKEIT") / Helper.WaehrungsFaktor(Waehrung);

                DATUM_FORDERUNG = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "DATUM_FORDERUNG");

                DATUM_ZAHLUNGSAUSGANG = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "DATUM_ZAHLUNGSAUSGANG");

                KONTO_SOLL = FIMANDatenbank.StringMyDataReader(myDataReader, "KONTO_SOLL");

                KONTO_HABEN = FIMANDatenbank.StringMyDataReader(myDataReader, "KONTO_HABEN");

                LBo_Ok = true;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANImmobilienAusgaben_Auslesen", ex);
                throw;
            }

            return LBo_Ok;
        }

        /// <summary>
        /// Loads into this instance and returns Nr of the last row read. It returns 0 when no row
        /// matches, and the properties then keep their earlier values, so callers must check for 0
        /// rather than rely on the fields.
        /// </summary>
        private int Read(string LStr_SQL, List<System.Data.Common.DbParameter> ParameterListe, System.Data.Common.DbConnection con, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            int lInt_NR = 0;

            var myCommand = FIMANDatenbank.Command(LSQLServer);
            myCommand.Connection = con;

            bool lb_Opend = false;

            try
            {
                myCommand.CommandText = LStr_SQL;

                FIMANDatenbank.GetTimeout(myCommand, LMandant);

                foreach (System.Data.Common.DbParameter value in ParameterListe)
                {
                    myCommand.Parameters.Add(FIMANDatenbank.Parameter(value.ParameterName, value.DbType, LSQLServer, value.Value));
                }

                lb_Opend = FIMANDatenbank.conOpen(con);

                var myDataReader = myCommand.ExecuteReader();

                while (myDataReader.Read())
                {
                    if (Auslesen(myDataReader))
                    {
                        lInt_NR = Nr;
                    }
                }
            }
            catch (Exception ex)
            {
                lInt_NR = 0;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANImmobilienAusgaben_Read", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(lb_Opend, con);
            }
            return lInt_NR;
        }

        /// <summary>
        /// NR is the primary key, so at most one row is expected. The loop in the private Read
        /// would otherwise leave the last row's values in the properties.
        /// </summary>
        public int Read(int LInt_Nr, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string lStr_SQL = "Select * from AUSGABEN where NR = @NR";

            var con = FIMANDatenbank.GetConnection(LSQLServer);
            List<System.Data.Common.DbParameter> ParameterListe = new List<System.Data.Common.DbParameter>();
            ParameterListe.Add(FIMANDatenbank.Parameter("@NR", System.Data.DbType.Int32, LSQLServer, LInt_Nr));
            return Read(lStr_SQL, ParameterListe, con, LSQLServer, LMandant);
        }
        #endregion
    }

}
