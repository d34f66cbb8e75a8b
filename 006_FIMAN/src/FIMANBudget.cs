using System;
using System.Collections.Generic;
using System.Data;
using System.Data.Common;

namespace FIMAN
{

    /// <summary>
    /// One monthly budget row for an account. BETRAG_PLANUNG holds the planned amount and
    /// BETRAG_IST the actual amount. NR is the row id used by Change.
    /// </summary>
    public class FIMANBudget

    {
        public int       NR                 { get; set; }
        public int       JAHR               { get; set; }
        public int       MONAT              { get; set; }
        public string    KONTO              { get; set; }
        public string    KURZZEICHEN        { get; set; }
        public double    BETRAG_PLANUNG     { get; set; }
        public double    BETRAG_IST         { get; set; }
        public string    TEXT1              { get; set; }
        public string    TEXT2              { get; set; }
        public string    TEXT3              { get; set; }
        public int       ART                { get; set; }
        public int       RESERVE1           { get; set; }
        public double    RESERVE2           { get; set; }
        public string    Waehrung           { get; set; }

        #region Add

        /// <summary>
        /// NR is not part of the insert column list, so the database assigns it. This object's NR
        /// is not updated after the insert.
        /// </summary>
        public bool Add(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string LStr_SQL = "INSERT INTO [BUDGET] (";
            LStr_SQL = LStr_SQL + "JAHR ,";
            LStr_SQL = LStr_SQL + "MONAT ,";
            LStr_SQL = LStr_SQL + "KONTO ,";
            LStr_SQL = LStr_SQL + "KURZZEICHEN ,";
            LStr_SQL = LStr_SQL + "BETRAG_PLANUNG ,";
            LStr_SQL = LStr_SQL + "BETRAG_IST ,";
            LStr_SQL = LStr_SQL + "TEXT1 ,";
            LStr_SQL = LStr_SQL + "TEXT2 ,";
            LStr_SQL = LStr_SQL + "TEXT3 ,";
            LStr_SQL = LStr_SQL + "WAEHRUNG ,";
            LStr_SQL = LStr_SQL + "ART ,";
            LStr_SQL = LStr_SQL + "RESERVE1 ,";
            LStr_SQL = LStr_SQL + "RESERVE2 )";
            LStr_SQL = LStr_SQL + "Values (@JAHR";
            LStr_SQL = LStr_SQL + ",@MONAT";
            LStr_SQL = LStr_SQL + ",@KONTO";
            LStr_SQL = LStr_SQL + ",@KURZZEICHEN";
            LStr_SQL = LStr_SQL + ",@BETRAG_PLANUNG";
            LStr_SQL = LStr_SQL + ",@BETRAG_IST";
            LStr_SQL = LStr_SQL + ",@TEXT1";
            LStr_SQL = LStr_SQL + ",@TEXT2";
            LStr_SQL = LStr_SQL + ",@TEXT3";
            LStr_SQL = LStr_SQL + ",@WAEHRUNG";
            LStr_SQL = LStr_SQL + ",@ART";
            LStr_SQL = LStr_SQL + ",@RESERVE1";
            LStr_SQL = LStr_SQL + ",@RESERVE2)";
            // Pruefen runs before the command is built, so the parameters carry the values already
            // passed through the length limits.
            Pruefen(LSQLServer);
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            return Add(LStr_SQL, con, LMandant, LSQLServer);
        }

        /// <summary>
        /// Passes the text fields through Help.LaengePruefung with the limits KONTO 15, KURZZEICHEN
        /// 40, TEXT1 to TEXT3 40 and Waehrung 3. These must stay in step with the BUDGET column
        /// sizes.
        /// </summary>
        private void Pruefen(SQLDatenbank LSQLServer)
        {
            KONTO = Help.LaengePruefung(KONTO, 15);
            KURZZEICHEN = Help.LaengePruefung(KURZZEICHEN, 40);
            TEXT1 = Help.LaengePruefung(TEXT1, 40);
            TEXT2 = Help.LaengePruefung(TEXT2, 40);
            TEXT3 = Help.LaengePruefung(TEXT3, 40);
            Waehrung = Help.LaengePruefung(Waehrung, 3);
        }

        private bool Add(string LStr_SQL, System.Data.Common.DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool booRueckmeldung = false;
            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.CommandText = LStr_SQL;
            cmd.Connection = con;
            bool Connected = false;

            try
            {
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@JAHR", DbType.Int32, LSQLServer, JAHR));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@MONAT", DbType.Int32, LSQLServer, MONAT));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@KONTO", DbType.String, LSQLServer, KONTO));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@KURZZEICHEN", DbType.String, LSQLServer, KURZZEICHEN));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@BETRAG_PLANUNG", DbType.Double, LSQLServer, BETRAG_PLANUNG));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@BETRAG_IST", DbType.Double, LSQLServer, BETRAG_IST));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@TEXT1", DbType.String, LSQLServer, TEXT1));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@TEXT2", DbType.String, LSQLServer, TEXT2));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@TEXT3", DbType.String, LSQLServer, TEXT3));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@WAEHRUNG", DbType.String, LSQLServer, Waehrung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@ART", DbType.Int32, LSQLServer, ART));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@RESERVE1", DbType.Int32, LSQLServer, RESERVE1));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@RESERVE2", DbType.Double, LSQLServer, RESERVE2));
                FIMANDatenbank.GetTimeout(cmd, LMandant);

                Connected = FIMANDatenbank.conOpen(con);
                cmd.ExecuteNonQuery();

                booRueckmeldung = true;
            }
            catch (Exception e)
            {
                booRueckmeldung = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANBudget:Add", e);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(Connected, con);
            }
            return booRueckmeldung;
        }

        /// <summary>
        /// Rewrites every column of the row with id NR. If NR matches no row, the update affects
        /// nothing and the method still returns true.
        /// </summary>
        public bool Change(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            String LStr_SQL;
            LStr_SQL = "Update [BUDGET] set JAHR = @JAHR, ";
            LStr_SQL = LStr_SQL + "MONAT = @MONAT, ";
            LStr_SQL = LStr_SQL + "KONTO = @KONTO, ";
            LStr_SQL = LStr_SQL + "KURZZEICHEN = @KURZZEICHEN, ";
            LStr_SQL = LStr_SQL + "BETRAG_PLANUNG = @BETRAG_PLANUNG, ";
            LStr_SQL = LStr_SQL + "BETRAG_IST = @BETRAG_IST, ";
            LStr_SQL = LStr_SQL + "TEXT1 = @TEXT1, ";
            LStr_SQL = LStr_SQL + "TEXT2 = @TEXT2, ";
            LStr_SQL = LStr_SQL + "TEXT3 = @TEXT3, ";
            LStr_SQL = LStr_SQL + "WAEHRUNG = @WAEHRUNG, ";
            LStr_SQL = LStr_SQL + "ART = @ART, ";
            LStr_SQL = LStr_SQL + "RESERVE1 = @RESERVE1, ";
            LStr_SQL = LStr_SQL + "RESERVE2 = @RESERVE2 ";
            LStr_SQL = LStr_SQL + "WHERE NR = @NR";
            Pruefen(LSQLServer);
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            return Change(LStr_SQL, con, LMandant, LSQLServer);
        }

        /// <summary>
        /// The using block disposes the connection after conClose, so the connection passed in
        /// cannot be used again once this returns. No GetTimeout is applied to this command.
        /// </summary>
        private bool Change(string LStr_SQL, System.Data.Common.DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool booRueckmeldung = false;

            using (con)
            {
                DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
                cmd.CommandText = LStr_SQL;
                cmd.Connection = con;
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@JAHR", DbType.Int32, LSQLServer, JAHR));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@MONAT", DbType.Int32, LSQLServer, MONAT));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@KONTO", DbType.String, LSQLServer, KONTO));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@KURZZEICHEN", DbType.String, LSQLServer, KURZZEICHEN));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@BETRAG_PLANUNG", DbType.Double, LSQLServer, BETRAG_PLANUNG));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@BETRAG_IST", DbType.Double, LSQLServer, BETRAG_IST));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@TEXT1", DbType.String, LSQLServer, TEXT1));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@TEXT2", DbType.String, LSQLServer, TEXT2));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@TEXT3", DbType.String, LSQLServer, TEXT3));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@WAEHRUNG", DbType.String, LSQLServer, Waehrung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@ART", DbType.Int32, LSQLServer, ART));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@RESERVE1", DbType.Int32, LSQLServer, RESERVE1));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@RESERVE2", DbType.Double, LSQLServer, RESERVE2));
                // @NR is the only parameter in the WHERE clause; all others are SET values.
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@NR", DbType.Int32, LSQLServer, NR));

                bool Connected = false;
                try
                {
                    Connected = FIMANDatenbank.conOpen(con);
                    cmd.ExecuteNonQuery();
                    booRueckmeldung = true;
                }
                catch (Exception e)
                {
                    FIMANLogging.WriteErrorLog("ERROR", "FIMANBudget:Change", e);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.conClose(Connected, con);
                }
            }

            return booRueckmeldung;
        }
        #endregion

        #region Read
        /// <summary>
        /// Zum Auslesen eines Datensatzes mit Jahr, Monat und Konto
        /// </summary>
        public bool Read(int LInt_Jahr, int LInt_Monat, string LStr_Konto, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string LStr_SQL;
            LStr_SQL = "select * from BUDGET where JAHR=@JAHR  AND MONAT=@MONAT  AND KONTO= @KONTO order by KONTO";
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);

            List<DbParameter> ParameterListe = new List<DbParameter>();
            ParameterListe.Add(FIMANDatenbank.Parameter("@JAHR", DbType.Int32, LSQLServer, LInt_Jahr));
            ParameterListe.Add(FIMANDatenbank.Parameter("@MONAT", DbType.Int32, LSQLServer, LInt_Monat));
            ParameterListe.Add(FIMANDatenbank.Parameter("@KONTO", DbType.String, LSQLServer, LStr_Konto));
            // The query matches on year, month and account. If several rows match, the fields end
            // up holding the last row returned.
            return Read(LStr_SQL, con, ParameterListe, LMandant, LSQLServer);
        }

        /// <summary>
        /// The parameters in ParameterListe are copied into fresh provider parameters. This is
        /// because a DbParameter cannot belong to two commands' parameter collections.
        /// </summary>
        private bool Read(string LStrSQL, DbConnection con, List<DbParameter> ParameterListe, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool booRueckmeldung = false;
            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.Connection = con;
            bool Connected = false;
            try
            {
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                cmd.CommandText = LStrSQL;
                foreach (DbParameter parameter in ParameterListe)
                {
                    cmd.Parameters.Add(FIMANDatenbank.Parameter(parameter.ParameterName, parameter.DbType, LSQLServer, parameter.Value));
                }

                Connected = FIMANDatenbank.conOpen(con);
                booRueckmeldung = Auslesen(booRueckmeldung, cmd);
            }
            catch (Exception e)
            {
                booRueckmeldung = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANBudget:Read", e);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(Connected, con);
            }
            return booRueckmeldung;
        }

        /// <summary>
        /// This returns the value passed in, false from Read, when no row is found. In that case
        /// the fields keep whatever they held before, since no reset is done here.
        /// </summary>
        private bool Auslesen(bool booRueckmeldung, DbCommand cmd)
        {
            try
            {
                DbDataReader myDataReader = cmd.ExecuteReader();
                while (myDataReader.Read())
                {

                    NR = FIMANDatenbank.IntMyDataReader(myDataReader, "NR");
                    JAHR = FIMANDatenbank.IntMyDataReader(myDataReader, "JAHR");
                    MONAT = FIMANDatenbank.IntMyDataReader(myDataReader, "MONAT");
                    KONTO = FIMANDatenbank.StringMyDataReader(myDataReader, "KONTO");
                    KURZZEICHEN = FIMANDatenbank.StringMyDataReader(myDataReader, "KURZZEICHEN");
                    BETRAG_PLANUNG = FIMANDatenbank.DoubleMyDataReader(myDataReader, "BETRAG_PLANUNG");
                    BETRAG_IST = FIMANDatenbank.DoubleMyDataReader(myDataReader, "BETRAG_IST");
                    TEXT1 = FIMANDatenbank.StringMyDataReader(myDataReader, "TEXT1");
                    TEXT2 = FIMANDatenbank.StringMyDataReader(myDataReader, "TEXT2");
                    TEXT3 = FIMANDatenbank.StringMyDataReader(myDataReader, "TEXT3");
                    ART = FIMANDatenbank.IntMyDataReader(myDataReader, "ART");
                    RESERVE1 = FIMANDatenbank.IntMyDataReader(myDataReader, "RESERVE1");
                    RESERVE2 = FIMANDatenbank.DoubleMyDataReader(myDataReader, "RESERVE2");
                    Waehrung = FIMANDatenbank.StringMyDataReader(myDataReader, "WAEHRUNG");

                    booRueckmeldung = true;
                }
            }
            catch (Exception e)
            {
                booRueckmeldung = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANBudget:Auslesen", e);
                throw;
            }
            return booRueckmeldung;
        }
        #endregion
    }
}
