using System;
using System.Windows.Forms;
using System.Xml;
using System.Data;
using System.Data.SqlServerCe;

namespace FIMAN
{
    public class FIMANWaehrungskurse
    {
        /// <summary>
        /// Reads the rate feed at urlDerXML into an import table and imports it as share-price
        /// rows. It returns the count from Import_KurseDataTable, or -1 when any error after the
        /// reader setup is caught and logged (a failed download also sends the error mail when
        /// LBoo_MailFehlerECB is set). zielTabelle is not used.
        /// </summary>
        private static int WaehrungsKursInDatenbankSpeichern(string urlDerXML, string zielTabelle, DateTime LDat_letztes_ImportDatum, SQLDatenbank LSQLServer, FIMANMandant LMandant, bool LBoo_MailFehlerECB)
        {
            int zaehlerInDatenbank = -1;
            XmlTextReader currencyXMLReader;
            try
            {
                //Die Url wird übergeben und XMLReader initialisiert
                currencyXMLReader = new XmlTextReader(urlDerXML);
                // DTDs in the feed are skipped and not processed.
                currencyXMLReader.DtdProcessing = DtdProcessing.Ignore;
            }
            catch (System.Net.WebException)
            {
                if (LBoo_MailFehlerECB)
                {
                    Helper.Download_Fehler_MailVersand(urlDerXML);
                }
                throw new System.Net.WebException("Währungsdaten konnten nicht abgerufen werden!");
            }

            try
            {
                DateTime currencyZeit = DateTime.Now;
                string currencyISO;
                decimal currencyRate;
                double MeinImportdatum = DateTime.Now.ToOADate();
                string Info = "";
                string LStr_PROVIDER = "EDB_Waehrung";
                string LStr_WaehrungHinten = FIMANParameter.Parameter_Intraday_WaehrungsanbieterECB_WaehrungHinten_laden(LSQLServer, LMandant);
                string LStr_WaehrungVorne = FIMANParameter.Parameter_Intraday_WaehrungsanbieterECB_WaehrungVorne_laden(LSQLServer, LMandant);
                System.Data.DataTable ImportTable = FIMANAktienKurs.CreateImportTable(LStr_PROVIDER);

                int ImportierteZeilen = 0;
                bool Boo_Return;

                //Alle Kenndaten in XML-Datei durchsuchen
                while (currencyXMLReader.Read())
                {
                    //Sucht nach allen Elementen (Währung und Kurs)
                    if (currencyXMLReader.Name != "")
                    {
                        // The loop runs once per attribute, so a rate Cube with two attributes is
                        // handled twice: once before MoveToNextAttribute and once after. The
                        // position is then on an attribute, and MoveToAttribute re-finds the right
                        // value by name.
                        for (int i = 0; i < currencyXMLReader.AttributeCount; i++)
                        {
                            //Elemente die "Cube"-Namen besitzen auslesen
                            if (currencyXMLReader.Name == "Cube")
                            {
                                //Zeitangabe wird ausgelesen und als String  abgelegt
                                if (currencyXMLReader.AttributeCount == 1)
                                {
                                    currencyXMLReader.MoveToAttribute("time");
                                    currencyZeit = DateTime.Parse(currencyXMLReader.Value);
                                }

                                //Kurse und ISO-Zuordnung werden ausgelesen
                                if (currencyXMLReader.AttributeCount == 2)
                                {
                                    try
                                    {
                                        // Counts every parsed rate element. The count is used both
                                        // as the row NR and as the number of rows passed to the
                                        // import.
                                        ImportierteZeilen = ImportierteZeilen + 1;
                                        //ISO-Code wird ausgelesen
                                        currencyXMLReader.MoveToAttribute("currency");
                                        currencyISO = currencyXMLReader.Value;

                                        //Kurs wird ausgelesen
                                        currencyXMLReader.MoveToAttribute("rate");
                                        // The rate is parsed with the invariant culture, so the
                                        // dot is the decimal separator. For example, "1.0823"
                                        // parses as 1.0823 under any current culture.
                                        currencyRate = decimal.Parse(currencyXMLReader.Value, System.Globalization.CultureInfo.InvariantCulture);

                                        // UebernahmeKurs is given the table and its result
                                        // replaces ImportTable. The ticker is built as prefix, ISO
                                        // code, suffix: with prefix "" and suffix "EUR", USD gives
                                        // "USDEUR".
                                        ImportTable = new FIMANAktienKurs
                                        {
                                            NR = ImportierteZeilen,
                                            DATUM = currencyZeit.ToOADate(),
                                            KursDatum = currencyZeit,
                                            TICKER = LStr_WaehrungVorne + currencyISO + LStr_WaehrungHinten,
                                            //Bezeichnung setzt sich zusammen aus Waehrung- und WaehrungIntraday-PrefixText
                                            AKTIENFIRMA = "Währung " + LStr_WaehrungVorne + currencyISO + LStr_WaehrungHinten,
                                            Waehrung = currencyISO,
                                            KursClose = Helper.ConvertToDouble(currencyRate),
                                            PROVIDER = LStr_PROVIDER,
                                            Info = "",
                                            ERSATZ1 = "",
                                            ERSATZ2 = ""
                                        }.UebernahmeKurs(ImportTable);
                                    }
                                    catch (Exception ex)
                                    {
                                        FIMANLogging.WriteErrorLog("ERROR", "FIMANWaehrungskurse_WaehrungsKursInDatenbankSpeichern", ex);
                                        if (LBoo_MailFehlerECB)
                                        {
                                            Helper.Download_Fehler_MailVersand(urlDerXML);
                                        }
                                        // A parse failure for one rate aborts the whole feed. The
                                        // outer catch then logs it again and the method returns
                                        // -1.
                                        throw;
                                    }
                                }
                                currencyXMLReader.MoveToNextAttribute();
                            }
                        }
                    }
                }
                Boo_Return = true;
                // The parameter is reassigned locally only. The caller's value is not changed.
                LDat_letztes_ImportDatum = Helper.DatumsPruefung(LDat_letztes_ImportDatum, 7); //kurzer Update wie bei 7
                zaehlerInDatenbank = FIMANAktienKurs.Import_KurseDataTable(FIMANAktienKurs.SQLCommandKUERZEL(), Boo_Return, ImportTable,
                                                                           ImportierteZeilen, Info, LStr_PROVIDER, LDat_letztes_ImportDatum, MeinImportdatum,
                                                                           LSQLServer);
            }
            catch (System.Net.WebException ex)
            {
                // A failed download shows only at the first Read. The error mail goes out, and
                // the -1 lets the caller report it and go on with its other downloads.
                if (LBoo_MailFehlerECB)
                {
                    Helper.Download_Fehler_MailVersand(urlDerXML);
                }
                FIMANLogging.WriteErrorLog("ERROR", "FIMANWaehrungskurse_WaehrungsKursInDatenbankSpeichern", ex);
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANWaehrungskurse_WaehrungsKursInDatenbankSpeichern", ex);
            }
            finally
            {
                currencyXMLReader.Close();
            }
            return zaehlerInDatenbank;
        }

        /// <summary>
        /// Reads the feed URL and the mail-on-error flag from the parameters, then imports using
        /// today as the last import date.
        /// </summary>
        public static int Aufruf_WährungsKurse(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            //Anhand der Einstellung in der Datenbank wird die URL für die XML-Datei bestimmt
            string Str_Download_Link = FIMANParameter.Parameter_Intraday_WaehrungsanbieterECB_Link_laden(LSQLServer, LMandant);
            bool Boo_Download_MailFehler = FIMANParameter.Parameter_Intraday_WaehrungsanbieterECB_MailFehler_laden(LSQLServer, LMandant);
            const string currencyZieltabelle = "Wechselkurs";
            DateTime currencyLetztesDatum = DateTime.Now; //besser heute als letztes Importdatum annehmen
            return WaehrungsKursInDatenbankSpeichern(Str_Download_Link, currencyZieltabelle, currencyLetztesDatum, LSQLServer, LMandant, Boo_Download_MailFehler);
        }
    }
}
