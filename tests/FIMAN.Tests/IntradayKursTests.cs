using System;
using System.IO;
using FIMAN;
using Xunit;

namespace FIMAN.Tests
{
    // Kurs-Downloads: an intraday price taken from a download is written to INTRADAY and found again
    // by share number and time, as the check before each write does.
    public class IntradayKursTests
    {
        [Fact]
        public void IntradayKursSchreibenUndFinden()
        {
            using (var m = new CompactMandant())
            {
                var server = m.Server;
                var mandant = m.Mandant;

                var zeit = new DateTime(2024, 5, 20, 12, 0, 0);
                var kurs = new KursWert { NR_AKTIE = 7, AKTIE = "Allianz", WKN = "840400", DATUM = zeit, KURSCLOSE = 250.5 };
                Assert.False(new FIMANIntraday().Read(7, zeit, server, mandant));
                Assert.True(kurs.Add(server, mandant));
                var gelesen = new FIMANIntraday();
                Assert.True(gelesen.Read(7, zeit, server, mandant));
                Assert.Equal(250.5, gelesen.KURSCLOSE);
                Assert.Equal("", gelesen.ISIN);
            }
        }

        // The n-tv.de price list page: only the rows of its price table are written, one line each.
        [Fact]
        public void NtvDeKurslisteLiestDieKurstabelle()
        {
            string dir = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName());
            Directory.CreateDirectory(dir);
            var dienst = new System.Net.HttpListener();
            try
            {
                // The page is served by a web server on this machine.
                var frei = new System.Net.Sockets.TcpListener(System.Net.IPAddress.Loopback, 0);
                frei.Start();
                string adresse = "http://127.0.0.1:" + ((System.Net.IPEndPoint)frei.LocalEndpoint).Port + "/";
                frei.Stop();
                dienst.Prefixes.Add(adresse);
                dienst.Start();
                dienst.BeginGetContext(r =>
                {
                    var anfrage = dienst.EndGetContext(r);
                    byte[] seite = System.Text.Encoding.UTF8.GetBytes("<html><body><table><tr><td>Menü</td></tr></table>" +
                        "<table class=\"cnttable zebra to le\"><tr><th>Name</th><th>Kurs</th></tr><tr></tr>" +
                        "<tr><td>SAP</td><td>141,20</td></tr><tr><td>Allianz</td><td>250,50</td></tr></table></body></html>");
                    anfrage.Response.OutputStream.Write(seite, 0, seite.Length);
                    anfrage.Response.Close();
                }, null);
                string datei = Path.Combine(dir, "liste.txt");
                Assert.Equal(3, FIMANDownloadKurslistenNtvDe.GetData(adresse + "liste", datei));
                Assert.Equal(new[] { "Name;Kurs", "SAP;141,20", "Allianz;250,50" }, File.ReadAllLines(datei));
            }
            finally
            {
                dienst.Close();
                Directory.Delete(dir, true);
            }
        }

        // A price list fetched as HTML or as an Excel XML sheet is converted to one line per table row.
        [Fact]
        public void KurslisteAusHtmlUndXmlWirdJedeZeileEinmalKonvertiert()
        {
            string dir = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName());
            Directory.CreateDirectory(dir);
            try
            {
                string html = Path.Combine(dir, "kurse.html"), xml = Path.Combine(dir, "kurse.xml");
                File.WriteAllText(html, "<html><body><table><tr><td>SAP</td><td>141,20</td></tr></table>" +
                    "<table><tr><td>Allianz</td><td>250,50</td></tr></table></body></html>");
                Assert.Equal(2, FIMANExcelKonverter.Convert(html, html + ".txt", ";", -1));
                Assert.Equal(new[] { "SAP;141,20", "Allianz;250,50" }, File.ReadAllLines(html + ".txt"));

                File.WriteAllText(xml, "<?xml version=\"1.0\"?><Workbook xmlns=\"urn:schemas-microsoft-com:office:spreadsheet\">" +
                    "<Worksheet><Table><Row><Cell><Data>SAP</Data></Cell><Cell><Data>141,20</Data></Cell></Row>" +
                    "<Row><Cell><Data>Allianz</Data></Cell><Cell><Data>250,50</Data></Cell></Row></Table>" +
                    "<WorksheetOptions xmlns=\"urn:schemas-microsoft-com:office:excel\"><ProtectObjects>False</ProtectObjects></WorksheetOptions>" +
                    "</Worksheet></Workbook>");
                Assert.Equal(2, FIMANExcelKonverter.Convert(xml, xml + ".txt", ";", -1));
                Assert.Equal(new[] { ";SAP;141,20", ";Allianz;250,50" }, File.ReadAllLines(xml + ".txt"));
            }
            finally
            {
                Directory.Delete(dir, true);
            }
        }
    }
}
