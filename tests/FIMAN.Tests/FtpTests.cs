using System;
using System.IO;
using System.Linq;
using Xunit;

namespace FIMAN.Tests
{
    // FIMANFTP: the client's FTP account and folder list in a fresh database, and upload and listing
    // against the local FTP server of .ci/run (127.0.0.1:2121, user fiman, password fiman).
    // The client chosen at the start sets the program's shared client and database: alone, not
    // beside the other classes.
    [CollectionDefinition("FIMANFTP", DisableParallelization = true)]
    public class FtpSammlung { }

    [Collection("FIMANFTP")]
    public class FtpTests : IDisposable
    {
        const string Server = "127.0.0.1:2121", Benutzer = "fiman", Kennwort = "fiman";
        readonly string dir = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName()) + "/";
        readonly SQLDatenbank db;
        readonly FIMANMandant mandant;

        public FtpTests()
        {
            Directory.CreateDirectory(dir);
            db = new SQLDatenbank { SQLDatenbankFormat = DatenbankFormat.SQLCompact_5, Zugriffsart = ENUM_DB.SQLCompact, DateiPfad = dir, Dateiname = "FIMAN" };
            mandant = new FIMANMandant { Name = "Test", Datenpfad = dir, Boot_EigeneDateien = dir, ProgrammName = "FIMANTest", ProgrammNameZusatz = "" };
        }

        public void Dispose() => Directory.Delete(dir, true);

        void NeueDatenbank()
        {
            Assert.True(FIMANDatenbank.Create_DB_SQLCompact(dir, "FIMAN", db));
            Assert.True(FIMANCreateDatenbank.Datenbank_Check(db, true, "24.04.22.2061", "Test", mandant, "2024"));
        }

        // Without arguments the FTP program lets the user choose or create the client in the library's dialogs.
        [Fact]
        public void MandantenDialogeEntstehenAusIhrenRessourcen()
        {
            foreach (var typ in new[] { typeof(FIMANMandantenAuswaehlen), typeof(FIMANMandantenAnlegen), typeof(FIMANEinstellungDatenbank), typeof(FIMANEinstellungSQLServer) })
                using ((System.Windows.Forms.Form)Activator.CreateInstance(typ)) { }
            // The database settings opened on a client with an SQL server and database allow OK.
            using (var d = new FIMANEinstellungDatenbank { SQLDatenbankFormat = DatenbankFormat.SQL2005Server_2, SQLServerName = "127.0.0.1", SQLServerDatabaseName = "FIMAN" })
            {
                d.Show();
                Assert.True(d.Controls.Find("btnOK", true).Single().Enabled);
            }
            // So does a Compact client with its file name and path.
            using (var d = new FIMANEinstellungDatenbank { SQLDatenbankFormat = DatenbankFormat.SQLCompact_5, Dateiname = "FIMAN", DateiPfad = dir })
            {
                d.Show();
                Assert.True(d.Controls.Find("btnOK", true).Single().Enabled);
            }
        }

        // The expert view's list shows client slot i in row i: its first row, selected at the start,
        // offers the client of slot 0.
        [Fact]
        public void ExpertenansichtZeigtDenMandantenDerGewaehltenZeile()
        {
            var (altListe, altMandant) = ((Mandant_Stamm[])FIMANMandant.MandantListe.Clone(), FIMANMandant.GMandant);
            try
            {
                FIMANMandant.GMandant = mandant;
                FIMANMandant.MandantListe[0] = new Mandant_Stamm { MANDANTEN_NAME = "Erster", MANDANTEN_PFAD = dir, MANDANTEN_ZUSATZINFO = "" };
                FIMANMandant.MandantListe[1] = new Mandant_Stamm { MANDANTEN_NAME = "Zweiter", MANDANTEN_PFAD = dir, MANDANTEN_ZUSATZINFO = "" };
                using (var f = new FIMANMandantenAuswaehlen())
                {
                    f.Show();
                    Assert.Equal("Erster", f.Controls.Find("Label9", true).Single().Text);
                    Assert.Equal(0, FIMANMandant.GInt_Mandanten_NR);
                }
            }
            finally
            {
                (FIMANMandant.MandantListe, FIMANMandant.GMandant) = (altListe, altMandant);
            }
        }

        // In the client wizard, Weiter on the contact step leads on to the booking-year step; the
        // client is registered only there.
        [Fact]
        public void AssistentFuehrtVonDenKontaktdatenZumBuchungsjahr()
        {
            var (altAnzahl, altMandant) = (FIMANMandant.GInt_neue_Mandanten, FIMANMandant.GMandant);
            try
            {
                FIMANMandant.GMandant = mandant;
                using (var f = new FIMANMandantenAnlegen())
                {
                    f.Show();
                    Func<string, System.Windows.Forms.Control> teil = n => f.Controls.Find(n, true).Single();
                    teil("PanAssistentStart").Visible = false;
                    teil("PanBenutzerInformationen").Visible = true;
                    ((System.Windows.Forms.Button)teil("BtnWeiterBenutzerinfos")).PerformClick();
                    Assert.True(teil("PanBuchungsjahr").Visible);
                    Assert.Equal(altAnzahl, FIMANMandant.GInt_neue_Mandanten);
                }
            }
            finally
            {
                (FIMANMandant.GInt_neue_Mandanten, FIMANMandant.GMandant) = (altAnzahl, altMandant);
            }
        }

        // Without arguments the FTP program loads the chosen client as its selection does, from
        // "path,client,year": the client's database is found under the path as typed, and the FTP
        // account is saved in it.
        [Fact]
        public void GewaehlterMandantSpeichertSeinFtpKonto()
        {
            NeueDatenbank();
            string name = Path.GetFileName(dir.TrimEnd('/')), pfad = Path.GetDirectoryName(dir.TrimEnd('/')) + "/";
            var (altMandant, altServer) = (FIMANMandant.GMandant, FIMANDatenbank.GSQLServer);
            try
            {
                FIMANMandant.GMandant = mandant;
                mandant.Name = FIMANMandant.GStr_Mandant_Name = name;
                FIMANParameter.Parameter_Datenbanken_speichern(db, null);   // as the database wizard leaves it
                Assert.True(FIMANMandant.Datenpfad_ermitteln(pfad + "," + name + ",2024", false, null, null));
                FIMANParameter.Parameter_Laden(true, pfad + name, null);
                Assert.True(new FIMANFtpServer(Server, Benutzer, Kennwort) { Mandant = FIMANMandant.GStr_Mandant_Name }.Add(FIMANDatenbank.GSQLServer, FIMANMandant.GMandant));
                Assert.True(new FIMANFtpServer().ReadMandant(name, db, mandant));
            }
            finally
            {
                (FIMANMandant.GMandant, FIMANDatenbank.GSQLServer) = (altMandant, altServer);
            }
        }

        [Fact]
        public void EinstellungenSpeichernUndAendern()
        {
            NeueDatenbank();
            Assert.True(new FIMANFtpServer(Server, Benutzer, "alt") { Mandant = "Test" }.Add(db, mandant));
            Assert.True(new FIMANFtpServer(Server, Benutzer, Kennwort) { Mandant = "Test" }.Change(db, mandant));
            var gelesen = new FIMANFtpServer();
            Assert.True(gelesen.ReadMandant("Test", db, mandant));
            Assert.Equal(Kennwort, gelesen.Kennwort);
            Assert.False(new FIMANFtpServer().ReadMandant("Fremd", db, mandant));
        }

        [Fact]
        public void VerzeichnislistePflegen()
        {
            NeueDatenbank();
            Assert.True(new FIMANFtpVerzeichnisse { Verzeichnis = dir, VerzeichnisFTP = "belege", Endung = "*.txt" }.Add(db, mandant));
            var eintrag = FIMANFtpVerzeichnisse.ReadListe(db, mandant).Single();
            eintrag.Endung = "*.pdf";
            Assert.True(eintrag.Change(db, mandant));
            Assert.Equal("*.pdf", FIMANFtpVerzeichnisse.ReadListe(db, mandant).Single().Endung);
            Assert.True(eintrag.Delete((int)eintrag.NR, db, mandant));
            Assert.Empty(FIMANFtpVerzeichnisse.ReadListe(db, mandant));
        }

        [Fact]
        public void DateiHochladenUndAuflisten()
        {
            // A file that is no UTF-8 text (as the client's database or its ANSI INI) arrives byte for byte.
            string name = Path.GetRandomFileName() + ".dat";
            byte[] inhalt = { 0, 1, 0xFF, 0xFE, 0x80, 0xDF, (byte)'S', (byte)'t', (byte)'r', 0xE4, 0x0D, 0x0A, 0x1A };
            File.WriteAllBytes(dir + name, inhalt);
            var ftp = new FIMANFtpServer(Server, Benutzer, Kennwort);
            try
            {
                Assert.Contains("226", FIMANFtpServer.FTPUploadFile(Server, Benutzer, Kennwort, dir, name, ""));
                Assert.Equal(inhalt, new System.Net.WebClient { Credentials = new System.Net.NetworkCredential(Benutzer, Kennwort) }.DownloadData("ftp://" + Server + "/" + name));
                var liste = ftp.GetDirectoryDetailList("");
                var datei = liste.Single(c => c.Name == name);
                Assert.False(datei.IsDirectory);
                Assert.Equal("/" + name, datei.Path);
                Assert.Contains(liste, c => c.Name == ".." && c.IsDirectory);
            }
            finally
            {
                ftp.DeleteFile(name);
            }
            Assert.DoesNotContain(name, ftp.GetDirectoryList(""));
        }

        // The FTP program's status line ("Info", "Das Verzeichnis … wurde gespeichert.", its errors),
        // coloured as both its windows colour it: readable on its background (contrast at least 3:1).
        [Fact]
        public void StatuszeileIstLesbar()
        {
            Func<System.Drawing.Color, double> helligkeit = f => new[] { f.R, f.G, f.B }.Select(k => k / 255.0).Select(k => k <= 0.03928 ? k / 12.92 : Math.Pow((k + 0.055) / 1.055, 2.4)).Zip(new[] { 0.2126, 0.7152, 0.0722 }, (k, g) => k * g).Sum();
            using (var leiste = new System.Windows.Forms.StatusStrip())
            {
                var info = new System.Windows.Forms.ToolStripStatusLabel("Info");
                leiste.Items.Add(info);
                FIMANFarben.StatusleisteAnpassung(leiste, info, FormArt.Gross);
                double h1 = helligkeit(info.ForeColor), h2 = helligkeit(info.BackColor);
                Assert.True((Math.Max(h1, h2) + 0.05) / (Math.Min(h1, h2) + 0.05) >= 3, info.ForeColor + " auf " + info.BackColor);
            }
        }
    }
}
