using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;
using System.Data.OleDb;
using System.Net.Mail;
using System.Data;
using System.Data.SqlServerCe;

namespace FIMAN
{
    //*****************************************************************
    /// <summary>
    /// Ein Kontoauszug wird einzeln geladen.
    /// Bei der Einzelbuchung stehen Plus und Minus nur bei der Sollseite.
    /// BetragSEinzelbuchung und BetragHEinzelbuchung sind immer positiv.
    /// </summary>
    public class FIMANKontoauszug
    {
        /// <summary>
        /// This is the koID key. Add sets it from the new identity, and Delete uses it to pick the
        /// row.
        /// </summary>
        public int ID { get; set; } = 0;
        public string Buchungsjahr { get; set; } = "";  // Kontoauszug  
        public string Kontonummer { get; set; } = "";
        public string Art { get; set; } = "";

        /// <summary>
        /// 0 means a single posting, which uses BetragS/HEinzelbuchung and Gegenkonto. 1 means a
        /// compound posting, which uses up to 8 Soll and 8 Haben accounts and amounts.
        /// </summary>
        public int Buchungsart { get; set; } = 0; // 0 = Einzelbuchung // 1 = Doppelbuchung/ Zusammengesetzte Buchung // Journaldaten // Gesamtbetrag muss ausgeglichen sein.
        public int Buchungsquelle { get; set; } = 0; // 0 = Import / 1 = Handeingabe (Grundlage für eine Korrekturliste))) 

        public int JournalID { get; set; } = 0; // Geschäftsvorfall
        public string Beleg { get; set; } = "";
        public DateTime Datum { get; set; }
        public string Gegenkonto { get; set; } = "";
        /// <summary>
        /// The amounts in memory are display values. Read and Auslesen divide the stored value by
        /// Helper.WaehrungsFaktor(Waehrung).
        /// </summary>
        public double BetragSEinzelbuchung { get; set; } = 0d; // Plus
        public double BetragHEinzelbuchung { get; set; } = 0d; // Minus >> Immer positiv.
        public string Text1 { get; set; } = "";
        public string Text2 { get; set; } = "";
        public string Text3 { get; set; } = "";
        public string Text4 { get; set; } = "";
        public string Text5 { get; set; } = "";
        public string Text6 { get; set; } = "";


        public bool Splitting { get; set; } = false;
        public bool Kontrolle { get; set; } = false;

        public int Index1 { get; set; } = 0; // Erkennung ob Sachkonten / Kreditoren / Debitoren im Text erkannt wurde?
        public int Index2 { get; set; } = 0;
        public int Index3 { get; set; } = 0;
        public int Index4 { get; set; } = 0;
        public int Index5 { get; set; } = 0;  // ist kein genutz. Feld mehr

        public string Soll1Doppelbuchung { get; set; } = "";
        public string Soll2Doppelbuchung { get; set; } = "";
        public string Soll3Doppelbuchung { get; set; } = "";
        public string Soll4Doppelbuchung { get; set; } = "";
        public string Soll5Doppelbuchung { get; set; } = "";
        public string Soll6Doppelbuchung { get; set; } = "";
        public string Soll7Doppelbuchung { get; set; } = "";
        public string Soll8Doppelbuchung { get; set; } = "";
        public string Haben1Doppelbuchung { get; set; } = "";
        public string Haben2Doppelbuchung { get; set; } = "";
        public string Haben3Doppelbuchung { get; set; } = "";
        public string Haben4Doppelbuchung { get; set; } = "";
        public string Haben5Doppelbuchung { get; set; } = "";
        public string Haben6Doppelbuchung { get; set; } = "";
        public string Haben7Doppelbuchung { get; set; } = "";
        public string Haben8Doppelbuchung { get; set; } = "";

        public double BetragSoll1Doppelbuchung { get; set; } = 0d;   // Plus EUR
        public double BetragSoll2Doppelbuchung { get; set; } = 0d;
        public double BetragSoll3Doppelbuchung { get; set; } = 0d;
        public double BetragSoll4Doppelbuchung { get; set; } = 0d;
        public double BetragSoll5Doppelbuchung { get; set; } = 0d;
        public double BetragSoll6Doppelbuchung { get; set; } = 0d;
        public double BetragSoll7Doppelbuchung { get; set; } = 0d;
        public double BetragSoll8Doppelbuchung { get; set; } = 0d;
        public double BetragHaben1Doppelbuchung { get; set; } = 0d; // Minus EUR
        public double BetragHaben2Doppelbuchung { get; set; } = 0d;
        public double BetragHaben3Doppelbuchung { get; set; } = 0d;
        public double BetragHaben4Doppelbuchung { get; set; } = 0d;
        public double BetragHaben5Doppelbuchung { get; set; } = 0d;
        public double BetragHaben6Doppelbuchung { get; set; } = 0d;
        public double BetragHaben7Doppelbuchung { get; set; } = 0d;
        public double BetragHaben8Doppelbuchung { get; set; } = 0d;

        /// <summary>
        /// This key selects the currency factor for every amount, so it must be set before amounts
        /// are read or converted.
        /// </summary>
        public string Waehrung { get; set; } = ""; // Währungen: EUR CHF H|Y USD Standard EUR

        //--------------------------------------------------------------------------------------
        public int Adresse_Schluessel { get; set; } = 0;

        //--------------------------------------------------------------------------------------
        public FIMANKontoauszug()
        {
        }


        //*****************************************************************

        /// <summary>
        /// Datensatz in Kontoauszugtabelle hinzufuegen 
        /// </summary>
        private int Add(System.Data.Common.DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            int Lint_Return = 0;  //insert

            // Field lengths are trimmed before the parameters are built, because the parameters
            // take their values from the properties at that moment.
            this.Pruefen(LSQLServer);

            string LStr_SQL = "INSERT INTO [FiBuKONTOAUSZUG] ( koBuchungsjahr, koKontonummer, koART, koBuchungsart, koBuchungsquelle, koJournalID, kobeleg, kodatum, koGegenkonto, koBetragSEinzelbuchung, koBetragHEinzelbuchung, Waehrung, koText1, koText2, koText3, koText4, koText5, koText6, koSPLITTING, koKONTROLLE, koIndex1, koIndex2, koIndex3, koIndex4, koIndex5, koSoll1Doppelbuchung, koSoll2Doppelbuchung, koSoll3Doppelbuchung, koSoll4Doppelbuchung, koSoll5Doppelbuchung, koSoll6Doppelbuchung, koSoll7Doppelbuchung, koSoll8Doppelbuchung, koHaben1Doppelbuchung, koHaben2Doppelbuchung, koHaben3Doppelbuchung, koHaben4Doppelbuchung, koHaben5Doppelbuchung, koHaben6Doppelbuchung, koHaben7Doppelbuchung, koHaben8Doppelbuchung, koBetragSoll1Doppelbuchung, koBetragSoll2Doppelbuchung, koBetragSoll3Doppelbuchung, koBetragSoll4Doppelbuchung, koBetragSoll5Doppelbuchung, koBetragSoll6Doppelbuchung, koBetragSoll7Doppelbuchung, koBetragSoll8Doppelbuchung, koBetragHaben1Doppelbuchung, koBetragHaben2Doppelbuchung, koBetragHaben3Doppelbuchung, koBetragHaben4Doppelbuchung, koBetragHaben5Doppelbuchung, koBetragHaben6Doppelbuchung, koBetragHaben7Doppelbuchung, koBetragHaben8Doppelbuchung) Values (@koBuchungsjahr,@koKontonummer,@koART,@koBuchungsart,@koBuchungsquelle,@koJournalID,@kobeleg,@kodatum,@koGegenkonto,@koBetragSEinzelbuchung,@koBetragHEinzelbuchung,@Waehrung,@koText1,@koText2,@koText3,@koText4,@koText5,@koText6,@koSPLITTING,@koKONTROLLE,@koIndex1,@koIndex2,@koIndex3,@koIndex4,@koIndex5,@koSoll1Doppelbuchung,@koSoll2Doppelbuchung,@koSoll3Doppelbuchung,@koSoll4Doppelbuchung,@koSoll5Doppelbuchung,@koSoll6Doppelbuchung,@koSoll7Doppelbuchung,@koSoll8Doppelbuchung,@koHaben1Doppelbuchung,@koHaben2Doppelbuchung,@koHaben3Doppelbuchung,@koHaben4Doppelbuchung,@koHaben5Doppelbuchung,@koHaben6Doppelbuchung,@koHaben7Doppelbuchung,@koHaben8Doppelbuchung,@koBetragSoll1Doppelbuchung,@koBetragSoll2Doppelbuchung,@koBetragSoll3Doppelbuchung,@koBetragSoll4Doppelbuchung,@koBetragSoll5Doppelbuchung,@koBetragSoll6Doppelbuchung,@koBetragSoll7Doppelbuchung,@koBetragSoll8Doppelbuchung,@koBetragHaben1Doppelbuchung,@koBetragHaben2Doppelbuchung,@koBetragHaben3Doppelbuchung,@koBetragHaben4Doppelbuchung,@koBetragHaben5Doppelbuchung,@koBetragHaben6Doppelbuchung,@koBetragHaben7Doppelbuchung,@koBetragHaben8Doppelbuchung);";
            // SCOPE_IDENTITY returns the identity created by this insert in the same scope, so
            // ExecuteScalar yields the new koID.
            LStr_SQL += " SELECT SCOPE_IDENTITY();";

            System.Data.Common.DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.CommandText = LStr_SQL;
            cmd.Connection = con;

            bool LBln_conopen = false;

            try
            {
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koBuchungsjahr", DbType.String, LSQLServer, Buchungsjahr));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koKontonummer", DbType.String, LSQLServer, Kontonummer));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koART", DbType.String, LSQLServer, Art));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koBuchungsart", DbType.Int32, LSQLServer, Buchungsart));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koBuchungsquelle", DbType.Int32, LSQLServer, Buchungsquelle));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koJournalID", DbType.Int32, LSQLServer, JournalID));

                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kobeleg", DbType.String, LSQLServer, Beleg));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kodatum", DbType.DateTime, LSQLServer, Datum));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koGegenkonto", DbType.String, LSQLServer, Gegenkonto));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koBetragSEinzelbuchung", DbType.Double, LSQLServer, BetragSEinzelbuchung * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koBetragHEinzelbuchung", DbType.Double, LSQLServer, BetragHEinzelbuchung * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Waehrung", DbType.String, LSQLServer, Waehrung));

                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koText1", DbType.String, LSQLServer, Text1));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koText2", DbType.String, LSQLServer, Text2));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koText3", DbType.String, LSQLServer, Text3));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koText4", DbType.String, LSQLServer, Text4));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koText5", DbType.String, LSQLServer, Text5));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koText6", DbType.String, LSQLServer, Text6));

                // Boolean values are stored as integers through Help.CInt.
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koSPLITTING", DbType.Int32, LSQLServer, Help.CInt(Splitting)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koKONTROLLE", DbType.Int32, LSQLServer, Help.CInt(Kontrolle)));

                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koIndex1", DbType.Int32, LSQLServer, Index1));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koIndex2", DbType.Int32, LSQLServer, Index2));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koIndex3", DbType.Int32, LSQLServer, Index3));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koIndex4", DbType.Int32, LSQLServer, Index4));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koIndex5", DbType.Int32, LSQLServer, Index5));

                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koSoll1Doppelbuchung", DbType.String, LSQLServer, Soll1Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koSoll2Doppelbuchung", DbType.String, LSQLServer, Soll2Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koSoll3Doppelbuchung", DbType.String, LSQLServer, Soll3Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koSoll4Doppelbuchung", DbType.String, LSQLServer, Soll4Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koSoll5Doppelbuchung", DbType.String, LSQLServer, Soll5Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koSoll6Doppelbuchung", DbType.String, LSQLServer, Soll6Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koSoll7Doppelbuchung", DbType.String, LSQLServer, Soll7Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koSoll8Doppelbuchung", DbType.String, LSQLServer, Soll8Doppelbuchung));

                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koHaben1Doppelbuchung", DbType.String, LSQLServer, Haben1Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koHaben2Doppelbuchung", DbType.String, LSQLServer, Haben2Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koHaben3Doppelbuchung", DbType.String, LSQLServer, Haben3Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koHaben4Doppelbuchung", DbType.String, LSQLServer, Haben4Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koHaben5Doppelbuchung", DbType.String, LSQLServer, Haben5Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koHaben6Doppelbuchung", DbType.String, LSQLServer, Haben6Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koHaben7Doppelbuchung", DbType.String, LSQLServer, Haben7Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koHaben8Doppelbuchung", DbType.String, LSQLServer, Haben8Doppelbuchung));

                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koBetragSoll1Doppelbuchung", DbType.Double, LSQLServer, BetragSoll1Doppelbuchung * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koBetragSoll2Doppelbuchung", DbType.Double, LSQLServer, BetragSoll2Doppelbuchung * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koBetragSoll3Doppelbuchung", DbType.Double, LSQLServer, BetragSoll3Doppelbuchung * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koBetragSoll4Doppelbuchung", DbType.Double, LSQLServer, BetragSoll4Doppelbuchung * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koBetragSoll5Doppelbuchung", DbType.Double, LSQLServer, BetragSoll5Doppelbuchung * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koBetragSoll6Doppelbuchung", DbType.Double, LSQLServer, BetragSoll6Doppelbuchung * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koBetragSoll7Doppelbuchung", DbType.Double, LSQLServer, BetragSoll7Doppelbuchung * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koBetragSoll8Doppelbuchung", DbType.Double, LSQLServer, BetragSoll8Doppelbuchung * Helper.WaehrungsFaktor(Waehrung)));

                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koBetragHaben1Doppelbuchung", DbType.Double, LSQLServer, BetragHaben1Doppelbuchung * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koBetragHaben2Doppelbuchung", DbType.Double, LSQLServer, BetragHaben2Doppelbuchung * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koBetragHaben3Doppelbuchung", DbType.Double, LSQLServer, BetragHaben3Doppelbuchung * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koBetragHaben4Doppelbuchung", DbType.Double, LSQLServer, BetragHaben4Doppelbuchung * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koBetragHaben5Doppelbuchung", DbType.Double, LSQLServer, BetragHaben5Doppelbuchung * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koBetragHaben6Doppelbuchung", DbType.Double, LSQLServer, BetragHaben6Doppelbuchung * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koBetragHaben7Doppelbuchung", DbType.Double, LSQLServer, BetragHaben7Doppelbuchung * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koBetragHaben8Doppelbuchung", DbType.Double, LSQLServer, BetragHaben8Doppelbuchung * Helper.WaehrungsFaktor(Waehrung)));

                FIMANDatenbank.GetTimeout(cmd, LMandant);

                // conOpen reports whether it opened the connection, and conClose uses that flag. A
                // connection the caller already had open therefore stays open.
                LBln_conopen = FIMANDatenbank.conOpen(con);
                // The identity comes back as a decimal. Convert.ToInt32 turns it into the int key.
                ID = Convert.ToInt32(cmd.ExecuteScalar());

                Lint_Return = ID;
            }
            catch (Exception ex)
            {
                Lint_Return = 0;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANKontoauszug_add", ex); throw;
            }
            finally
            {
                FIMANDatenbank.conClose(LBln_conopen, con);
            }

            return Lint_Return;
        }

        /// <summary>
        /// Gets a connection for the configured database and inserts through the private Add.
        /// Returns the new ID.
        /// </summary>
        public int Add(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            int Lint_Return = 0;
            try
            {
                System.Data.Common.DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);

                Lint_Return = this.Add(con, LMandant, LSQLServer);
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANKontoauszug_add", ex); throw;
            }
            return Lint_Return;
        }

        /// <summary>Änderung des gesamten Datensatzes</summary>
        /// <param name="KontoauszugID">ID Satz</param>
        public bool Change(int KontoauszugID, 
                           SQLDatenbank LSQLServer, 
                           FIMANMandant LMandant)
        {
            bool Lbln_Return = false;

            System.Data.Common.DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            // Pruefen must run before the parameters are built. Otherwise the untrimmed values
            // would be sent.
            this.Pruefen(LSQLServer);

            string LStr_SQL = "Update [FiBuKONTOAUSZUG] set  koBuchungsjahr=                   @koBuchungsjahr, koKontonummer=                    @koKontonummer, koART=                            @koART, koBuchungsart=                    @koBuchungsart, koBuchungsquelle=                 @koBuchungsquelle, koJournalID=                      @koJournalID, kobeleg=                          @kobeleg, kodatum=                          @kodatum, koGegenkonto=                     @koGegenkonto, koBetragSEinzelbuchung=           @koBetragSEinzelbuchung, koBetragHEinzelbuchung=           @koBetragHEinzelbuchung, Waehrung=                         @Waehrung, koText1=                          @koText1, koText2=                          @koText2, koText3=                          @koText3, koText4=                          @koText4, koText5=                          @koText5, koText6=                          @koText6, koSPLITTING=                      @koSPLITTING, koKONTROLLE=                      @koKONTROLLE, koIndex1=                         @koIndex1, koIndex2=                         @koIndex2, koIndex3=                         @koIndex3, koIndex4=                         @koIndex4, koIndex5=                         @koIndex5, koSoll1Doppelbuchung=             @koSoll1Doppelbuchung, koSoll2Doppelbuchung=             @koSoll2Doppelbuchung, koSoll3Doppelbuchung=             @koSoll3Doppelbuchung, koSoll4Doppelbuchung=             @koSoll4Doppelbuchung, koSoll5Doppelbuchung=             @koSoll5Doppelbuchung, koSoll6Doppelbuchung=             @koSoll6Doppelbuchung, koSoll7Doppelbuchung=             @koSoll7Doppelbuchung, koSoll8Doppelbuchung=             @koSoll8Doppelbuchung, koHaben1Doppelbuchung=            @koHaben1Doppelbuchung, koHaben2Doppelbuchung=            @koHaben2Doppelbuchung, koHaben3Doppelbuchung=            @koHaben3Doppelbuchung, koHaben4Doppelbuchung=            @koHaben4Doppelbuchung, koHaben5Doppelbuchung=            @koHaben5Doppelbuchung, koHaben6Doppelbuchung=            @koHaben6Doppelbuchung, koHaben7Doppelbuchung=            @koHaben7Doppelbuchung, koHaben8Doppelbuchung=            @koHaben8Doppelbuchung, koBetragSoll1Doppelbuchung=       @koBetragSoll1Doppelbuchung, koBetragSoll2Doppelbuchung=       @koBetragSoll2Doppelbuchung, koBetragSoll3Doppelbuchung=       @koBetragSoll3Doppelbuchung, koBetragSoll4Doppelbuchung=       @koBetragSoll4Doppelbuchung, koBetragSoll5Doppelbuchung=       @koBetragSoll5Doppelbuchung, koBetragSoll6Doppelbuchung=       @koBetragSoll6Doppelbuchung, koBetragSoll7Doppelbuchung=       @koBetragSoll7Doppelbuchung, koBetragSoll8Doppelbuchung=       @koBetragSoll8Doppelbuchung, koBetragHaben1Doppelbuchung=      @koBetragHaben1Doppelbuchung, koBetragHaben2Doppelbuchung=      @koBetragHaben2Doppelbuchung, koBetragHaben3Doppelbuchung=      @koBetragHaben3Doppelbuchung, koBetragHaben4Doppelbuchung=      @koBetragHaben4Doppelbuchung, koBetragHaben5Doppelbuchung=      @koBetragHaben5Doppelbuchung, koBetragHaben6Doppelbuchung=      @koBetragHaben6Doppelbuchung, koBetragHaben7Doppelbuchung=      @koBetragHaben7Doppelbuchung, koBetragHaben8Doppelbuchung=      @koBetragHaben8Doppelbuchung  WHERE koID = @koID";

            System.Data.Common.DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.CommandText = LStr_SQL;
            cmd.Connection = con;

            bool LBln_conopen = false;

            try
            {
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koID", DbType.Int32, LSQLServer, KontoauszugID));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koBuchungsjahr", DbType.String, LSQLServer, Buchungsjahr));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koKontonummer", DbType.String, LSQLServer, Kontonummer));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koART", DbType.String, LSQLServer, Art));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koBuchungsart", DbType.Int32, LSQLServer, Buchungsart));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koBuchungsquelle", DbType.Int32, LSQLServer, Buchungsquelle));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koJournalID", DbType.Int32, LSQLServer, JournalID));

                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kobeleg", DbType.String, LSQLServer, Beleg));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@kodatum", DbType.DateTime, LSQLServer, Datum));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koGegenkonto", DbType.String, LSQLServer, Gegenkonto));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koBetragSEinzelbuchung", DbType.Double, LSQLServer, BetragSEinzelbuchung * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koBetragHEinzelbuchung", DbType.Double, LSQLServer, BetragHEinzelbuchung * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Waehrung", DbType.String, LSQLServer, Waehrung));

                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koText1", DbType.String, LSQLServer, Text1));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koText2", DbType.String, LSQLServer, Text2));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koText3", DbType.String, LSQLServer, Text3));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koText4", DbType.String, LSQLServer, Text4));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koText5", DbType.String, LSQLServer, Text5));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koText6", DbType.String, LSQLServer, Text6));

                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koSPLITTING", DbType.Int32, LSQLServer, Help.CInt(Splitting)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koKONTROLLE", DbType.Int32, LSQLServer, Help.CInt(Kontrolle)));

                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koIndex1", DbType.Int32, LSQLServer, Index1));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koIndex2", DbType.Int32, LSQLServer, Index2));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koIndex3", DbType.Int32, LSQLServer, Index3));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koIndex4", DbType.Int32, LSQLServer, Index4));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koIndex5", DbType.Int32, LSQLServer, Index5));

                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koSoll1Doppelbuchung", DbType.String, LSQLServer, Soll1Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koSoll2Doppelbuchung", DbType.String, LSQLServer, Soll2Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koSoll3Doppelbuchung", DbType.String, LSQLServer, Soll3Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koSoll4Doppelbuchung", DbType.String, LSQLServer, Soll4Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koSoll5Doppelbuchung", DbType.String, LSQLServer, Soll5Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koSoll6Doppelbuchung", DbType.String, LSQLServer, Soll6Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koSoll7Doppelbuchung", DbType.String, LSQLServer, Soll7Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koSoll8Doppelbuchung", DbType.String, LSQLServer, Soll8Doppelbuchung));

                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koHaben1Doppelbuchung", DbType.String, LSQLServer, Haben1Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koHaben2Doppelbuchung", DbType.String, LSQLServer, Haben2Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koHaben3Doppelbuchung", DbType.String, LSQLServer, Haben3Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koHaben4Doppelbuchung", DbType.String, LSQLServer, Haben4Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koHaben5Doppelbuchung", DbType.String, LSQLServer, Haben5Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koHaben6Doppelbuchung", DbType.String, LSQLServer, Haben6Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koHaben7Doppelbuchung", DbType.String, LSQLServer, Haben7Doppelbuchung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koHaben8Doppelbuchung", DbType.String, LSQLServer, Haben8Doppelbuchung));

                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koBetragSoll1Doppelbuchung", DbType.Double, LSQLServer, BetragSoll1Doppelbuchung * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koBetragSoll2Doppelbuchung", DbType.Double, LSQLServer, BetragSoll2Doppelbuchung * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koBetragSoll3Doppelbuchung", DbType.Double, LSQLServer, BetragSoll3Doppelbuchung * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koBetragSoll4Doppelbuchung", DbType.Double, LSQLServer, BetragSoll4Doppelbuchung * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koBetragSoll5Doppelbuchung", DbType.Double, LSQLServer, BetragSoll5Doppelbuchung * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koBetragSoll6Doppelbuchung", DbType.Double, LSQLServer, BetragSoll6Doppelbuchung * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koBetragSoll7Doppelbuchung", DbType.Double, LSQLServer, BetragSoll7Doppelbuchung * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koBetragSoll8Doppelbuchung", DbType.Double, LSQLServer, BetragSoll8Doppelbuchung * Helper.WaehrungsFaktor(Waehrung)));

                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koBetragHaben1Doppelbuchung", DbType.Double, LSQLServer, BetragHaben1Doppelbuchung * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koBetragHaben2Doppelbuchung", DbType.Double, LSQLServer, BetragHaben2Doppelbuchung * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koBetragHaben3Doppelbuchung", DbType.Double, LSQLServer, BetragHaben3Doppelbuchung * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koBetragHaben4Doppelbuchung", DbType.Double, LSQLServer, BetragHaben4Doppelbuchung * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koBetragHaben5Doppelbuchung", DbType.Double, LSQLServer, BetragHaben5Doppelbuchung * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koBetragHaben6Doppelbuchung", DbType.Double, LSQLServer, BetragHaben6Doppelbuchung * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koBetragHaben7Doppelbuchung", DbType.Double, LSQLServer, BetragHaben7Doppelbuchung * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koBetragHaben8Doppelbuchung", DbType.Double, LSQLServer, BetragHaben8Doppelbuchung * Helper.WaehrungsFaktor(Waehrung)));

                FIMANDatenbank.GetTimeout(cmd, LMandant);


                LBln_conopen = FIMANDatenbank.conOpen(con);
                cmd.ExecuteNonQuery();

                Lbln_Return = true;

            }
            catch (Exception ex)
            {
                Lbln_Return = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANKontoauszug_change", ex); throw;
            }
            finally
            {
                FIMANDatenbank.conClose(LBln_conopen, con);
            }

            return Lbln_Return;
        }

        /// <summary>Änderung JournalID</summary>
        /// <param name="neueJournalID">neue Journal_ID Geschäftsvorfall.</param>
        public bool ChangeJournalID(int neueJournalID, 
                                    int KoID, 
                                    SQLDatenbank LSQLServer, 
                                    FIMANMandant LMandant)
        {
            bool Lbln_Return = false;
            try
            {
                System.Data.Common.DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);

                Lbln_Return = this.ChangeJournalID(neueJournalID, KoID, con, LMandant, LSQLServer);
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANKontoauszug_changeJournalID", ex); throw;
            }
            return Lbln_Return;
        }

        /// <summary>
        /// Changes only koJournalID of row KoID. Pruefen trims this object's fields, but those
        /// fields are not written by this update.
        /// </summary>
        private bool ChangeJournalID(int neueJournalID, 
                                     int KoID, 
                                     System.Data.Common.DbConnection con, 
                                     FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool Lbln_Return = false;

            this.Pruefen(LSQLServer);

            string LStr_SQL = "Update [FiBuKONTOAUSZUG] set  koJournalID=                      @koJournalID WHERE koID =                      @koID";

            System.Data.Common.DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.CommandText = LStr_SQL;
            cmd.Connection = con;

            bool LBln_conopen = false;

            try
            {
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koJournalID", DbType.Int32, LSQLServer, neueJournalID));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koID", DbType.Int32, LSQLServer, KoID));

                FIMANDatenbank.GetTimeout(cmd, LMandant);

                LBln_conopen = FIMANDatenbank.conOpen(con);
                cmd.ExecuteNonQuery();

                Lbln_Return = true;

            }
            catch (Exception ex)
            {
                Lbln_Return = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANKontoauszug_changeJournalID", ex); throw;
            }
            finally
            {
                FIMANDatenbank.conClose(LBln_conopen, con);
            }

            return Lbln_Return;
        }

        /// <summary>Änderung Art nur bei Handeingabe</summary>
        /// <param name="KontoauszugID">ID Satz</param>
        public bool ChangeArt(int KontoauszugID,
                              System.Data.Common.DbConnection con, 
                              SQLDatenbank LSQLServer, 
                              FIMANMandant LMandant)
        {
            bool Lbln_Return = false;

            this.Pruefen(LSQLServer);

            string LStr_SQL = "Update [FiBuKONTOAUSZUG] set  koART=                            @koART WHERE koID =                      @koID";

            System.Data.Common.DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.CommandText = LStr_SQL;
            cmd.Connection = con;

            bool LBln_conopen = false;

            try
            {
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koART", DbType.String, LSQLServer, Art));

                cmd.Parameters.Add(FIMANDatenbank.Parameter("@koID", DbType.Int32, LSQLServer, KontoauszugID));

                FIMANDatenbank.GetTimeout(cmd, LMandant);

                LBln_conopen = FIMANDatenbank.conOpen(con);
                cmd.ExecuteNonQuery();

                Lbln_Return = true;

            }
            catch (Exception ex)
            {
                Lbln_Return = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANKontoauszug_changeArt", ex); throw;
            }
            finally
            {
                FIMANDatenbank.conClose(LBln_conopen, con);
            }

            return Lbln_Return;
        }

        /// <summary>
        /// Datensatz aus Datenbank löschen
        /// </summary>
        public bool Delete(System.Data.Common.DbConnection con, 
                           SQLDatenbank LSQLServer, 
                           FIMANMandant LMandant)
        {
            bool Lbln_Return = false;

            System.Data.Common.DbCommand cmd = FIMANDatenbank.Command(LSQLServer);

            cmd.Connection = con;

            cmd.Parameters.Add(FIMANDatenbank.Parameter("@koID", DbType.Int32, LSQLServer, ID));

            System.Data.Common.DbTransaction _dbTransaction = null;
            bool LBln_conopen = false;

            try
            {
                FIMANDatenbank.GetTimeout(cmd, LMandant);

                LBln_conopen = FIMANDatenbank.conOpen(con);
                _dbTransaction = con.BeginTransaction();

                cmd.Transaction = _dbTransaction;
                cmd.CommandText = "Delete from [FiBuKONTOAUSZUG] WHERE koID= @koID";

                cmd.ExecuteNonQuery();

                _dbTransaction.Commit();

                Lbln_Return = true;
            }
            catch (Exception ex)
            {
                // The transaction is null if opening the connection or BeginTransaction failed,
                // hence the null-conditional.
                _dbTransaction?.Rollback();
                Lbln_Return = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANKontoauszug_delete", ex); throw;
            }
            finally
            {
                FIMANDatenbank.conClose(LBln_conopen, con);
            }

            return Lbln_Return;
        }

        /// <summary>
        /// TableAdapter - Lesen aller Informationen aus table + schreibt die Klassenobjekte.
        /// </summary>
        /// <param name="KontoauszugID">ID Satz lesen</param>
        /// <returns></returns>
        public bool Read(int KontoauszugID, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool Lbln_Return = false;

            System.Data.Common.DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);

            //*******************************************************************************
            string LStr_SQL = "select * from [FiBuKONTOAUSZUG] WHERE koID=@koID";

            System.Data.Common.DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.Connection = con;
            cmd.CommandText = LStr_SQL;

            cmd.Parameters.Add(FIMANDatenbank.Parameter("@koID", DbType.Int32, LSQLServer, KontoauszugID));

            bool LBln_conopen = false;

            FIMANDatenbank.GetTimeout(cmd, LMandant);

            LBln_conopen = FIMANDatenbank.conOpen(con);

            // ExecuteReader runs outside the try block. If it fails, nothing is logged and the
            // finally that closes the connection does not run.
            System.Data.Common.DbDataReader myDataReader = cmd.ExecuteReader();
            try
            {
                while (myDataReader.Read())
                {
                    ID = FIMANDatenbank.IntMyDataReader(myDataReader, "koID");
                    Buchungsjahr = FIMANDatenbank.StringMyDataReader(myDataReader, "koBUCHUNGSJAHR");
                    Kontonummer = FIMANDatenbank.StringMyDataReader(myDataReader, "koKontonummer");
                    Art = FIMANDatenbank.StringMyDataReader(myDataReader, "koART");
                    Buchungsart = FIMANDatenbank.IntMyDataReader(myDataReader, "koBuchungsart");
                    Buchungsquelle = FIMANDatenbank.IntMyDataReader(myDataReader, "koBuchungsquelle");
                    JournalID = FIMANDatenbank.IntMyDataReader(myDataReader, "koJournalID");

                    Beleg = FIMANDatenbank.StringMyDataReader(myDataReader, "kobeleg");
                    Datum = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "kodatum");
                    Gegenkonto = FIMANDatenbank.StringMyDataReader(myDataReader, "koGegenkonto");
                    Waehrung = FIMANDatenbank.StringMyDataReader(myDataReader, "Waehrung");

                    BetragSEinzelbuchung = FIMANDatenbank.DoubleMyDataReader(myDataReader, "koBetragSEinzelbuchung");
                    // The amount is divided by the currency factor of the Waehrung read just
                    // above, so Waehrung must be read before any amount.
                    BetragSEinzelbuchung = BetragSEinzelbuchung / Helper.WaehrungsFaktor(Waehrung);
                    BetragHEinzelbuchung = FIMANDatenbank.DoubleMyDataReader(myDataReader, "koBetragHEinzelbuchung");
                    BetragHEinzelbuchung = BetragHEinzelbuchung / Helper.WaehrungsFaktor(Waehrung);

                    Text1 = FIMANDatenbank.StringMyDataReader(myDataReader, "koText1");
                    Text2 = FIMANDatenbank.StringMyDataReader(myDataReader, "koText2");
                    Text3 = FIMANDatenbank.StringMyDataReader(myDataReader, "koText3");
                    Text4 = FIMANDatenbank.StringMyDataReader(myDataReader, "koText4");
                    Text5 = FIMANDatenbank.StringMyDataReader(myDataReader, "koText5");
                    Text6 = FIMANDatenbank.StringMyDataReader(myDataReader, "koText6");

                    Splitting = FIMANDatenbank.BooleanMyDataReader(myDataReader, "koSPLITTING");
                    Kontrolle = FIMANDatenbank.BooleanMyDataReader(myDataReader, "koKONTROLLE");

                    Index1 = FIMANDatenbank.IntMyDataReader(myDataReader, "koIndex1");
                    Index2 = FIMANDatenbank.IntMyDataReader(myDataReader, "koIndex2");
                    Index3 = FIMANDatenbank.IntMyDataReader(myDataReader, "koIndex3");
                    Index4 = FIMANDatenbank.IntMyDataReader(myDataReader, "koIndex4");
                    Index5 = FIMANDatenbank.IntMyDataReader(myDataReader, "koIndex5");

                    Soll1Doppelbuchung  = FIMANDatenbank.StringMyDataReader(myDataReader, "koSoll1Doppelbuchung");
                    Soll2Doppelbuchung  = FIMANDatenbank.StringMyDataReader(myDataReader, "koSoll2Doppelbuchung");
                    Soll3Doppelbuchung  = FIMANDatenbank.StringMyDataReader(myDataReader, "koSoll3Doppelbuchung");
                    Soll4Doppelbuchung  = FIMANDatenbank.StringMyDataReader(myDataReader, "koSoll4Doppelbuchung");
                    Soll5Doppelbuchung  = FIMANDatenbank.StringMyDataReader(myDataReader, "koSoll5Doppelbuchung");
                    Soll6Doppelbuchung  = FIMANDatenbank.StringMyDataReader(myDataReader, "koSoll6Doppelbuchung");
                    Soll7Doppelbuchung  = FIMANDatenbank.StringMyDataReader(myDataReader, "koSoll7Doppelbuchung");
                    Soll8Doppelbuchung  = FIMANDatenbank.StringMyDataReader(myDataReader, "koSoll8Doppelbuchung");
                    Haben1Doppelbuchung = FIMANDatenbank.StringMyDataReader(myDataReader, "koHaben1Doppelbuchung");
                    Haben2Doppelbuchung = FIMANDatenbank.StringMyDataReader(myDataReader, "koHaben2Doppelbuchung");
                    Haben3Doppelbuchung = FIMANDatenbank.StringMyDataReader(myDataReader, "koHaben3Doppelbuchung");
                    Haben4Doppelbuchung = FIMANDatenbank.StringMyDataReader(myDataReader, "koHaben4Doppelbuchung");
                    Haben5Doppelbuchung = FIMANDatenbank.StringMyDataReader(myDataReader, "koHaben5Doppelbuchung");
                    Haben6Doppelbuchung = FIMANDatenbank.StringMyDataReader(myDataReader, "koHaben6Doppelbuchung");
                    Haben7Doppelbuchung = FIMANDatenbank.StringMyDataReader(myDataReader, "koHaben7Doppelbuchung");
                    Haben8Doppelbuchung = FIMANDatenbank.StringMyDataReader(myDataReader, "koHaben8Doppelbuchung");

                    BetragSoll1Doppelbuchung = FIMANDatenbank.DoubleMyDataReader(myDataReader, "koBetragSoll1Doppelbuchung") / Helper.WaehrungsFaktor(Waehrung);
                    BetragSoll2Doppelbuchung = FIMANDatenbank.DoubleMyDataReader(myDataReader, "koBetragSoll2Doppelbuchung") / Helper.WaehrungsFaktor(Waehrung);
                    BetragSoll3Doppelbuchung = FIMANDatenbank.DoubleMyDataReader(myDataReader, "koBetragSoll3Doppelbuchung") / Helper.WaehrungsFaktor(Waehrung);
                    BetragSoll4Doppelbuchung = FIMANDatenbank.DoubleMyDataReader(myDataReader, "koBetragSoll4Doppelbuchung") / Helper.WaehrungsFaktor(Waehrung);
                    BetragSoll5Doppelbuchung = FIMANDatenbank.DoubleMyDataReader(myDataReader, "koBetragSoll5Doppelbuchung") / Helper.WaehrungsFaktor(Waehrung);
                    BetragSoll6Doppelbuchung = FIMANDatenbank.DoubleMyDataReader(myDataReader, "koBetragSoll6Doppelbuchung") / Helper.WaehrungsFaktor(Waehrung);
                    BetragSoll7Doppelbuchung = FIMANDatenbank.DoubleMyDataReader(myDataReader, "koBetragSoll7Doppelbuchung") / Helper.WaehrungsFaktor(Waehrung);
                    BetragSoll8Doppelbuchung = FIMANDatenbank.DoubleMyDataReader(myDataReader, "koBetragSoll8Doppelbuchung") / Helper.WaehrungsFaktor(Waehrung);
                    BetragHaben1Doppelbuchung = FIMANDatenbank.DoubleMyDataReader(myDataReader, "koBetragHaben1Doppelbuchung") / Helper.WaehrungsFaktor(Waehrung);
                    BetragHaben2Doppelbuchung = FIMANDatenbank.DoubleMyDataReader(myDataReader, "koBetragHaben2Doppelbuchung") / Helper.WaehrungsFaktor(Waehrung);
                    BetragHaben3Doppelbuchung = FIMANDatenbank.DoubleMyDataReader(myDataReader, "koBetragHaben3Doppelbuchung") / Helper.WaehrungsFaktor(Waehrung);
                    BetragHaben4Doppelbuchung = FIMANDatenbank.DoubleMyDataReader(myDataReader, "koBetragHaben4Doppelbuchung") / Helper.WaehrungsFaktor(Waehrung);
                    BetragHaben5Doppelbuchung = FIMANDatenbank.DoubleMyDataReader(myDataReader, "koBetragHaben5Doppelbuchung") / Helper.WaehrungsFaktor(Waehrung);
                    BetragHaben6Doppelbuchung = FIMANDatenbank.DoubleMyDataReader(myDataReader, "koBetragHaben6Doppelbuchung") / Helper.WaehrungsFaktor(Waehrung);
                    BetragHaben7Doppelbuchung = FIMANDatenbank.DoubleMyDataReader(myDataReader, "koBetragHaben7Doppelbuchung") / Helper.WaehrungsFaktor(Waehrung);
                    BetragHaben8Doppelbuchung = FIMANDatenbank.DoubleMyDataReader(myDataReader, "koBetragHaben8Doppelbuchung") / Helper.WaehrungsFaktor(Waehrung);

                    Lbln_Return = true;

                } // while
            }
            catch (Exception ex)
            {
                Lbln_Return = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANKontoauszug_read", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(LBln_conopen, con);
            }

            // No row was found for the ID, so every field is reset to its default, the same as in
            // Leer.
            if (Lbln_Return == false)
            {
                ID = 0;
                Buchungsjahr = "";  // Kontoauszug
                Kontonummer = "";
                Art = "";

                Buchungsart = 0; // 0 = Einzelbuchung // 1 = Doppelbuchung/ Zusammengesetzte Buchung // Journaldaten // Gesamtbetrag muss ausgeglichen sein.
                Buchungsquelle = 0; // 0 = Import / 1 = Handeingabe (Grundlage für eine Korrekturliste))) 

                JournalID = 0; // Geschäftsvorfall
                Beleg = "";
                Datum = System.DateTime.Now;
                Gegenkonto = "";
                BetragSEinzelbuchung = 0;
                BetragHEinzelbuchung = 0;
                Waehrung = Konstanten.Waehrung_Standard();
                Text1 = "";
                Text2 = "";
                Text3 = "";
                Text4 = "";
                Text5 = "";
                Text6 = "";


                Splitting = false;
                Kontrolle = false;

                Index1 = 0;
                Index2 = 0;
                Index3 = 0;
                Index4 = 0;
                Index5 = 0;  // ist kein genutz. Feld mehr

                Soll1Doppelbuchung = "";
                Soll2Doppelbuchung = "";
                Soll3Doppelbuchung = "";
                Soll4Doppelbuchung = "";
                Soll5Doppelbuchung = "";
                Soll6Doppelbuchung = "";
                Soll7Doppelbuchung = "";
                Soll8Doppelbuchung = "";
                Haben1Doppelbuchung = "";
                Haben2Doppelbuchung = "";
                Haben3Doppelbuchung = "";
                Haben4Doppelbuchung = "";
                Haben5Doppelbuchung = "";
                Haben6Doppelbuchung = "";
                Haben7Doppelbuchung = "";
                Haben8Doppelbuchung = "";

                BetragSoll1Doppelbuchung = 0;   // Plus
                BetragSoll2Doppelbuchung = 0;
                BetragSoll3Doppelbuchung = 0;
                BetragSoll4Doppelbuchung = 0;
                BetragSoll5Doppelbuchung = 0;
                BetragSoll6Doppelbuchung = 0;
                BetragSoll7Doppelbuchung = 0;
                BetragSoll8Doppelbuchung = 0;
                BetragHaben1Doppelbuchung = 0; // Minus
                BetragHaben2Doppelbuchung = 0;
                BetragHaben3Doppelbuchung = 0;
                BetragHaben4Doppelbuchung = 0;
                BetragHaben5Doppelbuchung = 0;
                BetragHaben6Doppelbuchung = 0;
                BetragHaben7Doppelbuchung = 0;
                BetragHaben8Doppelbuchung = 0;
            }

            return Lbln_Return;
        }

        /// <summary>
        /// Cuts the text fields to their column lengths before they are written: Text1 to Text6 at
        /// 40, Beleg at 9, Art at 5, Buchungsjahr at 4, and account numbers at 15. Waehrung is
        /// normalised by its own helper. It is called by Add, Change, ChangeJournalID and
        /// ChangeArt.
        /// </summary>
        private void Pruefen(SQLDatenbank LSQLServer)
        {
            try
            {
                Text1 = Help.LaengePruefung(Text1, 40);
                Text2 = Help.LaengePruefung(Text2, 40);
                Text3 = Help.LaengePruefung(Text3, 40);
                Text4 = Help.LaengePruefung(Text4, 40);
                Text5 = Help.LaengePruefung(Text5, 40);
                Text6 = Help.LaengePruefung(Text6, 40);


                Beleg = Help.LaengePruefung(Beleg, 9);

                Art = Help.LaengePruefung(Art, 5);
                // Buchungsjahr is cut to 4 characters, so a year must fit in four digits.
                Buchungsjahr = Help.LaengePruefung(Buchungsjahr, 4);
                Kontonummer = Help.LaengePruefung(Kontonummer, 15);
                Gegenkonto = Help.LaengePruefung(Gegenkonto, 15);

                Soll1Doppelbuchung = Help.LaengePruefung(Soll1Doppelbuchung , 15);
                Soll2Doppelbuchung = Help.LaengePruefung(Soll2Doppelbuchung, 15);
                Soll3Doppelbuchung = Help.LaengePruefung(Soll3Doppelbuchung, 15);
                Soll4Doppelbuchung = Help.LaengePruefung(Soll4Doppelbuchung, 15);
                Soll5Doppelbuchung = Help.LaengePruefung(Soll5Doppelbuchung, 15);
                Soll6Doppelbuchung = Help.LaengePruefung(Soll6Doppelbuchung, 15);
                Soll7Doppelbuchung = Help.LaengePruefung(Soll7Doppelbuchung, 15);
                Soll8Doppelbuchung = Help.LaengePruefung(Soll8Doppelbuchung, 15);

                Haben1Doppelbuchung = Help.LaengePruefung(Haben1Doppelbuchung, 15);
                Haben2Doppelbuchung = Help.LaengePruefung(Haben2Doppelbuchung, 15);
                Haben3Doppelbuchung = Help.LaengePruefung(Haben3Doppelbuchung, 15);
                Haben4Doppelbuchung = Help.LaengePruefung(Haben4Doppelbuchung, 15);
                Haben5Doppelbuchung = Help.LaengePruefung(Haben5Doppelbuchung, 15);
                Haben6Doppelbuchung = Help.LaengePruefung(Haben6Doppelbuchung, 15);
                Haben7Doppelbuchung = Help.LaengePruefung(Haben7Doppelbuchung, 15);
                Haben8Doppelbuchung = Help.LaengePruefung(Haben8Doppelbuchung, 15);

                Waehrung = Helper.LaengePruefungWaehrung(Waehrung);

            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANKontoauszug_Konto_pruefen", ex); throw;
            }
        }

        /// <summary>
        /// Die Liste wird nach Datum gefiltert.
        /// </summary>
        /// <returns></returns>
        public static List<FIMANKontoauszug> readlisteJahrDatumKontoSuchbegriff(string LStr_Buchungsjahr, DateTime LDat_Datum, string LStr_Kontonummer, string LStr_Suchbegriff, string LStr_Sortierspalte, 
                              SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool LBln_Adressenabfrage = true;
            List<FIMANKontoauszug> Lret = new List<FIMANKontoauszug>();

            // The search term is wrapped in % so it matches anywhere in the receipt or text
            // fields. An empty term becomes "%%", which matches every row with non-null values in
            // those columns.
            LStr_Suchbegriff = "%" + LStr_Suchbegriff + "%";

            string LStr_SQL = "Select * from [FiBuKONTOAUSZUG] ";

            // If the booking year is below 2018, or does not parse, the journal join is left out.
            // The Adresse_Schluessel column then does not exist in the result, so the address
            // lookup in Auslesen must be switched off as well.
            if (Helper.ConvertToInteger(LStr_Buchungsjahr) < 2018)
            {
                LBln_Adressenabfrage = false;
            }
            else
            {
                LStr_SQL += " inner join [FiBuJOURNAL] "; // LokiDBNeuJournal
                LStr_SQL += " on koJournalID                    =    jo_ID ";
            }

            LStr_SQL += " where koBuchungsjahr              =    @Buchungsjahr ";            
            // This is an equality match on the date. Rows stored with a time portion only match
            // when the time is identical.
            LStr_SQL += " and   koDatum                     =    @Datum        ";
            LStr_SQL += " and   koKontonummer               =    @Kontonummer  ";
            LStr_SQL += " and  (koBeleg                     LIKE @Beleg ";
            LStr_SQL += " or    koText1                     LIKE @SuchbegriffText1 ";
            LStr_SQL += " or    koText2                     LIKE @SuchbegriffText2 ";
            LStr_SQL += " or    koText3                     LIKE @SuchbegriffText3) ";


            // Only the column goes through the filter here. The direction is always ASC.
            LStr_SQL = LStr_SQL + " order by " + SichereSortierspalte(LStr_Sortierspalte) + " ASC";


            System.Data.Common.DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);

            List<System.Data.Common.DbParameter> ParameterListe = new List<System.Data.Common.DbParameter>();

            ParameterListe.Add(FIMANDatenbank.Parameter("@Buchungsjahr", DbType.String, LSQLServer, LStr_Buchungsjahr));
            ParameterListe.Add(FIMANDatenbank.Parameter("@Datum", DbType.DateTime, LSQLServer, LDat_Datum));
            ParameterListe.Add(FIMANDatenbank.Parameter("@Kontonummer", DbType.String, LSQLServer, LStr_Kontonummer));
            ParameterListe.Add(FIMANDatenbank.Parameter("@Beleg", DbType.String, LSQLServer, LStr_Suchbegriff));

            ParameterListe.Add(FIMANDatenbank.Parameter("@SuchbegriffText1", DbType.String, LSQLServer, LStr_Suchbegriff));
            ParameterListe.Add(FIMANDatenbank.Parameter("@SuchbegriffText2", DbType.String, LSQLServer, LStr_Suchbegriff));
            ParameterListe.Add(FIMANDatenbank.Parameter("@SuchbegriffText3", DbType.String, LSQLServer, LStr_Suchbegriff));


            return ReadListe(LStr_SQL, con, ParameterListe, LSQLServer, LMandant, LBln_Adressenabfrage);
        }

        public static List<FIMANKontoauszug> ReadlisteJahrKontoSuchbegriff(string LStr_Buchungsjahr, 
                                                                           string LStr_Kontonummer, 
                                                                           string LStr_Suchbegriff, 
                                                                           string LStr_Sortierspalte, 
                                                                           SQLDatenbank LSQLServer, 
                                                                           FIMANMandant LMandant,
                                                                           string LStr_SortierungRichtung)
        {
            bool LBln_Adressenabfrage = true;
            List<FIMANKontoauszug> Lret = new List<FIMANKontoauszug>();

            LStr_Suchbegriff = "%" + LStr_Suchbegriff + "%";

            string LStr_SQL = "Select * from [FiBuKONTOAUSZUG] ";

            // Years below 2018, and years that do not parse, skip the journal join. In that case
            // Adresse_Schluessel is not read.
            if (Helper.ConvertToInteger(LStr_Buchungsjahr) < 2018)
            {
                LBln_Adressenabfrage = false;
            }
            else
            {
                LStr_SQL += " inner join [FiBuJOURNAL] ";
                LStr_SQL += " on koJournalID                    =    jo_ID ";
            }

            LStr_SQL += " where koBuchungsjahr              =    @Buchungsjahr ";
            LStr_SQL += " and   koKontonummer               =    @Kontonummer  ";
            LStr_SQL += " and  (koBeleg                     LIKE @SuchbegriffBeleg ";
            LStr_SQL += " or    koText1                     LIKE @SuchbegriffText1 ";
            LStr_SQL += " or    koText2                     LIKE @SuchbegriffText2 ";
            LStr_SQL += " or    koText3                     LIKE @SuchbegriffText3) ";

            LStr_SQL = LStr_SQL + " order by " + SichereSortierspalte(LStr_Sortierspalte) + " " + SichereSortierrichtung(LStr_SortierungRichtung);


            System.Data.Common.DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);

            List<System.Data.Common.DbParameter> ParameterListe = new List<System.Data.Common.DbParameter>();

            ParameterListe.Add(FIMANDatenbank.Parameter("@Buchungsjahr", DbType.String, LSQLServer, LStr_Buchungsjahr));
            ParameterListe.Add(FIMANDatenbank.Parameter("@Kontonummer", DbType.String, LSQLServer, LStr_Kontonummer));
            ParameterListe.Add(FIMANDatenbank.Parameter("@SuchbegriffBeleg", DbType.String, LSQLServer, LStr_Suchbegriff));

            ParameterListe.Add(FIMANDatenbank.Parameter("@SuchbegriffText1", DbType.String, LSQLServer, LStr_Suchbegriff));
            ParameterListe.Add(FIMANDatenbank.Parameter("@SuchbegriffText2", DbType.String, LSQLServer, LStr_Suchbegriff));
            ParameterListe.Add(FIMANDatenbank.Parameter("@SuchbegriffText3", DbType.String, LSQLServer, LStr_Suchbegriff));

            return ReadListe(LStr_SQL, con, ParameterListe, LSQLServer, LMandant, LBln_Adressenabfrage);
        }

        /// <summary>Sortierspalte nur mit Zeichen eines Spaltennamens</summary>
        private static string SichereSortierspalte(string LStr_Sortierspalte)
        {
            // A null column name yields an empty string, so the caller still builds an ORDER BY
            // clause, and that clause has no column.
            if (LStr_Sortierspalte == null)
            {
                return "";
            }

            // The column text goes straight into the ORDER BY clause, so every character other
            // than letters, digits, underscore, brackets, dot, comma and space is removed.
            // Example: "koDatum; drop" becomes "koDatum drop". If the result is empty, "order by
            // ASC" is sent, and the database rejects it.
            return new string(LStr_Sortierspalte.Where(z => char.IsLetterOrDigit(z) || z == '_' || z == '[' || z == ']' || z == '.' || z == ',' || z == ' ').ToArray());
        }

        /// <summary>Sortierrichtung nur ASC oder DESC</summary>
        private static string SichereSortierrichtung(string LStr_SortierungRichtung)
        {
            if (LStr_SortierungRichtung != null && LStr_SortierungRichtung.Trim().Equals("DESC", StringComparison.OrdinalIgnoreCase))
            {
                return "DESC";
            }

            return "ASC";
        }

        public static List<FIMANKontoauszug> ReadlisteJahrKontoDatumvonDatumbis(string LStr_Buchungsjahr, 
                                                                                string LStr_Kontonummer, 
                                                                                DateTime LDat_Datum_von, 
                                                                                DateTime LDat_Datum_bis, 
                                                                                SQLDatenbank LSQLServer, 
                                                                                FIMANMandant LMandant)
        {
            bool LBln_Adressenabfrage = true;
            List<FIMANKontoauszug> Lret = new List<FIMANKontoauszug>();

            string LStr_SQL = "Select * from [FiBuKONTOAUSZUG] ";

            // The same year rule applies as in the other list queries: below 2018 there is no
            // journal join and no address key.
            if (Helper.ConvertToInteger(LStr_Buchungsjahr) < 2018)
            {
                LBln_Adressenabfrage = false;
            }
            else
            {
                LStr_SQL += " inner join [FiBuJOURNAL] "; // LokiDBNeuJournal
                LStr_SQL += " on koJournalID                    =    jo_ID ";
            }

            LStr_SQL += " where koBuchungsjahr              =    @Buchungsjahr ";
            LStr_SQL += " and   koKontonummer               =    @Kontonummer  ";
            // Both ends of the date range are inclusive. No ORDER BY is added, so row order
            // depends on the database.
            LStr_SQL += " and  (koDatum                     >=   @DatumVon     ";
            LStr_SQL += " and   koDatum                     <=   @DatumBis    )";


            System.Data.Common.DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);

            List<System.Data.Common.DbParameter> ParameterListe = new List<System.Data.Common.DbParameter>();

            ParameterListe.Add(FIMANDatenbank.Parameter("@Buchungsjahr", DbType.String, LSQLServer, LStr_Buchungsjahr));
            ParameterListe.Add(FIMANDatenbank.Parameter("@Kontonummer", DbType.String, LSQLServer, LStr_Kontonummer));
            ParameterListe.Add(FIMANDatenbank.Parameter("@DatumVon", DbType.DateTime, LSQLServer, LDat_Datum_von));
            ParameterListe.Add(FIMANDatenbank.Parameter("@DatumBis", DbType.DateTime, LSQLServer, LDat_Datum_bis));

            return ReadListe(LStr_SQL, con, ParameterListe, LSQLServer, LMandant, LBln_Adressenabfrage);
        }

        /// <summary>    Tageswerte auslesen  Konto ist in Kontoauszug enthalten         </summary>
        public static List<FIMANTageswerte> Tageswerte_auslesen(string LStr_Buchungsjahr, string LStr_Kontonummer, DateTime LDat_Datum_von, DateTime LDat_Datum_bis,
                                                   SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            List<FIMANTageswerte> Lret = new List<FIMANTageswerte>();
            List<FIMANKontoauszug> LFIMANKontoauszugListe = new List<FIMANKontoauszug>();

            // The caller's LSQLServer and LMandant are ignored. The global
            // FIMANDatenbank.GSQLServer and FIMANMandant.GMandant are used instead.
            LFIMANKontoauszugListe = FIMANKontoauszug.ReadlisteJahrKontoDatumvonDatumbis(LStr_Buchungsjahr, LStr_Kontonummer, LDat_Datum_von, LDat_Datum_bis,
                                                                                           FIMANDatenbank.GSQLServer, FIMANMandant.GMandant);

            if (LFIMANKontoauszugListe.Count > 0)
            {
                // Each statement line becomes its own entry, with Datum1 and Datum2 both set to
                // the line's date. Lines on the same day are not combined, so several entries can
                // share one date.
                foreach (FIMANKontoauszug LFIMANKontoauszugListeausgang in LFIMANKontoauszugListe)
                {
                    FIMANTageswerte LFIMANTageswerte = new FIMANTageswerte();
                    LFIMANTageswerte.Datum1 = LFIMANKontoauszugListeausgang.Datum;
                    LFIMANTageswerte.Datum2 = LFIMANKontoauszugListeausgang.Datum;

                    // Only the single-posting amounts are taken over. The compound Soll and Haben
                    // amounts are not included. The amounts have already been divided by the
                    // currency factor in Auslesen.
                    LFIMANTageswerte.Soll = LFIMANKontoauszugListeausgang.BetragSEinzelbuchung;
                    LFIMANTageswerte.Haben = LFIMANKontoauszugListeausgang.BetragHEinzelbuchung;
                    LFIMANTageswerte.Waehrung = LFIMANKontoauszugListeausgang.Waehrung;

                    // Summe is always 0 here.
                    LFIMANTageswerte.Summe = 0;

                    Lret.Add(LFIMANTageswerte);
                }
            }

            return Lret;
        }

        public static List<FIMANKontoauszug> ReadlisteJahrKonto(string LStr_Buchungsjahr, string LStr_Kontonummer, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool LBln_Adressenabfrage = true;
            List<FIMANKontoauszug> Lret = new List<FIMANKontoauszug>();

            string LStr_SQL = "Select * from [FiBuKONTOAUSZUG] ";

            // Below 2018 the journal join is left out, and Adresse_Schluessel stays at 0 for every
            // row.
            if (Helper.ConvertToInteger(LStr_Buchungsjahr) < 2018)
            {
                LBln_Adressenabfrage = false;
            }
            else
            {
                LStr_SQL += " inner join [FiBuJOURNAL] ";
                LStr_SQL += " on koJournalID                    =    jo_ID ";
            }

            LStr_SQL += " where koBuchungsjahr              =    @Buchungsjahr ";
            LStr_SQL += " and   koKontonummer               =    @Kontonummer";

            System.Data.Common.DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);

            List<System.Data.Common.DbParameter> ParameterListe = new List<System.Data.Common.DbParameter>();

            ParameterListe.Add(FIMANDatenbank.Parameter("@Buchungsjahr", DbType.String, LSQLServer, LStr_Buchungsjahr));
            ParameterListe.Add(FIMANDatenbank.Parameter("@Kontonummer", DbType.String, LSQLServer, LStr_Kontonummer));

            return ReadListe(LStr_SQL, con, ParameterListe, LSQLServer, LMandant, LBln_Adressenabfrage);
        }


        /// <summary>
        /// This runs a prepared list query. Each parameter is rebuilt on this command, because a
        /// DbParameter can belong to only one command's collection at a time. Rows whose Auslesen
        /// returns false are skipped. Any exception is logged and rethrown, and the connection is
        /// closed in finally.
        /// </summary>
        private static List<FIMANKontoauszug> ReadListe(string LStrSQL, 
                                                        System.Data.Common.DbConnection con, 
                                                        List<System.Data.Common.DbParameter> ParameterListe, 
                                                        SQLDatenbank LSQLServer, 
                                                        FIMANMandant LMandant, 
                                                        bool Adressenabfrage)
        {
            List<FIMANKontoauszug> Lret = new List<FIMANKontoauszug>();
            System.Data.Common.DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.Connection = con;

            bool LBln_conopen = false;

            try
            {
                FIMANDatenbank.GetTimeout(cmd, LMandant);

                cmd.CommandText = LStrSQL;
                foreach (System.Data.Common.DbParameter LDbParameter in ParameterListe)
                {
                    cmd.Parameters.Add(FIMANDatenbank.Parameter(LDbParameter.ParameterName, LDbParameter.DbType, LSQLServer, LDbParameter.Value));
                }

                LBln_conopen = FIMANDatenbank.conOpen(con);

                // The reader is never explicitly disposed. Closing the connection in finally is
                // what ends it.
                System.Data.Common.DbDataReader myDataReader = cmd.ExecuteReader();

                while (myDataReader.Read())
                {
                    FIMANKontoauszug LFIMANKontoauszugy = new FIMANKontoauszug();

                    if (LFIMANKontoauszugy.Auslesen(myDataReader, Adressenabfrage))
                    {
                        Lret.Add(LFIMANKontoauszugy);
                    }
                } // while
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANKontoauszug_readListe", ex); throw;
            }
            finally
            {
                FIMANDatenbank.conClose(LBln_conopen, con);
            }

            return Lret;
        }

        /// <summary>
        /// Auslesen eines DatensatzEs eines myDataReaders = SQL Ergebnis direkt 
        /// </summary>
        /// <param name="myDataReader"></param>
        private bool Auslesen(System.Data.Common.DbDataReader myDataReader, bool Adressenabfrage)
        {
            bool Lbln_Return = false;
            try
            {
                ID = FIMANDatenbank.IntMyDataReader(myDataReader, "koID");
                Buchungsjahr = FIMANDatenbank.StringMyDataReader(myDataReader, "koBUCHUNGSJAHR");
                Kontonummer = FIMANDatenbank.StringMyDataReader(myDataReader, "koKontonummer");
                Art = FIMANDatenbank.StringMyDataReader(myDataReader, "koART");

                Buchungsart = FIMANDatenbank.IntMyDataReader(myDataReader, "koBuchungsart");
                Buchungsquelle = FIMANDatenbank.IntMyDataReader(myDataReader, "koBuchungsquelle");
                JournalID = FIMANDatenbank.IntMyDataReader(myDataReader, "koJournalID");

                Beleg = FIMANDatenbank.StringMyDataReader(myDataReader, "kobeleg");
                Datum = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "kodatum");
                Gegenkonto = FIMANDatenbank.StringMyDataReader(myDataReader, "koGegenkonto");
                Waehrung = FIMANDatenbank.StringMyDataReader(myDataReader, "Waehrung");
                // Waehrung is set to an empty string before it is used as the key for the currency
                // factor, so WaehrungsFaktor never receives null.
                if (Waehrung == null)
                {
                    Waehrung = "";
                }
                BetragSEinzelbuchung = FIMANDatenbank.DoubleMyDataReader(myDataReader, "koBetragSEinzelbuchung");
                // The stored value is divided by the currency factor. Example: with a factor of
                // 100, the stored value 1250 becomes 12.50. Add and Change multiply it back by the
                // factor.
                BetragSEinzelbuchung = BetragSEinzelbuchung / Helper.WaehrungsFaktor(Waehrung);

                BetragHEinzelbuchung = FIMANDatenbank.DoubleMyDataReader(myDataReader, "koBetragHEinzelbuchung");
                BetragHEinzelbuchung = BetragHEinzelbuchung / Helper.WaehrungsFaktor(Waehrung);

                Text1 = FIMANDatenbank.StringMyDataReader(myDataReader, "koText1");
                Text2 = FIMANDatenbank.StringMyDataReader(myDataReader, "koText2");
                Text3 = FIMANDatenbank.StringMyDataReader(myDataReader, "koText3");
                Text4 = FIMANDatenbank.StringMyDataReader(myDataReader, "koText4");
                Text5 = FIMANDatenbank.StringMyDataReader(myDataReader, "koText5");
                Text6 = FIMANDatenbank.StringMyDataReader(myDataReader, "koText6");

                Splitting = FIMANDatenbank.BooleanMyDataReader(myDataReader, "koSPLITTING");
                Kontrolle = FIMANDatenbank.BooleanMyDataReader(myDataReader, "koKONTROLLE");

                Index1 = FIMANDatenbank.IntMyDataReader(myDataReader, "koIndex1");
                Index2 = FIMANDatenbank.IntMyDataReader(myDataReader, "koIndex2");
                Index3 = FIMANDatenbank.IntMyDataReader(myDataReader, "koIndex3");
                Index4 = FIMANDatenbank.IntMyDataReader(myDataReader, "koIndex4");
                Index5 = FIMANDatenbank.IntMyDataReader(myDataReader, "koIndex5");

                Soll1Doppelbuchung = FIMANDatenbank.StringMyDataReader(myDataReader, "koSoll1Doppelbuchung");
                Soll2Doppelbuchung = FIMANDatenbank.StringMyDataReader(myDataReader, "koSoll2Doppelbuchung");
                Soll3Doppelbuchung = FIMANDatenbank.StringMyDataReader(myDataReader, "koSoll3Doppelbuchung");
                Soll4Doppelbuchung = FIMANDatenbank.StringMyDataReader(myDataReader, "koSoll4Doppelbuchung");
                Soll5Doppelbuchung = FIMANDatenbank.StringMyDataReader(myDataReader, "koSoll5Doppelbuchung");
                Soll6Doppelbuchung = FIMANDatenbank.StringMyDataReader(myDataReader, "koSoll6Doppelbuchung");
                Soll7Doppelbuchung = FIMANDatenbank.StringMyDataReader(myDataReader, "koSoll7Doppelbuchung");
                Soll8Doppelbuchung = FIMANDatenbank.StringMyDataReader(myDataReader, "koSoll8Doppelbuchung");
                Haben1Doppelbuchung = FIMANDatenbank.StringMyDataReader(myDataReader, "koHaben1Doppelbuchung");
                Haben2Doppelbuchung = FIMANDatenbank.StringMyDataReader(myDataReader, "koHaben2Doppelbuchung");
                Haben3Doppelbuchung = FIMANDatenbank.StringMyDataReader(myDataReader, "koHaben3Doppelbuchung");
                Haben4Doppelbuchung = FIMANDatenbank.StringMyDataReader(myDataReader, "koHaben4Doppelbuchung");
                Haben5Doppelbuchung = FIMANDatenbank.StringMyDataReader(myDataReader, "koHaben5Doppelbuchung");
                Haben6Doppelbuchung = FIMANDatenbank.StringMyDataReader(myDataReader, "koHaben6Doppelbuchung");
                Haben7Doppelbuchung = FIMANDatenbank.StringMyDataReader(myDataReader, "koHaben7Doppelbuchung");
                Haben8Doppelbuchung = FIMANDatenbank.StringMyDataReader(myDataReader, "koHaben8Doppelbuchung");

                BetragSoll1Doppelbuchung = FIMANDatenbank.DoubleMyDataReader(myDataReader, "koBetragSoll1Doppelbuchung") / Helper.WaehrungsFaktor(Waehrung);
                BetragSoll2Doppelbuchung = FIMANDatenbank.DoubleMyDataReader(myDataReader, "koBetragSoll2Doppelbuchung") / Helper.WaehrungsFaktor(Waehrung);
                BetragSoll3Doppelbuchung = FIMANDatenbank.DoubleMyDataReader(myDataReader, "koBetragSoll3Doppelbuchung") / Helper.WaehrungsFaktor(Waehrung);
                BetragSoll4Doppelbuchung = FIMANDatenbank.DoubleMyDataReader(myDataReader, "koBetragSoll4Doppelbuchung") / Helper.WaehrungsFaktor(Waehrung);
                BetragSoll5Doppelbuchung = FIMANDatenbank.DoubleMyDataReader(myDataReader, "koBetragSoll5Doppelbuchung") / Helper.WaehrungsFaktor(Waehrung);
                BetragSoll6Doppelbuchung = FIMANDatenbank.DoubleMyDataReader(myDataReader, "koBetragSoll6Doppelbuchung") / Helper.WaehrungsFaktor(Waehrung);
                BetragSoll7Doppelbuchung = FIMANDatenbank.DoubleMyDataReader(myDataReader, "koBetragSoll7Doppelbuchung") / Helper.WaehrungsFaktor(Waehrung);
                BetragSoll8Doppelbuchung = FIMANDatenbank.DoubleMyDataReader(myDataReader, "koBetragSoll8Doppelbuchung") / Helper.WaehrungsFaktor(Waehrung);
                BetragHaben1Doppelbuchung = FIMANDatenbank.DoubleMyDataReader(myDataReader, "koBetragHaben1Doppelbuchung") / Helper.WaehrungsFaktor(Waehrung);
                BetragHaben2Doppelbuchung = FIMANDatenbank.DoubleMyDataReader(myDataReader, "koBetragHaben2Doppelbuchung") / Helper.WaehrungsFaktor(Waehrung);
                BetragHaben3Doppelbuchung = FIMANDatenbank.DoubleMyDataReader(myDataReader, "koBetragHaben3Doppelbuchung") / Helper.WaehrungsFaktor(Waehrung);
                BetragHaben4Doppelbuchung = FIMANDatenbank.DoubleMyDataReader(myDataReader, "koBetragHaben4Doppelbuchung") / Helper.WaehrungsFaktor(Waehrung);
                BetragHaben5Doppelbuchung = FIMANDatenbank.DoubleMyDataReader(myDataReader, "koBetragHaben5Doppelbuchung") / Helper.WaehrungsFaktor(Waehrung);
                BetragHaben6Doppelbuchung = FIMANDatenbank.DoubleMyDataReader(myDataReader, "koBetragHaben6Doppelbuchung") / Helper.WaehrungsFaktor(Waehrung);
                BetragHaben7Doppelbuchung = FIMANDatenbank.DoubleMyDataReader(myDataReader, "koBetragHaben7Doppelbuchung") / Helper.WaehrungsFaktor(Waehrung);
                BetragHaben8Doppelbuchung = FIMANDatenbank.DoubleMyDataReader(myDataReader, "koBetragHaben8Doppelbuchung") / Helper.WaehrungsFaktor(Waehrung);


                if (Adressenabfrage)
                {
                    Adresse_Schluessel = FIMANDatenbank.IntMyDataReader(myDataReader, "Adresse_Schluessel");
                }


                Lbln_Return = true;
            }
            catch (Exception ex)
            {
                Lbln_Return = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANKontoauszug_auslesen", ex); throw;
            }

            // This branch is only reached when Lbln_Return is false. The catch above always
            // rethrows, so Leer is not called on that path.
            if (Lbln_Return == false)
            {
                Leer();
            }

            return Lbln_Return;
        }

        /// <summary>
        /// Resets every field to its empty default. ID becomes 0, Datum becomes the current time,
        /// and Waehrung becomes the standard currency rather than an empty string.
        /// </summary>
        private void Leer()
        {
            ID = 0;
            Buchungsjahr = "";  // Kontoauszug
            Kontonummer = "";
            Art = "";

            Buchungsart = 0; // 0 = Einzelbuchung // 1 = Doppelbuchung/ Zusammengesetzte Buchung // Journaldaten // Gesamtbetrag muss ausgeglichen sein.
            Buchungsquelle = 0; // 0 = Import / 1 = Handeingabe (Grundlage für eine Korrekturliste))) 

            JournalID = 0; // Geschäftsvorfall
            Beleg = "";
            Datum = System.DateTime.Now;
            Gegenkonto = "";
            BetragSEinzelbuchung = 0;
            BetragHEinzelbuchung = 0;
            Waehrung = Konstanten.Waehrung_Standard();
            Text1 = "";
            Text2 = "";
            Text3 = "";
            Text4 = "";
            Text5 = "";
            Text6 = "";


            Splitting = false;
            Kontrolle = false;

            Index1 = 0;
            Index2 = 0;
            Index3 = 0;
            Index4 = 0;
            Index5 = 0;  // ist kein genutz. Feld mehr

            Soll1Doppelbuchung = "";
            Soll2Doppelbuchung = "";
            Soll3Doppelbuchung = "";
            Soll4Doppelbuchung = "";
            Soll5Doppelbuchung = "";
            Soll6Doppelbuchung = "";
            Soll7Doppelbuchung = "";
            Soll8Doppelbuchung = "";
            Haben1Doppelbuchung = "";
            Haben2Doppelbuchung = "";
            Haben3Doppelbuchung = "";
            Haben4Doppelbuchung = "";
            Haben5Doppelbuchung = "";
            Haben6Doppelbuchung = "";
            Haben7Doppelbuchung = "";
            Haben8Doppelbuchung = "";

            BetragSoll1Doppelbuchung = 0;   // Plus
            BetragSoll2Doppelbuchung = 0;
            BetragSoll3Doppelbuchung = 0;
            BetragSoll4Doppelbuchung = 0;
            BetragSoll5Doppelbuchung = 0;
            BetragSoll6Doppelbuchung = 0;
            BetragSoll7Doppelbuchung = 0;
            BetragSoll8Doppelbuchung = 0;
            BetragHaben1Doppelbuchung = 0; // Minus
            BetragHaben2Doppelbuchung = 0;
            BetragHaben3Doppelbuchung = 0;
            BetragHaben4Doppelbuchung = 0;
            BetragHaben5Doppelbuchung = 0;
            BetragHaben6Doppelbuchung = 0;
            BetragHaben7Doppelbuchung = 0;
            BetragHaben8Doppelbuchung = 0;
        }
    }
}
