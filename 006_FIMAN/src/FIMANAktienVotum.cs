namespace FIMAN
{
    using System;
    using System.Data;
    using System.Data.SqlClient;
    using System.Data.SqlServerCe;
    using System.Data.OleDb;
    using System.Collections.Generic;
    using System.Windows.Forms;
    using System.Data.Common;
    using System.Linq;

    /// <summary>
    /// One analyst rating for a stock, identified by WKN and ISIN, stored in table AKTIENVOTUM. The
    /// instance carries both the row values and the read and write methods, so a read overwrites
    /// the current fields.
    /// </summary>
    public class FIMANAktienVotum
    {
        public int ID { get; set; }
        public int DB_ID { get; set; }
        public int Aktie_ID { get; set; }
        public string WKN { get; set; }
        public string ISIN { get; set; }
        public string Votum { get; set; }
        public string Institut { get; set; }
        public string Infos { get; set; }
        public DateTime DatumStand { get; set; }
        public DateTime DatumGueltig { get; set; }
        public SQLDatenbank SQLServer { get; set; }
        public string UID { get; set; }

        public FIMANAktienVotum()
        {
        }
        // #################### Ändern
        private bool Change(string LStr_SQL, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool rsp = false;
            using (con)
            {
                DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
                cmd.CommandText = LStr_SQL;
                cmd.Connection = con;
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Aktie_ID", DbType.Int32, LSQLServer, Aktie_ID));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@DB_ID", DbType.Int32, LSQLServer, DB_ID));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@WKN", DbType.String, LSQLServer, WKN));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@ISIN", DbType.String, LSQLServer, ISIN));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Votum", DbType.String, LSQLServer, Votum));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Institut", DbType.String, LSQLServer, Institut));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Infos", DbType.String, LSQLServer, Infos));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@DatumStand", DbType.DateTime, LSQLServer, DatumStand));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@DatumGueltig", DbType.DateTime, LSQLServer, DatumGueltig));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@ID", DbType.Int32, LSQLServer, ID));
                // Tracks whether this method opened the connection itself, so that the finally
                // block closes only what was opened here.
                bool booOpen = false;
                try
                {
                    FIMANDatenbank.GetTimeout(cmd, LMandant);
                    booOpen = FIMANDatenbank.conOpen(con);
                    cmd.ExecuteNonQuery();
                    rsp = true;
                }
                catch (Exception LexError)
                {
                    // Errors are logged and then rethrown, so a caller never sees false from a
                    // failed statement; false comes only from paths that skip the statement.
                    rsp = false;
                    FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienVotum:Change", LexError);
                    throw;
                }
                finally
                {
                    // Runs on success and on failure, before the using block disposes the
                    // connection.
                    FIMANDatenbank.conClose(booOpen, con);
                }
            }
            return rsp;
        }
        // #################### Ändern
        public bool Change(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string LStr_SQL = " Update AKTIENVOTUM set ";
            LStr_SQL += "Aktie_ID           =@Aktie_ID ,";
            LStr_SQL += "DB_ID              =@DB_ID ,";
            LStr_SQL += "WKN                =@WKN ,";
            LStr_SQL += "ISIN               =@ISIN ,";
            LStr_SQL += "Votum              =@Votum ,";
            LStr_SQL += "Institut           =@Institut ,";
            LStr_SQL += "Infos              =@Infos ,";
            LStr_SQL += "DatumStand         =@DatumStand ,";
            LStr_SQL += "DatumGueltig       =@DatumGueltig ";
            LStr_SQL += "WHERE ID           =@ID ";
            bool rsp = false;

            // Trims and defaults the fields before they are bound, so the parameter values stay
            // within the column lengths.
            Kurse_pruefen(LSQLServer);

            // A record with ID 0 or below has no row yet. The update is skipped and false is
            // returned; no connection is opened.
            if (ID > 0)
            {
                DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                rsp = Change(LStr_SQL, con, LMandant, LSQLServer);
            }
            return rsp;
        }
        // #################### Add
        private bool Add(DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool rsp = false;
            string LStr_SQL = " INSERT INTO AKTIENVOTUM (";
            LStr_SQL += "Aktie_ID ,";
            LStr_SQL += "DB_ID ,";
            LStr_SQL += "UID ,";
            LStr_SQL += "WKN ,";
            LStr_SQL += "ISIN ,";
            LStr_SQL += "Votum ,";
            LStr_SQL += "Institut ,";
            LStr_SQL += "Infos ,";
            LStr_SQL += "DatumStand ,";
            LStr_SQL += "DatumGueltig )";
            LStr_SQL += "Values (@Aktie_ID";
            LStr_SQL += ",@DB_ID";
            LStr_SQL += ",@UID";
            LStr_SQL += ",@WKN";
            LStr_SQL += ",@ISIN";
            LStr_SQL += ",@Votum";
            LStr_SQL += ",@Institut";
            LStr_SQL += ",@Infos";
            LStr_SQL += ",@DatumStand";
            LStr_SQL += ",@DatumGueltig)";
            using (con)
            {
                DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
                cmd.CommandText = LStr_SQL;
                cmd.Connection = con;
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Aktie_ID", DbType.Int32, LSQLServer, Aktie_ID));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@DB_ID", DbType.Int32, LSQLServer, DB_ID));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@WKN", DbType.String, LSQLServer, WKN));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@UID", DbType.String, LSQLServer, UID));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@ISIN", DbType.String, LSQLServer, ISIN));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Votum", DbType.String, LSQLServer, Votum));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Institut", DbType.String, LSQLServer, Institut));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Infos", DbType.String, LSQLServer, Infos));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@DatumStand", DbType.DateTime, LSQLServer, DatumStand));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@DatumGueltig", DbType.DateTime, LSQLServer, DatumGueltig));
                bool booOpen = false;
                try
                {
                    FIMANDatenbank.GetTimeout(cmd, LMandant);
                    booOpen = FIMANDatenbank.conOpen(con);
                    cmd.ExecuteNonQuery();
                    rsp = true;
                }
                catch (Exception LexError)
                {
                    rsp = false;
                    FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienVotum:Add", LexError);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.conClose(booOpen, con);
                }
            }
            return rsp;
        }
        // #################### Add
        public bool Add(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool rsp = false;
            // Normalizing runs before the duplicate check, so the check sees the same UID that
            // would be inserted.
            Kurse_pruefen(LSQLServer);
            string LStr_Such_Text = ISIN + WKN;
            if (!Pruefen(LStr_Such_Text, Institut, DB_ID, LSQLServer, UID, LMandant))
            {
                DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                rsp = Add(con, LMandant, LSQLServer);
            }
            return rsp;
        }
        // #################### Pruefen
        private bool Pruefen(string LStr_SuchText, string LStr_Institut, int intDB_ID, string LStr_UID, SqlConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool rsp = false;
            string LStr_SQLTEMP = "";

            // Only the empty string selects the DB_ID branch; a null UID goes to the UID branch.
            if (LStr_UID == "")
            {
                LStr_SQLTEMP = "SELECT IsNULL(CONVERT(varchar(20), DB_ID),'') +IsNULL(Votum,'') + IsNULL(Institut, '') + IsNULL(ISIN, '') + IsNULL(WKN, '') from [AKTIENVOTUM] where DB_ID = @DB_ID";
            }
            else
            {
                LStr_SQLTEMP = "SELECT * from [AKTIENVOTUM] where UID = @UID";
            }
            SqlCommand cmd = new System.Data.SqlClient.SqlCommand();
            cmd.Connection = con;
            bool booOpen = false;
            try
            {
                cmd.CommandText = LStr_SQLTEMP;
                if (LStr_UID != "")
                {
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@UID", SqlDbType.VarChar, LStr_UID));
                }
                else
                {
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@DB_ID", SqlDbType.Int, intDB_ID));
                }
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                booOpen = FIMANDatenbank.conOpen(con);

                DbDataReader myDataReader = cmd.ExecuteReader();
                // Any single row is enough to count as a match, so the loop only needs to see
                // whether Read succeeds once.
                while (myDataReader.Read())
                {
                    rsp = true;
                }
            }
            catch (Exception LexError)
            {
                rsp = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienVotum:Pruefen", LexError);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(booOpen, con);
            }

            return rsp;
        }
        // #################### Pruefen
        private bool Pruefen(string LStr_SuchText, string LStr_Institut, int intDB_ID, string LStr_UID, SqlCeConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool rsp = false;
            string LStr_SQLTEMP = "";

            if (LStr_UID == "")
            {
                LStr_SQLTEMP = "SELECT COALESCE(CAST(DB_ID AS nvarchar(20)),'') +COALESCE(Votum,'') + COALESCE(Institut, '') + COALESCE(ISIN, '') + COALESCE(WKN, '') from [AKTIENVOTUM] where DB_ID = @DB_ID";
            }
            else
            {
                LStr_SQLTEMP = "SELECT * from [AKTIENVOTUM] where UID = @UID";
            }
            SqlCeCommand cmd = new System.Data.SqlServerCe.SqlCeCommand();
            cmd.Connection = con;
            bool booOpen = false;
            try
            {
                cmd.CommandText = LStr_SQLTEMP;
                if (LStr_UID != "")
                {
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@UID", LStr_UID));
                }
                else
                {
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@DB_ID", intDB_ID));
                }
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                booOpen = FIMANDatenbank.conOpen(con);

                DbDataReader myDataReader = cmd.ExecuteReader();
                while (myDataReader.Read())
                {
                    rsp = true;
                }
            }
            catch (Exception LexError)
            {
                rsp = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienVotum:Pruefen", LexError);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(booOpen, con);
            }

            return rsp;
        }
        // #################### Pruefen
        public bool Pruefen(string LStr_SuchText, string LStr_Institut, int intDB_ID, SQLDatenbank LSQLServer, string LStr_UID, FIMANMandant LMandant)
        {
            bool rsp = false;
            switch (LSQLServer.SQLDatenbankFormat)
            {
                case DatenbankFormat.SQLCompact_5:
                    {
                        SqlCeConnection con = FIMANDatenbank.GetConnectionSqlCe(LSQLServer);
                        rsp = Pruefen(LStr_SuchText, LStr_Institut, intDB_ID, LStr_UID, con, LMandant, LSQLServer);
                    }
                    break;
                case DatenbankFormat.SQL2005Express_1:
                case DatenbankFormat.SQL2005Server_2:
                    {
                        SqlConnection con = FIMANDatenbank.GetConnectionSql(LSQLServer);
                        rsp = Pruefen(LStr_SuchText, LStr_Institut, intDB_ID, LStr_UID, con, LMandant, LSQLServer);
                    }
                    break;
                case DatenbankFormat.keineDatenbank_0:
                    break;
            }
            return rsp;
        }

        // #################### Read
        public bool Read(FIMANAktienName AktienName, DateTime datDatumsuche, int LInt_Tage, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            return Read(AktienName.ISIN, AktienName.WKN, AktienName.TICKER, datDatumsuche, LInt_Tage, LSQLServer, LMandant);
        }

        // #################### Liste
        private static List<FIMANAktienVotum> Liste(string LStr_SQL, DbConnection con, string LStr_WKN, string LStr_ISIN,
            DateTime von, DateTime bis, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            List<FIMANAktienVotum> rsp = new List<FIMANAktienVotum>();

            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.Parameters.Add(FIMANDatenbank.Parameter("@WKN", DbType.String, LSQLServer, LStr_WKN));
            cmd.Parameters.Add(FIMANDatenbank.Parameter("@ISIN", DbType.String, LSQLServer, LStr_ISIN));
            cmd.Connection = con;

            bool booOpen = false;
            try
            {
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                cmd.CommandText = LStr_SQL;
                booOpen = FIMANDatenbank.conOpen(con);
                rsp = Auslesen(cmd, LMandant);
            }
            catch (Exception LexError)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienVotum:Liste", LexError);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(booOpen, con);
            }

            return rsp;
        }
        // #################### Liste
        public static List<FIMANAktienVotum> Liste(SQLDatenbank LSQLServer, string LStr_WKN, string LStr_ISIN,
            DateTime von, DateTime bis, FIMANMandant LMandant)
        {
            List<FIMANAktienVotum> rsp = new List<FIMANAktienVotum>();
            string LStr_SQL = "Select * from [AktienVotum] where WKN = @WKN or ISIN=@ISIN order by DatumStand DESC";
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            return Liste(LStr_SQL, con, LStr_WKN, LStr_ISIN, von, bis, LSQLServer, LMandant);
        }
        // #################### Auslesen
        private static List<FIMANAktienVotum> Auslesen(DbCommand cmd, FIMANMandant LMandant)
        {
            List<FIMANAktienVotum> rsp = new List<FIMANAktienVotum>();
            try
            {
                DbDataReader myDataReader = cmd.ExecuteReader();
                while (myDataReader.Read())
                {
                    FIMANAktienVotum AktienVotum = new FIMANAktienVotum();
                    if (AktienVotum.Auslesen(false, cmd, myDataReader, LMandant))
                    {
                        if (AktienVotum.ID > 0)
                        {
                            rsp.Add(AktienVotum);
                        }
                    }
                }
            }
            catch (Exception LexError)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienVotum:Auslesen", LexError);
                throw;
            }
            return rsp;
        }
        // #################### Auslesen
        public bool Auslesen(bool booRueckmeldung, DbCommand cmd, DbDataReader myDataReader, FIMANMandant LMandant)
        {
            try
            {
                ID = FIMANDatenbank.IntMyDataReader(myDataReader, "ID");
                Aktie_ID = FIMANDatenbank.IntMyDataReader(myDataReader, "Aktie_ID");
                DB_ID = FIMANDatenbank.IntMyDataReader(myDataReader, "DB_ID");
                ISIN = FIMANDatenbank.StringMyDataReader(myDataReader, "ISIN");
                WKN = FIMANDatenbank.StringMyDataReader(myDataReader, "WKN");
                Votum = FIMANDatenbank.StringMyDataReader(myDataReader, "Votum");
                Institut = FIMANDatenbank.StringMyDataReader(myDataReader, "Institut");
                Infos = FIMANDatenbank.StringMyDataReader(myDataReader, "Infos");
                DatumStand = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "DatumStand");
                DatumGueltig = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "DatumGueltig");
                UID = FIMANDatenbank.StringMyDataReader(myDataReader, "UID");

                booRueckmeldung = true;
            }
            catch (Exception LexError)
            {
                booRueckmeldung = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienVotum:Auslesen", LexError);
                throw;
            }
            return booRueckmeldung;
        }
        // #################### Read
        public bool Read(string LStr_ISIN, string LStr_WKN, string LStr_Institut, DateTime datDatumsuche, int LInt_Tage, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool rsp = false;
            string LStr_SQL = "";
            // LInt_Tage is concatenated into the SQL as a number. A value of 0 returns no rows.
            LStr_SQL = "Select TOP " + LInt_Tage.ToString() + " * from [AKTIENVOTUM] WHERE ((WKN=@wkn                   and @wkn !='')  OR (ISIN=@isin                     and @isin !='')     OR (Institut=@Institut             and @Institut !='')) AND DatumStand < @DatumStand                            "
                    + "order by DatumStand DESC";
            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            cmd.Connection = con;
            bool booOpen = false;
            try
            {
                cmd.CommandText = LStr_SQL;
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@wkn", DbType.String, LSQLServer, LStr_WKN));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@isin", DbType.String, LSQLServer, LStr_ISIN));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Institut", DbType.String, LSQLServer, LStr_Institut));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@DatumStand", DbType.DateTime, LSQLServer, datDatumsuche));
                // DateTime.MinValue has year 1, so an unset date skips the query and the method
                // returns false without opening the connection.
                if (datDatumsuche.Year > 1) // es wurde ein Datum übergeben
                {
                    FIMANDatenbank.GetTimeout(cmd, LMandant);
                    booOpen = FIMANDatenbank.conOpen(con);
                    rsp = Auslesen(rsp, cmd, LMandant);
                }
            }
            catch (Exception LexError)
            {
                rsp = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienVotum:Read", LexError);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(booOpen, con);
            }
            return rsp;
        }
        // #################### Read
        public bool Read(string LStr_Suchtext, DbConnection con, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool rsp = false;
            // TryParse leaves 0 on failure.
            int IDNummer;
            int.TryParse(LStr_Suchtext, out IDNummer);
            string LStr_SQL = "Select * from [AKTIENVOTUM] WHERE ID=@SuchtextNR OR Institut=@SuchtextNAME OR WKN=@SuchtextWKN OR ISIN=@SuchtextISIN ";
            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.Connection = con;
            bool booOpen = false;
            try
            {
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                cmd.CommandText = LStr_SQL;
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@SuchtextNR", DbType.Int32, LSQLServer, IDNummer));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@SuchtextNAME", DbType.String, LSQLServer, LStr_Suchtext));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@SuchtextWKN", DbType.String, LSQLServer, LStr_Suchtext));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@SuchtextISIN", DbType.String, LSQLServer, LStr_Suchtext));
                booOpen = FIMANDatenbank.conOpen(con);
                rsp = Auslesen(rsp, cmd, LMandant);
            }
            catch (Exception LexError)
            {
                rsp = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienVotum:Read", LexError);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(booOpen, con);
            }

            return rsp;
        }
        // #################### Read
        public bool Read(int LInt_ID, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool rsp = false;
            string LStr_SQL = "";
            LStr_SQL = "Select * from [AKTIENVOTUM] WHERE ID=@ID ";
            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            cmd.Connection = con;
            bool booOpen = false;
            try
            {
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                cmd.CommandText = LStr_SQL;
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@ID", DbType.Int32, LSQLServer, LInt_ID));
                booOpen = FIMANDatenbank.conOpen(con);
                rsp = Auslesen(rsp, cmd, LMandant);
            }
            catch (Exception LexError)
            {
                rsp = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienVotum:Read", LexError);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(booOpen, con);
            }

            return rsp;
        }
        // #################### Auslesen
        private bool Auslesen(bool booRueckmeldung, DbCommand cmd, FIMANMandant LMandant)
        {
            try
            {
                using (DbDataReader myDataReader = cmd.ExecuteReader())
                while (myDataReader.Read())
                {
                    ID = FIMANDatenbank.IntMyDataReader(myDataReader, "ID");
                    Aktie_ID = FIMANDatenbank.IntMyDataReader(myDataReader, "Aktie_ID");
                    DB_ID = FIMANDatenbank.IntMyDataReader(myDataReader, "DB_ID");
                    WKN = FIMANDatenbank.StringMyDataReader(myDataReader, "WKN");
                    ISIN = FIMANDatenbank.StringMyDataReader(myDataReader, "ISIN");
                    Votum = FIMANDatenbank.StringMyDataReader(myDataReader, "Votum");
                    Institut = FIMANDatenbank.StringMyDataReader(myDataReader, "Institut");
                    Infos = FIMANDatenbank.StringMyDataReader(myDataReader, "Infos");
                    DatumStand = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "DatumStand");
                    DatumGueltig = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "DatumGueltig");
                    UID = FIMANDatenbank.StringMyDataReader(myDataReader, "UID");

                    booRueckmeldung = true;
                }
            }
            catch (Exception LexError)
            {
                booRueckmeldung = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienVotum:Auslesen", LexError);
                throw;
            }
            return booRueckmeldung;
        }
        /// <summary>
        /// Fills defaults and cuts the fields to their column lengths before they are written. The
        /// Infos limit depends on the database format.
        /// </summary>
        private void Kurse_pruefen(SQLDatenbank LSQLServer)
        {
            // Only the empty string is replaced here; a null institute stays null.
            if (Institut == "")
            {
                Institut = "manuell";
            }
            Institut = FIMANDatenbank.LaengenPrüfung(Institut, 255);
            if (Infos == "" || Infos == null)
            {
                Infos = "-";
            }
            Infos = FIMANDatenbank.LaengenPrüfung(Infos, Konstante.MaxLaenge_Nachrichtenfeld(LSQLServer));
            Votum = FIMANDatenbank.LaengenPrüfung(Votum, 255);
            WKN = FIMANDatenbank.LaengenPrüfung(WKN, 30);
            ISIN = FIMANDatenbank.LaengenPrüfung(ISIN, 30);
            UID = FIMANDatenbank.LaengenPrüfung(UID, 50);
        }

        /// <summary>
        /// Appends the current values as a new row to the given table, which must already have
        /// these columns. UID and DB_ID are not copied. Returns the same table instance.
        /// </summary>
        public DataTable UebernahmeKurs(DataTable DTImport, FIMANMandant LMandant)
        {
            DataRow NeueZeile = null;

            try
            {
                NeueZeile = DTImport.NewRow();

                NeueZeile["ID"] = ID;
                NeueZeile["Aktie_ID"] = Aktie_ID;
                NeueZeile["ISIN"] = ISIN;
                NeueZeile["WKN"] = WKN;
                NeueZeile["Infos"] = Infos;
                NeueZeile["Votum"] = Votum;
                NeueZeile["Institut"] = Institut;
                NeueZeile["DatumStand"] = DatumStand;
                NeueZeile["DatumGueltig"] = DatumGueltig;
                DTImport.Rows.Add(NeueZeile);
            }

            catch (Exception eError)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienVotum:UebernahmeKurs", eError);
                throw;
            }
            return DTImport;
        }
    }
}
