using System;
using System.Collections.Generic;
using System.Data;
using System.Data.Common;
using System.Linq;
using System.Windows.Forms;

namespace FIMAN
{
    /// <summary>
    /// One stored news item, mapped onto a row of the NEWS table. Each instance reads or writes a
    /// single row, and the static members read lists of rows or delete rows.
    /// </summary>
    public class FIMANNews
    {
        /// <summary>
        /// These lengths are the caps Pruefen applies before a row is written. Laenge_Nummer also
        /// caps Anbieter, Reserve3 and PubDate.
        /// </summary>
        public const int Laenge_Titel = 250;
        public const int Laenge_ISIN = 250;
        public const int Laenge_WKN = 250;
        public const int Laenge_Nummer = 40;

        public int Nr { get; set; }

        public string Anbieter { get; set; }

        public string Titel { get; set; }

        public string Nachricht { get; set; }

        /// <summary>
        /// Stored and compared as a number. The date filters add and subtract whole numbers to move
        /// by days, so one day is a step of 1.0.
        /// </summary>
        public double Datum { get; set; }

        public double Reserve1 { get; set; }

        public double Reserve2 { get; set; }

        public string Reserve3 { get; set; }

        public string WKN { get; set; }

        public string ISIN { get; set; }

        public bool Gelesen { get; set; }

        public string Link { get; set; }

        public bool Loeschen { get; set; }

        public string Guid { get; set; }

        public string Category { get; set; }

        public string PubDate { get; set; }

        public int Art { get; set; }


        /// <summary>
        /// Inserts this item as a new row. The connection passed in is disposed at the end of the
        /// using block, so it cannot be reused after this call.
        /// </summary>
        private bool Add(DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool boo_rueckmeldung = false;

            string Str_sql = "INSERT INTO [NEWS] (";
            Str_sql = Str_sql + "NUMMER ,";
            Str_sql = Str_sql + "NACHRICHT ,";
            Str_sql = Str_sql + "RESERVE1 ,";
            Str_sql = Str_sql + "RESERVE2 ,";
            Str_sql = Str_sql + "RESERVE3 ,";
            Str_sql = Str_sql + "TITEL ,";
            Str_sql = Str_sql + "DATUM ,";
            Str_sql = Str_sql + "WKN ,";
            Str_sql = Str_sql + "ISIN ,";
            Str_sql = Str_sql + "LINK ,";
            Str_sql = Str_sql + "LOESCHEN ,";
            Str_sql = Str_sql + "Guid  ,";
            Str_sql = Str_sql + "Category  ,";
            Str_sql = Str_sql + "PubDate  ,";
            Str_sql = Str_sql + "Art ,";
            Str_sql = Str_sql + "GELESEN )";

            // @Anbieter fills the NUMMER column. Both Auslesen methods read NUMMER back into
            // Anbieter, so the column and the property must stay paired this way.
            Str_sql = Str_sql + "Values (@Anbieter";
            Str_sql = Str_sql + ",@NACHRICHT";
            Str_sql = Str_sql + ",@RESERVE1";
            Str_sql = Str_sql + ",@RESERVE2";
            Str_sql = Str_sql + ",@RESERVE3";
            Str_sql = Str_sql + ",@TITEL";
            Str_sql = Str_sql + ",@DATUM";
            Str_sql = Str_sql + ",@WKN";
            Str_sql = Str_sql + ",@ISIN";
            Str_sql = Str_sql + ",@LINK";
            Str_sql = Str_sql + ",@LOESCHEN";
            Str_sql = Str_sql + ",@Guid";
            Str_sql = Str_sql + ",@Category";
            Str_sql = Str_sql + ",@PubDate";
            Str_sql = Str_sql + ",@Art";
            Str_sql = Str_sql + ",@GELESEN )";

            // The using disposes the connection even after conClose, because every call gets a
            // fresh connection from GetConnection.
            using (con)
            {
                DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
                cmd.CommandText = Str_sql;
                cmd.Connection = con;

                FIMANDatenbank.GetTimeout(cmd, LMandant);

                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Anbieter", DbType.String, LSQLServer, Anbieter));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Nachricht", DbType.String, LSQLServer, Nachricht));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Reserve1", DbType.Double, LSQLServer, Reserve1));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Reserve2", DbType.Double, LSQLServer, Reserve2));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Reserve3", DbType.String, LSQLServer, Reserve3));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Titel", DbType.String, LSQLServer, Titel));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Datum", DbType.Double, LSQLServer, Datum));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@WKN", DbType.String, LSQLServer, WKN));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@ISIN", DbType.String, LSQLServer, ISIN));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Link", DbType.String, LSQLServer, Link));
                // Flags are stored as integers, so the bool goes through Help.CInt here and comes
                // back through Help.ConvertToBoolean when read.
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Loeschen", DbType.Int32, LSQLServer, Help.CInt(Loeschen)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Guid", DbType.String, LSQLServer, Guid));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Category", DbType.String, LSQLServer, Category));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@PubDate", DbType.String, LSQLServer, PubDate));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Art", DbType.String, LSQLServer, Art));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Gelesen", DbType.Int32, LSQLServer, Help.CInt(Gelesen)));

                // Records whether this call opened the connection, so that conClose can act on
                // that when the call ends.
                bool con_Open = false;

                try
                {
                    con_Open = FIMANDatenbank.conOpen(con);

                    cmd.ExecuteNonQuery();

                    // Only reached if ExecuteNonQuery did not throw. Every failure is logged and
                    // rethrown, so the caller sees an exception rather than false.
                    boo_rueckmeldung = true;
                }
                catch (Exception ex)
                {
                    boo_rueckmeldung = false;
                    FIMANLogging.WriteErrorLog("ERROR", "FIMANNews_add", ex);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.conClose(con_Open, con);
                }
            }
            return boo_rueckmeldung;
        }

        /// <summary>
        /// Adds the item unless a row with the same link already exists; an item without a link
        /// (entered by hand) is always added. A duplicate link still returns true, so callers can
        /// feed the same item repeatedly without creating duplicate rows or seeing a failure.
        /// </summary>
        public bool Add(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool boo_rueckmeldung = false;

            try
            {
                // The duplicate check truncates Link to 255 characters, the same length Pruefen
                // cuts it to before saving. A long link therefore matches its stored, truncated
                // form.
                if (string.IsNullOrEmpty(Link) || LinkInDB(LSQLServer, LMandant) == false)
                {
                    // Truncation happens after the duplicate check and before the insert. This
                    // changes the properties of this object, not only the values written.
                    Pruefen(LSQLServer);

                    DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                    boo_rueckmeldung = Add(con, LMandant, LSQLServer);
                }
                else
                {
                    boo_rueckmeldung = true;
                }
            }
            catch (Exception ex)
            {
                boo_rueckmeldung = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANNews_add", ex);
                throw;
            }

            return boo_rueckmeldung;
        }

        /// <summary>
        /// Writes every field of this object onto the row whose NR equals Nr. Nr must come from an
        /// earlier read, because a value that matches no row updates nothing and still returns
        /// true.
        /// </summary>
        private bool Change(string LStr_SQL, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool boo_rueckmeldung = false;

            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.CommandText = LStr_SQL;
            cmd.Connection = con;
            bool con_Open = false;

            try
            {
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Anbieter", DbType.String, LSQLServer, Anbieter));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@NACHRICHT", DbType.String, LSQLServer, Nachricht));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@RESERVE1", DbType.Double, LSQLServer, Reserve1));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@RESERVE2", DbType.Double, LSQLServer, Reserve2));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@RESERVE3", DbType.String, LSQLServer, Reserve3));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@TITEL", DbType.String, LSQLServer, Titel));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@DATUM", DbType.Double, LSQLServer, Datum));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@WKN", DbType.String, LSQLServer, WKN));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@ISIN", DbType.String, LSQLServer, ISIN));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@LINK", DbType.String, LSQLServer, Link));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@LOESCHEN", DbType.Int32, LSQLServer, Loeschen));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Guid", DbType.String, LSQLServer, Guid));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Category", DbType.String, LSQLServer, Category));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@PubDate", DbType.String, LSQLServer, PubDate));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Art", DbType.Int32, LSQLServer, Art));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@GELESEN", DbType.Int32, LSQLServer, Help.CInt(Gelesen)));
                // @NR is the only parameter that selects the row. All the others overwrite
                // columns, so Nr has to identify the intended row.
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@NR", DbType.Int32, LSQLServer, Nr));

                FIMANDatenbank.GetTimeout(cmd, LMandant);

                con_Open = FIMANDatenbank.conOpen(con);

                cmd.ExecuteNonQuery();

                boo_rueckmeldung = true;
            }
            catch (Exception ex)
            {
                boo_rueckmeldung = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANNews_change", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(con_Open, con);
            }

            return boo_rueckmeldung;
        }

        /// <summary>
        /// Writes only the read flag for the row with this Nr, leaving every other column
        /// untouched.
        /// </summary>
        private bool ChangeGelesen(string LStr_SQL, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool boo_rueckmeldung = false;

            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.CommandText = LStr_SQL;
            cmd.Connection = con;

            bool con_Open = false;

            try
            {
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@GELESEN", DbType.Int32, LSQLServer, Help.CInt(Gelesen)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@NR", DbType.Int32, LSQLServer, Nr));

                FIMANDatenbank.GetTimeout(cmd, LMandant);

                con_Open = FIMANDatenbank.conOpen(con);

                cmd.ExecuteNonQuery();

                boo_rueckmeldung = true;
            }
            catch (Exception ex)
            {
                boo_rueckmeldung = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANNews_ChangeGelesen", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(con_Open, con);
            }

            return boo_rueckmeldung;
        }

        /// <summary>
        /// Runs the full update only when no row has this object's Link. If the link is already
        /// stored, nothing is written and the method returns false.
        /// </summary>
        public bool Change(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string Str_sql = "Update [NEWS] set ";
            // NUMMER receives Anbieter here as well, matching the insert.
            Str_sql = Str_sql + "NUMMER = @Anbieter,";
            Str_sql = Str_sql + "NACHRICHT = @NACHRICHT,";
            Str_sql = Str_sql + "RESERVE1 = @RESERVE1,";
            Str_sql = Str_sql + "RESERVE2 = @RESERVE2,";
            Str_sql = Str_sql + "RESERVE3 = @RESERVE3,";
            Str_sql = Str_sql + "TITEL = @TITEL,";
            Str_sql = Str_sql + "DATUM = @DATUM,";
            Str_sql = Str_sql + "WKN = @WKN,";
            Str_sql = Str_sql + "ISIN = @ISIN,";
            Str_sql = Str_sql + "LINK = @LINK,";
            Str_sql = Str_sql + "LOESCHEN = @LOESCHEN,";
            Str_sql = Str_sql + "Guid = @Guid,";
            Str_sql = Str_sql + "Category = @Category,";
            Str_sql = Str_sql + "PubDate = @PubDate,";
            Str_sql = Str_sql + "Art = @Art,";
            Str_sql = Str_sql + "GELESEN = @GELESEN WHERE NR = @NR";

            bool boo_rueckmeldung = false;

            try
            {
                if (LinkInDB(LSQLServer, LMandant) == false)
                {
                    Pruefen(LSQLServer);

                    DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                    boo_rueckmeldung = Change(Str_sql, con, LMandant, LSQLServer);
                }
            }
            catch (Exception ex)
            {
                boo_rueckmeldung = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANNews_Change", ex);
                throw;
            }

            return boo_rueckmeldung;
        }

        /// <summary>
        /// Marks the row read or unread by Nr alone, with no link check. This is the path to use
        /// for rows that already exist.
        /// </summary>
        public bool ChangeGelesen(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string Str_sql = "Update NEWS set ";
            Str_sql = Str_sql + "GELESEN = @GELESEN WHERE NR = @NR";

            bool boo_rueckmeldung = false;

            try
            {
                DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                boo_rueckmeldung = ChangeGelesen(Str_sql, con, LMandant, LSQLServer);
            }
            catch (Exception ex)
            {
                boo_rueckmeldung = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANNews_ChangeGelesen", ex);
                throw;
            }

            return boo_rueckmeldung;
        }

        /// <summary>
        /// Returns true if at least one row has this link. The reader is drained, but only the fact
        /// that a row exists is used.
        /// </summary>
        private bool LinkInDB(DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool boo_rueckmeldung = false;
            string Str_sql = "Select * from [NEWS] where LINK=@Link";

            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.Connection = con;

            bool con_Open = false;

            try
            {
                cmd.CommandText = Str_sql;
                FIMANDatenbank.GetTimeout(cmd, LMandant);

                // Truncated to 255 so it compares against links the way Pruefen stored them.
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Link", DbType.String, LSQLServer, Help.LaengePruefung(Link, 255)));

                con_Open = FIMANDatenbank.conOpen(con);

                var myDataReader = cmd.ExecuteReader();
                while (myDataReader.Read())
                {
                    boo_rueckmeldung = true;
                }
            }
            catch (Exception ex)
            {
                boo_rueckmeldung = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANNews_LinkInDB", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(con_Open, con);
            }

            return boo_rueckmeldung;
        }

        private bool LinkInDB(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool boo_rueckmeldung = false;

            try
            {
                DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                boo_rueckmeldung = LinkInDB(con, LMandant, LSQLServer);
            }
            catch (Exception ex)
            {
                boo_rueckmeldung = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANNews_LinkInDB", ex);
                throw;
            }

            return boo_rueckmeldung;
        }

        /// <summary>
        /// Cuts each string field to its column length so the database does not reject long feed
        /// text. The Nachricht limit depends on the database format through
        /// Konstante.MaxLaenge_Nachrichtenfeld.
        /// </summary>
        private void Pruefen(SQLDatenbank LSQLServer)
        {
            try
            {
                Anbieter = FIMANDatenbank.LaengenPrüfung(Anbieter, FIMANNews.Laenge_Nummer);
                Titel = FIMANDatenbank.LaengenPrüfung(Titel, FIMANNews.Laenge_Titel);
                Nachricht = FIMANDatenbank.LaengenPrüfung(Nachricht, Konstante.MaxLaenge_Nachrichtenfeld(LSQLServer));
                Reserve3 = FIMANDatenbank.LaengenPrüfung(Reserve3, FIMANNews.Laenge_Nummer);
                WKN = FIMANDatenbank.LaengenPrüfung(WKN, FIMANNews.Laenge_WKN);
                ISIN = FIMANDatenbank.LaengenPrüfung(ISIN, FIMANNews.Laenge_ISIN);
                Link = FIMANDatenbank.LaengenPrüfung(Link, 255);
                Guid = FIMANDatenbank.LaengenPrüfung(Guid, 256);
                Category = FIMANDatenbank.LaengenPrüfung(Category, 256);
                PubDate = FIMANDatenbank.LaengenPrüfung(PubDate, FIMANNews.Laenge_Nummer);
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANNews_pruefen", ex);
                throw;
            }
        }

        /// <summary>
        /// Fills this object from the query result. If several rows match, each one overwrites the
        /// last, so the last row read wins. Returns false when no row matched.
        /// </summary>
        private bool Read(string LStr_SQL, List<DbParameter> ParameterListe, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool boo_rueckmeldung = false;

            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.Connection = con;

            bool conOpen = false;

            try
            {
                cmd.CommandText = LStr_SQL;

                FIMANDatenbank.GetTimeout(cmd, LMandant);

                foreach (DbParameter item in ParameterListe)
                {
                    cmd.Parameters.Add(FIMANDatenbank.Parameter(item.ParameterName, item.DbType, LSQLServer, item.Value));
                }

                conOpen = FIMANDatenbank.conOpen(con);

                var myDataReader = cmd.ExecuteReader();
                while (myDataReader.Read())
                {
                    Auslesen(myDataReader);
                    boo_rueckmeldung = true;
                }
            }
            catch (Exception ex)
            {
                boo_rueckmeldung = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANNews_read", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(conOpen, con);
            }

            return boo_rueckmeldung;
        }

        /// <summary>
        /// Reports only whether any row matches. Unlike Read, it fills no object, which is why it
        /// can be static.
        /// </summary>
        public static bool ReadGUID(string LStr_SQL, List<DbParameter> ParameterListe, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool boo_rueckmeldung = false;

            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.Connection = con;

            bool conOpen = false;

            try
            {
                cmd.CommandText = LStr_SQL;

                FIMANDatenbank.GetTimeout(cmd, LMandant);

                foreach (DbParameter item in ParameterListe)
                {
                    cmd.Parameters.Add(FIMANDatenbank.Parameter(item.ParameterName, item.DbType, LSQLServer, item.Value));
                }

                conOpen = FIMANDatenbank.conOpen(con);

                var myDataReader = cmd.ExecuteReader();
                while (myDataReader.Read())
                {
                    boo_rueckmeldung = true;
                }
            }
            catch (Exception ex)
            {
                boo_rueckmeldung = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANNews_read", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(conOpen, con);
            }

            return boo_rueckmeldung;
        }

        /// <summary>
        /// Column names must match the NEWS table. Any missing column throws, and the exception is
        /// logged and rethrown.
        /// </summary>
        private void Auslesen(DbDataReader myDataReader)
        {
            try
            {
                Nr = FIMANDatenbank.IntMyDataReader(myDataReader, "nr");

                Anbieter = FIMANDatenbank.StringMyDataReader(myDataReader, "NUMMER");
                Nachricht = FIMANDatenbank.StringMyDataReader(myDataReader, "NACHRICHT");
                Reserve1 = FIMANDatenbank.DoubleMyDataReader(myDataReader, "RESERVE1");
                Reserve2 = FIMANDatenbank.DoubleMyDataReader(myDataReader, "RESERVE2");
                Reserve3 = FIMANDatenbank.StringMyDataReader(myDataReader, "RESERVE3");
                Titel = FIMANDatenbank.StringMyDataReader(myDataReader, "TITEL");
                Datum = FIMANDatenbank.DoubleMyDataReader(myDataReader, "DATUM");
                WKN = FIMANDatenbank.StringMyDataReader(myDataReader, "WKN");
                ISIN = FIMANDatenbank.StringMyDataReader(myDataReader, "ISIN");
                Link = FIMANDatenbank.StringMyDataReader(myDataReader, "LINK");
                // LOESCHEN and GELESEN are stored as integers and turned back into bools here.
                Loeschen = Help.ConvertToBoolean(FIMANDatenbank.IntMyDataReader(myDataReader, "LOESCHEN"));
                Guid = FIMANDatenbank.StringMyDataReader(myDataReader, "Guid");
                Category = FIMANDatenbank.StringMyDataReader(myDataReader, "Category");
                PubDate = FIMANDatenbank.StringMyDataReader(myDataReader, "PubDate");
                Art = FIMANDatenbank.IntMyDataReader(myDataReader, "Art");
                Gelesen = Help.ConvertToBoolean(FIMANDatenbank.IntMyDataReader(myDataReader, "GELESEN"));
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANNews_Auslesen", ex);
                throw;
            }
        }

        /// <summary>
        /// Filters on an AKTIE column that Add and Change never write.
        /// </summary>
        public bool ReadAktiename(string LStr_Aktienname, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool boo_rueckmeldung = false;

            string Str_sql = "select * from [NEWS] where AKTIE= @Aktienname";

            try
            {
                // The fields are cleared first so that a miss, which returns false, leaves empty
                // values rather than an earlier item. Guid, Category and PubDate are not reset by
                // this method.
                AktienNews_leer();

                DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);

                List<DbParameter> ParameterListe = new List<DbParameter>();
                ParameterListe.Add(FIMANDatenbank.Parameter("@Aktienname", DbType.String, LSQLServer, LStr_Aktienname));

                boo_rueckmeldung = Read(Str_sql, ParameterListe, con, LMandant, LSQLServer);
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANNews_readAktienname", ex);
                throw;
            }

            return boo_rueckmeldung;
        }

        public bool ReadNummer(string LStr_Nummer, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool boo_rueckmeldung = false;

            string Str_sql = "select * from [NEWS] where NUMMER= @Nummer";

            try
            {
                AktienNews_leer();

                DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);

                List<DbParameter> ParameterListe = new List<DbParameter>();
                ParameterListe.Add(FIMANDatenbank.Parameter("@Nummer", DbType.String, LSQLServer, LStr_Nummer));

                boo_rueckmeldung = Read(Str_sql, ParameterListe, con, LMandant, LSQLServer);
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANNews_readNummer", ex);
                throw;
            }

            return boo_rueckmeldung;
        }

        /// <summary>
        /// Static existence check by Guid. It creates and fills no instance.
        /// </summary>
        static public bool ReadGuid(string LStr_Guid, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool boo_rueckmeldung = false;

            string Str_sql = "select * from [NEWS] where Guid= @Guid";

            try
            {
                DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);

                List<DbParameter> ParameterListe = new List<DbParameter>();
                ParameterListe.Add(FIMANDatenbank.Parameter("@Guid", DbType.String, LSQLServer, LStr_Guid));

                boo_rueckmeldung = ReadGUID(Str_sql, ParameterListe, con, LMandant, LSQLServer);
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANNews_readNummer", ex);
                throw;
            }

            return boo_rueckmeldung;
        }

        public bool ReadLink(string LStr_Link, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool boo_rueckmeldung = false;

            string Str_sql = "select * from [NEWS] where Link= @Link";

            try
            {
                AktienNews_leer();

                DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);

                List<DbParameter> ParameterListe = new List<DbParameter>();
                ParameterListe.Add(FIMANDatenbank.Parameter("@Link", DbType.String, LSQLServer, LStr_Link));

                boo_rueckmeldung = Read(Str_sql, ParameterListe, con, LMandant, LSQLServer);
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANNews_readLink", ex);
                throw;
            }

            return boo_rueckmeldung;
        }

        public bool ReadNr(int LInt_Nr, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool boo_rueckmeldung = false;

            string Str_sql = "select * from [NEWS] where Nr= @Nr";

            try
            {
                AktienNews_leer();

                DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);

                List<DbParameter> ParameterListe = new List<DbParameter>();
                ParameterListe.Add(FIMANDatenbank.Parameter("@Nr", DbType.Int32, LSQLServer, LInt_Nr));

                boo_rueckmeldung = Read(Str_sql, ParameterListe, con, LMandant, LSQLServer);
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANNews_readNr", ex);
                throw;
            }

            return boo_rueckmeldung;
        }

        /// <summary>
        /// Resets the fields before a single-row read. It leaves Guid, Category and PubDate as they
        /// were, unlike Leer.
        /// </summary>
        private void AktienNews_leer()
        {
            Nr = 0;
            Anbieter = "";
            Titel = "";
            Nachricht = "";
            Datum = 0;

            Reserve1 = 0;
            Reserve2 = 0;
            Reserve3 = "";

            WKN = "";
            ISIN = "";
            Gelesen = false;
            Link = "";
            Loeschen = false;
            Art = 0;
        }

        /// <summary>
        /// Builds the list query from the filters, and overwrites any SQL passed in. The date range
        /// comes from the parameters and from the configured maximum number of days.
        /// </summary>
        public static List<FIMANNews> ReadListeSuchbegriff(string LStr_Suchbegriff, bool LBoo_Kategorien_filtern, bool LBoo_heute, int LInt_Tag_ab_heute, double LDou_Datum_von, double LDou_Datum_bis, double LDou_Datum_heute, string LStr_Kategorie, SQLDatenbank LSQLServer, FIMANMandant LMandant, string LStr_SQL)
        {
            // Defaults to 3 days if the setting is absent. It is capped at one year below.
            int LInt_Akt_max = INI.Read("Aktien", "IntradayNews_Maximum_Anzeige", 3, INI.INIPROFIL.LOKAL_IM_MANDANT_Registry_2, LMandant);

            if (LInt_Akt_max > 365)
                LInt_Akt_max = 365;

            // Doubling single quotes keeps the text inside the quoted LIKE literal. For example,
            // O'Neil becomes O''Neil.
            string Str_Kategorie = (LStr_Kategorie ?? "").Replace("'", "''");
            string Str_Suchbegriff = (LStr_Suchbegriff ?? "").Replace("'", "''");

            // Tests the unescaped argument, so a null search term takes the search branch with an
            // empty pattern.
            if (LStr_Suchbegriff == "") //Kein Suchbegriff
            {
                if (LBoo_Kategorien_filtern == false) //Keine Kategorien
                {
                    if (LBoo_heute == false)
                    {
                        // Selects a single day counted back from today. For example, with today at
                        // 45000 and 2 days back, the range is 44998 to 44999.
                        if (LInt_Tag_ab_heute > 0)
                            LStr_SQL = "select * from NEWS where DATUM>=" + (LDou_Datum_heute - LInt_Tag_ab_heute).ToString().Replace(",", ".") + " AND DATUM<=" + (LDou_Datum_heute - LInt_Tag_ab_heute + 1).ToString().Replace(",", ".") + " order by DATUM DESC";
                        else if (LDou_Datum_bis != 0 && LDou_Datum_von != 0)
                            LStr_SQL = "Select * from [NEWS] where DATUM>=" + LDou_Datum_von.ToString().Replace(",", ".") + " AND DATUM<=" + (LDou_Datum_bis + 1).ToString().Replace(",", ".") + " order by DATUM DESC";
                        else
                            LStr_SQL = "select * from [NEWS] where DATUM>=" + (LDou_Datum_heute - LInt_Akt_max).ToString().Replace(",", ".") + " order by DATUM DESC";
                    }
                    else
                    {
                        // Today only: rows dated at or after today's value.
                        LStr_SQL = "select * from [NEWS] where DATUM>=" + LDou_Datum_heute.ToString().Replace(",", ".") + " order by DATUM DESC";
                    }
                }
                else //Kategorien
                {
                    if (LBoo_heute == false)
                    {
                        // The category filter matches against the WKN column.
                        if (LInt_Tag_ab_heute > 0)
                            LStr_SQL = "Select * from [NEWS] where WKN like '%" + Str_Kategorie + "%' order by DATUM DESC";
                        else
                            LStr_SQL = "Select * from [NEWS] where WKN like '%" + Str_Kategorie + "%' and DATUM>=" + LDou_Datum_von.ToString().Replace(",", ".") + " AND DATUM<=" + LDou_Datum_bis.ToString().Replace(",", ".") + " order by DATUM DESC";
                    }
                    else
                        LStr_SQL = "Select * from [NEWS] where WKN like '%" + Str_Kategorie + "%' and DATUM>=" + LDou_Datum_heute.ToString().Replace(",", ".") + " order by DATUM DESC";
                }
            }
            else // Suchbegriff
            {
                // The search term is matched inside the message text, within the von to bis range.
                // No day is added to bis here.
                LStr_SQL = "Select * from NEWS where NACHRICHT like '%" + Str_Suchbegriff + "%' AND DATUM>=" + LDou_Datum_von.ToString().Replace(",", ".") + " AND DATUM<=" + LDou_Datum_bis.ToString().Replace(",", ".") + " order by DATUM DESC";
            }

            // The connection comes from GetConnection, not from the format switch in the public
            // ReadListe.
            return ReadListe(FIMANDatenbank.GetConnection(LSQLServer), LMandant, LStr_SQL, LSQLServer);
        }

        /// <summary>
        /// Picks the connection type for the database format. With no database, or with a format
        /// not listed, the result is an empty list and no query runs.
        /// </summary>
        public static List<FIMANNews> ReadListe(SQLDatenbank LSQLServer, FIMANMandant LMandant, string LStr_SQL)
        {
            List<FIMANNews> lis_liste = new List<FIMANNews>();

            switch (LSQLServer.SQLDatenbankFormat)
            {
                case DatenbankFormat.SQL2005Express_1:
                case DatenbankFormat.SQL2005Server_2:
                    lis_liste = ReadListe(FIMANDatenbank.GetConnectionSql(LSQLServer), LMandant, LStr_SQL, LSQLServer);
                    break;

                case DatenbankFormat.SQLCompact_5:
                    lis_liste = ReadListe(FIMANDatenbank.GetConnectionSqlCe(LSQLServer), LMandant, LStr_SQL, LSQLServer);
                    break;

                case DatenbankFormat.keineDatenbank_0:
                    break;
            }

            return lis_liste;
        }

        /// <summary>
        /// erstellt Liste
        /// </summary>
        static private List<FIMANNews> ReadListe(DbConnection con, FIMANMandant LMandant, string LStr_SQL, SQLDatenbank LSQLServer)
        {
            List<FIMANNews> LLis_News = new List<FIMANNews>();

            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.Connection = con;

            bool conOpen = false;

            try
            {
                FIMANDatenbank.GetTimeout(cmd, LMandant);

                cmd.CommandText = LStr_SQL;
                conOpen = FIMANDatenbank.conOpen(con);

                LLis_News = ReadListe(cmd, LMandant);
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANNews_readListe", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(conOpen, con);
            }

            return LLis_News;
        }

        /// <summary>
        /// Runs the query on an already opened command and creates one new object per row. Rows
        /// come back in the order given by the SQL.
        /// </summary>
        static private List<FIMANNews> ReadListe(DbCommand cmd, FIMANMandant LMandant)
        {
            List<FIMANNews> lis_liste = new List<FIMANNews>();

            try
            {
                var myDataReader = cmd.ExecuteReader();

                while (myDataReader.Read())
                {
                    FIMANNews NewsCls = new FIMANNews();

                    // This overload returns true or throws, so every row read is added to the
                    // list.
                    if (NewsCls.Auslesen(false, cmd, myDataReader, LMandant))
                    {
                        lis_liste.Add(NewsCls);
                    }
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANNews_readListe", ex);
                throw;
            }

            return lis_liste;
        }

        /// <summary>
        /// The booRueckmeldung parameter is only used as the local result. The value passed in is
        /// always replaced.
        /// </summary>
        private bool Auslesen(bool booRueckmeldung, DbCommand cmd, DbDataReader myDataReader, FIMANMandant LMandant)
        {
            try
            {
                // Leer clears every field, including Guid, Category and PubDate, so a new object
                // holds nothing from any other row.
                Leer();
                Nr = FIMANDatenbank.IntMyDataReader(myDataReader, "NR");

                Anbieter = FIMANDatenbank.StringMyDataReader(myDataReader, "NUMMER");
                Titel = FIMANDatenbank.StringMyDataReader(myDataReader, "TITEL");
                Nachricht = FIMANDatenbank.StringMyDataReader(myDataReader, "NACHRICHT");
                Datum = FIMANDatenbank.DoubleMyDataReader(myDataReader, "DATUM");
                Reserve1 = FIMANDatenbank.DoubleMyDataReader(myDataReader, "RESERVE1");
                Reserve2 = FIMANDatenbank.DoubleMyDataReader(myDataReader, "RESERVE2");
                Reserve3 = FIMANDatenbank.StringMyDataReader(myDataReader, "RESERVE3");
                WKN = FIMANDatenbank.StringMyDataReader(myDataReader, "WKN");
                ISIN = FIMANDatenbank.StringMyDataReader(myDataReader, "ISIN");
                Gelesen = Help.ConvertToBoolean(FIMANDatenbank.IntMyDataReader(myDataReader, "GELESEN"));
                Link = FIMANDatenbank.StringMyDataReader(myDataReader, "LINK");
                Loeschen = Help.ConvertToBoolean(FIMANDatenbank.IntMyDataReader(myDataReader, "LOESCHEN"));
                Guid = FIMANDatenbank.StringMyDataReader(myDataReader, "Guid");
                Category = FIMANDatenbank.StringMyDataReader(myDataReader, "Category");
                PubDate = FIMANDatenbank.StringMyDataReader(myDataReader, "PubDate");
                Art = FIMANDatenbank.IntMyDataReader(myDataReader, "Art");

                booRueckmeldung = true;
            }
            catch (Exception ex)
            {
                booRueckmeldung = false;

                FIMANLogging.WriteErrorLog("ERROR", "FIMANNews:auslesen0", ex.Message);

                throw;
            }
            return booRueckmeldung;
        }

        /// <summary>
        /// Full reset of every property, including those AktienNews_leer leaves alone.
        /// </summary>
        private void Leer()
        {
            Nr = 0;
            Anbieter = "";
            Titel = "";
            Nachricht = "";
            Datum = 0;
            Reserve1 = 0;
            Reserve2 = 0;
            Reserve3 = "";
            WKN = "";
            ISIN = "";
            Guid = "";
            Category = "";
            PubDate = "";
            Gelesen = false;
            Link = "";
            Loeschen = false;
            Art = 0;
        }

        /// <summary>
        /// Deletes rows of one WKN strictly between the two dates, so neither bound day is deleted.
        /// </summary>
        public static bool DeleteWKN(double LDou_Datum_von, double LDou_Datum_bis, string LStr_WKN, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool boo_rueckmeldung = false;

            try
            {
                boo_rueckmeldung = FIMANDatenbank.Datenbank_Befehl("Delete from [NEWS] " +
                    "where DATUM > " + LDou_Datum_von.ToString().Replace(",", ".") + " " +
                    "AND DATUM < " + LDou_Datum_bis.ToString().Replace(",", ".") + " " +
                    "AND WKN = '" + (LStr_WKN ?? "").Replace("'", "''") + "'",
                    LSQLServer, LMandant);
            }
            catch (Exception ex)
            {
                boo_rueckmeldung = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANNews_DeleteWKN", ex);
                throw;
            }

            return boo_rueckmeldung;
        }

        /// <summary>
        /// Deletes every row dated strictly before the given value, whatever its WKN or ISIN.
        /// </summary>
        public static bool DeleteDatum(double LDou_Datum_bis, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool boo_rueckmeldung = false;

            try
            {
                boo_rueckmeldung = FIMANDatenbank.Datenbank_Befehl("Delete from [NEWS] " +
                    "where DATUM < " + LDou_Datum_bis.ToString().Replace(",", "."), LSQLServer, LMandant);
            }
            catch (Exception ex)
            {
                boo_rueckmeldung = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANNews_DeleteDatum", ex);
                throw;
            }

            return boo_rueckmeldung;
        }

        /// <summary>
        /// Same as DeleteWKN, but matches the ISIN column, with both date bounds exclusive.
        /// </summary>
        public static bool DeleteISIN(double LDou_Datum_von, double LDou_Datum_bis, string LStr_ISIN, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool boo_rueckmeldung = false;

            try
            {
                boo_rueckmeldung = FIMANDatenbank.Datenbank_Befehl("Delete from [NEWS] " +
                    "where DATUM > " + LDou_Datum_von.ToString().Replace(",", ".") + " " +
                    "AND DATUM < " + LDou_Datum_bis.ToString().Replace(",", ".") + " " +
                    "AND ISIN = '" + (LStr_ISIN ?? "").Replace("'", "''") + "'",
                    LSQLServer, LMandant);
            }
            catch (Exception ex)
            {
                boo_rueckmeldung = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANNews_DeleteISIN", ex);
                throw;
            }

            return boo_rueckmeldung;
        }
    }
}
