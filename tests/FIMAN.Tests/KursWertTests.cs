using System.IO;
using FIMAN;
using Xunit;

namespace FIMAN.Tests
{
    // Börse heute: the intraday favourite lists are saved to FavoritenWerte, counted per list and loaded
    // back into their slots; a save replaces what was stored before.
    public class KursWertTests
    {
        [Fact]
        public void FavoritenSpeichernZaehlenUndLaden()
        {
            using (var m = new CompactMandant())
            {
                var server = m.Server;
                var mandant = m.Mandant;

                var listen = new KursWert[101, 6];
                listen[1, 2] = new KursWert { AKTIE = "Allianz", WKN = "840400", WAEHRUNG = "EUR", KURSCLOSE = 250.5 };
                listen[2, 2] = new KursWert { AKTIE = "BASF", WKN = "BASF11" };
                Assert.True(KursWert.SaveAs(listen, server, mandant));
                Assert.Equal(2, KursWert.Intraday_Listen_MengenAbfrage(2, server, mandant));
                Assert.Equal(0, KursWert.Intraday_Listen_MengenAbfrage(0, server, mandant));

                var geladen = KursWert.LoadFrom(new KursWert[101, 6], server, mandant);
                Assert.Equal("840400", geladen[1, 2].WKN);
                Assert.Equal(250.5, geladen[1, 2].KURSCLOSE);
                Assert.Equal("BASF", geladen[2, 2].AKTIE);
                Assert.Null(geladen[1, 0]);

                listen[2, 2] = null;
                Assert.True(KursWert.SaveAs(listen, server, mandant));
                Assert.Equal(1, KursWert.Intraday_Listen_MengenAbfrage(2, server, mandant));
            }
        }
    }
}
