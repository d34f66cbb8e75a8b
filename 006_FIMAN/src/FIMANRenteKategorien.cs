using System;
using System.Collections.Generic;
using System.Data.Common;
using System.Data;
using FIMANHelper;

namespace FIMAN
{
    /// <summary>
    /// One pension category in table [RenteKategorien]. Reihenfolge sets the display order used by
    /// readListe and read.
    /// </summary>
    public class FIMANRenteKategorien
    {
        public int NR { get; set; }
        public int Reihenfolge { get; set; }
        public string Name { get; set; }

        /// <summary>
        /// Updates Reihenfolge and Name of the row with key NR. With NR of 0 or less nothing is
        /// written and the result is false. Name is checked against its length limit first in
        /// either case.
        /// </summary>
        public bool Change(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string sql = "";
            bool LBoo_Rueckgabe = false;
            Pruefen(LSQLServer);
            if (this.NR > 0)
            {
                sql = "";
                sql = sql + " Update [RenteKategorien] set ";
                sql = sql + "Reihenfolge                = @Reihenfolge,";
                sql = sql + "Name                       = @Name ";
                sql = sql + "WHERE NR                   = @NR ";
                using (DbConnection con = FIMANDatenbank.GetConnection(LSQLServer))
                {
                    DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
                    cmd.CommandText = sql;
                    cmd.Connection = con;
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Reihenfolge", DbType.Int32, LSQLServer, this.Reihenfolge));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Name", DbType.String, LSQLServer,this.Name));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@NR", DbType.Int32, LSQLServer,this.NR));

                    bool cnopen = false;
                    try
                    {
                        FIMANDatenbank.GetTimeout(cmd, LMandant);
                        cnopen = FIMANDatenbank.conOpen(con);
                        cmd.ExecuteNonQuery();
                        LBoo_Rueckgabe = true;
                    }
                    catch (Exception ex)
                    {
                        LBoo_Rueckgabe = false;
                       FIMANLogging.WriteErrorLog("ERROR", "FIMANRenteKategorien_change", ex);
                        throw;
                    }
                    finally
                    {
                        FIMANDatenbank.conClose(cnopen, con);
                    }
                }
            }
            return LBoo_Rueckgabe;
        }

        /// <summary>
        /// Inserts a new category. NR is not assigned and is not read back into this object.
        /// </summary>
        public bool Add(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string sql = "";
            bool LBoo_Rueckgabe = false;
            Pruefen(LSQLServer);
            sql = "";
            sql = sql + " INSERT INTO [RenteKategorien] (";
            sql = sql + "Reihenfolge,";
            sql = sql + "Name)";
            sql = sql + "Values (@Reihenfolge" ;
            sql = sql + ",@Name)";
             using (DbConnection con = FIMANDatenbank.GetConnection(LSQLServer))
            {
                DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
                cmd.CommandText = sql;
                cmd.Connection = con;
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Reihenfolge", DbType.Int32, LSQLServer, this.Reihenfolge));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Name", DbType.String, LSQLServer,this.Name));

                bool cnopen = false;
                try
                {
                    FIMANDatenbank.GetTimeout(cmd, LMandant);
                    cnopen = FIMANDatenbank.conOpen(con);
                    cmd.ExecuteNonQuery();
                    LBoo_Rueckgabe = true;
                }
                catch (Exception ex)
                {
                    LBoo_Rueckgabe = false;
                    FIMANLogging.WriteErrorLog("ERROR", "FIMANRenteKategorien_add", ex);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.conClose(cnopen, con);
                }
            }
            return LBoo_Rueckgabe;
        }

        /// <summary>
        /// Returns all categories ordered by Reihenfolge. The same query is used for SQL Server
        /// Compact and for SQL Server.
        /// </summary>
        public static List<FIMANRenteKategorien> readListe( SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            List<FIMANRenteKategorien> renteKategorien = new List<FIMANRenteKategorien>();

            string sql = "";
            switch (LSQLServer.SQLDatenbankFormat)
            {
                case DatenbankFormat.SQLCompact_5:
                    sql = "Select * from [RenteKategorien] order by Reihenfolge ASC";
                    break;
                case DatenbankFormat.SQL2005Express_1:
                case DatenbankFormat.SQL2005Server_2:
                    sql = "Select * from [RenteKategorien] order by Reihenfolge ASC";
                    break;
                // With keineDatenbank_0 or any other format the query text stays empty.
                case DatenbankFormat.keineDatenbank_0:
                    break;
                default:
                    break;
            }
            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            cmd.Connection = con;
            bool cnopen = false;
            try
            {
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                cmd.CommandText = sql;
                cnopen = FIMANDatenbank.conOpen(con);
                DbDataReader myDataReader = cmd.ExecuteReader();
                while (myDataReader.Read())
                {
                    FIMANRenteKategorien myVersicherung = new FIMANRenteKategorien();
                    // Columns are read directly here instead of through Auslesen, because Auslesen
                    // takes a command rather than a reader.
                    myVersicherung.NR = FIMANDatenbank.IntMyDataReader(myDataReader, "Nr");
                    myVersicherung.Name = FIMANDatenbank.StringMyDataReader(myDataReader, "Name");
                    myVersicherung.Reihenfolge = FIMANDatenbank.IntMyDataReader(myDataReader, "Reihenfolge");
                    renteKategorien.Add(myVersicherung);
                }
            }
            catch (Exception ex)
            {

                FIMANLogging.WriteErrorLog("ERROR", "FIMANRenteKategorien_readListe", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(cnopen, con);
            }
            return renteKategorien;
        }

        /// <summary>
        /// Loads the category with key SuchID into this object. It returns false when no row
        /// matches.
        /// </summary>
        public bool read(int SuchID, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool LBoo_Rueckgabe = false;
            string sql = "";
          
                sql = "Select * from [RenteKategorien] WHERE NR=@nr order by Reihenfolge ASC";
           
            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            cmd.Connection = con;

            bool cnopen = false;
            try
            {
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                cmd.CommandText = sql;
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Nr", DbType.Int32, LSQLServer, SuchID));
                cnopen = FIMANDatenbank.conOpen(con);
                LBoo_Rueckgabe=Auslesen(cmd);
            }
            catch (Exception ex)
            {
                LBoo_Rueckgabe = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANRenteKategorien_read", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(cnopen, con);
            }
            return LBoo_Rueckgabe;
        }

        /// <summary>
        /// Deletes the row with key NR inside a transaction. It returns true even when no row
        /// matched. Any error is rolled back, logged and rethrown.
        /// </summary>
        public bool Delete(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool LBoo_Rueckgabe = false;
            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            cmd.Connection = con;
            cmd.Parameters.Add(FIMANDatenbank.Parameter("@NR", DbType.Int32, LSQLServer, this.NR));
            DbTransaction trs = null;
            bool cnopen = false;
            try
            {
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                cnopen = FIMANDatenbank.conOpen(con);
                // The transaction starts only after conOpen, since BeginTransaction requires an
                // open connection.
                trs = con.BeginTransaction();
                cmd.Transaction = trs;
                cmd.CommandText = "Delete from [RenteKategorien] WHERE NR= @Nr";
                cmd.ExecuteNonQuery();
                trs.Commit();
                LBoo_Rueckgabe = true;
            }
            catch (Exception ex)
            {
                if (trs != null)
                {
                    trs.Rollback();
                }
                LBoo_Rueckgabe = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANRenteKategorien_delete", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(cnopen, con);
            }
            return LBoo_Rueckgabe;
        }

        /// <summary>
        /// Runs the command and copies every returned row into this object, so the last row wins.
        /// It returns true only if at least one row was read.
        /// </summary>
        private bool Auslesen(DbCommand cmd)
        {
            bool LBoo_Rueckgabe = false;
            try
            {
                DbDataReader myDataReader = cmd.ExecuteReader();
                while (myDataReader.Read())
                {
                    this.NR = FIMANDatenbank.IntMyDataReader(myDataReader, "NR");
                    this.Reihenfolge = FIMANDatenbank.IntMyDataReader(myDataReader, "Reihenfolge");
                    this.Name = FIMANDatenbank.StringMyDataReader(myDataReader, "Name");
                    LBoo_Rueckgabe = true;
                }
            }
            catch (Exception ex)
            {
                LBoo_Rueckgabe = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANRenteKategorien_auslesen", ex);
                throw;
            }
            return LBoo_Rueckgabe;
        }

        private void Pruefen(SQLDatenbank LSQLServer)
        {
            // Name is limited to 250 characters by the length check.
            Name = FIMANDatenbank.LaengenPrüfung(Name, 250);
        }
    }
}
