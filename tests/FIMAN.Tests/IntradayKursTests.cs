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
            string dir = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName()) + "/";
            Directory.CreateDirectory(dir);
            try
            {
                var server = new SQLDatenbank { SQLDatenbankFormat = DatenbankFormat.SQLCompact_5, Zugriffsart = ENUM_DB.SQLCompact, DateiPfad = dir, Dateiname = "FIMAN" };
                var mandant = new FIMANMandant { Name = "Test", Datenpfad = dir, Boot_EigeneDateien = dir, ProgrammName = "FIMANTest", ProgrammNameZusatz = "" };
                Assert.True(FIMANDatenbank.Create_DB_SQLCompact(dir, "FIMAN", server));
                Assert.True(FIMANCreateDatenbank.Datenbank_Check(server, true, "24.04.22.2061", "Test", mandant, "2024"));

                var zeit = new DateTime(2024, 5, 20, 12, 0, 0);
                var kurs = new KursWert { NR_AKTIE = 7, AKTIE = "Allianz", WKN = "840400", DATUM = zeit, KURSCLOSE = 250.5 };
                Assert.False(new FIMANIntraday().Read(7, zeit, server, mandant));
                Assert.True(kurs.Add(server, mandant));
                var gelesen = new FIMANIntraday();
                Assert.True(gelesen.Read(7, zeit, server, mandant));
                Assert.Equal(250.5, gelesen.KURSCLOSE);
                Assert.Equal("", gelesen.ISIN);
            }
            finally
            {
                Directory.Delete(dir, true);
            }
        }
    }
}
