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
    /// One row of the KursKategorien table; charts refer to it through their KATEGORIE number.
    /// </summary>
    public class FIMANKursKategorien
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
        public static List<FIMANKursKategorien> ReadListe(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            // An empty table yields an empty list, never null.
            List<FIMANKursKategorien> Kategorien = new List<FIMANKursKategorien>();
            string Str_SQL = "";
            Str_SQL = "Select * from [KursKategorien] order by Name ASC";
            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            cmd.Connection = con;
            bool RET = false;
            try
            {
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                cmd.CommandText = Str_SQL;
                // RET tells conClose whether this method opened the connection and must close it.
                RET = FIMANDatenbank.conOpen(con);
                using (System.Data.Common.DbDataReader MyDataSet = cmd.ExecuteReader())
                {
                    while (MyDataSet.Read())
                    {
                        FIMANKursKategorien mon = new FIMANKursKategorien();
                        mon.Nr = FIMANDatenbank.IntMyDataReader(MyDataSet, "Nr");
                        mon.Name = FIMANDatenbank.StringMyDataReader(MyDataSet, "Name");
                        Kategorien.Add(mon);
                    }
                }
            }
            catch (System.Exception ex)
            {
                FIMANHelper.FIMANLogging.WriteErrorLog("ERROR", "FIMANKursKategorien_readListe", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(RET, con);
            }
            return Kategorien;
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
            try
            {
                // Unlike the chart variant this reader is not disposed here; it stays open until
                // the connection is closed.
                System.Data.Common.DbDataReader MyDataSet = cmd.ExecuteReader();
                while (MyDataSet.Read())
                {
                    this.Nr = FIMANDatenbank.IntMyDataReader(MyDataSet, "Nr");
                    this.Name = FIMANDatenbank.StringMyDataReader(MyDataSet, "Name");
                    booRueckmeldung = true;
                }
            }
            catch (System.Exception ex)
            {
                booRueckmeldung = false;
                FIMANHelper.FIMANLogging.WriteErrorLog("ERROR", "FIMANKursKategorien_auslesen", ex);
                throw;
            }
            return booRueckmeldung;
        }
        #endregion

        #region Job Change
        /// ***********************************************************
        /// <summary>
        /// Kategorie in Datenbank ändern 
        /// </summary>
        /// <returns></returns>
        /// ***********************************************************
        public bool Change(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            // With Nr not positive no UPDATE is sent and false is returned.
            string LStr_SQL = "";
            bool Boo_Rueckgabe = false;
            // Name is shortened to 250 characters before writing, so the update does not fail on
            // length.
            Pruefen(LSQLServer);
            if (this.Nr > 0)
            {
                LStr_SQL = "";
                LStr_SQL += " Update [KursKategorien] set ";
                LStr_SQL += "Name                 = @Name ";
                LStr_SQL += "WHERE NR             = @NR ";

                using (DbConnection con = FIMANDatenbank.GetConnection(LSQLServer))
                {
                    DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
                    cmd.CommandText = LStr_SQL;
                    cmd.Connection = con;
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Name", System.Data.DbType.String, LSQLServer, Name));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@NR", System.Data.DbType.Int32, LSQLServer, Nr));
                    bool RET = false;
                    try
                    {
                        FIMANDatenbank.GetTimeout(cmd, LMandant);
                        RET = FIMANDatenbank.conOpen(con);
                        // True is returned even when no row has this Nr, since affected rows are
                        // not checked.
                        cmd.ExecuteNonQuery();
                        Boo_Rueckgabe = true;
                    }
                    catch (System.Exception ex)
                    {
                        Boo_Rueckgabe = false;
                        FIMANHelper.FIMANLogging.WriteErrorLog("ERROR", "FIMANKursKategorien_change", ex);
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
                bool RET = false;
                try
                {
                    FIMANDatenbank.GetTimeout(cmd, LMandant);
                    RET = FIMANDatenbank.conOpen(con);
                    cmd.ExecuteNonQuery();
                    Boo_Rueckgabe = true;
                }
                catch (System.Exception ex)
                {
                    Boo_Rueckgabe = false;
                    FIMANHelper.FIMANLogging.WriteErrorLog("ERROR", "FIMANKursKategorien_add", ex);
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
            bool Boo_Rueckgabe = false;
            try
            {
                // Runs inside the try so a failing length check is logged the same way as a
                // failing insert.
                Pruefen(LSQLServer);
                string LStr_SQL = " INSERT INTO [KursKategorien] (";
                // Nr is not inserted; the database assigns it and this object does not learn it.
                LStr_SQL += "Name)";
                LStr_SQL += "Values (@Name)";
                DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                Boo_Rueckgabe = Add(LStr_SQL, con, LMandant, LSQLServer);
            }
            catch (System.Exception ex)
            {
                FIMANHelper.FIMANLogging.WriteErrorLog("ERROR", "FIMANKursKategorien_add", ex);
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
        public bool Read(int SuchID, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool Boo_Rueckgabe = false;
            string Str_SQL = "";
            Str_SQL = "Select * from [KursKategorien] WHERE NR=@nr order by Name ASC";
            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            cmd.Connection = con;
            bool RET = false;
            try
            {
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                cmd.CommandText = Str_SQL;
                // The SQL text uses @nr and the parameter @Nr; the match relies on
                // case-insensitive parameter names.
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Nr", System.Data.DbType.Int32, LSQLServer, SuchID));
                RET = FIMANDatenbank.conOpen(con);
                Boo_Rueckgabe = Auslesen(Boo_Rueckgabe, cmd);
            }
            catch (System.Exception ex)
            {
                Boo_Rueckgabe = false;
                FIMANHelper.FIMANLogging.WriteErrorLog("ERROR", "FIMANKursKategorien_read", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(RET, con);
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
                // A transaction needs an open connection, so it is started only after conOpen.
                Tran = con.BeginTransaction();
                cmd.Transaction = Tran;
                cmd.CommandText = "Delete from [KursKategorien] WHERE NR= @NR";
                cmd.ExecuteNonQuery();
                Tran.Commit();
                Boo_Rueckgabe = true;
            }
            catch (System.Exception ex)
            {
                // If the failure happened before BeginTransaction, Tran is null and there is
                // nothing to roll back.
                if (Tran != null)
                {
                    Tran.Rollback();
                }
                Boo_Rueckgabe = false;
                FIMANHelper.FIMANLogging.WriteErrorLog("ERROR", "FIMANKursKategorien_delete", ex);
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
        #region Privat
        /// ***********************************************************
        /// <summary>
        /// Check LaengenPrüfen (MaximaleLänge)
        /// </summary>
        /// <remarks></remarks>
        /// ***********************************************************
        private void Pruefen(SQLDatenbank LSQLServer)
        {
            this.Name = FIMANDatenbank.LaengenPrüfung(this.Name, 250);
        }
        #endregion
        #endregion Methoden
    }
}
#endregion
