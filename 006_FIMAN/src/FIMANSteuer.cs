using System;
using System.Collections.Generic;
using System.Data;
using System.Data.Common;
using System.IO;
using System.Linq;
using System.Windows.Forms;

namespace FIMAN
{
    /// <summary>
    /// One tax return record for a taxpayer (_Stpf) and spouse (_Gatte), mapped column by column
    /// onto the table EStSteuerErklaerung. The same column list appears in Auslesen, Add and
    /// Change, so a new column has to be added in all three places.
    /// </summary>
    public class FIMANSteuer
    {
        /// <summary>
        /// Key used by ReadNr and by the WHERE clause of Change. Add never writes it, so a new
        /// object keeps its value from before until it is loaded again.
        /// </summary>
        public int NR { get; set; }
        public string Bezeichnung { get; set; }
        public string Nachname { get; set; }
        public string Vorname { get; set; }
        public string Religion { get; set; }
        public string Bundesland { get; set; }
        public double EinkuenfteLandForstWirtschaft_Stpf { get; set; }
        public double EinkuenfteLandForstWirtschaft_Gatte { get; set; }
        public double EinkuenfteLandForstWirtschaftWerbungskosten_Stpf { get; set; }
        public double EinkuenfteLandForstWirtschaftWerbungskosten_Gatte { get; set; }
        public double EinkuenfteLandForstWirtschaftSumme_Stpf { get; set; }
        public double EinkuenfteLandForstWirtschaftSumme_Gatte { get; set; }
        public double EinkuenfteGewerbebetrieb_Stpf { get; set; }
        public double EinkuenfteGewerbebetrieb_Gatte { get; set; }
        public double EinkuenfteGewerbebetriebWerbungskosten_Stpf { get; set; }
        public double EinkuenfteGewerbebetriebWerbungskosten_Gatte { get; set; }
        public double EinkuenfteGewerbebetriebSumme_Stpf { get; set; }
        public double EinkuenfteGewerbebetriebSumme_Gatte { get; set; }
        public double EinkuenfteSelbstaendigeArbeit_Stpf { get; set; }
        public double EinkuenfteSelbstaendigeArbeit_Gatte { get; set; }
        public double EinkuenfteSelbstaendigeArbeitWerbungskosten_Stpf { get; set; }
        public double EinkuenfteSelbstaendigeArbeitWerbungskosten_Gatte { get; set; }
        public double EinkuenfteSelbstaendigeArbeitSumme_Stpf { get; set; }
        public double EinkuenfteSelbstaendigeArbeitSumme_Gatte { get; set; }
        public double EinkuenfteNichtSelbstStaendigeArbeit_Stpf { get; set; }
        public double EinkuenfteNichtSelbstStaendigeArbeit_Gatte { get; set; }
        public double EinkuenfteNichtSelbstStaendigeArbeitVorsorgefreibetrag_Stpf { get; set; }
        public double EinkuenfteNichtSelbstStaendigeArbeitVorsorgefreibetrag_Gatte { get; set; }
        public double EinkuenfteNichtSelbstStaendigeArbeitWerbungskosten_Stpf { get; set; }
        public double EinkuenfteNichtSelbstStaendigeArbeitWerbungskosten_Gatte { get; set; }
        public double EinkuenfteNichtSelbstStaendigeArbeitEntfernungspauschale_Stpf { get; set; }
        public double EinkuenfteNichtSelbstStaendigeArbeitEntfernungspauschale_Gatte { get; set; }
        public double EinkuenfteNichtSelbstStaendigeArbeitArbeitsmittel_Stpf { get; set; }
        public double EinkuenfteNichtSelbstStaendigeArbeitArbeitsmittel_Gatte { get; set; }
        public double EinkuenfteNichtSelbstStaendigeArbeitHomeoffice_Stpf { get; set; }
        public double EinkuenfteNichtSelbstStaendigeArbeitHomeoffice_Gatte { get; set; }
        public double EinkuenfteNichtSelbstStaendigeArbeitSumme_Stpf { get; set; }
        public double EinkuenfteNichtSelbstStaendigeArbeitSumme_Gatte { get; set; }
        public double EinkuenfteKapitalVermoegen_Stpf { get; set; }
        public double EinkuenfteKapitalVermoegen_Gatte { get; set; }
        public double EinkuenfteKapitalVermoegenWerbungskosten_Stpf { get; set; }
        public double EinkuenfteKapitalVermoegenWerbungskosten_Gatte { get; set; }
        public double EinkuenfteKapitalVermoegenSparerfreibetrag_Stpf { get; set; }
        public double EinkuenfteKapitalVermoegenSparerfreibetrag_Gatte { get; set; }
        public double EinkuenfteKapitalVermoegenSumme_Stpf { get; set; }
        public double EinkuenfteKapitalVermoegenSumme_Gatte { get; set; }
        public double EinkuenfteVermietungVerpachtung_Stpf { get; set; }
        public double EinkuenfteVermietungVerpachtung_Gatte { get; set; }
        public double EinkuenfteVermietungVerpachtungWerbungskosten_Stpf { get; set; }
        public double EinkuenfteVermietungVerpachtungWerbungskosten_Gatte { get; set; }
        public double EinkuenfteVermietungVerpachtungSumme_Stpf { get; set; }
        public double EinkuenfteVermietungVerpachtungSumme_Gatte { get; set; }
        public double EinkuenfteSonstigeEinnahmen_Stpf { get; set; }
        public double EinkuenfteSonstigeEinnahmen_Gatte { get; set; }
        public double EinkuenfteSonstigeEinnahmenWerbungskosten_Stpf { get; set; }
        public double EinkuenfteSonstigeEinnahmenWerbungskosten_Gatte { get; set; }
        public double EinkuenfteSonstigeEinnahmenSpekulationsgewinne_Stpf { get; set; }
        public double EinkuenfteSonstigeEinnahmenSpekulationsgewinne_Gatte { get; set; }
        public double EinkuenfteSonstigeEinnahmenSumme_Stpf { get; set; }
        public double EinkuenfteSonstigeEinnahmenSumme_Gatte { get; set; }
        public double EinkuenfteVerlustausgleich_Stpf { get; set; }
        public double EinkuenfteVerlustausgleich_Gatte { get; set; }
        public double EinkuenfteVerlustausgleichAltersentlastungsbeitrag_Stpf { get; set; }
        public double EinkuenfteVerlustausgleichAltersentlastungsbeitrag_Gatte { get; set; }
        public double Zwischensumme_Stpf { get; set; }
        public double Zwischensumme_Gatte { get; set; }
        public double Verlustabzug { get; set; }
        public double Sonderausgaben { get; set; }
        public double Vorsorgeaufwendungen { get; set; }
        public double AndereSonderausgaben { get; set; }
        public double AussergewoehnlicheBelastungen { get; set; }
        public double ForderungWohneigentum { get; set; }
        public double Kinderfreibetrag { get; set; }
        public double BetreuungsfreibetragKinder { get; set; }
        public double Haushaltsfreibetrag { get; set; }
        public int SteuerJahr { get; set; }
        public int SteuerGrundSpittingtabelle { get; set; }
        public double Mitgliedsbeitraege { get; set; }
        public double Baukindergeld { get; set; }
        public double Kindergeld { get; set; }
        public double GezahlteSteuer { get; set; }
        public DateTime BerechnungsDatum { get; set; }
        public string Waehrung { get; set; }
        public double EinkommenssteuerSteuerabzug { get; set; }
        public double FestgesetztSolidaritaetszuschlag { get; set; }
        public double SolidaritaetszuschlagSteuerabzug { get; set; }
        public double FestgesetztKirchensteuer { get; set; }
        public double KirchensteuerSteuerabzug { get; set; }
        public double BehindertenPauschbetrag { get; set; }
        public double Krankheitskosten { get; set; }
        public double KrankheitskostenZumutbareBelastung { get; set; }
        public double AbziehbareKrankheitskosten { get; set; }
        public double abSteuerabzugLohn_Einkommenssteuer { get; set; }
        public double abSteuerabzugLohn_Solidaritaetszuschlag { get; set; }
        public double abSteuerabzugLohn_Kirchensteuer { get; set; }
        public double abSteuerabzugKapitalertragssteuer_Einkommenssteuer { get; set; }
        public double abSteuerabzugKapitalertragssteuer_Solidaritaetszuschlag { get; set; }
        public double abSteuerabzugKapitalertragssteuer_Kirchensteuer { get; set; }
        public double VerbleibendeSteuerEinkommenssteuer { get; set; }
        public double VerbleibendeSteuerSolidaritaetszuschlag { get; set; }
        public double VerbleibendeSteuerKirchensteuer { get; set; }
        public double Kapitalertraege { get; set; }
        public double GewinneVeraeusserungAktien { get; set; }
        public double KapitalertraegeZwischensumme { get; set; }
        public double KapitalertraegeSparerPauschbetrag { get; set; }
        public double KapitalertraegeEinkuenfte { get; set; }
        public double Handwerkerleistungen { get; set; }
        public double SteuerVerbleiben { get; set; }
        public double ZuVersteuernKapitalertraege { get; set; }
        public double AltersvorsorgeZuschlaege { get; set; }
        public double FestzusetzendeEinkommenssteuer { get; set; }
        public double Einkommen { get; set; }
        /// <summary>
        /// Read from the columns EinkommenssteuerFestgesetzt and FestgesetztEinkommenssteuer. Add
        /// and Change write this one value into both columns.
        /// </summary>
        public double FestgesetztEinkommenssteuer { get; set; }
        public double GesamtbetragEinkuenfte { get; set; }
        public double ZuVersteuern { get; set; }
        public double ZuVersteuerndesEinkommen { get; set; }
        public double SummeEinkuenfte { get; set; }
        public double SolidaritaetszuschlagBemessungsgrundlage { get; set; }
        public double SolidaritaetszuschlagAufVersteuerndesEinkommen { get; set; }
        public double SolidaritaetszuschlagAufKapitalertraege { get; set; }
        public double FestzusetzenderSolidaritaetszuschlag { get; set; }
        public double KirchensteuerZuVersteuendesEinkommen { get; set; }
        public double KirchensteuerEntfallendeEinkommenssteuer { get; set; }
        public double KirchensteuerBetrag { get; set; }
        public int KirchensteuerMonate { get; set; }
        public double KirchensteuerBemessungsgrundlageKapitalertragssteuer { get; set; }
        public double KirchensteuerKapitalertraegeBetrag { get; set; }
        public double KirchensteuerSumme { get; set; }



        /// <summary>
        /// Upper loop bound for the STEUERN.ART entries. Steuern_laden fills indexes 1 to 11, so
        /// indexes 0 and 12 of GT_STEUERN are never filled from the file.
        /// </summary>
        public const int GCInt_Steuer_Anzahl = 12;
        /// <summary>
        /// Maximum lengths that Pruefen() applies before every Add and Change. They have to stay in
        /// step with the column sizes in EStSteuerErklaerung.
        /// </summary>
        public const int Laenge_Bezeichnung = 250;
        public const int Laenge_Vorname = 100;
        public const int Laenge_Nachname = 100;
        public const int Laenge_Religion = 100;
        public const int Laenge_Bundesland = 30;

        /// <summary>
        /// One tax code entry from STEUERN.ART. It is a struct, so GT_STEUERN[I].KONTO = ...
        /// changes the array element in place. Copying an element into a local variable and
        /// changing the copy would leave the array unchanged.
        /// </summary>
        public struct TYPE_STEUERN
        {

            public string KONTO;
            public double SATZ;
            public string TEXT1;
            public string TEXT2;
            public string TEXT3;
            /// <summary>
            /// Only read for files with header STEUERN3 or later. For older files it keeps its
            /// previous value, which is false unless an earlier load set it.
            /// </summary>
            public bool MWST;
        };


        /// <summary>
        /// Loads the record whose Bezeichnung matches exactly. Returns false and leaves every
        /// property unchanged when no row matches. If several rows share the name, each one is read
        /// in turn and the last row returned wins.
        /// </summary>
        public bool ReadDateiname(string LStr_Bezeichnung, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool functionReturnValue = false;
            string SQLStatement = "";
            //---> Daten aus [FIMANSteuer] holen
            SQLStatement = "Select * from [EStSteuerErklaerung] " + "WHERE Bezeichnung=@Bezeichnung ";


            //'Datenbankverbindung
            var SQLCommand = FIMANDatenbank.Command(LSQLServer);
            var SQLConnection = FIMANDatenbank.GetConnection(LSQLServer);
            SQLCommand.Connection = SQLConnection;
            bool bOpen = false;
            try
            {
                FIMANDatenbank.GetTimeout(SQLCommand, LMandant);
                SQLCommand.CommandText = SQLStatement;
                // The name is passed as a parameter, so quotes or other special characters in it
                // do not change the SQL.
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@Bezeichnung", DbType.String, LSQLServer, LStr_Bezeichnung));


                //'DB öffnen ...
                bOpen = FIMANDatenbank.conOpen(SQLConnection);

                var myDataReader = SQLCommand.ExecuteReader();
                // Each row overwrites all properties. The result is true only if at least one row
                // was read.
                while (myDataReader.Read())
                {
                    functionReturnValue = Auslesen(myDataReader);
                }

            }

            catch (Exception ex)
            {
                functionReturnValue = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANSteuer_load", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(bOpen, SQLConnection);
            }

            return functionReturnValue;
        }

        /// <summary>
        /// Loads the record with the given NR. Returns false and leaves the object unchanged when
        /// no row exists.
        /// </summary>
        public bool ReadNr(int LInt_Nr, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            {
                bool functionReturnValue = false;
                string SQLStatement = "";
                //---> Daten aus [FIMANSteuer] holen
                SQLStatement = "Select * from [EStSteuerErklaerung] " + "WHERE Nr=@Nr";


                //'Datenbankverbindung
                var SQLCommand = FIMANDatenbank.Command(LSQLServer);
                var SQLConnection = FIMANDatenbank.GetConnection(LSQLServer);
                SQLCommand.Connection = SQLConnection;
                bool bOpen = false;
                try
                {
                    FIMANDatenbank.GetTimeout(SQLCommand, LMandant);
                    SQLCommand.CommandText = SQLStatement;
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@Nr", DbType.Int32, LSQLServer, LInt_Nr));

                    //'DB öffnen ...
                    bOpen = FIMANDatenbank.conOpen(SQLConnection);

                    var myDataReader = SQLCommand.ExecuteReader();
                    while (myDataReader.Read())
                    {
                        // NR is expected to be unique. If it is not, the last row read wins, as in
                        // ReadDateiname.
                        functionReturnValue = Auslesen(myDataReader);
                    }

                }

                catch (Exception ex)
                {
                    functionReturnValue = false;
                    FIMANLogging.WriteErrorLog("ERROR", "FIMANSteuer_load", ex);
                    throw;
                }

                finally
                {
                    FIMANDatenbank.conClose(bOpen, SQLConnection);
                }

                return functionReturnValue;
            }
        }
        /// <summary>
        /// Copies one reader row into this object. It does not advance the reader; the caller must
        /// already have called Read().
        /// </summary>
        private bool Auslesen(DbDataReader myDataReader)
        {
            bool functionReturnValue = false;

            // Every column named here must exist in the result set. Because all callers use Select
            // *, adding or renaming a property also needs the table column.
            try
            {

                //Kommt gerade aus der Datenbank
                this.NR = FIMANDatenbank.IntMyDataReader(myDataReader, "NR");
                this.Waehrung = FIMANDatenbank.StringMyDataReader(myDataReader, "Waehrung");

                this.Bezeichnung = FIMANDatenbank.StringMyDataReader(myDataReader, "Bezeichnung");
                this.Nachname = FIMANDatenbank.StringMyDataReader(myDataReader, "Nachname");
                this.Vorname = FIMANDatenbank.StringMyDataReader(myDataReader, "Vorname");
                this.Religion = FIMANDatenbank.StringMyDataReader(myDataReader, "Religion");
                this.Bundesland = FIMANDatenbank.StringMyDataReader(myDataReader, "Bundesland");
                this.EinkuenfteLandForstWirtschaft_Stpf = FIMANDatenbank.DoubleMyDataReader(myDataReader, "EinkuenfteLandForstWirtschaft_Stpf");
                this.EinkuenfteLandForstWirtschaft_Gatte = FIMANDatenbank.DoubleMyDataReader(myDataReader, "EinkuenfteLandForstWirtschaft_Gatte");
                this.EinkuenfteLandForstWirtschaftWerbungskosten_Stpf = FIMANDatenbank.DoubleMyDataReader(myDataReader, "EinkuenfteLandForstWirtschaftWerbungskosten_Stpf");
                this.EinkuenfteLandForstWirtschaftWerbungskosten_Gatte = FIMANDatenbank.DoubleMyDataReader(myDataReader, "EinkuenfteLandForstWirtschaftWerbungskosten_Gatte");
                this.EinkuenfteLandForstWirtschaftSumme_Stpf = FIMANDatenbank.DoubleMyDataReader(myDataReader, "EinkuenfteLandForstWirtschaftSumme_Stpf");
                this.EinkuenfteLandForstWirtschaftSumme_Gatte = FIMANDatenbank.DoubleMyDataReader(myDataReader, "EinkuenfteLandForstWirtschaftSumme_Gatte");
                this.EinkuenfteGewerbebetrieb_Stpf = FIMANDatenbank.DoubleMyDataReader(myDataReader, "EinkuenfteGewerbebetrieb_Stpf");
                this.EinkuenfteGewerbebetrieb_Gatte = FIMANDatenbank.DoubleMyDataReader(myDataReader, "EinkuenfteGewerbebetrieb_Gatte");
                this.EinkuenfteGewerbebetriebWerbungskosten_Stpf = FIMANDatenbank.DoubleMyDataReader(myDataReader, "EinkuenfteGewerbebetriebWerbungskosten_Stpf");
                this.EinkuenfteGewerbebetriebWerbungskosten_Gatte = FIMANDatenbank.DoubleMyDataReader(myDataReader, "EinkuenfteGewerbebetriebWerbungskosten_Gatte");
                this.EinkuenfteGewerbebetriebSumme_Stpf = FIMANDatenbank.DoubleMyDataReader(myDataReader, "EinkuenfteGewerbebetriebSumme_Stpf");
                this.EinkuenfteGewerbebetriebSumme_Gatte = FIMANDatenbank.DoubleMyDataReader(myDataReader, "EinkuenfteGewerbebetriebSumme_Gatte");
                this.EinkuenfteSelbstaendigeArbeit_Stpf = FIMANDatenbank.DoubleMyDataReader(myDataReader, "EinkuenfteSelbstaendigeArbeit_Stpf");
                this.EinkuenfteSelbstaendigeArbeit_Gatte = FIMANDatenbank.DoubleMyDataReader(myDataReader, "EinkuenfteSelbstaendigeArbeit_Gatte");
                this.EinkuenfteSelbstaendigeArbeitWerbungskosten_Stpf = FIMANDatenbank.DoubleMyDataReader(myDataReader, "EinkuenfteSelbstaendigeArbeitWerbungskosten_Stpf");
                this.EinkuenfteSelbstaendigeArbeitWerbungskosten_Gatte = FIMANDatenbank.DoubleMyDataReader(myDataReader, "EinkuenfteSelbstaendigeArbeitWerbungskosten_Gatte");
                this.EinkuenfteSelbstaendigeArbeitSumme_Stpf = FIMANDatenbank.DoubleMyDataReader(myDataReader, "EinkuenfteSelbstaendigeArbeitSumme_Stpf");
                this.EinkuenfteSelbstaendigeArbeitSumme_Gatte = FIMANDatenbank.DoubleMyDataReader(myDataReader, "EinkuenfteSelbstaendigeArbeitSumme_Gatte");
                this.EinkuenfteNichtSelbstStaendigeArbeit_Stpf = FIMANDatenbank.DoubleMyDataReader(myDataReader, "EinkuenfteNichtSelbstStaendigeArbeit_Stpf");
                this.EinkuenfteNichtSelbstStaendigeArbeit_Gatte = FIMANDatenbank.DoubleMyDataReader(myDataReader, "EinkuenfteNichtSelbstStaendigeArbeit_Gatte");
                this.EinkuenfteNichtSelbstStaendigeArbeitVorsorgefreibetrag_Stpf = FIMANDatenbank.DoubleMyDataReader(myDataReader, "EinkuenfteNichtSelbstStaendigeArbeitVorsorgefreibetrag_Stpf");
                this.EinkuenfteNichtSelbstStaendigeArbeitVorsorgefreibetrag_Gatte = FIMANDatenbank.DoubleMyDataReader(myDataReader, "EinkuenfteNichtSelbstStaendigeArbeitVorsorgefreibetrag_Gatte");
                this.EinkuenfteNichtSelbstStaendigeArbeitWerbungskosten_Stpf = FIMANDatenbank.DoubleMyDataReader(myDataReader, "EinkuenfteNichtSelbstStaendigeArbeitWerbungskosten_Stpf");
                this.EinkuenfteNichtSelbstStaendigeArbeitWerbungskosten_Gatte = FIMANDatenbank.DoubleMyDataReader(myDataReader, "EinkuenfteNichtSelbstStaendigeArbeitWerbungskosten_Gatte");
                this.EinkuenfteNichtSelbstStaendigeArbeitEntfernungspauschale_Stpf = FIMANDatenbank.DoubleMyDataReader(myDataReader, "EinkuenfteNichtSelbstStaendigeArbeitEntfernungspauschale_Stpf");
                this.EinkuenfteNichtSelbstStaendigeArbeitEntfernungspauschale_Gatte = FIMANDatenbank.DoubleMyDataReader(myDataReader, "EinkuenfteNichtSelbstStaendigeArbeitEntfernungspauschale_Gatte");
                this.EinkuenfteNichtSelbstStaendigeArbeitArbeitsmittel_Stpf = FIMANDatenbank.DoubleMyDataReader(myDataReader, "EinkuenfteNichtSelbstStaendigeArbeitArbeitsmittel_Stpf");
                this.EinkuenfteNichtSelbstStaendigeArbeitArbeitsmittel_Gatte = FIMANDatenbank.DoubleMyDataReader(myDataReader, "EinkuenfteNichtSelbstStaendigeArbeitArbeitsmittel_Gatte");
                this.EinkuenfteNichtSelbstStaendigeArbeitHomeoffice_Stpf = FIMANDatenbank.DoubleMyDataReader(myDataReader, "EinkuenfteNichtSelbstStaendigeArbeitHomeoffice_Stpf");
                this.EinkuenfteNichtSelbstStaendigeArbeitHomeoffice_Gatte = FIMANDatenbank.DoubleMyDataReader(myDataReader, "EinkuenfteNichtSelbstStaendigeArbeitHomeoffice_Gatte");
                this.EinkuenfteNichtSelbstStaendigeArbeitSumme_Stpf = FIMANDatenbank.DoubleMyDataReader(myDataReader, "EinkuenfteNichtSelbstStaendigeArbeitSumme_Stpf");
                this.EinkuenfteNichtSelbstStaendigeArbeitSumme_Gatte = FIMANDatenbank.DoubleMyDataReader(myDataReader, "EinkuenfteNichtSelbstStaendigeArbeitSumme_Gatte");
                this.EinkuenfteKapitalVermoegen_Stpf = FIMANDatenbank.DoubleMyDataReader(myDataReader, "EinkuenfteKapitalVermoegen_Stpf");
                this.EinkuenfteKapitalVermoegen_Gatte = FIMANDatenbank.DoubleMyDataReader(myDataReader, "EinkuenfteKapitalVermoegen_Gatte");
                this.EinkuenfteKapitalVermoegenWerbungskosten_Stpf = FIMANDatenbank.DoubleMyDataReader(myDataReader, "EinkuenfteKapitalVermoegenWerbungskosten_Stpf");
                this.EinkuenfteKapitalVermoegenWerbungskosten_Gatte = FIMANDatenbank.DoubleMyDataReader(myDataReader, "EinkuenfteKapitalVermoegenWerbungskosten_Gatte");
                this.EinkuenfteKapitalVermoegenSparerfreibetrag_Stpf = FIMANDatenbank.DoubleMyDataReader(myDataReader, "EinkuenfteKapitalVermoegenSparerfreibetrag_Stpf");
                this.EinkuenfteKapitalVermoegenSparerfreibetrag_Gatte = FIMANDatenbank.DoubleMyDataReader(myDataReader, "EinkuenfteKapitalVermoegenSparerfreibetrag_Gatte");
                this.EinkuenfteKapitalVermoegenSumme_Stpf = FIMANDatenbank.DoubleMyDataReader(myDataReader, "EinkuenfteKapitalVermoegenSumme_Stpf");
                this.EinkuenfteKapitalVermoegenSumme_Gatte = FIMANDatenbank.DoubleMyDataReader(myDataReader, "EinkuenfteKapitalVermoegenSumme_Gatte");
                this.EinkuenfteVermietungVerpachtung_Stpf = FIMANDatenbank.DoubleMyDataReader(myDataReader, "EinkuenfteVermietungVerpachtung_Stpf");
                this.EinkuenfteVermietungVerpachtung_Gatte = FIMANDatenbank.DoubleMyDataReader(myDataReader, "EinkuenfteVermietungVerpachtung_Gatte");
                this.EinkuenfteVermietungVerpachtungWerbungskosten_Stpf = FIMANDatenbank.DoubleMyDataReader(myDataReader, "EinkuenfteVermietungVerpachtungWerbungskosten_Stpf");
                this.EinkuenfteVermietungVerpachtungWerbungskosten_Gatte = FIMANDatenbank.DoubleMyDataReader(myDataReader, "EinkuenfteVermietungVerpachtungWerbungskosten_Gatte");
                this.EinkuenfteVermietungVerpachtungSumme_Stpf = FIMANDatenbank.DoubleMyDataReader(myDataReader, "EinkuenfteVermietungVerpachtungSumme_Stpf");
                this.EinkuenfteVermietungVerpachtungSumme_Gatte = FIMANDatenbank.DoubleMyDataReader(myDataReader, "EinkuenfteVermietungVerpachtungSumme_Gatte");
                this.EinkuenfteSonstigeEinnahmen_Stpf = FIMANDatenbank.DoubleMyDataReader(myDataReader, "EinkuenfteSonstigeEinnahmen_Stpf");
                this.EinkuenfteSonstigeEinnahmen_Gatte = FIMANDatenbank.DoubleMyDataReader(myDataReader, "EinkuenfteSonstigeEinnahmen_Gatte");
                this.EinkuenfteSonstigeEinnahmenWerbungskosten_Stpf = FIMANDatenbank.DoubleMyDataReader(myDataReader, "EinkuenfteSonstigeEinnahmenWerbungskosten_Stpf");
                this.EinkuenfteSonstigeEinnahmenWerbungskosten_Gatte = FIMANDatenbank.DoubleMyDataReader(myDataReader, "EinkuenfteSonstigeEinnahmenWerbungskosten_Gatte");
                this.EinkuenfteSonstigeEinnahmenSpekulationsgewinne_Stpf = FIMANDatenbank.DoubleMyDataReader(myDataReader, "EinkuenfteSonstigeEinnahmenSpekulationsgewinne_Stpf");
                this.EinkuenfteSonstigeEinnahmenSpekulationsgewinne_Gatte = FIMANDatenbank.DoubleMyDataReader(myDataReader, "EinkuenfteSonstigeEinnahmenSpekulationsgewinne_Gatte");
                this.EinkuenfteSonstigeEinnahmenSumme_Stpf = FIMANDatenbank.DoubleMyDataReader(myDataReader, "EinkuenfteSonstigeEinnahmenSumme_Stpf");
                this.EinkuenfteSonstigeEinnahmenSumme_Gatte = FIMANDatenbank.DoubleMyDataReader(myDataReader, "EinkuenfteSonstigeEinnahmenSumme_Gatte");
                this.EinkuenfteVerlustausgleich_Stpf = FIMANDatenbank.DoubleMyDataReader(myDataReader, "EinkuenfteVerlustausgleich_Stpf");
                this.EinkuenfteVerlustausgleich_Gatte = FIMANDatenbank.DoubleMyDataReader(myDataReader, "EinkuenfteVerlustausgleich_Gatte");
                this.EinkuenfteVerlustausgleichAltersentlastungsbeitrag_Stpf = FIMANDatenbank.DoubleMyDataReader(myDataReader, "EinkuenfteVerlustausgleichAltersentlastungsbeitrag_Stpf");
                this.EinkuenfteVerlustausgleichAltersentlastungsbeitrag_Gatte = FIMANDatenbank.DoubleMyDataReader(myDataReader, "EinkuenfteVerlustausgleichAltersentlastungsbeitrag_Gatte");
                this.Zwischensumme_Stpf = FIMANDatenbank.DoubleMyDataReader(myDataReader, "Zwischensumme_Stpf");
                this.Zwischensumme_Gatte = FIMANDatenbank.DoubleMyDataReader(myDataReader, "Zwischensumme_Gatte");
                this.Verlustabzug = FIMANDatenbank.DoubleMyDataReader(myDataReader, "Verlustabzug");
                this.Sonderausgaben = FIMANDatenbank.DoubleMyDataReader(myDataReader, "Sonderausgaben");
                this.Vorsorgeaufwendungen = FIMANDatenbank.DoubleMyDataReader(myDataReader, "Vorsorgeaufwendungen");
                this.AndereSonderausgaben = FIMANDatenbank.DoubleMyDataReader(myDataReader, "AndereSonderausgaben");
                this.AussergewoehnlicheBelastungen = FIMANDatenbank.DoubleMyDataReader(myDataReader, "AussergewoehnlicheBelastungen");
                this.ForderungWohneigentum = FIMANDatenbank.DoubleMyDataReader(myDataReader, "ForderungWohneigentum");
                this.Kinderfreibetrag = FIMANDatenbank.DoubleMyDataReader(myDataReader, "Kinderfreibetrag");
                this.BetreuungsfreibetragKinder = FIMANDatenbank.DoubleMyDataReader(myDataReader, "BetreuungsfreibetragKinder");
                this.Haushaltsfreibetrag = FIMANDatenbank.DoubleMyDataReader(myDataReader, "Haushaltsfreibetrag");
                this.SteuerJahr = FIMANDatenbank.IntMyDataReader(myDataReader, "SteuerJahr");
                this.SteuerGrundSpittingtabelle = FIMANDatenbank.IntMyDataReader(myDataReader, "SteuerGrundSpittingtabelle");
                this.Mitgliedsbeitraege = FIMANDatenbank.DoubleMyDataReader(myDataReader, "Mitgliedsbeitraege");
                this.Baukindergeld = FIMANDatenbank.DoubleMyDataReader(myDataReader, "Baukindergeld");
                this.Kindergeld = FIMANDatenbank.DoubleMyDataReader(myDataReader, "Kindergeld");
                this.GezahlteSteuer = FIMANDatenbank.DoubleMyDataReader(myDataReader, "GezahlteSteuer");
                this.BerechnungsDatum = FIMANDatenbank.DatetimeMyDataReader(myDataReader,"BerechnungsDatum");
                // First assignment of FestgesetztEinkommenssteuer. The read from
                // FestgesetztEinkommenssteuer further down replaces this value, so after loading
                // the property holds that later column.
                this.FestgesetztEinkommenssteuer = FIMANDatenbank.DoubleMyDataReader(myDataReader, "EinkommenssteuerFestgesetzt");
                this.EinkommenssteuerSteuerabzug = FIMANDatenbank.DoubleMyDataReader(myDataReader, "EinkommenssteuerSteuerabzug");
                this.FestgesetztSolidaritaetszuschlag = FIMANDatenbank.DoubleMyDataReader(myDataReader, "SolidaritaetszuschlagFestgesetzt");
                this.SolidaritaetszuschlagSteuerabzug = FIMANDatenbank.DoubleMyDataReader(myDataReader, "SolidaritaetszuschlagSteuerabzug");
                this.FestgesetztKirchensteuer = FIMANDatenbank.DoubleMyDataReader(myDataReader, "KirchensteuerFestgesetzt");
                this.KirchensteuerZuVersteuendesEinkommen = FIMANDatenbank.DoubleMyDataReader(myDataReader, "KirchensteuerZuVersteuendesEinkommen");
                this.KirchensteuerEntfallendeEinkommenssteuer = FIMANDatenbank.DoubleMyDataReader(myDataReader, "KirchensteuerEntfallendeEinkommenssteuer");
                this.KirchensteuerBetrag = FIMANDatenbank.DoubleMyDataReader(myDataReader, "KirchensteuerBetrag");
                this.KirchensteuerMonate = FIMANDatenbank.IntMyDataReader(myDataReader, "KirchensteuerMonate");
                this.KirchensteuerBemessungsgrundlageKapitalertragssteuer = FIMANDatenbank.DoubleMyDataReader(myDataReader, "KirchensteuerBemessungsgrundlageKapitalertragssteuer");
                this.KirchensteuerKapitalertraegeBetrag = FIMANDatenbank.DoubleMyDataReader(myDataReader, "KirchensteuerKapitalertraegeBetrag");
                this.KirchensteuerSumme = FIMANDatenbank.DoubleMyDataReader(myDataReader, "KirchensteuerSumme");
                this.KirchensteuerSteuerabzug = FIMANDatenbank.DoubleMyDataReader(myDataReader, "KirchensteuerSteuerabzug");
                this.BehindertenPauschbetrag = FIMANDatenbank.DoubleMyDataReader(myDataReader, "BehindertenPauschbetrag");
                this.Krankheitskosten = FIMANDatenbank.DoubleMyDataReader(myDataReader, "Krankheitskosten");
                this.KrankheitskostenZumutbareBelastung = FIMANDatenbank.DoubleMyDataReader(myDataReader, "KrankheitskostenZumutbareBelastung");
                this.AbziehbareKrankheitskosten = FIMANDatenbank.DoubleMyDataReader(myDataReader, "AbziehbareKrankheitskosten");
                this.abSteuerabzugLohn_Einkommenssteuer = FIMANDatenbank.DoubleMyDataReader(myDataReader, "abSteuerabzugLohn_Einkommenssteuer");
                this.abSteuerabzugLohn_Solidaritaetszuschlag = FIMANDatenbank.DoubleMyDataReader(myDataReader, "abSteuerabzugLohn_Solidaritaetszuschlag");
                this.abSteuerabzugLohn_Kirchensteuer = FIMANDatenbank.DoubleMyDataReader(myDataReader, "abSteuerabzugLohn_Kirchensteuer");
                this.abSteuerabzugKapitalertragssteuer_Einkommenssteuer = FIMANDatenbank.DoubleMyDataReader(myDataReader, "abSteuerabzugKapitalertragssteuer_Einkommenssteuer");
                this.abSteuerabzugKapitalertragssteuer_Solidaritaetszuschlag = FIMANDatenbank.DoubleMyDataReader(myDataReader, "abSteuerabzugKapitalertragssteuer_Solidaritaetszuschlag");
                this.abSteuerabzugKapitalertragssteuer_Kirchensteuer = FIMANDatenbank.DoubleMyDataReader(myDataReader, "abSteuerabzugKapitalertragssteuer_Kirchensteuer");
                this.VerbleibendeSteuerEinkommenssteuer = FIMANDatenbank.DoubleMyDataReader(myDataReader, "VerbleibendeSteuerEinkommenssteuer");
                this.VerbleibendeSteuerSolidaritaetszuschlag = FIMANDatenbank.DoubleMyDataReader(myDataReader, "VerbleibendeSteuerSolidaritaetszuschlag");
                this.VerbleibendeSteuerKirchensteuer = FIMANDatenbank.DoubleMyDataReader(myDataReader, "VerbleibendeSteuerKirchensteuer");
                this.Kapitalertraege = FIMANDatenbank.DoubleMyDataReader(myDataReader, "Kapitalertraege");
                this.GewinneVeraeusserungAktien = FIMANDatenbank.DoubleMyDataReader(myDataReader, "GewinneVeraeusserungAktien");
                this.KapitalertraegeZwischensumme = FIMANDatenbank.DoubleMyDataReader(myDataReader, "KapitalertraegeZwischensumme");
                this.KapitalertraegeSparerPauschbetrag = FIMANDatenbank.DoubleMyDataReader(myDataReader, "KapitalertraegeSparerPauschbetrag");
                this.KapitalertraegeEinkuenfte = FIMANDatenbank.DoubleMyDataReader(myDataReader, "KapitalertraegeEinkuenfte");
                this.Handwerkerleistungen = FIMANDatenbank.DoubleMyDataReader(myDataReader, "Handwerkerleistungen");
                this.SteuerVerbleiben = FIMANDatenbank.DoubleMyDataReader(myDataReader, "SteuerVerbleiben");
                // Property and column names differ here: ZuVersteuernKapitalertraege is stored in
                // SteuerKapitalertraege. Add and Change use the same pairing.
                this.ZuVersteuernKapitalertraege = FIMANDatenbank.DoubleMyDataReader(myDataReader, "SteuerKapitalertraege");
                this.AltersvorsorgeZuschlaege = FIMANDatenbank.DoubleMyDataReader(myDataReader, "AltersvorsorgeZuschlaege");
                this.FestzusetzendeEinkommenssteuer = FIMANDatenbank.DoubleMyDataReader(myDataReader, "FestzusetzendeEinkommenssteuer");
                this.Einkommen = FIMANDatenbank.DoubleMyDataReader(myDataReader, "Einkommen");
                // Second assignment of FestgesetztEinkommenssteuer. It overrides the value read
                // from EinkommenssteuerFestgesetzt above.
                this.FestgesetztEinkommenssteuer = FIMANDatenbank.DoubleMyDataReader(myDataReader, "FestgesetztEinkommenssteuer");
                this.GesamtbetragEinkuenfte = FIMANDatenbank.DoubleMyDataReader(myDataReader, "GesamtbetragEinkuenfte");
                this.ZuVersteuern = FIMANDatenbank.DoubleMyDataReader(myDataReader, "ZuVersteuern");
                this.ZuVersteuerndesEinkommen = FIMANDatenbank.DoubleMyDataReader(myDataReader, "ZuVersteuerndesEinkommen");
                this.SummeEinkuenfte = FIMANDatenbank.DoubleMyDataReader(myDataReader, "SummeEinkuenfte");
                this.SolidaritaetszuschlagBemessungsgrundlage = FIMANDatenbank.DoubleMyDataReader(myDataReader, "SolidaritaetszuschlagBemessungsgrundlage");
                this.SolidaritaetszuschlagAufVersteuerndesEinkommen = FIMANDatenbank.DoubleMyDataReader(myDataReader, "SolidaritaetszuschlagAufVersteuerndesEinkommen");
                // Property SolidaritaetszuschlagAufKapitalertraege is stored in column
                // SolidaritaetszuschlagKapitalertraege.
                this.SolidaritaetszuschlagAufKapitalertraege = FIMANDatenbank.DoubleMyDataReader(myDataReader, "SolidaritaetszuschlagKapitalertraege");
                this.FestzusetzenderSolidaritaetszuschlag = FIMANDatenbank.DoubleMyDataReader(myDataReader, "FestzusetzenderSolidaritaetszuschlag");

                // Reached only when every column was read without error. Any exception is logged
                // and rethrown, so callers never get false from a failed read.
                functionReturnValue = true;


            }

            catch (Exception ex)
            {
                functionReturnValue = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANSteuer_auslesen", ex);
                throw;
            }
            return functionReturnValue;

        }

        /// <summary>
        /// Inserts this object as a new row. NR is not part of the insert and is not updated from
        /// the database afterwards. Calling Add twice on the same object inserts two rows.
        /// </summary>
        public bool Add(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string SQLStatement = "";
            bool functionReturnValue = false;
            // Shortens the text fields to their column lengths before the statement is built. The
            // object itself keeps the shortened values after the call.
            Pruefen();
            SQLStatement = "";
            //--> Satz in EStSteuerErklaerung anlegen
            SQLStatement = SQLStatement + " INSERT INTO EStSteuerErklaerung (";
            SQLStatement = SQLStatement + "Bezeichnung ,";
            SQLStatement = SQLStatement + "Nachname  ,";
            SQLStatement = SQLStatement + "Vorname  ,";
            SQLStatement = SQLStatement + "Religion  ,";
            SQLStatement = SQLStatement + "Bundesland  ,";
            SQLStatement = SQLStatement + "EinkuenfteLandForstWirtschaft_Stpf  ,";
            SQLStatement = SQLStatement + "EinkuenfteLandForstWirtschaft_Gatte  ,";
            SQLStatement = SQLStatement + "EinkuenfteLandForstWirtschaftWerbungskosten_Stpf  ,";
            SQLStatement = SQLStatement + "EinkuenfteLandForstWirtschaftWerbungskosten_Gatte  ,";
            SQLStatement = SQLStatement + "EinkuenfteLandForstWirtschaftSumme_Stpf ,";
            SQLStatement = SQLStatement + "EinkuenfteLandForstWirtschaftSumme_Gatte ,";
            SQLStatement = SQLStatement + "EinkuenfteGewerbebetrieb_Stpf ,";
            SQLStatement = SQLStatement + "EinkuenfteGewerbebetrieb_Gatte ,";
            SQLStatement = SQLStatement + "EinkuenfteGewerbebetriebWerbungskosten_Stpf ,";
            SQLStatement = SQLStatement + "EinkuenfteGewerbebetriebWerbungskosten_Gatte ,";
            SQLStatement = SQLStatement + "EinkuenfteGewerbebetriebSumme_Stpf ,";
            SQLStatement = SQLStatement + "EinkuenfteGewerbebetriebSumme_Gatte ,";
            SQLStatement = SQLStatement + "EinkuenfteSelbstaendigeArbeit_Stpf ,";
            SQLStatement = SQLStatement + "EinkuenfteSelbstaendigeArbeit_Gatte ,";
            SQLStatement = SQLStatement + "EinkuenfteSelbstaendigeArbeitWerbungskosten_Stpf ,";
            SQLStatement = SQLStatement + "EinkuenfteSelbstaendigeArbeitWerbungskosten_Gatte ,";
            SQLStatement = SQLStatement + "EinkuenfteSelbstaendigeArbeitSumme_Stpf ,";
            SQLStatement = SQLStatement + "EinkuenfteSelbstaendigeArbeitSumme_Gatte ,";
            SQLStatement = SQLStatement + "EinkuenfteNichtSelbstStaendigeArbeit_Stpf ,";
            SQLStatement = SQLStatement + "EinkuenfteNichtSelbstStaendigeArbeit_Gatte ,";
            SQLStatement = SQLStatement + "EinkuenfteNichtSelbstStaendigeArbeitVorsorgefreibetrag_Stpf ,";
            SQLStatement = SQLStatement + "EinkuenfteNichtSelbstStaendigeArbeitVorsorgefreibetrag_Gatte ,";
            SQLStatement = SQLStatement + "EinkuenfteNichtSelbstStaendigeArbeitWerbungskosten_Stpf ,";
            SQLStatement = SQLStatement + "EinkuenfteNichtSelbstStaendigeArbeitWerbungskosten_Gatte ,";
            SQLStatement = SQLStatement + "EinkuenfteNichtSelbstStaendigeArbeitEntfernungspauschale_Stpf ,";
            SQLStatement = SQLStatement + "EinkuenfteNichtSelbstStaendigeArbeitEntfernungspauschale_Gatte ,";
            SQLStatement = SQLStatement + "EinkuenfteNichtSelbstStaendigeArbeitArbeitsmittel_Stpf ,";
            SQLStatement = SQLStatement + "EinkuenfteNichtSelbstStaendigeArbeitArbeitsmittel_Gatte ,";
            SQLStatement = SQLStatement + "EinkuenfteNichtSelbstStaendigeArbeitHomeoffice_Stpf ,";
            SQLStatement = SQLStatement + "EinkuenfteNichtSelbstStaendigeArbeitHomeoffice_Gatte ,";
            SQLStatement = SQLStatement + "EinkuenfteNichtSelbstStaendigeArbeitSumme_Stpf ,";
            SQLStatement = SQLStatement + "EinkuenfteNichtSelbstStaendigeArbeitSumme_Gatte ,";
            SQLStatement = SQLStatement + "EinkuenfteKapitalVermoegen_Stpf ,";
            SQLStatement = SQLStatement + "EinkuenfteKapitalVermoegen_Gatte ,";
            SQLStatement = SQLStatement + "EinkuenfteKapitalVermoegenWerbungskosten_Stpf ,";
            SQLStatement = SQLStatement + "EinkuenfteKapitalVermoegenWerbungskosten_Gatte ,";
            SQLStatement = SQLStatement + "EinkuenfteKapitalVermoegenSparerfreibetrag_Stpf ,";
            SQLStatement = SQLStatement + "EinkuenfteKapitalVermoegenSparerfreibetrag_Gatte ,";
            SQLStatement = SQLStatement + "EinkuenfteKapitalVermoegenSumme_Stpf ,";
            SQLStatement = SQLStatement + "EinkuenfteKapitalVermoegenSumme_Gatte ,";
            SQLStatement = SQLStatement + "EinkuenfteVermietungVerpachtung_Stpf ,";
            SQLStatement = SQLStatement + "EinkuenfteVermietungVerpachtung_Gatte ,";
            SQLStatement = SQLStatement + "EinkuenfteVermietungVerpachtungWerbungskosten_Stpf ,";
            SQLStatement = SQLStatement + "EinkuenfteVermietungVerpachtungWerbungskosten_Gatte ,";
            SQLStatement = SQLStatement + "EinkuenfteVermietungVerpachtungSumme_Stpf ,";
            SQLStatement = SQLStatement + "EinkuenfteVermietungVerpachtungSumme_Gatte ,";
            SQLStatement = SQLStatement + "EinkuenfteSonstigeEinnahmen_Stpf ,";
            SQLStatement = SQLStatement + "EinkuenfteSonstigeEinnahmen_Gatte ,";
            SQLStatement = SQLStatement + "EinkuenfteSonstigeEinnahmenWerbungskosten_Stpf ,";
            SQLStatement = SQLStatement + "EinkuenfteSonstigeEinnahmenWerbungskosten_Gatte ,";
            SQLStatement = SQLStatement + "EinkuenfteSonstigeEinnahmenSpekulationsgewinne_Stpf ,";
            SQLStatement = SQLStatement + "EinkuenfteSonstigeEinnahmenSpekulationsgewinne_Gatte ,";
            SQLStatement = SQLStatement + "EinkuenfteSonstigeEinnahmenSumme_Stpf ,";
            SQLStatement = SQLStatement + "EinkuenfteSonstigeEinnahmenSumme_Gatte ,";
            SQLStatement = SQLStatement + "EinkuenfteVerlustausgleich_Stpf ,";
            SQLStatement = SQLStatement + "EinkuenfteVerlustausgleich_Gatte ,";
            SQLStatement = SQLStatement + "EinkuenfteVerlustausgleichAltersentlastungsbeitrag_Stpf ,";
            SQLStatement = SQLStatement + "EinkuenfteVerlustausgleichAltersentlastungsbeitrag_Gatte ,";
            SQLStatement = SQLStatement + "Zwischensumme_Stpf,";
            SQLStatement = SQLStatement + "Zwischensumme_Gatte ,";
            SQLStatement = SQLStatement + "Verlustabzug ,";
            SQLStatement = SQLStatement + "Sonderausgaben ,";
            SQLStatement = SQLStatement + "Vorsorgeaufwendungen ,";
            SQLStatement = SQLStatement + "AndereSonderausgaben ,";
            SQLStatement = SQLStatement + "AussergewoehnlicheBelastungen ,";
            SQLStatement = SQLStatement + "ForderungWohneigentum ,";
            SQLStatement = SQLStatement + "Kinderfreibetrag ,";
            SQLStatement = SQLStatement + "BetreuungsfreibetragKinder ,";
            SQLStatement = SQLStatement + "Haushaltsfreibetrag ,";
            SQLStatement = SQLStatement + "SteuerJahr ,";
            SQLStatement = SQLStatement + "Waehrung ,";
            SQLStatement = SQLStatement + "SteuerGrundSpittingtabelle ,";
            SQLStatement = SQLStatement + "Mitgliedsbeitraege ,";
            SQLStatement = SQLStatement + "Baukindergeld ,";
            SQLStatement = SQLStatement + "Kindergeld ,";
            // Column EinkommenssteuerFestgesetzt receives the property
            // FestgesetztEinkommenssteuer, the same value that also goes into
            // FestgesetztEinkommenssteuer further down.
            SQLStatement = SQLStatement + "EinkommenssteuerFestgesetzt ,";
            SQLStatement = SQLStatement + "EinkommenssteuerSteuerabzug ,";
            SQLStatement = SQLStatement + "SolidaritaetszuschlagFestgesetzt ,";
            SQLStatement = SQLStatement + "SolidaritaetszuschlagSteuerabzug ,";
            SQLStatement = SQLStatement + "KirchensteuerFestgesetzt ,";
            SQLStatement = SQLStatement + "KirchensteuerZuVersteuendesEinkommen ,";
            SQLStatement = SQLStatement + "KirchensteuerEntfallendeEinkommenssteuer ,";
            SQLStatement = SQLStatement + "KirchensteuerBetrag ,";
            SQLStatement = SQLStatement + "KirchensteuerMonate ,";
            SQLStatement = SQLStatement + "KirchensteuerBemessungsgrundlageKapitalertragssteuer ,";
            SQLStatement = SQLStatement + "KirchensteuerKapitalertraegeBetrag ,";
            SQLStatement = SQLStatement + "KirchensteuerSumme ,";
            SQLStatement = SQLStatement + "KirchensteuerSteuerabzug ,";
            SQLStatement = SQLStatement + "BehindertenPauschbetrag ,";
            SQLStatement = SQLStatement + "Krankheitskosten ,";
            SQLStatement = SQLStatement + "KrankheitskostenZumutbareBelastung ,";
            SQLStatement = SQLStatement + "AbziehbareKrankheitskosten ,";
            SQLStatement = SQLStatement + "abSteuerabzugLohn_Einkommenssteuer ,";
            SQLStatement = SQLStatement + "abSteuerabzugLohn_Solidaritaetszuschlag ,";
            SQLStatement = SQLStatement + "abSteuerabzugLohn_Kirchensteuer ,";
            SQLStatement = SQLStatement + "abSteuerabzugKapitalertragssteuer_Einkommenssteuer ,";
            SQLStatement = SQLStatement + "abSteuerabzugKapitalertragssteuer_Solidaritaetszuschlag ,";
            SQLStatement = SQLStatement + "abSteuerabzugKapitalertragssteuer_Kirchensteuer ,";
            SQLStatement = SQLStatement + "VerbleibendeSteuerEinkommenssteuer ,";
            SQLStatement = SQLStatement + "VerbleibendeSteuerSolidaritaetszuschlag ,";
            SQLStatement = SQLStatement + "VerbleibendeSteuerKirchensteuer ,";
            SQLStatement = SQLStatement + "GezahlteSteuer ,";
            SQLStatement = SQLStatement + "Kapitalertraege ,";
            SQLStatement = SQLStatement + "GewinneVeraeusserungAktien ,";
            SQLStatement = SQLStatement + "KapitalertraegeZwischensumme ,";
            SQLStatement = SQLStatement + "KapitalertraegeSparerPauschbetrag ,";
            SQLStatement = SQLStatement + "KapitalertraegeEinkuenfte ,";
            SQLStatement = SQLStatement + "Handwerkerleistungen ,";
            SQLStatement = SQLStatement + "SteuerVerbleiben ,";
            SQLStatement = SQLStatement + "SteuerKapitalertraege ,";
            SQLStatement = SQLStatement + "AltersvorsorgeZuschlaege ,";
            SQLStatement = SQLStatement + "FestzusetzendeEinkommenssteuer ,";
            SQLStatement = SQLStatement + "Einkommen ,";
            SQLStatement = SQLStatement + "FestgesetztEinkommenssteuer ,";
            SQLStatement = SQLStatement + "GesamtbetragEinkuenfte ,";
            SQLStatement = SQLStatement + "ZuVersteuern ,";
            SQLStatement = SQLStatement + "ZuVersteuerndesEinkommen ,";
            SQLStatement = SQLStatement + "SummeEinkuenfte ,";
            SQLStatement = SQLStatement + "SolidaritaetszuschlagBemessungsgrundlage ,";
            SQLStatement = SQLStatement + "SolidaritaetszuschlagAufVersteuerndesEinkommen ,";
            SQLStatement = SQLStatement + "SolidaritaetszuschlagKapitalertraege ,";
            SQLStatement = SQLStatement + "FestzusetzenderSolidaritaetszuschlag ,";
            // No space is appended after the closing parenthesis. The next piece starts directly
            // with "Values", and the SQL still parses because ")" separates the tokens.
            SQLStatement = SQLStatement + "BerechnungsDatum)";

            SQLStatement = SQLStatement + "Values (@Bezeichnung";
            SQLStatement = SQLStatement + ",@Nachname";
            SQLStatement = SQLStatement + ",@Vorname";
            SQLStatement = SQLStatement + ",@Religion";
            SQLStatement = SQLStatement + ",@Bundesland";
            SQLStatement = SQLStatement + ",@EinkuenfteLandForstWirtschaft_Stpf";
            SQLStatement = SQLStatement + ",@EinkuenfteLandForstWirtschaft_Gatte";
            SQLStatement = SQLStatement + ",@EinkuenfteLandForstWirtschaftWerbungskosten_Stpf";
            SQLStatement = SQLStatement + ",@EinkuenfteLandForstWirtschaftWerbungskosten_Gatte";
            SQLStatement = SQLStatement + ",@EinkuenfteLandForstWirtschaftSumme_Stpf";
            SQLStatement = SQLStatement + ",@EinkuenfteLandForstWirtschaftSumme_Gatte";
            SQLStatement = SQLStatement + ",@EinkuenfteGewerbebetrieb_Stpf";
            SQLStatement = SQLStatement + ",@EinkuenfteGewerbebetrieb_Gatte";
            SQLStatement = SQLStatement + ",@EinkuenfteGewerbebetriebWerbungskosten_Stpf";
            SQLStatement = SQLStatement + ",@EinkuenfteGewerbebetriebWerbungskosten_Gatte";
            SQLStatement = SQLStatement + ",@EinkuenfteGewerbebetriebSumme_Stpf";
            SQLStatement = SQLStatement + ",@EinkuenfteGewerbebetriebSumme_Gatte";
            SQLStatement = SQLStatement + ",@EinkuenfteSelbstaendigeArbeit_Stpf";
            SQLStatement = SQLStatement + ",@EinkuenfteSelbstaendigeArbeit_Gatte";
            SQLStatement = SQLStatement + ",@EinkuenfteSelbstaendigeArbeitWerbungskosten_Stpf";
            SQLStatement = SQLStatement + ",@EinkuenfteSelbstaendigeArbeitWerbungskosten_Gatte";
            SQLStatement = SQLStatement + ",@EinkuenfteSelbstaendigeArbeitSumme_Stpf";
            SQLStatement = SQLStatement + ",@EinkuenfteSelbstaendigeArbeitSumme_Gatte";
            SQLStatement = SQLStatement + ",@EinkuenfteNichtSelbstStaendigeArbeit_Stpf";
            SQLStatement = SQLStatement + ",@EinkuenfteNichtSelbstStaendigeArbeit_Gatte";
            SQLStatement = SQLStatement + ",@EinkuenfteNichtSelbstStaendigeArbeitVorsorgefreibetrag_Stpf";
            SQLStatement = SQLStatement + ",@EinkuenfteNichtSelbstStaendigeArbeitVorsorgefreibetrag_Gatte";
            SQLStatement = SQLStatement + ",@EinkuenfteNichtSelbstStaendigeArbeitWerbungskosten_Stpf";
            SQLStatement = SQLStatement + ",@EinkuenfteNichtSelbstStaendigeArbeitWerbungskosten_Gatte";
            SQLStatement = SQLStatement + ",@EinkuenfteNichtSelbstStaendigeArbeitEntfernungspauschale_Stpf";
            SQLStatement = SQLStatement + ",@EinkuenfteNichtSelbstStaendigeArbeitEntfernungspauschale_Gatte";
            SQLStatement = SQLStatement + ",@EinkuenfteNichtSelbstStaendigeArbeitArbeitsmittel_Stpf";
            SQLStatement = SQLStatement + ",@EinkuenfteNichtSelbstStaendigeArbeitArbeitsmittel_Gatte";
            SQLStatement = SQLStatement + ",@EinkuenfteNichtSelbstStaendigeArbeitHomeoffice_Stpf";
            SQLStatement = SQLStatement + ",@EinkuenfteNichtSelbstStaendigeArbeitHomeoffice_Gatte";
            SQLStatement = SQLStatement + ",@EinkuenfteNichtSelbstStaendigeArbeitSumme_Stpf";
            SQLStatement = SQLStatement + ",@EinkuenfteNichtSelbstStaendigeArbeitSumme_Gatte";
            SQLStatement = SQLStatement + ",@EinkuenfteKapitalVermoegen_Stpf";
            SQLStatement = SQLStatement + ",@EinkuenfteKapitalVermoegen_Gatte";
            SQLStatement = SQLStatement + ",@EinkuenfteKapitalVermoegenWerbungskosten_Stpf";
            SQLStatement = SQLStatement + ",@EinkuenfteKapitalVermoegenWerbungskosten_Gatte";
            SQLStatement = SQLStatement + ",@EinkuenfteKapitalVermoegenSparerfreibetrag_Stpf";
            SQLStatement = SQLStatement + ",@EinkuenfteKapitalVermoegenSparerfreibetrag_Gatte";
            SQLStatement = SQLStatement + ",@EinkuenfteKapitalVermoegenSumme_Stpf";
            SQLStatement = SQLStatement + ",@EinkuenfteKapitalVermoegenSumme_Gatte";
            SQLStatement = SQLStatement + ",@EinkuenfteVermietungVerpachtung_Stpf";
            SQLStatement = SQLStatement + ",@EinkuenfteVermietungVerpachtung_Gatte";
            SQLStatement = SQLStatement + ",@EinkuenfteVermietungVerpachtungWerbungskosten_Stpf";
            SQLStatement = SQLStatement + ",@EinkuenfteVermietungVerpachtungWerbungskosten_Gatte";
            SQLStatement = SQLStatement + ",@EinkuenfteVermietungVerpachtungSumme_Stpf";
            SQLStatement = SQLStatement + ",@EinkuenfteVermietungVerpachtungSumme_Gatte";
            SQLStatement = SQLStatement + ",@EinkuenfteSonstigeEinnahmen_Stpf";
            SQLStatement = SQLStatement + ",@EinkuenfteSonstigeEinnahmen_Gatte";
            SQLStatement = SQLStatement + ",@EinkuenfteSonstigeEinnahmenWerbungskosten_Stpf";
            SQLStatement = SQLStatement + ",@EinkuenfteSonstigeEinnahmenWerbungskosten_Gatte";
            SQLStatement = SQLStatement + ",@EinkuenfteSonstigeEinnahmenSpekulationsgewinne_Stpf";
            SQLStatement = SQLStatement + ",@EinkuenfteSonstigeEinnahmenSpekulationsgewinne_Gatte";
            SQLStatement = SQLStatement + ",@EinkuenfteSonstigeEinnahmenSumme_Stpf";
            SQLStatement = SQLStatement + ",@EinkuenfteSonstigeEinnahmenSumme_Gatte";
            SQLStatement = SQLStatement + ",@EinkuenfteVerlustausgleich_Stpf";
            SQLStatement = SQLStatement + ",@EinkuenfteVerlustausgleich_Gatte";
            SQLStatement = SQLStatement + ",@EinkuenfteVerlustausgleichAltersentlastungsbeitrag_Stpf";
            SQLStatement = SQLStatement + ",@EinkuenfteVerlustausgleichAltersentlastungsbeitrag_Gatte";
            SQLStatement = SQLStatement + ",@Zwischensumme_Stpf";
            SQLStatement = SQLStatement + ",@Zwischensumme_Gatte";
            SQLStatement = SQLStatement + ",@Verlustabzug";
            SQLStatement = SQLStatement + ",@Sonderausgaben";
            SQLStatement = SQLStatement + ",@Vorsorgeaufwendungen";
            SQLStatement = SQLStatement + ",@AndereSonderausgaben";
            SQLStatement = SQLStatement + ",@AussergewoehnlicheBelastungen";
            SQLStatement = SQLStatement + ",@ForderungWohneigentum";
            SQLStatement = SQLStatement + ",@Kinderfreibetrag";
            SQLStatement = SQLStatement + ",@BetreuungsfreibetragKinder";
            SQLStatement = SQLStatement + ",@Haushaltsfreibetrag";
            SQLStatement = SQLStatement + ",@SteuerJahr";
            SQLStatement = SQLStatement + ",@Waehrung";
            SQLStatement = SQLStatement + ",@SteuerGrundSpittingtabelle";
            SQLStatement = SQLStatement + ",@Mitgliedsbeitraege";
            SQLStatement = SQLStatement + ",@Baukindergeld";
            SQLStatement = SQLStatement + ",@Kindergeld";
            SQLStatement = SQLStatement + ",@EinkommenssteuerFestgesetzt";
            SQLStatement = SQLStatement + ",@EinkommenssteuerSteuerabzug";
            SQLStatement = SQLStatement + ",@SolidaritaetszuschlagFestgesetzt";
            SQLStatement = SQLStatement + ",@SolidaritaetszuschlagSteuerabzug";
            SQLStatement = SQLStatement + ",@KirchensteuerFestgesetzt";
            SQLStatement = SQLStatement + ",@KirchensteuerZuVersteuendesEinkommen";
            SQLStatement = SQLStatement + ",@KirchensteuerEntfallendeEinkommenssteuer";
            SQLStatement = SQLStatement + ",@KirchensteuerBetrag";
            SQLStatement = SQLStatement + ",@KirchensteuerMonate";
            SQLStatement = SQLStatement + ",@KirchensteuerBemessungsgrundlageKapitalertragssteuer";
            SQLStatement = SQLStatement + ",@KirchensteuerKapitalertraegeBetrag";
            SQLStatement = SQLStatement + ",@KirchensteuerSumme";
            SQLStatement = SQLStatement + ",@KirchensteuerSteuerabzug";
            SQLStatement = SQLStatement + ",@BehindertenPauschbetrag";
            SQLStatement = SQLStatement + ",@Krankheitskosten";
            SQLStatement = SQLStatement + ",@KrankheitskostenZumutbareBelastung";
            SQLStatement = SQLStatement + ",@AbziehbareKrankheitskosten";
            SQLStatement = SQLStatement + ",@abSteuerabzugLohn_Einkommenssteuer";
            SQLStatement = SQLStatement + ",@abSteuerabzugLohn_Solidaritaetszuschlag";
            SQLStatement = SQLStatement + ",@abSteuerabzugLohn_Kirchensteuer";
            SQLStatement = SQLStatement + ",@abSteuerabzugKapitalertragssteuer_Einkommenssteuer";
            SQLStatement = SQLStatement + ",@abSteuerabzugKapitalertragssteuer_Solidaritaetszuschlag";
            SQLStatement = SQLStatement + ",@abSteuerabzugKapitalertragssteuer_Kirchensteuer";
            SQLStatement = SQLStatement + ",@VerbleibendeSteuerEinkommenssteuer";
            SQLStatement = SQLStatement + ",@VerbleibendeSteuerSolidaritaetszuschlag";
            SQLStatement = SQLStatement + ",@VerbleibendeSteuerKirchensteuer";
            SQLStatement = SQLStatement + ",@GezahlteSteuer";
            SQLStatement = SQLStatement + ",@Kapitalertraege";
            SQLStatement = SQLStatement + ",@GewinneVeraeusserungAktien";
            SQLStatement = SQLStatement + ",@KapitalertraegeZwischensumme";
            SQLStatement = SQLStatement + ",@KapitalertraegeSparerPauschbetrag";
            SQLStatement = SQLStatement + ",@KapitalertraegeEinkuenfte";
            SQLStatement = SQLStatement + ",@Handwerkerleistungen";
            SQLStatement = SQLStatement + ",@SteuerVerbleiben";
            SQLStatement = SQLStatement + ",@SteuerKapitalertraege";
            SQLStatement = SQLStatement + ",@AltersvorsorgeZuschlaege";
            SQLStatement = SQLStatement + ",@FestzusetzendeEinkommenssteuer";
            SQLStatement = SQLStatement + ",@Einkommen";
            SQLStatement = SQLStatement + ",@FestgesetztEinkommenssteuer";
            SQLStatement = SQLStatement + ",@GesamtbetragEinkuenfte";
            SQLStatement = SQLStatement + ",@ZuVersteuern";
            SQLStatement = SQLStatement + ",@ZuVersteuerndesEinkommen";
            SQLStatement = SQLStatement + ",@SummeEinkuenfte";
            SQLStatement = SQLStatement + ",@SolidaritaetszuschlagBemessungsgrundlage";
            SQLStatement = SQLStatement + ",@SolidaritaetszuschlagAufVersteuerndesEinkommen";
            SQLStatement = SQLStatement + ",@SolidaritaetszuschlagKapitalertraege";
            SQLStatement = SQLStatement + ",@FestzusetzenderSolidaritaetszuschlag";
            SQLStatement = SQLStatement + ",@BerechnungsDatum)";

            //'Datenbankverbindung
            using (var SQLConnection = FIMANDatenbank.GetConnection(LSQLServer))
            {
                var SQLCommand = FIMANDatenbank.Command(LSQLServer);
                SQLCommand.CommandText = SQLStatement;
                SQLCommand.Connection = SQLConnection;

                // Parameters are added in a different order from the VALUES list, for example
                // Zwischensumme before Verlustausgleich. Binding relies on the @names matching,
                // not on their position.
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@Bezeichnung", DbType.String, LSQLServer, Bezeichnung));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@Nachname", DbType.String, LSQLServer, Nachname));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@Vorname", DbType.String, LSQLServer, Vorname));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@Religion", DbType.String, LSQLServer, Religion));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@Bundesland", DbType.String, LSQLServer, Bundesland));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteLandForstWirtschaft_Stpf", DbType.Double, LSQLServer, EinkuenfteLandForstWirtschaft_Stpf));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteLandForstWirtschaft_Gatte", DbType.Double, LSQLServer, EinkuenfteLandForstWirtschaft_Gatte));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteLandForstWirtschaftWerbungskosten_Stpf", DbType.Double, LSQLServer, EinkuenfteLandForstWirtschaftWerbungskosten_Stpf));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteLandForstWirtschaftWerbungskosten_Gatte", DbType.Double, LSQLServer, EinkuenfteLandForstWirtschaftWerbungskosten_Gatte));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteLandForstWirtschaftSumme_Stpf", DbType.Double, LSQLServer, EinkuenfteLandForstWirtschaftSumme_Stpf));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteLandForstWirtschaftSumme_Gatte", DbType.Double, LSQLServer, EinkuenfteLandForstWirtschaftSumme_Gatte));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteGewerbebetrieb_Stpf", DbType.Double, LSQLServer, EinkuenfteGewerbebetrieb_Stpf));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteGewerbebetrieb_Gatte", DbType.Double, LSQLServer, EinkuenfteGewerbebetrieb_Gatte));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteGewerbebetriebWerbungskosten_Stpf", DbType.Double, LSQLServer, EinkuenfteGewerbebetriebWerbungskosten_Stpf));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteGewerbebetriebWerbungskosten_Gatte", DbType.Double, LSQLServer, EinkuenfteGewerbebetriebWerbungskosten_Gatte));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteGewerbebetriebSumme_Stpf", DbType.Double, LSQLServer, EinkuenfteGewerbebetriebSumme_Stpf));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteGewerbebetriebSumme_Gatte", DbType.Double, LSQLServer, EinkuenfteGewerbebetriebSumme_Gatte));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteSelbstaendigeArbeit_Stpf", DbType.Double, LSQLServer, EinkuenfteSelbstaendigeArbeit_Stpf));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteSelbstaendigeArbeit_Gatte", DbType.Double, LSQLServer, EinkuenfteSelbstaendigeArbeit_Gatte));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteSelbstaendigeArbeitWerbungskosten_Stpf", DbType.Double, LSQLServer, EinkuenfteSelbstaendigeArbeitWerbungskosten_Stpf));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteSelbstaendigeArbeitWerbungskosten_Gatte", DbType.Double, LSQLServer, EinkuenfteSelbstaendigeArbeitWerbungskosten_Gatte));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteSelbstaendigeArbeitSumme_Stpf", DbType.Double, LSQLServer, EinkuenfteSelbstaendigeArbeitSumme_Stpf));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteSelbstaendigeArbeitSumme_Gatte", DbType.Double, LSQLServer, EinkuenfteSelbstaendigeArbeitSumme_Gatte));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteNichtSelbstStaendigeArbeit_Stpf", DbType.Double, LSQLServer, EinkuenfteNichtSelbstStaendigeArbeit_Stpf));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteNichtSelbstStaendigeArbeit_Gatte", DbType.Double, LSQLServer, EinkuenfteNichtSelbstStaendigeArbeit_Gatte));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteNichtSelbstStaendigeArbeitVorsorgefreibetrag_Stpf", DbType.Double, LSQLServer, EinkuenfteNichtSelbstStaendigeArbeitVorsorgefreibetrag_Stpf));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteNichtSelbstStaendigeArbeitVorsorgefreibetrag_Gatte", DbType.Double, LSQLServer, EinkuenfteNichtSelbstStaendigeArbeitVorsorgefreibetrag_Gatte));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteNichtSelbstStaendigeArbeitWerbungskosten_Stpf", DbType.Double, LSQLServer, EinkuenfteNichtSelbstStaendigeArbeitWerbungskosten_Stpf));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteNichtSelbstStaendigeArbeitWerbungskosten_Gatte", DbType.Double, LSQLServer, EinkuenfteNichtSelbstStaendigeArbeitWerbungskosten_Gatte));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteNichtSelbstStaendigeArbeitEntfernungspauschale_Stpf", DbType.Double, LSQLServer, EinkuenfteNichtSelbstStaendigeArbeitEntfernungspauschale_Stpf));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteNichtSelbstStaendigeArbeitEntfernungspauschale_Gatte", DbType.Double, LSQLServer, EinkuenfteNichtSelbstStaendigeArbeitEntfernungspauschale_Gatte));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteNichtSelbstStaendigeArbeitArbeitsmittel_Stpf", DbType.Double, LSQLServer, EinkuenfteNichtSelbstStaendigeArbeitArbeitsmittel_Stpf));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteNichtSelbstStaendigeArbeitArbeitsmittel_Gatte", DbType.Double, LSQLServer, EinkuenfteNichtSelbstStaendigeArbeitArbeitsmittel_Gatte));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteNichtSelbstStaendigeArbeitHomeoffice_Stpf", DbType.Double, LSQLServer, EinkuenfteNichtSelbstStaendigeArbeitHomeoffice_Stpf));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteNichtSelbstStaendigeArbeitHomeoffice_Gatte", DbType.Double, LSQLServer, EinkuenfteNichtSelbstStaendigeArbeitHomeoffice_Gatte));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteNichtSelbstStaendigeArbeitSumme_Stpf", DbType.Double, LSQLServer, EinkuenfteNichtSelbstStaendigeArbeitSumme_Stpf));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteNichtSelbstStaendigeArbeitSumme_Gatte", DbType.Double, LSQLServer, EinkuenfteNichtSelbstStaendigeArbeitSumme_Gatte));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteKapitalVermoegen_Stpf", DbType.Double, LSQLServer, EinkuenfteKapitalVermoegen_Stpf));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteKapitalVermoegen_Gatte", DbType.Double, LSQLServer, EinkuenfteKapitalVermoegen_Gatte));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteKapitalVermoegenWerbungskosten_Stpf", DbType.Double, LSQLServer, EinkuenfteKapitalVermoegenWerbungskosten_Stpf));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteKapitalVermoegenWerbungskosten_Gatte", DbType.Double, LSQLServer, EinkuenfteKapitalVermoegenWerbungskosten_Gatte));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteKapitalVermoegenSparerfreibetrag_Stpf", DbType.Double, LSQLServer, EinkuenfteKapitalVermoegenSparerfreibetrag_Stpf));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteKapitalVermoegenSparerfreibetrag_Gatte", DbType.Double, LSQLServer, EinkuenfteKapitalVermoegenSparerfreibetrag_Gatte));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteKapitalVermoegenSumme_Stpf", DbType.Double, LSQLServer, EinkuenfteKapitalVermoegenSumme_Stpf));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteKapitalVermoegenSumme_Gatte", DbType.Double, LSQLServer, EinkuenfteKapitalVermoegenSumme_Gatte));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteVermietungVerpachtung_Stpf", DbType.Double, LSQLServer, EinkuenfteVermietungVerpachtung_Stpf));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteVermietungVerpachtung_Gatte", DbType.Double, LSQLServer, EinkuenfteVermietungVerpachtung_Gatte));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteVermietungVerpachtungWerbungskosten_Stpf", DbType.Double, LSQLServer, EinkuenfteVermietungVerpachtungWerbungskosten_Stpf));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteVermietungVerpachtungWerbungskosten_Gatte", DbType.Double, LSQLServer, EinkuenfteVermietungVerpachtungWerbungskosten_Gatte));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteVermietungVerpachtungSumme_Stpf", DbType.Double, LSQLServer, EinkuenfteVermietungVerpachtungSumme_Stpf));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteVermietungVerpachtungSumme_Gatte", DbType.Double, LSQLServer, EinkuenfteVermietungVerpachtungSumme_Gatte));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteSonstigeEinnahmen_Stpf", DbType.Double, LSQLServer, EinkuenfteSonstigeEinnahmen_Stpf));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteSonstigeEinnahmen_Gatte", DbType.Double, LSQLServer, EinkuenfteSonstigeEinnahmen_Gatte));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteSonstigeEinnahmenWerbungskosten_Stpf", DbType.Double, LSQLServer, EinkuenfteSonstigeEinnahmenWerbungskosten_Stpf));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteSonstigeEinnahmenWerbungskosten_Gatte", DbType.Double, LSQLServer, EinkuenfteSonstigeEinnahmenWerbungskosten_Gatte));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteSonstigeEinnahmenSpekulationsgewinne_Stpf", DbType.Double, LSQLServer, EinkuenfteSonstigeEinnahmenSpekulationsgewinne_Stpf));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteSonstigeEinnahmenSpekulationsgewinne_Gatte", DbType.Double, LSQLServer, EinkuenfteSonstigeEinnahmenSpekulationsgewinne_Gatte));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteSonstigeEinnahmenSumme_Stpf", DbType.Double, LSQLServer, EinkuenfteSonstigeEinnahmenSumme_Stpf));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteSonstigeEinnahmenSumme_Gatte", DbType.Double, LSQLServer, EinkuenfteSonstigeEinnahmenSumme_Gatte));
                // Listed before the Verlustausgleich parameters although the SQL names them after.
                // This works only because binding is by name.
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@Zwischensumme_Stpf", DbType.Double, LSQLServer, Zwischensumme_Stpf));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@Zwischensumme_Gatte", DbType.Double, LSQLServer, Zwischensumme_Gatte));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteVerlustausgleich_Stpf", DbType.Double, LSQLServer, EinkuenfteVerlustausgleich_Stpf));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteVerlustausgleich_Gatte", DbType.Double, LSQLServer, EinkuenfteVerlustausgleich_Gatte));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteVerlustausgleichAltersentlastungsbeitrag_Stpf", DbType.Double, LSQLServer, EinkuenfteVerlustausgleichAltersentlastungsbeitrag_Stpf));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteVerlustausgleichAltersentlastungsbeitrag_Gatte", DbType.Double, LSQLServer, EinkuenfteVerlustausgleichAltersentlastungsbeitrag_Gatte));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@Verlustabzug", DbType.Double, LSQLServer, Verlustabzug));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@Sonderausgaben", DbType.Double, LSQLServer, Sonderausgaben));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@Vorsorgeaufwendungen", DbType.Double, LSQLServer, Vorsorgeaufwendungen));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@AndereSonderausgaben", DbType.Double, LSQLServer, AndereSonderausgaben));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@AussergewoehnlicheBelastungen", DbType.Double, LSQLServer, AussergewoehnlicheBelastungen));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@ForderungWohneigentum", DbType.Double, LSQLServer, ForderungWohneigentum));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@Kinderfreibetrag", DbType.Double, LSQLServer, Kinderfreibetrag));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@BetreuungsfreibetragKinder", DbType.Double, LSQLServer, BetreuungsfreibetragKinder));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@Haushaltsfreibetrag", DbType.Double, LSQLServer, Haushaltsfreibetrag));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@SteuerJahr", DbType.Int32, LSQLServer, SteuerJahr));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@Waehrung", DbType.String, LSQLServer, Waehrung));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@SteuerGrundSpittingtabelle", DbType.Int32, LSQLServer, SteuerGrundSpittingtabelle));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@Mitgliedsbeitraege", DbType.Double, LSQLServer, Mitgliedsbeitraege));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@Baukindergeld", DbType.Double, LSQLServer, Baukindergeld));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@Kindergeld", DbType.Double, LSQLServer, Kindergeld));
                // The same property is bound again to @FestgesetztEinkommenssteuer below. Both
                // columns always get the same value on insert.
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkommenssteuerFestgesetzt", DbType.Double, LSQLServer, FestgesetztEinkommenssteuer));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkommenssteuerSteuerabzug", DbType.Double, LSQLServer, EinkommenssteuerSteuerabzug));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@SolidaritaetszuschlagFestgesetzt", DbType.Double, LSQLServer, FestgesetztSolidaritaetszuschlag));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@SolidaritaetszuschlagSteuerabzug", DbType.Double, LSQLServer, SolidaritaetszuschlagSteuerabzug));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@KirchensteuerFestgesetzt", DbType.Double, LSQLServer, FestgesetztKirchensteuer));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@KirchensteuerZuVersteuendesEinkommen", DbType.Double, LSQLServer, KirchensteuerZuVersteuendesEinkommen));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@KirchensteuerEntfallendeEinkommenssteuer", DbType.Double, LSQLServer, KirchensteuerEntfallendeEinkommenssteuer));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@KirchensteuerBetrag", DbType.Double, LSQLServer, KirchensteuerBetrag));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@KirchensteuerMonate", DbType.Int32, LSQLServer, KirchensteuerMonate));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@KirchensteuerBemessungsgrundlageKapitalertragssteuer", DbType.Double, LSQLServer, KirchensteuerBemessungsgrundlageKapitalertragssteuer));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@KirchensteuerKapitalertraegeBetrag", DbType.Double, LSQLServer, KirchensteuerKapitalertraegeBetrag));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@KirchensteuerSumme", DbType.Double, LSQLServer, KirchensteuerSumme));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@KirchensteuerSteuerabzug", DbType.Double, LSQLServer, KirchensteuerSteuerabzug));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@BehindertenPauschbetrag", DbType.Double, LSQLServer, BehindertenPauschbetrag));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@Krankheitskosten", DbType.Double, LSQLServer, Krankheitskosten));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@KrankheitskostenZumutbareBelastung", DbType.Double, LSQLServer, KrankheitskostenZumutbareBelastung));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@AbziehbareKrankheitskosten", DbType.Double, LSQLServer, AbziehbareKrankheitskosten));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@abSteuerabzugLohn_Einkommenssteuer", DbType.Double, LSQLServer, abSteuerabzugLohn_Einkommenssteuer));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@abSteuerabzugLohn_Solidaritaetszuschlag", DbType.Double, LSQLServer, abSteuerabzugLohn_Solidaritaetszuschlag));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@abSteuerabzugLohn_Kirchensteuer", DbType.Double, LSQLServer, abSteuerabzugLohn_Kirchensteuer));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@abSteuerabzugKapitalertragssteuer_Einkommenssteuer", DbType.Double, LSQLServer, abSteuerabzugKapitalertragssteuer_Einkommenssteuer));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@abSteuerabzugKapitalertragssteuer_Solidaritaetszuschlag", DbType.Double, LSQLServer, abSteuerabzugKapitalertragssteuer_Solidaritaetszuschlag));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@abSteuerabzugKapitalertragssteuer_Kirchensteuer", DbType.Double, LSQLServer, abSteuerabzugKapitalertragssteuer_Kirchensteuer));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@VerbleibendeSteuerEinkommenssteuer", DbType.Double, LSQLServer, VerbleibendeSteuerEinkommenssteuer));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@VerbleibendeSteuerSolidaritaetszuschlag", DbType.Double, LSQLServer, VerbleibendeSteuerSolidaritaetszuschlag));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@VerbleibendeSteuerKirchensteuer", DbType.Double, LSQLServer, VerbleibendeSteuerKirchensteuer));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@GezahlteSteuer", DbType.Double, LSQLServer, GezahlteSteuer));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@Kapitalertraege", DbType.Double, LSQLServer, Kapitalertraege));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@GewinneVeraeusserungAktien", DbType.Double, LSQLServer, GewinneVeraeusserungAktien));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@KapitalertraegeZwischensumme", DbType.Double, LSQLServer, KapitalertraegeZwischensumme));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@KapitalertraegeSparerPauschbetrag", DbType.Double, LSQLServer, KapitalertraegeSparerPauschbetrag));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@KapitalertraegeEinkuenfte", DbType.Double, LSQLServer, KapitalertraegeEinkuenfte));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@Handwerkerleistungen", DbType.Double, LSQLServer, Handwerkerleistungen));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@SteuerVerbleiben", DbType.Double, LSQLServer, SteuerVerbleiben));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@SteuerKapitalertraege", DbType.Double, LSQLServer, ZuVersteuernKapitalertraege));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@AltersvorsorgeZuschlaege", DbType.Double, LSQLServer, AltersvorsorgeZuschlaege));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@FestzusetzendeEinkommenssteuer", DbType.Double, LSQLServer, FestzusetzendeEinkommenssteuer));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@Einkommen", DbType.Double, LSQLServer, Einkommen));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@FestgesetztEinkommenssteuer", DbType.Double, LSQLServer, FestgesetztEinkommenssteuer));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@GesamtbetragEinkuenfte", DbType.Double, LSQLServer, GesamtbetragEinkuenfte));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@ZuVersteuern", DbType.Double, LSQLServer, ZuVersteuern));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@ZuVersteuerndesEinkommen", DbType.Double, LSQLServer, ZuVersteuerndesEinkommen));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@SummeEinkuenfte", DbType.Double, LSQLServer, SummeEinkuenfte));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@SolidaritaetszuschlagBemessungsgrundlage", DbType.Double, LSQLServer, SolidaritaetszuschlagBemessungsgrundlage));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@SolidaritaetszuschlagAufVersteuerndesEinkommen", DbType.Double, LSQLServer, SolidaritaetszuschlagAufVersteuerndesEinkommen));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@SolidaritaetszuschlagKapitalertraege", DbType.Double, LSQLServer, SolidaritaetszuschlagAufKapitalertraege));
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@FestzusetzenderSolidaritaetszuschlag", DbType.Double, LSQLServer, FestzusetzenderSolidaritaetszuschlag));
                // BerechnungsDatum is sent as DbType.DateTime. An unset property holds
                // DateTime.MinValue, which lies outside the range of an SQL Server datetime
                // column.
                SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@BerechnungsDatum", DbType.DateTime, LSQLServer, BerechnungsDatum));
                bool bOpen = false;

                try
                {
                    FIMANDatenbank.GetTimeout(SQLCommand, LMandant);

                    //'DB öffnen ...
                    bOpen = FIMANDatenbank.conOpen(SQLConnection);

                    // The row count is not checked. true means only that the statement ran without
                    // an exception.
                    SQLCommand.ExecuteNonQuery();
                    functionReturnValue = true;
                }

                catch (Exception ex)
                {
                    functionReturnValue = false;
                    FIMANLogging.WriteErrorLog("ERROR", "FIMANSteuer_save", ex);
                    throw;
                }

                finally
                {
                    FIMANDatenbank.conClose(bOpen, SQLConnection);
                }
            }
            return functionReturnValue;
        }
        /// <summary>
        /// Shortens the text fields to their column sizes via LaengenPrüfung and normalises
        /// Waehrung. It writes back into the properties, so the object changes even if the later
        /// database call fails.
        /// </summary>
        private void Pruefen()
        {
            this.Bezeichnung = FIMANDatenbank.LaengenPrüfung(this.Bezeichnung, Laenge_Bezeichnung);
            this.Vorname = FIMANDatenbank.LaengenPrüfung(this.Vorname, Laenge_Vorname);    //100
            this.Nachname = FIMANDatenbank.LaengenPrüfung(this.Nachname, Laenge_Nachname); //100
            this.Religion = FIMANDatenbank.LaengenPrüfung(this.Religion, Laenge_Religion);  //100
            this.Bundesland = FIMANDatenbank.LaengenPrüfung(this.Bundesland, Laenge_Bundesland);
            this.Waehrung = Helper.LaengePruefungWaehrung(this.Waehrung);
        }

    /// <summary>
    /// Checks whether a record with exactly this Bezeichnung exists, for example before Add, to
    /// avoid duplicate names. Returns true if at least one row matches.
    /// </summary>
    public bool Pruefen(string LStr_SuchText, SQLDatenbank LSQLServer, FIMANMandant LMandant)
    {
        bool functionReturnValue = false;
        string SQLStatement = "";
        // IsNULL makes a row with NULL Bezeichnung compare as an empty string. Searching for an
        // empty string therefore also finds rows whose name is NULL.
        SQLStatement = "SELECT IsNULL(Bezeichnung,'')  from [EStSteuerErklaerung] where IsNULL(Bezeichnung,'') = @SuchText ";


        //'Datenbankverbindung
        var SQLConnection = FIMANDatenbank.GetConnection(LSQLServer);

        var SQLCommand = FIMANDatenbank.Command(LSQLServer);
        SQLCommand.Connection = SQLConnection;
        bool bOpen = false;
        try
        {
            SQLCommand.CommandText = SQLStatement;
            FIMANDatenbank.GetTimeout(SQLCommand, LMandant);
            SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@SuchText", DbType.String, LSQLServer, LStr_SuchText));


            //'DB öffnen ...
            bOpen = FIMANDatenbank.conOpen(SQLConnection);


            var myDataReader = SQLCommand.ExecuteReader();
            // Rows are only counted, not read. Any match sets the result to true.
            while (myDataReader.Read())
            {
                functionReturnValue = true;
            }

        }

        catch (Exception ex)
        {
            functionReturnValue = false;
            FIMANLogging.WriteErrorLog("ERROR", "FIMANSteuer_pruefen", ex);
            throw;
        }

        finally
        {
            FIMANDatenbank.conClose(bOpen, SQLConnection);
        }

        return functionReturnValue;
    }

    /// <summary>
    /// Updates the row with this NR with every property. It returns false without touching the
    /// database when NR is 0 or negative, which is the case for an object that was never loaded.
    /// </summary>
    public bool Change(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string SQLStatement = "";
            bool functionReturnValue = false;
            // Runs before the NR check, so the text fields are shortened even when no update
            // follows.
            Pruefen();
            if (this.NR > 0)
            {
                SQLStatement = "";
                SQLStatement = SQLStatement + " Update EStSteuerErklaerung set ";
                SQLStatement = SQLStatement + "Bezeichnung                                                    = @Bezeichnung ,";
                SQLStatement = SQLStatement + "Nachname                                                       = @Nachname ,";
                SQLStatement = SQLStatement + "Vorname                                                        = @Vorname ,";
                SQLStatement = SQLStatement + "Religion                                                       = @Religion ,";
                SQLStatement = SQLStatement + "Bundesland                                                     = @Bundesland ,";
                SQLStatement = SQLStatement + "EinkuenfteLandForstWirtschaft_Stpf                             = @EinkuenfteLandForstWirtschaft_Stpf, ";
                SQLStatement = SQLStatement + "EinkuenfteLandForstWirtschaft_Gatte                            = @EinkuenfteLandForstWirtschaft_Gatte, ";
                SQLStatement = SQLStatement + "EinkuenfteLandForstWirtschaftWerbungskosten_Stpf               = @EinkuenfteLandForstWirtschaftWerbungskosten_Stpf, ";
                SQLStatement = SQLStatement + "EinkuenfteLandForstWirtschaftWerbungskosten_Gatte              = @EinkuenfteLandForstWirtschaftWerbungskosten_Gatte, ";
                SQLStatement = SQLStatement + "EinkuenfteLandForstWirtschaftSumme_Stpf                        = @EinkuenfteLandForstWirtschaftSumme_Stpf ,";
                SQLStatement = SQLStatement + "EinkuenfteLandForstWirtschaftSumme_Gatte                       = @EinkuenfteLandForstWirtschaftSumme_Gatte ,";
                SQLStatement = SQLStatement + "EinkuenfteGewerbebetrieb_Stpf                                  = @EinkuenfteGewerbebetrieb_Stpf ,";
                SQLStatement = SQLStatement + "EinkuenfteGewerbebetrieb_Gatte                                 = @EinkuenfteGewerbebetrieb_Gatte ,";
                SQLStatement = SQLStatement + "EinkuenfteGewerbebetriebWerbungskosten_Stpf                    = @EinkuenfteGewerbebetriebWerbungskosten_Stpf ,";
                SQLStatement = SQLStatement + "EinkuenfteGewerbebetriebWerbungskosten_Gatte                   = @EinkuenfteGewerbebetriebWerbungskosten_Gatte ,";
                SQLStatement = SQLStatement + "EinkuenfteGewerbebetriebSumme_Stpf                             = @EinkuenfteGewerbebetriebSumme_Stpf ,";
                SQLStatement = SQLStatement + "EinkuenfteGewerbebetriebSumme_Gatte                            = @EinkuenfteGewerbebetriebSumme_Gatte ,";
                SQLStatement = SQLStatement + "EinkuenfteSelbstaendigeArbeit_Stpf                             = @EinkuenfteSelbstaendigeArbeit_Stpf ,";
                SQLStatement = SQLStatement + "EinkuenfteSelbstaendigeArbeit_Gatte                            = @EinkuenfteSelbstaendigeArbeit_Gatte ,";
                SQLStatement = SQLStatement + "EinkuenfteSelbstaendigeArbeitWerbungskosten_Stpf               = @EinkuenfteSelbstaendigeArbeitWerbungskosten_Stpf ,";
                SQLStatement = SQLStatement + "EinkuenfteSelbstaendigeArbeitWerbungskosten_Gatte              = @EinkuenfteSelbstaendigeArbeitWerbungskosten_Gatte ,";
                SQLStatement = SQLStatement + "EinkuenfteSelbstaendigeArbeitSumme_Stpf                        = @EinkuenfteSelbstaendigeArbeitSumme_Stpf ,";
                SQLStatement = SQLStatement + "EinkuenfteSelbstaendigeArbeitSumme_Gatte                       = @EinkuenfteSelbstaendigeArbeitSumme_Gatte ,";
                SQLStatement = SQLStatement + "EinkuenfteNichtSelbstStaendigeArbeit_Stpf                      = @EinkuenfteNichtSelbstStaendigeArbeit_Stpf ,";
                SQLStatement = SQLStatement + "EinkuenfteNichtSelbstStaendigeArbeit_Gatte                     = @EinkuenfteNichtSelbstStaendigeArbeit_Gatte ,";
                SQLStatement = SQLStatement + "EinkuenfteNichtSelbstStaendigeArbeitVorsorgefreibetrag_Stpf    = @EinkuenfteNichtSelbstStaendigeArbeitVorsorgefreibetrag_Stpf ,";
                SQLStatement = SQLStatement + "EinkuenfteNichtSelbstStaendigeArbeitVorsorgefreibetrag_Gatte   = @EinkuenfteNichtSelbstStaendigeArbeitVorsorgefreibetrag_Gatte ,";
                SQLStatement = SQLStatement + "EinkuenfteNichtSelbstStaendigeArbeitWerbungskosten_Stpf        = @EinkuenfteNichtSelbstStaendigeArbeitWerbungskosten_Stpf ,";
                SQLStatement = SQLStatement + "EinkuenfteNichtSelbstStaendigeArbeitWerbungskosten_Gatte       = @EinkuenfteNichtSelbstStaendigeArbeitWerbungskosten_Gatte ,";
                SQLStatement = SQLStatement + "EinkuenfteNichtSelbstStaendigeArbeitEntfernungspauschale_Stpf  = @EinkuenfteNichtSelbstStaendigeArbeitEntfernungspauschale_Stpf ,";
                SQLStatement = SQLStatement + "EinkuenfteNichtSelbstStaendigeArbeitEntfernungspauschale_Gatte = @EinkuenfteNichtSelbstStaendigeArbeitEntfernungspauschale_Gatte ,";
                SQLStatement = SQLStatement + "EinkuenfteNichtSelbstStaendigeArbeitArbeitsmittel_Stpf         = @EinkuenfteNichtSelbstStaendigeArbeitArbeitsmittel_Stpf ,";
                SQLStatement = SQLStatement + "EinkuenfteNichtSelbstStaendigeArbeitArbeitsmittel_Gatte        = @EinkuenfteNichtSelbstStaendigeArbeitArbeitsmittel_Gatte ,";
                SQLStatement = SQLStatement + "EinkuenfteNichtSelbstStaendigeArbeitHomeoffice_Stpf            = @EinkuenfteNichtSelbstStaendigeArbeitHomeoffice_Stpf ,";
                SQLStatement = SQLStatement + "EinkuenfteNichtSelbstStaendigeArbeitHomeoffice_Gatte           = @EinkuenfteNichtSelbstStaendigeArbeitHomeoffice_Gatte ,";
                SQLStatement = SQLStatement + "EinkuenfteNichtSelbstStaendigeArbeitSumme_Stpf                 = @EinkuenfteNichtSelbstStaendigeArbeitSumme_Stpf ,";
                SQLStatement = SQLStatement + "EinkuenfteNichtSelbstStaendigeArbeitSumme_Gatte                = @EinkuenfteNichtSelbstStaendigeArbeitSumme_Gatte ,";
                SQLStatement = SQLStatement + "EinkuenfteKapitalVermoegen_Stpf                                = @EinkuenfteKapitalVermoegen_Stpf ,";
                SQLStatement = SQLStatement + "EinkuenfteKapitalVermoegen_Gatte                               = @EinkuenfteKapitalVermoegen_Gatte ,";
                SQLStatement = SQLStatement + "EinkuenfteKapitalVermoegenWerbungskosten_Stpf                  = @EinkuenfteKapitalVermoegenWerbungskosten_Stpf ,";
                SQLStatement = SQLStatement + "EinkuenfteKapitalVermoegenWerbungskosten_Gatte                 = @EinkuenfteKapitalVermoegenWerbungskosten_Gatte ,";
                SQLStatement = SQLStatement + "EinkuenfteKapitalVermoegenSparerfreibetrag_Stpf                = @EinkuenfteKapitalVermoegenSparerfreibetrag_Stpf ,";
                SQLStatement = SQLStatement + "EinkuenfteKapitalVermoegenSparerfreibetrag_Gatte               = @EinkuenfteKapitalVermoegenSparerfreibetrag_Gatte ,";
                SQLStatement = SQLStatement + "EinkuenfteKapitalVermoegenSumme_Stpf                           = @EinkuenfteKapitalVermoegenSumme_Stpf ,";
                SQLStatement = SQLStatement + "EinkuenfteKapitalVermoegenSumme_Gatte                          = @EinkuenfteKapitalVermoegenSumme_Gatte ,";
                SQLStatement = SQLStatement + "EinkuenfteVermietungVerpachtung_Stpf                           = @EinkuenfteVermietungVerpachtung_Stpf ,";
                SQLStatement = SQLStatement + "EinkuenfteVermietungVerpachtung_Gatte                          = @EinkuenfteVermietungVerpachtung_Gatte ,";
                SQLStatement = SQLStatement + "EinkuenfteVermietungVerpachtungWerbungskosten_Stpf             = @EinkuenfteVermietungVerpachtungWerbungskosten_Stpf ,";
                SQLStatement = SQLStatement + "EinkuenfteVermietungVerpachtungWerbungskosten_Gatte            = @EinkuenfteVermietungVerpachtungWerbungskosten_Gatte ,";
                SQLStatement = SQLStatement + "EinkuenfteVermietungVerpachtungSumme_Stpf                      = @EinkuenfteVermietungVerpachtungSumme_Stpf ,";
                SQLStatement = SQLStatement + "EinkuenfteVermietungVerpachtungSumme_Gatte                     = @EinkuenfteVermietungVerpachtungSumme_Gatte ,";
                SQLStatement = SQLStatement + "EinkuenfteSonstigeEinnahmen_Stpf                               = @EinkuenfteSonstigeEinnahmen_Stpf ,";
                SQLStatement = SQLStatement + "EinkuenfteSonstigeEinnahmen_Gatte                              = @EinkuenfteSonstigeEinnahmen_Gatte ,";
                SQLStatement = SQLStatement + "EinkuenfteSonstigeEinnahmenWerbungskosten_Stpf                 = @EinkuenfteSonstigeEinnahmenWerbungskosten_Stpf ,";
                SQLStatement = SQLStatement + "EinkuenfteSonstigeEinnahmenWerbungskosten_Gatte                = @EinkuenfteSonstigeEinnahmenWerbungskosten_Gatte ,";
                SQLStatement = SQLStatement + "EinkuenfteSonstigeEinnahmenSpekulationsgewinne_Stpf            = @EinkuenfteSonstigeEinnahmenSpekulationsgewinne_Stpf ,";
                SQLStatement = SQLStatement + "EinkuenfteSonstigeEinnahmenSpekulationsgewinne_Gatte           = @EinkuenfteSonstigeEinnahmenSpekulationsgewinne_Gatte ,";
                SQLStatement = SQLStatement + "EinkuenfteSonstigeEinnahmenSumme_Stpf                          = @EinkuenfteSonstigeEinnahmenSumme_Stpf ,";
                SQLStatement = SQLStatement + "EinkuenfteSonstigeEinnahmenSumme_Gatte                         = @EinkuenfteSonstigeEinnahmenSumme_Gatte ,";
                SQLStatement = SQLStatement + "EinkuenfteVerlustausgleich_Stpf                                = @EinkuenfteVerlustausgleich_Stpf ,";
                SQLStatement = SQLStatement + "EinkuenfteVerlustausgleich_Gatte                               = @EinkuenfteVerlustausgleich_Gatte ,";
                SQLStatement = SQLStatement + "EinkuenfteVerlustausgleichAltersentlastungsbeitrag_Stpf        = @EinkuenfteVerlustausgleichAltersentlastungsbeitrag_Stpf ,";
                SQLStatement = SQLStatement + "EinkuenfteVerlustausgleichAltersentlastungsbeitrag_Gatte       = @EinkuenfteVerlustausgleichAltersentlastungsbeitrag_Gatte ,";
                SQLStatement = SQLStatement + "Zwischensumme_Stpf                                             = @Zwischensumme_Stpf ,";
                SQLStatement = SQLStatement + "Zwischensumme_Gatte                                            = @Zwischensumme_Gatte ,";
                SQLStatement = SQLStatement + "Verlustabzug                                                   = @Verlustabzug ,";
                SQLStatement = SQLStatement + "Sonderausgaben                                                 = @Sonderausgaben ,";
                SQLStatement = SQLStatement + "Vorsorgeaufwendungen                                           = @Vorsorgeaufwendungen ,";
                SQLStatement = SQLStatement + "AndereSonderausgaben                                           = @AndereSonderausgaben ,";
                SQLStatement = SQLStatement + "AussergewoehnlicheBelastungen                                  = @AussergewoehnlicheBelastungen ,";
                SQLStatement = SQLStatement + "ForderungWohneigentum                                          = @ForderungWohneigentum ,";
                SQLStatement = SQLStatement + "Kinderfreibetrag                                               = @Kinderfreibetrag ,";
                SQLStatement = SQLStatement + "BetreuungsfreibetragKinder                                     = @BetreuungsfreibetragKinder ,";
                SQLStatement = SQLStatement + "Haushaltsfreibetrag                                            = @Haushaltsfreibetrag ,";
                SQLStatement = SQLStatement + "SteuerJahr                                                     = @SteuerJahr ,";
                SQLStatement = SQLStatement + "Waehrung                                                       = @Waehrung ,";
                SQLStatement = SQLStatement + "SteuerGrundSpittingtabelle                                     = @SteuerGrundSpittingtabelle ,";
                SQLStatement = SQLStatement + "Mitgliedsbeitraege                                             = @Mitgliedsbeitraege ,";
                SQLStatement = SQLStatement + "Baukindergeld                                                  = @Baukindergeld ,";
                SQLStatement = SQLStatement + "Kindergeld                                                     = @Kindergeld ,";
                // EinkommenssteuerFestgesetzt and FestgesetztEinkommenssteuer are both set from
                // the single property FestgesetztEinkommenssteuer.
                SQLStatement = SQLStatement + "EinkommenssteuerFestgesetzt                                    = @EinkommenssteuerFestgesetzt ,";
                SQLStatement = SQLStatement + "EinkommenssteuerSteuerabzug                                    = @EinkommenssteuerSteuerabzug ,";
                SQLStatement = SQLStatement + "SolidaritaetszuschlagFestgesetzt                               = @SolidaritaetszuschlagFestgesetzt ,";
                SQLStatement = SQLStatement + "SolidaritaetszuschlagSteuerabzug                               = @SolidaritaetszuschlagSteuerabzug ,";
                SQLStatement = SQLStatement + "KirchensteuerFestgesetzt                                       = @KirchensteuerFestgesetzt ,";
                SQLStatement = SQLStatement + "KirchensteuerZuVersteuendesEinkommen                           = @KirchensteuerZuVersteuendesEinkommen ,";
                SQLStatement = SQLStatement + "KirchensteuerEntfallendeEinkommenssteuer                       = @KirchensteuerEntfallendeEinkommenssteuer ,";
                SQLStatement = SQLStatement + "KirchensteuerBetrag                                            = @KirchensteuerBetrag ,";
                SQLStatement = SQLStatement + "KirchensteuerMonate                                            = @KirchensteuerMonate ,";
                SQLStatement = SQLStatement + "KirchensteuerBemessungsgrundlageKapitalertragssteuer           = @KirchensteuerBemessungsgrundlageKapitalertragssteuer ,";
                SQLStatement = SQLStatement + "KirchensteuerKapitalertraegeBetrag                             = @KirchensteuerKapitalertraegeBetrag ,";
                SQLStatement = SQLStatement + "KirchensteuerSumme                                             = @KirchensteuerSumme ,";
                SQLStatement = SQLStatement + "KirchensteuerSteuerabzug                                       = @KirchensteuerSteuerabzug ,";
                SQLStatement = SQLStatement + "BehindertenPauschbetrag                                        = @BehindertenPauschbetrag ,";
                SQLStatement = SQLStatement + "Krankheitskosten                                               = @Krankheitskosten ,";
                SQLStatement = SQLStatement + "KrankheitskostenZumutbareBelastung                             = @KrankheitskostenZumutbareBelastung ,";
                SQLStatement = SQLStatement + "AbziehbareKrankheitskosten                                     = @AbziehbareKrankheitskosten ,";
                SQLStatement = SQLStatement + "abSteuerabzugLohn_Einkommenssteuer                             = @abSteuerabzugLohn_Einkommenssteuer ,";
                SQLStatement = SQLStatement + "abSteuerabzugLohn_Solidaritaetszuschlag                        = @abSteuerabzugLohn_Solidaritaetszuschlag ,";
                SQLStatement = SQLStatement + "abSteuerabzugLohn_Kirchensteuer                                = @abSteuerabzugLohn_Kirchensteuer ,";
                SQLStatement = SQLStatement + "abSteuerabzugKapitalertragssteuer_Einkommenssteuer             = @abSteuerabzugKapitalertragssteuer_Einkommenssteuer ,";
                SQLStatement = SQLStatement + "abSteuerabzugKapitalertragssteuer_Solidaritaetszuschlag        = @abSteuerabzugKapitalertragssteuer_Solidaritaetszuschlag ,";
                SQLStatement = SQLStatement + "abSteuerabzugKapitalertragssteuer_Kirchensteuer                = @abSteuerabzugKapitalertragssteuer_Kirchensteuer ,";
                SQLStatement = SQLStatement + "VerbleibendeSteuerEinkommenssteuer                             = @VerbleibendeSteuerEinkommenssteuer ,";
                SQLStatement = SQLStatement + "VerbleibendeSteuerSolidaritaetszuschlag                        = @VerbleibendeSteuerSolidaritaetszuschlag ,";
                SQLStatement = SQLStatement + "VerbleibendeSteuerKirchensteuer                                = @VerbleibendeSteuerKirchensteuer ,";
                SQLStatement = SQLStatement + "GezahlteSteuer                                                 = @GezahlteSteuer ,";
                SQLStatement = SQLStatement + "Kapitalertraege                                                = @Kapitalertraege ,";
                SQLStatement = SQLStatement + "GewinneVeraeusserungAktien                                     = @GewinneVeraeusserungAktien ,";
                SQLStatement = SQLStatement + "KapitalertraegeZwischensumme                                   = @KapitalertraegeZwischensumme ,";
                SQLStatement = SQLStatement + "KapitalertraegeSparerPauschbetrag                              = @KapitalertraegeSparerPauschbetrag ,";
                SQLStatement = SQLStatement + "KapitalertraegeEinkuenfte                                      = @KapitalertraegeEinkuenfte ,";
                SQLStatement = SQLStatement + "Handwerkerleistungen                                           = @Handwerkerleistungen ,";
                SQLStatement = SQLStatement + "SteuerVerbleiben                                               = @SteuerVerbleiben ,";
                SQLStatement = SQLStatement + "SteuerKapitalertraege                                          = @SteuerKapitalertraege ,";
                SQLStatement = SQLStatement + "AltersvorsorgeZuschlaege                                       = @AltersvorsorgeZuschlaege ,";
                SQLStatement = SQLStatement + "FestzusetzendeEinkommenssteuer                                 = @FestzusetzendeEinkommenssteuer ,";
                SQLStatement = SQLStatement + "Einkommen                                                      = @Einkommen ,";
                SQLStatement = SQLStatement + "FestgesetztEinkommenssteuer                                    = @FestgesetztEinkommenssteuer ,";
                SQLStatement = SQLStatement + "GesamtbetragEinkuenfte                                         = @GesamtbetragEinkuenfte ,";
                SQLStatement = SQLStatement + "ZuVersteuern                                                   = @ZuVersteuern ,";
                SQLStatement = SQLStatement + "ZuVersteuerndesEinkommen                                       = @ZuVersteuerndesEinkommen ,";
                SQLStatement = SQLStatement + "SummeEinkuenfte                                                = @SummeEinkuenfte ,";
                SQLStatement = SQLStatement + "SolidaritaetszuschlagBemessungsgrundlage                       = @SolidaritaetszuschlagBemessungsgrundlage ,";
                SQLStatement = SQLStatement + "SolidaritaetszuschlagAufVersteuerndesEinkommen                 = @SolidaritaetszuschlagAufVersteuerndesEinkommen ,";
                SQLStatement = SQLStatement + "SolidaritaetszuschlagKapitalertraege                           = @SolidaritaetszuschlagKapitalertraege ,";
                SQLStatement = SQLStatement + "FestzusetzenderSolidaritaetszuschlag                           = @FestzusetzenderSolidaritaetszuschlag ,";
                SQLStatement = SQLStatement + "BerechnungsDatum                                               = @BerechnungsDatum  ";
                // Exactly one row changes if NR is the key. If no row has this NR, nothing changes
                // and the method still returns true, because the affected row count is not
                // checked.
                SQLStatement = SQLStatement + "WHERE NR                                                       = @NR ";
                //'Datenbankverbindung
                using (var SQLConnection = FIMANDatenbank.GetConnection(LSQLServer))
                {
                    var SQLCommand = FIMANDatenbank.Command(LSQLServer);
                    SQLCommand.CommandText = SQLStatement;
                    SQLCommand.Connection = SQLConnection;

                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@Bezeichnung", DbType.String, LSQLServer, Bezeichnung));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@Nachname", DbType.String, LSQLServer, Nachname));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@Vorname", DbType.String, LSQLServer, Vorname));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@Religion", DbType.String, LSQLServer, Religion));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@Bundesland", DbType.String, LSQLServer, Bundesland));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteLandForstWirtschaft_Stpf", DbType.Double, LSQLServer, EinkuenfteLandForstWirtschaft_Stpf));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteLandForstWirtschaft_Gatte", DbType.Double, LSQLServer, EinkuenfteLandForstWirtschaft_Gatte));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteLandForstWirtschaftWerbungskosten_Stpf", DbType.Double, LSQLServer, EinkuenfteLandForstWirtschaftWerbungskosten_Stpf));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteLandForstWirtschaftWerbungskosten_Gatte", DbType.Double, LSQLServer, EinkuenfteLandForstWirtschaftWerbungskosten_Gatte));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteLandForstWirtschaftSumme_Stpf", DbType.Double, LSQLServer, EinkuenfteLandForstWirtschaftSumme_Stpf));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteLandForstWirtschaftSumme_Gatte", DbType.Double, LSQLServer, EinkuenfteLandForstWirtschaftSumme_Gatte));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteGewerbebetrieb_Stpf", DbType.Double, LSQLServer, EinkuenfteGewerbebetrieb_Stpf));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteGewerbebetrieb_Gatte", DbType.Double, LSQLServer, EinkuenfteGewerbebetrieb_Gatte));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteGewerbebetriebWerbungskosten_Stpf", DbType.Double, LSQLServer, EinkuenfteGewerbebetriebWerbungskosten_Stpf));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteGewerbebetriebWerbungskosten_Gatte", DbType.Double, LSQLServer, EinkuenfteGewerbebetriebWerbungskosten_Gatte));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteGewerbebetriebSumme_Stpf", DbType.Double, LSQLServer, EinkuenfteGewerbebetriebSumme_Stpf));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteGewerbebetriebSumme_Gatte", DbType.Double, LSQLServer, EinkuenfteGewerbebetriebSumme_Gatte));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteSelbstaendigeArbeit_Stpf", DbType.Double, LSQLServer, EinkuenfteSelbstaendigeArbeit_Stpf));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteSelbstaendigeArbeit_Gatte", DbType.Double, LSQLServer, EinkuenfteSelbstaendigeArbeit_Gatte));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteSelbstaendigeArbeitWerbungskosten_Stpf", DbType.Double, LSQLServer, EinkuenfteSelbstaendigeArbeitWerbungskosten_Stpf));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteSelbstaendigeArbeitWerbungskosten_Gatte", DbType.Double, LSQLServer, EinkuenfteSelbstaendigeArbeitWerbungskosten_Gatte));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteSelbstaendigeArbeitSumme_Stpf", DbType.Double, LSQLServer, EinkuenfteSelbstaendigeArbeitSumme_Stpf));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteSelbstaendigeArbeitSumme_Gatte", DbType.Double, LSQLServer, EinkuenfteSelbstaendigeArbeitSumme_Gatte));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteNichtSelbstStaendigeArbeit_Stpf", DbType.Double, LSQLServer, EinkuenfteNichtSelbstStaendigeArbeit_Stpf));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteNichtSelbstStaendigeArbeit_Gatte", DbType.Double, LSQLServer, EinkuenfteNichtSelbstStaendigeArbeit_Gatte));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteNichtSelbstStaendigeArbeitVorsorgefreibetrag_Stpf", DbType.Double, LSQLServer, EinkuenfteNichtSelbstStaendigeArbeitVorsorgefreibetrag_Stpf));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteNichtSelbstStaendigeArbeitVorsorgefreibetrag_Gatte", DbType.Double, LSQLServer, EinkuenfteNichtSelbstStaendigeArbeitVorsorgefreibetrag_Gatte));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteNichtSelbstStaendigeArbeitWerbungskosten_Stpf", DbType.Double, LSQLServer, EinkuenfteNichtSelbstStaendigeArbeitWerbungskosten_Stpf));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteNichtSelbstStaendigeArbeitWerbungskosten_Gatte", DbType.Double, LSQLServer, EinkuenfteNichtSelbstStaendigeArbeitWerbungskosten_Gatte));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteNichtSelbstStaendigeArbeitEntfernungspauschale_Stpf", DbType.Double, LSQLServer, EinkuenfteNichtSelbstStaendigeArbeitEntfernungspauschale_Stpf));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteNichtSelbstStaendigeArbeitEntfernungspauschale_Gatte", DbType.Double, LSQLServer, EinkuenfteNichtSelbstStaendigeArbeitEntfernungspauschale_Gatte));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteNichtSelbstStaendigeArbeitArbeitsmittel_Stpf", DbType.Double, LSQLServer, EinkuenfteNichtSelbstStaendigeArbeitArbeitsmittel_Stpf));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteNichtSelbstStaendigeArbeitArbeitsmittel_Gatte", DbType.Double, LSQLServer, EinkuenfteNichtSelbstStaendigeArbeitArbeitsmittel_Gatte));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteNichtSelbstStaendigeArbeitHomeoffice_Stpf", DbType.Double, LSQLServer, EinkuenfteNichtSelbstStaendigeArbeitHomeoffice_Stpf));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteNichtSelbstStaendigeArbeitHomeoffice_Gatte", DbType.Double, LSQLServer, EinkuenfteNichtSelbstStaendigeArbeitHomeoffice_Gatte));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteNichtSelbstStaendigeArbeitSumme_Stpf", DbType.Double, LSQLServer, EinkuenfteNichtSelbstStaendigeArbeitSumme_Stpf));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteNichtSelbstStaendigeArbeitSumme_Gatte", DbType.Double, LSQLServer, EinkuenfteNichtSelbstStaendigeArbeitSumme_Gatte));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteKapitalVermoegen_Stpf", DbType.Double, LSQLServer, EinkuenfteKapitalVermoegen_Stpf));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteKapitalVermoegen_Gatte", DbType.Double, LSQLServer, EinkuenfteKapitalVermoegen_Gatte));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteKapitalVermoegenWerbungskosten_Stpf", DbType.Double, LSQLServer, EinkuenfteKapitalVermoegenWerbungskosten_Stpf));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteKapitalVermoegenWerbungskosten_Gatte", DbType.Double, LSQLServer, EinkuenfteKapitalVermoegenWerbungskosten_Gatte));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteKapitalVermoegenSparerfreibetrag_Stpf", DbType.Double, LSQLServer, EinkuenfteKapitalVermoegenSparerfreibetrag_Stpf));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteKapitalVermoegenSparerfreibetrag_Gatte", DbType.Double, LSQLServer, EinkuenfteKapitalVermoegenSparerfreibetrag_Gatte));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteKapitalVermoegenSumme_Stpf", DbType.Double, LSQLServer, EinkuenfteKapitalVermoegenSumme_Stpf));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteKapitalVermoegenSumme_Gatte", DbType.Double, LSQLServer, EinkuenfteKapitalVermoegenSumme_Gatte));
                    // Bound out of SQL order, as in Add. This works only because parameters are
                    // matched by name.
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@Zwischensumme_Stpf", DbType.Double, LSQLServer, Zwischensumme_Stpf));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@Zwischensumme_Gatte", DbType.Double, LSQLServer, Zwischensumme_Gatte));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteVermietungVerpachtung_Stpf", DbType.Double, LSQLServer, EinkuenfteVermietungVerpachtung_Stpf));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteVermietungVerpachtung_Gatte", DbType.Double, LSQLServer, EinkuenfteVermietungVerpachtung_Gatte));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteVermietungVerpachtungWerbungskosten_Stpf", DbType.Double, LSQLServer, EinkuenfteVermietungVerpachtungWerbungskosten_Stpf));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteVermietungVerpachtungWerbungskosten_Gatte", DbType.Double, LSQLServer, EinkuenfteVermietungVerpachtungWerbungskosten_Gatte));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteVermietungVerpachtungSumme_Stpf", DbType.Double, LSQLServer, EinkuenfteVermietungVerpachtungSumme_Stpf));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteVermietungVerpachtungSumme_Gatte", DbType.Double, LSQLServer, EinkuenfteVermietungVerpachtungSumme_Gatte));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteSonstigeEinnahmen_Stpf", DbType.Double, LSQLServer, EinkuenfteSonstigeEinnahmen_Stpf));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteSonstigeEinnahmen_Gatte", DbType.Double, LSQLServer, EinkuenfteSonstigeEinnahmen_Gatte));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteSonstigeEinnahmenWerbungskosten_Stpf", DbType.Double, LSQLServer, EinkuenfteSonstigeEinnahmenWerbungskosten_Stpf));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteSonstigeEinnahmenWerbungskosten_Gatte", DbType.Double, LSQLServer, EinkuenfteSonstigeEinnahmenWerbungskosten_Gatte));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteSonstigeEinnahmenSpekulationsgewinne_Stpf", DbType.Double, LSQLServer, EinkuenfteSonstigeEinnahmenSpekulationsgewinne_Stpf));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteSonstigeEinnahmenSpekulationsgewinne_Gatte", DbType.Double, LSQLServer, EinkuenfteSonstigeEinnahmenSpekulationsgewinne_Gatte));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteSonstigeEinnahmenSumme_Stpf", DbType.Double, LSQLServer, EinkuenfteSonstigeEinnahmenSumme_Stpf));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteSonstigeEinnahmenSumme_Gatte", DbType.Double, LSQLServer, EinkuenfteSonstigeEinnahmenSumme_Gatte));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteVerlustausgleich_Stpf", DbType.Double, LSQLServer, EinkuenfteVerlustausgleich_Stpf));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteVerlustausgleich_Gatte", DbType.Double, LSQLServer, EinkuenfteVerlustausgleich_Gatte));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteVerlustausgleichAltersentlastungsbeitrag_Stpf", DbType.Double, LSQLServer, EinkuenfteVerlustausgleichAltersentlastungsbeitrag_Stpf));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkuenfteVerlustausgleichAltersentlastungsbeitrag_Gatte", DbType.Double, LSQLServer, EinkuenfteVerlustausgleichAltersentlastungsbeitrag_Gatte));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@Verlustabzug", DbType.Double, LSQLServer, Verlustabzug));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@Sonderausgaben", DbType.Double, LSQLServer, Sonderausgaben));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@Vorsorgeaufwendungen", DbType.Double, LSQLServer, Vorsorgeaufwendungen));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@AndereSonderausgaben", DbType.Double, LSQLServer, AndereSonderausgaben));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@AussergewoehnlicheBelastungen", DbType.Double, LSQLServer, AussergewoehnlicheBelastungen));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@ForderungWohneigentum", DbType.Double, LSQLServer, ForderungWohneigentum));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@Kinderfreibetrag", DbType.Double, LSQLServer, Kinderfreibetrag));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@BetreuungsfreibetragKinder", DbType.Double, LSQLServer, BetreuungsfreibetragKinder));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@Haushaltsfreibetrag", DbType.Double, LSQLServer, Haushaltsfreibetrag));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@SteuerJahr", DbType.Int32, LSQLServer, SteuerJahr));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@Waehrung", DbType.String, LSQLServer, Waehrung));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@SteuerGrundSpittingtabelle", DbType.Int32, LSQLServer, SteuerGrundSpittingtabelle));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@Mitgliedsbeitraege", DbType.Double, LSQLServer, Mitgliedsbeitraege));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@Baukindergeld", DbType.Double, LSQLServer, Baukindergeld));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@Kindergeld", DbType.Double, LSQLServer, Kindergeld));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkommenssteuerFestgesetzt", DbType.Double, LSQLServer, FestgesetztEinkommenssteuer));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@EinkommenssteuerSteuerabzug", DbType.Double, LSQLServer, EinkommenssteuerSteuerabzug));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@SolidaritaetszuschlagFestgesetzt", DbType.Double, LSQLServer, FestgesetztSolidaritaetszuschlag));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@SolidaritaetszuschlagSteuerabzug", DbType.Double, LSQLServer, SolidaritaetszuschlagSteuerabzug));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@KirchensteuerFestgesetzt", DbType.Double, LSQLServer, FestgesetztKirchensteuer));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@KirchensteuerZuVersteuendesEinkommen", DbType.Double, LSQLServer, KirchensteuerZuVersteuendesEinkommen));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@KirchensteuerEntfallendeEinkommenssteuer", DbType.Double, LSQLServer, KirchensteuerEntfallendeEinkommenssteuer));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@KirchensteuerBetrag", DbType.Double, LSQLServer, KirchensteuerBetrag));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@KirchensteuerMonate", DbType.Int32, LSQLServer, KirchensteuerMonate));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@KirchensteuerBemessungsgrundlageKapitalertragssteuer", DbType.Double, LSQLServer, KirchensteuerBemessungsgrundlageKapitalertragssteuer));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@KirchensteuerKapitalertraegeBetrag", DbType.Double, LSQLServer, KirchensteuerKapitalertraegeBetrag));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@KirchensteuerSumme", DbType.Double, LSQLServer, KirchensteuerSumme));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@KirchensteuerSteuerabzug", DbType.Double, LSQLServer, KirchensteuerSteuerabzug));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@BehindertenPauschbetrag", DbType.Double, LSQLServer, BehindertenPauschbetrag));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@Krankheitskosten", DbType.Double, LSQLServer, Krankheitskosten));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@KrankheitskostenZumutbareBelastung", DbType.Double, LSQLServer, KrankheitskostenZumutbareBelastung));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@AbziehbareKrankheitskosten", DbType.Double, LSQLServer, AbziehbareKrankheitskosten));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@abSteuerabzugLohn_Einkommenssteuer", DbType.Double, LSQLServer, abSteuerabzugLohn_Einkommenssteuer));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@abSteuerabzugLohn_Solidaritaetszuschlag", DbType.Double, LSQLServer, abSteuerabzugLohn_Solidaritaetszuschlag));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@abSteuerabzugLohn_Kirchensteuer", DbType.Double, LSQLServer, abSteuerabzugLohn_Kirchensteuer));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@abSteuerabzugKapitalertragssteuer_Einkommenssteuer", DbType.Double, LSQLServer, abSteuerabzugKapitalertragssteuer_Einkommenssteuer));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@abSteuerabzugKapitalertragssteuer_Solidaritaetszuschlag", DbType.Double, LSQLServer, abSteuerabzugKapitalertragssteuer_Solidaritaetszuschlag));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@abSteuerabzugKapitalertragssteuer_Kirchensteuer", DbType.Double, LSQLServer, abSteuerabzugKapitalertragssteuer_Kirchensteuer));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@VerbleibendeSteuerEinkommenssteuer", DbType.Double, LSQLServer, VerbleibendeSteuerEinkommenssteuer));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@VerbleibendeSteuerSolidaritaetszuschlag", DbType.Double, LSQLServer, VerbleibendeSteuerSolidaritaetszuschlag));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@VerbleibendeSteuerKirchensteuer", DbType.Double, LSQLServer, VerbleibendeSteuerKirchensteuer));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@GezahlteSteuer", DbType.Double, LSQLServer, GezahlteSteuer));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@Kapitalertraege", DbType.Double, LSQLServer, Kapitalertraege));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@GewinneVeraeusserungAktien", DbType.Double, LSQLServer, GewinneVeraeusserungAktien));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@KapitalertraegeZwischensumme", DbType.Double, LSQLServer, KapitalertraegeZwischensumme));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@KapitalertraegeSparerPauschbetrag", DbType.Double, LSQLServer, KapitalertraegeSparerPauschbetrag));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@KapitalertraegeEinkuenfte", DbType.Double, LSQLServer, KapitalertraegeEinkuenfte));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@Handwerkerleistungen", DbType.Double, LSQLServer, Handwerkerleistungen));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@SteuerVerbleiben", DbType.Double, LSQLServer, SteuerVerbleiben));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@SteuerKapitalertraege", DbType.Double, LSQLServer, ZuVersteuernKapitalertraege));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@AltersvorsorgeZuschlaege", DbType.Double, LSQLServer, AltersvorsorgeZuschlaege));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@FestzusetzendeEinkommenssteuer", DbType.Double, LSQLServer, FestzusetzendeEinkommenssteuer));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@Einkommen", DbType.Double, LSQLServer, Einkommen));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@FestgesetztEinkommenssteuer", DbType.Double, LSQLServer, FestgesetztEinkommenssteuer));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@GesamtbetragEinkuenfte", DbType.Double, LSQLServer, GesamtbetragEinkuenfte));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@ZuVersteuern", DbType.Double, LSQLServer, ZuVersteuern));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@ZuVersteuerndesEinkommen", DbType.Double, LSQLServer, ZuVersteuerndesEinkommen));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@SummeEinkuenfte", DbType.Double, LSQLServer, SummeEinkuenfte));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@SolidaritaetszuschlagBemessungsgrundlage", DbType.Double, LSQLServer, SolidaritaetszuschlagBemessungsgrundlage));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@SolidaritaetszuschlagAufVersteuerndesEinkommen", DbType.Double, LSQLServer, SolidaritaetszuschlagAufVersteuerndesEinkommen));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@SolidaritaetszuschlagKapitalertraege", DbType.Double, LSQLServer, SolidaritaetszuschlagAufKapitalertraege));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@FestzusetzenderSolidaritaetszuschlag", DbType.Double, LSQLServer, FestzusetzenderSolidaritaetszuschlag));
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@BerechnungsDatum", DbType.DateTime, LSQLServer, BerechnungsDatum));
                    // Must be added together with the SET parameters. Without it the WHERE clause
                    // has no value and the statement fails.
                    SQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@NR", DbType.Int32, LSQLServer, NR));
                    bool bOpen = false;

                    try
                    {
                        FIMANDatenbank.GetTimeout(SQLCommand, LMandant);

                        //'DB öffnen ...
                        bOpen = FIMANDatenbank.conOpen(SQLConnection);

                        SQLCommand.ExecuteNonQuery();
                        // true means the statement ran, not that a row was found.
                        functionReturnValue = true;
                    }

                    catch (Exception ex)
                    {
                        functionReturnValue = false;
                        FIMANLogging.WriteErrorLog("ERROR", "FIMANSteuer_aendern", ex);
                        throw;
                    }

                    finally
                    {
                        FIMANDatenbank.conClose(bOpen, SQLConnection);
                    }
                }
            }

            return functionReturnValue;
        }



        /// <summary>
        /// Returns all records, newest tax year first. The order among records of the same year is
        /// not defined. An empty table gives an empty list, never null.
        /// </summary>
        public static List<FIMANSteuer> Liste(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            var functionreturnValue = new List<FIMANSteuer>();
            // Order is by SteuerJahr alone. A caller that needs a stable order within a year must
            // sort again.
            string SQLStatement = "Select * from [EStSteuerErklaerung] order by SteuerJahr Desc ";

            //'Datenbankverbindung
            var SQLCommand = FIMANDatenbank.Command(LSQLServer);
            var SQLConnection = FIMANDatenbank.GetConnection(LSQLServer);
            SQLCommand.Connection = SQLConnection;
            bool bOpen = false;

            try
            {
                SQLCommand.CommandText = SQLStatement;
                try
                {
                    FIMANDatenbank.GetTimeout(SQLCommand, LMandant);


                    //'DB öffnen ...
                    bOpen = FIMANDatenbank.conOpen(SQLConnection);


                    var myDataReader = SQLCommand.ExecuteReader();
                    while (myDataReader.Read())
                    {
                        // A new object for each row. Reusing one instance would fill the list with
                        // references to the same last row.
                        var myStru = new FIMANSteuer();
                        // Auslesen either returns true or throws, so every row read is added to
                        // the list.
                        if (myStru.Auslesen(myDataReader))
                        {
                            functionreturnValue.Add(myStru);
                        }

                    }
                }

                catch (Exception ex)
                {
                    FIMANLogging.WriteErrorLog("ERROR", "FIMANSteuer_Liste", ex);
                    throw;
                }
            }

            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANSteuer_Liste", ex);
                throw;
            }


            finally
            {
                FIMANDatenbank.conClose(bOpen, SQLConnection);
            }

            return functionreturnValue;
        }














        /// <summary>
        /// Fills the shared table GT_STEUERN from STEUERN.ART in the current booking year's folder.
        /// Errors are shown to the user and never thrown. Entries read before a failure stay in the
        /// table, and later entries keep their old values.
        /// </summary>
        public static void Steuern_laden(bool LBoo_Anzeige, NotifyIcon NotifyIcon1)
        {           

            string S; string S1;
            // Datenpfad_Buchungsjahr is concatenated directly with the file name, so it must
            // already end with a path separator.
            string LStr_Datei = FIMANParameter.GStr_Datenpfad_Buchungsjahr + "STEUERN.ART";
            // When the file is missing, a message appears only if LBoo_Anzeige is set. Otherwise
            // the method returns silently and the table keeps its current contents.
            if (Helper.Disk_Test(FIMANParameter.GStr_Datenpfad_Buchungsjahr, "STEUERN.ART", false, NotifyIcon1))
            {
                try
                {
                    using (var _wtf = new System.IO.StreamReader(LStr_Datei))
                    {
                        // The first line is the format header. ReadLine returns null on an empty
                        // file, and the CompareTo call on the next line then throws. The catch
                        // below reports that exception.
                        S1 = _wtf.ReadLine();
                        // Headers sorting after STEUERN3 come from a newer format. Nothing is
                        // read, and the table stays as it was.
                        if (S1.CompareTo("STEUERN3") > 0)
                        {
                            Helper.Agenten_Speak(NotifyIcon1, "STEUERN.ART", "Die Daten für STEUERN.ART sind in einer neueren Version gespeichert und können nicht korrekt geladen. Bitte die aktuelleste Version verwenden.", true, true, AgentenSpeakIcons.GCI_Icon_Hand);
                        }

                        else if (S1.CompareTo("STEUERN1") >= 0)
                        {
                            // Skips one header line that every format from STEUERN1 on has. Its
                            // content is not used.
                            S = _wtf.ReadLine();
                            // STEUERN2 and later have a second unused header line, which is
                            // skipped here as well.
                            if (S1.CompareTo("STEUERN2") >= 0)
                            {
                                S = _wtf.ReadLine();
                            }
                            for (int I = 1; I < GCInt_Steuer_Anzahl; I++)
                            {
                                GT_STEUERN[I].KONTO = _wtf.ReadLine();
                                S = _wtf.ReadLine();
                                GT_STEUERN[I].SATZ = System.Convert.ToDouble(S);
                                GT_STEUERN[I].TEXT1 = _wtf.ReadLine();
                                GT_STEUERN[I].TEXT2 = _wtf.ReadLine();
                                GT_STEUERN[I].TEXT3 = _wtf.ReadLine();
                                // Only STEUERN3 and later store the MWST flag. For older files
                                // this line is not consumed, so the record layout stays at five
                                // lines.
                                if (S1.CompareTo("STEUERN3") >= 0)
                                {
                                    S = _wtf.ReadLine();
                                    // Convert.ToBoolean accepts only "True" or "False" in any
                                    // case. Any other text throws, and loading stops at this
                                    // entry.
                                    GT_STEUERN[I].MWST = System.Convert.ToBoolean(S);
                                }
                            }
                        }
                    }
                }

                catch (Exception LObj_Exception)
                {
                    // The exception is shown and then swallowed. The caller cannot tell a failed
                    // load from a successful one.
                    FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFassade(), "ERROR", "Steuern_laden", LObj_Exception, LObj_Exception.Message, true, true, false);
                }
            }
            else if (LBoo_Anzeige)
            {
                Helper.Agenten_Speak(NotifyIcon1, "STEUERN.ART", "Kann leider keine STEUER.ART-Datei finden; dadurch werden keine Steuerkennungen angezeigt ...", true, true, AgentenSpeakIcons.GCI_Icon_Hand);
            }
        }

        /// <summary>
        /// Shared by all callers and filled by Steuern_laden. It has GCInt_Steuer_Anzahl + 1 = 13
        /// elements, so the loop's indexes 1 to 11 fit. Index 0 and index 12 are not filled from
        /// the file and keep their default values.
        /// </summary>
        public static TYPE_STEUERN[] GT_STEUERN = new TYPE_STEUERN[GCInt_Steuer_Anzahl + 1];
    }
}
