using System;
using System.Data;
using System.Data.Common;
using System.Collections.Generic;
using FIMANHelper;

namespace FIMAN
{
    public class FIMANAktienKGV
    {
        #region properties

        public Int64 NR { get; set; }

        /// <summary>
        /// Firmenname aus http://www.boerse.de/kgv/
        /// </summary>
        public string AKTIENFIRMA { get; set; }

        /// <summary>
        /// Kurs Gewinn Verhältnis
        /// abgespeichert im Titel
        /// </summary>
        public double KGV { get; set; }

        /// <summary>
        /// Kurs Cashflow Verhältnis
        /// abgespeichert im Titel
        /// </summary>
        public double KCV { get; set; }

        /// <summary>
        /// Rendite in % 
        /// abgespeichert im Titel
        /// </summary>
        public double RENDITE { get; set; }

        /// <summary>
        /// Gewinnwachstum in %
        /// </summary>
        public double GEWINN_WACHSTUM { get; set; }

        /// <summary>
        /// Umsatz in Mio.-€
        /// </summary>
        public double UMSATZ { get; set; }

        /// <summary>
        /// Marktkapital in Mio.-€
        /// </summary>
        public double MARKTKAPITAL { get; set; }

        /// <summary>
        /// Datum in Double im Format yyyyMMdd
        /// </summary>
        public double DATUM { get; set; }

        /// <summary>
        /// Kennzeichen für Savekurs
        /// </summary>
        public string ZEITRAUM { get; set; }

        /// <summary>
        /// Reserve für Ergänzung
        /// </summary>
        public double RESERVE1 { get; set; }

        /// <summary>
        /// Reserve für Ergänzung
        /// </summary>
        public double RESERVE2 { get; set; }

        /// <summary>
        /// Reserve für Ergänzung
        /// </summary>
        public string RESERVE3 { get; set; }

        /// <summary>
        /// Reserve für Ergänzung
        /// </summary>
        public string RESERVE4 { get; set; }

        /// <summary>
        /// Dividende aus www.mynegate.com
        /// </summary>
        public double DIVIDENDE { get; set; }

        /// <summary>
        /// Umsatzwachstum in % aus www.mynegate.com
        /// </summary>
        public double UMSATZWACHSTUM { get; set; }
        /// <summary>
        /// Zusatzinfomationen wie z.B. KGV1=?,KGV2=?,KGV3=?,KGV4=?,KGV5=?,KGV6=?,KGV7=?,KGV8=?,Gewinnwachstum1=?,Gewinnwachstum2=?,Gewinnwachstum3=?
        /// Umsatzwachstum1=?,Umsatzwachstum2=?,Umsatzwachstum3=?,
        /// PI1=?,PI2=?,PI3=?,PI4=?,PI5=?,PI6=?,PI7=?,PI8=?,
        /// Gewinn1=?,Gewinn2=?,Gewinn3=?,Gewinn4=?,Gewinn5=?,Gewinn6=?,Gewinn7=?,Gewinn8=?
        /// </summary>
        public string INFOS { get; set; }

        public string WKN { get; set; }
        public string KUERZEL { get; set; }
        public string ISIN { get; set; }
        public string PROVIDER { get; set; }
        public string Waehrung { get; set; }
        #endregion Properties
        #region Kurs
        #region lesen
        /// <summary>
        /// Shared reader for single-row lookups. The parameters are rebuilt on a new command from
        /// the list, and the connection is closed in finally whether or not the read succeeds.
        /// Exceptions are logged and rethrown, so false only means no row was found.
        /// </summary>
        private bool Read(string LStrSQL, DbConnection con, List<DbParameter> ParameterListe, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool BooRead = false;
            DbCommand myCommand; myCommand = FIMANDatenbank.Command(LSQLServer);
            myCommand.Connection = con;
            DbDataReader myDataReader;
            bool timout = false;

            try
            {
                FIMANDatenbank.GetTimeout(myCommand, LMandant);
                myCommand.CommandText = LStrSQL;
                foreach (var item in ParameterListe)
                {
                    myCommand.Parameters.Add(FIMANDatenbank.Parameter(item.ParameterName, item.DbType, LSQLServer, item.Value));
                }

                timout = FIMANDatenbank.conOpen(con);
                myDataReader = myCommand.ExecuteReader();
                // Every row overwrites the same properties, so with several matches the last row
                // wins; with no rows the method returns false and the properties stay unchanged.
                while (myDataReader.Read())
                {
                    BooRead = auslesen(myDataReader);
                }


            }
            catch (Exception ex)
            {
                BooRead = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienKGV_read", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(timout, con);
            }
            return BooRead;
        }
        /// <summary>
        /// Loads the record with the given NR; the id is passed as Int32 although NR is held as
        /// Int64.
        /// </summary>
        public bool Read(int LInt_ID, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string LStrSQL = "Select * from [AKTIEN_KGV] WHERE NR=@Suchtext";
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            List<DbParameter> ParameterListe = new List<DbParameter>();
            ParameterListe.Add(FIMANDatenbank.Parameter("@Suchtext", DbType.Int32, LSQLServer, LInt_ID));
            return Read(LStrSQL, con, ParameterListe, LMandant, LSQLServer);
        }
        #endregion lesen
        #region hinzufügen
        public bool Add(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            // NR is not in the column list, so the database assigns it; the NR property of this
            // object is not updated by the insert.
            string LStr_SQL = "INSERT INTO AKTIEN_KGV (";
            LStr_SQL += "AKTIENFIRMA ,";
            LStr_SQL += "KGV ,";
            LStr_SQL += "KCV ,";
            LStr_SQL += "RENDITE ,";
            LStr_SQL += "GEWINN_WACHSTUM ,";
            LStr_SQL += "UMSATZ ,";
            LStr_SQL += "MARKTKAPITAL ,";
            LStr_SQL += "DATUM ,";
            LStr_SQL += "DIVIDENDE ,";
            LStr_SQL += "UMSATZWACHSTUM ,";
            LStr_SQL += "INFOS ,";
            LStr_SQL += "ZEITRAUM ,";
            LStr_SQL += "WKN ,";
            LStr_SQL += "KUERZEL ,";
            LStr_SQL += "ISIN ,";
            LStr_SQL += "PROVIDER ,";
            LStr_SQL += "RESERVE1 ,";
            LStr_SQL += "RESERVE2 ,";
            LStr_SQL += "RESERVE3 ,";
            LStr_SQL += "RESERVE4 )";
            LStr_SQL += "Values (@AKTIENFIRMA";
            LStr_SQL += ",@KGV";
            LStr_SQL += ",@KCV";
            LStr_SQL += ",@RENDITE";
            LStr_SQL += ",@GEWINN_WACHSTUM";
            LStr_SQL += ",@UMSATZ";
            LStr_SQL += ",@MARKTKAPITAL";
            LStr_SQL += ",@DATUM";
            LStr_SQL += ",@DIVIDENDE";
            LStr_SQL += ",@UMSATZWACHSTUM";
            LStr_SQL += ",@INFOS";
            LStr_SQL += ",@ZEITRAUM";
            LStr_SQL += ",@WKN";
            LStr_SQL += ",@KUERZEL";
            LStr_SQL += ",@ISIN";
            LStr_SQL += ",@PROVIDER";
            LStr_SQL += ",@RESERVE1";
            LStr_SQL += ",@RESERVE2";
            LStr_SQL += ",@RESERVE3";
            LStr_SQL += ",@RESERVE4)";

            // Shortens the string properties to their column lengths before the insert, e.g.
            // AKTIENFIRMA to 40 and INFOS to 255 characters, so the object itself keeps the
            // shortened values afterwards.
            Pruefen(LSQLServer);
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            return Add(LStr_SQL, con, LMandant, LSQLServer);

        }
        /// <summary>
        /// Truncates the string fields in place to the limits below; the numeric fields are not
        /// touched.
        /// </summary>
        private void Pruefen(SQLDatenbank LSQLServer)
        {
            AKTIENFIRMA = Help.LaengePruefung(AKTIENFIRMA, 40);
            INFOS = Help.LaengePruefung(INFOS, 255);
            ZEITRAUM = Help.LaengePruefung(ZEITRAUM, 40);
            WKN = Help.LaengePruefung(WKN, 250);
            KUERZEL = Help.LaengePruefung(KUERZEL, 250);
            ISIN = Help.LaengePruefung(ISIN, 250);
            PROVIDER = Help.LaengePruefung(PROVIDER, 255);
            RESERVE3 = Help.LaengePruefung(RESERVE3, 40);
            RESERVE4 = Help.LaengePruefung(RESERVE4, 40);
        }

        /// <summary>
        /// Returns true only after the insert ran; any failure is logged and rethrown rather than
        /// reported as false.
        /// </summary>
        private bool Add(string LStr_SQL, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool BooAdd = false;
            DbCommand myCommand; myCommand = FIMANDatenbank.Command(LSQLServer);
            myCommand.CommandText = LStr_SQL;
            myCommand.Connection = con;
            bool timout = false;

            try
            {

                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@AKTIENFIRMA", DbType.String, LSQLServer, AKTIENFIRMA));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@KGV", DbType.Double, LSQLServer, KGV));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@KCV", DbType.Double, LSQLServer, KCV));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@RENDITE", DbType.Double, LSQLServer, RENDITE));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@GEWINN_WACHSTUM", DbType.Double, LSQLServer, GEWINN_WACHSTUM));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@UMSATZ", DbType.Double, LSQLServer, UMSATZ));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@MARKTKAPITAL", DbType.Double, LSQLServer, MARKTKAPITAL));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@DATUM", DbType.Double, LSQLServer, DATUM));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@DIVIDENDE", DbType.Double, LSQLServer, DIVIDENDE));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@UMSATZWACHSTUM", DbType.Double, LSQLServer, UMSATZWACHSTUM));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@INFOS", DbType.String, LSQLServer, INFOS));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@ZEITRAUM", DbType.String, LSQLServer, ZEITRAUM));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@WKN", DbType.String, LSQLServer, WKN));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@KUERZEL", DbType.String, LSQLServer, KUERZEL));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@ISIN", DbType.String, LSQLServer, ISIN));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@PROVIDER", DbType.String, LSQLServer, PROVIDER));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@RESERVE1", DbType.Double, LSQLServer, RESERVE1));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@RESERVE2", DbType.Double, LSQLServer, RESERVE2));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@RESERVE3", DbType.String, LSQLServer, RESERVE3));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@RESERVE4", DbType.String, LSQLServer, RESERVE4));

                FIMANDatenbank.GetTimeout(myCommand, LMandant);
                timout = FIMANDatenbank.conOpen(con);
                myCommand.ExecuteNonQuery();
                BooAdd = true;
            }
            catch (Exception ex)
            {
                BooAdd = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienKGV_add", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(timout, con);
            }
            return BooAdd;
        }
        #endregion hinzufügen
        #region ändern

        /// <summary>
        /// The using block disposes the passed connection when the method ends, so the connection
        /// cannot be reused by the caller afterwards.
        /// </summary>
        private bool change(string LStr_SQL, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool BooChange = false;
            using (con)
            {
                DbCommand myCommand; myCommand = FIMANDatenbank.Command(LSQLServer);
                myCommand.CommandText = LStr_SQL;
                myCommand.Connection = con;
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@AKTIENFIRMA", DbType.String, LSQLServer, AKTIENFIRMA));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@KGV", DbType.Double, LSQLServer, KGV));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@KCV", DbType.Double, LSQLServer, KCV));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@RENDITE", DbType.Double, LSQLServer, RENDITE));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@GEWINN_WACHSTUM", DbType.Double, LSQLServer, GEWINN_WACHSTUM));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@UMSATZ", DbType.Double, LSQLServer, UMSATZ));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@MARKTKAPITAL", DbType.Double, LSQLServer, MARKTKAPITAL));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@DATUM", DbType.Double, LSQLServer, DATUM));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@DIVIDENDE", DbType.Double, LSQLServer, DIVIDENDE));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@UMSATZWACHSTUM", DbType.Double, LSQLServer, UMSATZWACHSTUM));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@INFOS", DbType.String, LSQLServer, INFOS));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@ZEITRAUM", DbType.String, LSQLServer, ZEITRAUM));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@WKN", DbType.String, LSQLServer, WKN));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@KUERZEL", DbType.String, LSQLServer, KUERZEL));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@ISIN", DbType.String, LSQLServer, ISIN));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@PROVIDER", DbType.String, LSQLServer, PROVIDER));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@RESERVE1", DbType.Double, LSQLServer, RESERVE1));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@RESERVE2", DbType.Double, LSQLServer, RESERVE2));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@RESERVE3", DbType.String, LSQLServer, RESERVE3));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@RESERVE4", DbType.String, LSQLServer, RESERVE4));
                // Binds NR as Int32 although the property is Int64; a value above Int32.MaxValue
                // would not fit.
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@NR", DbType.Int32, LSQLServer, NR));
                bool timout = false;

                try
                {
                    timout = FIMANDatenbank.conOpen(con);
                    myCommand.ExecuteNonQuery();
                    BooChange = true;
                }
                catch (Exception ex)
                {
                    FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienKGV_change", ex);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.conClose(timout, con);
                }

            }
            return BooChange;
        }
        /// <summary>
        /// Overwrites every column of the row whose NR equals this object's NR with the current
        /// property values. Unlike Add, no length truncation is applied first.
        /// </summary>
        public bool change(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string LStr_SQL = "Update AKTIEN_KGV set ";
            LStr_SQL += "AKTIENFIRMA = @Aktienfirma,";
            LStr_SQL += "KGV = @KGV,";
            LStr_SQL += "KCV = @KCV,";
            LStr_SQL += "RENDITE = @Rendite,";
            LStr_SQL += "GEWINN_WACHSTUM = @GEWINN_WACHSTUM,";
            LStr_SQL += "UMSATZ = @Umsatz,";
            LStr_SQL += "MARKTKAPITAL = @Marktkapital,";
            LStr_SQL += "DATUM = @Datum,";
            LStr_SQL += "DIVIDENDE = @Dividende,";
            LStr_SQL += "UMSATZWACHSTUM = @Umsatzwachstum,";
            LStr_SQL += "INFOS = @Infos,";
            LStr_SQL += "ZEITRAUM = @Zeitraum,";
            LStr_SQL += "WKN = @WKN,";
            LStr_SQL += "KUERZEL = @Kuerzel,";
            LStr_SQL += "ISIN = @Isin,";
            LStr_SQL += "PROVIDER = @Provider,";
            LStr_SQL += "RESERVE1 = @Reserve1,";
            LStr_SQL += "RESERVE2 = @Reserve2,";
            LStr_SQL += "RESERVE3 = @Reserve3,";
            // Placeholder names here differ in case from the parameters added (e.g. @Aktienfirma
            // against @AKTIENFIRMA); the binding therefore relies on the database matching
            // parameter names without regard to case.
            LStr_SQL += "RESERVE4 = @Reserve4 WHERE NR = @Nr";

            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            return change(LStr_SQL, con, LMandant, LSQLServer);
        }
        #endregion ändern
        #endregion Kurs
        #region auslesen
        /// <summary>
        /// Fills every property from the current reader row. It either returns true or throws after
        /// logging, so the false result is never returned to callers.
        /// </summary>
        private bool auslesen(DbDataReader myDataReader)
        {
            bool BooAuslesen = false;
            try
            {
                NR = FIMANDatenbank.IntMyDataReader(myDataReader, "NR");
                Waehrung = FIMANDatenbank.StringMyDataReader(myDataReader, "Waehrung");
                AKTIENFIRMA = FIMANDatenbank.StringMyDataReader(myDataReader, "AKTIENFIRMA");
                KGV = FIMANDatenbank.DoubleMyDataReader(myDataReader, "KGV");
                KCV = FIMANDatenbank.DoubleMyDataReader(myDataReader, "KCV");
                RENDITE = FIMANDatenbank.DoubleMyDataReader(myDataReader, "RENDITE");
                // MARKTKAPITAL and DIVIDENDE are divided by the currency factor
                // for Waehrung as they are read, so Waehrung has to be set before these lines.
                // With a factor of 100, a stored 2500 becomes 25. Writing the object back through
                // change or Add stores the divided value, not the original.
                GEWINN_WACHSTUM = FIMANDatenbank.DoubleMyDataReader(myDataReader, "GEWINN_WACHSTUM");
                UMSATZ = FIMANDatenbank.DoubleMyDataReader(myDataReader, "UMSATZ");
                MARKTKAPITAL = FIMANDatenbank.DoubleMyDataReader(myDataReader, "MARKTKAPITAL") / Helper.WaehrungsFaktor(Waehrung);
                DATUM = FIMANDatenbank.DoubleMyDataReader(myDataReader, "DATUM");
                ZEITRAUM = FIMANDatenbank.StringMyDataReader(myDataReader, "ZEITRAUM");
                RESERVE1 = FIMANDatenbank.DoubleMyDataReader(myDataReader, "RESERVE1");
                RESERVE2 = FIMANDatenbank.DoubleMyDataReader(myDataReader, "RESERVE2");
                RESERVE3 = FIMANDatenbank.StringMyDataReader(myDataReader, "RESERVE3");
                RESERVE4 = FIMANDatenbank.StringMyDataReader(myDataReader, "RESERVE4");
                DIVIDENDE = FIMANDatenbank.DoubleMyDataReader(myDataReader, "DIVIDENDE") / Helper.WaehrungsFaktor(Waehrung);
                UMSATZWACHSTUM = FIMANDatenbank.DoubleMyDataReader(myDataReader, "UMSATZWACHSTUM");
                INFOS = FIMANDatenbank.StringMyDataReader(myDataReader, "INFOS");
                WKN = FIMANDatenbank.StringMyDataReader(myDataReader, "WKN");
                KUERZEL = FIMANDatenbank.StringMyDataReader(myDataReader, "KUERZEL");
                ISIN = FIMANDatenbank.StringMyDataReader(myDataReader, "ISIN");
                PROVIDER = FIMANDatenbank.StringMyDataReader(myDataReader, "PROVIDER");
                BooAuslesen = true;
            }
            catch (Exception ex)
            {
                BooAuslesen = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienKGV_auslesen", ex);
                throw;
            }
            return BooAuslesen;
        }
        #endregion auslesen
        #region Ergänzungen
        /// <summary>
        /// Appends one row built from this object to DTImport and returns the same table. DTImport
        /// needs the columns from CreateImportTable; since Nr is its primary key, adding a second
        /// object with the same NR throws.
        /// </summary>
        public DataTable UebernahmeKurs(DataTable DTImport)
        {
            //Zeile neu anlegen
            DataRow newRow = null;
            newRow = DTImport.NewRow();
            // NR is copied into the staging key column; objects that were never read keep NR at 0,
            // so only one such row fits into a table.
            newRow["NR"] = NR;
            newRow["DATUM"] = DATUM;
            newRow["KGV"] = KGV;
            newRow["Aktienfirma"] = AKTIENFIRMA;
            newRow["ISIN"] = ISIN;
            newRow["WKN"] = WKN;
            newRow["KUERZEL"] = KUERZEL;
            newRow["KCV"] = KCV;
            newRow["RENDITE"] = RENDITE;
            newRow["GEWINN_WACHSTUM"] = GEWINN_WACHSTUM;
            newRow["UMSATZ"] = UMSATZ;
            newRow["MARKTKAPITAL"] = MARKTKAPITAL;
            newRow["ZEITRAUM"] = ZEITRAUM;
            newRow["RESERVE1"] = RESERVE1;
            newRow["RESERVE2"] = RESERVE2;
            newRow["RESERVE3"] = RESERVE3;
            newRow["RESERVE4"] = RESERVE4;
            newRow["DIVIDENDE"] = DIVIDENDE;
            newRow["UMSATZWACHSTUM"] = UMSATZWACHSTUM;
            newRow["INFOS"] = INFOS;
            newRow["Provider"] = PROVIDER;
            newRow["Waehrung"] = Waehrung;
            DTImport.Rows.Add(newRow);
            return DTImport;
        }

        /// <summary>
        /// Builds the in-memory table used for the staging upload. Column names have to match
        /// AKTIENIMPORTkgv for the adapter update, and Nr is set as primary key so each NR may
        /// appear only once.
        /// </summary>
        public static DataTable CreateImportTable(string strTabellenName)
        {
            DataTable LDT_Import = new DataTable(strTabellenName);
            try
            {
                DataColumn LDataColumn = null;
                LDataColumn = ImportSpalte(LDataColumn, "System.Int32", "Nr", false);
                LDT_Import.Columns.Add(LDataColumn);
                LDataColumn = ImportSpalte(LDataColumn, "System.Double", "DATUM", false);
                LDT_Import.Columns.Add(LDataColumn);
                LDataColumn = ImportSpalte(LDataColumn, "System.Double", "KGV", false);
                LDT_Import.Columns.Add(LDataColumn);
                LDataColumn = ImportSpalte(LDataColumn, "System.String", "Aktienfirma", false);
                LDT_Import.Columns.Add(LDataColumn);
                LDataColumn = ImportSpalte(LDataColumn, "System.String", "ISIN", false);
                LDT_Import.Columns.Add(LDataColumn);
                LDataColumn = ImportSpalte(LDataColumn, "System.String", "WKN", false);
                LDT_Import.Columns.Add(LDataColumn);
                LDataColumn = ImportSpalte(LDataColumn, "System.String", "KUERZEL", false);
                LDT_Import.Columns.Add(LDataColumn);
                LDataColumn = ImportSpalte(LDataColumn, "System.Double", "KCV", false);
                LDT_Import.Columns.Add(LDataColumn);
                LDataColumn = ImportSpalte(LDataColumn, "System.Double", "RENDITE", false);
                LDT_Import.Columns.Add(LDataColumn);
                LDataColumn = ImportSpalte(LDataColumn, "System.Double", "GEWINN_WACHSTUM", false);
                LDT_Import.Columns.Add(LDataColumn);
                LDataColumn = ImportSpalte(LDataColumn, "System.Double", "UMSATZ", false);
                LDT_Import.Columns.Add(LDataColumn);
                LDataColumn = ImportSpalte(LDataColumn, "System.Double", "MARKTKAPITAL", false);
                LDT_Import.Columns.Add(LDataColumn);
                LDataColumn = ImportSpalte(LDataColumn, "System.String", "ZEITRAUM", false);
                LDT_Import.Columns.Add(LDataColumn);
                LDataColumn = ImportSpalte(LDataColumn, "System.Double", "RESERVE1", false);
                LDT_Import.Columns.Add(LDataColumn);
                LDataColumn = ImportSpalte(LDataColumn, "System.Double", "RESERVE2", false);
                LDT_Import.Columns.Add(LDataColumn);
                LDataColumn = ImportSpalte(LDataColumn, "System.String", "RESERVE3", false);
                LDT_Import.Columns.Add(LDataColumn);
                LDataColumn = ImportSpalte(LDataColumn, "System.String", "RESERVE4", false);
                LDT_Import.Columns.Add(LDataColumn);
                LDataColumn = ImportSpalte(LDataColumn, "System.Double", "DIVIDENDE", false);
                LDT_Import.Columns.Add(LDataColumn);
                LDataColumn = ImportSpalte(LDataColumn, "System.Double", "UMSATZWACHSTUM", false);
                LDT_Import.Columns.Add(LDataColumn);
                LDataColumn = ImportSpalte(LDataColumn, "System.String", "INFOS", false);
                LDT_Import.Columns.Add(LDataColumn);
                LDataColumn = ImportSpalte(LDataColumn, "System.String", "Provider", false);
                LDT_Import.Columns.Add(LDataColumn);
                LDataColumn = ImportSpalte(LDataColumn, "System.String", "Waehrung", false);
                LDT_Import.Columns.Add(LDataColumn);
                //Primarykey
                DataColumn[] PrimaryKeyColumns = new DataColumn[1];
                PrimaryKeyColumns[0] = LDT_Import.Columns["Nr"];
                LDT_Import.PrimaryKey = PrimaryKeyColumns;
            }
            catch (Exception ex)
            {
                LDT_Import = null;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienKGV_CreateImportTable", ex);
                throw;
            }
            return LDT_Import;
        }
        /// <summary>
        /// Returns a fresh column each time; the passed dc is ignored and only kept to fit the call
        /// pattern.
        /// </summary>
        private static DataColumn ImportSpalte(DataColumn dc, string LStrTyp, string LStrSpaltennamen, bool LBooUnique)
        {
            //Spalten aufbauen
            dc = new DataColumn();
            // Type.GetType returns null for an unknown type name, so the type strings have to be
            // full names such as System.Double.
            dc.DataType = System.Type.GetType(LStrTyp);
            dc.ColumnName = LStrSpaltennamen;
            dc.Unique = LBooUnique;
            return dc;
        }


        /// <summary>
        /// Copies staging rows into AKTIEN_KGV, skipping any row whose WKN and DATUM pair already
        /// exists there. Rows whose WKN is NULL never match in the NOT EXISTS test, so they are
        /// always inserted. NR is left out so the target table assigns it.
        /// </summary>
        public static string SQLCommandWKN()
        {
            string SQLStr = "Insert into AKTIEN_KGV " +
                             "(" +
                             "DATUM," +
                        "KGV," +
                        "Aktienfirma," +
                        "ISIN," +
                        "WKN," +
                        "KUERZEL," +
                        "KCV," +
                        "RENDITE," +
                        "GEWINN_WACHSTUM," +
                        "UMSATZ," +
                        "MARKTKAPITAL," +
                        "ZEITRAUM," +
                        "RESERVE1," +
                        "RESERVE2," +
                        "RESERVE3," +
                        "RESERVE4," +
                        "DIVIDENDE," +
                        "UMSATZWACHSTUM," +
                        "INFOS," +
                        "Provider" +
                        ")" +
                        " select 	" +
                "DATUM," +
                        "KGV," +
                        "Aktienfirma," +
                        "ISIN," +
                        "WKN," +
                        "KUERZEL," +
                        "KCV," +
                        "RENDITE," +
                        "GEWINN_WACHSTUM," +
                        "UMSATZ," +
                        "MARKTKAPITAL," +
                        "ZEITRAUM," +
                        "RESERVE1," +
                        "RESERVE2," +
                        "RESERVE3," +
                        "RESERVE4," +
                        "DIVIDENDE," +
                        "UMSATZWACHSTUM," +
                        "INFOS," +
                        "Provider" +
                        " from AKTIENIMPORTkgv" +
                        " where NOT EXISTS" +
                        " ( " +
                        " select WKN, DATUM from AKTIEN_KGV" +
                        " WHERE AKTIENIMPORTkgv.DATUM   = AKTIEN_KGV.DATUM AND " +
                        " AKTIENIMPORTkgv.WKN     = AKTIEN_KGV.WKN " +
                        "   )";
            return SQLStr;
        }
        /// <summary>
        /// Runs delete, staging upload and final statement on one connection that is opened once
        /// and closed in finally. strSQL is executed twice over: it is the adapter's first select
        /// text, then the statement run after the upload.
        /// </summary>
        public static int SaveDataTableKGV(DataTable dtImport, string strSQL, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            int nfiles = -1;
            DbConnection con= FIMANDatenbank.GetConnection(LSQLServer); ;
            DbCommand LCommand = FIMANDatenbank.Command(LSQLServer);
            LCommand.CommandText = strSQL;
            LCommand.Connection = con;
            DbDataAdapter LDataAdapter = FIMANDatenbank.DataAdapter(LSQLServer, "", con);
            LDataAdapter.SelectCommand = LCommand;

            bool timout = false;

            // The staging table is emptied before each upload, so only rows from this dtImport
            // reach the insert; without it, rows from an earlier import would be copied again.
            try
            {        
                timout = FIMANDatenbank.conOpen(con);
                LCommand = FIMANDatenbank.Command(LSQLServer);
                LCommand.CommandText = "DELETE FROM AKTIENIMPORTkgv";
                LCommand.Connection = con;
                FIMANDatenbank.GetTimeout(LCommand, LMandant);
                LCommand.ExecuteNonQuery();
                LDataAdapter = FIMANDatenbank.DataAdapter(LSQLServer, "", con);
                LDataAdapter.SelectCommand.CommandText = "SELECT * FROM AKTIENIMPORTkgv";
                LDataAdapter.SelectCommand.CommandType = CommandType.Text;
                FIMANDatenbank.CommandBuilder(LSQLServer,LDataAdapter);
                // Pushes every row of dtImport into the staging table through the adapter; the
                // command builder set up on the line before supplies the insert command, since
                // only a select text is given.
                LDataAdapter.Update(dtImport);
                LCommand = FIMANDatenbank.Command(LSQLServer);
                LCommand.CommandText = strSQL;
                LCommand.Connection = con;
                FIMANDatenbank.GetTimeout(LCommand, LMandant);
                LCommand.CommandType = CommandType.Text;
                // The return value is the number of rows the final statement affected; with
                // SQLCommandWKN that is the count of newly inserted rows, so duplicates already
                // stored do not count. It stays -1 only if an exception is thrown, and that is
                // rethrown.
                nfiles = LCommand.ExecuteNonQuery();
            }
            catch (Exception ex)
            {
                nfiles = -1;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienKGV_SaveDataTableKGV", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(timout, con);
            }
            return nfiles;
        }
        #endregion Ergänzungen
        #region Name
        #region ändern

        /// <summary>
        /// Both names are truncated to 40 characters before binding, matching the length used for
        /// AKTIENFIRMA on insert, so an old name longer than 40 still matches its stored, shortened
        /// form.
        /// </summary>
        private bool changeName(string LStr_SQL, string LStr_Aktienfirma, string LStr_AlterName, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool BooChange = false;
            using (con)
            {
                DbCommand myCommand; myCommand = FIMANDatenbank.Command(LSQLServer);
                myCommand.CommandText = LStr_SQL;
                myCommand.Connection = con;
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Aktienfirma", DbType.String, LSQLServer, Help.LaengePruefung(LStr_Aktienfirma, 40)));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Altername", DbType.String, LSQLServer, Help.LaengePruefung(LStr_AlterName, 40)));
                bool timout = false;

                try
                {
                    FIMANDatenbank.GetTimeout(myCommand, LMandant);
                    timout = FIMANDatenbank.conOpen(con);
                    myCommand.ExecuteNonQuery();
                    BooChange = true;
                }
                catch (Exception ex)
                {
                    BooChange = false;
                    FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienKGV_changeName", ex);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.conClose(timout, con);
                }

            }
            return BooChange;
        }
        /// <summary>
        /// Renames every row carrying the old company name, not only this object's row. Pruefen
        /// also truncates this object's own fields, which the update itself does not use.
        /// </summary>
        public bool ChangeName(string LStr_Aktienfirma, string LStr_AlterName, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string LStr_SQL = "UPDATE AKTIEN_KGV SET AKTIENFIRMA=@Aktienfirma " +
            " where AKTIENFIRMA=@Altername";
            Pruefen(LSQLServer);
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            return changeName(LStr_SQL, LStr_Aktienfirma, LStr_AlterName, con, LMandant, LSQLServer);
        }
        #endregion ändern
        #endregion Name
        #region Kurs überschreiben
        #region lesen
        /// <summary>
        /// Returns every row matching any one of the four identifiers, newest ZEITRAUM first. A
        /// null argument matches no row through its condition, since a comparison with NULL is
        /// never true.
        /// </summary>
        public static List<FIMANAktienKGV> readListe(string LStr_AKTIENFIRMA, string LStr_WKN, string LStr_ISIN, string LStr_KURZEL, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string LStrSQL = "Select * from AKTIEN_KGV where (AKTIENFIRMA=@AKTIENFIRMA OR WKN=@WKN OR ISIN=@ISIN OR KUERZEL=@KUERZEL ) " +
                                  " order by ZEITRAUM DESC";
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            List<DbParameter> ParameterListe = new List<DbParameter>();
            ParameterListe.Add(FIMANDatenbank.Parameter("@AKTIENFIRMA", DbType.String, LSQLServer, LStr_AKTIENFIRMA));
            ParameterListe.Add(FIMANDatenbank.Parameter("@WKN", DbType.String, LSQLServer, LStr_WKN));
            ParameterListe.Add(FIMANDatenbank.Parameter("@ISIN", DbType.String, LSQLServer, LStr_ISIN));
            ParameterListe.Add(FIMANDatenbank.Parameter("@KUERZEL", DbType.String, LSQLServer, LStr_KURZEL));
            return readListe(LStrSQL, con, ParameterListe, LSQLServer, LMandant);
        }


        private static List<FIMANAktienKGV> readListe(string LStrSQL, DbConnection con, List<DbParameter> ParameterListe, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            List<FIMANAktienKGV> KGVListe = new List<FIMANAktienKGV>();
            DbCommand myCommand; myCommand = FIMANDatenbank.Command(LSQLServer);
            myCommand.Connection = con;
            DbDataReader myDataReader;
            bool timout = false;

            try
            {
                FIMANDatenbank.GetTimeout(myCommand, LMandant);
                myCommand.CommandText = LStrSQL;
                foreach (var item in ParameterListe)
                {
                    myCommand.Parameters.Add(FIMANDatenbank.Parameter(item.ParameterName, item.DbType, LSQLServer, item.Value));
                }

                timout = FIMANDatenbank.conOpen(con);
                myDataReader = myCommand.ExecuteReader();
                while (myDataReader.Read())
                {
                    FIMANAktienKGV LFIMANAsset = new FIMANAktienKGV();
                    // auslesen throws rather than returning false, so one bad row aborts the whole
                    // list instead of being skipped.
                    if (LFIMANAsset.auslesen(myDataReader))
                    {
                        KGVListe.Add(LFIMANAsset);
                    }
                }


            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienKGV_readListe", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(timout, con);
            }
            return KGVListe;
        }
        #endregion lesen
        #endregion Kurs überschreiben


    }
}
