using System;
using System.Collections.Generic;
using System.Data.Common;
using System.Data.SqlServerCe;


namespace FIMAN
{
    /// <summary>
    /// Überweisung
    /// </summary>
    public class FIMANÜberweisungen
    {
        /// <summary>
        ///NR
        /// </summary>
        public Int32 NR { get; set; }
        /// <summary>
        ///EMPF_NAME
        /// </summary>
        public string EMPF_NAME { get; set; }
        /// <summary>
        ///EMPF_KONTO
        /// </summary>
        public string EMPF_KONTO { get; set; }
        /// <summary>
        ///EMPF_BLZ
        /// </summary>
        public string EMPF_BLZ { get; set; }
        /// <summary>
        ///EMPF_BANK
        /// </summary>
        public string EMPF_BANK { get; set; }
        /// <summary>
        ///AUFTR_BANK
        /// </summary>
        public string AUFTR_BANK { get; set; }
        /// <summary>
        ///AUFTR_BLZ
        /// </summary>
        public string AUFTR_BLZ { get; set; }
        /// <summary>
        ///AUFTR_IBAN
        /// </summary>
        public string AUFTR_IBAN { get; set; }
        /// <summary>
        ///AUFTR_BIC
        /// </summary>
        public string AUFTR_BIC { get; set; }
        /// <summary>
        ///DATUM
        /// </summary>
        public Double DATUM { get; set; }
        /// <summary>
        ///BETRAG
        /// </summary>
        public Double BETRAG { get; set; }
        /// <summary>
        ///VERW1
        /// </summary>
        public string VERW1 { get; set; }
        /// <summary>
        ///VERW2
        /// </summary>
        public string VERW2 { get; set; }
        /// <summary>
        ///VERW3
        /// </summary>
        public string VERW3 { get; set; }
        /// <summary>
        ///VERW4
        /// </summary>
        public string VERW4 { get; set; }
        /// <summary>
        ///AUFTR_NAME
        /// </summary>
        public string AUFTR_NAME { get; set; }
        /// <summary>
        ///AUFTR_KONTO
        /// </summary>
        public string AUFTR_KONTO { get; set; }
        /// <summary>
        ///BELEG
        /// </summary>
        public string BELEG { get; set; }
        /// <summary>
        ///Soll Konto Überweisung
        /// </summary>
        public string Konto_Soll_Erstellung { get; set; }
        /// <summary>
        ///Haben Konto Überweisung
        /// </summary>
        public string Konto_Haben_Erstellung { get; set; }
        /// <summary>
        ///Soll Konto Ausgleich
        /// </summary>
        public string Konto_Soll_Ausgleich { get; set; }
        /// <summary>
        ///Haben Konto Ausgleich
        /// </summary>
        public string Konto_Haben_Ausgleich { get; set; }
        /// <summary>
        ///AUSFUHREN_BUCHEN
        /// </summary>
        public Boolean AUSFUHREN_BUCHEN { get; set; }
        /// <summary>
        ///AUSFUHREN_DTA
        /// </summary>
        public Boolean AUSFUHREN_DTA { get; set; }
        /// <summary>
        ///angelegt
        /// </summary>
        public Double angelegt { get; set; }
        /// <summary>
        ///reserve1
        /// </summary>
        public string reserve1 { get; set; }
        /// <summary>
        ///reserve2
        /// </summary>
        public string reserve2 { get; set; }

        /// <summary>
        ///Bemerkung
        /// </summary>
        public string BEMERKUNG { get; set; }

        /// <summary>
        ///IBAN Empfänger
        /// </summary>
        public string EMPF_IBAN { get; set; }
        /// <summary>
        ///BIC Empfänger
        /// </summary>
        public string EMPF_BIC { get; set; }
        /// <summary>
        ///Zielland
        /// </summary>
        public string ZIELLAND { get; set; }
        /// <summary>
        ///AUSFUHREN_SEPA
        /// </summary>
        public Boolean AUSFUHREN_SEPA { get; set; }
        /// <summary>
        /// Fremdwährung einlesen
        /// </summary>
        public string WAEHRUNG { get; set; }

        /// <summary>
        ///Adresse_Schluessel
        /// </summary>
        public Int32 Adresse_Schluessel { get; set; }


        /// <summary>
        /// Steuerrelevanz
        /// </summary>
        public Boolean Steuerrelevanz { get; set; }

        /// <summary>
        /// Steuerrelevanz Kategorie
        /// </summary>
        public string SteuerrelevanzKategorie { get; set; }

        /// <summary>
        /// Read Überweisungsdaten in Objekt
        /// </summary>
        /// <param name="LInt_Nr"></param>
        /// <param name="LSQLServer"></param>
        /// <param name="LMandant"></param>
        /// <returns></returns>
        public Boolean Read(Int32 LInt_Nr, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            // Looks up a single order by its key. The result is true only when a row was found. If
            // no row matches, the object's properties stay as they were.
            var LStr_SQL = "select * from ÜBERWEISUNGEN where NR = @NR";
            var con = FIMANDatenbank.GetConnection(LSQLServer);
            List<DbParameter> ParameterListe = new List<DbParameter>();
            ParameterListe.Add(FIMANDatenbank.Parameter("@NR", System.Data.DbType.Int32, LSQLServer, LInt_Nr));
            return this.Read(LStr_SQL, con, ParameterListe, LMandant, LSQLServer);
        }

        /// <summary>
        /// Read Überweisungsdaten
        /// </summary>
        /// <param name="LStrSQL"></param>
        /// <param name="con"></param>
        /// <param name="ParameterListe"></param>
        /// <param name="LMandant"></param>
        /// <param name="LSQLServer"></param>
        /// <returns></returns>
        private Boolean Read(string LStrSQL, DbConnection con, List<DbParameter> ParameterListe, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            //lokale Variabeln
            Boolean LBoo_Erfolg = false;

            //Commanddefinition
            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.Connection = con;

            Boolean LBoo_Verbindung = false;
            try
            {
                // The timeout is set before the command runs, so a slow statement is cut off by
                // the Mandant's limit.
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                cmd.CommandText = LStrSQL;
                // Each parameter is added as a new copy made from the caller's list, so the
                // command never shares parameter objects with that list.
                foreach (DbParameter MyParameter in ParameterListe)
                {
                    cmd.Parameters.Add(FIMANDatenbank.Parameter(MyParameter.ParameterName, MyParameter.DbType, LSQLServer, MyParameter.Value));
                }

                //Connectiontest
                LBoo_Verbindung = FIMANDatenbank.conOpen(con);

                //Datenholen
                DbDataReader myDataReader;
                myDataReader = cmd.ExecuteReader();
                // If several rows match, each one overwrites the properties and the last row wins.
                // With no rows, the success flag stays false.
                while (myDataReader.Read() == true)
                {
                    LBoo_Erfolg = Auslesen(myDataReader);
                }
            }
            catch (Exception ex)
            {
                // Errors are logged and then rethrown, so callers see false only for "no row",
                // never for a failure.
                LBoo_Erfolg = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANÜberweisungen_read", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(LBoo_Verbindung, con);
            }
            return LBoo_Erfolg;
        }

        /// <summary>
        /// Auslesen Überweisungsdaten
        /// </summary>
        /// <param name="myDataReader"></param>
        /// <returns></returns>
        private Boolean Auslesen(DbDataReader myDataReader)
        {
            // Copies one reader row into this object. It returns true or throws; it never returns
            // false.
            Boolean LBoo_Erfolg = false;
            try
            {

                // Überweisungsdaten Globale Variablen
                this.NR = (Int32)FIMANDatenbank.IntMyDataReader(myDataReader, "NR");
                // WAEHRUNG must be read before BETRAG, because the amount conversion on the next
                // lines depends on the currency.
                this.WAEHRUNG = FIMANDatenbank.StringMyDataReader(myDataReader, "WAEHRUNG");
                this.EMPF_NAME = FIMANDatenbank.StringMyDataReader(myDataReader, "EMPF_NAME");
                this.EMPF_KONTO = FIMANDatenbank.StringMyDataReader(myDataReader, "EMPF_KONTO");
                this.EMPF_BLZ = FIMANDatenbank.StringMyDataReader(myDataReader, "EMPF_BLZ");
                this.EMPF_BANK = FIMANDatenbank.StringMyDataReader(myDataReader, "EMPF_BANK");
                this.AUFTR_BANK = FIMANDatenbank.StringMyDataReader(myDataReader, "AUFTR_BANK");
                this.AUFTR_BLZ = FIMANDatenbank.StringMyDataReader(myDataReader, "AUFTR_BLZ");
                this.AUFTR_IBAN = FIMANDatenbank.StringMyDataReader(myDataReader, "AUFTR_IBAN");
                this.AUFTR_BIC = FIMANDatenbank.StringMyDataReader(myDataReader, "AUFTR_BIC");
                this.DATUM = FIMANDatenbank.DoubleMyDataReader(myDataReader, "DATUM");
                // The stored amount is divided by the currency factor. For example, if the factor
                // were 100, a stored 1250 would read back as 12.5.
                this.BETRAG = FIMANDatenbank.DoubleMyDataReader(myDataReader, "BETRAG") / Helper.WaehrungsFaktor(WAEHRUNG);
                this.VERW1 = FIMANDatenbank.StringMyDataReader(myDataReader, "VERW1");
                this.VERW2 = FIMANDatenbank.StringMyDataReader(myDataReader, "VERW2");
                this.VERW3 = FIMANDatenbank.StringMyDataReader(myDataReader, "VERW3");
                this.VERW4 = FIMANDatenbank.StringMyDataReader(myDataReader, "VERW4");
                // Some properties map to differently named columns: AUFTR_NAME comes from AG,
                // AUFTR_KONTO from KONTO, the SEPA flag from auslandsueberweisung, and the
                // recipient IBAN and BIC come from IBAN and BIC.
                this.AUFTR_NAME = FIMANDatenbank.StringMyDataReader(myDataReader, "AG");
                this.AUFTR_KONTO = FIMANDatenbank.StringMyDataReader(myDataReader, "KONTO");
                this.BELEG = FIMANDatenbank.StringMyDataReader(myDataReader, "BELEG");
                // The flags are stored as integers and turned into bools here: 0 gives false and
                // any other value gives true.
                this.AUSFUHREN_BUCHEN = Convert.ToBoolean(FIMANDatenbank.IntMyDataReader(myDataReader, "BUCHEN"));
                this.AUSFUHREN_DTA = Convert.ToBoolean(FIMANDatenbank.IntMyDataReader(myDataReader, "DTA"));
                this.angelegt = FIMANDatenbank.DoubleMyDataReader(myDataReader, "angelegt");
                this.reserve1 = FIMANDatenbank.StringMyDataReader(myDataReader, "reserve1");
                this.reserve2 = FIMANDatenbank.StringMyDataReader(myDataReader, "reserve2");
                this.BEMERKUNG = FIMANDatenbank.StringMyDataReader(myDataReader, "bemerkung");
                this.Konto_Soll_Erstellung = FIMANDatenbank.StringMyDataReader(myDataReader, "soll");
                this.Konto_Haben_Erstellung = FIMANDatenbank.StringMyDataReader(myDataReader, "haben");
                this.Konto_Soll_Ausgleich = FIMANDatenbank.StringMyDataReader(myDataReader, "Konto_Soll_Ausgleich");
                this.Konto_Haben_Ausgleich = FIMANDatenbank.StringMyDataReader(myDataReader, "Konto_Haben_Ausgleich");
                this.AUSFUHREN_SEPA = Convert.ToBoolean(FIMANDatenbank.IntMyDataReader(myDataReader, "auslandsueberweisung"));
                this.EMPF_IBAN = FIMANDatenbank.StringMyDataReader(myDataReader, "IBAN");
                this.EMPF_BIC = FIMANDatenbank.StringMyDataReader(myDataReader, "BIC");
                this.ZIELLAND = FIMANDatenbank.StringMyDataReader(myDataReader, "Zielland");

                this.Steuerrelevanz = Convert.ToBoolean(FIMANDatenbank.IntMyDataReader(myDataReader, "Steuerrelevanz"));
                this.SteuerrelevanzKategorie = FIMANDatenbank.StringMyDataReader(myDataReader, "SteuerrelevanzKategorie");

                LBoo_Erfolg = true;

            }
            catch (Exception ex)
            {
                LBoo_Erfolg = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANÜberweisungen_auslesen", ex);
                throw;
            }

            return LBoo_Erfolg;
        }

        /// <summary>
        /// Delete Überweisungsdaten
        /// </summary>
        /// <returns></returns>
        public static Boolean Delete(Int32 LInt_Nr, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            //lokale Variabeln
            Boolean LBoo_Erfolg = false;
            try
            {

                // The key is an Int32 put into the text as digits. The result is whatever
                // Datenbank_Befehl reports.
                var sqlLoeschen = "Delete From [ÜBERWEISUNGEN] WHERE NR = " + LInt_Nr.ToString() + "";
                LBoo_Erfolg = FIMANDatenbank.Datenbank_Befehl(sqlLoeschen, LSQLServer, LMandant);

            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANÜberweisungen_delete", ex);
                throw;
            }
            return LBoo_Erfolg;
        }

        /// <summary>
        /// Change Überweisungsdaten
        /// </summary>
        /// <returns></returns>
        public Boolean Change(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            // lokale Variabeln
            var LStr_SQL = "Update ÜBERWEISUNGEN set EMPF_NAME = @EMPF_NAME, ";
            LStr_SQL += "EMPF_KONTO = @EMPF_KONTO, ";
            LStr_SQL += "EMPF_BLZ = @EMPF_BLZ, ";
            LStr_SQL += "EMPF_BANK = @EMPF_BANK, ";
            LStr_SQL += "AUFTR_BANK = @AUFTR_BANK, ";
            LStr_SQL += "AUFTR_BLZ = @AUFTR_BLZ, ";
            LStr_SQL += "AUFTR_IBAN = @AUFTR_IBAN, ";
            LStr_SQL += "AUFTR_BIC = @AUFTR_BIC, ";
            LStr_SQL += "DATUM = @DATUM, ";
            LStr_SQL += "BETRAG = @BETRAG, ";
            LStr_SQL += "VERW1 = @VERW1, ";
            LStr_SQL += "VERW2 = @VERW2, ";
            LStr_SQL += "VERW3 = @VERW3, ";
            LStr_SQL += "VERW4 = @VERW4, ";
            LStr_SQL += "AG = @AG, ";
            LStr_SQL += "KONTO = @KONTO, ";
            LStr_SQL += "BELEG = @BELEG, ";
            LStr_SQL += "SOLL = @Konto_Soll_Erstellung, ";
            LStr_SQL += "HABEN = @Konto_Haben_Erstellung, ";
            LStr_SQL += "Konto_Soll_Ausgleich= @Konto_Soll_Ausgleich, ";
            LStr_SQL += "Konto_Haben_Ausgleich = @Konto_Haben_Ausgleich, ";
            LStr_SQL += "BUCHEN = @BUCHEN, ";
            LStr_SQL += "DTA = @DTA, ";
            LStr_SQL += "auslandsueberweisung = @auslandsueberweisung, ";
            LStr_SQL += "angelegt = @angelegt, ";
            LStr_SQL += "reserve1 = @reserve1, ";
            LStr_SQL += "reserve2 = @reserve2, ";
            LStr_SQL += "WAEHRUNG = @WAEHRUNG, ";
            LStr_SQL += "bemerkung = @bemerkung, ";
            LStr_SQL += "iban = @iban, ";
            LStr_SQL += "bic = @bic, ";
            LStr_SQL += "zielland = @zielland, ";
            LStr_SQL += "Steuerrelevanz = @Steuerrelevanz, ";
            LStr_SQL += "SteuerrelevanzKategorie = @SteuerrelevanzKategorie ";
            LStr_SQL += "WHERE NR = @NR";

            //Zeichenkontrolle
            this.Pruefen(LSQLServer);

            var myConnection = FIMANDatenbank.GetConnection(LSQLServer);
            return this.Change(LStr_SQL, myConnection, LMandant, LSQLServer);
        }

        /// <summary>
        /// PRÜFEN
        /// </summary>
        /// <param name="LSQLServer"></param>
        private void Pruefen(SQLDatenbank LSQLServer)
        {
            // Each field is limited to its column width. For example, a 30-character EMPF_NAME is
            // cut to the 27 allowed.
            EMPF_NAME = Help.LaengePruefung(EMPF_NAME, 27);
            EMPF_KONTO = Help.LaengePruefung(EMPF_KONTO, 10);
            EMPF_BLZ = Help.LaengePruefung(EMPF_BLZ, 8);
            EMPF_BANK = Help.LaengePruefung(EMPF_BANK, 27);
            AUFTR_BANK = Help.LaengePruefung(AUFTR_BANK, 27);
            AUFTR_BLZ = Help.LaengePruefung(AUFTR_BLZ, 8);
            AUFTR_IBAN = Help.LaengePruefung(AUFTR_IBAN, 34);
            AUFTR_BIC = Help.LaengePruefung(AUFTR_BIC, 11);
            VERW1 = Help.LaengePruefung(VERW1, 27);
            VERW2 = Help.LaengePruefung(VERW2, 27);
            VERW3 = Help.LaengePruefung(VERW3, 27);
            VERW4 = Help.LaengePruefung(VERW4, 27);
            AUFTR_NAME = Help.LaengePruefung(AUFTR_NAME, 27);
            AUFTR_KONTO = Help.LaengePruefung(AUFTR_KONTO, 10);
            BELEG = Help.LaengePruefung(BELEG, 9);
            Konto_Soll_Erstellung = Help.LaengePruefung(Konto_Soll_Erstellung, 15);
            Konto_Haben_Erstellung = Help.LaengePruefung(Konto_Haben_Erstellung, 15);
            Konto_Soll_Ausgleich = Help.LaengePruefung(Konto_Soll_Ausgleich, 15);
            Konto_Haben_Ausgleich = Help.LaengePruefung(Konto_Haben_Ausgleich, 15);
            reserve1 = Help.LaengePruefung(reserve1, 40);
            reserve2 = Help.LaengePruefung(reserve2, 40);
            // The Bemerkung limit is not fixed. It is taken from the connected server's message
            // field length.
            this.BEMERKUNG = Help.LaengePruefung(this.BEMERKUNG, Konstante.MaxLaenge_Nachrichtenfeld(LSQLServer));
            this.EMPF_IBAN = Help.LaengePruefung(this.EMPF_IBAN, 34);
            this.EMPF_BIC = Help.LaengePruefung(this.EMPF_BIC, 11);
            this.ZIELLAND = Help.LaengePruefung(this.ZIELLAND, 20);
            // The tax category goes through FIMANDatenbank's length check with a limit of 250, not
            // through Help like the other fields.
            SteuerrelevanzKategorie = FIMANDatenbank.LaengenPrüfung(SteuerrelevanzKategorie, 250);
        }

        /// <summary>
        /// Update Überweisungsdaten
        /// </summary>
        /// <returns></returns>
        private Boolean Change(string LStr_SQL, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            //lokale Variabeln
            Boolean LBoo_Erfolg = false;

            // The using block disposes the connection on exit. This happens after conClose has run
            // in the finally block below.
            using (con)
            {
                //Commanddefinition
                DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
                cmd.CommandText = LStr_SQL;
                cmd.Connection = con;
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@EMPF_NAME", System.Data.DbType.String, LSQLServer, this.EMPF_NAME));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@EMPF_KONTO", System.Data.DbType.String, LSQLServer, this.EMPF_KONTO));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@EMPF_BLZ", System.Data.DbType.String, LSQLServer, this.EMPF_BLZ));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@EMPF_BANK", System.Data.DbType.String, LSQLServer, this.EMPF_BANK));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@AUFTR_BANK", System.Data.DbType.String, LSQLServer, this.AUFTR_BANK));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@AUFTR_BLZ", System.Data.DbType.String, LSQLServer, this.AUFTR_BLZ));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@AUFTR_IBAN", System.Data.DbType.String, LSQLServer, this.AUFTR_IBAN));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@AUFTR_BIC", System.Data.DbType.String, LSQLServer, this.AUFTR_BIC));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@DATUM", System.Data.DbType.Double, LSQLServer, this.DATUM));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@BETRAG", System.Data.DbType.Double, LSQLServer, this.BETRAG * Helper.WaehrungsFaktor(WAEHRUNG)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@VERW1", System.Data.DbType.String, LSQLServer, this.VERW1));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@VERW2", System.Data.DbType.String, LSQLServer, this.VERW2));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@VERW3", System.Data.DbType.String, LSQLServer, this.VERW3));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@VERW4", System.Data.DbType.String, LSQLServer, this.VERW4));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@AG", System.Data.DbType.String, LSQLServer, this.AUFTR_NAME));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@KONTO", System.Data.DbType.String, LSQLServer, this.AUFTR_KONTO));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@BELEG", System.Data.DbType.String, LSQLServer, this.BELEG));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Konto_Soll_Erstellung", System.Data.DbType.String, LSQLServer, this.Konto_Soll_Erstellung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Konto_Haben_Erstellung", System.Data.DbType.String, LSQLServer, this.Konto_Haben_Erstellung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Konto_Soll_Ausgleich", System.Data.DbType.String, LSQLServer, this.Konto_Soll_Ausgleich));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Konto_Haben_Ausgleich", System.Data.DbType.String, LSQLServer, this.Konto_Haben_Ausgleich));
                // The bool flags are stored as integers through Help.CInt, matching the integer
                // columns that Auslesen reads back.
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@BUCHEN", System.Data.DbType.Int32, LSQLServer, Help.CInt(AUSFUHREN_BUCHEN)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@DTA", System.Data.DbType.Int32, LSQLServer, Help.CInt(AUSFUHREN_DTA)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@auslandsueberweisung", System.Data.DbType.Int32, LSQLServer, Help.CInt(AUSFUHREN_SEPA)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@angelegt", System.Data.DbType.Double, LSQLServer, this.angelegt));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@reserve1", System.Data.DbType.String, LSQLServer, this.reserve1));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@reserve2", System.Data.DbType.String, LSQLServer, this.reserve2));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@WAEHRUNG", System.Data.DbType.String, LSQLServer, this.WAEHRUNG));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@bemerkung", System.Data.DbType.String, LSQLServer, this.BEMERKUNG));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@iban", System.Data.DbType.String, LSQLServer, this.EMPF_IBAN));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@bic", System.Data.DbType.String, LSQLServer, this.EMPF_BIC));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@zielland", System.Data.DbType.String, LSQLServer, this.ZIELLAND));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Steuerrelevanz", System.Data.DbType.Boolean, LSQLServer, this.Steuerrelevanz));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@SteuerrelevanzKategorie", System.Data.DbType.String, LSQLServer, this.SteuerrelevanzKategorie));
                // NR only selects the row to update. It is never written itself.
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@NR", System.Data.DbType.Int32, LSQLServer, this.NR));
                //Connectionaufbau
                Boolean LBoo_Verbindung = false;
                try
                {
                    // The connection is opened after all parameters are attached, so a failure
                    // while building the command never leaves a connection open.
                    LBoo_Verbindung = FIMANDatenbank.conOpen(con);

                    //Datenupdate
                    cmd.ExecuteNonQuery();

                    //alles gut
                    LBoo_Erfolg = true;

                }
                catch (Exception ex)
                {
                    FIMANLogging.WriteErrorLog("ERROR", "FIMANÜberweisungen_change", ex);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.conClose(LBoo_Verbindung, con);
                }
            }
            return LBoo_Erfolg;
        }

        /// <summary>
        /// Add Überweisungsdaten
        /// </summary>
        /// <returns></returns>
        public Boolean Add(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            // lokale Variabeln
            var LStr_SQL = "INSERT INTO [ÜBERWEISUNGEN] (";
            LStr_SQL += "EMPF_NAME,";
            LStr_SQL += "EMPF_KONTO,";
            LStr_SQL += "EMPF_BLZ,";
            LStr_SQL += "EMPF_BANK,";
            LStr_SQL += "AUFTR_BANK,";
            LStr_SQL += "AUFTR_BLZ,";
            LStr_SQL += "AUFTR_IBAN,";
            LStr_SQL += "AUFTR_BIC,";
            LStr_SQL += "DATUM,";
            LStr_SQL += "BETRAG,";
            LStr_SQL += "VERW1,";
            LStr_SQL += "VERW2,";
            LStr_SQL += "VERW3,";
            LStr_SQL += "VERW4,";
            LStr_SQL += "AG,";
            LStr_SQL += "KONTO,";
            LStr_SQL += "BELEG,";
            LStr_SQL += "SOLL,";
            LStr_SQL += "HABEN,";
            LStr_SQL += "Konto_Soll_Ausgleich,";
            LStr_SQL += "Konto_Haben_Ausgleich,";
            LStr_SQL += "BUCHEN,";
            LStr_SQL += "DTA,";
            LStr_SQL += "angelegt,";
            LStr_SQL += "reserve1,";
            LStr_SQL += "reserve2,";
            LStr_SQL += "WAEHRUNG,";
            LStr_SQL += "bemerkung,";
            LStr_SQL += "iban,";
            LStr_SQL += "bic,";
            LStr_SQL += "zielland,";
            LStr_SQL += "auslandsueberweisung ,";
            LStr_SQL += "Steuerrelevanz ,";
            LStr_SQL += "SteuerrelevanzKategorie )";
            // The order of the VALUES entries must match the column list above item for item. SOLL
            // and HABEN take the Erstellung accounts.
            LStr_SQL += "Values (@EMPF_NAME";
            LStr_SQL += ",@EMPF_KONTO";
            LStr_SQL += ",@EMPF_BLZ";
            LStr_SQL += ",@EMPF_BANK";
            LStr_SQL += ",@AUFTR_BANK";
            LStr_SQL += ",@AUFTR_BLZ";
            LStr_SQL += ",@AUFTR_IBAN";
            LStr_SQL += ",@AUFTR_BIC";
            LStr_SQL += ",@DATUM";
            LStr_SQL += ",@BETRAG";
            LStr_SQL += ",@VERW1";
            LStr_SQL += ",@VERW2";
            LStr_SQL += ",@VERW3";
            LStr_SQL += ",@VERW4";
            LStr_SQL += ",@AG";
            LStr_SQL += ",@KONTO";
            LStr_SQL += ",@BELEG";
            LStr_SQL += ",@Konto_Soll_Erstellung";
            LStr_SQL += ",@Konto_Haben_Erstellung";
            LStr_SQL += ",@Konto_Soll_Ausgleich";
            LStr_SQL += ",@Konto_Haben_Ausgleich";
            LStr_SQL += ",@BUCHEN";
            LStr_SQL += ",@DTA";
            LStr_SQL += ",@angelegt";
            LStr_SQL += ",@reserve1";
            LStr_SQL += ",@reserve2";
            LStr_SQL += ",@WAEHRUNG";
            LStr_SQL += ",@bemerkung";
            LStr_SQL += ",@iban";
            LStr_SQL += ",@bic";
            LStr_SQL += ",@zielland";
            LStr_SQL += ",@auslandsueberweisung";
            LStr_SQL += ",@Steuerrelevanz";
            LStr_SQL += ",@SteuerrelevanzKategorie";
            LStr_SQL += ")";
            //Zeichenkontrolle
            this.Pruefen(LSQLServer);

            var myConnection = FIMANDatenbank.GetConnection(LSQLServer);
            return this.Add(LStr_SQL, myConnection, LMandant, LSQLServer);
        }

        /// <summary>
        /// Add Datensatz
        /// </summary>
        /// <param name="LStr_SQL"></param>
        /// <param name="con"></param>
        /// <param name="LMandant"></param>
        /// <param name="LSQLServer"></param>
        /// <returns></returns>
        private Boolean Add(string LStr_SQL, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            //lokale Variabeln
            Boolean LBoo_Erfolg = false;


            //Commanddefinition
            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.CommandText = LStr_SQL;
            cmd.Connection = con;
            Boolean LBoo_Verbindung = false;
            try
            {
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@EMPF_NAME", System.Data.DbType.String, LSQLServer, this.EMPF_NAME));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@EMPF_KONTO", System.Data.DbType.String, LSQLServer, this.EMPF_KONTO));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@EMPF_BLZ", System.Data.DbType.String, LSQLServer, this.EMPF_BLZ));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@EMPF_BANK", System.Data.DbType.String, LSQLServer, this.EMPF_BANK));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@AUFTR_BANK", System.Data.DbType.String, LSQLServer, this.AUFTR_BANK));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@AUFTR_BLZ", System.Data.DbType.String, LSQLServer, this.AUFTR_BLZ));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@AUFTR_IBAN", System.Data.DbType.String, LSQLServer, this.AUFTR_IBAN));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@AUFTR_BIC", System.Data.DbType.String, LSQLServer, this.AUFTR_BIC));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@DATUM", System.Data.DbType.Double, LSQLServer, this.DATUM));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@BETRAG", System.Data.DbType.Double, LSQLServer, this.BETRAG * Helper.WaehrungsFaktor(WAEHRUNG)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@VERW1", System.Data.DbType.String, LSQLServer, this.VERW1));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@VERW2", System.Data.DbType.String, LSQLServer, this.VERW2));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@VERW3", System.Data.DbType.String, LSQLServer, this.VERW3));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@VERW4", System.Data.DbType.String, LSQLServer, this.VERW4));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@AG", System.Data.DbType.String, LSQLServer, this.AUFTR_NAME));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@KONTO", System.Data.DbType.String, LSQLServer, this.AUFTR_KONTO));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@BELEG", System.Data.DbType.String, LSQLServer, this.BELEG));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Konto_Soll_Erstellung", System.Data.DbType.String, LSQLServer, this.Konto_Soll_Erstellung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Konto_Haben_Erstellung", System.Data.DbType.String, LSQLServer, this.Konto_Haben_Erstellung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Konto_Soll_Ausgleich", System.Data.DbType.String, LSQLServer, this.Konto_Soll_Ausgleich));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Konto_Haben_Ausgleich", System.Data.DbType.String, LSQLServer, this.Konto_Haben_Ausgleich));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@BUCHEN", System.Data.DbType.Int32, LSQLServer, Help.CInt(AUSFUHREN_BUCHEN)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@DTA", System.Data.DbType.Int32, LSQLServer, Help.CInt(AUSFUHREN_DTA)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@angelegt", System.Data.DbType.Double, LSQLServer, this.angelegt));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@reserve1", System.Data.DbType.String, LSQLServer, this.reserve1));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@reserve2", System.Data.DbType.String, LSQLServer, this.reserve2));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@WAEHRUNG", System.Data.DbType.String, LSQLServer, this.WAEHRUNG));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@bemerkung", System.Data.DbType.String, LSQLServer, this.BEMERKUNG));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@iban", System.Data.DbType.String, LSQLServer, this.EMPF_IBAN));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@bic", System.Data.DbType.String, LSQLServer, this.EMPF_BIC));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@zielland", System.Data.DbType.String, LSQLServer, this.ZIELLAND));
                // Unlike BUCHEN and DTA, this flag is passed as the bool itself under an Int32
                // type.
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@auslandsueberweisung", System.Data.DbType.Int32, LSQLServer, this.AUSFUHREN_SEPA));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Steuerrelevanz", System.Data.DbType.Boolean, LSQLServer, this.Steuerrelevanz));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@SteuerrelevanzKategorie", System.Data.DbType.String, LSQLServer, this.SteuerrelevanzKategorie));

                // Timeout setzen
                FIMANDatenbank.GetTimeout(cmd, LMandant);

                //Connectionaufbau
                LBoo_Verbindung = FIMANDatenbank.conOpen(con);

                //Datenupdate
                cmd.ExecuteNonQuery();

                //alles gut
                LBoo_Erfolg = true;

            }
            catch (Exception ex)
            {
                LBoo_Erfolg = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANÜberweisungen_add", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(LBoo_Verbindung, con);
            }

            return LBoo_Erfolg;
        }

        /// <summary>
        /// Read Überweisung Liste
        /// </summary>
        public static List<FIMANÜberweisungen> ReadListe(SQLDatenbank LSQLServer, FIMANMandant LMandant, string LStr_Suchbegriff, string LStr_Schluessel)
        {
            var LStr_Liste = new List<FIMANÜberweisungen>();
            try
            {
                // Spaltenname prüfen
                if (!System.Text.RegularExpressions.Regex.IsMatch(LStr_Schluessel ?? "", @"^\w+$"))
                {
                    throw new ArgumentException("Ungültiger Spaltenname", "LStr_Schluessel");
                }
                // Suchbegriff
                LStr_Suchbegriff = "%" + LStr_Suchbegriff + "%";
                //SQL
                var LStr_SQL = "Select * from ÜBERWEISUNGEN where " + LStr_Schluessel + " like @Suchbegriff order by EMPF_NAME, Verw1, Datum";
                var con = FIMANDatenbank.GetConnection(LSQLServer);
                List<DbParameter> ParameterListe = new List<DbParameter>();
                // The search term is passed as a parameter. Only the already checked column name
                // goes into the text.
                ParameterListe.Add(FIMANDatenbank.Parameter("@Suchbegriff", System.Data.DbType.String, LSQLServer, LStr_Suchbegriff));
                LStr_Liste = ReadListe(LStr_SQL, con, ParameterListe, LSQLServer, LMandant);
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANÜberweisungen_readListe", ex);
                throw;
            }

            return LStr_Liste;
        }

        /// <summary>
        /// Read Überweisungsliste
        /// </summary>
        /// <param name="LStrSQL"></param>
        /// <param name="con"></param>
        /// <param name="ParameterListe"></param>
        /// <param name="LSQLServer"></param>
        /// <param name="LMandant"></param>
        /// <returns></returns>
        private static List<FIMANÜberweisungen> ReadListe(string LStrSQL, DbConnection con, List<DbParameter> ParameterListe, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            var LStr_Liste = new List<FIMANÜberweisungen>();
            //Commanddefinition
            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.Connection = con;

            //Connectiontest
            Boolean LBoo_Verbindung = false;

            try
            {
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                cmd.CommandText = LStrSQL;
                foreach (DbParameter MyParameter in ParameterListe)
                {
                    // Fresh parameter copies are built for this command, in the same way as the
                    // single-row Read.
                    cmd.Parameters.Add(FIMANDatenbank.Parameter(MyParameter.ParameterName, MyParameter.DbType, LSQLServer, MyParameter.Value));
                }
                //Connectiontest
                LBoo_Verbindung = FIMANDatenbank.conOpen(con);

                //Datenholen
                DbDataReader myDataReader;
                myDataReader = cmd.ExecuteReader();
                // Each row gets its own new object. Since Auslesen returns true or throws, every
                // row read is added to the list.
                while (myDataReader.Read() == true)
                {
                    FIMANÜberweisungen LObj_Überweisung = new FIMANÜberweisungen();
                    if (LObj_Überweisung.Auslesen(myDataReader) == true)
                    {
                        LStr_Liste.Add(LObj_Überweisung);
                    }
                }
            }
            catch (Exception ex)
            {
                // A failure here is logged, then logged again by the public ReadListe before it
                // reaches the caller.
                FIMANLogging.WriteErrorLog("ERROR", "FIMANÜberweisungen_readListe", ex);
                throw;
            }
            finally
            {
                // The connection is closed only if this method opened it, as recorded in
                // LBoo_Verbindung.
                FIMANDatenbank.conClose(LBoo_Verbindung, con);
            }
            return LStr_Liste;
        }

    }
}
