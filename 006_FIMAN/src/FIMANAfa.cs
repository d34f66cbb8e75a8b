using System;
using System.Runtime.Remoting.Messaging;
using System.Windows.Forms;
using System.Data.Common;
using System.Collections.Generic;
using System.Runtime.InteropServices.WindowsRuntime;
using System.Data;

namespace FIMAN
{
    public class FIMANAfa
    {
        /// <summary>
        /// This runs the UPDATE that the public Change builds. The parameter names have to match
        /// the placeholders in that SQL text.
        /// </summary>
        private bool Change(string LStr_SQL, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool LBol_Return = false;
            // The using block disposes the connection the caller passed in, so each call needs a
            // fresh connection from GetConnection and must not reuse one.
            using (con)
            {
                DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
                cmd.CommandText = LStr_SQL;
                cmd.Connection = con;

                cmd.Parameters.Add(FIMANDatenbank.Parameter("@BEZEICHNUNG", DbType.String, LSQLServer, this.BEZEICHNUNG));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@KONTO", DbType.String, LSQLServer, this.Konto_Haben_Erstellung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@AFA_KONTO", DbType.String, LSQLServer, this.AFA_KONTO));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@AB_TAG", DbType.DateTime, LSQLServer, this.Anschaffungstag));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@AB_WERT", DbType.Double, LSQLServer, this.AnschaffungsWert_EUR));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@LAUFZEIT", DbType.Double, LSQLServer, this.LAUFZEIT));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@AFA_SATZ", DbType.Double, LSQLServer, this.AFA_Satz_Prozent));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@AFA_BETRAG", DbType.Double, LSQLServer, this.AFA_Betrag_EUR));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@AFA_ART", DbType.Int32, LSQLServer, this.AFA_ART));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@HALB", DbType.Int32, LSQLServer, this.HALB));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@ZUSATZ", DbType.Int32, LSQLServer, this.ZUSATZ));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@RESTBUCHWERT", DbType.Int32, LSQLServer, this.RestbuchwertBuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@MONATSAFA", DbType.Int32, LSQLServer, this.MONATSAFA));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Adresse_Schluessel", DbType.Int32, LSQLServer, this.Adresse_Schluessel));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Waehrung", DbType.String, LSQLServer, this.Waehrung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Bemerkung", DbType.String, LSQLServer, this.Bemerkung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@DATUM_LETZTE_BUCHUNG", DbType.DateTime, LSQLServer, this.DATUM_LETZTE_BUCHUNG));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Steuerrelevanz", DbType.Boolean, LSQLServer, this.Steuerrelevanz));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@SteuerrelevanzKategorie", DbType.String, LSQLServer, this.SteuerrelevanzKategorie));
                // This line binds @NR for the WHERE clause. Every other parameter has a matching
                // SET entry in the public Change, and adding a column means adding it in both
                // places.
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@NR", DbType.Int32, LSQLServer, this.NR)); 

                bool LOpen = false;
                try
                {
                    FIMANDatenbank.GetTimeout(cmd, LMandant);
                    LOpen = FIMANDatenbank.conOpen(con);
                    cmd.ExecuteNonQuery();
                    LBol_Return = true;
                }
                catch (Exception Ex)
                {
                    LBol_Return = false;
                    FIMANLogging.WriteErrorLog("ERROR", "FIMANAfa_change", Ex);
                    // The error is logged and rethrown, so the caller never gets false back from a
                    // failed statement. False only comes back when NR is not positive.
                    throw;
                }
                finally
                {
                    FIMANDatenbank.conClose(LOpen, con);
                }
            }

            return LBol_Return;
        }

        /// <summary>
        /// Datensatz ändern 
        /// </summary>  
        public bool Change(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string LStrSQL = " Update [FiBuAFA] set ";
            LStrSQL += "BEZEICHNUNG                = @BEZEICHNUNG ,";
            LStrSQL += "KONTO                      = @KONTO ,";
            LStrSQL += "AFA_KONTO                  = @AFA_KONTO ,";
            LStrSQL += "AB_TAG                     = @AB_TAG ,";
            LStrSQL += "AB_WERT                    = @AB_WERT ,";
            LStrSQL += "LAUFZEIT                   = @LAUFZEIT ,";
            LStrSQL += "AFA_SATZ                   = @AFA_SATZ ,";
            LStrSQL += "AFA_BETRAG                 = @AFA_BETRAG ,";
            LStrSQL += "AFA_ART                    = @AFA_ART ,";
            LStrSQL += "HALB                       = @HALB ,";
            LStrSQL += "ZUSATZ                     = @ZUSATZ ,";
            LStrSQL += "RESTBUCHWERT               = @RESTBUCHWERT ,";
            LStrSQL += "MONATSAFA                  = @MONATSAFA ,";
            LStrSQL += "Adresse_Schluessel         = @Adresse_Schluessel ,";
            LStrSQL += "Waehrung                   = @Waehrung ,";
            LStrSQL += "Bemerkung                  = @Bemerkung ,";
            LStrSQL += "DATUM_LETZTE_BUCHUNG       = @DATUM_LETZTE_BUCHUNG, ";
            LStrSQL += "Steuerrelevanz             = @Steuerrelevanz, ";
            LStrSQL += "SteuerrelevanzKategorie    = @SteuerrelevanzKategorie ";
            LStrSQL += "WHERE NR                   = @NR ";

            bool LBoolReturn = false;
            // Pruefen runs before the NR check, so even a call that ends up not updating still
            // trims and defaults the properties of this object.
            Pruefen(LSQLServer);
            // An NR of zero or below means the record was never stored. In that case no statement
            // is run and false is returned without raising an error.
            if (NR > 0)
            {
                DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                LBoolReturn = Change(LStrSQL, con, LMandant, LSQLServer);
            }
            return LBoolReturn;
        }


        /// <summary>
        /// This runs the INSERT that the public Add builds. NR is not bound here, so the database
        /// has to assign the key itself.
        /// </summary>
        private bool Add(string LStr_SQL, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool LBoolReturn = false;
            using (con)
            {
                DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
                cmd.CommandText = LStr_SQL;
                cmd.Connection = con;

                cmd.Parameters.Add(FIMANDatenbank.Parameter("@BEZEICHNUNG", DbType.String, LSQLServer, this.BEZEICHNUNG));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@KONTO", DbType.String, LSQLServer, this.Konto_Haben_Erstellung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@AFA_KONTO", DbType.String, LSQLServer, this.AFA_KONTO));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@AB_TAG", DbType.DateTime, LSQLServer, this.Anschaffungstag));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@AB_WERT", DbType.Double, LSQLServer, this.AnschaffungsWert_EUR));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@LAUFZEIT", DbType.Double, LSQLServer, this.LAUFZEIT));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@AFA_SATZ", DbType.Double, LSQLServer, this.AFA_Satz_Prozent));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@AFA_BETRAG", DbType.Double, LSQLServer, this.AFA_Betrag_EUR));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@AFA_ART", DbType.Int32, LSQLServer, this.AFA_ART));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@HALB", DbType.Int32, LSQLServer, this.HALB));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@ZUSATZ", DbType.Int32, LSQLServer, this.ZUSATZ));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@RESTBUCHWERT", DbType.Int32, LSQLServer, this.RestbuchwertBuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Waehrung", DbType.String, LSQLServer, this.Waehrung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Bemerkung", DbType.String, LSQLServer, this.Bemerkung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@MONATSAFA", DbType.Int32, LSQLServer, this.MONATSAFA));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Adresse_Schluessel", DbType.Int32, LSQLServer, this.Adresse_Schluessel));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Steuerrelevanz", DbType.Boolean, LSQLServer, this.Steuerrelevanz));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@SteuerrelevanzKategorie", DbType.String, LSQLServer, this.SteuerrelevanzKategorie));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@DATUM_LETZTE_BUCHUNG", DbType.DateTime, LSQLServer, this.DATUM_LETZTE_BUCHUNG));

                bool LOpen = false;
                try
                {
                    FIMANDatenbank.GetTimeout(cmd, LMandant);
                    LOpen = FIMANDatenbank.conOpen(con);
                    cmd.ExecuteNonQuery();
                    LBoolReturn = true;
                }
                catch (Exception ex)
                {
                    LBoolReturn = false;
                    FIMANLogging.WriteErrorLog("ERROR", "FIMANAfa_add", ex);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.conClose(LOpen, con);
                }
            }

            return LBoolReturn;
        }
        public bool Add(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            // The column list and the Values list must keep the same order. Parameters are matched
            // by name, so the order of the Parameters.Add calls in the private Add does not
            // matter.
            string LStrSQL = "INSERT INTO [FiBuAFA] (";
            LStrSQL += "BEZEICHNUNG ,";
            LStrSQL += "KONTO ,";
            LStrSQL += "AFA_KONTO ,";
            LStrSQL += "AB_TAG ,";
            LStrSQL += "AB_WERT ,";
            LStrSQL += "LAUFZEIT ,";
            LStrSQL += "AFA_SATZ ,";
            LStrSQL += "AFA_BETRAG ,";
            LStrSQL += "AFA_ART ,";
            LStrSQL += "HALB ,";
            LStrSQL += "ZUSATZ ,";
            LStrSQL += "RESTBUCHWERT ,";
            LStrSQL += "Waehrung ,";
            LStrSQL += "Bemerkung ,";
            LStrSQL += "MONATSAFA ,";
            LStrSQL += "Adresse_Schluessel ,";
            LStrSQL += "DATUM_LETZTE_BUCHUNG ,";
            LStrSQL += "Steuerrelevanz,";
            LStrSQL += "SteuerrelevanzKategorie)";
            LStrSQL += "Values (@BEZEICHNUNG";
            LStrSQL += ",@KONTO";
            LStrSQL += ",@AFA_KONTO";
            LStrSQL += ",@AB_TAG";
            LStrSQL += ",@AB_WERT";
            LStrSQL += ",@LAUFZEIT";
            LStrSQL += ",@AFA_SATZ";
            LStrSQL += ",@AFA_BETRAG";
            LStrSQL += ",@AFA_ART";
            LStrSQL += ",@HALB";
            LStrSQL += ",@ZUSATZ";
            LStrSQL += ",@RESTBUCHWERT";
            LStrSQL += ",@Waehrung";
            LStrSQL += ",@Bemerkung";
            LStrSQL += ",@MONATSAFA";
            LStrSQL += ",@Adresse_Schluessel";
            LStrSQL += ",@DATUM_LETZTE_BUCHUNG";
            LStrSQL += ",@Steuerrelevanz";
            LStrSQL += ",@SteuerrelevanzKategorie)";

            Pruefen(LSQLServer);
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            // After an insert, NR on this object keeps whatever value it had before. The new key
            // is not read back, so calling Change or Delete straight after Add needs the record to
            // be read again.
            return Add(LStrSQL, con, LMandant, LSQLServer);
        }


        /// <summary>
        /// Anlage einlesen
        /// </summary>
        /// <param name="SuchID">Nummer der Anlage</param>
        public bool Read(int SuchID, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool LBol_Return = false;
            string LStrSQL = "";

            // NR is expected to be unique. If several rows matched, the loop in Auslesen would
            // leave this object holding the last row in BEZEICHNUNG order.
            LStrSQL = @"Select * from [FiBuAFA] WHERE NR=@nr order by BEZEICHNUNG ASC";

            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            cmd.Connection = con;

            bool LOpen = false;
            try
            {
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                cmd.CommandText = LStrSQL;
                // The SQL uses @nr and the parameter is named @Nr. The two only match if the
                // provider compares parameter names without regard to case.
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Nr", DbType.Int32, LSQLServer, SuchID));
                LOpen = FIMANDatenbank.conOpen(con);
                // This returns true only if at least one row was read. When no row exists, false
                // comes back and the properties keep their previous values.
                LBol_Return = Auslesen(cmd);
            }
            catch (Exception ex)
            {
                LBol_Return = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAfa_read", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(LOpen, con);
            }
            return LBol_Return;
        }

        /// <summary>
        /// The connection is closed through conClose but, unlike in Add and Change, it is not
        /// wrapped in a using block.
        /// </summary>
        private static List<FIMANAfa> Liste(string LStrSQL, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            List<FIMANAfa> LDataTable = new List<FIMANAfa>();


            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.Connection = con;

            bool LOpen = false;
            try
            {
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                cmd.CommandText = LStrSQL;
                LOpen = FIMANDatenbank.conOpen(con);
                LDataTable = Auslesen(cmd, LMandant);
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAfa_Liste", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(LOpen, con);
            }
            return LDataTable;
        }
        /// <summary>
        /// This returns all assets sorted by BEZEICHNUNG. An empty table gives an empty list, not
        /// null.
        /// </summary>
        public static List<FIMANAfa> Liste(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            //Datensätze lesen -Anlagevermögen                     
            string LStrSQL = "Select * from [FiBuAFA] order by BEZEICHNUNG ASC";
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            return Liste(LStrSQL, con, LMandant, LSQLServer);
        }

        private static List<FIMANAfa> Auslesen(DbCommand cmd, FIMANMandant LMandant)
        {
            List<FIMANAfa> LFIMANDatenbankListe = new List<FIMANAfa>();
            try
            {
                DbDataReader LMyDataReader = cmd.ExecuteReader();
                while (LMyDataReader.Read())
                {
                    FIMANAfa FiBuAnlage = new FIMANAfa();
                    FiBuAnlage.NR = FIMANDatenbank.IntMyDataReader(LMyDataReader, "NR");
                    FiBuAnlage.BEZEICHNUNG = FIMANDatenbank.StringMyDataReader(LMyDataReader, "BEZEICHNUNG");
                    FiBuAnlage.Konto_Haben_Erstellung = FIMANDatenbank.StringMyDataReader(LMyDataReader, "KONTO");
                    FiBuAnlage.AFA_KONTO = FIMANDatenbank.StringMyDataReader(LMyDataReader, "AFA_KONTO");
                    FiBuAnlage.Anschaffungstag = FIMANDatenbank.DatetimeMyDataReader(LMyDataReader, "AB_TAG");
                    FiBuAnlage.Waehrung = FIMANDatenbank.StringMyDataReader(LMyDataReader, "Waehrung");
                    FiBuAnlage.Bemerkung = FIMANDatenbank.StringMyDataReader(LMyDataReader, "Bemerkung");
                    // AB_WERT is divided by the currency factor of this row's Waehrung, so
                    // Waehrung must be read before this line. Add and Change write
                    // AnschaffungsWert_EUR back without multiplying, so a stored value only
                    // survives a read and write round trip unchanged when the factor is 1.
                    FiBuAnlage.AnschaffungsWert_EUR = FIMANDatenbank.DoubleMyDataReader(LMyDataReader, "AB_WERT") / Helper.WaehrungsFaktor(FiBuAnlage.Waehrung);
                    FiBuAnlage.LAUFZEIT = FIMANDatenbank.DoubleMyDataReader(LMyDataReader, "LAUFZEIT");
                    FiBuAnlage.AFA_Satz_Prozent = FIMANDatenbank.DoubleMyDataReader(LMyDataReader, "AFA_SATZ");
                    // AFA_BETRAG gets the same division by the currency factor as AB_WERT, so both
                    // amounts in memory are on the same scale. LAUFZEIT and AFA_SATZ are not
                    // scaled.
                    FiBuAnlage.AFA_Betrag_EUR = FIMANDatenbank.DoubleMyDataReader(LMyDataReader, "AFA_BETRAG") / Helper.WaehrungsFaktor(FiBuAnlage.Waehrung);
                    FiBuAnlage.AFA_ART = FIMANDatenbank.IntMyDataReader(LMyDataReader, "AFA_ART");
                    FiBuAnlage.HALB = FIMANDatenbank.IntMyDataReader(LMyDataReader, "HALB");
                    FiBuAnlage.ZUSATZ = FIMANDatenbank.IntMyDataReader(LMyDataReader, "ZUSATZ");
                    // RESTBUCHWERT is written as Int32 from a bool but read back as a double, and
                    // any nonzero value becomes true. Writing and reading must stay in step if the
                    // column type changes.
                    FiBuAnlage.RestbuchwertBuchung = Convert.ToBoolean(FIMANDatenbank.DoubleMyDataReader(LMyDataReader, "RESTBUCHWERT"));
                    FiBuAnlage.MONATSAFA = FIMANDatenbank.IntMyDataReader(LMyDataReader, "MONATSAFA");
                    FiBuAnlage.Adresse_Schluessel = FIMANDatenbank.IntMyDataReader(LMyDataReader, "Adresse_Schluessel");
                    FiBuAnlage.DATUM_LETZTE_BUCHUNG = FIMANDatenbank.DatetimeMyDataReader(LMyDataReader, "DATUM_LETZTE_BUCHUNG");
                    // Steuerrelevanz is written as Boolean and read through the int reader.
                    // Nonzero means true, zero or a null mapped to zero by the reader means false.
                    FiBuAnlage.Steuerrelevanz = Convert.ToBoolean(FIMANDatenbank.IntMyDataReader(LMyDataReader, "Steuerrelevanz"));
                    FiBuAnlage.SteuerrelevanzKategorie = FIMANDatenbank.StringMyDataReader(LMyDataReader, "SteuerrelevanzKategorie");

                    // Rows whose NR does not come back positive are dropped, so the list holds
                    // only records that Change and Delete can address.
                    if (FiBuAnlage.NR > 0)
                    {
                        LFIMANDatenbankListe.Add(FiBuAnlage);
                    }
                }
                LMyDataReader.Close();
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAfa_auslesen", ex);
                throw;
            }
            return LFIMANDatenbankListe;
        }

        /// <summary>
        /// Datensatz löschen  
        /// </summary>
        public bool Delete(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool LBoolReturn = false;
            DbCommand cmdDbCommand = FIMANDatenbank.Command(LSQLServer);
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);

            cmdDbCommand.Connection = con;

            // The parameter is named @NR and the SQL below uses @Nr. This relies on the same
            // case-insensitive name matching as Read.
            cmdDbCommand.Parameters.Add(FIMANDatenbank.Parameter("@NR", DbType.Int32, LSQLServer, this.NR));

            DbTransaction conTransaction = null;
            bool b_Open = false;

            try
            {
                FIMANDatenbank.GetTimeout(cmdDbCommand, LMandant);
                b_Open = FIMANDatenbank.conOpen(con);
                // The transaction is opened after conOpen, because BeginTransaction needs an open
                // connection.
                conTransaction = con.BeginTransaction();

                cmdDbCommand.Transaction = conTransaction;
                cmdDbCommand.CommandText = "Delete from [FiBuAFA] WHERE NR= @Nr";
                cmdDbCommand.ExecuteNonQuery();

                conTransaction.Commit();
                // The connection is closed in the finally block, both on success and after a
                // rollback.
                LBoolReturn = true;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAfa_delete", ex);
                // conTransaction stays null if opening the connection or starting the transaction
                // fails, so the rollback is only attempted once a transaction exists.
                if (conTransaction != null)
                    conTransaction.Rollback();
                LBoolReturn = false;
                throw;
            }
            finally
            {
                if (conTransaction != null)
                    conTransaction.Dispose();
                cmdDbCommand.Dispose();
                FIMANDatenbank.conClose(b_Open, con);
            }
            return LBoolReturn;
        }

        /// <summary>
        /// This fills this object from the reader instead of building new objects. Every field is
        /// overwritten by each row read.
        /// </summary>
        private bool Auslesen(DbCommand cmd)
        {
            bool LBol_Return = false;
            try
            {
                DbDataReader LMyDataReader = cmd.ExecuteReader();
                while (LMyDataReader.Read())
                {
                    NR = FIMANDatenbank.IntMyDataReader(LMyDataReader, "NR");
                    BEZEICHNUNG = FIMANDatenbank.StringMyDataReader(LMyDataReader, "BEZEICHNUNG");
                    Konto_Haben_Erstellung = FIMANDatenbank.StringMyDataReader(LMyDataReader, "KONTO");
                    AFA_KONTO = FIMANDatenbank.StringMyDataReader(LMyDataReader, "AFA_KONTO");
                    Anschaffungstag = FIMANDatenbank.DatetimeMyDataReader(LMyDataReader, "AB_TAG");
                    Waehrung = FIMANDatenbank.StringMyDataReader(LMyDataReader, "Waehrung");
                    Bemerkung = FIMANDatenbank.StringMyDataReader(LMyDataReader, "Bemerkung");
                    AnschaffungsWert_EUR = FIMANDatenbank.DoubleMyDataReader(LMyDataReader, "AB_WERT") / Helper.WaehrungsFaktor(Waehrung);
                    LAUFZEIT = FIMANDatenbank.DoubleMyDataReader(LMyDataReader, "LAUFZEIT");
                    AFA_Satz_Prozent = FIMANDatenbank.DoubleMyDataReader(LMyDataReader, "AFA_SATZ");
                    AFA_Betrag_EUR = FIMANDatenbank.DoubleMyDataReader(LMyDataReader, "AFA_BETRAG") / Helper.WaehrungsFaktor(Waehrung);
                    AFA_ART = FIMANDatenbank.IntMyDataReader(LMyDataReader, "AFA_ART");
                    HALB = FIMANDatenbank.IntMyDataReader(LMyDataReader, "HALB");
                    ZUSATZ = FIMANDatenbank.IntMyDataReader(LMyDataReader, "ZUSATZ");
                    RestbuchwertBuchung = Convert.ToBoolean(FIMANDatenbank.DoubleMyDataReader(LMyDataReader, "RESTBUCHWERT"));
                    MONATSAFA = FIMANDatenbank.IntMyDataReader(LMyDataReader, "MONATSAFA");
                    Adresse_Schluessel = FIMANDatenbank.IntMyDataReader(LMyDataReader, "Adresse_Schluessel");
                    DATUM_LETZTE_BUCHUNG = FIMANDatenbank.DatetimeMyDataReader(LMyDataReader, "DATUM_LETZTE_BUCHUNG");
                    Steuerrelevanz = Convert.ToBoolean(FIMANDatenbank.IntMyDataReader(LMyDataReader, "Steuerrelevanz"));
                    SteuerrelevanzKategorie = FIMANDatenbank.StringMyDataReader(LMyDataReader, "SteuerrelevanzKategorie");
                    LBol_Return = true;
                }
            }
            catch (Exception Ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAfa_auslesen", Ex);
                LBol_Return = false;
                throw;
            }
            return LBol_Return;
        }

        /// <summary>
        /// This normalises the properties in place before each write: it trims text to the column
        /// lengths, replaces unset dates with now, and checks the currency code through Helper.
        /// </summary>
        private void Pruefen(SQLDatenbank LSQLServer)
        {
            try
            {
                // The length limits here have to match the column sizes of FiBuAFA. Presumably
                // LaengenPrüfung cuts the text to fit, so an insert or update is not rejected for
                // being too long.
                BEZEICHNUNG = FIMANDatenbank.LaengenPrüfung(BEZEICHNUNG, 40);
                Konto_Haben_Erstellung = FIMANDatenbank.LaengenPrüfung(Konto_Haben_Erstellung, 15);
                AFA_KONTO = FIMANDatenbank.LaengenPrüfung(AFA_KONTO, 15);

                // Serial day 1000 of the OLE automation calendar is a date in 1902. It serves as
                // the floor below which a date counts as unset, which also covers
                // DateTime.MinValue on a new object. Such a date is replaced by the current time
                // before saving.
                DateTime date = DateTime.FromOADate(1000);
                if (Anschaffungstag < date)
                    Anschaffungstag = DateTime.Now;

                if (DATUM_LETZTE_BUCHUNG < date)
                    DATUM_LETZTE_BUCHUNG = DateTime.Now;

                // The currency code is checked here before saving, because Auslesen later divides
                // the amounts by the factor for this code.
                Waehrung = Helper.LaengePruefungWaehrung(Waehrung);
                Bemerkung = FIMANDatenbank.LaengenPrüfung(Bemerkung, 3000);
                SteuerrelevanzKategorie = FIMANDatenbank.LaengenPrüfung(SteuerrelevanzKategorie, 250);                
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAfa_Stamm_pruefen", ex);
                throw;
            }
        }

        public int NR { get; set; }
        public string BEZEICHNUNG { get; set; }
        public string Konto_Haben_Erstellung { get; set; }
        public string AFA_KONTO { get; set; }
        public DateTime Anschaffungstag { get; set; }
        public double AnschaffungsWert_EUR { get; set; }
        public double LAUFZEIT { get; set; }
        public double AFA_Satz_Prozent { get; set; }
        public double AFA_Betrag_EUR { get; set; }
        public int AFA_ART { get; set; }
        public int HALB { get; set; }
        public int ZUSATZ { get; set; }
        public bool RestbuchwertBuchung { get; set; }
        public int MONATSAFA { get; set; }
        public DateTime DATUM_LETZTE_BUCHUNG { get; set; }
        public string Waehrung { get; set; }
        public string Bemerkung { get; set; }
        public int Adresse_Schluessel { get; set; }
        public bool Steuerrelevanz { get; set; }
        public string SteuerrelevanzKategorie { get; set; }
        /// <summary>
        /// These are static fields and are shared by every FIMANAfa instance, not stored with the
        /// record.
        /// </summary>
        public static double AFA_Grenze;
        public static string AFA_Info;

    }

}
