using System;
using System.Collections.Generic;
using System.Data;
using System.Data.Common;
using System.Linq;

namespace FIMAN
{
    /// <summary>
    /// Einkommensspiegel
    /// </summary>
    public class FIMANEinkommensSpiegel
    {

        /// <summary>
        /// eindeutige Nummer
        /// </summary>
        public int NR { get; set; }
        /// <summary>
        /// Jahr
        /// </summary>
        public int JAHR { get; set; }
        /// <summary>
        /// Einkommensteuer
        /// </summary>
        public double EINKOMMENSTEUER { get; set; }
        /// <summary>
        /// Kirchensteuer
        /// </summary>
        public double KIRCHENSTEUER { get; set; }
        /// <summary>
        /// Soli
        /// </summary>
        public double SOLI { get; set; }
        /// <summary>
        /// Einkommen aus Land- und Forstwirtschaft
        /// </summary>
        public double EINKOMMEN_LANDFORST { get; set; }
        /// <summary>
        ///  Einkommen aus Gewerbebetrieb
        /// </summary>
        public double EINKOMMEN_GEWERBE { get; set; }
        /// <summary>
        /// Einkommen aus selbstständiger Arbeit
        /// </summary>
        public double EINKOMMEN_SELBSTAENDIG { get; set; }
        /// <summary>
        /// Einkommen aus nichtselbstständiger Arbeit
        /// </summary>
        public double EINKOMMEN_NICHTSELBSTIG { get; set; }
        /// <summary>
        /// Einkommen aus Kapitalvermögen
        /// </summary>
        public double EINKOMMEN_KAPITAL { get; set; }
        /// <summary>
        /// Einkommen aus Vermietung/Verpachtung
        /// </summary>
        public double EINKOMMEN_VERMIETUNG { get; set; }
        /// <summary>
        /// Einkommen aus sonstige Einkünfte
        /// </summary>
        public double EINKOMMEN_SONSTIGE { get; set; }
        /// <summary>
        /// Einkommens Gesamt
        /// </summary>
        public double EINKOMMEN_GESAMT { get; set; }
        /// <summary>
        ///Werbungskosten aus Land_ und Forstwirtschaft
        /// </summary>
        public double WERBUNG_LANDFORST { get; set; }
        /// <summary>
        /// Werbungskosten Gewerbebetrieb
        /// </summary>
        public double WERBUNG_GEWERBE { get; set; }
        /// <summary>
        /// Werbungskosten selbstständige Arbeit
        /// </summary>
        public double WERBUNG_SELBSTAENDIG { get; set; }
        /// <summary>
        /// Werbungskosten nichtselbständige Arbeit
        /// </summary>
        public double WERBUNG_NICHTSELBSTIG { get; set; }
        /// <summary>
        /// Werbungskosten ausm Kapitaleinkommen
        /// </summary>
        public double WERBUNG_KAPITAL { get; set; }
        /// <summary>
        /// Werbungskosten aus Vermietung/Verpachtung
        /// </summary>
        public double WERBUNG_VERMIETUNG { get; set; }

        /// <summary>
        /// Werbungskosten aus sonstigen Einkünfte
        /// </summary>
        public double WERBUNG_SONSTIGE { get; set; }
        /// <summary>
        /// Werbungskosten gesamt
        /// </summary>
        public double WERBUNG_GESAMT { get; set; }
        /// <summary>
        /// zu versteuenendes Einkommen
        /// </summary>
        public double EINKOMMEN_VERSTEUERN { get; set; }
        /// <summary>
        /// Sonderausgaben
        /// </summary>
        public double SONDERAUSGABEN { get; set; }
        /// <summary>
        /// Vorsorgeaufwendungen
        /// </summary>
        public double VORSORGE { get; set; }

        /// <summary>
        /// Anmerkung /Hinweis
        /// </summary>
        public string INFO { get; set; }


        /// <summary>
        /// Konto eindeutige Nummer
        /// </summary>
        public string Konto { get; set; }
        /// <summary>
        /// Flag 1
        /// </summary>
        public int index1 { get; set; }
        /// <summary>
        /// Flag 2
        /// </summary>
        public int index2 { get; set; }
        /// <summary>
        /// Währung
        /// </summary>
        public string Waehrung { get; set; }


        /// <summary>
        /// Writes every column of the row whose NR matches, so all properties must be loaded first
        /// (for example through read) or stored values are overwritten with defaults. Returns false
        /// without touching the database when NR is 0 or negative. Database errors are rethrown, so
        /// false never means a failed write.
        /// </summary>
        public bool Change(SQLDatenbank LSQLServer,  FIMANMandant LMandant)
        {
            string cmdText2 = "";

            bool success = false;

            // Runs before the check on NR and before the parameters are built. The caller's INFO
            // and Waehrung are shortened in place even when no update follows.
            Pruefen(LSQLServer);

            if (NR > 0)
            {
                cmdText2 = "";
                cmdText2 = cmdText2 + " Update [EinkommensSpiegel] set ";
                cmdText2 = cmdText2 + "JAHR                    = @JAHR,";
                cmdText2 = cmdText2 + "EINKOMMENSTEUER         = @EINKOMMENSTEUER,";
                cmdText2 = cmdText2 + "KIRCHENSTEUER           = @KIRCHENSTEUER,";
                cmdText2 = cmdText2 + "SOLI                    = @SOLI,";
                cmdText2 = cmdText2 + "EINKOMMEN_LANDFORST     = @EINKOMMEN_LANDFORST,";
                cmdText2 = cmdText2 + "EINKOMMEN_GEWERBE       = @EINKOMMEN_GEWERBE,";
                cmdText2 = cmdText2 + "EINKOMMEN_SELBSTAENDIG  = @EINKOMMEN_SELBSTAENDIG,";
                cmdText2 = cmdText2 + "EINKOMMEN_NICHTSELBSTIG = @EINKOMMEN_NICHTSELBSTIG,";
                cmdText2 = cmdText2 + "EINKOMMEN_KAPITAL       = @EINKOMMEN_KAPITAL,";
                cmdText2 = cmdText2 + "EINKOMMEN_VERMIETUNG    = @EINKOMMEN_VERMIETUNG,";
                cmdText2 = cmdText2 + "EINKOMMEN_SONSTIGE      = @EINKOMMEN_SONSTIGE,";
                cmdText2 = cmdText2 + "EINKOMMEN_GESAMT        = @EINKOMMEN_GESAMT,";
                cmdText2 = cmdText2 + "WERBUNG_LANDFORST       = @WERBUNG_LANDFORST,";
                cmdText2 = cmdText2 + "WERBUNG_GEWERBE         = @WERBUNG_GEWERBE,";
                cmdText2 = cmdText2 + "WERBUNG_SELBSTAENDIG    = @WERBUNG_SELBSTAENDIG,";
                cmdText2 = cmdText2 + "WERBUNG_NICHTSELBSTIG   = @WERBUNG_NICHTSELBSTIG,";
                cmdText2 = cmdText2 + "WERBUNG_KAPITAL         = @WERBUNG_KAPITAL,";
                cmdText2 = cmdText2 + "WERBUNG_VERMIETUNG      = @WERBUNG_VERMIETUNG,";
                cmdText2 = cmdText2 + "WERBUNG_SONSTIGE        = @WERBUNG_SONSTIGE,";
                cmdText2 = cmdText2 + "WERBUNG_GESAMT          = @WERBUNG_GESAMT,";
                cmdText2 = cmdText2 + "EINKOMMEN_VERSTEUERN    = @EINKOMMEN_VERSTEUERN,";
                cmdText2 = cmdText2 + "SONDERAUSGABEN          = @SONDERAUSGABEN,";
                cmdText2 = cmdText2 + "VORSORGE                = @VORSORGE,";
                cmdText2 = cmdText2 + "Waehrung                = @Waehrung,";
                cmdText2 = cmdText2 + "INFO                    = @INFO,";
                cmdText2 = cmdText2 + "Konto                   = @Konto,";
                cmdText2 = cmdText2 + "index1                  = @index1,";
                cmdText2 = cmdText2 + "index2                  = @index2 ";
                // Every @name in this text needs a parameter of the same name below. The column
                // list and parameter list must be changed together, here and in Add.
                cmdText2 = cmdText2 + "WHERE NR                = @NR ";


                using (DbConnection cn = FIMANDatenbank.GetConnection(LSQLServer))
                {

                    DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
                    cmd.CommandText = cmdText2;
                    cmd.Connection = cn;

                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@JAHR", System.Data.DbType.Int32, LSQLServer, JAHR));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@EINKOMMENSTEUER", System.Data.DbType.Double, LSQLServer, EINKOMMENSTEUER * Helper.WaehrungsFaktor(Waehrung)));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@KIRCHENSTEUER", System.Data.DbType.Double, LSQLServer, KIRCHENSTEUER * Helper.WaehrungsFaktor(Waehrung)));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@SOLI", System.Data.DbType.Double, LSQLServer, SOLI * Helper.WaehrungsFaktor(Waehrung)));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@EINKOMMEN_LANDFORST", System.Data.DbType.Double, LSQLServer, EINKOMMEN_LANDFORST * Helper.WaehrungsFaktor(Waehrung)));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@EINKOMMEN_GEWERBE", System.Data.DbType.Double, LSQLServer, EINKOMMEN_GEWERBE * Helper.WaehrungsFaktor(Waehrung)));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@EINKOMMEN_SELBSTAENDIG", System.Data.DbType.Double, LSQLServer, EINKOMMEN_SELBSTAENDIG * Helper.WaehrungsFaktor(Waehrung)));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@EINKOMMEN_NICHTSELBSTIG", System.Data.DbType.Double, LSQLServer, EINKOMMEN_NICHTSELBSTIG * Helper.WaehrungsFaktor(Waehrung)));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@EINKOMMEN_KAPITAL", System.Data.DbType.Double, LSQLServer, EINKOMMEN_KAPITAL * Helper.WaehrungsFaktor(Waehrung)));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@EINKOMMEN_VERMIETUNG", System.Data.DbType.Double, LSQLServer, EINKOMMEN_VERMIETUNG * Helper.WaehrungsFaktor(Waehrung)));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@EINKOMMEN_SONSTIGE", System.Data.DbType.Double, LSQLServer, EINKOMMEN_SONSTIGE * Helper.WaehrungsFaktor(Waehrung)));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@EINKOMMEN_GESAMT", System.Data.DbType.Double, LSQLServer, EINKOMMEN_GESAMT * Helper.WaehrungsFaktor(Waehrung)));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@WERBUNG_LANDFORST", System.Data.DbType.Double, LSQLServer, WERBUNG_LANDFORST * Helper.WaehrungsFaktor(Waehrung)));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@WERBUNG_GEWERBE", System.Data.DbType.Double, LSQLServer, WERBUNG_GEWERBE * Helper.WaehrungsFaktor(Waehrung)));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@WERBUNG_SELBSTAENDIG", System.Data.DbType.Double, LSQLServer, WERBUNG_SELBSTAENDIG * Helper.WaehrungsFaktor(Waehrung)));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@WERBUNG_NICHTSELBSTIG", System.Data.DbType.Double, LSQLServer, WERBUNG_NICHTSELBSTIG * Helper.WaehrungsFaktor(Waehrung)));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@WERBUNG_KAPITAL", System.Data.DbType.Double, LSQLServer, WERBUNG_KAPITAL * Helper.WaehrungsFaktor(Waehrung)));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@WERBUNG_VERMIETUNG", System.Data.DbType.Double, LSQLServer, WERBUNG_VERMIETUNG * Helper.WaehrungsFaktor(Waehrung)));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@WERBUNG_SONSTIGE", System.Data.DbType.Double, LSQLServer, WERBUNG_SONSTIGE * Helper.WaehrungsFaktor(Waehrung)));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@WERBUNG_GESAMT", System.Data.DbType.Double, LSQLServer, WERBUNG_GESAMT * Helper.WaehrungsFaktor(Waehrung)));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@EINKOMMEN_VERSTEUERN", System.Data.DbType.Double, LSQLServer, EINKOMMEN_VERSTEUERN * Helper.WaehrungsFaktor(Waehrung)));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@SONDERAUSGABEN", System.Data.DbType.Double, LSQLServer, SONDERAUSGABEN * Helper.WaehrungsFaktor(Waehrung)));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@VORSORGE", System.Data.DbType.Double, LSQLServer, VORSORGE * Helper.WaehrungsFaktor(Waehrung)));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Waehrung", System.Data.DbType.String, LSQLServer, Waehrung));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@INFO", System.Data.DbType.String, LSQLServer, INFO));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Konto", System.Data.DbType.String, LSQLServer, Konto));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@index1", System.Data.DbType.Int32, LSQLServer, index1));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@index2", System.Data.DbType.Int32, LSQLServer, index2));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@NR", System.Data.DbType.Int32, LSQLServer, NR));

                    bool IsCon = false;

                    try
                    {
                        // The timeout is set from the client before the connection opens, so it
                        // already applies to the first statement.
                        FIMANDatenbank.GetTimeout(cmd, LMandant);

                        // The flag returned by conOpen is what conClose receives in the finally
                        // block. Keep the two paired so the close matches the open.
                        IsCon = FIMANDatenbank.conOpen(cn);

                        cmd.ExecuteNonQuery();

                        success = true;
                    }
                    catch (Exception)
                    {
                        // This assignment is never returned because the exception is rethrown.
                        // Callers see failures only as exceptions.
                        success = false;
                        throw;
                    }
                    finally
                    {
                        FIMANDatenbank.conClose(IsCon, cn);
                    }

                }

            }

            return success;
        }
        /// <summary>
        /// fügt einen Datensatz in die Tabelle EinkommensSpiegel ein
        /// </summary>
        public bool Add(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {

            string cmdText2 = "";

            bool success = false;


            // INFO and Waehrung are shortened here, before binding, so the stored values fit their
            // columns. The caller's object sees the shortened values too.
            Pruefen(LSQLServer);

            cmdText2 = "";
            cmdText2 = cmdText2 + " INSERT INTO [EinkommensSpiegel] (";
            cmdText2 = cmdText2 + "JAHR                    ,";
            cmdText2 = cmdText2 + "EINKOMMENSTEUER         ,";
            cmdText2 = cmdText2 + "KIRCHENSTEUER           ,";
            cmdText2 = cmdText2 + "SOLI                    ,";
            cmdText2 = cmdText2 + "EINKOMMEN_LANDFORST     ,";
            cmdText2 = cmdText2 + "EINKOMMEN_GEWERBE       ,";
            cmdText2 = cmdText2 + "EINKOMMEN_SELBSTAENDIG  ,";
            cmdText2 = cmdText2 + "EINKOMMEN_NICHTSELBSTIG ,";
            cmdText2 = cmdText2 + "EINKOMMEN_KAPITAL       ,";
            cmdText2 = cmdText2 + "EINKOMMEN_VERMIETUNG    ,";
            cmdText2 = cmdText2 + "EINKOMMEN_SONSTIGE      ,";
            cmdText2 = cmdText2 + "EINKOMMEN_GESAMT        ,";
            cmdText2 = cmdText2 + "WERBUNG_LANDFORST       ,";
            cmdText2 = cmdText2 + "WERBUNG_GEWERBE         ,";
            cmdText2 = cmdText2 + "WERBUNG_SELBSTAENDIG    ,";
            cmdText2 = cmdText2 + "WERBUNG_NICHTSELBSTIG   ,";
            cmdText2 = cmdText2 + "WERBUNG_KAPITAL         ,";
            cmdText2 = cmdText2 + "WERBUNG_VERMIETUNG      ,";
            cmdText2 = cmdText2 + "WERBUNG_SONSTIGE        ,";
            cmdText2 = cmdText2 + "WERBUNG_GESAMT          ,";
            cmdText2 = cmdText2 + "EINKOMMEN_VERSTEUERN    ,";
            cmdText2 = cmdText2 + "SONDERAUSGABEN          ,";
            cmdText2 = cmdText2 + "VORSORGE                ,";
            cmdText2 = cmdText2 + "Waehrung                ,";
            cmdText2 = cmdText2 + "INFO                    ,";
            cmdText2 = cmdText2 + "Konto                   ,";
            cmdText2 = cmdText2 + "index1                  ,";
            cmdText2 = cmdText2 + "index2                  )";
            // The VALUES order must follow the column list above one to one. Placeholders are
            // matched by name, but the positions decide which column gets which value.
            cmdText2 = cmdText2 + "Values (@JAHR";
            cmdText2 = cmdText2 + ",@EINKOMMENSTEUER";
            cmdText2 = cmdText2 + ",@KIRCHENSTEUER";
            cmdText2 = cmdText2 + ",@SOLI";
            cmdText2 = cmdText2 + ",@EINKOMMEN_LANDFORST";
            cmdText2 = cmdText2 + ",@EINKOMMEN_GEWERBE";
            cmdText2 = cmdText2 + ",@EINKOMMEN_SELBSTAENDIG";
            cmdText2 = cmdText2 + ",@EINKOMMEN_NICHTSELBSTIG";
            cmdText2 = cmdText2 + ",@EINKOMMEN_KAPITAL";
            cmdText2 = cmdText2 + ",@EINKOMMEN_VERMIETUNG";
            cmdText2 = cmdText2 + ",@EINKOMMEN_SONSTIGE";
            cmdText2 = cmdText2 + ",@EINKOMMEN_GESAMT";
            cmdText2 = cmdText2 + ",@WERBUNG_LANDFORST";
            cmdText2 = cmdText2 + ",@WERBUNG_GEWERBE";
            cmdText2 = cmdText2 + ",@WERBUNG_SELBSTAENDIG";
            cmdText2 = cmdText2 + ",@WERBUNG_NICHTSELBSTIG";
            cmdText2 = cmdText2 + ",@WERBUNG_KAPITAL";
            cmdText2 = cmdText2 + ",@WERBUNG_VERMIETUNG";
            cmdText2 = cmdText2 + ",@WERBUNG_SONSTIGE";
            cmdText2 = cmdText2 + ",@WERBUNG_GESAMT";
            cmdText2 = cmdText2 + ",@EINKOMMEN_VERSTEUERN";
            cmdText2 = cmdText2 + ",@SONDERAUSGABEN";
            cmdText2 = cmdText2 + ",@VORSORGE";
            cmdText2 = cmdText2 + ",@Waehrung";
            cmdText2 = cmdText2 + ",@INFO";
            cmdText2 = cmdText2 + ",@Konto";
            cmdText2 = cmdText2 + ",@index1";
            cmdText2 = cmdText2 + ",@index2)";

            using (DbConnection cn = FIMANDatenbank.GetConnection(LSQLServer))
            {

                DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
                cmd.CommandText = cmdText2;
                cmd.Connection = cn;
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@JAHR", System.Data.DbType.Int32, LSQLServer, JAHR));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@EINKOMMENSTEUER", System.Data.DbType.Double, LSQLServer, EINKOMMENSTEUER * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@KIRCHENSTEUER", System.Data.DbType.Double, LSQLServer, KIRCHENSTEUER * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@SOLI", System.Data.DbType.Double, LSQLServer, SOLI * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@EINKOMMEN_LANDFORST", System.Data.DbType.Double, LSQLServer, EINKOMMEN_LANDFORST * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@EINKOMMEN_GEWERBE", System.Data.DbType.Double, LSQLServer, EINKOMMEN_GEWERBE * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@EINKOMMEN_SELBSTAENDIG", System.Data.DbType.Double, LSQLServer, EINKOMMEN_SELBSTAENDIG * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@EINKOMMEN_NICHTSELBSTIG", System.Data.DbType.Double, LSQLServer, EINKOMMEN_NICHTSELBSTIG * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@EINKOMMEN_KAPITAL", System.Data.DbType.Double, LSQLServer, EINKOMMEN_KAPITAL * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@EINKOMMEN_VERMIETUNG", System.Data.DbType.Double, LSQLServer, EINKOMMEN_VERMIETUNG * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@EINKOMMEN_SONSTIGE", System.Data.DbType.Double, LSQLServer, EINKOMMEN_SONSTIGE * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@EINKOMMEN_GESAMT", System.Data.DbType.Double, LSQLServer, EINKOMMEN_GESAMT * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@WERBUNG_LANDFORST", System.Data.DbType.Double, LSQLServer, WERBUNG_LANDFORST * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@WERBUNG_GEWERBE", System.Data.DbType.Double, LSQLServer, WERBUNG_GEWERBE * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@WERBUNG_SELBSTAENDIG", System.Data.DbType.Double, LSQLServer, WERBUNG_SELBSTAENDIG * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@WERBUNG_NICHTSELBSTIG", System.Data.DbType.Double, LSQLServer, WERBUNG_NICHTSELBSTIG * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@WERBUNG_KAPITAL", System.Data.DbType.Double, LSQLServer, WERBUNG_KAPITAL * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@WERBUNG_VERMIETUNG", System.Data.DbType.Double, LSQLServer, WERBUNG_VERMIETUNG * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@WERBUNG_SONSTIGE", System.Data.DbType.Double, LSQLServer, WERBUNG_SONSTIGE * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@WERBUNG_GESAMT", System.Data.DbType.Double, LSQLServer, WERBUNG_GESAMT * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@EINKOMMEN_VERSTEUERN", System.Data.DbType.Double, LSQLServer, EINKOMMEN_VERSTEUERN * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@SONDERAUSGABEN", System.Data.DbType.Double, LSQLServer, SONDERAUSGABEN * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@VORSORGE", System.Data.DbType.Double, LSQLServer, VORSORGE * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Waehrung", System.Data.DbType.String, LSQLServer, Waehrung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@INFO", System.Data.DbType.String, LSQLServer, INFO));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Konto", System.Data.DbType.String, LSQLServer, Konto));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@index1", System.Data.DbType.Int32, LSQLServer, index1));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@index2", System.Data.DbType.Int32, LSQLServer, index2));

                bool IsCon = false;

                try
                {
                    FIMANDatenbank.GetTimeout(cmd, LMandant);

                    IsCon = FIMANDatenbank.conOpen(cn);

                    cmd.ExecuteNonQuery();

                    success = true;
                }
                catch (Exception)
                {
                    success = false;
                    throw;
                }
                finally
                {
                    FIMANDatenbank.conClose(IsCon, cn);
                }

            }


            return success;
        }
        /// <summary>
        /// Loads the row with NR = SuchID into this object. Returns false when no row matches, and
        /// then the properties keep their previous values. Errors are rethrown rather than reported
        /// as false.
        /// </summary>
        public bool read(int SuchID, SQLDatenbank LSQLServer,  FIMANMandant LMandant)
        {
            bool success = false;

            string cmdText = "";


            // NR identifies one row, so the ORDER BY has no effect for a single match. If several
            // rows did match, the loop below would keep the last one read.
            cmdText = "Select * from [EinkommensSpiegel] WHERE NR=@nr order by Jahr DESC";



            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            DbConnection cn = FIMANDatenbank.GetConnection(LSQLServer);
            cmd.Connection = cn;

            bool IsCon = false;

            try
            {
                FIMANDatenbank.GetTimeout(cmd, LMandant);

                cmd.CommandText = cmdText;

                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Nr", System.Data.DbType.Int32, LSQLServer, SuchID));


                IsCon = FIMANDatenbank.conOpen(cn);


                DbDataReader myDataReader;
                myDataReader = cmd.ExecuteReader();

                while (myDataReader.Read())
                {
                    // Each row read overwrites all properties. Only the final row's values remain
                    // when the loop ends.
                    success = auslesen(myDataReader);
                }
            }
            catch (Exception)
            {

                success = false;
                throw;
            }
            finally
            {

                FIMANDatenbank.conClose(IsCon, cn);
            }

            return success;
        }

        /// <summary>
        /// Deletes the row for this object's NR inside a transaction. An NR with no matching row
        /// deletes nothing and still returns true. Errors are rethrown after the rollback.
        /// </summary>
        public bool delete(SQLDatenbank LSQLServer,  FIMANMandant LMandant)
        {
            bool success = false;


            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            DbConnection cn = FIMANDatenbank.GetConnection(LSQLServer);
            cmd.Connection = cn;


            cmd.Parameters.Add(FIMANDatenbank.Parameter("@NR", System.Data.DbType.Int32, LSQLServer, NR));
            DbTransaction tn = null;

            bool IsCon = false;

            try
            {
                FIMANDatenbank.GetTimeout(cmd, LMandant);

                IsCon = FIMANDatenbank.conOpen(cn);

                // The transaction begins after the connection opens and is attached to the command
                // before it runs. A command without it would not be part of the commit or the
                // rollback.
                tn = cn.BeginTransaction();

                cmd.Transaction = tn;
                cmd.CommandText = "Delete from [EinkommensSpiegel] WHERE NR= @NR";

                cmd.ExecuteNonQuery();

                tn.Commit();


                success = true;
            }
            catch (Exception)
            {

                if (tn != null)
                {
                    tn.Rollback();
                }
                success = false;
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(IsCon, cn);
                cn.Dispose();
            }

            return success;
        }

        /// <summary>
        /// Daten auslesen
        /// </summary>
        private bool auslesen(DbDataReader myDataReader)
        {
            bool success = false;

            try
            {
                NR = FIMANDatenbank.IntMyDataReader(myDataReader, "NR");
                JAHR = FIMANDatenbank.IntMyDataReader(myDataReader, "JAHR");
                // Waehrung must be read before any amount, because each amount below is divided by
                // the factor for this currency. Reordering these lines would divide by the factor
                // of the previous value. For example, with a factor of 100, a stored 123456
                // becomes 1234.56.
                Waehrung = FIMANDatenbank.StringMyDataReader(myDataReader, "Waehrung");
                EINKOMMENSTEUER = FIMANDatenbank.DoubleMyDataReader(myDataReader, "EINKOMMENSTEUER") / Helper.WaehrungsFaktor(Waehrung);
                KIRCHENSTEUER = FIMANDatenbank.DoubleMyDataReader(myDataReader, "KIRCHENSTEUER") / Helper.WaehrungsFaktor(Waehrung);
                SOLI = FIMANDatenbank.DoubleMyDataReader(myDataReader, "SOLI") / Helper.WaehrungsFaktor(Waehrung);
                EINKOMMEN_LANDFORST = FIMANDatenbank.DoubleMyDataReader(myDataReader, "EINKOMMEN_LANDFORST") / Helper.WaehrungsFaktor(Waehrung);
                EINKOMMEN_GEWERBE = FIMANDatenbank.DoubleMyDataReader(myDataReader, "EINKOMMEN_GEWERBE") / Helper.WaehrungsFaktor(Waehrung);
                EINKOMMEN_SELBSTAENDIG = FIMANDatenbank.DoubleMyDataReader(myDataReader, "EINKOMMEN_SELBSTAENDIG") / Helper.WaehrungsFaktor(Waehrung);
                EINKOMMEN_NICHTSELBSTIG = FIMANDatenbank.DoubleMyDataReader(myDataReader, "EINKOMMEN_NICHTSELBSTIG") / Helper.WaehrungsFaktor(Waehrung);
                EINKOMMEN_KAPITAL = FIMANDatenbank.DoubleMyDataReader(myDataReader, "EINKOMMEN_KAPITAL") / Helper.WaehrungsFaktor(Waehrung);
                EINKOMMEN_VERMIETUNG = FIMANDatenbank.DoubleMyDataReader(myDataReader, "EINKOMMEN_VERMIETUNG") / Helper.WaehrungsFaktor(Waehrung);
                EINKOMMEN_SONSTIGE = FIMANDatenbank.DoubleMyDataReader(myDataReader, "EINKOMMEN_SONSTIGE") / Helper.WaehrungsFaktor(Waehrung);
                EINKOMMEN_GESAMT = FIMANDatenbank.DoubleMyDataReader(myDataReader, "EINKOMMEN_GESAMT") / Helper.WaehrungsFaktor(Waehrung);
                WERBUNG_LANDFORST = FIMANDatenbank.DoubleMyDataReader(myDataReader, "WERBUNG_LANDFORST") / Helper.WaehrungsFaktor(Waehrung);
                WERBUNG_GEWERBE = FIMANDatenbank.DoubleMyDataReader(myDataReader, "WERBUNG_GEWERBE") / Helper.WaehrungsFaktor(Waehrung);
                WERBUNG_SELBSTAENDIG = FIMANDatenbank.DoubleMyDataReader(myDataReader, "WERBUNG_SELBSTAENDIG") / Helper.WaehrungsFaktor(Waehrung);
                WERBUNG_NICHTSELBSTIG = FIMANDatenbank.DoubleMyDataReader(myDataReader, "WERBUNG_NICHTSELBSTIG") / Helper.WaehrungsFaktor(Waehrung);
                WERBUNG_KAPITAL = FIMANDatenbank.DoubleMyDataReader(myDataReader, "WERBUNG_KAPITAL") / Helper.WaehrungsFaktor(Waehrung);
                WERBUNG_VERMIETUNG = FIMANDatenbank.DoubleMyDataReader(myDataReader, "WERBUNG_VERMIETUNG") / Helper.WaehrungsFaktor(Waehrung);
                WERBUNG_SONSTIGE = FIMANDatenbank.DoubleMyDataReader(myDataReader, "WERBUNG_SONSTIGE") / Helper.WaehrungsFaktor(Waehrung);
                WERBUNG_GESAMT = FIMANDatenbank.DoubleMyDataReader(myDataReader, "WERBUNG_GESAMT") / Helper.WaehrungsFaktor(Waehrung);

                EINKOMMEN_VERSTEUERN = FIMANDatenbank.DoubleMyDataReader(myDataReader, "EINKOMMEN_VERSTEUERN") / Helper.WaehrungsFaktor(Waehrung);
                SONDERAUSGABEN = FIMANDatenbank.DoubleMyDataReader(myDataReader, "SONDERAUSGABEN") / Helper.WaehrungsFaktor(Waehrung);
                VORSORGE = FIMANDatenbank.DoubleMyDataReader(myDataReader, "VORSORGE") / Helper.WaehrungsFaktor(Waehrung);

                // INFO, Konto and the two flags are read unscaled. Only the double amounts pass
                // through the currency factor.
                INFO = FIMANDatenbank.StringMyDataReader(myDataReader, "INFO");
                Konto = FIMANDatenbank.StringMyDataReader(myDataReader, "Konto");
                index1 = FIMANDatenbank.IntMyDataReader(myDataReader, "index1");
                index2 = FIMANDatenbank.IntMyDataReader(myDataReader, "index2");

                success = true;
            }
            catch (Exception)
            {

                success = false;
                throw;
            }

            return success;
        }
        /// <summary>
        /// Normalises the text fields before writing. INFO is cut to at most 250 characters, and
        /// Waehrung goes through the currency length check. Both results replace the property
        /// values.
        /// </summary>
        private void Pruefen(SQLDatenbank LSQLServer)
        {
            INFO = FIMANDatenbank.LaengenPrüfung(INFO, 250);
            Waehrung= Helper.LaengePruefungWaehrung(Waehrung);
        }
        /// <summary>
        /// Einkommensspiegel
        /// </summary>
        public static List<FIMANEinkommensSpiegel> readListe(SQLDatenbank LSQLServer,  FIMANMandant LMandant)
        {
            string StrSQL = "Select * from [EinkommensSpiegel] order by Jahr DESC";

            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            // An empty list means the statement runs without parameters.
            List<DbParameter> ParameterListe = new List<DbParameter>();

            return readListe(StrSQL, con, ParameterListe, LSQLServer, LMandant);
        }
        /// <summary>
        /// Datenabfrage Einkommensspiegel
        /// </summary>
        private static List<FIMANEinkommensSpiegel> readListe(string LStrSQL, DbConnection con, List<DbParameter> ParameterListe, SQLDatenbank LSQLServer,  FIMANMandant LMandant)
        {
            List<FIMANEinkommensSpiegel> Liste = new List<FIMANEinkommensSpiegel>();

            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.Connection = con;
            bool IsCon = false;


            try
            {
                FIMANDatenbank.GetTimeout(cmd, LMandant);

                cmd.CommandText = LStrSQL;


                foreach (DbParameter prm in ParameterListe)
                {
                    // Each parameter is rebuilt through FIMANDatenbank.Parameter from its name,
                    // type and value, rather than added as is. The caller's parameter objects are
                    // never attached to this command.
                    cmd.Parameters.Add(FIMANDatenbank.Parameter(prm.ParameterName, prm.DbType, LSQLServer, prm.Value));

                }


                IsCon = FIMANDatenbank.conOpen(con);


                DbDataReader myDataReader;
                myDataReader = cmd.ExecuteReader();

                while (myDataReader.Read())
                {
                    FIMANEinkommensSpiegel item = new FIMANEinkommensSpiegel();
                    // Because auslesen either returns true or throws, every row read is added. One
                    // bad row aborts the whole list instead of being skipped.
                    if (item.auslesen(myDataReader))
                    {
                        Liste.Add(item);
                    }
                }
            }
            catch (Exception)
            {
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(IsCon, con);
            }
            return Liste;
        }

    }
}
