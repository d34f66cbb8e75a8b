using System;

namespace FENROLOR
{
    public class FENROLORExportHTML
    {

        public String Name { get; set; }

        public DateTime Datum { get; set; }

        public double WertNeu { get; set; }

        public double WertAlt { get; set; }

        /// <summary>
        /// Writes the kiosk page only when the target folder exists; returns false without touching
        /// anything otherwise, true once page and header image are in place.
        /// </summary>
        public static bool Export(KursWert[,] KursListe, SQLDatenbank LSQLServer, String LStr_Pfad, FIMANMandant LMandant)
        {
            bool recReturn = false;
            try
            {
                if (System.IO.Directory.Exists(LStr_Pfad))
                {
                    String stHTML = "";
                    // Skips the first and last rows of the list; only column 5 of each row is
                    // read.
                    for (int i = 1; i < KursListe.GetLength(0) - 1; i++)
                    {
                        if (KursListe[i, 5] != null)
                        {
                            if (KursListe[i, 5].AKTIE != null)
                            {
                                // Refreshes the entry with the latest intraday values and stores
                                // it back into the caller's array.
                                KursListe[i, 5] = KursWert.Intraday_Listen_Wert(KursListe[i, 5], LSQLServer, LMandant);
                                double neu = KursListe[i, 5].KURSCLOSE;
                                double alt = KursListe[i, 5].KURS_ALT;
                                String plusminus = "plus";
                                // Equal prices count as "plus", so an unchanged share is shown in
                                // the up colour.
                                if (neu < alt)
                                {
                                    plusminus = "minus";
                                }
                                stHTML += "<tr>";
                                stHTML += "<td class='name'>" + KursListe[i, 5].AKTIE + "</td>";
                                stHTML += "<td class='right " + plusminus + "'>"

                                 + Helper.Zahlformat(KursListe[i, 5].KURSCLOSE, ZAHLFORMAT_ART.Dezimalzahl, false, false, 4)
                                 + "</td>";

                                // Without a positive current price the change cell stays empty but
                                // is still written, so every row keeps the same number of cells.
                                if (neu > 0)
                                {
                                    stHTML += "<td class='right " + plusminus + "'>" + Helper.Zahlformat((neu - alt), ZAHLFORMAT_ART.Dezimalzahl, false, false, 4) + "</td>";
                                }
                                else
                                {
                                    stHTML += "<td class='right'>" + "" + "</td>";
                                }
                                // The percent cell needs a non-zero old price to divide by, e.g.
                                // new 105, old 100 gives 5 %.
                                if (alt != 0)
                                {
                                    if (neu > 0)
                                    {
                                        stHTML += "<td class='right " + plusminus + "'>" + Helper.Zahlformat((neu - alt) * 100 / alt, ZAHLFORMAT_ART.Dezimalzahl, false, false, 2) + " %</td>";
                                    }
                                    else
                                    {
                                        stHTML += "<td class='right'></td>";
                                    }
                                }
                                else
                                {
                                    stHTML += "<td class='right'></td>";
                                }
                                stHTML += "<td class='datum'>" + String.Format("{0:dd.MM. HH:mm}", (KursListe[i, 5].DATUM)) + "</td>";
                                stHTML += "</tr>";
                            }
                        }
                    }

                    // The template is read relative to the working directory, and its %Inhalt%
                    // marker receives the table rows.
                    String gesamthtml = System.IO.File.ReadAllText(@"HTML\" + Konstanten.fenrolor_htm());
                    gesamthtml = gesamthtml.Replace("%Inhalt%", stHTML);
                    System.IO.File.WriteAllText(Helper.QualifyPath(LStr_Pfad) + Konstanten.kiosk_htm(), gesamthtml);

                    // An existing header image is never overwritten.
                    if (!System.IO.File.Exists(Helper.QualifyPath(LStr_Pfad) + Konstanten.kopf_jpg()))
                    {
                        System.IO.File.Copy(@"HTML\" + Konstanten.kopf_jpg(), Helper.QualifyPath(LStr_Pfad) + Konstanten.kopf_jpg());
                    }

                    recReturn = true;
                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FENROLORExportHTML_Export", ex);
                // Errors are logged and then rethrown to the caller rather than turned into a
                // false result.
                throw;
            }

            return recReturn;
        }

    }
}
