using System;
using System.IO;
using FIMAN;
using Xunit;

namespace FIMAN.Tests
{
    // Adressen: an address added, changed and read back on a client's SQL Server Compact database,
    // whose table DRAVENO names KONTO_ERLÖSE in capitals and FIMANAdresse writes konto_erlöse.
    public class AdressenTests
    {
        [Fact]
        public void AdresseAnlegenAendernLesen()
        {
            using (var m = new CompactMandant())
            {
                var server = m.Server;
                var mandant = m.Mandant;

                var adresse = new FIMANAdresse
                {
                    SCHLUESSEL = "Müller", ANREDE = "Frau", NACHNAME = "Müller", VORNAME = "Jürgen", TITEL = "", POSTFACH = "", PLZ1 = "10115", ORT1 = "Berlin",
                    STRAßE = "Hauptstraße 1", PLZ2 = "", ORT2 = "", TELEFON = "", TELEFAX = "", BERUF = "", KUNDENNR = "", ZAHLUNGSZIEL = "", BANK = "", BLZ = "",
                    KONTO = "", IBAN = "", BIC = "", KONTO_FORD = "1400", KONTO_ERLÖSE = "8400", BRANCHE = "", RESERVE1 = "", RESERVE2 = "", WWW = "", BEMERKUNG = ""
                };
                Assert.True(adresse.Add(server, mandant));
                int nr = FIMANDatenbank.Read("SELECT NR FROM DRAVENO WHERE schluessel = 'Müller'", "NR", server, mandant);

                adresse.NR = nr;
                adresse.ORT1 = "Köln";
                adresse.KONTO_ERLÖSE = "8401";
                Assert.True(adresse.Change(server, mandant));

                var gelesen = new FIMANAdresse();
                Assert.True(gelesen.Read(nr, server, mandant));
                Assert.Equal("Müller", gelesen.NACHNAME);
                Assert.Equal("Hauptstraße 1", gelesen.STRAßE);
                Assert.Equal("Köln", gelesen.ORT1);
                Assert.Equal("8401", gelesen.KONTO_ERLÖSE);
            }
        }

        // An address read, edited and saved keeps the stored fields the address manager does not show.
        [Fact]
        public void AdresseLesenAendernBehaeltGespeicherteFelder()
        {
            using (var m = new CompactMandant())
            {
                Assert.True(new FIMANAdresse
                {
                    SCHLUESSEL = "Schmidt", ANREDE = "", NACHNAME = "Schmidt", VORNAME = "", TITEL = "", POSTFACH = "", PLZ1 = "", ORT1 = "Bonn", STRAßE = "", PLZ2 = "",
                    ORT2 = "", TELEFON = "", TELEFAX = "", BERUF = "", KUNDENNR = "", ZAHLUNGSZIEL = "", BANK = "", BLZ = "", KONTO = "", IBAN = "", BIC = "", KONTO_FORD = "",
                    KONTO_ERLÖSE = "", BRANCHE = "", RESERVE1 = "Stammkunde", INDEX1 = 3, LEER = 1, ANGELEGT = 45000, RESERVE2 = "", WWW = "", BEMERKUNG = ""
                }.Add(m.Server, m.Mandant));
                int nr = FIMANDatenbank.Read("SELECT NR FROM DRAVENO WHERE schluessel = 'Schmidt'", "NR", m.Server, m.Mandant);

                var adresse = new FIMANAdresse();
                Assert.True(adresse.Read(nr, m.Server, m.Mandant));
                adresse.ORT1 = "Köln";
                Assert.True(adresse.Change(m.Server, m.Mandant));

                var gelesen = new FIMANAdresse();
                Assert.True(gelesen.Read(nr, m.Server, m.Mandant));
                Assert.Equal(new object[] { "Köln", "Stammkunde", 3, 1, 45000.0 }, new object[] { gelesen.ORT1, gelesen.RESERVE1, gelesen.INDEX1, gelesen.LEER, gelesen.ANGELEGT });
            }
        }
    }
}
