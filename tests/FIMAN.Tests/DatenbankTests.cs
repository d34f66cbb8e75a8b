using System;
using System.IO;
using FENROLOR;
using FIMAN;
using Xunit;

namespace FIMAN.Tests
{
    // Datenbank: a new client gets its SQL Compact file and every table; a booking and a setting
    // are written and read back, and a second start finds the file already there.
    public class DatenbankTests
    {
        [Fact]
        public void NeuerMandantNimmtBuchungUndEinstellung()
        {
            string dir = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName()) + "/";
            Directory.CreateDirectory(dir);
            try
            {
                var server = new SQLDatenbank { SQLDatenbankFormat = DatenbankFormat.SQLCompact_5, Zugriffsart = ENUM_DB.SQLCompact, DateiPfad = dir, Dateiname = "FIMAN" };
                var mandant = new FIMANMandant { Name = "Test", Datenpfad = dir, Boot_EigeneDateien = dir, ProgrammName = "FIMANTest", ProgrammNameZusatz = "" };
                Assert.True(FIMANDatenbank.Create_DB_SQLCompact(dir, "FIMAN", server));
                Assert.True(FIMANCreateDatenbank.Datenbank_Check(server, true, "24.04.22.2061", "Test", mandant, "2024"));
                Assert.True(FIMANDatenbank.TabelleExist("FiBuJOURNAL", server));

                var buchung = new FENROLORJournal { BUCHUNGSJAHR = "2024", Beleg = "7", Datum = new DateTime(2024, 3, 1), Text1 = "Miete", BetragEinzelbuchung = 750.5, Waehrung = "EUR" };
                int id = buchung.Add(server, mandant);
                var gelesen = new FENROLORJournal();
                Assert.True(gelesen.Read(id, server, mandant));
                Assert.Equal("Miete", gelesen.Text1);
                Assert.Equal(750.5, gelesen.BetragEinzelbuchung);
                Assert.Equal(new DateTime(2024, 3, 1), gelesen.Datum);

                FENROLORSettings.SettingSchreiben("Testwert", "Test", server, "42", mandant);
                FENROLORSettings.SettingSchreiben("Testwert", "Test", server, "43", mandant);
                var setting = new FENROLORSettings();
                Assert.True(setting.Read("Testwert", server, mandant));
                Assert.Equal("43", setting.Setting_KeyValue);

                Assert.False(FIMANDatenbank.Create_DB_SQLCompact(dir, "FIMAN", server));
            }
            finally
            {
                Directory.Delete(dir, true);
            }
        }
    }
}
