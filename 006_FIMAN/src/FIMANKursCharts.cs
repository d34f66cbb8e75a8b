#region NameSpace
namespace FIMAN
{
    #region Using

    using System;
    using System.Collections.Generic;
    using System.Data;
    using System.Data.Common;
    using System.Data.SqlClient;
    using System.Linq;

    #endregion using

    /// <summary>
    /// One row of the KursCharts table: display, update and position settings of a single stock
    /// price chart, with Nr as the key used by Change, Read and Delete.
    /// </summary>
    public class FIMANKursCharts
    {

        #region Variabeln
        public int Nr 
        {
            get;
            set;
        }
        public string Name 
        {
            get;
            set;
        }
        public string WKN 
        {
            get;
            set;
        }
        public int KATEGORIE
        {
            get;
            set;
        }
        public bool AUTOSTART
        {
            get;
            set;
        }
        public bool VORDERGRUND 
        {
            get;
            set;
        }
        public int UPDATEVARIANTE
        {
            get;
            set;
        }
        public int DAUER_TAGE
        {
            get;
            set;
        }
        public int Intraday 
        {
            get;
            set;
        }
        /// <summary>
        /// KOORD_X and KOORD_Y are stored as plain integers; they are written and read back
        /// unchanged.
        /// </summary>
        public int KOORD_X 
        {
            get;
            set;
        }
        public int KOORD_Y 
        {
            get;
            set;
        }
        public string DateiName 
        {
            get;
            set;
        }
        /// <summary>
        /// Boolean fields are written as Int32 through Help.CInt and read back with
        /// BooleanMyDataReader, so the column holds a number, not a bit literal.
        /// </summary>
        public bool DB_Update
        {
            get;
            set;
        }
        public string Waehrung
        {
            get;
            set;
        }
        #endregion
        #region Methoden

        #region Public
        #region SELECT *
        /// ***********************************************************
        /// <summary>
        /// List von allen Klassen zurückliefern
        /// </summary>
        /// <returns></returns>
        /// ***********************************************************
        public static List<FIMANKursCharts> ReadListe(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            // An empty table yields an empty list, never null.
            List<FIMANKursCharts> KursCharts = new List<FIMANKursCharts>();
            string Str_SQL = "";
            // Sorted by Name so callers get the same order on every call.
            Str_SQL = "Select * from [KursCharts] order by Name ASC";
            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            cmd.Connection = con;
            bool RET = false;
            try
            {
                // The timeout is applied before opening so the mandant setting governs the whole
                // query.
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                cmd.CommandText = Str_SQL;
                // RET records whether this call opened the connection; conClose gets it so it only
                // closes what was opened here.
                RET = FIMANDatenbank.conOpen(con);
                // The connection must be open before Auslesen runs, since ExecuteReader needs an
                // open connection.
                Auslesen(KursCharts, cmd);
            }
            catch (System.Exception ex)
            {
                FIMANHelper.FIMANLogging.WriteErrorLog("ERROR", "FIMANKursCharts_readListe", ex);
                // The error is logged and rethrown; callers never receive a partial list.
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(RET, con);
            }
            return KursCharts;
        }
        /// ***********************************************************
        /// <summary>
        /// List von allen Klassen zurückliefern
        /// </summary>
        /// <returns></returns>
        /// ***********************************************************
        public static List<FIMANKursCharts> ReadListe(int Kategorie, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            List<FIMANKursCharts> KursCharts = new List<FIMANKursCharts>();
            string Str_SQL = "";
            // Same query as ReadListe without a filter, restricted to one category; an unknown
            // category gives an empty list.
            Str_SQL = "Select * from [KursCharts] where KATEGORIE=@Kategorie    order by Name ASC";
            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            // The parameter name differs in case from the one in the SQL text; matching relies on
            // the provider treating names case-insensitively.
            cmd.Parameters.Add(FIMANDatenbank.Parameter("@KATEGORIE", System.Data.DbType.Int32, LSQLServer, Kategorie));
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            cmd.Connection = con;
            bool RET = false;
            try
            {
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                cmd.CommandText = Str_SQL;
                RET = FIMANDatenbank.conOpen(con);
                Auslesen(KursCharts, cmd);
            }
            catch (System.Exception ex)
            {
                FIMANHelper.FIMANLogging.WriteErrorLog("ERROR", "FIMANKursCharts_readListe", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(RET, con);
            }
            return KursCharts;
        }
        /// <summary>
        /// Appends one object per row to the given list; the reader is disposed before the
        /// connection is closed by the caller.
        /// </summary>
        private static void Auslesen(List<FIMANKursCharts> KursCharts, System.Data.Common.DbCommand cmd)
        {
            using (System.Data.Common.DbDataReader MyDataSet = cmd.ExecuteReader())
            {
                while (MyDataSet.Read())
                {
                    FIMANKursCharts mon = new FIMANKursCharts();
                    mon.Nr = FIMANDatenbank.IntMyDataReader(MyDataSet, "Nr");
                    mon.Name = FIMANDatenbank.StringMyDataReader(MyDataSet, "Name");
                    mon.WKN = FIMANDatenbank.StringMyDataReader(MyDataSet, "WKN");
                    mon.KATEGORIE = FIMANDatenbank.IntMyDataReader(MyDataSet, "KATEGORIE");
                    mon.AUTOSTART = FIMANDatenbank.BooleanMyDataReader(MyDataSet, "AUTOSTART");
                    mon.VORDERGRUND = FIMANDatenbank.BooleanMyDataReader(MyDataSet, "VORDERGRUND");
                    mon.UPDATEVARIANTE = FIMANDatenbank.IntMyDataReader(MyDataSet, "UPDATEVARIANTE");
                    mon.DAUER_TAGE = FIMANDatenbank.IntMyDataReader(MyDataSet, "DAUER_TAGE");
                    mon.Intraday = FIMANDatenbank.IntMyDataReader(MyDataSet, "Intraday");
                    mon.KOORD_X = FIMANDatenbank.IntMyDataReader(MyDataSet, "KOORD_X");
                    mon.KOORD_Y = FIMANDatenbank.IntMyDataReader(MyDataSet, "KOORD_Y");
                    mon.DateiName = FIMANDatenbank.StringMyDataReader(MyDataSet, "DateiName");
                    mon.DB_Update = FIMANDatenbank.BooleanMyDataReader(MyDataSet, "DB_Update");
                    mon.Waehrung = FIMANDatenbank.StringMyDataReader(MyDataSet, "Waehrung");
                    KursCharts.Add(mon);
                }
            }
        }
        /// ***********************************************************
        //' <summary>
        //' Auslesen des DataSet auf das aktuelle Objekt der Klasse
        //' </summary>
        //' <returns></returns>
        //' <remarks></remarks>
        /// ***********************************************************
        private bool Auslesen(bool booRueckmeldung, System.Data.Common.DbCommand cmd)
        {
            // Copies the columns of each row onto this instance and returns true once at least one
            // row was read; with no rows the passed-in flag is returned unchanged and the
            // properties keep their old values.
            try
            {
                using (System.Data.Common.DbDataReader MyDataSet = cmd.ExecuteReader())
                {
                    while (MyDataSet.Read())
                    {
                        this.Nr = FIMANDatenbank.IntMyDataReader(MyDataSet, "Nr");
                        this.Waehrung = FIMANDatenbank.StringMyDataReader(MyDataSet, "Waehrung");
                        this.Name = FIMANDatenbank.StringMyDataReader(MyDataSet, "Name");
                        this.WKN = FIMANDatenbank.StringMyDataReader(MyDataSet, "WKN");
                        this.KATEGORIE = FIMANDatenbank.IntMyDataReader(MyDataSet, "KATEGORIE");
                        this.AUTOSTART = FIMANDatenbank.BooleanMyDataReader(MyDataSet, "AUTOSTART");
                        this.VORDERGRUND = FIMANDatenbank.BooleanMyDataReader(MyDataSet, "VORDERGRUND");
                        this.UPDATEVARIANTE = FIMANDatenbank.IntMyDataReader(MyDataSet, "UPDATEVARIANTE");
                        this.DAUER_TAGE = FIMANDatenbank.IntMyDataReader(MyDataSet, "DAUER_TAGE");
                        this.Intraday = FIMANDatenbank.IntMyDataReader(MyDataSet, "Intraday");
                        this.KOORD_X = FIMANDatenbank.IntMyDataReader(MyDataSet, "KOORD_X");
                        this.KOORD_Y = FIMANDatenbank.IntMyDataReader(MyDataSet, "KOORD_Y");
                        this.DateiName = FIMANDatenbank.StringMyDataReader(MyDataSet, "DateiName");
                        this.DB_Update = FIMANDatenbank.BooleanMyDataReader(MyDataSet, "DB_Update");
                        
                        booRueckmeldung = true;
                    }
                }
            }
            catch(System.Exception ex)
            {
                booRueckmeldung = false;
                FIMANHelper.FIMANLogging.WriteErrorLog("ERROR", "FIMANKursCharts_auslesen", ex);
                throw;
            }
            return booRueckmeldung;
        }
        #endregion

        #region Job Change
        /// ***********************************************************
        /// <summary>
        /// Kurschart in Datenbank ändern 
        /// </summary>
        /// <returns></returns>
        /// ***********************************************************
        public bool Change(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            // Returns false without touching the database when Nr is not positive, because there
            // is no stored row to update.
            string LStr_SQL = "";
            bool Boo_Rueckgabe = false;
            // Truncates Name, WKN and DateiName to 250 characters before they are sent, so the
            // UPDATE does not fail on column length.
            Pruefen(LSQLServer);
            if (this.Nr > 0)
            {
                LStr_SQL = "";
                LStr_SQL += " Update [KursCharts] set ";
                LStr_SQL += "Name                   = @Name, ";
                LStr_SQL += "WKN                    = @WKN, ";
                LStr_SQL += "KATEGORIE              = @KATEGORIE, ";
                LStr_SQL += "AUTOSTART              = @AUTOSTART, ";
                LStr_SQL += "VORDERGRUND            = @VORDERGRUND, ";
                LStr_SQL += "UPDATEVARIANTE         = @UPDATEVARIANTE, ";
                LStr_SQL += "DAUER_TAGE             = @DAUER_TAGE, ";
                LStr_SQL += "Intraday               = @Intraday, ";
                LStr_SQL += "KOORD_X                = @KOORD_X, ";
                LStr_SQL += "DateiName              = @Dateiname, ";
                LStr_SQL += "DB_Update              = @DB_Update, ";
                LStr_SQL += "Waehrung               = @Waehrung, ";
                LStr_SQL += "KOORD_Y                = @KOORD_Y ";
                // Every column except Nr is overwritten, so the object must be fully loaded first
                // or unread fields are stored as their defaults.
                LStr_SQL += "WHERE NR             = @NR ";

                // The using block disposes the connection even if conClose leaves it open.
                using (DbConnection con = FIMANDatenbank.GetConnection(LSQLServer))
                {
                    DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
                    cmd.CommandText = LStr_SQL;
                    cmd.Connection = con;
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Name", System.Data.DbType.String, LSQLServer, Name));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@WKN", System.Data.DbType.String, LSQLServer, WKN));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@KATEGORIE", System.Data.DbType.Int32, LSQLServer, KATEGORIE));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@AUTOSTART", System.Data.DbType.Int32, LSQLServer, FIMANHelper.Help.CInt(AUTOSTART)));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@VORDERGRUND", System.Data.DbType.Int32, LSQLServer, FIMANHelper.Help.CInt(VORDERGRUND)));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@UPDATEVARIANTE", System.Data.DbType.Int32, LSQLServer, UPDATEVARIANTE));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@DAUER_TAGE", System.Data.DbType.Int32, LSQLServer, DAUER_TAGE));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Intraday", System.Data.DbType.Int32, LSQLServer, Intraday));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@KOORD_X", System.Data.DbType.Int32, LSQLServer, KOORD_X));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@DateiName", System.Data.DbType.String, LSQLServer, DateiName));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@DB_Update", System.Data.DbType.Int32, LSQLServer, FIMANHelper.Help.CInt(DB_Update)));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Waehrung", System.Data.DbType.String, LSQLServer, Waehrung));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@KOORD_Y", System.Data.DbType.Int32, LSQLServer, KOORD_Y));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@NR", System.Data.DbType.Int32, LSQLServer, Nr));
                    bool RET = false;
                    try
                    {
                        FIMANDatenbank.GetTimeout(cmd, LMandant);
                        RET = FIMANDatenbank.conOpen(con);
                        // Success means no exception; an Nr that matches no row still returns
                        // true.
                        cmd.ExecuteNonQuery();
                        Boo_Rueckgabe = true;
                    }
                    catch (System.Exception ex)
                    {
                        Boo_Rueckgabe = false;
                        FIMANHelper.FIMANLogging.WriteErrorLog("ERROR", "FIMANKursCharts_change", ex);
                        throw;
                    }
                    finally
                    {
                        FIMANDatenbank.conClose(RET, con);
                    }
                }
            }
            return Boo_Rueckgabe;
        }
        #endregion

        #region Job Add
        /// ***********************************************************
        /// <summary>
        /// info hinzufügen
        /// </summary>
        /// <param name="con"></param>
        /// <remarks></remarks>
        /// ***********************************************************
        private bool Add(string LStr_SQL, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {

            bool Boo_Rueckgabe = false;
            using (con)
            {
                DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
                cmd.CommandText = LStr_SQL;
                cmd.Connection = con;
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Name", System.Data.DbType.String, LSQLServer, Name));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@WKN", System.Data.DbType.String, LSQLServer, WKN));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@KATEGORIE", System.Data.DbType.Int32, LSQLServer, KATEGORIE));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@AUTOSTART", System.Data.DbType.Int32, LSQLServer, FIMANHelper.Help.CInt(AUTOSTART)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@VORDERGRUND", System.Data.DbType.Int32, LSQLServer, FIMANHelper.Help.CInt(VORDERGRUND)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@UPDATEVARIANTE", System.Data.DbType.Int32, LSQLServer, UPDATEVARIANTE));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@DAUER_TAGE", System.Data.DbType.Int32, LSQLServer, DAUER_TAGE));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Intraday", System.Data.DbType.Int32, LSQLServer, Intraday));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@KOORD_X", System.Data.DbType.Int32, LSQLServer, KOORD_X));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@DateiName", System.Data.DbType.String, LSQLServer, DateiName));
                // The parameter order differs from the UPDATE; the names, not the positions, must
                // match the SQL text.
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Waehrung", System.Data.DbType.String, LSQLServer, Waehrung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@DB_Update", System.Data.DbType.Int32, LSQLServer, FIMANHelper.Help.CInt(DB_Update)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@KOORD_Y", System.Data.DbType.Int32, LSQLServer, KOORD_Y));
                bool RET = false;
                try
                {
                    FIMANDatenbank.GetTimeout(cmd, LMandant);
                    RET = FIMANDatenbank.conOpen(con);
                    cmd.ExecuteNonQuery();
                    // The new Nr is not read back, so this object keeps its previous Nr after the
                    // insert.
                    Boo_Rueckgabe = true;
                }
                catch (System.Exception ex)
                {
                    Boo_Rueckgabe = false;
                    FIMANHelper.FIMANLogging.WriteErrorLog("ERROR", "FIMANKursCharts_add", ex);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.conClose(RET, con);
                }
            }
            return Boo_Rueckgabe;
        }
        /// ***********************************************************
        /// <summary>
        /// info hinzufügen
        /// </summary>
        /// <remarks></remarks>
        /// ***********************************************************
        public bool Add(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            // Nr is left out of the column list; the database assigns it.
            string LStr_SQL = " INSERT INTO [KursCharts] (";
            LStr_SQL += "Name,";
            LStr_SQL += "WKN, ";
            LStr_SQL += "KATEGORIE, ";
            LStr_SQL += "AUTOSTART, ";
            LStr_SQL += "VORDERGRUND, ";
            LStr_SQL += "UPDATEVARIANTE, ";
            LStr_SQL += "DAUER_TAGE, ";
            LStr_SQL += "Intraday, ";
            LStr_SQL += "KOORD_X, ";
            LStr_SQL += "DateiName, ";
            LStr_SQL += "Waehrung,";
            LStr_SQL += "DB_Update, ";
            LStr_SQL += "KOORD_Y)";
            LStr_SQL += "Values (@Name,";
            LStr_SQL += "@WKN,";
            LStr_SQL += "@KATEGORIE,";
            LStr_SQL += "@AUTOSTART,";
            LStr_SQL += "@VORDERGRUND,";
            LStr_SQL += "@UPDATEVARIANTE,";
            LStr_SQL += "@DAUER_TAGE,";
            LStr_SQL += "@Intraday,";
            LStr_SQL += "@KOORD_X,";
            LStr_SQL += "@DateiName,";
            LStr_SQL += "@Waehrung,";
            LStr_SQL += "@DB_Update,";
            LStr_SQL += "@KOORD_Y)";

            bool Boo_Rueckgabe = false;
            // Length checks run before the connection is opened, so overlong text never reaches
            // the INSERT.
            Pruefen(LSQLServer);
            try
            {
                DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                Boo_Rueckgabe = Add(LStr_SQL, con, LMandant, LSQLServer);
            }
            catch (System.Exception ex)
            {
                FIMANHelper.FIMANLogging.WriteErrorLog("ERROR", "FIMANKursCharts_add", ex);
                throw;
            }
            return Boo_Rueckgabe;
        }
        #endregion

        #region Job Read
        /// ***********************************************************
        /// <summary>
        /// Read 
        /// </summary>
        /// <remarks></remarks>
        /// ***********************************************************
        private bool Read(int SuchID, string LStr_SQL, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool Boo_Rueckgabe = false;
            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.Connection = con;
            bool RET = false;
            try
            {
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                cmd.CommandText = LStr_SQL;
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Nr", System.Data.DbType.Int32, LSQLServer, SuchID));
                RET = FIMANDatenbank.conOpen(con);
                Boo_Rueckgabe = Auslesen(Boo_Rueckgabe, cmd);
            }
            catch (System.Exception ex)
            {
                Boo_Rueckgabe = false;
                FIMANHelper.FIMANLogging.WriteErrorLog("ERROR", "FIMANKursCharts_read", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(RET, con);
            }
            return Boo_Rueckgabe;
        }
        /// ***********************************************************
        /// <summary>
        /// Read 
        /// </summary>
        /// <remarks></remarks>
        /// ***********************************************************
        public bool Read(int SuchID, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool Boo_Rueckgabe = false;
            // A lookup by Nr returns at most one row, so the ORDER BY has no effect on the result.
            string Str_SQL = "Select * from [KursCharts] WHERE NR=@nr order by Name ASC";
            try
            {
                DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                // The connection is created here and closed inside the private Read through
                // conClose.
                Boo_Rueckgabe = Read(SuchID, Str_SQL, con, LMandant, LSQLServer);
            }
            catch (System.Exception ex)
            {
                FIMANHelper.FIMANLogging.WriteErrorLog("ERROR", "FIMANKursCharts_read", ex);
                throw;
            }
            return Boo_Rueckgabe;
        }
        #endregion

        #region Job Delete
        /// ***********************************************************
        /// <summary>
        /// Delete
        /// </summary>
        /// <remarks></remarks>
        /// ***********************************************************
        public bool Delete(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool Boo_Rueckgabe = false;
            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            cmd.Connection = con;
            cmd.Parameters.Add(FIMANDatenbank.Parameter("@NR", System.Data.DbType.Int32, LSQLServer, this.Nr));
            DbTransaction Tran = null;
            bool RET = false;
            try
            {
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                RET = FIMANDatenbank.conOpen(con);
                // The transaction is begun only after the connection is open; BeginTransaction
                // fails on a closed connection.
                Tran = con.BeginTransaction();
                cmd.Transaction = Tran;
                cmd.CommandText = "Delete from [KursCharts] WHERE NR= @NR";
                cmd.ExecuteNonQuery();
                // The connection is closed in the finally block on both paths.
                Tran.Commit();
                Boo_Rueckgabe = true;
            }
            catch (System.Exception ex)
            {
                // Tran is still null if the failure came before BeginTransaction, so Rollback
                // is only called when a transaction was begun.
                if (Tran != null)
                {
                    Tran.Rollback();
                }
                Boo_Rueckgabe = false;
                FIMANHelper.FIMANLogging.WriteErrorLog("ERROR", "FIMANKursCharts_delete", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(RET, con);
            }
            return Boo_Rueckgabe;
        }
        #endregion
        #endregion
        #region privat
        /// ***********************************************************
        /// <summary>
        /// Check LaengenPrüfen (MaximaleLänge)
        /// </summary>
        /// <remarks></remarks>
        /// ***********************************************************
        private void Pruefen(SQLDatenbank LSQLServer)
        {
            this.Name = FIMANDatenbank.LaengenPrüfung(this.Name, 250);
            this.WKN = FIMANDatenbank.LaengenPrüfung(this.WKN, 250);
            this.DateiName = FIMANDatenbank.LaengenPrüfung(this.DateiName, 250);
        }
        #endregion
        #endregion Methoden
    }
}
#endregion
