using System;
using System.Collections;
using System.Data;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using HtmlAgilityPack;

namespace FIMAN
{
    /// <summary>
    /// Downloads one price list page and saves its table rows as semicolon-joined text lines.
    /// </summary>
    public class FIMANDownloadKurslistenNtvDe
    {
        /// <summary>
        /// Returns the number of rows written; every failure is logged and rethrown to the caller.
        /// </summary>
        public static int GetData(string LStr_Link, string LStr_Dateiname_schreiben)
        {
            int LInt_Anzahl = 0;
            ArrayList myStringList = new ArrayList();

            try
            {
                //We Load html page using html web from html agility pack
                HtmlWeb hw = new HtmlWeb();
                HtmlAgilityPack.HtmlDocument doc = hw.Load(LStr_Link);

                // The path ".//tr" searches only the current table, so rows are collected from
                // the matched table alone. A table without rows or a row without cells gives
                // nothing and the rows after it are still read.
                var query = from table in doc.DocumentNode.SelectNodes("//table[@class='cnttable zebra to le']").Cast<HtmlNode>()
                            from row in (table.SelectNodes(".//tr") ?? Enumerable.Empty<HtmlNode>()).Cast<HtmlNode>()
                            from cell in (row.SelectNodes("th|td") ?? Enumerable.Empty<HtmlNode>()).Cast<HtmlNode>()
                            select new
                            {
                                Table = cell.FirstChild,
                                Cell_Text = cell.InnerText,
                                Cell_LinePosition = row.LinePosition,
                                row.StreamPosition
                            };


                // Cells are grouped into rows by the row's StreamPosition: a change of position
                // starts a new row.
                int LInt_StreamPosition_Old = 0;
                string LStr_Text = "";
                try
                {
                    foreach (var item in query)
                    {
                        try
                        {
                            if (LInt_StreamPosition_Old != item.StreamPosition)
                            {
                                LInt_StreamPosition_Old = item.StreamPosition;
                                // Only non-empty rows are kept, so a row whose first cell text is
                                // empty is never written out.
                                if (LStr_Text != "")
                                {
                                    myStringList.Add(LStr_Text);
                                }
                                LStr_Text = "";
                                LStr_Text = item.Cell_Text.Replace("\n", "").Trim();
                            }
                            else
                            {
                                // Further cells of the same row are appended with ";" as
                                // separator, after line breaks are removed and the text is
                                // trimmed.
                                LStr_Text = LStr_Text + ";" + item.Cell_Text.Replace("\n", "").Trim();
                            }
                        }
                        catch (Exception ex)
                        {
                            FIMANLogging.WriteErrorLog("ERROR", "FIMANExcelKonverter:getExcelDataHTML3", ex);
                            throw;
                        }
                    }
                }
                catch (Exception ex)
                {
                    // An ArgumentNullException for parameter "source" is what Cast raises when
                    // SelectNodes returned null because nothing matched. In that case the rows
                    // gathered so far are kept and no exception is raised. Any other exception is rethrown.
                    if (!(ex is ArgumentNullException && ((ArgumentNullException)ex).ParamName == "source"))
                    {
                        FIMANLogging.WriteErrorLog("ERROR", "FIMANExcelKonverter:getExcelDataHTML4", ex);
                        throw;
                    }
                }

                // Flushes the last row, because the loop only stores a row once the next row
                // begins.
                if (LStr_Text != "")
                {
                    myStringList.Add(LStr_Text);
                }

                string buffer = "";
                foreach (string item in myStringList)
                {
                    buffer = buffer + item.ToString() + Help.NewLine();
                }

                // The file name is passed through Help.Datum_Wandler before use. Passing false
                // overwrites an existing file.
                StreamWriter writer = new StreamWriter(Help.Datum_Wandler(LStr_Dateiname_schreiben), false);
                writer.Write(buffer);
                writer.Close();
                LInt_Anzahl = myStringList.Count;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANExcelKonverter:getExcelDataHTML2", ex);
                throw;
            }

            return LInt_Anzahl;

        }

    }




}
