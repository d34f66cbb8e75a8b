/*
 * Keeps static settings arrays and moves single rows of the [OpD] table to and from a FIMANOpD
 * object. Parameter_laden_OP fills the Mahntext slots from the INI store and reports errors
 * instead of throwing. A FIMANOpD carries one row in its properties. Add and Change first run
 * Pruefen on the text fields, then bind every property as a parameter and run one statement. Read
 * and the ReadListe overloads copy rows back through Auslesen, and Betrag is scaled by the
 * currency factor of Waehrung on the way in and divided by it on the way out. The database methods
 * log and rethrow on failure, so callers get true or an exception, except that Change returns
 * false when Nr is not positive and Read returns false when no row matches.
 */
using System.Collections.Generic;
using System;
using FIMAN;

namespace FIMAN
{
    /// <summary>
    ///     003630
    /// </summary>
    public class FIMANOp
    {
        /// <summary>
        /// Pairs a NAME with a TYP string; Offene_Posten below is an array of these, and each slot
        /// starts with both strings null.
        /// </summary>
        public struct OP_GRUPPE
        {
            public string NAME;
            public string TYP;
        }

        /// <summary>
        ///     Mahntext Bitte übernehmen
        /// </summary>
        public static string[] GStr_Mahntext = new string[10];

        /// <summary>
        /// Fifteen slots, indices 0 to 14; the constant GCInt_Max_OP below equals 14, the last
        /// valid index of this array.
        /// </summary>
        public static OP_GRUPPE[] Offene_Posten = new OP_GRUPPE[15];

        // Konstante
        public const int GCInt_Max_OP = 14;

        /// <summary>
        /// Loads the Mahntext entries for the profile prefix LStr_INI. Any exception is shown
        /// through FIMANFehler.Anzeige with NotifyIcon1 and then swallowed, so entries already
        /// assigned before the failure stay in place and the caller carries on.
        /// </summary>
        public static void Parameter_laden_OP(string LStr_INI, System.Windows.Forms.NotifyIcon NotifyIcon1)
        {
            try
            {
                // The mandant is taken once from the static FIMANMandant.GMandant and handed to
                // every INI.Read call, so all entries are read for the same mandant.
                FIMANMandant GMandant = FIMANMandant.GMandant;

                // Only indices 0 to 7 are loaded, although GStr_Mahntext has 10 slots; this method
                // leaves slots 8 and 9 untouched.
                for (int i = 0; i < 8; i++)
                {
                    // Section is the prefix plus "OP" and key is "Mahntext" plus the index, e.g.
                    // LStr_INI "Abc" and i 3 give section "AbcOP" and key "Mahntext3"; a null
                    // prefix gives section "OP". The slot's current value is passed in, and the
                    // returned string replaces it.
                    GStr_Mahntext[i] = INI.Read(LStr_INI + "OP", "Mahntext" + i.ToString().Trim(),
                           GStr_Mahntext[i], INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2,
                           GMandant);
                }
            }
            catch (System.Exception ex)
            {
                // Unlike the FIMANOpD methods below, the error is not rethrown here, so a failed
                // load does not stop the caller.
                FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFassade(), "ERROR", "Parameter_laden_op", ex, ex.Message, true, true, false);
            }
        }
    }

    /// <summary>
    ///     003761
    /// </summary>
    public class FIMANOpD
    {
        /// <summary>
        /// Row key used by the WHERE clauses of Change, Read and Delete; Add does not send it,
        /// Change does nothing when it is 0 or less, and the list readers drop rows whose Nr is 0
        /// or less.
        /// </summary>
        public int Nr { get; set; }
        public string Adresse { get; set; }
        public string KD { get; set; }
        public string Bemerkung { get; set; }
        public string Beleg { get; set; }
        public DateTime Forderungsdatum { get; set; }
        public DateTime Termindatum { get; set; }
        /// <summary>
        /// Held unscaled on the object; the Betrag column holds this value times
        /// WaehrungsFaktor(Waehrung).
        /// </summary>
        public double Betrag { get; set; }
        public int Mahnstufe { get; set; }
        /// <summary>
        /// The Erstellung pair maps to the columns KontoSoll and KontoHaben, the Ausgleich pair to
        /// Konto_Soll_Ausgleich and Konto_Haben_Ausgleich; Add, Change and Auslesen must keep these
        /// mappings aligned.
        /// </summary>
        public string KontoSoll_Erstellung { get; set; }
        public string KontoHaben_Erstellung { get; set; }
        public string KontoSoll_Ausgleich { get; set; }
        public string KontoHaben_Ausgleich { get; set; }
        public string Waehrung { get; set; }
        public int Adresse_Schluessel { get; set; }

        /// <summary>
        ///     Add
        /// </summary>
        /// <param name="LSQLServer"></param>
        /// <returns></returns>
        public bool Add(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            // Inserts the current property values as a new [OpD] row. The result is true or an
            // exception: the catch below sets false but rethrows, so false never reaches the
            // caller.
            string StrSQL = "";
            bool booRueckmeldung = false;

            // prüfen
            Pruefen(LSQLServer);

            // SQL-Server
            StrSQL = "";
            // Nr is not in the column list, so it is not sent and this object's Nr is not updated
            // from the new row. Columns and values are matched by position, so both lists must
            // keep the same order even where placeholder names differ from column names.
            StrSQL += " INSERT INTO [OpD]     (   ";
            StrSQL += "Adresse                ,   ";
            StrSQL += "KD                     ,   ";
            StrSQL += "Bemerkung              ,   ";
            StrSQL += "Beleg                  ,   ";
            StrSQL += "Forderungsdatum        ,   ";
            StrSQL += "Termindatum            ,   ";
            StrSQL += "Betrag                 ,   ";
            StrSQL += "Waehrung               ,   ";
            StrSQL += "Adresse_Schluessel     ,   ";
            StrSQL += "Mahnstufe              ,   ";
            StrSQL += "KontoSoll              ,   ";
            StrSQL += "KontoHaben             ,   ";
            StrSQL += "Konto_Soll_Ausgleich    ,   ";
            StrSQL += "Konto_Haben_Ausgleich   )   ";
            StrSQL += "Values (               ";
            StrSQL += " @Adresse              ";
            StrSQL += ",@KD                   ";
            StrSQL += ",@Bemerkung            ";
            StrSQL += ",@Beleg                ";
            StrSQL += ",@Forderungsdatum      ";
            StrSQL += ",@Termindatum          ";
            StrSQL += ",@Betrag               ";
            StrSQL += ",@Waehrung             ";
            StrSQL += ",@Adresse_Schluessel   ";
            StrSQL += ",@Mahnstufe            ";
            StrSQL += ",@Konto_Soll_Erstellung ";
            StrSQL += ",@Konto_Haben_Erstellung";
            StrSQL += ",@Konto_Soll_Ausgleich  ";
            StrSQL += ",@Konto_Haben_Ausgleich)";

            // The using block disposes the connection even when the insert throws; the finally
            // with conClose inside it runs before that disposal.
            using (System.Data.Common.DbConnection myConnection =
                    FIMANDatenbank.GetConnection(LSQLServer))
            {
                System.Data.Common.DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
                cmd.CommandText = StrSQL;
                cmd.Connection = myConnection;
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Adresse", System.Data.DbType.String, LSQLServer,
                            Adresse));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@KD", System.Data.DbType.String, LSQLServer,
                            KD));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Bemerkung", System.Data.DbType.String, LSQLServer,
                            Bemerkung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Beleg", System.Data.DbType.String, LSQLServer,
                            Beleg));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Forderungsdatum", System.Data.DbType.DateTime,
                            LSQLServer, Forderungsdatum));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Termindatum", System.Data.DbType.DateTime,
                            LSQLServer, Termindatum));
                // Uses the Waehrung value returned by Pruefen; e.g. if the factor were 100, a
                // Betrag of 12.5 would be written as 1250.
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Betrag", System.Data.DbType.Double,
                            LSQLServer, Betrag * FIMAN.Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Waehrung", System.Data.DbType.String,
                            LSQLServer, Waehrung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Adresse_Schluessel", System.Data.DbType.Int32,
                            LSQLServer, Adresse_Schluessel));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Mahnstufe", System.Data.DbType.Int32,
                            LSQLServer, Mahnstufe));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Konto_Soll_Erstellung", System.Data.DbType.String,
                            LSQLServer, KontoSoll_Erstellung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Konto_Haben_Erstellung", System.Data.DbType.String,
                            LSQLServer, KontoHaben_Erstellung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Konto_Soll_Ausgleich", System.Data.DbType.String,
                            LSQLServer, KontoSoll_Ausgleich));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Konto_Haben_Ausgleich", System.Data.DbType.String,
                            LSQLServer, KontoHaben_Ausgleich));

                // Starts false so conClose in the finally still gets a defined value when
                // GetTimeout throws before conOpen is reached.
                bool booVerbindung = false;

                try
                {
                    // Timeout
                    FIMANDatenbank.GetTimeout(cmd, LMandant);

                    // The result of conOpen is kept and handed to conClose, so closing follows
                    // what conOpen reported.
                    booVerbindung = FIMANDatenbank.conOpen(myConnection);

                    cmd.ExecuteNonQuery();
                    booRueckmeldung = true;
                }
                catch (Exception exbuch)
                {
                    booRueckmeldung = false;
                    FIMANLogging.WriteErrorLog("ERROR", "FIMANOpD_add", exbuch);
                    // Rethrown after logging, so the false set just above is never returned.
                    throw;
                }
                finally
                {
                    // Conection schließen
                    FIMANDatenbank.conClose(booVerbindung, myConnection);
                }
            }

            return booRueckmeldung;
        }


        /// <summary>
        ///     Change
        /// </summary>
        /// <param name="LSQLServer"></param>
        /// <returns></returns>
        public bool Change(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            // Writes all properties except Nr onto the row whose Nr equals this object's Nr.
            string StrSQL = "";
            bool booRueckmeldung = false;

            // prüfen
            Pruefen(LSQLServer);

            // With Nr of 0 or less no statement runs and false is returned, but Pruefen above has
            // already replaced the text fields on this object.
            if (Nr > 0)
            {
                // SQL-Server
                StrSQL = "";
                StrSQL += " Update [OpD] set ";
                StrSQL += "Adresse                    = @Adresse,";
                StrSQL += "KD                         = @KD,";
                StrSQL += "Bemerkung                  = @Bemerkung,";
                StrSQL += "Beleg                      = @Beleg,";
                StrSQL += "Forderungsdatum            = @Forderungsdatum,";
                StrSQL += "Termindatum                = @Termindatum,";
                StrSQL += "Betrag                     = @Betrag,";
                StrSQL += "Waehrung                   = @Waehrung,";
                StrSQL += "Adresse_Schluessel         = @Adresse_Schluessel,";
                StrSQL += "Mahnstufe                  = @Mahnstufe,";
                StrSQL += "KontoSoll                  = @Konto_Soll_Erstellung,";
                StrSQL += "KontoHaben                 = @Konto_Haben_Erstellung,";
                StrSQL += "Konto_Soll_Ausgleich       = @Konto_Soll_Ausgleich,";
                StrSQL += "Konto_Haben_Ausgleich      = @Konto_Haben_Ausgleich";
                // Nr only selects the row and is never changed. An Nr that matches no row still
                // ends with true, since the affected row count is not checked.
                StrSQL += " WHERE Nr                   = @Nr ";

                using (System.Data.Common.DbConnection myConnection =
            FIMANDatenbank.GetConnection(LSQLServer))
                {
                    System.Data.Common.DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
                    cmd.CommandText = StrSQL;
                    cmd.Connection = myConnection;
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Adresse", System.Data.DbType.String, LSQLServer,
                                Adresse));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@KD", System.Data.DbType.String, LSQLServer,
                                KD));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Bemerkung", System.Data.DbType.String, LSQLServer,
                                Bemerkung));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Beleg", System.Data.DbType.String, LSQLServer,
                                Beleg));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Forderungsdatum", System.Data.DbType.DateTime,
                                LSQLServer, Forderungsdatum));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Termindatum", System.Data.DbType.DateTime,
                                LSQLServer, Termindatum));
                    // Scaled exactly as in Add; changing Waehrung on an existing row stores Betrag
                    // under the new currency's factor.
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Betrag", System.Data.DbType.Double,
                                LSQLServer, Betrag * FIMAN.Helper.WaehrungsFaktor(Waehrung)));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Waehrung", System.Data.DbType.String,
                                LSQLServer, Waehrung));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Adresse_Schluessel", System.Data.DbType.Int32,
                                LSQLServer, Adresse_Schluessel));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Mahnstufe", System.Data.DbType.Int32,
                                LSQLServer, Mahnstufe));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Konto_Soll_Erstellung", System.Data.DbType.String,
                                LSQLServer, KontoSoll_Erstellung));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Konto_Haben_Erstellung", System.Data.DbType.String,
                                LSQLServer, KontoHaben_Erstellung));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Konto_Soll_Ausgleich", System.Data.DbType.String,
                                LSQLServer, KontoSoll_Ausgleich));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Konto_Haben_Ausgleich", System.Data.DbType.String,
                                LSQLServer, KontoHaben_Ausgleich));


                    // Nr is bound last and is the only value used by the WHERE clause.
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@NR", System.Data.DbType.Int32, LSQLServer,
                                Nr));

                    bool booVerbindung = false;

                    try
                    {
                        // Timeout
                        FIMANDatenbank.GetTimeout(cmd, LMandant);

                        // Same open and close pairing as in Add: the flag from conOpen decides
                        // what conClose receives in the finally.
                        booVerbindung = FIMANDatenbank.conOpen(myConnection);

                        cmd.ExecuteNonQuery();
                        booRueckmeldung = true;
                    }
                    catch (Exception exbuch)
                    {
                        booRueckmeldung = false;
                        FIMANLogging.WriteErrorLog("ERROR", "FIMANOpD_change", exbuch);
                        // Besides the false for Nr of 0 or less, the method returns true on
                        // success and otherwise throws.
                        throw;
                    }
                    finally
                    {
                        // Conection schließen
                        FIMANDatenbank.conClose(booVerbindung, myConnection);
                    }
                }
            }

            return booRueckmeldung;
        }

        /// <summary>
        /// Replaces each text property with what the length helper returns for its limit: 40 for
        /// Adresse, KD and Beleg, 1000 for Bemerkung, 15 for the four account fields; Waehrung goes
        /// through its own helper. Add and Change call this first, so the object keeps the adjusted
        /// values after saving.
        /// </summary>
        private void Pruefen(SQLDatenbank LSQLServer)
        {
            try
            {
                Adresse = Helper.LaengePruefung(Adresse, 40);
                KD = Helper.LaengePruefung(KD, 40);
                Bemerkung = Helper.LaengePruefung(Bemerkung, 1000);
                Beleg = Helper.LaengePruefung(Beleg, 40);
                KontoSoll_Erstellung = Helper.LaengePruefung(KontoSoll_Erstellung, 15);
                KontoHaben_Erstellung = Helper.LaengePruefung(KontoHaben_Erstellung, 15);
                KontoSoll_Ausgleich = Helper.LaengePruefung(KontoSoll_Ausgleich, 15);
                KontoHaben_Ausgleich = Helper.LaengePruefung(KontoHaben_Ausgleich, 15);
                Waehrung = Helper.LaengePruefungWaehrung(Waehrung);
            }
            catch (Exception ex)
            {
                // Logged under its own tag and rethrown, so Add or Change stops before any SQL is
                // built.
                FIMANLogging.WriteErrorLog("ERROR", "FIMANOpD:Pruefen", ex);
                throw;
            }
        }

        /// <summary>
        ///     Read
        /// </summary>
        /// <param name="SuchID"></param>
        /// <param name="LSQLServer"></param>
        /// <returns></returns>
        public bool Read(int SuchID, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            // Stays false when no row has this Nr, and the properties then keep their previous
            // values.
            bool booRueckmeldung = false;

            // Only rows with the given Nr are selected; the ORDER BY matters only if several rows
            // share that Nr, since the loop below lets the last row read win.
            string StrSQL = "Select * from [OpD] WHERE NR=@nr order by Adresse ASC"; ;

            System.Data.Common.DbCommand cmd = FIMANDatenbank.Command(LSQLServer);


            // Verbindung aufmachen
            System.Data.Common.DbConnection myConnection = FIMANDatenbank.GetConnection(LSQLServer);

            cmd.Connection = myConnection;

            bool booVerbindung = false;
            try
            {
                // Timeout
                FIMANDatenbank.GetTimeout(cmd, LMandant);

                cmd.CommandText = StrSQL;

                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Nr", System.Data.DbType.Int32, LSQLServer,
                            SuchID));

                booVerbindung = FIMANDatenbank.conOpen(myConnection);

                System.Data.Common.DbDataReader myDataReader = cmd.ExecuteReader();

                // Each row overwrites all properties through Auslesen. After the loop the object
                // holds the last row, and the flag is true if any row was read, since Auslesen
                // either returns true or throws.
                while (myDataReader.Read())
                {
                    booRueckmeldung = Auslesen(booRueckmeldung, myDataReader);
                }


            }
            catch (Exception exbuch)
            {
                booRueckmeldung = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANOpD_read", exbuch);
                // Logged and rethrown; the finally still passes the open flag to conClose.
                throw;
            }
            finally
            {
                // Conection schließen
                FIMANDatenbank.conClose(booVerbindung, myConnection);
            }

            return booRueckmeldung;
        }

        /// <summary>
        ///     Delete
        /// </summary>
        /// <param name="LSQLServer"></param>
        /// <returns></returns>
        public bool Delete(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            // Deletes the row whose Nr equals this object's Nr. The other properties are not used
            // and stay unchanged on the object.
            bool booRueckmeldung = false;

            // SQL-Server
            System.Data.Common.DbCommand cmd = FIMANDatenbank.Command(LSQLServer);


            // Verbindung aufmachen
            System.Data.Common.DbConnection myConnection = FIMANDatenbank.GetConnection(LSQLServer);

            cmd.Connection = myConnection;
            // Nr is bound before the connection opens. Delete does not check for Nr greater than
            // 0, so any Nr is sent as it is.
            cmd.Parameters.Add(FIMANDatenbank.Parameter("@NR", System.Data.DbType.Int32, LSQLServer,
                        Nr));

            System.Data.Common.DbTransaction myTransaction =
            null;

            bool booVerbindung = false;

            try
            {
                // Timeout
                FIMANDatenbank.GetTimeout(cmd, LMandant);

                booVerbindung = FIMANDatenbank.conOpen(myConnection);

                // Delete runs inside a transaction. The catch rolls it back, so no partial delete
                // is committed. If the failure happens before BeginTransaction, myTransaction is
                // still null and the catch skips the rollback.
                myTransaction = myConnection.BeginTransaction();
                cmd.Transaction = myTransaction;

                cmd.CommandText = "Delete from [OpD] WHERE Nr= @NR";
                // The affected row count is not checked, so an Nr without a row still commits and
                // returns true.
                cmd.ExecuteNonQuery();
                myTransaction.Commit();

                // Conection schließen
                FIMANDatenbank.conClose(booVerbindung, myConnection);

                booRueckmeldung = true;
            }
            catch (Exception exbuch)
            {
                // After the rollback the exception is logged and rethrown, so callers see the
                // original error rather than false.
                myTransaction?.Rollback();
                booRueckmeldung = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANOpD_delete", exbuch);
                throw;
            }

            return booRueckmeldung;
        }


        /// <summary>
        ///     Auslesen
        /// </summary>
        /// <param name="booRueckmeldung"></param>
        /// <param name="myDataReader"></param>
        /// <returns></returns>
        private bool Auslesen(bool booRueckmeldung, System.Data.Common.DbDataReader myDataReader)
        {
            // Copies the reader's current row into this object's properties. The incoming
            // booRueckmeldung is overwritten, so the result is true or an exception whatever the
            // caller passed.
            try
            {
                // Columns are looked up by name. The Int, String, Datetime and Double helpers of
                // FIMANDatenbank do the conversion for each column.
                Nr = FIMANDatenbank.IntMyDataReader(myDataReader, "Nr");
                Waehrung = FIMANDatenbank.StringMyDataReader(myDataReader, "Waehrung");
                Adresse_Schluessel = FIMANDatenbank.IntMyDataReader(myDataReader, "Adresse_Schluessel");
                Adresse = FIMANDatenbank.StringMyDataReader(myDataReader, "Adresse");
                KD = FIMANDatenbank.StringMyDataReader(myDataReader, "KD");
                Bemerkung = FIMANDatenbank.StringMyDataReader(myDataReader, "Bemerkung");
                Beleg = FIMANDatenbank.StringMyDataReader(myDataReader, "Beleg");
                Forderungsdatum = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "Forderungsdatum");
                Termindatum = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "Termindatum");
                // Betrag is divided by the currency factor of the Waehrung read just above, so
                // Waehrung must be assigned before this line. Add and Change multiply Betrag by
                // the same factor, so a value read here and written back keeps its amount.
                Betrag = FIMANDatenbank.DoubleMyDataReader(myDataReader, "Betrag") / FIMAN.Helper.WaehrungsFaktor(Waehrung);
                Mahnstufe = FIMANDatenbank.IntMyDataReader(myDataReader, "Mahnstufe");
                KontoSoll_Erstellung = FIMANDatenbank.StringMyDataReader(myDataReader, "KontoSoll");
                KontoHaben_Erstellung = FIMANDatenbank.StringMyDataReader(myDataReader, "KontoHaben");
                KontoSoll_Ausgleich = FIMANDatenbank.StringMyDataReader(myDataReader, "Konto_Soll_Ausgleich");
                KontoHaben_Ausgleich = FIMANDatenbank.StringMyDataReader(myDataReader, "Konto_Haben_Ausgleich");
                booRueckmeldung = true;
            }
            catch (Exception exbuch)
            {
                booRueckmeldung = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANOpD_auslesen", exbuch);
                throw;
            }

            return booRueckmeldung;
        }

        /// <param name="LSQLServer"></param>
        /// <returns></returns>
        public static List<FIMANOpD> ReadListe(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            // Returns every [OpD] row sorted by Adresse, minus rows whose Nr is 0 or less, which
            // the shared reader drops.
            List<FIMANOpD> LListe = new List<FIMANOpD>();

            try
            {
                string StrSQL = "Select * from [OpD] order by Adresse ASC";

                System.Data.Common.DbCommand cmd = FIMANDatenbank.Command(LSQLServer);

                // The command is created here without parameters; the private overload adds
                // connection, timeout and SQL text.
                LListe = ReadListe(StrSQL, LSQLServer, cmd, LMandant);

            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANOpD:ReadListe", ex);
                throw;
            }

            return LListe;
        }

        /// <param name="LSQLServer"></param>
        /// <param name="LStr_Bezeichnung"></param>
        /// <returns></returns>
        public static List<FIMANOpD> ReadListe(SQLDatenbank LSQLServer, string LStr_Bezeichnung, FIMANMandant LMandant)
        {
            List<FIMANOpD> LListe = new List<FIMANOpD>();

            try
            {
                // SQL-Server
                string StrSQL = "Select * from [OpD] where Adresse LIKE @Adresse order by Adresse ASC";
                System.Data.Common.DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
                // The search text is wrapped in % on both sides, so "Berg" becomes "%Berg%" and
                // matches any Adresse containing it; an empty or null LStr_Bezeichnung gives "%%",
                // which matches every non-null Adresse.
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Adresse", System.Data.DbType.String, LSQLServer, "%" + LStr_Bezeichnung + "%"));

                LListe = ReadListe(StrSQL, LSQLServer, cmd, LMandant);

            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANOpD:ReadListe", ex);
                throw;
            }

            return LListe;
        }

        /// <param name="LStrSQL"></param>
        /// <param name="LSQLServer"></param>
        /// <returns></returns>
        private static List<FIMANOpD> ReadListe(string LStrSQL, SQLDatenbank LSQLServer, System.Data.Common.DbCommand cmd, FIMANMandant LMandant)
        {
            // Shared by both public overloads, which build the command and its parameters; this
            // method attaches the connection, sets timeout and SQL text, opens, reads the list and
            // closes.
            List<FIMANOpD> LListe = new List<FIMANOpD>();

            // Verbindung aufmachen
            System.Data.Common.DbConnection myConnection = FIMANDatenbank.GetConnection(LSQLServer);

            bool booVerbindung = false;

            try
            {
                cmd.Connection = myConnection;

                // Timeout
                FIMANDatenbank.GetTimeout(cmd, LMandant);

                cmd.CommandText = LStrSQL;

                booVerbindung = FIMANDatenbank.conOpen(myConnection);

                LListe = Auslesen(cmd);

            }
            catch (Exception exbuch)
            {
                // Failures are logged twice, once through FIMANLogging.Add with the message,
                // FassadeVersion, server and mandant, and once to the error log, then rethrown so
                // the caller gets no partial list.
                FIMANLogging.Add("FIMANOpD:readListe", exbuch.Message, Konstanten.FassadeVersion(), LSQLServer, LMandant);
                FIMANLogging.WriteErrorLog("ERROR", "FIMANOpD_readListe", exbuch);
                throw;
            }
            finally
            {
                // Conection schließen
                FIMANDatenbank.conClose(booVerbindung, myConnection);
            }

            return LListe;
        }

        /// <param name="cmd"></param>
        /// <returns></returns>
        private static List<FIMANOpD> Auslesen(System.Data.Common.DbCommand cmd)
        {
            // Builds a new FIMANOpD for every row, so each list entry holds its own values.
            List<FIMANOpD> LListe = new List<FIMANOpD>();

            try
            {
                System.Data.Common.DbDataReader myDataReader = cmd.ExecuteReader();

                while (myDataReader.Read())
                {
                    FIMANOpD LNeueZeile = new FIMANOpD();

                    // Auslesen(false, …) either returns true or throws, so the effective filter is
                    // Nr > 0; a row with Nr 0 is read and then dropped.
                    if (LNeueZeile.Auslesen(false, myDataReader) && LNeueZeile.Nr > 0)
                    {
                        LListe.Add(LNeueZeile);
                    }
                }
            }
            catch (Exception exbuch)
            {
                // Any failing row aborts the whole read: the exception is rethrown and the partly
                // filled list is discarded.
                FIMANLogging.WriteErrorLog("ERROR", "FIMANOpD_auslesen", exbuch);
                throw;
            }

            return LListe;
        }
    }
}
