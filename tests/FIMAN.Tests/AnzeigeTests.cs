using System.IO;
using System.Windows.Forms;
using FENROLOR;
using Xunit;

namespace FIMAN.Tests
{
    // Lists of the screens: column widths kept in the client's settings, the number of a chosen
    // template, and news text freed of markup.
    public class AnzeigeTests
    {
        [Fact]
        public void SpaltenbreitenBleibenNachDemSchliessenErhalten()
        {
            string dir = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName()) + "/";
            Directory.CreateDirectory(dir);
            SQLDatenbank altServer = FIMANDatenbank.GSQLServer;
            FIMANMandant altMandant = FIMANMandant.GMandant;
            try
            {
                FIMANDatenbank.GSQLServer = new SQLDatenbank { SQLDatenbankFormat = DatenbankFormat.SQLCompact_5, Zugriffsart = ENUM_DB.SQLCompact, DateiPfad = dir, Dateiname = "FIMAN" };
                FIMANMandant.GMandant = new FIMANMandant { Name = "Test", Datenpfad = dir, Boot_EigeneDateien = dir, ProgrammName = "FIMANTest", ProgrammNameZusatz = "" };
                Assert.True(FIMANDatenbank.Create_DB_SQLCompact(dir, "FIMAN", FIMANDatenbank.GSQLServer));
                Assert.True(FIMANCreateDatenbank.Datenbank_Check(FIMANDatenbank.GSQLServer, true, "24.04.22.2061", "Test", FIMANMandant.GMandant, "2024"));

                var liste = new ListView();
                liste.Columns.Add("Konto", 80);
                liste.Columns.Add("Betrag", 120);
                Helper.SpaltenBreite_speichern_Tabelle("TabelleTest", liste);

                var neu = new ListView();
                neu.Columns.Add("Konto", 10);
                neu.Columns.Add("Betrag", 10);
                neu.Columns.Add("Text", 55);
                Helper.SpaltenBreite_laden_Tabelle("TabelleTest", neu);
                Assert.Equal(80, neu.Columns[0].Width);
                Assert.Equal(120, neu.Columns[1].Width);
                // A column the stored list did not have keeps its own width.
                Assert.Equal(55, neu.Columns[2].Width);
            }
            finally
            {
                FIMANDatenbank.GSQLServer = altServer;
                FIMANMandant.GMandant = altMandant;
                Directory.Delete(dir, true);
            }
        }

        [Fact]
        public void GetTag_GibtDieNummerDerGewaehltenVorbuchung()
        {
            var vorbuchungen = new ListBox();
            vorbuchungen.Items.Add(new ObteNix.ListBoxItem("Miete", 7));
            vorbuchungen.Items.Add(new ObteNix.ListBoxItem("Strom", 9));
            Assert.Equal(0, Helper.Get_Tag(vorbuchungen));
            vorbuchungen.SelectedIndex = 1;
            Assert.Equal(9, Helper.Get_Tag(vorbuchungen));
        }

        [Fact]
        public void NachrichtentextOhneTagsUndMitUmlauten()
        {
            Assert.Equal("Kurse steigen f\u00fcr B\u00e4cker", Help.HTML_Wandler_schlechteTags("<p>Kurse <b>steigen</b> f&uuml;r B&auml;cker</p>"));
        }
    }
}
