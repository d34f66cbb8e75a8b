using System;
using System.Collections.Generic;
using System.Data;
using System.Data.Common;
using System.Data.SqlClient;
using System.Windows.Forms;

namespace FIMAN
{
    public class FIMANVorbuchen
    {
        public int NR { get; set; }
        public string Bezeichnung { get; set; }
        public DateTime Datum { get; set; }
        public string Konto_Soll_Erstellung { get; set; }
        public string Konto_Haben_Erstellung { get; set; }
        public string Konto_Soll_Ausgleich { get; set; }
        public string Konto_Haben_Ausgleich { get; set; }
        public int Kategorie_Soll { get; set; }
        public int Kategorie_Haben { get; set; }
        public double Betrag { get; set; }
        public string Text1 { get; set; }
        public string Text2 { get; set; }
        public string Text3 { get; set; }
        public int Kontenart_Gliederung_Einfach { get; set; }
        public int Steuerkennung { get; set; }
        public int Kontenart_Gliederung_Komplex { get; set; }
        public int Mwst { get; set; }
        public int Kostenart { get; set; }
        public int Ausgabeart { get; set; }
        public int Objekt { get; set; }
        public string Waehrung { get; set; }
        public int Adresse_Schluessel { get; set; }
        public bool Steuerrelevanz { get; set; }
        public string SteuerrelevanzKategorie { get; set; }

        #region CRD
        /// <summary>
        /// Runs the UPDATE statement with every property bound as a parameter. The connection is
        /// disposed by the using block, so the caller must hand over a fresh connection for each
        /// call.
        /// </summary>
        private bool Change(string LStr_SQL, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool lb_ret = false;
            using (con)
            {
                DbCommand comm = FIMANDatenbank.Command(LSQLServer);
                comm.CommandText = LStr_SQL;
                comm.Connection = con;
                comm.Parameters.Add(FIMANDatenbank.Parameter("@Bezeichnung", DbType.String, LSQLServer, Bezeichnung));
                comm.Parameters.Add(FIMANDatenbank.Parameter("@Datum", DbType.DateTime, LSQLServer, Datum));
                comm.Parameters.Add(FIMANDatenbank.Parameter("@Konto_Soll_Erstellung", DbType.String, LSQLServer, Konto_Soll_Erstellung));
                comm.Parameters.Add(FIMANDatenbank.Parameter("@Konto_Haben_Erstellung", DbType.String, LSQLServer, Konto_Haben_Erstellung));
                comm.Parameters.Add(FIMANDatenbank.Parameter("@Konto_Soll_Ausgleich", DbType.String, LSQLServer, Konto_Soll_Ausgleich));
                comm.Parameters.Add(FIMANDatenbank.Parameter("@Konto_Haben_Ausgleich", DbType.String, LSQLServer, Konto_Haben_Ausgleich));
                comm.Parameters.Add(FIMANDatenbank.Parameter("@Kategorie_Soll", DbType.Int32, LSQLServer, Kategorie_Soll));
                comm.Parameters.Add(FIMANDatenbank.Parameter("@Kategorie_Haben", DbType.Int32, LSQLServer, Kategorie_Haben));
                comm.Parameters.Add(FIMANDatenbank.Parameter("@Betrag", DbType.Double, LSQLServer, Betrag * Helper.WaehrungsFaktor(Waehrung)));
                comm.Parameters.Add(FIMANDatenbank.Parameter("@Waehrung", DbType.String, LSQLServer, Waehrung));
                comm.Parameters.Add(FIMANDatenbank.Parameter("@Adresse_Schluessel", DbType.Int32, LSQLServer, Adresse_Schluessel));
                comm.Parameters.Add(FIMANDatenbank.Parameter("@Text1", DbType.String, LSQLServer, Text1));
                comm.Parameters.Add(FIMANDatenbank.Parameter("@Text2", DbType.String, LSQLServer, Text2));
                comm.Parameters.Add(FIMANDatenbank.Parameter("@Text3", DbType.String, LSQLServer, Text3));
                comm.Parameters.Add(FIMANDatenbank.Parameter("@Kontenart_Gliederung_Einfach", DbType.Int32, LSQLServer, Kontenart_Gliederung_Einfach));
                comm.Parameters.Add(FIMANDatenbank.Parameter("@Steuerkennung", DbType.Int32, LSQLServer, Steuerkennung));
                comm.Parameters.Add(FIMANDatenbank.Parameter("@Kontenart_Gliederung_Komplex", DbType.Int32, LSQLServer, Kontenart_Gliederung_Komplex));
                comm.Parameters.Add(FIMANDatenbank.Parameter("@Kostenart", DbType.Int32, LSQLServer, Kostenart));
                comm.Parameters.Add(FIMANDatenbank.Parameter("@Ausgabeart", DbType.Int32, LSQLServer, Ausgabeart));
                comm.Parameters.Add(FIMANDatenbank.Parameter("@Objekt", DbType.Int32, LSQLServer, Objekt));
                comm.Parameters.Add(FIMANDatenbank.Parameter("@Mwst", DbType.Int32, LSQLServer, Mwst));
                // @NR is bound only here, because it is needed only by the WHERE clause of the
                // update.
                comm.Parameters.Add(FIMANDatenbank.Parameter("@NR", DbType.Int32, LSQLServer, NR));
                comm.Parameters.Add(FIMANDatenbank.Parameter("@Steuerrelevanz", DbType.Boolean, LSQLServer, Steuerrelevanz));
                comm.Parameters.Add(FIMANDatenbank.Parameter("@SteuerrelevanzKategorie", DbType.String, LSQLServer, SteuerrelevanzKategorie));
                bool conopen = false;
                try
                {
                    FIMANDatenbank.GetTimeout(comm, LMandant);
                    conopen = FIMANDatenbank.conOpen(con);
                    comm.ExecuteNonQuery();
                    lb_ret = true;
                }
                catch (Exception ex)
                {
                    lb_ret = false;
                    FIMANLogging.WriteErrorLog("ERROR", "FIMANVorbuchen_Change", ex);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.conClose(conopen, con);
                }
            }
            return lb_ret;
        }

        /// <summary>
        /// Updates the row whose NR equals this instance's NR with all current property values. It
        /// returns false without touching the database when NR is not positive, true after the
        /// statement runs, and rethrows any database error after logging it.
        /// </summary>
        public bool Change(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string LStr_SQL = " Update [Vorbuchen] set ";
            LStr_SQL += "Bezeichnung                    = @Bezeichnung,";
            LStr_SQL += "Datum                          = @Datum ,";
            LStr_SQL += "Konto_Soll                     = @Konto_Soll_Erstellung ,";
            LStr_SQL += "Konto_Haben                    = @Konto_Haben_Erstellung ,";
            LStr_SQL += "Konto_Soll_Ausgleich           = @Konto_Soll_Ausgleich,";
            LStr_SQL += "Konto_Haben_Ausgleich          = @Konto_Haben_Ausgleich,";
            LStr_SQL += "Kategorie_Soll                 = @Kategorie_Soll ,";
            LStr_SQL += "Kategorie_Haben                = @Kategorie_Haben ,";
            LStr_SQL += "Betrag                         = @Betrag ,";
            LStr_SQL += "Waehrung                       = @Waehrung ,";
            LStr_SQL += "Adresse_Schluessel             = @Adresse_Schluessel,";
            LStr_SQL += "Text1                          = @Text1 ,";
            LStr_SQL += "Text2                          = @Text2 ,";
            LStr_SQL += "Text3                          = @Text3 ,";
            LStr_SQL += "Kontenart_Gliederung_Einfach   = @Kontenart_Gliederung_Einfach ,";
            LStr_SQL += "Steuerkennung                  = @Steuerkennung ,";
            LStr_SQL += "Kontenart_Gliederung_Komplex   = @Kontenart_Gliederung_Komplex ,";
            LStr_SQL += "Kostenart                      = @Kostenart ,";
            LStr_SQL += "Ausgabeart                     = @Ausgabeart ,";
            LStr_SQL += "Objekt                         = @Objekt ,";
            LStr_SQL += "Steuerrelevanz                 = @Steuerrelevanz ,";
            LStr_SQL += "Mwst                           = @Mwst ,";
            LStr_SQL += "SteuerrelevanzKategorie        = @SteuerrelevanzKategorie ";
            LStr_SQL += "WHERE NR                       = @NR ";

            bool lb_ret = false;

            // Pruefen runs before the NR check, so the fields are normalised even when no update
            // happens.
            Pruefen(LSQLServer);

            // A record with NR 0 or less has never been stored; nothing is written in that case
            // and false is returned.
            if (NR > 0)
            {
                DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);

                lb_ret = Change(LStr_SQL, con, LMandant, LSQLServer);
            }

            return lb_ret;
        }

        private bool Add(string LStr_SQL, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool lb_ret = false;
            using (con)
            {
                DbCommand comm = FIMANDatenbank.Command(LSQLServer);
                comm.CommandText = LStr_SQL;
                comm.Connection = con;
                comm.Parameters.Add(FIMANDatenbank.Parameter("@Bezeichnung", DbType.String, LSQLServer, Bezeichnung));
                comm.Parameters.Add(FIMANDatenbank.Parameter("@Datum", DbType.DateTime, LSQLServer, Datum));
                comm.Parameters.Add(FIMANDatenbank.Parameter("@Konto_Soll_Erstellung", DbType.String, LSQLServer, Konto_Soll_Erstellung));
                comm.Parameters.Add(FIMANDatenbank.Parameter("@Konto_Haben_Erstellung", DbType.String, LSQLServer, Konto_Haben_Erstellung));
                comm.Parameters.Add(FIMANDatenbank.Parameter("@Konto_Soll_Ausgleich", DbType.String, LSQLServer, Konto_Soll_Ausgleich));
                comm.Parameters.Add(FIMANDatenbank.Parameter("@Konto_Haben_Ausgleich", DbType.String, LSQLServer, Konto_Haben_Ausgleich));
                comm.Parameters.Add(FIMANDatenbank.Parameter("@Kategorie_Soll", DbType.Int32, LSQLServer, Kategorie_Soll));
                comm.Parameters.Add(FIMANDatenbank.Parameter("@Kategorie_Haben", DbType.Int32, LSQLServer, Kategorie_Haben));
                comm.Parameters.Add(FIMANDatenbank.Parameter("@Betrag", DbType.Double, LSQLServer, Betrag));
                comm.Parameters.Add(FIMANDatenbank.Parameter("@Waehrung", DbType.String, LSQLServer, Waehrung));
                comm.Parameters.Add(FIMANDatenbank.Parameter("@Adresse_Schluessel", DbType.Int32, LSQLServer, Adresse_Schluessel));
                comm.Parameters.Add(FIMANDatenbank.Parameter("@Text1", DbType.String, LSQLServer, Text1));
                comm.Parameters.Add(FIMANDatenbank.Parameter("@Text2", DbType.String, LSQLServer, Text2));
                comm.Parameters.Add(FIMANDatenbank.Parameter("@Text3", DbType.String, LSQLServer, Text3));
                comm.Parameters.Add(FIMANDatenbank.Parameter("@Kontenart_Gliederung_Einfach", DbType.Int32, LSQLServer, Kontenart_Gliederung_Einfach));
                comm.Parameters.Add(FIMANDatenbank.Parameter("@Steuerkennung", DbType.Int32, LSQLServer, Steuerkennung));
                comm.Parameters.Add(FIMANDatenbank.Parameter("@Kontenart_Gliederung_Komplex", DbType.Int32, LSQLServer, Kontenart_Gliederung_Komplex));
                comm.Parameters.Add(FIMANDatenbank.Parameter("@Kostenart", DbType.Int32, LSQLServer, Kostenart));
                comm.Parameters.Add(FIMANDatenbank.Parameter("@Ausgabeart", DbType.Int32, LSQLServer, Ausgabeart));
                comm.Parameters.Add(FIMANDatenbank.Parameter("@Objekt", DbType.Int32, LSQLServer, Objekt));
                comm.Parameters.Add(FIMANDatenbank.Parameter("@Mwst", DbType.Int32, LSQLServer, Mwst));
                comm.Parameters.Add(FIMANDatenbank.Parameter("@Steuerrelevanz", DbType.Boolean, LSQLServer, Steuerrelevanz));
                comm.Parameters.Add(FIMANDatenbank.Parameter("@SteuerrelevanzKategorie", DbType.String, LSQLServer, SteuerrelevanzKategorie));
                bool conopen = false;
                try
                {
                    FIMANDatenbank.GetTimeout(comm, LMandant);
                    conopen = FIMANDatenbank.conOpen(con);
                    comm.ExecuteNonQuery();
                    lb_ret = true;
                }
                catch (Exception ex)
                {
                    lb_ret = false;
                    FIMANLogging.WriteErrorLog("ERROR", "FIMANVorbuchen_Add", ex);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.conClose(conopen, con);
                }
            }
            return lb_ret;
        }

        /// <summary>
        /// Inserts a new row. NR is not in the column list, so the database assigns it and this
        /// instance keeps its old NR after the insert.
        /// </summary>
        public bool Add(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string LStr_SQL = "INSERT INTO [Vorbuchen] (";
            LStr_SQL += "Bezeichnung,";
            LStr_SQL += "Datum,";
            LStr_SQL += "Konto_Soll,";
            LStr_SQL += "Konto_Haben,";
            LStr_SQL += "Konto_Soll_Ausgleich,";
            LStr_SQL += "Konto_Haben_Ausgleich,";
            LStr_SQL += "Kategorie_Soll,";
            LStr_SQL += "Kategorie_Haben,";
            LStr_SQL += "Betrag,";
            LStr_SQL += "Waehrung,";
            LStr_SQL += "Adresse_Schluessel,";
            LStr_SQL += "Text1,";
            LStr_SQL += "Text2,";
            LStr_SQL += "Text3,";
            LStr_SQL += "Kontenart_Gliederung_Einfach,";
            LStr_SQL += "Steuerkennung,";
            LStr_SQL += "Kontenart_Gliederung_Komplex,";
            LStr_SQL += "Kostenart,";
            LStr_SQL += "Ausgabeart,";
            LStr_SQL += "Objekt,";
            LStr_SQL += "Mwst,";
            LStr_SQL += "Steuerrelevanz,";
            LStr_SQL += "SteuerrelevanzKategorie)";
            LStr_SQL += "Values (@Bezeichnung";
            LStr_SQL += ",@Datum";
            LStr_SQL += ",@Konto_Soll_Erstellung";
            LStr_SQL += ",@Konto_Haben_Erstellung";
            LStr_SQL += ",@Konto_Soll_Ausgleich";
            LStr_SQL += ",@Konto_Haben_Ausgleich";
            LStr_SQL += ",@Kategorie_Soll";
            LStr_SQL += ",@Kategorie_Haben";
            LStr_SQL += ",@Betrag";
            LStr_SQL += ",@Waehrung";
            LStr_SQL += ",@Adresse_Schluessel";
            LStr_SQL += ",@Text1";
            LStr_SQL += ",@Text2";
            LStr_SQL += ",@Text3";
            LStr_SQL += ",@Kontenart_Gliederung_Einfach";
            LStr_SQL += ",@Steuerkennung";
            LStr_SQL += ",@Kontenart_Gliederung_Komplex";
            LStr_SQL += ",@Kostenart";
            LStr_SQL += ",@Ausgabeart";
            LStr_SQL += ",@Objekt";
            LStr_SQL += ",@Mwst";
            LStr_SQL += ",@Steuerrelevanz";
            LStr_SQL += ",@SteuerrelevanzKategorie)";
            
            Pruefen(LSQLServer);

            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);

            return Add(LStr_SQL, con, LMandant, LSQLServer);

        }

        /// <summary>
        /// Loads the row with the given NR into this instance. It returns false and leaves the
        /// properties unchanged when no row matches; if several rows match, the last one read wins.
        /// </summary>
        public bool Read(int SuchID, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool lb_ret = false;
            string sql = "";

            sql = "Select * from [Vorbuchen] WHERE NR=@nr order by Bezeichnung ASC";

            DbCommand comm = FIMANDatenbank.Command(LSQLServer);
            DbConnection conn = FIMANDatenbank.GetConnection(LSQLServer);
            comm.Connection = conn;
            bool conopen = false;
            try
            {
                FIMANDatenbank.GetTimeout(comm, LMandant);
                comm.CommandText = sql;
                // The parameter is named @Nr while the SQL uses @nr; the two are meant to match
                // without regard to case.
                comm.Parameters.Add(FIMANDatenbank.Parameter("@Nr", DbType.Int32, LSQLServer, SuchID));
                conopen = FIMANDatenbank.conOpen(conn);
                DbDataReader myDataReader = comm.ExecuteReader();
                while (myDataReader.Read())
                {
                    lb_ret = Auslesen(myDataReader);
                }
            }
            catch (Exception ex)
            {
                lb_ret = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANVorbuchen_Read", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(conopen, conn);
            }
            return lb_ret;

        }

        /// <summary>
        /// Loads by exact title. Titles are not shown to be unique; with duplicates each row
        /// overwrites the previous one and the instance ends up holding the last row in the sort
        /// order.
        /// </summary>
        public bool Read(string SuchText, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool lb_ret = false;
            string sql = "";

            sql = "Select * from [Vorbuchen] WHERE Bezeichnung=@SuchText order by Bezeichnung ASC";

            DbCommand comm = FIMANDatenbank.Command(LSQLServer);
            DbConnection conn = FIMANDatenbank.GetConnection(LSQLServer);
            comm.Connection = conn;
            bool conopen = false;
            try
            {
                FIMANDatenbank.GetTimeout(comm, LMandant);
                comm.CommandText = sql;
                comm.Parameters.Add(FIMANDatenbank.Parameter("@SuchText", DbType.String, LSQLServer, SuchText));
                conopen = FIMANDatenbank.conOpen(conn);
                DbDataReader myDataReader = comm.ExecuteReader();
                while (myDataReader.Read())
                {
                    lb_ret = Auslesen(myDataReader);
                }
            }
            catch (Exception ex)
            {
                lb_ret = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANVorbuchen_Read", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(conopen, conn);
            }
            return lb_ret;

        }

        /// <summary>
        /// Returns every template ordered by title, one new instance per row; an empty table gives
        /// an empty list, never null.
        /// </summary>
        public static List<FIMANVorbuchen> Liste(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            List<FIMANVorbuchen> ret_List = new List<FIMANVorbuchen>();
            string sql = "";

            sql = "Select * from [Vorbuchen] order by Bezeichnung ASC";

            DbCommand comm = FIMANDatenbank.Command(LSQLServer);
            DbConnection conn = FIMANDatenbank.GetConnection(LSQLServer);
            comm.Connection = conn;
            bool conopen = false;
            try
            {
                FIMANDatenbank.GetTimeout(comm, LMandant);
                comm.CommandText = sql;
                conopen = FIMANDatenbank.conOpen(conn);
                DbDataReader myDataReader = comm.ExecuteReader();
                while (myDataReader.Read())
                {
                    FIMANVorbuchen LFIMANVorbuchen = new FIMANVorbuchen();
                    if (LFIMANVorbuchen.Auslesen(myDataReader) == true)
                    {
                        ret_List.Add(LFIMANVorbuchen);
                    }
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANVorbuchen_Liste", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(conopen, conn);
            }
            return ret_List;
        }

        /// <summary>
        /// Deletes the row with this instance's NR inside a transaction. A missing row still counts
        /// as success, because the number of affected rows is not checked.
        /// </summary>
        public bool Delete(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool lb_ret = false;

            DbCommand comm = FIMANDatenbank.Command(LSQLServer);
            DbConnection conn = FIMANDatenbank.GetConnection(LSQLServer);
            comm.Connection = conn;
            comm.Parameters.Add(FIMANDatenbank.Parameter("@NR", DbType.Int32, LSQLServer, NR));
            DbTransaction trans = null;
            bool conopen = false;
            try
            {
                FIMANDatenbank.GetTimeout(comm, LMandant);
                conopen = FIMANDatenbank.conOpen(conn);
                trans = conn.BeginTransaction();
                comm.Transaction = trans;
                comm.CommandText = "Delete from [Vorbuchen] WHERE NR= @NR";
                comm.ExecuteNonQuery();
                trans.Commit();
                lb_ret = true;
            }
            catch (Exception ex)
            {
                // If opening the connection or BeginTransaction throws, trans is still null at
                // this point.
                if (trans != null)
                {
                    trans.Rollback();
                }
                lb_ret = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANVorbuchen_Delete", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(conopen, conn);
            }
            return lb_ret;

        }

        #endregion

        #region Auslesen MyDataReader
        /// <summary>
        /// Copies one reader row into the properties. It either returns true or throws after
        /// logging, so the false branch in Liste is never taken.
        /// </summary>
        private bool Auslesen(DbDataReader myDataReader)
        {
            bool lb_ret = false;

            try
            {

                NR = FIMANDatenbank.IntMyDataReader(myDataReader, "NR");
                Waehrung = FIMANDatenbank.StringMyDataReader(myDataReader, "Waehrung");
                Adresse_Schluessel = FIMANDatenbank.IntMyDataReader(myDataReader, "Adresse_Schluessel");
                Bezeichnung = FIMANDatenbank.StringMyDataReader(myDataReader, "Bezeichnung");
                Datum = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "Datum");
                // The columns are Konto_Soll and Konto_Haben, while the properties and parameters
                // carry the suffix _Erstellung; the same mapping is used in the UPDATE and INSERT
                // statements.
                Konto_Soll_Erstellung = FIMANDatenbank.StringMyDataReader(myDataReader, "Konto_Soll");
                Konto_Haben_Erstellung = FIMANDatenbank.StringMyDataReader(myDataReader, "Konto_Haben");
                Konto_Soll_Ausgleich = FIMANDatenbank.StringMyDataReader(myDataReader, "Konto_Soll_Ausgleich");
                Konto_Haben_Ausgleich = FIMANDatenbank.StringMyDataReader(myDataReader, "Konto_Haben_Ausgleich");
                Kategorie_Soll = FIMANDatenbank.IntMyDataReader(myDataReader, "Kategorie_Soll");
                Kategorie_Haben = FIMANDatenbank.IntMyDataReader(myDataReader, "Kategorie_Haben");
                // The stored amount is divided by the currency factor for Waehrung, so Waehrung
                // must be read before this line. Change multiplies Betrag by that factor when
                // writing, so a value read here and saved again keeps its stored amount; with a
                // factor of 100, a stored 1250 reads as 12.5 and is written back as 1250. Add
                // stores Betrag as given: its caller (Vorbuchen_Einzel_hinzufuegen) passes the
                // amount already multiplied by the factor.
                Betrag = FIMANDatenbank.DoubleMyDataReader(myDataReader, "Betrag") / Helper.WaehrungsFaktor(Waehrung);
                Text1 = FIMANDatenbank.StringMyDataReader(myDataReader, "Text1");
                Text2 = FIMANDatenbank.StringMyDataReader(myDataReader, "Text2");
                Text3 = FIMANDatenbank.StringMyDataReader(myDataReader, "Text3");
                Kontenart_Gliederung_Einfach = FIMANDatenbank.IntMyDataReader(myDataReader, "Kontenart_Gliederung_Einfach");
                Steuerkennung = FIMANDatenbank.IntMyDataReader(myDataReader, "Steuerkennung");
                Kontenart_Gliederung_Komplex = FIMANDatenbank.IntMyDataReader(myDataReader, "Kontenart_Gliederung_Komplex");
                Kostenart = FIMANDatenbank.IntMyDataReader(myDataReader, "Kostenart");
                Ausgabeart = FIMANDatenbank.IntMyDataReader(myDataReader, "Ausgabeart");
                Objekt = FIMANDatenbank.IntMyDataReader(myDataReader, "Objekt");
                Mwst = FIMANDatenbank.IntMyDataReader(myDataReader, "Mwst");
                // The column is read as an integer and turned into a bool, so any nonzero value
                // gives true and zero gives false.
                Steuerrelevanz = Convert.ToBoolean(FIMANDatenbank.IntMyDataReader(myDataReader, "Steuerrelevanz"));
                SteuerrelevanzKategorie = FIMANDatenbank.StringMyDataReader(myDataReader, "SteuerrelevanzKategorie");
                lb_ret = true;
            }
            catch (Exception ex)
            {
                lb_ret = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANVorbuchen_Auslesen", ex);
                throw;
            }
            return lb_ret;
        }
        #endregion

        #region Prüfen
        /// <summary>
        /// Normalises the fields before a write: strings go through LaengenPrüfung with the column
        /// limits, Datum gets a lower bound and Waehrung goes through the currency check. It
        /// changes the properties of this instance, so the caller sees the adjusted values after
        /// Change or Add.
        /// </summary>
        private void Pruefen(SQLDatenbank LSQLServer)
        {
            try
            {
                Bezeichnung = FIMANDatenbank.LaengenPrüfung(Bezeichnung, 250);
                // Only the two creation accounts are length-checked to 15; the settlement accounts
                // Konto_Soll_Ausgleich and Konto_Haben_Ausgleich pass through unchanged.
                Konto_Soll_Erstellung = FIMANDatenbank.LaengenPrüfung(Konto_Soll_Erstellung, 15);
                Konto_Haben_Erstellung = FIMANDatenbank.LaengenPrüfung(Konto_Haben_Erstellung, 15);
                Text1 = FIMANDatenbank.LaengenPrüfung(Text1, 250);
                Text2 = FIMANDatenbank.LaengenPrüfung(Text2, 250);
                Text3 = FIMANDatenbank.LaengenPrüfung(Text3, 250);
                SteuerrelevanzKategorie = FIMANDatenbank.LaengenPrüfung(SteuerrelevanzKategorie, 250);
                // OLE Automation date 40000 is the lower bound; any earlier Datum, including
                // DateTime.MinValue from an unset property, is replaced with the current local
                // time before saving.
                DateTime MindestDate = DateTime.FromOADate(40000);
                if (Datum < MindestDate)
                {
                    Datum = DateTime.Now;
                }
                // Waehrung is normalised last, after the other checks have run.
                Waehrung = Helper.LaengePruefungWaehrung(Waehrung);
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANVorbuchen_Pruefen", ex);
                throw;
            }
        }

        #endregion
    }
}
