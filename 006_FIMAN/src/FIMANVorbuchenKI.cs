using System;
using System.Collections.Generic;
using System.Data;
using System.Data.Common;


namespace FIMAN
{
    /// <summary>
    /// One stored pre-booking rule from the VorbuchenKI table, with list, read, add, change and
    /// delete access. NR is the table key and is not written by Add.
    /// </summary>
    public class FIMANVorbuchenKI
    {
        public int NR { get; set; }

        public string Vorbuchen { get; set; }

        public int VorbuchenNR { get; set; }

        public int TagMonat { get; set; }

        public DateTime Pruefungsdatum { get; set; }

        public DateTime DatumLetzteBuchung { get; set; }

        public string Befehl { get; set; }

        /// <summary>
        /// Returns all rules sorted by Vorbuchen. The connection is opened and closed inside the
        /// private overload.
        /// </summary>
        public static List<FIMANVorbuchenKI> Liste(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string Str_SQL = "Select * from [VorbuchenKI] order by Vorbuchen ASC";

            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            return Liste(Str_SQL, con, LMandant, LSQLServer);
        }

        /// <summary>
        /// Any failure is logged and rethrown. The connection is closed in finally, whether or not
        /// reading succeeded.
        /// </summary>
        private static List<FIMANVorbuchenKI> Liste(String LStrSQL, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            List<FIMANVorbuchenKI> Liste = new List<FIMANVorbuchenKI>();
            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.Connection = con;
            bool boo = false;
            try
            {

                FIMANDatenbank.GetTimeout(cmd, LMandant);
                cmd.CommandText = LStrSQL;

                // boo records whether this call opened the connection, so conClose only closes
                // what was opened here.
                boo = FIMANDatenbank.conOpen(con);
                Liste = Auslesen(cmd, LMandant);

            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANVorbuchenKI:Liste", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(boo, con);
            }
            return Liste;

        }

        /// <summary>
        /// Maps each row to a new instance. Rows whose NR is zero or negative are dropped, so an
        /// empty table or only such rows gives an empty list, not null.
        /// </summary>
        private static List<FIMANVorbuchenKI> Auslesen(DbCommand cmd, FIMANMandant LMandant)
        {
            List<FIMANVorbuchenKI> Liste = new List<FIMANVorbuchenKI>();


            try
            {
                DbDataReader MyDataReader;
                MyDataReader = cmd.ExecuteReader();

                while (MyDataReader.Read())
                {
                    FIMANVorbuchenKI Element = new FIMANVorbuchenKI();
                    Element.NR = FIMANDatenbank.IntMyDataReader(MyDataReader, "NR");
                    Element.Vorbuchen = FIMANDatenbank.StringMyDataReader(MyDataReader, "Vorbuchen");
                    Element.VorbuchenNR = FIMANDatenbank.IntMyDataReader(MyDataReader, "VorbuchenNR");
                    Element.TagMonat = FIMANDatenbank.IntMyDataReader(MyDataReader, "TagMonat");
                    Element.Befehl = FIMANDatenbank.StringMyDataReader(MyDataReader, "Befehl");
                    Element.Pruefungsdatum = FIMANDatenbank.DatetimeMyDataReader(MyDataReader, "Pruefungsdatum");
                    Element.DatumLetzteBuchung = FIMANDatenbank.DatetimeMyDataReader(MyDataReader, "DatumLetzteBuchung");

                    if (Element.NR > 0)
                    {
                        Liste.Add(Element);
                    }
                }
                // Close is reached only when reading succeeds. If an exception is thrown, the
                // reader is left open and the exception is rethrown.
                MyDataReader.Close();
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANVorbuchenKI:auslesen", ex);
                throw;
            }

            return Liste;
        }

        /// <summary>
        /// Deletes the row with this instance's NR inside a transaction. It returns true after the
        /// commit and rethrows after a rollback on failure. An NR that matches no row still returns
        /// true.
        /// </summary>
        public bool Delete(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            Boolean boo_return = false;
            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            cmd.Connection = con;



            // The parameter is added as "@NR" while the SQL uses "@Nr". The match depends on the
            // provider treating parameter names case-insensitively.
            cmd.Parameters.Add(FIMANDatenbank.Parameter("@NR", DbType.Int32, LSQLServer, this.NR));
            DbTransaction MyTran = null;
            bool boo_Open = false;
            try
            {
                FIMANDatenbank.GetTimeout(cmd, LMandant);

                boo_Open = FIMANDatenbank.conOpen(con);
                MyTran = con.BeginTransaction();
                cmd.Transaction = MyTran;
                cmd.CommandText = "Delete from [VorbuchenKI] WHERE NR= @Nr";
                cmd.ExecuteNonQuery();
                MyTran.Commit();
                // The connection is closed here on success and in the catch block on failure.
                // There is no finally here, unlike the other methods.
                FIMANDatenbank.conClose(boo_Open, con);
                boo_return = true;


            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANVorbuchenKI:Delete", ex);
                if (MyTran != null)
                {
                    MyTran.Rollback();
                }
                FIMANDatenbank.conClose(boo_Open, con);
                boo_return = false;
                throw;
            }
            return boo_return;
        }

        /// <summary>
        /// Inserts a new row from this instance's fields. Vorbuchen is first cut to the column
        /// length by Pruefen, and NR is left to the database.
        /// </summary>
        public bool Add(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string Str_SQL = "INSERT INTO [VorbuchenKI] (";
            Str_SQL = Str_SQL + "Vorbuchen,";
            Str_SQL = Str_SQL + "VorbuchenNR,";
            Str_SQL = Str_SQL + "TagMonat,";
            Str_SQL = Str_SQL + "Befehl,";
            Str_SQL = Str_SQL + "Pruefungsdatum,";
            Str_SQL = Str_SQL + "DatumLetzteBuchung)";

            Str_SQL = Str_SQL + "Values (@Vorbuchen,";
            Str_SQL = Str_SQL + "@VorbuchenNR,";
            Str_SQL = Str_SQL + "@TagMonat,";
            Str_SQL = Str_SQL + "@Befehl,";
            Str_SQL = Str_SQL + "@Pruefungsdatum,";
            Str_SQL = Str_SQL + "@DatumLetzteBuchung)";

            Pruefen(LSQLServer);
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            return Add(Str_SQL, con, LMandant, LSQLServer);
        }

        private bool Add(string LStr_SQL, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            Boolean boo_return = false;
            // The using block disposes the connection passed in, so each Add call needs a fresh
            // connection from GetConnection.
            using (con)
            {
                DbCommand Cmd = FIMANDatenbank.Command(LSQLServer);
                Cmd.CommandText = LStr_SQL;
                Cmd.Connection = con;
                Cmd.Parameters.Add(FIMANDatenbank.Parameter("@Vorbuchen", DbType.String, LSQLServer, this.Vorbuchen));
                Cmd.Parameters.Add(FIMANDatenbank.Parameter("@VorbuchenNR", DbType.Int32, LSQLServer, this.VorbuchenNR));
                Cmd.Parameters.Add(FIMANDatenbank.Parameter("@TagMonat", DbType.Int32, LSQLServer, this.TagMonat));
                Cmd.Parameters.Add(FIMANDatenbank.Parameter("@Befehl", DbType.String, LSQLServer, this.Befehl));
                Cmd.Parameters.Add(FIMANDatenbank.Parameter("@Pruefungsdatum", DbType.DateTime, LSQLServer, this.Pruefungsdatum));
                Cmd.Parameters.Add(FIMANDatenbank.Parameter("@DatumLetzteBuchung", DbType.DateTime, LSQLServer, this.DatumLetzteBuchung));

                bool boo_Open = false;
                try
                {
                    FIMANDatenbank.GetTimeout(Cmd, LMandant);

                    boo_Open = FIMANDatenbank.conOpen(con);
                    Cmd.ExecuteNonQuery();
                    boo_return = true;

                }
                catch (Exception ex)
                {
                    boo_return = false;
                    FIMANLogging.WriteErrorLog("ERROR", "FIMANVorbuchenKI:Add", ex);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.conClose(boo_Open, con);
                }
            }

            return boo_return;
        }


        /// <summary>
        /// Trims Vorbuchen to at most 250 characters through LaengenPrüfung before it is written.
        /// Add and Change both call this first, so the stored value fits the column.
        /// </summary>
        private void Pruefen(SQLDatenbank LSQLServer)
        {
            try
            {
                this.Vorbuchen = FIMANDatenbank.LaengenPrüfung(this.Vorbuchen, 250);
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANVorbuchenKI:pruefen", ex);
                throw;
            }
        }

        /// <summary>
        /// Updates every column of the row keyed by NR. If NR is 0 or less, nothing is sent and
        /// false is returned. Pruefen still runs first and may shorten Vorbuchen in memory.
        /// </summary>
        public bool Change(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string Str_SQL = " Update [VorbuchenKI] set ";

            Str_SQL = Str_SQL + "Vorbuchen                  = @Vorbuchen          ,";
            Str_SQL = Str_SQL + "VorbuchenNR                = @VorbuchenNR        ,";
            Str_SQL = Str_SQL + "TagMonat                   = @TagMonat            ,";
            Str_SQL = Str_SQL + "Befehl                     = @Befehl              ,";
            Str_SQL = Str_SQL + "Pruefungsdatum             = @Pruefungsdatum      ,";
            Str_SQL = Str_SQL + "DatumLetzteBuchung         = @DatumLetzteBuchung  ";
            Str_SQL = Str_SQL + "WHERE NR                   = @NR ";

            Boolean boo = false;
            Pruefen(LSQLServer);
            if (NR > 0)
            {
                DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                boo = Change(Str_SQL, con, LMandant, LSQLServer);
            }
            return boo;
        }

        /// <summary>
        /// Like Add, this disposes the connection it is given. It returns true even when no row
        /// matched NR.
        /// </summary>
        private bool Change(string LStr_SQL, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            Boolean boo_return = false;

            using (con)
            {

                DbCommand Cmd = FIMANDatenbank.Command(LSQLServer);
                Cmd.CommandText = LStr_SQL;
                Cmd.Connection = con;
                Cmd.Parameters.Add(FIMANDatenbank.Parameter("@Vorbuchen", DbType.String, LSQLServer, this.Vorbuchen));
                Cmd.Parameters.Add(FIMANDatenbank.Parameter("@VorbuchenNR", DbType.Int32, LSQLServer, this.VorbuchenNR));
                Cmd.Parameters.Add(FIMANDatenbank.Parameter("@TagMonat", DbType.Int32, LSQLServer, this.TagMonat));
                Cmd.Parameters.Add(FIMANDatenbank.Parameter("@Befehl", DbType.String, LSQLServer, this.Befehl));
                Cmd.Parameters.Add(FIMANDatenbank.Parameter("@Pruefungsdatum", DbType.DateTime, LSQLServer, this.Pruefungsdatum));
                Cmd.Parameters.Add(FIMANDatenbank.Parameter("@DatumLetzteBuchung", DbType.DateTime, LSQLServer, this.DatumLetzteBuchung));
                Cmd.Parameters.Add(FIMANDatenbank.Parameter("@NR", DbType.Int32, LSQLServer, this.NR));


                bool boo_Open = false;
                try
                {
                    FIMANDatenbank.GetTimeout(Cmd, LMandant);

                    boo_Open = FIMANDatenbank.conOpen(con);
                    Cmd.ExecuteNonQuery();
                    boo_return = true;
                }
                catch (Exception ex)
                {
                    boo_return = false;
                    FIMANLogging.WriteErrorLog("ERROR", "FIMANVorbuchenKI:Change", ex);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.conClose(boo_Open, con);
                }
            }
            return boo_return;
        }

        
        
        /// <summary>
        /// Loads the row with NR equal to SuchID into this instance. It returns false when no row
        /// exists, and in that case the fields keep their previous values.
        /// </summary>
        public bool Read(int SuchID, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool boo = false;
            string Str_SQL = "";
            Str_SQL = "Select * from [VorbuchenKI] WHERE NR=@nr order by Vorbuchen ASC";

            DbCommand Command = FIMANDatenbank.Command(LSQLServer);
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            Command.Connection = con;
            bool BOOL_Open = false;
            try
            {
                FIMANDatenbank.GetTimeout(Command, LMandant);
                Command.CommandText = Str_SQL;
                Command.Parameters.Add(FIMANDatenbank.Parameter("@Nr", DbType.Int32, LSQLServer, SuchID));
                BOOL_Open = FIMANDatenbank.conOpen(con);
                boo = Auslesen(Command);
            }
            catch (Exception ex)
            {
                boo = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANVorbuchenKI:Read", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(BOOL_Open, con);
            }
            return boo;

        }

        /// <summary>
        /// Overwrites this instance's fields from each row read. If several rows matched, the last
        /// one wins. The reader is not closed here and is left to the connection close.
        /// </summary>
        private bool Auslesen(DbCommand cmd)
        {
            bool boo = false;
            try
            {
                DbDataReader MyDataReader;
                MyDataReader = cmd.ExecuteReader();

                while (MyDataReader.Read())
                {
                    NR = FIMANDatenbank.IntMyDataReader(MyDataReader, "NR");
                    Vorbuchen = FIMANDatenbank.StringMyDataReader(MyDataReader, "Vorbuchen");
                    VorbuchenNR = FIMANDatenbank.IntMyDataReader(MyDataReader, "VorbuchenNR");
                    Pruefungsdatum = FIMANDatenbank.DatetimeMyDataReader(MyDataReader, "Pruefungsdatum");
                    DatumLetzteBuchung = FIMANDatenbank.DatetimeMyDataReader(MyDataReader, "DatumLetzteBuchung");
                    TagMonat = FIMANDatenbank.IntMyDataReader(MyDataReader, "TagMonat");
                    Befehl = FIMANDatenbank.StringMyDataReader(MyDataReader, "Befehl");
                    boo = true;
                }

            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANVorbuchenKI:Auslesen", ex);
                boo = false;
                throw;
            }
            return boo;
        }


    }
}
