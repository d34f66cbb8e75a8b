using System;
using System.Windows.Forms;
using System.Data.SqlClient;
using System.Data;
using System.Data.Common;

namespace FIMAN
{
    /// <summary>
    /// One row of the AKTIEN_Verknuepfungen table: a parent stock and a subsidiary stock, each
    /// given by ISIN, securities number, ticker and name. NR is the identity key assigned by the
    /// database.
    /// </summary>
    public class FIMANAktienVerknuepfungen
    {
        #region CLASS VARIABLE

        public int NR { get; set; }
        public string    HAUPT_ISIN     { get; set; }
        /// <summary>
        /// Maps to column HAUPT_KENNNR, not HAUPT_WKN. Every query and reader here translates the
        /// name, so a new query must do the same.
        /// </summary>
        public string    HAUPT_WKN      { get; set; }
        public string    HAUPT_TICKER   { get; set; }
        public string    HAUPT_NAME     { get; set; }
        public string    TOCHTER_ISIN   { get; set; }
        /// <summary>
        /// Maps to column TOCHTER_KENNNR, the same as HAUPT_WKN does for the parent side.
        /// </summary>
        public string    TOCHTER_WKN    { get; set; }
        public string    TOCHTER_TICKER { get; set; }
        public string    TOCHTER_NAME   { get; set; }
        public  DateTime Datum           { get; set; }
        public string    Bemerkungen    { get; set; }
        public string    UID            { get; set; }

        #endregion

        #region KONSTRUKTOR/DESTRUKTOR

        public FIMANAktienVerknuepfungen()
        {
           
        }
        
        #endregion

        #region ADD

        /// <summary>
        /// Inserts this link and sets NR to the new key. Pruefen runs first, so the properties are
        /// changed in place before anything is sent to the database.
        /// </summary>
        public bool Add( SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {

            Pruefen(LSQLServer);
            var con = FIMANDatenbank.GetConnection(LSQLServer);
            return (this.Add(con, LMandant, LSQLServer));
        }

        /// <summary>
        /// Passes each string through FIMANDatenbank.LaengenPrüfung with the column limit: 40 for
        /// codes, 140 for names, 250 for remarks and UID. It rewrites the properties, so the
        /// caller's object holds the checked values afterwards. Any exception is logged and
        /// rethrown.
        /// </summary>
        private void Pruefen(SQLDatenbank lSQLServer)
        {
            try
            {
                HAUPT_ISIN =FIMANDatenbank.LaengenPrüfung( HAUPT_ISIN, 40);
                HAUPT_WKN =FIMANDatenbank.LaengenPrüfung( HAUPT_WKN, 40);
                HAUPT_TICKER = FIMANDatenbank.LaengenPrüfung(HAUPT_TICKER, 40);
                HAUPT_NAME = FIMANDatenbank.LaengenPrüfung(HAUPT_NAME, 140);
                TOCHTER_ISIN = FIMANDatenbank.LaengenPrüfung(TOCHTER_ISIN, 40);
                TOCHTER_WKN =FIMANDatenbank.LaengenPrüfung( TOCHTER_WKN, 40);
                TOCHTER_TICKER =FIMANDatenbank.LaengenPrüfung( TOCHTER_TICKER, 40);
                TOCHTER_NAME =FIMANDatenbank.LaengenPrüfung( TOCHTER_NAME, 140);
                Bemerkungen =FIMANDatenbank.LaengenPrüfung( Bemerkungen, 250);
                UID = FIMANDatenbank.LaengenPrüfung(UID, 250);
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienVerknuepfung_Pruefen", ex);
                throw;
            }
        }

        /// <summary>
        /// Runs the insert and the SCOPE_IDENTITY select as one batch on one connection. A separate
        /// select would not be sure to see this insert's identity.
        /// </summary>
        bool Add(System.Data.Common.DbConnection con,  FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool Rueckmeldung = false;

            // Column names use KENNNR where the properties use WKN. The parameter names follow the
            // columns.
            string SQL = "INSERT INTO "
                         + "[AKTIEN_Verknuepfungen] "
                         + "( "
                         + " HAUPT_ISIN,"
                         + " HAUPT_KENNNR,"
                         + "HAUPT_TICKER,"
                         + " HAUPT_NAME,"
                         + " TOCHTER_ISIN, "
                         + " TOCHTER_KENNNR,"
                         + " TOCHTER_TICKER, "
                         + " TOCHTER_NAME,"
                         + " Datum, "
                         + " Bemerkungen,"
                         + " UID "
                         + ")"
                         + " Values "
                         + " ("
                         + "@HAUPT_ISIN,"
                         + "@HAUPT_KENNNR,"
                         + "@HAUPT_TICKER,"
                         + "@HAUPT_NAME,"
                         + "@TOCHTER_ISIN,"
                         + "@TOCHTER_KENNNR,"
                         + "@TOCHTER_TICKER,"
                         + "@TOCHTER_NAME,"
                         + "@Datum,"
                         + "@Bemerkungen,"
                         + "@UID"
                         + "); SELECT SCOPE_IDENTITY();";//damit die ID sofort zur Verfügung steht


            var cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.CommandText = SQL;
            cmd.Connection = con;
            // Records whether conOpen opened the connection. The finally block hands the flag to
            // conClose, so a connection that was already open is left as it was.
            bool Geöffnet = false;
            try
            {
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@HAUPT_ISIN", System.Data.DbType.String, LSQLServer, HAUPT_ISIN));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@HAUPT_KENNNR", System.Data.DbType.String, LSQLServer, HAUPT_WKN));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@HAUPT_TICKER", System.Data.DbType.String, LSQLServer, HAUPT_TICKER));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@HAUPT_NAME", System.Data.DbType.String, LSQLServer, HAUPT_NAME));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@TOCHTER_ISIN", System.Data.DbType.String, LSQLServer, TOCHTER_ISIN));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@TOCHTER_KENNNR", System.Data.DbType.String, LSQLServer, TOCHTER_WKN));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@TOCHTER_TICKER", System.Data.DbType.String, LSQLServer, TOCHTER_TICKER));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@TOCHTER_NAME", System.Data.DbType.String, LSQLServer, TOCHTER_NAME));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Datum", System.Data.DbType.DateTime, LSQLServer, Datum));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Bemerkungen", System.Data.DbType.String, LSQLServer, Bemerkungen));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@UID", System.Data.DbType.String, LSQLServer, UID));

                FIMANDatenbank.GetTimeout(cmd, LMandant);
                Geöffnet = FIMANDatenbank.conOpen(con);
                // SCOPE_IDENTITY comes back as a decimal, so Convert.ToInt32 is needed to fit it
                // into NR. If the insert throws, NR keeps its old value.
                NR = Convert.ToInt32(cmd.ExecuteScalar());
                Rueckmeldung = true;
            }
            catch (Exception ex)
            {
                // The exception is rethrown, so callers never receive false from here. They either
                // get true or the exception.
                Rueckmeldung = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienVerknuepfungen_Add", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(Geöffnet, con);
            }
            return Rueckmeldung;
        }


        #endregion

        #region READ

        #region READTochter
        /// <summary>
        /// Looks up the subsidiary's stock name in [AKTIEN]. A row matches when any one of ISIN,
        /// securities number or ticker is equal, so with several matches the row
        /// FIMANAktienName.Read keeps decides the result. Returns "" when nothing is found.
        /// </summary>
        public static string ReadTochter(FIMANAktienVerknuepfungen Verknuepfung, SQLDatenbank LSQLServer, FIMANMandant LMandant)

        {
            string Rueckmeldung = "";
            try
            {
                string SQL = "Select * from [AKTIEN] " +
                         "WHERE  ISIN    =@ISIN " +
                         "OR     KENNNR  =@KENNNR  " +
                         "OR     TICKER  =@TICKER ";


                var con = FIMANDatenbank.GetConnection(LSQLServer);

                System.Collections.Generic.List<System.Data.Common.DbParameter> ParameterListe = new System.Collections.Generic.List<System.Data.Common.DbParameter>();
                // The lookup values are length-checked with Help.LaengePruefung and the 40 limit,
                // not with FIMANDatenbank.LaengenPrüfung as in Pruefen. Verknuepfung itself is
                // left unchanged.
                ParameterListe.Add(FIMANDatenbank.Parameter("@ISIN", System.Data.DbType.String, LSQLServer, Help.LaengePruefung(Verknuepfung.TOCHTER_ISIN, 40)));
                ParameterListe.Add(FIMANDatenbank.Parameter("@KENNNR", System.Data.DbType.String, LSQLServer, Help.LaengePruefung(Verknuepfung.TOCHTER_WKN, 40)));
                ParameterListe.Add(FIMANDatenbank.Parameter("@TICKER", System.Data.DbType.String, LSQLServer, Help.LaengePruefung(Verknuepfung.TOCHTER_TICKER, 40)));


                FIMANAktienName NeueAktie = new FIMANAktienName();

                if (NeueAktie.Read(SQL, ParameterListe, con, LMandant, LSQLServer) == true)
                {
                    Rueckmeldung = NeueAktie.AKTIE;
                }
                
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienVerknuepfungen_ReadTochter", ex);
                throw;
            }

            return Rueckmeldung;

        }
        #endregion
                
        #region READ Haupt
        /// <summary>
        /// Works like ReadTochter but uses the parent's ISIN, securities number and ticker. It has
        /// the same OR match and also returns "" when nothing is found.
        /// </summary>
        public static string ReadHaupt(FIMANAktienVerknuepfungen Verknuepfung, SQLDatenbank LSQLServer, FIMANMandant LMandant)

        {
            string Rueckmeldung = "";
            try
            {
                string SQL = "Select * from [AKTIEN] " +
                         "WHERE  ISIN    =@ISIN " +
                         "OR     KENNNR  =@KENNNR  " +
                         "OR     TICKER  =@TICKER ";


                var con = FIMANDatenbank.GetConnection(LSQLServer);

                System.Collections.Generic.List<System.Data.Common.DbParameter> ParameterListe = new System.Collections.Generic.List<System.Data.Common.DbParameter>();
                ParameterListe.Add(FIMANDatenbank.Parameter("@ISIN", System.Data.DbType.String, LSQLServer, Help.LaengePruefung(Verknuepfung.HAUPT_ISIN, 40)));
                ParameterListe.Add(FIMANDatenbank.Parameter("@KENNNR", System.Data.DbType.String, LSQLServer, Help.LaengePruefung(Verknuepfung.HAUPT_WKN, 40)));
                ParameterListe.Add(FIMANDatenbank.Parameter("@TICKER", System.Data.DbType.String, LSQLServer, Help.LaengePruefung(Verknuepfung.HAUPT_TICKER, 40)));


                FIMANAktienName NeueAktie = new FIMANAktienName();

                if (NeueAktie.Read(SQL, ParameterListe, con, LMandant, LSQLServer) == true)
                {
                    Rueckmeldung = NeueAktie.AKTIE;
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienVerknuepfungen_ReadHaupt", ex);
                throw;
            }

            return Rueckmeldung;

        }
        #endregion


        #region READ   
        /// <summary>
        /// Finds a link by exact equality on all eight identifying fields. With SQL '=', a null
        /// value matches no row, so every field must be set.
        /// </summary>
        public bool Read(string LStr_HAUPT_ISIN, string LStr_HAUPT_WKN, string LStr_HAUPT_TICKER, string LStr_HAUPT_NAME, string LStr_TOCHTER_ISIN, string LStr_TOCHTER_WKN, string LStr_TOCHTER_TICKER, string LStr_TOCHTER_Name, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            System.Data.Common.DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            return (this.Read(LStr_HAUPT_ISIN, LStr_HAUPT_WKN, LStr_HAUPT_TICKER, LStr_HAUPT_NAME, LStr_TOCHTER_ISIN, LStr_TOCHTER_WKN, LStr_TOCHTER_TICKER, LStr_TOCHTER_Name, con, LMandant, LSQLServer));
        }

        /// <summary>
        /// Loads the row with key LInt_Nr into this object. Returns false when no row has that key,
        /// and the properties then stay untouched.
        /// </summary>
        public bool ReadNr(int LInt_Nr, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool Rueckmeldung = false;

            try
            {
                string SQL = "Select * from [AKTIEN_Verknuepfungen] where nr= @Nr ";


                var con = FIMANDatenbank.GetConnection(LSQLServer);

                System.Collections.Generic.List<System.Data.Common.DbParameter> ParameterListe = new System.Collections.Generic.List<System.Data.Common.DbParameter>();
                ParameterListe.Add(FIMANDatenbank.Parameter("@Nr", System.Data.DbType.Int32, LSQLServer, LInt_Nr));


                Rueckmeldung =this.Read(SQL, ParameterListe, con, LMandant, LSQLServer);
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienVerknuepfung_readNr", ex);
                throw;
            }
            return Rueckmeldung;
        }

        /// <summary>
        /// Copies each parameter with FIMANDatenbank.Parameter rather than reusing the list's
        /// objects. Parameters built for one command are then not attached to a second one.
        /// </summary>
        bool Read(string LStr_SQL, System.Collections.Generic.List<System.Data.Common.DbParameter> ParameterListe, System.Data.Common.DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool Rueckmeldung = false; ;
            bool Geöffnet = false;

            try
            {
                var cmd = FIMANDatenbank.Command(LSQLServer);
                cmd.Connection = con;
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                cmd.CommandText = LStr_SQL;
                foreach (DbParameter item in ParameterListe)
                {
                    cmd.Parameters.Add(FIMANDatenbank.Parameter(item.ParameterName, item.DbType, LSQLServer, item.Value));
                }
                Geöffnet = FIMANDatenbank.conOpen(con);
                // The first argument is always false at this point, so the result depends only on
                // whether a row was read.
                Rueckmeldung = Auslesen(Rueckmeldung, cmd);
            }
            catch (Exception ex)
            {
                Rueckmeldung = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienVerknuepfung_read", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(Geöffnet, con);
            }
            return Rueckmeldung;
        }


        /// <summary>
        /// If several rows match, the loop overwrites the properties each time, so the object ends
        /// up holding the last row the reader returns.
        /// </summary>
        private bool Read(string LStr_HAUPT_ISIN, string LStr_HAUPT_WKN, string LStr_HAUPT_TICKER, string LStr_HAUPT_NAME, string LStr_TOCHTER_ISIN, string LStr_TOCHTER_WKN, string LStr_TOCHTER_TICKER, string LStr_TOCHTER_Name, System.Data.Common.DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool Rueckmeldung = false;
            var cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.Connection = con;
            bool Geöffnet = false;
            try
            {
                string SQL =
                    "Select * from [AKTIEN_Verknuepfungen] " +
                    "WHERE  HAUPT_ISIN      =@HAUPT_ISIN        " +
                    "AND    HAUPT_KENNNR    =@HAUPT_KENNNR      " +
                    "AND    HAUPT_TICKER    =@HAUPT_TICKER      " +
                    "AND    HAUPT_NAME      =@HAUPT_NAME        " +
                    "AND    TOCHTER_ISIN    =@TOCHTER_ISIN      " +
                    "AND    TOCHTER_KENNNR  =@TOCHTER_KENNNR    " +
                    "AND    TOCHTER_TICKER  =@TOCHTER_TICKER    " +
                    "AND    TOCHTER_NAME    =@TOCHTER_NAME       ";
                cmd.CommandText = SQL;

                cmd.Parameters.Add(FIMANDatenbank.Parameter("@HAUPT_ISIN", System.Data.DbType.String, LSQLServer, LStr_HAUPT_ISIN));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@HAUPT_KENNNR", System.Data.DbType.String, LSQLServer, LStr_HAUPT_WKN));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@HAUPT_TICKER", System.Data.DbType.String, LSQLServer, LStr_HAUPT_TICKER));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@HAUPT_NAME", System.Data.DbType.String, LSQLServer, LStr_HAUPT_NAME));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@TOCHTER_ISIN", System.Data.DbType.String, LSQLServer, LStr_TOCHTER_ISIN));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@TOCHTER_KENNNR", System.Data.DbType.String, LSQLServer, LStr_TOCHTER_WKN));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@TOCHTER_TICKER", System.Data.DbType.String, LSQLServer, LStr_TOCHTER_TICKER));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@TOCHTER_NAME", System.Data.DbType.String, LSQLServer, LStr_TOCHTER_Name));

                FIMANDatenbank.GetTimeout(cmd, LMandant);
                Geöffnet = FIMANDatenbank.conOpen(con);

                // The reader is never disposed here. The finally block only closes the connection,
                // and only when this method opened it.
                var myDataReader = cmd.ExecuteReader();

                while (myDataReader.Read())
                {
                    NR =FIMANDatenbank.IntMyDataReader(myDataReader, "NR");
                    HAUPT_ISIN =FIMANDatenbank.StringMyDataReader(myDataReader, "HAUPT_ISIN");
                    HAUPT_WKN = FIMANDatenbank.StringMyDataReader(myDataReader, "HAUPT_KENNNR"); 
                    HAUPT_TICKER =FIMANDatenbank.StringMyDataReader(myDataReader, "HAUPT_TICKER");
                    HAUPT_NAME =FIMANDatenbank.StringMyDataReader(myDataReader, "HAUPT_NAME");
                    TOCHTER_ISIN =FIMANDatenbank.StringMyDataReader(myDataReader, "TOCHTER_ISIN"); 
                    TOCHTER_WKN = FIMANDatenbank.StringMyDataReader(myDataReader, "TOCHTER_KENNNR");
                    TOCHTER_TICKER =FIMANDatenbank.StringMyDataReader(myDataReader, "TOCHTER_TICKER"); 
                    TOCHTER_NAME =FIMANDatenbank.StringMyDataReader(myDataReader, "TOCHTER_NAME");
                    Datum =FIMANDatenbank.DatetimeMyDataReader(myDataReader, "Datum");
                    Bemerkungen =FIMANDatenbank.StringMyDataReader(myDataReader, "Bemerkungen");
                    UID =FIMANDatenbank.StringMyDataReader(myDataReader, "UID");
                    Rueckmeldung = true;
                }
            }
            catch (Exception ex)
            {
                Rueckmeldung = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienVerknuepfungen_Read", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(Geöffnet, con);
            }

            return Rueckmeldung;
        }

        #endregion

        #region READ LISTE


        /// <summary>
        /// Matches with LIKE across six columns joined by OR, so one matching field is enough.
        /// Callers pass their own wildcards, for example "%DE%". A null parameter matches nothing,
        /// and a "%" matches every non-null value, so it lists the whole table. Newest Datum comes
        /// first.
        /// </summary>
        public static System.Collections.Generic.List<FIMANAktienVerknuepfungen> ReadListe(string LStr_Haupt_WKN, string LStr_HAUPT_ISIN, string LStr_HAUPT_TICKER, string LStr_TOCHTER_WKN, string LStr_TOCHTER_ISIN, string LStr_TOCHTER_TICKER, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {

            string SQL = "Select * " +
                         "from [AKTIEN_Verknuepfungen] " +
                         "WHERE HAUPT_KENNNR like @Haupt_KENNNR      " +
                         "OR HAUPT_ISIN      like @HAUPT_ISIN        " +
                         "OR HAUPT_TICKER    like @HAUPT_TICKER      " +
                         "OR TOCHTER_KENNNR  like @TOCHTER_KENNNR    " +
                         "OR TOCHTER_ISIN    like @TOCHTER_ISIN      " +
                         "OR TOCHTER_TICKER  like @TOCHTER_TICKER    " +
                         "ORDER by Datum   DESC";
            var con = FIMANDatenbank.GetConnection(LSQLServer);

            System.Collections.Generic.List<System.Data.Common.DbParameter> ParameterListe = new System.Collections.Generic.List<System.Data.Common.DbParameter>();
            ParameterListe.Add(FIMANDatenbank.Parameter("@Haupt_KENNNR", System.Data.DbType.String, LSQLServer, LStr_Haupt_WKN));
            ParameterListe.Add(FIMANDatenbank.Parameter("@HAUPT_ISIN", System.Data.DbType.String, LSQLServer, LStr_HAUPT_ISIN));
            ParameterListe.Add(FIMANDatenbank.Parameter("@HAUPT_TICKER", System.Data.DbType.String, LSQLServer, LStr_HAUPT_TICKER));
            ParameterListe.Add(FIMANDatenbank.Parameter("@TOCHTER_KENNNR", System.Data.DbType.String, LSQLServer, LStr_TOCHTER_WKN));
            ParameterListe.Add(FIMANDatenbank.Parameter("@TOCHTER_ISIN", System.Data.DbType.String, LSQLServer, LStr_TOCHTER_ISIN));
            ParameterListe.Add(FIMANDatenbank.Parameter("@TOCHTER_TICKER", System.Data.DbType.String, LSQLServer, LStr_TOCHTER_TICKER));

            return (ReadListe(SQL, con, ParameterListe, LSQLServer, LMandant));
        }

        /// <summary>
        /// Searches only the parent columns, with the same OR and LIKE rules as ReadListe.
        /// </summary>
        public static System.Collections.Generic.List<FIMANAktienVerknuepfungen> ReadListeHaupt(string LStr_Haupt_WKN, string LStr_HAUPT_ISIN, string LStr_HAUPT_TICKER, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string SQL = "Select * " +
                         "from [AKTIEN_Verknuepfungen] " +
                         "WHERE HAUPT_KENNNR like @Haupt_KENNNR      " +
                         "OR HAUPT_ISIN      like @HAUPT_ISIN        " +
                         "OR HAUPT_TICKER    like @HAUPT_TICKER      " +
                         "ORDER by Datum  DESC";
            var con = FIMANDatenbank.GetConnection(LSQLServer);

            System.Collections.Generic.List<System.Data.Common.DbParameter> ParameterListe = new System.Collections.Generic.List<System.Data.Common.DbParameter>();
            ParameterListe.Add(FIMANDatenbank.Parameter("@Haupt_KENNNR", System.Data.DbType.String, LSQLServer, LStr_Haupt_WKN));
            ParameterListe.Add(FIMANDatenbank.Parameter("@HAUPT_ISIN", System.Data.DbType.String, LSQLServer, LStr_HAUPT_ISIN));
            ParameterListe.Add(FIMANDatenbank.Parameter("@HAUPT_TICKER", System.Data.DbType.String, LSQLServer, LStr_HAUPT_TICKER));

            return (ReadListe(SQL, con, ParameterListe, LSQLServer, LMandant));
        }


        /// <summary>
        /// Searches only the subsidiary columns. SQL Server treats identifier case as set by its
        /// collation, so the mixed-case Tochter names depend on that collation matching the columns
        /// and parameters.
        /// </summary>
        public static System.Collections.Generic.List<FIMANAktienVerknuepfungen> ReadListeTochter(string LStr_Tochter_WKN, string LStr_Tochter_ISIN, string LStr_Tochter_TICKER, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {

            string SQL = "Select * " +
                         "from [AKTIEN_Verknuepfungen] " +
                         "WHERE Tochter_KENNNR like @Tochter_KENNNR      " +
                         "OR Tochter_ISIN      like @Tochter_ISIN        " +
                         "OR Tochter_TICKER    like @Tochter_TICKER      " +
                         "ORDER by Datum  DESC";
            var con = FIMANDatenbank.GetConnection(LSQLServer);

            System.Collections.Generic.List<System.Data.Common.DbParameter> ParameterListe = new System.Collections.Generic.List<System.Data.Common.DbParameter>();
            ParameterListe.Add(FIMANDatenbank.Parameter("@Tochter_KENNNR", System.Data.DbType.String, LSQLServer, LStr_Tochter_WKN));
            ParameterListe.Add(FIMANDatenbank.Parameter("@Tochter_ISIN", System.Data.DbType.String, LSQLServer, LStr_Tochter_ISIN));
            ParameterListe.Add(FIMANDatenbank.Parameter("@Tochter_TICKER", System.Data.DbType.String, LSQLServer, LStr_Tochter_TICKER));

            return (ReadListe(SQL, con, ParameterListe, LSQLServer, LMandant));
        }

      
        #endregion

        #endregion

        #region Read  Liste

        /// <summary>
        /// Runs a prepared query and reads each row into a new object. Returns an empty list when
        /// no row matches. Errors are logged and rethrown, so no partial list is ever returned.
        /// </summary>
        static System.Collections.Generic.List<FIMANAktienVerknuepfungen> ReadListe(string LStrSQL, System.Data.Common.DbConnection con,  System.Collections.Generic.List<System.Data.Common.DbParameter> ParameterListe, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            System.Collections.Generic.List<FIMANAktienVerknuepfungen> Liste = new System.Collections.Generic.List<FIMANAktienVerknuepfungen>();
            var cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.Connection = con;
          

            bool Geöffnet = false;
            try
            {
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                cmd.CommandText = LStrSQL;
                foreach (DbParameter item in ParameterListe)
                {
                    cmd.Parameters.Add(FIMANDatenbank.Parameter(item.ParameterName, item.DbType, LSQLServer, item.Value));
                }
                Geöffnet = FIMANDatenbank.conOpen(con);

                var myDataReader = cmd.ExecuteReader();

                while (myDataReader.Read())
                {
                    FIMANAktienVerknuepfungen neueVerknuepfung = new FIMANAktienVerknuepfungen();
                    // Auslesen either returns true or throws, so every row that is read gets
                    // added.
                    if (neueVerknuepfung.Auslesen(myDataReader) == true)
                    {
                        Liste.Add(neueVerknuepfung);
                    }
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienVerknuepfungen_ReadListe", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(Geöffnet, con);
            }
            return Liste;
        }
       
        /// <summary>
        /// Reads the current row into the properties. Column names use KENNNR for the WKN
        /// properties. It needs the NR, Datum and other columns that SELECT * supplies.
        /// </summary>
        private bool Auslesen(System.Data.Common.DbDataReader myDataReader)
        {
            bool Rueckmeldung = false;
            try
            {

            
            NR = FIMANDatenbank.IntMyDataReader(myDataReader, "NR");
            HAUPT_ISIN =FIMANDatenbank.StringMyDataReader(myDataReader, "HAUPT_ISIN");
            HAUPT_WKN = FIMANDatenbank.StringMyDataReader(myDataReader, "HAUPT_KENNNR"); 
            HAUPT_TICKER =FIMANDatenbank.StringMyDataReader(myDataReader, "HAUPT_TICKER");
            HAUPT_NAME =FIMANDatenbank.StringMyDataReader(myDataReader, "HAUPT_NAME");
            TOCHTER_ISIN =FIMANDatenbank.StringMyDataReader(myDataReader, "TOCHTER_ISIN"); 
            TOCHTER_WKN = FIMANDatenbank.StringMyDataReader(myDataReader, "TOCHTER_KENNNR");
            TOCHTER_TICKER =FIMANDatenbank.StringMyDataReader(myDataReader, "TOCHTER_TICKER");
            TOCHTER_NAME =FIMANDatenbank.StringMyDataReader(myDataReader, "TOCHTER_NAME");
            Datum =FIMANDatenbank.DatetimeMyDataReader(myDataReader, "Datum");
            Bemerkungen =FIMANDatenbank.StringMyDataReader(myDataReader, "Bemerkungen");
            UID =FIMANDatenbank.StringMyDataReader(myDataReader, "UID");
            Rueckmeldung = true;
        }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienVerknuepfungen_Auslesen", ex);
                throw;
            }

            return Rueckmeldung;
        }

        /// <summary>
        /// Reads every row and keeps the last one. The flag passed in is returned unchanged when
        /// the reader is empty.
        /// </summary>
        private bool Auslesen(bool booRueckmeldung, System.Data.Common.DbCommand cmd)
        {
            try
            {

            var myDataReader = cmd.ExecuteReader();

            while (myDataReader.Read())
            {
                booRueckmeldung = Auslesen(myDataReader);
            }
            }
            catch (Exception ex)
            {
                booRueckmeldung = false;
                // The log tag names FIMANAktienKurs even though this class handles links, so
                // search the logs by that tag.
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienKurs_auslesen", ex);
                throw;
            }
            return booRueckmeldung;
        }


        #endregion

        #region DELETE

        /// <summary>
        /// Deletes the row with this key through Datenbank_Befehl. Returns true even when no row
        /// has the key. The int is quoted as a string literal, so the server has to convert it when
        /// comparing with NR.
        /// </summary>
        public static bool Delete(int LInt_AktienVerknuepfung_Nummer, SQLDatenbank LSQLServer,FIMANMandant LMandant)
        {
            bool Rueckmeldung = false;
            try
            {
                FIMANDatenbank.Datenbank_Befehl("Delete from [AKTIEN_Verknuepfungen]  where NR='" + LInt_AktienVerknuepfung_Nummer.ToString() + "'", LSQLServer, LMandant);

                Rueckmeldung = true;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienVerknuepfungen_delete", ex);
                throw;
            }
            return Rueckmeldung;
        }



        #endregion

        #region CHANGE

        /// <summary>
        /// Writes every field back to the row with key NR. Pruefen first changes the properties in
        /// place, as Add does. NR must come from a Read or an Add, or else no row changes.
        /// </summary>
        public bool ChangeVerknuepfung(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {

            Pruefen(LSQLServer);
            var con = FIMANDatenbank.GetConnection(LSQLServer);
            return (this.Change(con, LMandant, LSQLServer));
        }


        private bool Change(System.Data.Common.DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool Rueckmeldung = false;
         


            string SQL = SQLChange();
            var cmd = FIMANDatenbank.Command(LSQLServer);

            cmd.CommandText = SQL;
            cmd.Connection = con;
           

            bool Geöffnet = false;
            try
            {
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@HAUPT_ISIN", System.Data.DbType.String, LSQLServer, HAUPT_ISIN));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@HAUPT_KENNNR", System.Data.DbType.String, LSQLServer, HAUPT_WKN));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@HAUPT_TICKER", System.Data.DbType.String, LSQLServer, HAUPT_TICKER));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@HAUPT_NAME", System.Data.DbType.String, LSQLServer, HAUPT_NAME));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@TOCHTER_ISIN", System.Data.DbType.String, LSQLServer, TOCHTER_ISIN));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@TOCHTER_KENNNR", System.Data.DbType.String, LSQLServer, TOCHTER_WKN));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@TOCHTER_TICKER", System.Data.DbType.String, LSQLServer, TOCHTER_TICKER));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@TOCHTER_NAME", System.Data.DbType.String, LSQLServer, TOCHTER_NAME));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Datum", System.Data.DbType.DateTime, LSQLServer, Datum));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Bemerkungen", System.Data.DbType.String, LSQLServer, Bemerkungen));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@UID", System.Data.DbType.String, LSQLServer, UID));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@NR", System.Data.DbType.Int32, LSQLServer, NR));

                FIMANDatenbank.GetTimeout(cmd, LMandant);
                Geöffnet = FIMANDatenbank.conOpen(con);
                // The affected-row count is ignored, so true is returned even when no row has this
                // NR.
                cmd.ExecuteNonQuery();
                Rueckmeldung = true;
            }
            catch (Exception ex)
            {
                Rueckmeldung = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienVerknuepfungen_change", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(Geöffnet, con);
            }
            return Rueckmeldung;
        }


        

        
        #endregion

        #region HELP  SQLChange
        /// <summary>
        /// Overwrites all columns except NR. A property left null is written as null or fails on a
        /// required column, so load the row with Read before calling ChangeVerknuepfung.
        /// </summary>
        static string SQLChange()
        {

            return "Update [AKTIEN_Verknuepfungen] set " +
                "HAUPT_ISIN      = @HAUPT_ISIN, " +
                "HAUPT_KENNNR   = @HAUPT_KENNNR,        " +
                "HAUPT_TICKER   = @HAUPT_TICKER,   " +
                "HAUPT_NAME     = @HAUPT_NAME,   " +
                "TOCHTER_ISIN   = @TOCHTER_ISIN,       " +
                "TOCHTER_KENNNR = @TOCHTER_KENNNR," +
                "TOCHTER_TICKER = @TOCHTER_TICKER,       " +
                "TOCHTER_NAME   = @TOCHTER_NAME,       " +
                "Datum          = @Datum,       " +
                "Bemerkungen    = @Bemerkungen,       " +
                "UID            = @UID          " +


                "WHERE NR       = @NR";
        }
        #endregion
    }

}
