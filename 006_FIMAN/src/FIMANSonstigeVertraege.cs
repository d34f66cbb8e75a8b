using System;
using System.Collections.Generic;
using System.Data;
using System.Data.Common;

using FIMANHelper;
using System.Windows.Forms.DataVisualization.Charting;

namespace FIMAN
{
    /// <summary>
    /// One record of the SonstigeVertraege table. BETRAG and JA_BEITRAG are held divided by the
    /// currency factor of Waehrung after reading; Add and Change multiply them by that factor again
    /// before writing.
    /// </summary>
    public class FIMANSonstigeVertraege
    {
        public int NR { get; set; }
        public string BEZEICHNUNG { get; set; }
        public string VERTRAGSPARTNER { get; set; }
        public string VERTRAGSART { get; set; }
        public double BETRAG { get; set; }
        public DateTime VERTRAGSBEGINN { get; set; }
        public DateTime VERTRAGSENDE { get; set; }
        public int RATE_ART { get; set; }
        public string VERTRAGSSUMME { get; set; }
        public string ANMERKUNGEN1 { get; set; }
        public string ANMERKUNGEN2 { get; set; }
        public string ANMERKUNGEN3 { get; set; }
        public double JA_BEITRAG { get; set; }
        public string KUENDIGUNGSFRIST { get; set; }
        public string VERTRAGSNUMMER { get; set; }
        public string Waehrung { get; set; }

        public string  Konto { get; set; }
        public Int32 Adresse_Schluessel { get; set; }

        public bool Change(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            String LStrSQL = "";
            bool BReturn = false;
            // Pruefen runs before the NR check, so the string fields are shortened even when no
            // update follows and the method returns false.
            Pruefen(LSQLServer);
            // Only a record with a positive NR is updated; for zero or a negative NR nothing is
            // written and the method returns false without touching the database.
            if (NR > 0)
            {
                LStrSQL = "";
                LStrSQL += " Update [SonstigeVertraege] set ";
                LStrSQL += "BEZEICHNUNG                = @BEZEICHNUNG,";
                LStrSQL += "VERTRAGSPARTNER            = @VERTRAGSPARTNER ,";
                LStrSQL += "VERTRAGSART                = @VERTRAGSART ,";
                LStrSQL += "BETRAG                     = @BETRAG ,";
                LStrSQL += "Konto                      = @Konto ,";
                LStrSQL += "Waehrung                   = @Waehrung ,";
                LStrSQL += "VERTRAGSBEGINN             = @VERTRAGSBEGINN ,";
                LStrSQL += "VERTRAGSENDE               = @VERTRAGSENDE ,";
                LStrSQL += "RATE_ART                   = @RATE_ART ,";
                LStrSQL += "VERTRAGSSUMME              = @VERTRAGSSUMME ,";
                LStrSQL += "ANMERKUNGEN1               = @ANMERKUNGEN1 ,";
                LStrSQL += "ANMERKUNGEN2               = @ANMERKUNGEN2 ,";
                LStrSQL += "ANMERKUNGEN3               = @ANMERKUNGEN3 ,";
                LStrSQL += "JA_BEITRAG                 = @JA_BEITRAG ,";
                LStrSQL += "KUENDIGUNGSFRIST           = @KUENDIGUNGSFRIST ,";
                LStrSQL += "VERTRAGSNUMMER             = @VERTRAGSNUMMER ";
                LStrSQL += "WHERE NR                   = @NR ";


                using (DbConnection con = FIMANDatenbank.GetConnection(LSQLServer))
                {
                    DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
                    cmd.CommandText = LStrSQL;
                    cmd.Connection = con;
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@BEZEICHNUNG", DbType.String, LSQLServer, this.BEZEICHNUNG));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@VERTRAGSPARTNER", DbType.String, LSQLServer, this.VERTRAGSPARTNER));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@VERTRAGSART", DbType.String, LSQLServer, this.VERTRAGSART));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@BETRAG", DbType.Double, LSQLServer, this.BETRAG * Helper.WaehrungsFaktor(Waehrung)));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Konto", DbType.String, LSQLServer, this.Konto));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Waehrung", DbType.String, LSQLServer, this.Waehrung));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@VERTRAGSBEGINN", DbType.DateTime, LSQLServer, this.VERTRAGSBEGINN));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@VERTRAGSENDE", DbType.DateTime, LSQLServer, this.VERTRAGSENDE));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@RATE_ART", DbType.Int32, LSQLServer, this.RATE_ART));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@VERTRAGSSUMME", DbType.String, LSQLServer, this.VERTRAGSSUMME));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@ANMERKUNGEN1", DbType.String, LSQLServer, this.ANMERKUNGEN1));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@ANMERKUNGEN2", DbType.String, LSQLServer, this.ANMERKUNGEN2));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@ANMERKUNGEN3", DbType.String, LSQLServer, this.ANMERKUNGEN3));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@JA_BEITRAG", DbType.Double, LSQLServer, this.JA_BEITRAG * Helper.WaehrungsFaktor(Waehrung)));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@KUENDIGUNGSFRIST", DbType.String, LSQLServer, this.KUENDIGUNGSFRIST));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@VERTRAGSNUMMER", DbType.String, LSQLServer, this.VERTRAGSNUMMER));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@NR", DbType.Int32, LSQLServer, this.NR));

                    bool nameGeoeffnet = false;

                    try
                    {
                        // The timeout is set on the command before the connection is opened, so it
                        // applies to this statement.
                        FIMANDatenbank.GetTimeout(cmd, LMandant);
                        // conOpen reports whether this call opened the connection; conClose in the
                        // finally block uses that flag, so a connection that was already open is
                        // handled by its owner.
                        nameGeoeffnet = FIMANDatenbank.conOpen(con);
                        cmd.ExecuteNonQuery();
                        BReturn = true;
                    }
                    catch (Exception Ex)
                    {
                        BReturn = false;
                        FIMANLogging.WriteErrorLog("ERROR", "FIMANSonstigeVertraege_change", Ex);
                        // The error is logged and then rethrown, so callers see the exception
                        // rather than a false return value; the false assignment before it is
                        // never returned.
                        throw;
                    }
                    finally
                    {
                        FIMANDatenbank.conClose(nameGeoeffnet, con);
                    }
                }

            }
            return BReturn;
        }

        public bool Add(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            String LStrSQL = "";
            bool BReturn = false;

            // The length limits are applied to the object itself before the insert, so after Add
            // the properties hold the shortened values that were written.
            Pruefen(LSQLServer);
            LStrSQL = "";
            // NR is not part of the column list, so the database assigns it; the object's NR stays
            // as it was and is not refreshed after the insert.
            LStrSQL += " INSERT INTO [SonstigeVertraege] (";
            LStrSQL += "BEZEICHNUNG,";
            LStrSQL += "VERTRAGSPARTNER,";
            LStrSQL += "VERTRAGSART,";
            LStrSQL += "BETRAG,";
            LStrSQL += "Konto,";
            LStrSQL += "Waehrung,";
            LStrSQL += "VERTRAGSBEGINN,";
            LStrSQL += "VERTRAGSENDE,";
            LStrSQL += "RATE_ART,";
            LStrSQL += "VERTRAGSSUMME,";
            LStrSQL += "ANMERKUNGEN1,";
            LStrSQL += "ANMERKUNGEN2,";
            LStrSQL += "ANMERKUNGEN3,";
            LStrSQL += "JA_BEITRAG,";
            LStrSQL += "KUENDIGUNGSFRIST,";
            LStrSQL += "VERTRAGSNUMMER)";
            LStrSQL += "Values (@BEZEICHNUNG,";
            LStrSQL += "@VERTRAGSPARTNER ,";
            LStrSQL += "@VERTRAGSART ,";
            LStrSQL += "@BETRAG ,";
            LStrSQL += "@Konto ,";
            LStrSQL += "@Waehrung ,";
            LStrSQL += "@VERTRAGSBEGINN ,";
            LStrSQL += "@VERTRAGSENDE ,";
            LStrSQL += "@RATE_ART ,";
            LStrSQL += "@VERTRAGSSUMME ,";
            LStrSQL += "@ANMERKUNGEN1 ,";
            LStrSQL += "@ANMERKUNGEN2 ,";
            LStrSQL += "@ANMERKUNGEN3 ,";
            LStrSQL += "@JA_BEITRAG ,";
            LStrSQL += "@KUENDIGUNGSFRIST ,";
            LStrSQL += "@VERTRAGSNUMMER) ";
            using (DbConnection con = FIMANDatenbank.GetConnection(LSQLServer))
            {
                DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
                cmd.CommandText = LStrSQL;
                cmd.Connection = con;
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@BEZEICHNUNG", DbType.String, LSQLServer, this.BEZEICHNUNG));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@VERTRAGSPARTNER", DbType.String, LSQLServer, this.VERTRAGSPARTNER));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@VERTRAGSART", DbType.String, LSQLServer, this.VERTRAGSART));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@BETRAG", DbType.Double, LSQLServer, this.BETRAG * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Konto", DbType.String, LSQLServer, this.Konto));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Waehrung", DbType.String, LSQLServer, this.Waehrung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@VERTRAGSBEGINN", DbType.DateTime, LSQLServer, this.VERTRAGSBEGINN));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@VERTRAGSENDE", DbType.DateTime, LSQLServer, this.VERTRAGSENDE));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@RATE_ART", DbType.Int32, LSQLServer, this.RATE_ART));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@VERTRAGSSUMME", DbType.String, LSQLServer, this.VERTRAGSSUMME));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@ANMERKUNGEN1", DbType.String, LSQLServer, this.ANMERKUNGEN1));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@ANMERKUNGEN2", DbType.String, LSQLServer, this.ANMERKUNGEN2));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@ANMERKUNGEN3", DbType.String, LSQLServer, this.ANMERKUNGEN3));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@JA_BEITRAG", DbType.Double, LSQLServer, this.JA_BEITRAG * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@KUENDIGUNGSFRIST", DbType.String, LSQLServer, this.KUENDIGUNGSFRIST));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@VERTRAGSNUMMER", DbType.String, LSQLServer, this.VERTRAGSNUMMER));

                bool nameGeoeffnet = false;
                try
                {
                    FIMANDatenbank.GetTimeout(cmd, LMandant);
                    nameGeoeffnet = FIMANDatenbank.conOpen(con);
                    cmd.ExecuteNonQuery();
                    BReturn = true;
                }
                catch (Exception Ex)
                {
                    BReturn = false;
                    FIMANLogging.WriteErrorLog("ERROR", "FIMANSonstigeVertraege_add", Ex);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.conClose(nameGeoeffnet, con);
                }
            }
            return BReturn;
        }

        public bool Read(Int32 SuchID, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool BReturn = false;
            String LStrSQL = "";

            // NR selects at most one record, so the ORDER BY has no visible effect; if no row
            // matches, the object keeps its previous values and the method returns false.
            LStrSQL = "Select * from [SonstigeVertraege] WHERE NR=@nr order by BEZEICHNUNG ASC";
            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            cmd.Connection = con;

            bool connectionOpen = false;
            try
            {
                cmd.CommandText = LStrSQL;
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                // The parameter is added as "@Nr" while the statement uses "@nr"; the match
                // between the two names depends on how the provider compares parameter names.
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Nr", DbType.Int32, LSQLServer, (Int32)SuchID));
                connectionOpen = FIMANDatenbank.conOpen(con);
                DbDataReader myDataReader = cmd.ExecuteReader();
                // Every returned row is read into this same object, so with several rows the last
                // one wins.
                while (myDataReader.Read())
                {
                    BReturn = this.auslesen(myDataReader);
                }
            }
            catch (Exception Ex)
            {
                BReturn = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANSonstigeVertraege_lesen", Ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(connectionOpen, con);
            }
            return BReturn;
        }
        public bool Delete(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool BReturn = false;
            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            cmd.Connection = con;
            // The record is identified only by the object's current NR, so Read or ReadListe must
            // have filled NR before Delete is called.
            cmd.Parameters.Add(FIMANDatenbank.Parameter("@NR", DbType.Int32, LSQLServer, (Int32)this.NR));
            DbTransaction sqlTransaction = null;
            bool connectionOpen = false;
            try
            {
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                connectionOpen = FIMANDatenbank.conOpen(con);
                // The delete runs in its own transaction so that a failure is rolled back before
                // the exception is passed on.
                sqlTransaction = con.BeginTransaction();
                cmd.Transaction = sqlTransaction;
                cmd.CommandText = "Delete from [SonstigeVertraege] WHERE NR= @NR";
                cmd.ExecuteNonQuery();
                sqlTransaction.Commit();
                // The connection is closed here on the success path and in the catch block on
                // failure; there is no finally block here, unlike in the other methods.
                FIMANDatenbank.conClose(connectionOpen, con);
                BReturn = true;
            }
            catch (Exception Ex)
            {
                if (sqlTransaction != null)
                {
                    sqlTransaction.Rollback();
                    sqlTransaction.Dispose();
                }
                FIMANDatenbank.conClose(connectionOpen, con);
                BReturn = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANSonstigeVertraege_delete", Ex);
                throw;
            }
            return BReturn;
        }

        /// <summary>
        /// Fills this object from the current reader row and returns true on success; any failure
        /// is logged and rethrown, so false is never actually returned to callers.
        /// </summary>
        bool auslesen(DbDataReader myDataReader)
        {
            bool BReturn = false;
            try
            {

                this.NR = FIMANDatenbank.IntMyDataReader(myDataReader, "NR");
                // Waehrung is read right after NR because the two amount columns below are divided
                // by its factor; moving this line after them changes the result of the division.
                this.Waehrung = FIMANDatenbank.StringMyDataReader(myDataReader, "Waehrung");

                this.BEZEICHNUNG = FIMANDatenbank.StringMyDataReader(myDataReader, "BEZEICHNUNG");
                this.VERTRAGSPARTNER = FIMANDatenbank.StringMyDataReader(myDataReader, "VERTRAGSPARTNER");
                this.VERTRAGSART = FIMANDatenbank.StringMyDataReader(myDataReader, "VERTRAGSART");
                // BETRAG is stored multiplied by the currency factor and divided back here, so the
                // value held in memory is in display units; Waehrung must already be read (line
                // 273) before this division, or the factor is taken from the wrong currency.
                this.BETRAG = FIMANDatenbank.DoubleMyDataReader(myDataReader, "BETRAG") / Helper.WaehrungsFaktor(Waehrung);
                this.Konto = FIMANDatenbank.StringMyDataReader(myDataReader, "Konto");
                
                this.VERTRAGSBEGINN = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "VERTRAGSBEGINN");
                this.VERTRAGSENDE = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "VERTRAGSENDE");
                this.RATE_ART = FIMANDatenbank.IntMyDataReader(myDataReader, "RATE_ART");
                this.VERTRAGSSUMME = FIMANDatenbank.StringMyDataReader(myDataReader, "VERTRAGSSUMME");
                this.ANMERKUNGEN1 = FIMANDatenbank.StringMyDataReader(myDataReader, "ANMERKUNGEN1");
                this.ANMERKUNGEN2 = FIMANDatenbank.StringMyDataReader(myDataReader, "ANMERKUNGEN2");
                this.ANMERKUNGEN3 = FIMANDatenbank.StringMyDataReader(myDataReader, "ANMERKUNGEN3");
                // JA_BEITRAG is scaled back with the same currency factor as BETRAG, so both
                // amounts always stay in the same unit after reading.
                this.JA_BEITRAG = FIMANDatenbank.DoubleMyDataReader(myDataReader, "JA_BEITRAG") / Helper.WaehrungsFaktor(Waehrung);
                this.KUENDIGUNGSFRIST = FIMANDatenbank.StringMyDataReader(myDataReader, "KUENDIGUNGSFRIST");
                this.VERTRAGSNUMMER = FIMANDatenbank.StringMyDataReader(myDataReader, "VERTRAGSNUMMER");

                BReturn = true;
            }
            catch (Exception Ex)
            {
                BReturn = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANSonstigeVertraege_auslesen", Ex);
                throw;
            }
            return BReturn;
        }

        /// <summary>
        /// Shortens each text field to its column limit before writing: 250 characters for the
        /// texts, 15 for Konto, and the currency through its own helper. BEZEICHNUNG is not
        /// shortened here.
        /// </summary>
        private void Pruefen(SQLDatenbank LSQLServer)
        {
            this.VERTRAGSPARTNER = FIMANDatenbank.LaengenPrüfung(this.VERTRAGSPARTNER, 250);
            this.VERTRAGSART = FIMANDatenbank.LaengenPrüfung(this.VERTRAGSART, 250);
            this.VERTRAGSSUMME = FIMANDatenbank.LaengenPrüfung(this.VERTRAGSSUMME, 250);
            this.ANMERKUNGEN1 = FIMANDatenbank.LaengenPrüfung(this.ANMERKUNGEN1, 250);
            this.ANMERKUNGEN2 = FIMANDatenbank.LaengenPrüfung(this.ANMERKUNGEN2, 250);
            this.ANMERKUNGEN3 = FIMANDatenbank.LaengenPrüfung(this.ANMERKUNGEN3, 250);
            this.KUENDIGUNGSFRIST = FIMANDatenbank.LaengenPrüfung(this.KUENDIGUNGSFRIST, 250);
            this.VERTRAGSNUMMER = FIMANDatenbank.LaengenPrüfung(this.VERTRAGSNUMMER, 250);
            this.Waehrung = Helper.LaengePruefungWaehrung(this.Waehrung);
            this.Konto = FIMANDatenbank.LaengenPrüfung(this.Konto, 15);
        }

        /// <summary>
        /// Liest alle sonstigen Verträge sortiert nach Bezeichnung ein
        /// </summary>
        /// <returns></returns>
        public static System.Collections.Generic.List<FIMANSonstigeVertraege> ReadListe(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            System.Collections.Generic.List<FIMANSonstigeVertraege> Liste = new List<FIMANSonstigeVertraege>();
            // All contracts are read with no filter, sorted by name; the private overload does the
            // reading and closes the connection.
            String LStrSQL = "Select * from [SonstigeVertraege] order by Bezeichnung ASC";
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            // The parameter list stays empty because this query has no placeholders; it exists
            // only to match the signature of the private overload.
            System.Collections.Generic.List<DbParameter> ParameterListe = new System.Collections.Generic.List<DbParameter>();
            return ReadListe(LStrSQL, con, ParameterListe, LSQLServer, LMandant);
        }

        /// <summary>
        /// Runs the given statement on the given connection and builds one object per row; an empty
        /// result gives an empty list, never null.
        /// </summary>
        private static System.Collections.Generic.List<FIMANSonstigeVertraege> ReadListe(string LStrSQL, DbConnection con, System.Collections.Generic.List<DbParameter> ParameterListe, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            System.Collections.Generic.List<FIMANSonstigeVertraege> KListe = new List<FIMANSonstigeVertraege>();
            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.Connection = con;
            bool connectionOpen = false;
            try
            {
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                cmd.CommandText = LStrSQL;
                foreach (DbParameter WParameter in ParameterListe)
                {
                    // Each parameter is rebuilt through FIMANDatenbank.Parameter, so the caller's
                    // DbParameter objects are never attached to this command.
                    cmd.Parameters.Add(FIMANDatenbank.Parameter(WParameter.ParameterName, WParameter.DbType, LSQLServer, WParameter.Value));
                }
                connectionOpen = FIMANDatenbank.conOpen(con);
                DbDataReader myDataReader = cmd.ExecuteReader();
                while (myDataReader.Read())
                {
                    FIMANSonstigeVertraege WFIMANSonstigeVertraege = new FIMANSonstigeVertraege();
                    bool Benutzer_gelesen = WFIMANSonstigeVertraege.auslesen(myDataReader);
                    // A row is added only when auslesen reports success; because auslesen rethrows
                    // on error, one unreadable row ends the whole read instead of being skipped.
                    if (Benutzer_gelesen)
                    {
                        KListe.Add(WFIMANSonstigeVertraege);
                    }
                }
            }
            catch (Exception Ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANSonstigeVertraege_readListe", Ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(connectionOpen, con);
            }
            return KListe;
        }
    }
}
