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
    }
}
