using System;
using System.Data;
using System.Windows.Forms;
using System.Data.SqlClient;
using System.Data.Common;
using System.Collections.Generic;

namespace FIMAN
{
   /// <summary>
   /// Holds one row of the IMMOBILIEN table and the database operations for it. Reading divides
   /// money columns by the currency factor, while Add and Change multiply them back. Text lengths are
   /// trimmed in place before each write.
   /// </summary>
   public  class FIMANImmobilien
    {
        #region Variablen
        int _Nr;
        public int Nr
        {
            get { return _Nr; }
            set { _Nr = value; }
        }

        string _NAME;
        public string NAME
        {
            get { return _NAME; }
            set { _NAME = value; }
        }

        string _IMMOBILIE;
        public string IMMOBILIE
        {
            get { return _IMMOBILIE; }
            set { _IMMOBILIE = value; }
        }

        string _INFO;
        public string INFO
        {
            get { return _INFO; }
            set { _INFO = value; }
        }

        double _KAUFSUMME;
        public double KAUFSUMME
        {
            get { return _KAUFSUMME; }
            set { _KAUFSUMME = value; }
        }

        double _PROVISION;
        public double PROVISION
        {
            get { return _PROVISION; }
            set { _PROVISION = value; }
        }

        double _GESAMTE_KAUFSUMME;
        public double GESAMTE_KAUFSUMME
        {
            get { return _GESAMTE_KAUFSUMME; }
            set { _GESAMTE_KAUFSUMME = value; }
        }

        string _BAUTRAEGER;
        public string BAUTRAEGER
        {
            get { return _BAUTRAEGER; }
            set { _BAUTRAEGER = value; }
        }

        string _BAUTRAEGER_ADRESSE_DRAVENO;
        public string BAUTRAEGER_ADRESSE_DRAVENO
        {
            get { return _BAUTRAEGER_ADRESSE_DRAVENO; }
            set { _BAUTRAEGER_ADRESSE_DRAVENO = value; }
        }

        string _MAKLER;
        public string MAKLER
        {
            get { return _MAKLER; }
            set { _MAKLER = value; }
        }

        string _MAKLER_ADRESSE_DRAVENO;
        public string MAKLER_ADRESSE_DRAVENO
        {
            get { return _MAKLER_ADRESSE_DRAVENO; }
            set { _MAKLER_ADRESSE_DRAVENO = value; }
        }

        double _GROESSE;
        public double GROESSE
        {
            get { return _GROESSE; }
            set { _GROESSE = value; }
        }

        string _ADRESSE_OBJEKT;
        public string ADRESSE_OBJEKT
        {
            get { return _ADRESSE_OBJEKT; }
            set { _ADRESSE_OBJEKT = value; }
        }

        string _ADRESSE_OBJEKT_DRAVENO;
        public string ADRESSE_OBJEKT_DRAVENO
        {
            get { return _ADRESSE_OBJEKT_DRAVENO; }
            set { _ADRESSE_OBJEKT_DRAVENO = value; }
        }

        string _BAUZEITRAUM;
        public string BAUZEITRAUM
        {
            get { return _BAUZEITRAUM; }
            set { _BAUZEITRAUM = value; }
        }

        DateTime _DATUM_FERTIGSTELLUNG;
        public DateTime DATUM_FERTIGSTELLUNG
        {
            get { return _DATUM_FERTIGSTELLUNG; }
            set { _DATUM_FERTIGSTELLUNG = value; }
        }

        DateTime _DATUM_ERSTBEZUG;
        public DateTime DATUM_ERSTBEZUG
        {
            get { return _DATUM_ERSTBEZUG; }
            set { _DATUM_ERSTBEZUG = value; }
        }

        string _ART_IMMOBILIE;
        public string ART_IMMOBILIE
        {
            get { return _ART_IMMOBILIE; }
            set { _ART_IMMOBILIE = value; }
        }

        double _LETZTE_MIETEINNAME;
        public double LETZTE_MIETEINNAME
        {
            get { return _LETZTE_MIETEINNAME; }
            set { _LETZTE_MIETEINNAME = value; }
        }

        double _ZIMMER_ANZAHL;
        public double ZIMMER_ANZAHL
        {
            get { return _ZIMMER_ANZAHL; }
            set { _ZIMMER_ANZAHL = value; }
        }

        string _BILD;
        public string BILD
        {
            get { return _BILD; }
            set { _BILD = value; }
        }

        int _MEHRERE_MIETPARTEIEN;
        public int MEHRERE_MIETPARTEIEN
        {
            get { return _MEHRERE_MIETPARTEIEN; }
            set { _MEHRERE_MIETPARTEIEN = value; }
        }

        string _BESCHREIBUNG;
        public string BESCHREIBUNG
        {
            get { return _BESCHREIBUNG; }
            set { _BESCHREIBUNG = value; }
        }

        DateTime _DATUM_KAUF;
        public DateTime DATUM_KAUF
        {
            get { return _DATUM_KAUF; }
            set { _DATUM_KAUF = value; }
        }

        double _EINHEITSWERT;
        public double EINHEITSWERT
        {
            get { return _EINHEITSWERT; }
            set { _EINHEITSWERT = value; }
        }

        double _SUMME_BRAND;
        public double SUMME_BRAND
        {
            get { return _SUMME_BRAND; }
            set { _SUMME_BRAND = value; }
        }

        double _SUMME_WERT;
        public double SUMME_WERT
        {
            get { return _SUMME_WERT; }
            set { _SUMME_WERT = value; }
        }

        double _GROESSE_GRUND;
        public double GROESSE_GRUND
        {
            get { return _GROESSE_GRUND; }
            set { _GROESSE_GRUND = value; }
        }

        string _MIETER;
        public string MIETER
        {
            get { return _MIETER; }
            set { _MIETER = value; }
        }

        string _MIETER_ADRESSE_DRAVENO;
        public string MIETER_ADRESSE_DRAVENO
        {
            get { return _MIETER_ADRESSE_DRAVENO; }
            set { _MIETER_ADRESSE_DRAVENO = value; }
        }

        string _VERWALTER;
        public string VERWALTER
        {
            get { return _VERWALTER; }
            set { _VERWALTER = value; }
        }

        string _VERWALTER_ADRESSE_DRAVENO;
        public string VERWALTER_ADRESSE_DRAVENO
        {
            get { return _VERWALTER_ADRESSE_DRAVENO; }
            set { _VERWALTER_ADRESSE_DRAVENO = value; }
        }

        string _KUECHEN_BAUART;
        public string KUECHEN_BAUART
        {
            get { return _KUECHEN_BAUART; }
            set { _KUECHEN_BAUART = value; }
        }

        string _KUECHEN_AUSSTATTUNG;
        public string KUECHEN_AUSSTATTUNG
        {
            get { return _KUECHEN_AUSSTATTUNG; }
            set { _KUECHEN_AUSSTATTUNG = value; }
        }

        string _HEIZUNGSTYP;
        public string HEIZUNGSTYP
        {
            get { return _HEIZUNGSTYP; }
            set { _HEIZUNGSTYP = value; }
        }

        double _NUTZFLAECHE;
        public double NUTZFLAECHE
        {
            get { return _NUTZFLAECHE; }
            set { _NUTZFLAECHE = value; }
        }

        DateTime _LETZTE_MIETANPASSUNG;
        public DateTime LETZTE_MIETANPASSUNG
        {
            get { return _LETZTE_MIETANPASSUNG; }
            set { _LETZTE_MIETANPASSUNG = value; }
        }

        double _NEBENKOSTEN;
        public double NEBENKOSTEN
        {
            get { return _NEBENKOSTEN; }
            set { _NEBENKOSTEN = value; }
        }

        double _KAUTION;
        public double KAUTION
        {
            get { return _KAUTION; }
            set { _KAUTION = value; }
        }

        double _BALKON_ANZAHL;
        public double BALKON_ANZAHL
        {
            get { return _BALKON_ANZAHL; }
            set { _BALKON_ANZAHL = value; }
        }

        double _BALKON_FLAECHE;
        public double BALKON_FLAECHE
        {
            get { return _BALKON_FLAECHE; }
            set { _BALKON_FLAECHE = value; }
        }

        double _BAD_ANZAHL;
        public double BAD_ANZAHL
        {
            get { return _BAD_ANZAHL; }
            set { _BAD_ANZAHL = value; }
        }

        double _BAD_FLAECHE;
        public double BAD_FLAECHE
        {
            get { return _BAD_FLAECHE; }
            set { _BAD_FLAECHE = value; }
        }

        string _BAD_AUSSTATTUNG;
        public string BAD_AUSSTATTUNG
        {
            get { return _BAD_AUSSTATTUNG; }
            set { _BAD_AUSSTATTUNG = value; }
        }

        double _KUECHEN_ANZAHL;
        public double KUECHEN_ANZAHL
        {
            get { return _KUECHEN_ANZAHL; }
            set { _KUECHEN_ANZAHL = value; }
        }

        double _KUECHEN_FLAECHE;
        public double KUECHEN_FLAECHE
        {
            get { return _KUECHEN_FLAECHE; }
            set { _KUECHEN_FLAECHE = value; }
        }

        double _KELLER_ANZAHL;
        public double KELLER_ANZAHL
        {
            get { return _KELLER_ANZAHL; }
            set { _KELLER_ANZAHL = value; }
        }

        double _KELLER_FLAECHE;
        public double KELLER_FLAECHE
        {
            get { return _KELLER_FLAECHE; }
            set { _KELLER_FLAECHE = value; }
        }

        double _SPEICHER_ANZAHL;
        public double SPEICHER_ANZAHL
        {
            get { return _SPEICHER_ANZAHL; }
            set { _SPEICHER_ANZAHL = value; }
        }

        double _SPEICHER_FLAECHE;
        public double SPEICHER_FLAECHE
        {
            get { return _SPEICHER_FLAECHE; }
            set { _SPEICHER_FLAECHE = value; }
        }

        int _KENNUNG;
        public int KENNUNG
        {
            get { return _KENNUNG; }
            set { _KENNUNG = value; }
        }

        double _SUMME_ANSCHAFFUNGEN;
        public double SUMME_ANSCHAFFUNGEN
        {
            get { return _SUMME_ANSCHAFFUNGEN; }
            set { _SUMME_ANSCHAFFUNGEN = value; }
        }

        double _SUMME_AUSGABEN;
        public double SUMME_AUSGABEN
        {
            get { return _SUMME_AUSGABEN; }
            set { _SUMME_AUSGABEN = value; }
        }

        double _SUMME_EINNAHMEN;
        public double SUMME_EINNAHMEN
        {
            get { return _SUMME_EINNAHMEN; }
            set { _SUMME_EINNAHMEN = value; }
        }

        string _Waehrung;
        public string Waehrung
        {
            get { return _Waehrung; }
            set { _Waehrung = value; }
        }

        string _EnergieEndenergieverbrauch;
        public string EnergieEndenergieverbrauch
        {
            get { return _EnergieEndenergieverbrauch; }
            set { _EnergieEndenergieverbrauch = value; }
        }

        string _EnergieEnergieklasse;
        public string EnergieEnergieklasse
        {
            get { return _EnergieEnergieklasse; }
            set { _EnergieEnergieklasse = value; }
        }

        string _EnergieErneuerbareEnergienArt;
        public string EnergieErneuerbareEnergienArt
        {
            get { return _EnergieErneuerbareEnergienArt; }
            set { _EnergieErneuerbareEnergienArt = value; }
        }

        string _EnergieErneuerbareEnergienVerwendung;
        public string EnergieErneuerbareEnergienVerwendung
        {
            get { return _EnergieErneuerbareEnergienVerwendung; }
            set { _EnergieErneuerbareEnergienVerwendung = value; }
        }

        string _EnergiePrimaerenergieverbrauch;
        public string EnergiePrimaerenergieverbrauch
        {
            get { return _EnergiePrimaerenergieverbrauch; }
            set { _EnergiePrimaerenergieverbrauch = value; }
        }

        string _EnergieRegistriernummer;
        public string EnergieRegistriernummer
        {
            get { return _EnergieRegistriernummer; }
            set { _EnergieRegistriernummer = value; }
        }

        string _EnergieWesentlicheEnergietraeger;
        public string EnergieWesentlicheEnergietraeger
        {
            get { return _EnergieWesentlicheEnergietraeger; }
            set { _EnergieWesentlicheEnergietraeger = value; }
        }

        DateTime _EnergieStandDatum;
        public DateTime EnergieStandDatum
        {
            get { return _EnergieStandDatum; }
            set { _EnergieStandDatum = value; }
        }



        #endregion

        /// <summary>
        /// Fills this object from the IMMOBILIEN row whose NAME equals the given name and returns
        /// its Nr, or 0 when no row matches. Errors are logged and then rethrown, so the caller
        /// sees the original exception.
        /// </summary>
        public int ReadNr(string LStr_ImmobilienName, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            int LResult = 0;
            string LStrSQL = "select * from IMMOBILIEN where NAME= @Name ";
            try
            {
                DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                List<DbParameter> ParameterListe = new List<DbParameter>();
                ParameterListe.Add(FIMANDatenbank.Parameter("@Name", DbType.String, LSQLServer, LStr_ImmobilienName));
                LResult = Read(LStrSQL, con, ParameterListe, LMandant, LSQLServer);
            }
            catch (Exception e)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANImmobilien_ReadNr", e);
                throw;
            }
            return LResult;
        }

        /// <summary>
        /// Copies each prepared parameter into a new one made for this command. The list's
        /// parameter objects are never attached to the command themselves. The connection is closed
        /// in finally only when conOpen reports that this call opened it.
        /// </summary>
        private int Read(string LStrSQL, DbConnection con, List<DbParameter> ParameterListe, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            int LResult = 0;
            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.Connection = con;
            bool lOpen = false;
            try
            {
                // The timeout comes from the FIMANMandant settings and is applied to this command
                // before it runs.
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                cmd.CommandText = LStrSQL;
                foreach (DbParameter item in ParameterListe)
                {
                    cmd.Parameters.Add(FIMANDatenbank.Parameter(item.ParameterName, item.DbType, LSQLServer, item.Value));
                }
                // The connection is opened only after the timeout, text and parameters are set.
                // lOpen records whether this call opened it, so conClose leaves an already-open
                // connection open.
                lOpen = FIMANDatenbank.conOpen(con);

                // Auslesen runs the reader on the open connection; the reader is not explicitly
                // closed here. Closing the connection in finally is what ends the read.
                LResult = Auslesen(cmd);

            }
            catch (Exception ex)
            {
                // The reset to 0 has no effect on the caller, because the exception is rethrown
                // right after and the return statement is never reached.
                LResult = 0;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANImmobilien_Read", ex);
                throw;

            }
            finally
            {
                FIMANDatenbank.conClose(lOpen, con);
            }
            return LResult;
        }

        /// <summary>
        /// Runs the query and copies each row into this instance's properties. Every property is
        /// read from the row.
        /// </summary>
        private int Auslesen(DbCommand cmd)
        {
            int LResult = 0;

            try
            {
                DbDataReader myDataReader = cmd.ExecuteReader();
                // Every matching row overwrites the same properties, so when several rows share a
                // name the last row read wins. LResult is then that row's Nr. If no row matches,
                // the properties stay as they were and the result stays 0.
                while (myDataReader.Read())
                {
                    Nr = FIMANDatenbank.IntMyDataReader(myDataReader, "NR");
                    NAME = FIMANDatenbank.StringMyDataReader(myDataReader, "NAME");
                    INFO = FIMANDatenbank.StringMyDataReader(myDataReader, "INFO");
                    ZIMMER_ANZAHL = FIMANDatenbank.DoubleMyDataReader(myDataReader, "ZIMMER_ANZAHL");
                    IMMOBILIE = FIMANDatenbank.StringMyDataReader(myDataReader, "IMMOBILIE");
                    BAUTRAEGER = FIMANDatenbank.StringMyDataReader(myDataReader, "BAUTRAEGER");
                    MAKLER = FIMANDatenbank.StringMyDataReader(myDataReader, "MAKLER");
                    ADRESSE_OBJEKT_DRAVENO = FIMANDatenbank.StringMyDataReader(myDataReader, "ADRESSE_OBJEKT_DRAVENO");
                    BILD = FIMANDatenbank.StringMyDataReader(myDataReader, "BILD");
                    MEHRERE_MIETPARTEIEN = (int)FIMANDatenbank.DoubleMyDataReader(myDataReader, "MEHRERE_MIETPARTEIEN");
                    BESCHREIBUNG = FIMANDatenbank.StringMyDataReader(myDataReader, "BESCHREIBUNG");
                    MIETER = FIMANDatenbank.StringMyDataReader(myDataReader, "MIETER");
                    VERWALTER = FIMANDatenbank.StringMyDataReader(myDataReader, "VERWALTER");
                    KENNUNG = FIMANDatenbank.IntMyDataReader(myDataReader, "KENNUNG");
                    Waehrung = FIMANDatenbank.StringMyDataReader(myDataReader, "Waehrung");
                    // Stored amounts are divided by the factor for the row's own currency, so
                    // Waehrung must be read before any money column. With a factor of 2, a stored
                    // 200000 becomes 100000. Moving this line below the amounts would convert them
                    // with the previous row's currency or with an unset one.
                    KAUFSUMME = FIMANDatenbank.DoubleMyDataReader(myDataReader, "KAUFSUMME") / Helper.WaehrungsFaktor(Waehrung);
                    PROVISION = FIMANDatenbank.DoubleMyDataReader(myDataReader, "PROVISION") / Helper.WaehrungsFaktor(Waehrung);
                    GESAMTE_KAUFSUMME = FIMANDatenbank.DoubleMyDataReader(myDataReader, "GESAMTE_KAUFSUMME") / Helper.WaehrungsFaktor(Waehrung);
                    BAUTRAEGER_ADRESSE_DRAVENO = FIMANDatenbank.StringMyDataReader(myDataReader, "BAUTRAEGER_ADRESSE_DRAVENO");
                    MAKLER_ADRESSE_DRAVENO = FIMANDatenbank.StringMyDataReader(myDataReader, "MAKLER_ADRESSE_DRAVENO");
                    GROESSE = FIMANDatenbank.DoubleMyDataReader(myDataReader, "GROESSE");
                    ADRESSE_OBJEKT = FIMANDatenbank.StringMyDataReader(myDataReader, "ADRESSE_OBJEKT");
                    BAUZEITRAUM = FIMANDatenbank.StringMyDataReader(myDataReader, "BAUZEITRAUM");
                    DATUM_FERTIGSTELLUNG = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "DATUM_FERTIGSTELLUNG");
                    ART_IMMOBILIE = FIMANDatenbank.StringMyDataReader(myDataReader, "ART_IMMOBILIE");
                    LETZTE_MIETEINNAME = FIMANDatenbank.DoubleMyDataReader(myDataReader, "LETZTE_MIETEINNAME") / Helper.WaehrungsFaktor(Waehrung);
                    EINHEITSWERT = FIMANDatenbank.DoubleMyDataReader(myDataReader, "EINHEITSWERT") / Helper.WaehrungsFaktor(Waehrung);
                    SUMME_WERT = FIMANDatenbank.DoubleMyDataReader(myDataReader, "SUMME_WERT") / Helper.WaehrungsFaktor(Waehrung);
                    SUMME_BRAND = FIMANDatenbank.DoubleMyDataReader(myDataReader, "SUMME_BRAND") / Helper.WaehrungsFaktor(Waehrung);
                    GROESSE_GRUND = FIMANDatenbank.DoubleMyDataReader(myDataReader, "GROESSE_GRUND");
                    DATUM_KAUF = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "DATUM_KAUF");
                    VERWALTER_ADRESSE_DRAVENO = FIMANDatenbank.StringMyDataReader(myDataReader, "VERWALTER_ADRESSE_DRAVENO");
                    MIETER_ADRESSE_DRAVENO = FIMANDatenbank.StringMyDataReader(myDataReader, "MIETER_ADRESSE_DRAVENO");
                    LETZTE_MIETANPASSUNG = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "LETZTE_MIETANPASSUNG");
                    DATUM_ERSTBEZUG = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "DATUM_ERSTBEZUG");
                    NUTZFLAECHE = FIMANDatenbank.DoubleMyDataReader(myDataReader, "NUTZFLAECHE");
                    BALKON_ANZAHL = FIMANDatenbank.DoubleMyDataReader(myDataReader, "BALKON_ANZAHL");
                    BALKON_FLAECHE = FIMANDatenbank.DoubleMyDataReader(myDataReader, "BALKON_FLAECHE");
                    BAD_ANZAHL = FIMANDatenbank.DoubleMyDataReader(myDataReader, "BAD_ANZAHL");
                    BAD_FLAECHE = FIMANDatenbank.DoubleMyDataReader(myDataReader, "BAD_FLAECHE");
                    KUECHEN_ANZAHL = FIMANDatenbank.DoubleMyDataReader(myDataReader, "KUECHEN_ANZAHL");
                    KUECHEN_FLAECHE = FIMANDatenbank.DoubleMyDataReader(myDataReader, "KUECHEN_FLAECHE");
                    KUECHEN_BAUART = FIMANDatenbank.StringMyDataReader(myDataReader, "KUECHEN_BAUART");
                    KUECHEN_AUSSTATTUNG = FIMANDatenbank.StringMyDataReader(myDataReader, "KUECHEN_AUSSTATTUNG");
                    KELLER_ANZAHL = FIMANDatenbank.DoubleMyDataReader(myDataReader, "KELLER_ANZAHL");
                    KELLER_FLAECHE = FIMANDatenbank.DoubleMyDataReader(myDataReader, "KELLER_FLAECHE");
                    HEIZUNGSTYP = FIMANDatenbank.StringMyDataReader(myDataReader, "HEIZUNGSTYP");
                    SPEICHER_ANZAHL = FIMANDatenbank.DoubleMyDataReader(myDataReader, "SPEICHER_ANZAHL");
                    SPEICHER_FLAECHE = FIMANDatenbank.DoubleMyDataReader(myDataReader, "SPEICHER_FLAECHE");
                    NEBENKOSTEN = FIMANDatenbank.DoubleMyDataReader(myDataReader, "NEBENKOSTEN") / Helper.WaehrungsFaktor(Waehrung);
                    // KAUTION is read as stored, with no division by the currency factor. Change
                    // and Add also write it back unchanged, so it round-trips as it is. The other
                    // money fields are divided on read and multiplied back by Add and Change.
                    KAUTION = FIMANDatenbank.DoubleMyDataReader(myDataReader, "KAUTION");
                    BAD_AUSSTATTUNG = FIMANDatenbank.StringMyDataReader(myDataReader, "BAD_AUSSTATTUNG");
                    SUMME_ANSCHAFFUNGEN = FIMANDatenbank.DoubleMyDataReader(myDataReader, "SUMME_ANSCHAFFUNGEN") / Helper.WaehrungsFaktor(Waehrung);
                    SUMME_AUSGABEN = FIMANDatenbank.DoubleMyDataReader(myDataReader, "SUMME_AUSGABEN") / Helper.WaehrungsFaktor(Waehrung);
                    SUMME_EINNAHMEN = FIMANDatenbank.DoubleMyDataReader(myDataReader, "SUMME_EINNAHMEN") / Helper.WaehrungsFaktor(Waehrung);
                    EnergieEndenergieverbrauch = FIMANDatenbank.StringMyDataReader(myDataReader, "EnergieEndenergieverbrauch");
                    EnergieEnergieklasse = FIMANDatenbank.StringMyDataReader(myDataReader, "EnergieEnergieklasse");
                    EnergieErneuerbareEnergienArt = FIMANDatenbank.StringMyDataReader(myDataReader, "EnergieErneuerbareEnergienArt");
                    EnergieErneuerbareEnergienVerwendung = FIMANDatenbank.StringMyDataReader(myDataReader, "EnergieErneuerbareEnergienVerwendung");
                    EnergiePrimaerenergieverbrauch = FIMANDatenbank.StringMyDataReader(myDataReader, "EnergiePrimaerenergieverbrauch");
                    EnergieRegistriernummer = FIMANDatenbank.StringMyDataReader(myDataReader, "EnergieRegistriernummer");
                    EnergieWesentlicheEnergietraeger = FIMANDatenbank.StringMyDataReader(myDataReader, "EnergieWesentlicheEnergietraeger");
                    EnergieStandDatum = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "EnergieStandDatum");

                    // The return value is the Nr of the last row read. A caller can treat 0 as
                    // "not found" only if no stored row has Nr 0.
                    LResult = Nr;
                }

            }
            catch (Exception e)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANImmobilien_Auslesen", e);
                throw;
            }
            return LResult;
        }

        /// <summary>
        /// Fills this instance from the reader's current row without advancing the reader, so the
        /// caller controls Read(). It returns true once every column has been read. Any failure is
        /// logged and rethrown, so false is never actually returned to the caller.
        /// </summary>
        private bool Auslesen(DbDataReader myDataReader)
        {
            bool LResult = false;

            try
            {
                // The columns read here must match those in the command-based Auslesen above. The
                // two copies are kept in step by hand.
                Nr = FIMANDatenbank.IntMyDataReader(myDataReader, "NR");
                NAME = FIMANDatenbank.StringMyDataReader(myDataReader, "NAME");
                INFO = FIMANDatenbank.StringMyDataReader(myDataReader, "INFO");
                ZIMMER_ANZAHL = FIMANDatenbank.DoubleMyDataReader(myDataReader, "ZIMMER_ANZAHL");
                IMMOBILIE = FIMANDatenbank.StringMyDataReader(myDataReader, "IMMOBILIE");
                BAUTRAEGER = FIMANDatenbank.StringMyDataReader(myDataReader, "BAUTRAEGER");
                MAKLER = FIMANDatenbank.StringMyDataReader(myDataReader, "MAKLER");
                ADRESSE_OBJEKT_DRAVENO = FIMANDatenbank.StringMyDataReader(myDataReader, "ADRESSE_OBJEKT_DRAVENO");
                BILD = FIMANDatenbank.StringMyDataReader(myDataReader, "BILD");
                MEHRERE_MIETPARTEIEN = (int)FIMANDatenbank.DoubleMyDataReader(myDataReader, "MEHRERE_MIETPARTEIEN");
                BESCHREIBUNG = FIMANDatenbank.StringMyDataReader(myDataReader, "BESCHREIBUNG");
                MIETER = FIMANDatenbank.StringMyDataReader(myDataReader, "MIETER");
                VERWALTER = FIMANDatenbank.StringMyDataReader(myDataReader, "VERWALTER");
                KENNUNG = FIMANDatenbank.IntMyDataReader(myDataReader, "KENNUNG");
                // Waehrung has to be assigned before the divisions below, because each one looks
                // up the factor for this row's currency. If it is read later, the amounts are
                // scaled by the currency of whatever object state was there before.
                Waehrung = FIMANDatenbank.StringMyDataReader(myDataReader, "Waehrung");
                KAUFSUMME = FIMANDatenbank.DoubleMyDataReader(myDataReader, "KAUFSUMME") / Helper.WaehrungsFaktor(Waehrung);
                PROVISION = FIMANDatenbank.DoubleMyDataReader(myDataReader, "PROVISION") / Helper.WaehrungsFaktor(Waehrung);
                GESAMTE_KAUFSUMME = FIMANDatenbank.DoubleMyDataReader(myDataReader, "GESAMTE_KAUFSUMME") / Helper.WaehrungsFaktor(Waehrung);
                BAUTRAEGER_ADRESSE_DRAVENO = FIMANDatenbank.StringMyDataReader(myDataReader, "BAUTRAEGER_ADRESSE_DRAVENO");
                MAKLER_ADRESSE_DRAVENO = FIMANDatenbank.StringMyDataReader(myDataReader, "MAKLER_ADRESSE_DRAVENO");
                GROESSE = FIMANDatenbank.DoubleMyDataReader(myDataReader, "GROESSE");
                ADRESSE_OBJEKT = FIMANDatenbank.StringMyDataReader(myDataReader, "ADRESSE_OBJEKT");
                BAUZEITRAUM = FIMANDatenbank.StringMyDataReader(myDataReader, "BAUZEITRAUM");
                DATUM_FERTIGSTELLUNG = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "DATUM_FERTIGSTELLUNG");
                ART_IMMOBILIE = FIMANDatenbank.StringMyDataReader(myDataReader, "ART_IMMOBILIE");
                LETZTE_MIETEINNAME = FIMANDatenbank.DoubleMyDataReader(myDataReader, "LETZTE_MIETEINNAME") / Helper.WaehrungsFaktor(Waehrung);
                EINHEITSWERT = FIMANDatenbank.DoubleMyDataReader(myDataReader, "EINHEITSWERT") / Helper.WaehrungsFaktor(Waehrung);
                SUMME_WERT = FIMANDatenbank.DoubleMyDataReader(myDataReader, "SUMME_WERT") / Helper.WaehrungsFaktor(Waehrung);
                SUMME_BRAND = FIMANDatenbank.DoubleMyDataReader(myDataReader, "SUMME_BRAND") / Helper.WaehrungsFaktor(Waehrung);
                GROESSE_GRUND = FIMANDatenbank.DoubleMyDataReader(myDataReader, "GROESSE_GRUND");
                DATUM_KAUF = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "DATUM_KAUF");
                VERWALTER_ADRESSE_DRAVENO = FIMANDatenbank.StringMyDataReader(myDataReader, "VERWALTER_ADRESSE_DRAVENO");
                MIETER_ADRESSE_DRAVENO = FIMANDatenbank.StringMyDataReader(myDataReader, "MIETER_ADRESSE_DRAVENO");
                LETZTE_MIETANPASSUNG = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "LETZTE_MIETANPASSUNG");
                DATUM_ERSTBEZUG = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "DATUM_ERSTBEZUG");
                NUTZFLAECHE = FIMANDatenbank.DoubleMyDataReader(myDataReader, "NUTZFLAECHE");
                BALKON_ANZAHL = FIMANDatenbank.DoubleMyDataReader(myDataReader, "BALKON_ANZAHL");
                BALKON_FLAECHE = FIMANDatenbank.DoubleMyDataReader(myDataReader, "BALKON_FLAECHE");
                BAD_ANZAHL = FIMANDatenbank.DoubleMyDataReader(myDataReader, "BAD_ANZAHL");
                BAD_FLAECHE = FIMANDatenbank.DoubleMyDataReader(myDataReader, "BAD_FLAECHE");
                KUECHEN_ANZAHL = FIMANDatenbank.DoubleMyDataReader(myDataReader, "KUECHEN_ANZAHL");
                KUECHEN_FLAECHE = FIMANDatenbank.DoubleMyDataReader(myDataReader, "KUECHEN_FLAECHE");
                KUECHEN_BAUART = FIMANDatenbank.StringMyDataReader(myDataReader, "KUECHEN_BAUART");
                KUECHEN_AUSSTATTUNG = FIMANDatenbank.StringMyDataReader(myDataReader, "KUECHEN_AUSSTATTUNG");
                KELLER_ANZAHL = FIMANDatenbank.DoubleMyDataReader(myDataReader, "KELLER_ANZAHL");
                KELLER_FLAECHE = FIMANDatenbank.DoubleMyDataReader(myDataReader, "KELLER_FLAECHE");
                HEIZUNGSTYP = FIMANDatenbank.StringMyDataReader(myDataReader, "HEIZUNGSTYP");
                SPEICHER_ANZAHL = FIMANDatenbank.DoubleMyDataReader(myDataReader, "SPEICHER_ANZAHL");
                SPEICHER_FLAECHE = FIMANDatenbank.DoubleMyDataReader(myDataReader, "SPEICHER_FLAECHE");
                NEBENKOSTEN = FIMANDatenbank.DoubleMyDataReader(myDataReader, "NEBENKOSTEN") / Helper.WaehrungsFaktor(Waehrung);
                // KAUTION is taken without the currency factor, unlike NEBENKOSTEN just above it.
                // A change to how money fields are scaled should keep this column as it stands
                // unless the stored data is converted along with it.
                KAUTION = FIMANDatenbank.DoubleMyDataReader(myDataReader, "KAUTION");
                BAD_AUSSTATTUNG = FIMANDatenbank.StringMyDataReader(myDataReader, "BAD_AUSSTATTUNG");
                SUMME_ANSCHAFFUNGEN = FIMANDatenbank.DoubleMyDataReader(myDataReader, "SUMME_ANSCHAFFUNGEN") / Helper.WaehrungsFaktor(Waehrung);
                SUMME_AUSGABEN = FIMANDatenbank.DoubleMyDataReader(myDataReader, "SUMME_AUSGABEN") / Helper.WaehrungsFaktor(Waehrung);
                SUMME_EINNAHMEN = FIMANDatenbank.DoubleMyDataReader(myDataReader, "SUMME_EINNAHMEN") / Helper.WaehrungsFaktor(Waehrung);
                EnergieEndenergieverbrauch = FIMANDatenbank.StringMyDataReader(myDataReader, "EnergieEndenergieverbrauch");
                EnergieEnergieklasse = FIMANDatenbank.StringMyDataReader(myDataReader, "EnergieEnergieklasse");
                EnergieErneuerbareEnergienArt = FIMANDatenbank.StringMyDataReader(myDataReader, "EnergieErneuerbareEnergienArt");
                EnergieErneuerbareEnergienVerwendung = FIMANDatenbank.StringMyDataReader(myDataReader, "EnergieErneuerbareEnergienVerwendung");
                EnergiePrimaerenergieverbrauch = FIMANDatenbank.StringMyDataReader(myDataReader, "EnergiePrimaerenergieverbrauch");
                EnergieRegistriernummer = FIMANDatenbank.StringMyDataReader(myDataReader, "EnergieRegistriernummer");
                EnergieWesentlicheEnergietraeger = FIMANDatenbank.StringMyDataReader(myDataReader, "EnergieWesentlicheEnergietraeger");
                EnergieStandDatum = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "EnergieStandDatum");

                LResult = true;
            }
            catch (Exception e)
            {
                // As in Read, the false set here never reaches the caller because the exception is
                // rethrown.
                LResult = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANImmobilien_Auslesen", e);
                throw;
            }
            return LResult;
        }
        /// <summary>
        /// Resets every property to an empty default: 0 for numbers, "" for text, the current time
        /// for dates and the standard currency for Waehrung. Dates are set to DateTime.Now rather
        /// than DateTime.MinValue, so a record saved after a reset carries today's date in every
        /// date column.
        /// </summary>
        private void leer()
        {
            Nr = 0;
            NAME = "";
            IMMOBILIE = "";
            INFO = "";
            KAUFSUMME = 0.0;
            PROVISION = 0.0;
            GESAMTE_KAUFSUMME = 0.0;
            BAUTRAEGER = "";
            BAUTRAEGER_ADRESSE_DRAVENO = "";
            MAKLER = "";
            MAKLER_ADRESSE_DRAVENO = "";
            GROESSE = 0.0;
            ADRESSE_OBJEKT = "";
            ADRESSE_OBJEKT_DRAVENO = "";
            BAUZEITRAUM = "";
            DATUM_FERTIGSTELLUNG = DateTime.Now;
            DATUM_ERSTBEZUG = DateTime.Now;
            ART_IMMOBILIE = "";
            LETZTE_MIETEINNAME = 0.0;
            ZIMMER_ANZAHL = 0.0;
            BILD = "";
            MEHRERE_MIETPARTEIEN = 0;
            BESCHREIBUNG = "";
            DATUM_KAUF = DateTime.Now;
            EINHEITSWERT = 0.0;
            SUMME_BRAND = 0.0;
            SUMME_WERT = 0.0;
            GROESSE_GRUND = 0.0;
            MIETER = "";
            MIETER_ADRESSE_DRAVENO = "";
            VERWALTER = "";
            VERWALTER_ADRESSE_DRAVENO = "";
            KUECHEN_BAUART = "";
            KUECHEN_AUSSTATTUNG = "";
            HEIZUNGSTYP = "";
            NUTZFLAECHE = 0.0;
            LETZTE_MIETANPASSUNG = DateTime.Now;
            NEBENKOSTEN = 0.0;
            KAUTION = 0.0;
            BALKON_ANZAHL = 0.0;
            BALKON_FLAECHE = 0.0;
            BAD_ANZAHL = 0.0;
            BAD_FLAECHE = 0.0;
            BAD_AUSSTATTUNG = "";
            KUECHEN_ANZAHL = 0.0;
            KUECHEN_FLAECHE = 0.0;
            KELLER_ANZAHL = 0.0;
            KELLER_FLAECHE = 0.0;
            SPEICHER_ANZAHL = 0.0;
            SPEICHER_FLAECHE = 0.0;
            KENNUNG = 0;
            SUMME_ANSCHAFFUNGEN = 0.0;
            SUMME_AUSGABEN = 0.0;
            SUMME_EINNAHMEN = 0.0;
            // Waehrung gets the standard currency instead of "". That way a reset record still
            // resolves to a currency factor when amounts are later read for it.
            Waehrung = Konstanten.Waehrung_Standard();
            EnergieEndenergieverbrauch = "";
            EnergieEnergieklasse = "";
            EnergieErneuerbareEnergienArt = "";
            EnergieErneuerbareEnergienVerwendung = "";
            EnergiePrimaerenergieverbrauch = "";
            EnergieRegistriernummer = "";
            EnergieWesentlicheEnergietraeger = "";
            EnergieStandDatum = DateTime.Now;
        }

        /// <summary>
        /// Updates the row whose NR equals this instance's Nr with every property. Pruefen trims text
        /// lengths first, so the stored text may be shorter than the property was.
        /// </summary>
        public bool Change(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string LStr_SQL = "Update IMMOBILIEN Set NAME = @NAME, ";
            LStr_SQL += "IMMOBILIE = @IMMOBILIE, ";
            LStr_SQL += "INFO = @INFO, ";
            LStr_SQL += "KAUFSUMME = @KAUFSUMME, ";
            LStr_SQL += "Waehrung = @Waehrung, ";
            LStr_SQL += "PROVISION = @PROVISION, ";
            LStr_SQL += "GESAMTE_KAUFSUMME = @GESAMTE_KAUFSUMME, ";
            LStr_SQL += "BAUTRAEGER = @BAUTRAEGER, ";
            LStr_SQL += "BAUTRAEGER_ADRESSE_DRAVENO = @BAUTRAEGER_ADRESSE_DRAVENO, ";
            LStr_SQL += "MAKLER = @MAKLER, ";
            LStr_SQL += "MAKLER_ADRESSE_DRAVENO = @MAKLER_ADRESSE_DRAVENO, ";
            LStr_SQL += "GROESSE = @GROESSE, ";
            LStr_SQL += "ADRESSE_OBJEKT = @ADRESSE_OBJEKT, ";
            LStr_SQL += "ADRESSE_OBJEKT_DRAVENO = @ADRESSE_OBJEKT_DRAVENO, ";
            LStr_SQL += "BAUZEITRAUM = @BAUZEITRAUM, ";
            LStr_SQL += "DATUM_FERTIGSTELLUNG = @DATUM_FERTIGSTELLUNG, ";
            LStr_SQL += "DATUM_ERSTBEZUG = @DATUM_ERSTBEZUG, ";
            LStr_SQL += "ART_IMMOBILIE = @ART_IMMOBILIE, ";
            LStr_SQL += "LETZTE_MIETEINNAME = @LETZTE_MIETEINNAME, ";
            LStr_SQL += "ZIMMER_ANZAHL = @ZIMMER_ANZAHL, ";
            LStr_SQL += "BILD = @BILD, ";
            LStr_SQL += "MEHRERE_MIETPARTEIEN = @MEHRERE_MIETPARTEIEN, ";
            LStr_SQL += "BESCHREIBUNG = @BESCHREIBUNG, ";
            LStr_SQL += "DATUM_KAUF = @DATUM_KAUF, ";
            LStr_SQL += "EINHEITSWERT = @EINHEITSWERT, ";
            LStr_SQL += "SUMME_BRAND = @SUMME_BRAND, ";
            LStr_SQL += "SUMME_WERT = @SUMME_WERT, ";
            LStr_SQL += "GROESSE_GRUND = @GROESSE_GRUND, ";
            LStr_SQL += "MIETER = @MIETER, ";
            LStr_SQL += "MIETER_ADRESSE_DRAVENO = @MIETER_ADRESSE_DRAVENO, ";
            LStr_SQL += "VERWALTER = @VERWALTER, ";
            LStr_SQL += "VERWALTER_ADRESSE_DRAVENO = @VERWALTER_ADRESSE_DRAVENO, ";
            LStr_SQL += "KUECHEN_BAUART = @KUECHEN_BAUART, ";
            LStr_SQL += "KUECHEN_AUSSTATTUNG = @KUECHEN_AUSSTATTUNG, ";
            LStr_SQL += "HEIZUNGSTYP = @HEIZUNGSTYP, ";
            LStr_SQL += "NUTZFLAECHE = @NUTZFLAECHE, ";
            LStr_SQL += "LETZTE_MIETANPASSUNG = @LETZTE_MIETANPASSUNG, ";
            LStr_SQL += "NEBENKOSTEN = @NEBENKOSTEN, ";
            LStr_SQL += "KAUTION = @KAUTION, ";
            LStr_SQL += "BALKON_ANZAHL = @BALKON_ANZAHL, ";
            LStr_SQL += "BALKON_FLAECHE = @BALKON_FLAECHE, ";
            LStr_SQL += "BAD_ANZAHL = @BAD_ANZAHL, ";
            LStr_SQL += "BAD_FLAECHE = @BAD_FLAECHE, ";
            LStr_SQL += "BAD_AUSSTATTUNG = @BAD_AUSSTATTUNG, ";
            LStr_SQL += "KUECHEN_ANZAHL = @KUECHEN_ANZAHL, ";
            LStr_SQL += "KUECHEN_FLAECHE = @KUECHEN_FLAECHE, ";
            LStr_SQL += "KELLER_ANZAHL = @KELLER_ANZAHL, ";
            LStr_SQL += "KELLER_FLAECHE = @KELLER_FLAECHE, ";
            LStr_SQL += "SPEICHER_ANZAHL = @SPEICHER_ANZAHL, ";
            LStr_SQL += "SPEICHER_FLAECHE = @SPEICHER_FLAECHE, ";
            LStr_SQL += "KENNUNG = @KENNUNG, ";
            LStr_SQL += "SUMME_ANSCHAFFUNGEN = @SUMME_ANSCHAFFUNGEN, ";
            // This fragment ends with a comma and no space. The next fragment starts directly with
            // a column name, which SQL still parses correctly.
            LStr_SQL += "SUMME_AUSGABEN = @SUMME_AUSGABEN,";
            LStr_SQL += "SUMME_EINNAHMEN = @SUMME_EINNAHMEN, ";
            LStr_SQL += "EnergieEndenergieverbrauch = @EnergieEndenergieverbrauch, ";
            LStr_SQL += "EnergieEnergieklasse = @EnergieEnergieklasse, ";
            LStr_SQL += "EnergieErneuerbareEnergienArt = @EnergieErneuerbareEnergienArt, ";
            LStr_SQL += "EnergieErneuerbareEnergienVerwendung = @EnergieErneuerbareEnergienVerwendung, ";
            LStr_SQL += "EnergiePrimaerenergieverbrauch = @EnergiePrimaerenergieverbrauch, ";
            LStr_SQL += "EnergieRegistriernummer = @EnergieRegistriernummer, ";
            LStr_SQL += "EnergieWesentlicheEnergietraeger = @EnergieWesentlicheEnergietraeger, ";
            // The last SET entry has no trailing comma, so the WHERE clause follows it directly. A
            // new column added after this one needs a comma added here.
            LStr_SQL += "EnergieStandDatum = @EnergieStandDatum ";
            // If Nr matches no row, the statement updates nothing and Change still returns true.
            // ExecuteNonQuery's row count is not checked.
            LStr_SQL += "WHERE NR = @NR";

            // Lengths are trimmed before the parameters are built, so the values bound to the
            // command are the already-shortened ones. Pruefen changes this object's properties in
            // place, not a copy.
            Pruefen(LSQLServer);
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            return Change(LStr_SQL, con, LMandant, LSQLServer);
        }

        /// <summary>
        /// Shortens each text property to its column limit through Help.LaengePruefung, writing the
        /// result back into the property. Limits are 40 for names and DRAVENO keys, 3 for Waehrung,
        /// 120 for descriptive text and 255 for the energy fields. INFO, BILD and BESCHREIBUNG use
        /// a limit that depends on the server. Each limit must match the column size in IMMOBILIEN,
        /// or the insert or update can fail on longer input.
        /// </summary>
        private void Pruefen(SQLDatenbank LSQLServer)
        {
            NAME = Help.LaengePruefung(NAME, 40);
            IMMOBILIE = Help.LaengePruefung(IMMOBILIE, 40);
            // The limit for the message-type fields comes from Konstante.MaxLaenge_Nachrichtenfeld
            // for the given server, because it depends on the server in use rather than being a
            // fixed number.
            INFO = Help.LaengePruefung(INFO, Konstante.MaxLaenge_Nachrichtenfeld(LSQLServer));
            // Waehrung is held to 3 characters. A longer currency code would be stored shortened,
            // and WaehrungsFaktor would later be looked up with that shortened code.
            Waehrung = Help.LaengePruefung(Waehrung, 3);
            BAUTRAEGER = Help.LaengePruefung(BAUTRAEGER, 120);
            BAUTRAEGER_ADRESSE_DRAVENO = Help.LaengePruefung(BAUTRAEGER_ADRESSE_DRAVENO, 40);
            MAKLER = Help.LaengePruefung(MAKLER, 120);
            MAKLER_ADRESSE_DRAVENO = Help.LaengePruefung(MAKLER_ADRESSE_DRAVENO, 40);
            ADRESSE_OBJEKT = Help.LaengePruefung(ADRESSE_OBJEKT, 120);
            ADRESSE_OBJEKT_DRAVENO = Help.LaengePruefung(ADRESSE_OBJEKT_DRAVENO, 40);
            BAUZEITRAUM = Help.LaengePruefung(BAUZEITRAUM, 120);
            ART_IMMOBILIE = Help.LaengePruefung(ART_IMMOBILIE, 120);
            BILD = Help.LaengePruefung(BILD, Konstante.MaxLaenge_Nachrichtenfeld(LSQLServer));
            BESCHREIBUNG = Help.LaengePruefung(BESCHREIBUNG, Konstante.MaxLaenge_Nachrichtenfeld(LSQLServer));
            MIETER = Help.LaengePruefung(MIETER, 120);
            MIETER_ADRESSE_DRAVENO = Help.LaengePruefung(MIETER_ADRESSE_DRAVENO, 40);
            VERWALTER = Help.LaengePruefung(VERWALTER, 120);
            VERWALTER_ADRESSE_DRAVENO = Help.LaengePruefung(VERWALTER_ADRESSE_DRAVENO, 40);
            KUECHEN_BAUART = Help.LaengePruefung(KUECHEN_BAUART, 120);
            KUECHEN_AUSSTATTUNG = Help.LaengePruefung(KUECHEN_AUSSTATTUNG, 120);
            HEIZUNGSTYP = Help.LaengePruefung(HEIZUNGSTYP, 120);
            BAD_AUSSTATTUNG = Help.LaengePruefung(BAD_AUSSTATTUNG, 120);
            EnergieEndenergieverbrauch = Help.LaengePruefung(EnergieEndenergieverbrauch, 255);
            EnergieEnergieklasse = Help.LaengePruefung(EnergieEnergieklasse, 255);
            EnergieErneuerbareEnergienArt = Help.LaengePruefung(EnergieErneuerbareEnergienArt, 255);
            EnergieErneuerbareEnergienVerwendung = Help.LaengePruefung(EnergieErneuerbareEnergienVerwendung, 255);
            EnergiePrimaerenergieverbrauch = Help.LaengePruefung(EnergiePrimaerenergieverbrauch, 255);
            EnergieRegistriernummer = Help.LaengePruefung(EnergieRegistriernummer, 255);
            EnergieWesentlicheEnergietraeger = Help.LaengePruefung(EnergieWesentlicheEnergietraeger, 255);
        }

        private bool Change(string LStr_SQL, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool bResult = false;
            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.CommandText = LStr_SQL;
            cmd.Connection = con;
            bool lOpen = false;
            try
            {
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@NAME", DbType.String, LSQLServer, NAME));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@IMMOBILIE", DbType.String, LSQLServer, IMMOBILIE));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@INFO", DbType.String, LSQLServer, INFO));
                // Money fields are multiplied by the currency factor before writing, which
                // reverses the division made in Auslesen. KAUTION is written as held. With a
                // factor of 2, a stored 200000 is read as 100000 and written back as 200000.
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@KAUFSUMME", DbType.Double, LSQLServer, KAUFSUMME * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Waehrung", DbType.String, LSQLServer, Waehrung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@PROVISION", DbType.Double, LSQLServer, PROVISION * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@GESAMTE_KAUFSUMME", DbType.Double, LSQLServer, GESAMTE_KAUFSUMME * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@BAUTRAEGER", DbType.String, LSQLServer, BAUTRAEGER));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@BAUTRAEGER_ADRESSE_DRAVENO", DbType.String, LSQLServer, BAUTRAEGER_ADRESSE_DRAVENO));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@MAKLER", DbType.String, LSQLServer, MAKLER));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@MAKLER_ADRESSE_DRAVENO", DbType.String, LSQLServer, MAKLER_ADRESSE_DRAVENO));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@GROESSE", DbType.Double, LSQLServer, GROESSE));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@ADRESSE_OBJEKT", DbType.String, LSQLServer, ADRESSE_OBJEKT));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@ADRESSE_OBJEKT_DRAVENO", DbType.String, LSQLServer, ADRESSE_OBJEKT_DRAVENO));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@BAUZEITRAUM", DbType.String, LSQLServer, BAUZEITRAUM));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@DATUM_FERTIGSTELLUNG", DbType.DateTime, LSQLServer, DATUM_FERTIGSTELLUNG));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@DATUM_ERSTBEZUG", DbType.DateTime, LSQLServer, DATUM_ERSTBEZUG));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@ART_IMMOBILIE", DbType.String, LSQLServer, ART_IMMOBILIE));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@LETZTE_MIETEINNAME", DbType.Double, LSQLServer, LETZTE_MIETEINNAME * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@ZIMMER_ANZAHL", DbType.Double, LSQLServer, ZIMMER_ANZAHL));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@BILD", DbType.String, LSQLServer, BILD));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@MEHRERE_MIETPARTEIEN", DbType.Int32, LSQLServer, MEHRERE_MIETPARTEIEN));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@BESCHREIBUNG", DbType.String, LSQLServer, BESCHREIBUNG));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@DATUM_KAUF", DbType.DateTime, LSQLServer, DATUM_KAUF));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@EINHEITSWERT", DbType.Double, LSQLServer, EINHEITSWERT * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@SUMME_BRAND", DbType.Double, LSQLServer, SUMME_BRAND * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@SUMME_WERT", DbType.Double, LSQLServer, SUMME_WERT * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@GROESSE_GRUND", DbType.Double, LSQLServer, GROESSE_GRUND));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@MIETER", DbType.String, LSQLServer, MIETER));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@MIETER_ADRESSE_DRAVENO", DbType.String, LSQLServer, MIETER_ADRESSE_DRAVENO));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@VERWALTER", DbType.String, LSQLServer, VERWALTER));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@VERWALTER_ADRESSE_DRAVENO", DbType.String, LSQLServer, VERWALTER_ADRESSE_DRAVENO));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@KUECHEN_BAUART", DbType.String, LSQLServer, KUECHEN_BAUART));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@KUECHEN_AUSSTATTUNG", DbType.String, LSQLServer, KUECHEN_AUSSTATTUNG));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@HEIZUNGSTYP", DbType.String, LSQLServer, HEIZUNGSTYP));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@NUTZFLAECHE", DbType.Double, LSQLServer, NUTZFLAECHE));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@LETZTE_MIETANPASSUNG", DbType.DateTime, LSQLServer, LETZTE_MIETANPASSUNG));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@NEBENKOSTEN", DbType.Double, LSQLServer, NEBENKOSTEN * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@KAUTION", DbType.Double, LSQLServer, KAUTION));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@BALKON_ANZAHL", DbType.Double, LSQLServer, BALKON_ANZAHL));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@BALKON_FLAECHE", DbType.Double, LSQLServer, BALKON_FLAECHE));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@BAD_ANZAHL", DbType.Double, LSQLServer, BAD_ANZAHL));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@BAD_FLAECHE", DbType.Double, LSQLServer, BAD_FLAECHE));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@BAD_AUSSTATTUNG", DbType.String, LSQLServer, BAD_AUSSTATTUNG));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@KUECHEN_ANZAHL", DbType.Double, LSQLServer, KUECHEN_ANZAHL));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@KUECHEN_FLAECHE", DbType.Double, LSQLServer, KUECHEN_FLAECHE));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@KELLER_ANZAHL", DbType.Double, LSQLServer, KELLER_ANZAHL));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@KELLER_FLAECHE", DbType.Double, LSQLServer, KELLER_FLAECHE));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@SPEICHER_ANZAHL", DbType.Double, LSQLServer, SPEICHER_ANZAHL));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@SPEICHER_FLAECHE", DbType.Double, LSQLServer, SPEICHER_FLAECHE));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@KENNUNG", DbType.Int32, LSQLServer, KENNUNG));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@SUMME_ANSCHAFFUNGEN", DbType.Double, LSQLServer, SUMME_ANSCHAFFUNGEN * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@SUMME_AUSGABEN", DbType.Double, LSQLServer, SUMME_AUSGABEN * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@SUMME_EINNAHMEN", DbType.Double, LSQLServer, SUMME_EINNAHMEN * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@EnergieEndenergieverbrauch", DbType.String, LSQLServer, EnergieEndenergieverbrauch));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@EnergieEnergieklasse", DbType.String, LSQLServer, EnergieEnergieklasse));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@EnergieErneuerbareEnergienArt", DbType.String, LSQLServer, EnergieErneuerbareEnergienArt));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@EnergieErneuerbareEnergienVerwendung", DbType.String, LSQLServer, EnergieErneuerbareEnergienVerwendung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@EnergiePrimaerenergieverbrauch", DbType.String, LSQLServer, EnergiePrimaerenergieverbrauch));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@EnergieRegistriernummer", DbType.String, LSQLServer, EnergieRegistriernummer));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@EnergieWesentlicheEnergietraeger", DbType.String, LSQLServer, EnergieWesentlicheEnergietraeger));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@EnergieStandDatum", DbType.DateTime, LSQLServer, EnergieStandDatum));
                // @NR is added after all SET values because it appears last in the statement,
                // after WHERE. Moving it earlier would break binding on a provider that binds by
                // position.
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@NR", DbType.Int32, LSQLServer, Nr));
                // The timeout is applied after the parameters are added and before the connection
                // is opened. The finally block closes only a connection that this call opened.
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                lOpen = FIMANDatenbank.conOpen(con);
                // The number of affected rows is ignored, so an update that matches no row still
                // counts as success.
                cmd.ExecuteNonQuery();
                bResult = true;
            }
            catch (Exception e)
            {
                bResult = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANImmobilien_Change", e);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(lOpen, con);
            }
            return bResult;
        }

        /// <summary>
        /// Inserts a new row from this instance's properties after Pruefen has trimmed them. NR is
        /// not part of the column list, so its value comes from the database. This instance's Nr is
        /// not updated after the insert.
        /// </summary>
        public bool Add(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string LStr_SQL = "INSERT INTO IMMOBILIEN (";
            LStr_SQL += "NAME,";
            LStr_SQL += "IMMOBILIE,";
            LStr_SQL += "INFO,";
            LStr_SQL += "KAUFSUMME,";
            LStr_SQL += "Waehrung,";
            LStr_SQL += "PROVISION,";
            LStr_SQL += "GESAMTE_KAUFSUMME,";
            LStr_SQL += "BAUTRAEGER,";
            LStr_SQL += "BAUTRAEGER_ADRESSE_DRAVENO,";
            LStr_SQL += "MAKLER,";
            LStr_SQL += "MAKLER_ADRESSE_DRAVENO,";
            LStr_SQL += "GROESSE,";
            LStr_SQL += "ADRESSE_OBJEKT,";
            LStr_SQL += "ADRESSE_OBJEKT_DRAVENO,";
            LStr_SQL += "BAUZEITRAUM,";
            LStr_SQL += "DATUM_FERTIGSTELLUNG,";
            LStr_SQL += "DATUM_ERSTBEZUG,";
            LStr_SQL += "ART_IMMOBILIE,";
            LStr_SQL += "LETZTE_MIETEINNAME,";
            LStr_SQL += "ZIMMER_ANZAHL,";
            LStr_SQL += "BILD,";
            LStr_SQL += "MEHRERE_MIETPARTEIEN,";
            LStr_SQL += "BESCHREIBUNG,";
            LStr_SQL += "DATUM_KAUF,";
            LStr_SQL += "EINHEITSWERT,";
            LStr_SQL += "SUMME_BRAND,";
            LStr_SQL += "SUMME_WERT,";
            LStr_SQL += "GROESSE_GRUND,";
            LStr_SQL += "MIETER,";
            LStr_SQL += "MIETER_ADRESSE_DRAVENO,";
            LStr_SQL += "VERWALTER,";
            LStr_SQL += "VERWALTER_ADRESSE_DRAVENO,";
            LStr_SQL += "KUECHEN_BAUART,";
            LStr_SQL += "KUECHEN_AUSSTATTUNG,";
            LStr_SQL += "HEIZUNGSTYP,";
            LStr_SQL += "NUTZFLAECHE,";
            LStr_SQL += "LETZTE_MIETANPASSUNG,";
            LStr_SQL += "NEBENKOSTEN,";
            LStr_SQL += "KAUTION,";
            LStr_SQL += "BALKON_ANZAHL,";
            LStr_SQL += "BALKON_FLAECHE,";
            LStr_SQL += "BAD_ANZAHL,";
            LStr_SQL += "BAD_FLAECHE,";
            LStr_SQL += "BAD_AUSSTATTUNG,";
            LStr_SQL += "KUECHEN_ANZAHL,";
            LStr_SQL += "KUECHEN_FLAECHE,";
            LStr_SQL += "KELLER_ANZAHL,";
            LStr_SQL += "KELLER_FLAECHE,";
            LStr_SQL += "SPEICHER_ANZAHL,";
            LStr_SQL += "SPEICHER_FLAECHE,";
            LStr_SQL += "KENNUNG,";
            LStr_SQL += "SUMME_ANSCHAFFUNGEN,";
            LStr_SQL += "SUMME_AUSGABEN,";
            LStr_SQL += "SUMME_EINNAHMEN,";
            LStr_SQL += "EnergieEndenergieverbrauch,";
            LStr_SQL += "EnergieEnergieklasse,";
            LStr_SQL += "EnergieErneuerbareEnergienArt,";
            LStr_SQL += "EnergieErneuerbareEnergienVerwendung,";
            LStr_SQL += "EnergiePrimaerenergieverbrauch,";
            LStr_SQL += "EnergieRegistriernummer,";
            LStr_SQL += "EnergieWesentlicheEnergietraeger,";
            // The closing parenthesis is followed directly by "Values" with no space. SQL accepts
            // this because ")" separates the two tokens.
            LStr_SQL += "EnergieStandDatum)";
            // The placeholders must list the same columns, in the same order, as the column list
            // above. For every column added there, a placeholder is needed here and a parameter in
            // the private Add.
            LStr_SQL += "Values (@NAME,";
            LStr_SQL += "@IMMOBILIE,";
            LStr_SQL += "@INFO,";
            LStr_SQL += "@KAUFSUMME,";
            LStr_SQL += "@Waehrung,";
            LStr_SQL += "@PROVISION,";
            LStr_SQL += "@GESAMTE_KAUFSUMME,";
            LStr_SQL += "@BAUTRAEGER,";
            LStr_SQL += "@BAUTRAEGER_ADRESSE_DRAVENO,";
            LStr_SQL += "@MAKLER,";
            LStr_SQL += "@MAKLER_ADRESSE_DRAVENO,";
            LStr_SQL += "@GROESSE,";
            LStr_SQL += "@ADRESSE_OBJEKT,";
            LStr_SQL += "@ADRESSE_OBJEKT_DRAVENO,";
            LStr_SQL += "@BAUZEITRAUM,";
            LStr_SQL += "@DATUM_FERTIGSTELLUNG,";
            LStr_SQL += "@DATUM_ERSTBEZUG,";
            LStr_SQL += "@ART_IMMOBILIE,";
            LStr_SQL += "@LETZTE_MIETEINNAME,";
            LStr_SQL += "@ZIMMER_ANZAHL,";
            LStr_SQL += "@BILD,";
            LStr_SQL += "@MEHRERE_MIETPARTEIEN,";
            LStr_SQL += "@BESCHREIBUNG,";
            LStr_SQL += "@DATUM_KAUF,";
            LStr_SQL += "@EINHEITSWERT,";
            LStr_SQL += "@SUMME_BRAND,";
            LStr_SQL += "@SUMME_WERT,";
            LStr_SQL += "@GROESSE_GRUND,";
            LStr_SQL += "@MIETER,";
            LStr_SQL += "@MIETER_ADRESSE_DRAVENO,";
            LStr_SQL += "@VERWALTER,";
            LStr_SQL += "@VERWALTER_ADRESSE_DRAVENO,";
            LStr_SQL += "@KUECHEN_BAUART,";
            LStr_SQL += "@KUECHEN_AUSSTATTUNG,";
            LStr_SQL += "@HEIZUNGSTYP,";
            LStr_SQL += "@NUTZFLAECHE,";
            LStr_SQL += "@LETZTE_MIETANPASSUNG,";
            LStr_SQL += "@NEBENKOSTEN,";
            LStr_SQL += "@KAUTION,";
            LStr_SQL += "@BALKON_ANZAHL,";
            LStr_SQL += "@BALKON_FLAECHE,";
            LStr_SQL += "@BAD_ANZAHL,";
            LStr_SQL += "@BAD_FLAECHE,";
            LStr_SQL += "@BAD_AUSSTATTUNG,";
            LStr_SQL += "@KUECHEN_ANZAHL,";
            LStr_SQL += "@KUECHEN_FLAECHE,";
            LStr_SQL += "@KELLER_ANZAHL,";
            LStr_SQL += "@KELLER_FLAECHE,";
            LStr_SQL += "@SPEICHER_ANZAHL,";
            LStr_SQL += "@SPEICHER_FLAECHE,";
            LStr_SQL += "@KENNUNG,";
            LStr_SQL += "@SUMME_ANSCHAFFUNGEN,";
            LStr_SQL += "@SUMME_AUSGABEN,";
            LStr_SQL += "@SUMME_EINNAHMEN,";
            LStr_SQL += "@EnergieEndenergieverbrauch,";
            LStr_SQL += "@EnergieEnergieklasse,";
            LStr_SQL += "@EnergieErneuerbareEnergienArt,";
            LStr_SQL += "@EnergieErneuerbareEnergienVerwendung,";
            LStr_SQL += "@EnergiePrimaerenergieverbrauch,";
            LStr_SQL += "@EnergieRegistriernummer,";
            LStr_SQL += "@EnergieWesentlicheEnergietraeger,";
            LStr_SQL += "@EnergieStandDatum)";
            Pruefen(LSQLServer);
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            return Add(LStr_SQL, con, LMandant, LSQLServer);
        }

        private bool Add(string LStr_SQL, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool bResult = false;
            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.CommandText = LStr_SQL;
            cmd.Connection = con;
            bool lOpen = false;
            try
            {
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@NAME", DbType.String, LSQLServer, NAME));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@IMMOBILIE", DbType.String, LSQLServer, IMMOBILIE));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@INFO", DbType.String, LSQLServer, INFO));
                // As in Change, amounts are multiplied by the currency factor, which the read
                // path divides out again. KAUTION is written as held.
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@KAUFSUMME", DbType.Double, LSQLServer, KAUFSUMME * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Waehrung", DbType.String, LSQLServer, Waehrung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@PROVISION", DbType.Double, LSQLServer, PROVISION * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@GESAMTE_KAUFSUMME", DbType.Double, LSQLServer, GESAMTE_KAUFSUMME * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@BAUTRAEGER", DbType.String, LSQLServer, BAUTRAEGER));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@BAUTRAEGER_ADRESSE_DRAVENO", DbType.String, LSQLServer, BAUTRAEGER_ADRESSE_DRAVENO));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@MAKLER", DbType.String, LSQLServer, MAKLER));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@MAKLER_ADRESSE_DRAVENO", DbType.String, LSQLServer, MAKLER_ADRESSE_DRAVENO));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@GROESSE", DbType.Double, LSQLServer, GROESSE));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@ADRESSE_OBJEKT", DbType.String, LSQLServer, ADRESSE_OBJEKT));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@ADRESSE_OBJEKT_DRAVENO", DbType.String, LSQLServer, ADRESSE_OBJEKT_DRAVENO));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@BAUZEITRAUM", DbType.String, LSQLServer, BAUZEITRAUM));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@DATUM_FERTIGSTELLUNG", DbType.DateTime, LSQLServer, DATUM_FERTIGSTELLUNG));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@DATUM_ERSTBEZUG", DbType.DateTime, LSQLServer, DATUM_ERSTBEZUG));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@ART_IMMOBILIE", DbType.String, LSQLServer, ART_IMMOBILIE));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@LETZTE_MIETEINNAME", DbType.Double, LSQLServer, LETZTE_MIETEINNAME * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@ZIMMER_ANZAHL", DbType.Double, LSQLServer, ZIMMER_ANZAHL));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@BILD", DbType.String, LSQLServer, BILD));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@MEHRERE_MIETPARTEIEN", DbType.Int32, LSQLServer, MEHRERE_MIETPARTEIEN));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@BESCHREIBUNG", DbType.String, LSQLServer, BESCHREIBUNG));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@DATUM_KAUF", DbType.DateTime, LSQLServer, DATUM_KAUF));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@EINHEITSWERT", DbType.Double, LSQLServer, EINHEITSWERT * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@SUMME_BRAND", DbType.Double, LSQLServer, SUMME_BRAND * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@SUMME_WERT", DbType.Double, LSQLServer, SUMME_WERT * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@GROESSE_GRUND", DbType.Double, LSQLServer, GROESSE_GRUND));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@MIETER", DbType.String, LSQLServer, MIETER));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@MIETER_ADRESSE_DRAVENO", DbType.String, LSQLServer, MIETER_ADRESSE_DRAVENO));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@VERWALTER", DbType.String, LSQLServer, VERWALTER));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@VERWALTER_ADRESSE_DRAVENO", DbType.String, LSQLServer, VERWALTER_ADRESSE_DRAVENO));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@KUECHEN_BAUART", DbType.String, LSQLServer, KUECHEN_BAUART));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@KUECHEN_AUSSTATTUNG", DbType.String, LSQLServer, KUECHEN_AUSSTATTUNG));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@HEIZUNGSTYP", DbType.String, LSQLServer, HEIZUNGSTYP));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@NUTZFLAECHE", DbType.Double, LSQLServer, NUTZFLAECHE));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@LETZTE_MIETANPASSUNG", DbType.DateTime, LSQLServer, LETZTE_MIETANPASSUNG));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@NEBENKOSTEN", DbType.Double, LSQLServer, NEBENKOSTEN * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@KAUTION", DbType.Double, LSQLServer, KAUTION));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@BALKON_ANZAHL", DbType.Double, LSQLServer, BALKON_ANZAHL));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@BALKON_FLAECHE", DbType.Double, LSQLServer, BALKON_FLAECHE));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@BAD_ANZAHL", DbType.Double, LSQLServer, BAD_ANZAHL));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@BAD_FLAECHE", DbType.Double, LSQLServer, BAD_FLAECHE));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@BAD_AUSSTATTUNG", DbType.String, LSQLServer, BAD_AUSSTATTUNG));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@KUECHEN_ANZAHL", DbType.Double, LSQLServer, KUECHEN_ANZAHL));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@KUECHEN_FLAECHE", DbType.Double, LSQLServer, KUECHEN_FLAECHE));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@KELLER_ANZAHL", DbType.Double, LSQLServer, KELLER_ANZAHL));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@KELLER_FLAECHE", DbType.Double, LSQLServer, KELLER_FLAECHE));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@SPEICHER_ANZAHL", DbType.Double, LSQLServer, SPEICHER_ANZAHL));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@SPEICHER_FLAECHE", DbType.Double, LSQLServer, SPEICHER_FLAECHE));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@KENNUNG", DbType.Int32, LSQLServer, KENNUNG));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@SUMME_ANSCHAFFUNGEN", DbType.Double, LSQLServer, SUMME_ANSCHAFFUNGEN * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@SUMME_AUSGABEN", DbType.Double, LSQLServer, SUMME_AUSGABEN * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@SUMME_EINNAHMEN", DbType.Double, LSQLServer, SUMME_EINNAHMEN * Helper.WaehrungsFaktor(Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@EnergieEndenergieverbrauch", DbType.String, LSQLServer, EnergieEndenergieverbrauch));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@EnergieEnergieklasse", DbType.String, LSQLServer, EnergieEnergieklasse));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@EnergieErneuerbareEnergienArt", DbType.String, LSQLServer, EnergieErneuerbareEnergienArt));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@EnergieErneuerbareEnergienVerwendung", DbType.String, LSQLServer, EnergieErneuerbareEnergienVerwendung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@EnergiePrimaerenergieverbrauch", DbType.String, LSQLServer, EnergiePrimaerenergieverbrauch));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@EnergieRegistriernummer", DbType.String, LSQLServer, EnergieRegistriernummer));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@EnergieWesentlicheEnergietraeger", DbType.String, LSQLServer, EnergieWesentlicheEnergietraeger));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@EnergieStandDatum", DbType.DateTime, LSQLServer, EnergieStandDatum));

                FIMANDatenbank.GetTimeout(cmd, LMandant);
                lOpen = FIMANDatenbank.conOpen(con);
                // The insert is not made inside a transaction, and no generated key is read back.
                cmd.ExecuteNonQuery();
                bResult = true;
            }
            catch (Exception e)
            {
                bResult = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANImmobilien_Add", e);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(lOpen, con);
            }
            return bResult;
        }

        /// <summary>
        /// Fills a DataSet with the query result under the given table name and binds that table's
        /// DefaultView to the list box. DisplayMember names the column shown. LStr_SQL runs as it
        /// is given, with no parameters.
        /// </summary>
        public static void CreateDataTable(string LStr_SQL, ListBox lbView, string LStr_Tabelle, string LStr_DisplayMember, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            DataSet ds = new DataSet();
            CreateDataTable(LStr_SQL, LStr_Tabelle, lbView, LSQLServer, LMandant, ds);
            // ds.Tables[LStr_Tabelle] is the table Fill just created under this name. The same
            // table name must be passed to both calls, or the lookup returns null.
            DataView dataView = ds.Tables[LStr_Tabelle].DefaultView;
            lbView.DataSource = dataView;
            lbView.DisplayMember = LStr_DisplayMember;
        }

        /// <summary>
        /// The Control argument is not used inside this method. The DataAdapter fills ds under
        /// LStr_Tabelle and opens and closes the connection itself as needed. Errors are logged and
        /// rethrown, and ds is then left empty.
        /// </summary>
        private static void CreateDataTable(string LStr_SQL, string LStr_Tabelle, Control cboGesellschaft, SQLDatenbank LSQLServer, FIMANMandant LMandant, DataSet ds)

        {
            try
            {
                DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
                FIMANDatenbank.DataAdapter(LSQLServer, LStr_SQL, con).Fill(ds, LStr_Tabelle);
            }
            catch (Exception e)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANImmobilien_CreateDataTable", e);
                throw;
            }
        }
        /// <summary>
        /// Returns every property whose name contains the search term anywhere, sorted by name. The
        /// term is wrapped as %term%, so an empty term matches every row that has a name.
        /// Characters such as % and _ in the term act as LIKE wildcards.
        /// </summary>
        public static List<FIMANImmobilien> ReadListe(string LStr_Suchbegriff, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string LStrSQL = "Select * from [IMMOBILIEN] where name like @Suchbegriff order by Name";
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            List<DbParameter> ParameterListe = new List<DbParameter>();
            // The wildcards are added to the parameter value rather than the SQL text, so the term
            // is always passed as a value. "Haus" becomes "%Haus%".
            ParameterListe.Add(FIMANDatenbank.Parameter("@Suchbegriff", DbType.String, LSQLServer, "%" + LStr_Suchbegriff + "%"));
            return ReadListe(LStrSQL, con, ParameterListe, LSQLServer, LMandant);
        }

        /// <summary>
        /// Builds one new object per row and adds it to the list only when Auslesen returns true.
        /// Because Auslesen rethrows on error, the first bad row ends the whole call with an
        /// exception instead of being skipped.
        /// </summary>
        private static List<FIMANImmobilien> ReadListe(string LStrSQL, DbConnection con, List<DbParameter> ParameterListe, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            List<FIMANImmobilien> FimanList = new List<FIMANImmobilien>();
            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.Connection = con;
            bool lOpen = false;
            try
            {
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                cmd.CommandText = LStrSQL;
                foreach (DbParameter item in ParameterListe)
                {
                    cmd.Parameters.Add(FIMANDatenbank.Parameter(item.ParameterName, item.DbType, LSQLServer, item.Value));
                }
                lOpen = FIMANDatenbank.conOpen(con);

                DbDataReader myDataReader = cmd.ExecuteReader();
                while (myDataReader.Read())
                {
                    // Each row gets its own instance. Reusing one object would make every list
                    // entry the same reference and leave only the last row's values.
                    FIMANImmobilien ImmoMeH = new FIMANImmobilien();
                    if (ImmoMeH.Auslesen(myDataReader))
                    {
                        FimanList.Add(ImmoMeH);
                    }
                }
            }
            catch (Exception e)
            {
                // The log tag reads FIMANFuhrpark_Readliste, so log searches for this method need
                // that tag, not FIMANImmobilien.
                FIMANLogging.WriteErrorLog("ERROR", "FIMANFuhrpark_Readliste", e);
                throw;
            }
            finally
            {
                // The connection is closed here only if this call opened it. The reader is not
                // closed explicitly, so on a connection that stays open it remains active until
                // the connection or the reader is disposed.
                FIMANDatenbank.conClose(lOpen, con);
            }
            return FimanList;
        }

    }
}
