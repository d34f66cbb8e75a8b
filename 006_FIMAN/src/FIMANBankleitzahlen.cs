using System;
using System.Data;
using System.Data.SqlClient;
using System.Data.SqlServerCe;
using System.IO;
using System.Windows.Forms;
using FIMANHelper;
using Newtonsoft.Json;
using System.Data.Common;

namespace FIMAN
{
    public class FIMANBankleitzahlen
    {
        private string mbzBLZ;
        private string mbzBIC;
        private string mbzBezeichnung;
        private string mbzKurzbezeichnung;
        private string mbzPLZ;
        private string mbzOrt;
        private string mbzBTX_Kennung;
        private DateTime mbzGUELTIGBIS;


        public int bzID { get; set; }

        /// <summary>
        /// The setters cut values to the column widths. For example, "123456789" is stored as
        /// "12345678". A null value throws NullReferenceException because Length is read.
        /// </summary>
        public string bzBLZ
        {
            get { return mbzBLZ; }
            set
            {
                mbzBLZ = value;
                if (mbzBLZ.Length > 8)
                {
                    mbzBLZ = mbzBLZ.Substring(0, 8);
                }
            }
        }
        /// <summary>
        /// Cut to 11 characters, the longest BIC form.
        /// </summary>
        public string bzBIC
        {
            get { return mbzBIC; }
            set
            {
                mbzBIC = value;
                if (mbzBIC.Length > 11)
                {
                    mbzBIC = mbzBIC.Substring(0, 11);
                }
            }
        }

        public string bzBezeichnung
        {
            get { return mbzBezeichnung; }
            set
            {
                mbzBezeichnung = value;
                if (mbzBezeichnung.Length > 80)
                {
                    mbzBezeichnung = mbzBezeichnung.Substring(0, 80);
                }
            }
        }

        public string bzKurzbezeichnung
        {
            get { return mbzKurzbezeichnung; }
            set
            {
                mbzKurzbezeichnung = value;
                if (mbzKurzbezeichnung.Length > 40)
                {
                    mbzKurzbezeichnung = mbzKurzbezeichnung.Substring(0, 40);
                }
            }
        }
        public string bzPLZ
        {
            get { return mbzPLZ; }
            set
            {
                mbzPLZ = value;
                if (mbzPLZ.Length > 10)
                {
                    mbzPLZ = mbzPLZ.Substring(0, 10);
                }
            }
        }

        public string bzOrt
        {
            get { return mbzOrt; }
            set
            {
                mbzOrt = value;
                if (mbzOrt.Length > 40)
                {
                    mbzOrt = mbzOrt.Substring(0, 40);
                }
            }
        }

        public string bzBTX_Kennung
        {
            get { return mbzBTX_Kennung; }
            set
            {
                mbzBTX_Kennung = value;
                if (mbzBTX_Kennung.Length > 80)
                {
                    mbzBTX_Kennung = mbzBTX_Kennung.Substring(0, 80);
                }
            }
        }

        public DateTime bzGUELTIGBIS
        {
            get { return mbzGUELTIGBIS; }
            set { mbzGUELTIGBIS = value; }
        }




        public string RZ { get; set; }
        public string Organisation { get; set; }
        public string HBCIZugangDNS { get; set; }
        public string HBCIZugangIpAdresse { get; set; }
        public string HBCIVersion { get; set; }
        public string PinTanZugangURL { get; set; }
        public string Version { get; set; }
        public DateTime DatumLetzteAenderung { get; set; }
        public DateTime ImportDatum { get; set; }



        /// <summary>
        ///     Konstruktor FIMANBankleitzahlen
        /// </summary>
        public FIMANBankleitzahlen()
        {
        }

        /// <summary>
        /// Den Datensatz zur Bankleitzahl suchen...
        /// </summary>
        /// <param name="Bankleitzahl"></param>
        /// <param name="IntDatenbankFormat"></param>
        /// <param name="LSQLServer"></param>
        /// <param name="LMandant"></param>
        /// <returns></returns>
        public bool Find(string Bankleitzahl, int IntDatenbankFormat, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            // The lookup opens its own connection and applies the client timeout before executing.
            var con = FIMANDatenbank.GetConnection(LSQLServer);
            var booRueckmeldung = false;
            string SQL = "Select * from [FiBuBANKLEITZAHLEN] where bzBLZ=@bzBLZ";
            var com = FIMANDatenbank.Command(LSQLServer);
            com.Connection = con;
            var booCon = false;
            try
            {
                com.CommandText = SQL;
                FIMANDatenbank.GetTimeout(com, LMandant);

                com.Parameters.Add(FIMANDatenbank.Parameter("@bzBLZ", DbType.String, LSQLServer, Bankleitzahl));

                
                booCon = FIMANDatenbank.conOpen(con);
                DbDataReader dr = com.ExecuteReader();
                // All matching rows are read, and the last one wins. The properties keep their
                // previous values when no row matches. A failure is rethrown, so false only ever
                // means "no row found".
                while (dr.Read())
                {
                    bzBLZ = FIMANDatenbank.StringMyDataReader(dr, "bzBLZ");
                    bzBIC = FIMANDatenbank.StringMyDataReader(dr, "bzBIC");
                    bzGUELTIGBIS = FIMANDatenbank.DatetimeMyDataReader(dr, "bzGUELTIGBIS");
                    bzBezeichnung = FIMANDatenbank.StringMyDataReader(dr, "bzBezeichnung");
                    bzKurzbezeichnung = FIMANDatenbank.StringMyDataReader(dr, "bzKurzbezeichnung");
                    bzPLZ = FIMANDatenbank.StringMyDataReader(dr, "bzPLZ");
                    bzOrt = FIMANDatenbank.StringMyDataReader(dr, "bzOrt");
                    bzBTX_Kennung = FIMANDatenbank.StringMyDataReader(dr, "bzBTX_Kennung");

                    //Neue Felder
                    mbzBIC = FIMANDatenbank.StringMyDataReader(dr, "bzBIC");
                    RZ = FIMANDatenbank.StringMyDataReader(dr, "RZ");
                    Organisation= FIMANDatenbank.StringMyDataReader(dr, "Organisation");
                    HBCIZugangDNS = FIMANDatenbank.StringMyDataReader(dr, "HBCIZugangDNS");
                    HBCIZugangIpAdresse= FIMANDatenbank.StringMyDataReader(dr, "HBCIZugangIpAdresse");
                    HBCIVersion= FIMANDatenbank.StringMyDataReader(dr, "HBCIVersion");
                    PinTanZugangURL = FIMANDatenbank.StringMyDataReader(dr, "PinTanZugangURL");
                    Version= FIMANDatenbank.StringMyDataReader(dr, "Version");
                    DatumLetzteAenderung = FIMANDatenbank.DatetimeMyDataReader(dr, "DatumLetzteAenderung");
                    ImportDatum = FIMANDatenbank.DatetimeMyDataReader(dr, "ImportDatum");

                    booRueckmeldung = true;
                }
            }
            catch (Exception ex)
            {
                booRueckmeldung = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANBankleitzahlen_find2", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(booCon,con);
            }

            return booRueckmeldung;
        }


        /// <summary>
        /// Same as Find but keyed on the BIC. If several banks share one BIC, the last row read is
        /// kept.
        /// </summary>
        public bool FindBIC(string BIC, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            var con = FIMANDatenbank.GetConnection(LSQLServer);

            var booRueckmeldung = false;
            string SQL = "Select * from [FiBuBANKLEITZAHLEN] where bzBIC=@bzBIC";
            var com = FIMANDatenbank.Command(LSQLServer);
            com.Connection = con;
            var booCon = false;
            try
            {
                com.CommandText = SQL;
                FIMANDatenbank.GetTimeout(com, LMandant);

                com.Parameters.Add(FIMANDatenbank.Parameter("@bzBIC", DbType.String, LSQLServer, BIC));

                booCon = FIMANDatenbank.conOpen(con);
                DbDataReader dr = com.ExecuteReader();
                while (dr.Read())
                {
                    bzBLZ = FIMANDatenbank.StringMyDataReader(dr, "bzBLZ");
                    bzBIC = FIMANDatenbank.StringMyDataReader(dr, "bzBIC");
                    bzGUELTIGBIS = FIMANDatenbank.DatetimeMyDataReader(dr, "bzGUELTIGBIS");
                    bzBezeichnung = FIMANDatenbank.StringMyDataReader(dr, "bzBezeichnung");
                    bzKurzbezeichnung = FIMANDatenbank.StringMyDataReader(dr, "bzKurzbezeichnung");
                    bzPLZ = FIMANDatenbank.StringMyDataReader(dr, "bzPLZ");
                    bzOrt = FIMANDatenbank.StringMyDataReader(dr, "bzOrt");
                    bzBTX_Kennung = FIMANDatenbank.StringMyDataReader(dr, "bzBTX_Kennung");

                    //Neue Felder
                    mbzBIC = FIMANDatenbank.StringMyDataReader(dr, "bzBIC");
                    RZ = FIMANDatenbank.StringMyDataReader(dr, "RZ");
                    Organisation= FIMANDatenbank.StringMyDataReader(dr, "Organisation");
                    HBCIZugangDNS = FIMANDatenbank.StringMyDataReader(dr, "HBCIZugangDNS");
                    HBCIZugangIpAdresse= FIMANDatenbank.StringMyDataReader(dr, "HBCIZugangIpAdresse");
                    HBCIVersion= FIMANDatenbank.StringMyDataReader(dr, "HBCIVersion");
                    PinTanZugangURL = FIMANDatenbank.StringMyDataReader(dr, "PinTanZugangURL");
                    Version= FIMANDatenbank.StringMyDataReader(dr, "Version");
                    DatumLetzteAenderung = FIMANDatenbank.DatetimeMyDataReader(dr, "DatumLetzteAenderung");
                    ImportDatum = FIMANDatenbank.DatetimeMyDataReader(dr, "ImportDatum");

                    booRueckmeldung = true;
                }
            }
            catch (Exception ex)
            {
                booRueckmeldung = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANBankleitzahlen_findBIC", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(booCon,con);
            }

            return booRueckmeldung;
        }

        /// <summary>
        /// Importieren...
        /// </summary>
        /// <param name="Dateiname"></param>
        /// <param name="LSQLServer"></param>
        /// <param name="LMandant"></param>
        /// <returns></returns>
        public bool Importieren(string Dateiname, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            // Clears the table, then inserts each non-empty line directly. The fields are cut at
            // the ";" separators from left to right. A line with fewer separators than fields
            // makes IndexOf return -1 and Substring throw, which is rethrown after the table has
            // already been emptied.
            var booRueckmeldung = false;
            var d = 0;
            var l = 0;
            var trennzeichen = ";";
            if (File.Exists(Dateiname))
            {
                try
                {
                    LoeschenInhalt(LSQLServer, LMandant);
                    using (var sr = new StreamReader(Dateiname))
                    {
                        string des;
                        while ((des = sr.ReadLine()) != null)
                        {
                            if (des.Trim() != "")
                            {
                                //Trennzeichen zwischen BLZ und Bezeichnung
                                d = 1;
                                l = 0;
                                // The search starts at index 1, so a line needs a separator after
                                // its first character to be processed.
                                d = des.IndexOf(trennzeichen, d, StringComparison.Ordinal);
                                if (d > 0)
                                {
                                    d = des.IndexOf(trennzeichen, 1);
                                    bzBLZ = des.Substring(l, d - l);

                                    l = d + 1;
                                    d = des.IndexOf(trennzeichen, l);
                                    bzBezeichnung = des.Substring(l, d - l);

                                    l = d + 1;
                                    d = des.IndexOf(trennzeichen, l);
                                    bzKurzbezeichnung = des.Substring(l, d - l);

                                    l = d + 1;
                                    d = des.IndexOf(trennzeichen, l);
                                    bzPLZ = des.Substring(l, d - l);

                                    l = d + 1;
                                    d = des.IndexOf(trennzeichen, l);
                                    bzOrt = des.Substring(l, d - l);

                                    l = d + 1;
                                    d = des.IndexOf(trennzeichen, l);
                                    bzBTX_Kennung = des.Substring(l, d - l);
                                    if (Add(LSQLServer, LMandant))
                                        booRueckmeldung = true;
                                }
                            }
                        }
                    }
                }
                catch (Exception ex)
                {
                    FIMANLogging.WriteErrorLog("ERROR", "FIMANBankleitzahlen_importieren", ex);
                    throw;
                }
            }

            return booRueckmeldung;
        }


        /// <summary>
        /// Inserts this object's current property values using the given statement. Every parameter
        /// is added whether or not the statement names it. conClose receives the flag from conOpen,
        /// so the connection's open state is handed back as it was reported.
        /// </summary>
        private bool Add(string LStr_SQL, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            var booRetur = false;
            var com = FIMANDatenbank.Command(LSQLServer);
            com.CommandText = LStr_SQL;
            com.Connection = con;
            var booCon = false;
            try
            {
            com.Parameters.Add(FIMANDatenbank.Parameter("@bzBLZ", DbType.String, LSQLServer, bzBLZ));
            com.Parameters.Add(FIMANDatenbank.Parameter("@bzBIC", DbType.String, LSQLServer, bzBIC));
            com.Parameters.Add(FIMANDatenbank.Parameter("@bzGUELTIGBIS", DbType.DateTime, LSQLServer, bzGUELTIGBIS));
            com.Parameters.Add(FIMANDatenbank.Parameter("@bzBezeichnung", DbType.String, LSQLServer, bzBezeichnung));
            com.Parameters.Add(FIMANDatenbank.Parameter("@bzKurzbezeichnung", DbType.String, LSQLServer, bzKurzbezeichnung));
            com.Parameters.Add(
                FIMANDatenbank.Parameter("@bzPLZ", DbType.String, LSQLServer, bzPLZ));
            com.Parameters.Add(
                FIMANDatenbank.Parameter("@bzOrt", DbType.String, LSQLServer, bzOrt));
            com.Parameters.Add(FIMANDatenbank.Parameter("@bzBTX_Kennung", DbType.String, LSQLServer, bzBTX_Kennung));
            com.Parameters.Add(FIMANDatenbank.Parameter("@RZ", DbType.String, LSQLServer, RZ));
            com.Parameters.Add(FIMANDatenbank.Parameter("@Organisation", DbType.String, LSQLServer, Organisation));
            com.Parameters.Add(FIMANDatenbank.Parameter("@HBCIZugangDNS", DbType.String, LSQLServer, HBCIZugangDNS));
            com.Parameters.Add(FIMANDatenbank.Parameter("@HBCIZugangIpAdresse", DbType.String, LSQLServer,HBCIZugangIpAdresse));
            com.Parameters.Add(FIMANDatenbank.Parameter("@HBCIVersion", DbType.String, LSQLServer, HBCIVersion));
            com.Parameters.Add(FIMANDatenbank.Parameter("@PinTanZugangURL", DbType.String, LSQLServer,PinTanZugangURL));
            com.Parameters.Add(FIMANDatenbank.Parameter("@Version", DbType.String, LSQLServer, Version));
            com.Parameters.Add(FIMANDatenbank.Parameter("@DatumLetzteAenderung", DbType.DateTime, LSQLServer,  DatumLetzteAenderung));
            com.Parameters.Add(FIMANDatenbank.Parameter("@ImportDatum", DbType.DateTime, LSQLServer, ImportDatum));
           

            FIMANDatenbank.GetTimeout(com, LMandant);

            booCon = FIMANDatenbank.conOpen(con);

            com.ExecuteNonQuery();
            booRetur = true;
            }
            catch (Exception ex)
            {
                booRetur = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANBankleitzahlen_add2", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(booCon, con);
            }
            return booRetur;
        }

        /// <summary>
        /// Each call opens its own connection for one row, so the line-by-line imports issue one
        /// round trip per bank.
        /// </summary>
        public bool Add(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string LStr_SQL = "INSERT INTO [FiBuBANKLEITZAHLEN] ( bzBLZ, bzBIC, bzGUELTIGBIS, bzBezeichnung, bzKurzbezeichnung, bzPLZ, bzOrt, RZ, Organisation, HBCIZugangDNS, HBCIZugangIpAdresse, HBCIVersion, PinTanZugangURL, Version, DatumLetzteAenderung, bzBTX_Kennung) Values (@bzBLZ,@bzBIC,@bzGUELTIGBIS,@bzBezeichnung,@bzKurzbezeichnung,@bzPLZ,@bzOrt,@RZ,@Organisation,@HBCIZugangDNS,@HBCIZugangIpAdresse,@HBCIVersion,@PinTanZugangURL,@Version,@DatumLetzteAenderung,@bzBTX_Kennung)";
            var con = FIMANDatenbank.GetConnection(LSQLServer);
            return Add(LStr_SQL, con, LMandant, LSQLServer);
        }

        /// <summary>
        ///     Löschen
        /// </summary>
        /// <param name="con"></param>
        /// <returns></returns>
        private bool LoeschenInhalt(SqlConnection con, FIMANMandant LMandant)
        {
            var booRetur = false;

            var sql = "DELETE FROM [FiBuBANKLEITZAHLEN]";
            var com = new SqlCommand(sql, con);

            var booCon = false;

            try
            {
                booCon = FIMANDatenbank.conOpen(con);
                com.Connection = con;
                com.CommandText = sql;
                com.ExecuteNonQuery();
                booRetur = true;
            }
            catch (Exception ex)
            {
                booRetur = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANBankleitzahlen_loeschenInhalt", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(booCon, con);
            }

            return booRetur;
        }

        /// <summary>
        /// Löschen...
        /// </summary>
        /// <param name="con"></param>
        /// <returns></returns>
        private bool LoeschenInhalt(SqlCeConnection con, FIMANMandant LMandant)
        {
            var booRetur = false;

            var sql = "DELETE FROM [FiBuBANKLEITZAHLEN]";
            var com = new SqlCeCommand(sql, con);

            var booCon = false;

            try
            {
                booCon = FIMANDatenbank.conOpen(con);
                com.Connection = con;
                com.CommandText = sql;
                com.ExecuteNonQuery();
                booRetur = true;
            }
            catch (Exception ex)
            {
                booRetur = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANBankleitzahlen_loeschenInhalt2", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(booCon, con);
            }

            return booRetur;
        }

        public bool LoeschenInhalt(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            var con = FIMANDatenbank.GetConnection(LSQLServer);

            return LoeschenInhalt(con, LMandant, LSQLServer);
        }

        /// <summary>
        /// Deletes every row of the bank code table without a filter. Success is written to the log
        /// as INFO. The method returns true or throws, never false.
        /// </summary>
        private bool LoeschenInhalt(DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {

            var booRetur = false;

            var sql = "DELETE FROM [FiBuBANKLEITZAHLEN]";
            var com = FIMANDatenbank.Command(LSQLServer);
            com.CommandText = sql;
            com.Connection = con;
            var booCon = false;

            try
            {
                FIMANDatenbank.GetTimeout(com, LMandant);
                booCon = FIMANDatenbank.conOpen(con);
                com.Connection = con;
                com.CommandText = sql;
                com.ExecuteNonQuery();
                FIMANLogging.WriteErrorLog("INFO",
                    "FIMANBankleitzahlen_loeschenInhalt",
                    "Löschen der Bankleitzahlen-Tabelle BLZ war erfolgreich");
                booRetur = true;
            }
            catch (Exception ex)
            {
                booRetur = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANBankleitzahlen_loeschenInhalt", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(booCon, con);
            }

            return booRetur;
        }

        /// <summary>
        /// Builds the in-memory table whose column names must match [BLZImport] for the command
        /// builder and the SELECT list in SQLCommandBLZ. The bzID column is left unset by
        /// Uebernahme.
        /// </summary>
        public static DataTable CreateImportTable(string strTabellenName)
        {
            var dtImport = new DataTable(strTabellenName);
            try
            {
                DataColumn dc = null;
                dc = ImportSpalte(dc, "System.Int32", "bzID", false);
                dtImport.Columns.Add(dc);
                dc = ImportSpalte(dc, "System.String", "bzBLZ", false);
                dtImport.Columns.Add(dc);
                dc = ImportSpalte(dc, "System.String", "bzBIC", false);
                dtImport.Columns.Add(dc);
                dc = ImportSpalte(dc, "System.DateTime", "bzGUELTIGBIS", false);
                dtImport.Columns.Add(dc);
                dc = ImportSpalte(dc, "System.String", "bzBezeichnung", false);
                dtImport.Columns.Add(dc);
                dc = ImportSpalte(dc, "System.String", "bzKurzbezeichnung", false);
                dtImport.Columns.Add(dc);
                dc = ImportSpalte(dc, "System.String", "bzPLZ", false);
                dtImport.Columns.Add(dc);
                dc = ImportSpalte(dc, "System.String", "bzOrt", false);
                dtImport.Columns.Add(dc);
                dc = ImportSpalte(dc, "System.String", "RZ", false);
                dtImport.Columns.Add(dc);
                dc = ImportSpalte(dc, "System.String", "Organisation", false);
                dtImport.Columns.Add(dc);
                dc = ImportSpalte(dc, "System.String", "HBCIZugangDNS", false);
                dtImport.Columns.Add(dc);
                dc = ImportSpalte(dc, "System.String", "HBCIZugangIpAdresse", false);
                dtImport.Columns.Add(dc);
                dc = ImportSpalte(dc, "System.String", "HBCIVersion", false);
                dtImport.Columns.Add(dc);
                dc = ImportSpalte(dc, "System.String", "PinTanZugangURL", false);
                dtImport.Columns.Add(dc);
                dc = ImportSpalte(dc, "System.String", "Version", false);
                dtImport.Columns.Add(dc);
                dc = ImportSpalte(dc, "System.DateTime", "DatumLetzteAenderung", false);
                dtImport.Columns.Add(dc);
                dc = ImportSpalte(dc, "System.DateTime", "ImportDatum", false);
                dtImport.Columns.Add(dc);
                dc = ImportSpalte(dc, "System.String", "bzBTX_Kennung", false);
                dtImport.Columns.Add(dc);
                var PrimaryKeys = new DataColumn[1];

                PrimaryKeys[0] = dtImport.Columns["Nr"];
                dtImport.PrimaryKey = PrimaryKeys;
            }
            catch (Exception ex)
            {
                dtImport = null;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANBankleitzahlen_CreateImportTable", ex);
                throw;
            }

            return dtImport;
        }

        /// <summary>
        /// The incoming dc is ignored and replaced by a new column. Type names must be full names
        /// such as "System.String", because Type.GetType resolves them.
        /// </summary>
        private static DataColumn ImportSpalte(DataColumn dc, string LStrTyp, string LStrSpaltennamen, bool LBooUnique)
        {
            try
            {
                dc = new DataColumn();
                dc.DataType = Type.GetType(LStrTyp);
                dc.ColumnName = LStrSpaltennamen;
                dc.Unique = LBooUnique;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANBankleitzahlen_DataColumn_ImportSpalte", ex);
                throw;
            }
            return dc;
        }

        /// <summary>
        ///     Importieren...
        /// </summary>
        /// <param name="Dateiname"></param>
        /// <returns></returns>
        public double ImportierenAlle(string Dateiname, int IntDatenbankFormat, SQLDatenbank LSQLServer, string LStr_Bankleitzahlen_Datei, FIMANMandant LMandant, bool LBoo_vorher_loeschen)
        {
            var booRueckmeldung = false;
            double NrBankleitzahlen = 0;
            var LStr_Anbieter = "BLZ";
            try
            {
                if (File.Exists(Dateiname))
                {
                    // When clearing is not requested, the import still runs. Existing rows are
                    // kept, and the NOT EXISTS check in SQLCommandBLZ skips pairs that are already
                    // stored.
                    var loeschen = false;
                    if (LBoo_vorher_loeschen)
                    {
                        // Clears the whole target table before the file is parsed. If parsing
                        // later throws, the table stays empty.
                        loeschen = LoeschenInhalt(LSQLServer, LMandant);
                    }
                    else
                    {
                        loeschen = true;
                    }

                    if (loeschen)
                    {
                        var DTImport = CreateImportTable(LStr_Anbieter);
                        using (var sr = new StreamReader(Dateiname))
                        {
                            var reader = sr;
                            var firstLine = reader.ReadLine();
                            // The format is chosen by comparing the whole first line exactly,
                            // including spaces and umlauts. A header that differs in any character
                            // falls to default, which only logs. The then empty table is still
                            // saved, and the result is 0.
                            switch (firstLine)
                            {
                                // This header is the format with "Gültig bis" in column 13. It is
                                // parsed positionally by Erkennung_Bankleitzahlen2012.
                                case "Bankleitzahl;Merkmal;Bezeichnung;PLZ;Ort;Kurzbezeichnung;PAN;BIC;Prüfzifferberechnungs-methode;Datensatz-nummer;Änderungs-kennzeichen;Bankleitzahl-löschung;Nachfolge-Bankleitzahl;Gültig bis":
                                    Erkennung_Bankleitzahlen2012(ref booRueckmeldung, ref DTImport, reader);
                                    break;
                                // These headers all lead to the 27-column parser. They differ only
                                // in padding and in how the "Änderung" umlaut was read.
                                case "Nr.;BLZ;BIC;Institut;Ort;RZ;Organisation;HBCI-Zugang DNS;HBCI- Zugang     IP-Adresse;HBCI-Version;DDV;RDH-1;RDH-2;RDH-3;RDH-4;RDH-5;RDH-6;RDH-7;RDH-8;RDH-9;RDH-10;RAH-7;RAH-9;RAH-10;PIN/TAN-Zugang URL;Version;Datum letzte ?nderung":
                                case "Nr.;BLZ   ;BIC        ;Institut                     ;Ort                   ;RZ ;Organisation;HBCI-Zugang DNS;HBCI- Zugang     IP-Adresse;HBCI-Version;DDV;RDH-1;RDH-2;RDH-3;RDH-4;RDH-5;RDH-6;RDH-7;RDH-8;RDH-9;RDH-10;RAH-7;RAH-9;RAH-10;PIN/TAN-Zugang URL;Version;Datum letzte ?nderung\r\n":
                                case "Nr.;BLZ   ;BIC        ;Institut                     ;Ort                   ;RZ ;Organisation;HBCI-Zugang DNS;HBCI- Zugang     IP-Adresse;HBCI-Version;DDV;RDH-1;RDH-2;RDH-3;RDH-4;RDH-5;RDH-6;RDH-7;RDH-8;RDH-9;RDH-10;RAH-7;RAH-9;RAH-10;PIN/TAN-Zugang URL;Version;Datum letzte ?nderung":

                                case "Nr.;BLZ;BIC;Institut;Ort;RZ;Organisation;HBCI-Zugang DNS;HBCI- Zugang     IP-Adresse;HBCI-Version;DDV;RDH-1;RDH-2;RDH-3;RDH-4;RDH-5;RDH-6;RDH-7;RDH-8;RDH-9;RDH-10;RAH-7;RAH-9;RAH-10;PIN/TAN-Zugang URL;Version;Datum letzte Änderung":
                                    Erkennung_Bankleitzahlen2020(ref booRueckmeldung, ref DTImport, reader);
                                    break;
                                default:
                                    FIMANLogging.WriteErrorLog("ERROR",
                                        "FIMANBankleitzahlen_importierenAlle",
                                        @"Der Import für die Bankleitzahlen konnte nicht erkannt werden");
                                    break;
                            }
                        }

                        // The staged rows are only written after the whole file has been read into
                        // DTImport.
                        var LStrSQL = SQLCommandBLZ();
                        NrBankleitzahlen = Import_BankleitzahlenDataTable(LStrSQL, true, DTImport, LStr_Anbieter, LSQLServer, LMandant);
                    }
                    else
                    {
                        FIMANLogging.WriteErrorLog("ERROR",
                            "FIMANBankleitzahlen_importierenAlle",
                            @"Es war kein Löschen der BLZ-Tabelle möglich.");
                    }
                }
                else
                {
                    FIMANLogging.WriteErrorLog("ERROR",
                        "FIMANBankleitzahlen_importierenAlle",
                        @"Die Datei fehlt: " + Dateiname);
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANBankleitzahlen_ImportierenAlle", ex);
                throw;
            }

            return NrBankleitzahlen;
        }

        /// <summary>
        ///     Erkennung 2020...
        /// </summary>
        /// <param name="booRueckmeldung"></param>
        /// <param name="DTImport"></param>
        /// <param name="reader"></param>
        private static void Erkennung_Bankleitzahlen2020(ref bool booRueckmeldung, ref DataTable DTImport,
                    StreamReader reader)
        {
            string des;
            while ((des = reader.ReadLine()) != null)
            {
                if (des.Trim() != "")
                {
                var objBLZListe = new FIMANBankleitzahlen();
                    try
                    {
                        var items = des.Split(new[] { ';' });
                        // Only lines with exactly 27 fields, matching the header, are taken. Any
                        // other line is skipped silently. Index 0 holds the running number and is
                        // not stored.
                        if (items.Length == 27)
                        {
                            objBLZListe.bzBLZ = FENROLORSettings.HTML_Wandler(items[1]);
                            objBLZListe.bzBezeichnung = FENROLORSettings.HTML_Wandler(items[3]);
                            objBLZListe.bzPLZ = "";
                            objBLZListe.bzOrt = FENROLORSettings.HTML_Wandler(items[4]);
                            objBLZListe.bzKurzbezeichnung = "";
                            objBLZListe.bzBIC = FENROLORSettings.HTML_Wandler(items[2]);
                            objBLZListe.RZ = FENROLORSettings.HTML_Wandler(items[5]);
                            objBLZListe.Organisation = FENROLORSettings.HTML_Wandler(items[6]);
                            objBLZListe.HBCIZugangDNS = FENROLORSettings.HTML_Wandler(items[7]);
                            objBLZListe.HBCIZugangIpAdresse = FENROLORSettings.HTML_Wandler(items[8]);
                            objBLZListe.HBCIVersion = FENROLORSettings.HTML_Wandler(items[9]);
                            // Indices 10 to 23 hold the DDV, RDH and RAH columns, which are not
                            // stored. Index 24 is the PIN/TAN URL, 25 the version and 26 the
                            // change date.
                            objBLZListe.PinTanZugangURL = FENROLORSettings.HTML_Wandler(items[24]); 
                            objBLZListe.Version = FENROLORSettings.HTML_Wandler(items[25]);
                            // An empty change date falls back to the import time.
                            if (items[26] != "")
                            {
                                objBLZListe.DatumLetzteAenderung = Helper.ConvertToDate(FENROLORSettings.HTML_Wandler(items[26]));
                            }
                            else
                            {
                                objBLZListe.DatumLetzteAenderung = DateTime.Now;
                            }
                            objBLZListe.ImportDatum = DateTime.Now;
                            // Validity is set to five years after the import time. An import run
                            // now therefore yields a bzGUELTIGBIS five years later.
                            DateTime joe = DateTime.Now;
                            joe = joe.AddYears(5);
                            objBLZListe.bzGUELTIGBIS = joe;
                            objBLZListe.bzBTX_Kennung = "";

                            // Rows without a bank code are dropped.
                            if (objBLZListe.bzBLZ != "")
                            {
                                // Verwende den externen Import...
                                DTImport = objBLZListe.Uebernahme(DTImport);
                                booRueckmeldung = true;
                            }
                        }
                    }
                    catch (Exception ex)
                    {
                        FIMANLogging.WriteErrorLog("ERROR", "FIMANBankleitzahlen_importierenAlle", ex);
                        throw;
                    }
                }
            }
        }

        /// <summary>
        /// Erkennen der Datei .txt...
        /// </summary>
        /// <param name="booRueckmeldung"></param>
        /// <param name="DTImport"></param>
        /// <param name="reader"></param>
        private static void Erkennung_Bankleitzahlen2012(ref bool booRueckmeldung, ref DataTable DTImport,
            StreamReader reader)
        {
            string des;
            while ((des = reader.ReadLine()) != null)
            {
                if (des.Trim() != "")
                {
                    var objBLZListe = new FIMANBankleitzahlen();
                    try
                    {
                        // No field count is checked here. A line with fewer than 14 fields throws
                        // when an index is read, which is logged and rethrown and aborts the whole
                        // import.
                        var items = des.Split(new[] { ';' });
                        // Positions follow the header: 0 Bankleitzahl, 2 Bezeichnung, 3 PLZ, 4
                        // Ort, 5 Kurzbezeichnung, 7 BIC and 13 Gültig bis.
                        objBLZListe.bzBLZ = FENROLORSettings.HTML_Wandler(items[0]);
                        objBLZListe.bzBezeichnung = FENROLORSettings.HTML_Wandler(items[2]);
                        objBLZListe.bzPLZ = FENROLORSettings.HTML_Wandler(items[3]);
                        objBLZListe.bzOrt = FENROLORSettings.HTML_Wandler(items[4]);
                        objBLZListe.bzKurzbezeichnung = FENROLORSettings.HTML_Wandler(items[5]);
                        objBLZListe.bzBIC = FENROLORSettings.HTML_Wandler(items[7]);
                        //Neue Felder
                        objBLZListe.RZ = "";
                        objBLZListe.Organisation = "";
                        objBLZListe.HBCIZugangDNS = "";
                        objBLZListe.HBCIZugangIpAdresse = "";
                        objBLZListe.HBCIVersion = "";
                        objBLZListe.PinTanZugangURL = "";
                        objBLZListe.Version = "";
                        objBLZListe.DatumLetzteAenderung = DateTime.Now;
                        objBLZListe.ImportDatum = DateTime.Now;

                    DateTime blz = DateTime.Now;
                        // TryParse uses the current culture. A value that cannot be parsed sets
                        // the validity to the import time.
                        if (DateTime.TryParse(FENROLORSettings.HTML_Wandler(items[13]), out blz))
                        {
                            objBLZListe.bzGUELTIGBIS = blz;
                        }
                        else
                        {
                            objBLZListe.bzGUELTIGBIS = DateTime.Now;
                        }

                        objBLZListe.bzBTX_Kennung = "";


                        // Verwende den externen Import...
                        DTImport = objBLZListe.Uebernahme(DTImport);
                        booRueckmeldung = true;

                    }
                    catch (Exception ex)
                    {
                        FIMANLogging.WriteErrorLog("ERROR", "FIMANBankleitzahlen_importierenAlle", ex);
                        throw;
                    }
                }
            }
        }


        /// <summary>
        ///     Die DataTable in Datenbank speichern...
        /// </summary>
        /// <param name="LStrSQL"></param>
        /// <param name="LBoo_EinlesenKorrekt"></param>
        /// <param name="DTImport"></param>
        /// <param name="LStr_Anbieter"></param>
        /// <param name="LSQLServer"></param>
        /// <param name="LMandant"></param>
        /// <returns></returns>
        public double Import_BankleitzahlenDataTable(string LStrSQL, bool LBoo_EinlesenKorrekt, DataTable DTImport, string LStr_Anbieter, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            double j = 0;
            try
            {
                // With false, nothing is saved, and the result stays 0.
                if (LBoo_EinlesenKorrekt) // die Datei wurde erkannt...
                {
                    // A DataTable can belong to only one DataSet. Passing a table that is already
                    // in another DataSet throws ArgumentException.
                    var ds = new DataSet();
                    ds.Tables.Add(DTImport);
                    j = SaveDataTable(DTImport, LStrSQL,LSQLServer,LMandant);

                    FIMANLogging.WriteErrorLog("INFO", "FIMANBankleitzahlen_Import_BankleitzahlenDataTable", @"Bankleitzahlen-Import erkannt:" + j.ToString());

                }
                else
                {
                    FIMANLogging.WriteErrorLog("ERROR", "FIMANBankleitzahlen_Import_BankleitzahlenDataTable", @"Das Einlesen der Daten war nicht erfolgreich.");
                    LBoo_EinlesenKorrekt = false;
                }
            }
            catch (Exception fe)
            {
                LBoo_EinlesenKorrekt = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANBankleitzahlen_Import_BankleitzahlenDataTable",fe);
                throw;
            }

            return j;
        }

        /// <summary>
        /// Writes the parsed rows into the database in three steps on one connection: empty
        /// [BLZImport], bulk insert the DataTable into it, then run LStrSQL to copy into the target
        /// table. The return value is the row count reported by that last statement, so it counts
        /// only newly copied rows. Any failure is logged and rethrown, so callers never receive the
        /// -1.
        /// </summary>
        public static int SaveDataTable(DataTable dtImport, string LStrSQL, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            int retVal = -1;
            var con = FIMANDatenbank.GetConnection(LSQLServer);
            var com = FIMANDatenbank.Command(LSQLServer);
            com.CommandText = LStrSQL;
            com.Connection = con;

            var da = FIMANDatenbank.DataAdapter(LSQLServer, LStrSQL,con);
            bool booCon = false;
            try
            {
                booCon = FIMANDatenbank.conOpen(con);
                // The staging table is emptied first so rows left from an earlier run are not
                // copied again by the NOT EXISTS statement.
                string LStr_SQL = "DELETE FROM [BLZImport]";
                com.CommandText = LStr_SQL;
                com.Connection = con;
                FIMANDatenbank.GetTimeout(com, LMandant);
                com.ExecuteNonQuery();

                // The command builder derives its INSERT command from this SELECT, so the
                // DataTable column names must match [BLZImport].
                da = FIMANDatenbank.DataAdapter(LSQLServer, "", con);
                da.SelectCommand.CommandText = "SELECT * FROM [BLZImport]";
                da.SelectCommand.CommandType = CommandType.Text;
                FIMANDatenbank.CommandBuilder(LSQLServer, da);

                // Rows created with NewRow and Rows.Add are in the Added state, so Update issues
                // one INSERT per row into the staging table.
                da.Update(dtImport);


                com = FIMANDatenbank.Command(LSQLServer);
                com.CommandText = LStrSQL;
                com.Connection = con;
                FIMANDatenbank.GetTimeout(com, LMandant);
                com.CommandType = CommandType.Text;
                // ExecuteNonQuery returns the rows inserted by the copy, for example 3 when 3 of
                // 10 staged rows were not yet present.
                retVal = com.ExecuteNonQuery();
                
            }
            catch (Exception ex)
            {
                retVal = -1;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANBankleitzahlen_SaveDataTable", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(booCon, con);
            }

            return retVal;
        }

        /// <summary>
        /// Builds the statement that moves rows from the staging table [BLZImport] into
        /// [FiBuBANKLEITZAHLEN]. A staged row is skipped only when a row with the same bzBLZ and
        /// the same bzBezeichnung already exists. The same code with a different name is inserted
        /// as a new row. Duplicates inside the staging table are not filtered against each other.
        /// The column lists must stay in the same order as each other and must match the columns
        /// built in CreateImportTable.
        /// </summary>
        public static string SQLCommandBLZ()
        {
            string erg =
                    "Insert into [FiBuBANKLEITZAHLEN] " +
                     "     (" +
                     "                              bzBLZ," +
                     "                         bzBIC," +
                     "                         bzGUELTIGBIS," +
                     "                  bzBezeichnung," +
                     "                 bzKurzbezeichnung," +
                     "             bzPLZ," +
                     "                         bzOrt," +
                     "                         RZ," +
                     "                            Organisation," +
                     "                  HBCIZugangDNS," +
                     "                 HBCIZugangIpAdresse," +
                     "           HBCIVersion," +
                     "                   PinTanZugangURL," +
                     "               Version," +
                     "                       DatumLetzteAenderung," +
                     "          ImportDatum," +
                     "                   bzBTX_Kennung" +
                     "                  )" +
                     "                                  Select " +
                     " bzBLZ," +
                     "                     bzBIC," +
                     "                     bzGUELTIGBIS," +
                     "              bzBezeichnung," +
                     "             bzKurzbezeichnung," +
                     "         bzPLZ," +
                     "                     bzOrt," +
                     "                     RZ," +
                     "                        Organisation," +
                     "              HBCIZugangDNS," +
                     "             HBCIZugangIpAdresse," +
                     "       HBCIVersion," +
                     "               PinTanZugangURL," +
                     "           Version," +
                     "                   DatumLetzteAenderung," +
                     "      ImportDatum," +
                     "               bzBTX_Kennung" +
                     "               from [BLZImport]" +
                     "           where NOT EXISTS" +
                     "                   (" +
                     "                                  Select bzBLZ, bzBezeichnung from [FiBuBANKLEITZAHLEN]" +
                     "                WHERE BLZImport.bzBLZ          = FiBuBANKLEITZAHLEN.bzBLZ" +
                     "            AND   BLZImport.bzBezeichnung  = FiBuBANKLEITZAHLEN.bzBezeichnung" +
                     "    )" +
                     "                                                            ";

            return erg;
        }

        /// <summary>
        /// Appends one row built from this object's properties to DTImport and returns the same
        /// table. Name, short name, place, RZ and organisation pass through Help.HTML_darstellen.
        /// The codes and the BIC are stored as read. The column names must exist in the table from
        /// CreateImportTable, otherwise the indexer throws.
        /// </summary>
        public DataTable Uebernahme(DataTable DTImport)
        {
            try
            {
                DataRow dr = null;
                dr = DTImport.NewRow();
                dr["bzBLZ"] = bzBLZ;
                dr["bzBIC"] = bzBIC;
                dr["bzGUELTIGBIS"] = bzGUELTIGBIS;
                dr["bzBezeichnung"] = Help.HTML_darstellen(bzBezeichnung);
                dr["bzKurzbezeichnung"] = Help.HTML_darstellen(bzKurzbezeichnung);
                dr["bzPLZ"] = bzPLZ;
                dr["bzOrt"] = Help.HTML_darstellen(bzOrt);
                //neue Felder

                dr["RZ"] = Help.HTML_darstellen(RZ);
                dr["Organisation"] = Help.HTML_darstellen(Organisation);
                dr["HBCIZugangDNS"] = HBCIZugangDNS;
                dr["HBCIZugangIpAdresse"] = HBCIZugangIpAdresse;
                dr["HBCIVersion"] = HBCIVersion;
                dr["PinTanZugangURL"] = PinTanZugangURL;
                dr["Version"] = Version;
                dr["DatumLetzteAenderung"] = DatumLetzteAenderung;
                dr["ImportDatum"] = ImportDatum;

                dr["bzBTX_Kennung"] = bzBTX_Kennung;
                DTImport.Rows.Add(dr);
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANBankleitzahlen_Uebernahme", ex);
                throw;
            }
            return DTImport;
        }




        /// <summary>
        /// Legacy der alte Import der Bundesbank...
        /// </summary>
        /// <param name="Dateiname"></param>
        /// <param name="IntDatenbankFormat"></param>
        /// <param name="con"></param>
        /// <param name="LSQLServer"></param>
        /// <param name="LMandant"></param>
        /// <returns></returns>
        public bool Importieren(string Dateiname, int IntDatenbankFormat, DbConnection con, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            // Clears the table, then inserts each line with a separator as one row. BTX_Kennung is
            // always empty here. The result is true once at least one row was added.
            var booRueckmeldung = false;
            var d = 0;
            var l = 0;
            var trennzeichen = ";";
            try
            {
                if (File.Exists(Dateiname))
                    if (LoeschenInhalt(LSQLServer, LMandant))
                        using (var sr = new StreamReader(Dateiname))
                        {
                            string des;
                            while ((des = sr.ReadLine()) != null)
                                if (des.Trim() != "")
                                {
                                    //Trennzeichen zwischen BLZ und Bezeichnung
                                    d = 1;
                                    // Here the bank code starts at position 0 and runs up to the
                                    // first separator after position 1.
                                    l = 0;
                                    d = des.IndexOf(trennzeichen, d, StringComparison.Ordinal);
                                    if (d > 0)
                                        try
                                        {
                                            d = des.IndexOf(trennzeichen, 1);
                                            bzBLZ = des.Substring(l, d - l);

                                            l = d + 1;
                                            d = des.IndexOf(trennzeichen, l);
                                            bzBezeichnung = des.Substring(l, d - l);

                                            l = d + 1;
                                            d = des.IndexOf(trennzeichen, l);
                                            bzKurzbezeichnung = des.Substring(l, d - l);

                                            l = d + 1;
                                            d = des.IndexOf(trennzeichen, l);
                                            bzPLZ = des.Substring(l, d - l);

                                            l = d + 1;
                                            d = des.IndexOf(trennzeichen, l);
                                            bzOrt = des.Substring(l, d - l);

                                            // The text after Ort is not read. Only five fields are
                                            // taken from each line.
                                            l = d + 1;
                                            bzBTX_Kennung = "";
                                            // A failed insert throws, so later lines are not
                                            // processed and the already cleared table stays partly
                                            // filled.
                                            if (Add(LSQLServer, LMandant))
                                                booRueckmeldung = true;
                                        }
                                        catch (Exception ex)
                                        {
                                            FIMANLogging.WriteErrorLog("ERROR",
                                                "FIMANBankleitzahlen_Importieren",
                                                ex);
                                            throw;
                                        }
                                }
                        }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANBankleitzahlen_importieren", ex);
                throw;
            }

            return booRueckmeldung;
        }
    }
}
