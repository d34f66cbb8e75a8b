using System;
using System.IO;
using System.Linq;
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
            using (var m = new CompactMandant())
            {
                var server = m.Server;
                var mandant = m.Mandant;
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
                // A setting written again keeps the number stored with it.
                FENROLORSettings.SettingAuslesen("Testzahl", new Helper.StringInt("1", 5), "Test", server, mandant);
                FENROLORSettings.SettingSchreiben("Testzahl", "Test", server, "2", mandant);
                Assert.True(setting.Read("Testzahl", server, mandant));
                Assert.Equal(5, setting.Setting_Cachen);

                Assert.False(FIMANDatenbank.Create_DB_SQLCompact(m.Verzeichnis, "FIMAN", server));
            }
        }

        // In the SQL Compact file a loan row is read back by its number, and a template's lines 5
        // to 8 and texts 35 to 38 are kept when it is changed.
        [Fact]
        public void DarlehenLesenUndVorlageZeilenFuenfBisAchtAendern()
        {
            using (var m = new CompactMandant())
            {
                Assert.True(new FIMANDarlehensentwicklung { Jahr = "2024", Darlehensgeber = "Bank", Bemerkung = "", Konto = "0800", Waehrung = "EUR", Darlehen = 5000 }.Add(m.Server, m.Mandant));
                var darlehen = new FIMANDarlehensentwicklung();
                Assert.True(darlehen.Read(FIMANDarlehensentwicklung.Liste(m.Server, m.Mandant).Single().Nr, m.Server, m.Mandant));
                Assert.Equal("Bank", darlehen.Darlehensgeber);

                // A template kept in DM (factor 1,95583): its amounts come back after the read template is saved again.
                string[] namen = (string[])FIMANWaehrung.GStr_Währung_Name.Clone(); var faktoren = Konstanten.EuroFaktor;
                FIMANWaehrung.GStr_Währung_Name[0] = "DM"; Konstanten.EuroFaktor = Konstanten.Euro_Faktor();
                try
                {
                    Assert.True(new FIMANDoppelVorbuchen { Bezeichnung = "Miete", Konto_Soll1 = "4210", Konto_Haben1 = "1200", Waehrung = "DM", Betrag_Soll1 = 100 }.Add(m.Server, m.Mandant));
                    var vorlage = FIMANDoppelVorbuchen.Liste(m.Server, m.Mandant).Single();
                    vorlage.Konto_Soll5 = "4711"; vorlage.Konto_Haben8 = "1200"; vorlage.Text35 = "Teil"; vorlage.Text38 = "Rest";
                    Assert.True(vorlage.Change(m.Server, m.Mandant));
                    var gelesen = new FIMANDoppelVorbuchen();
                    Assert.True(gelesen.Read(vorlage.NR, m.Server, m.Mandant));
                    Assert.Equal(new[] { "4711", "1200", "Teil", "Rest" }, new[] { gelesen.Konto_Soll5, gelesen.Konto_Haben8, gelesen.Text35, gelesen.Text38 });
                    Assert.Equal(100.0, Math.Round(gelesen.Betrag_Soll1, 6));
                }
                finally
                {
                    FIMANWaehrung.GStr_Währung_Name = namen; Konstanten.EuroFaktor = faktoren;
                }
            }
        }

        // A delete on a client whose database file is gone reports why it could not open the file,
        // not a NullReferenceException from rolling back a transaction that never began.
        [Fact]
        public void LoeschenOhneDatenbankdateiMeldetDenEchtenFehler()
        {
            string dir = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName()) + "/";
            var server = new SQLDatenbank { SQLDatenbankFormat = DatenbankFormat.SQLCompact_5, Zugriffsart = ENUM_DB.SQLCompact, DateiPfad = dir, Dateiname = "FIMAN" };
            var mandant = new FIMANMandant { Name = "Test", Datenpfad = dir, Boot_EigeneDateien = dir, ProgrammName = "FIMANTest", ProgrammNameZusatz = "" };
            var loeschen = new Func<bool>[]
            {
                () => FENROLORMonatsabschlussGesamtSummen.DeleteMonat("2024", 1, server, mandant),
                () => FENROLORMonatsabschlussSummen.DeleteMonat("2024", 1, server, mandant),
                () => new FIMANBankingKontoauszug().delete(server, mandant),
                () => new FIMANEigeneBank().delete(server, mandant),
                () => new FIMANFuhrpark().Delete(1, server, mandant),
                () => new FIMANGehalt().Delete(server, mandant),
                () => new FIMANInvestitionen().loeschen(server, mandant),
                () => new FIMANKontenvergleich().Delete(server, mandant),
                () => new FIMANKontenvergleichZuweisung().Delete(server, mandant),
            };
            foreach (var l in loeschen)
                Assert.IsNotType<NullReferenceException>(Assert.ThrowsAny<Exception>(() => l()));
        }
    }
    // A new client in a temporary folder with its SQL Server Compact file and every table, as the
    // database wizard creates them; the folder goes again on Dispose.
    public sealed class CompactMandant : IDisposable
    {
        public readonly string Verzeichnis = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName()) + "/";
        public readonly SQLDatenbank Server;
        public readonly FIMANMandant Mandant;

        public CompactMandant()
        {
            Directory.CreateDirectory(Verzeichnis);
            Server = new SQLDatenbank { SQLDatenbankFormat = DatenbankFormat.SQLCompact_5, Zugriffsart = ENUM_DB.SQLCompact, DateiPfad = Verzeichnis, Dateiname = "FIMAN" };
            Mandant = new FIMANMandant { Name = "Test", Datenpfad = Verzeichnis, Boot_EigeneDateien = Verzeichnis, ProgrammName = "FIMANTest", ProgrammNameZusatz = "" };
            Assert.True(FIMANDatenbank.Create_DB_SQLCompact(Verzeichnis, "FIMAN", Server));
            Assert.True(FIMANCreateDatenbank.Datenbank_Check(Server, true, "24.04.22.2061", "Test", Mandant, "2024"));
        }

        public void Dispose() => Directory.Delete(Verzeichnis, true);
    }
}
