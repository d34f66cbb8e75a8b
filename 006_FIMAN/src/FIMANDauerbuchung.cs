using System;
using System.Collections.Generic;
using System.Data;
using System.Data.Common;
using System.Data.SqlClient;

namespace FIMAN
{
    /// <summary>
    /// One recurring booking; the columns SOLL and HABEN hold the creation accounts.
    /// </summary>
    public class FIMANDauerbuchung
    {


        public int NR { get; set; }
        public string NAME { get; set; }
        public DateTime DATUM { get; set; }
        public string BELEG { get; set; }
        public string Konto_Soll_Erstellung { get; set; }
        public string Konto_Haben_Erstellung { get; set; }
        public string Konto_Soll_Ausgleich { get; set; }
        public string Konto_Haben_Ausgleich { get; set; }
        public Double BETRAG { get; set; }
        public string TEXT1 { get; set; }
        public string TEXT2 { get; set; }
        public string TEXT3 { get; set; }
        public DateTime TERMIN { get; set; }
        public int FRIST { get; set; }
        public int Kostenart { get; set; }
        public int Ausgabeart { get; set; }
        public int Objekt { get; set; }
        public bool NurBuchungsjahr { get; set; }
        public string Waehrung { get; set; }
        public int Adresse_Schluessel { get; set; }

        public bool Steuerrelevanz { get; set; }
        public string SteuerrelevanzKategorie { get; set; }



        public bool Change(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string CmdTxt = "";
            bool Erg = false;

            // Pruefen runs before the command is built so the shortened texts, not the raw ones,
            // are written.
            Pruefen(LSQLServer);

            // Records with NR of zero or less are not updated at all and the method returns false
            // without touching the database; such records must go through Add.
            if (NR > 0)
            {
                CmdTxt = "";
                CmdTxt += " Update [Dauerbuchung] set ";
                CmdTxt += "NAME                   = @NAME,";
                CmdTxt += "DATUM                  = @DATUM ,";
                CmdTxt += "BELEG                  = @BELEG ,";
                CmdTxt += "SOLL                   = @Konto_Soll_Erstellung ,";
                CmdTxt += "HABEN                  = @Konto_Haben_Erstellung ,";
                CmdTxt += "Konto_Soll_Ausgleich   = @Konto_Soll_Ausgleich ,";
                CmdTxt += "Konto_Haben_Ausgleich  = @Konto_Haben_Ausgleich ,";
                CmdTxt += "BETRAG                 = @BETRAG ,";
                CmdTxt += "Waehrung               = @Waehrung ,";
                CmdTxt += "Adresse_Schluessel     = @Adresse_Schluessel ,";
                CmdTxt += "TEXT1                  = @TEXT1 ,";
                CmdTxt += "TEXT2                  = @TEXT2 ,";
                CmdTxt += "TEXT3                  = @TEXT3 ,";
                CmdTxt += "TERMIN                 = @TERMIN ,";
                CmdTxt += "Kostenart              = @Kostenart ,";
                CmdTxt += "Ausgabeart             = @Ausgabeart ,";
                CmdTxt += "Objekt                 = @Objekt ,";
                CmdTxt += "NurBuchungsjahr        = @NurBuchungsjahr ,";
                CmdTxt += "FRIST                  = @FRIST ,";
                CmdTxt += "Steuerrelevanz         = @Steuerrelevanz ,";
                CmdTxt += "SteuerrelevanzKategorie= @SteuerrelevanzKategorie ";

                CmdTxt += "WHERE NR               = @NR ";

                using (DbConnection con = FIMANDatenbank.GetConnection(LSQLServer))
                {
                    DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
                    cmd.CommandText = CmdTxt;
                    cmd.Connection = con;

                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@NAME", DbType.String, LSQLServer, NAME));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@DATUM", DbType.DateTime, LSQLServer, DATUM));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@BELEG", DbType.String, LSQLServer, BELEG));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Konto_Soll_Erstellung", DbType.String, LSQLServer, Konto_Soll_Erstellung));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Konto_Haben_Erstellung", DbType.String, LSQLServer, Konto_Haben_Erstellung));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Konto_Soll_Ausgleich", DbType.String, LSQLServer, Konto_Soll_Ausgleich));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Konto_Haben_Ausgleich", DbType.String, LSQLServer, Konto_Haben_Ausgleich));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@BETRAG", DbType.Double, LSQLServer, BETRAG));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Waehrung", DbType.String, LSQLServer, Waehrung));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Adresse_Schluessel", DbType.Int32, LSQLServer, Adresse_Schluessel));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@TEXT1", DbType.String, LSQLServer, TEXT1));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@TEXT2", DbType.String, LSQLServer, TEXT2));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@TEXT3", DbType.String, LSQLServer, TEXT3));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@TERMIN", DbType.DateTime, LSQLServer, TERMIN));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Kostenart", DbType.Int32, LSQLServer, Kostenart));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Ausgabeart", DbType.Int32, LSQLServer, Ausgabeart));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Objekt", DbType.Int32, LSQLServer, Objekt));
                    // NurBuchungsjahr is sent as Int32 while Steuerrelevanz is sent as Boolean;
                    // Auslesen reads both back as integers.
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@NurBuchungsjahr", DbType.Int32, LSQLServer, NurBuchungsjahr));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@FRIST", DbType.Int32, LSQLServer, FRIST));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@Steuerrelevanz", DbType.Boolean, LSQLServer, Steuerrelevanz));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@SteuerrelevanzKategorie", DbType.String, LSQLServer, SteuerrelevanzKategorie));
                    cmd.Parameters.Add(FIMANDatenbank.Parameter("@NR", DbType.Int32, LSQLServer, NR));

                    bool myDBConnect = false;
                    try
                    {
                        FIMANDatenbank.GetTimeout(cmd, LMandant);

                        myDBConnect = FIMANDatenbank.conOpen(con);
                        cmd.ExecuteNonQuery();
                        Erg = true;
                    }
                    catch (Exception ex)
                    {
                        Erg = false;
                        FIMANLogging.WriteErrorLog("ERROR", "FIMANDauerbuchung_Change", ex);
                        throw;
                    }
                    finally
                    {
                        FIMANDatenbank.conClose(myDBConnect, con);
                    }
                }
            }
            return Erg;
        }

        public bool Add(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {

            string CmdTxt = "";
            bool Erg = false;

            // Pruefen cuts the texts to the column lengths first, so the insert does not fail on
            // overlong values.
            Pruefen(LSQLServer);


            CmdTxt = "";
            // NR is not in the column list, so the database assigns it; this instance keeps its
            // old NR after Add and must be read again to learn the new one.
            CmdTxt += " INSERT INTO [Dauerbuchung] (";
            CmdTxt += "NAME,";
            CmdTxt += "DATUM,";
            CmdTxt += "BELEG,";
            CmdTxt += "SOLL,";
            CmdTxt += "HABEN,";
            CmdTxt += "Konto_Soll_Ausgleich,";
            CmdTxt += "Konto_Haben_Ausgleich,";
            CmdTxt += "BETRAG,";
            CmdTxt += "Waehrung,";
            CmdTxt += "Adresse_Schluessel,";
            CmdTxt += "TEXT1,";
            CmdTxt += "TEXT2,";
            CmdTxt += "TEXT3,";
            CmdTxt += "TERMIN,";
            CmdTxt += "Kostenart,";
            CmdTxt += "Ausgabeart,";
            CmdTxt += "Objekt,";
            CmdTxt += "NurBuchungsjahr,";
            CmdTxt += "FRIST,";
            CmdTxt += "Steuerrelevanz,";
            CmdTxt += "SteuerrelevanzKategorie)";
            // The value list must keep the same order as the column list above; the creation
            // accounts go into SOLL and HABEN.
            CmdTxt += "Values (@NAME";
            CmdTxt += ",@DATUM";
            CmdTxt += ",@BELEG";
            CmdTxt += ",@Konto_Soll_Erstellung";
            CmdTxt += ",@Konto_Haben_Erstellung";
            CmdTxt += ",@Konto_Soll_Ausgleich";
            CmdTxt += ",@Konto_Haben_Ausgleich";
            CmdTxt += ",@BETRAG";
            CmdTxt += ",@Waehrung";
            CmdTxt += ",@Adresse_Schluessel";
            CmdTxt += ",@TEXT1";
            CmdTxt += ",@TEXT2";
            CmdTxt += ",@TEXT3";
            CmdTxt += ",@TERMIN";
            CmdTxt += ",@Kostenart";
            CmdTxt += ",@Ausgabeart";
            CmdTxt += ",@Objekt";
            CmdTxt += ",@NurBuchungsjahr";
            CmdTxt += ",@FRIST";
            CmdTxt += ",@Steuerrelevanz";
            CmdTxt += ",@SteuerrelevanzKategorie)";



            using (DbConnection con = FIMANDatenbank.GetConnection(LSQLServer))
            {
                DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
                cmd.CommandText = CmdTxt;
                cmd.Connection = con;

                cmd.Parameters.Add(FIMANDatenbank.Parameter("@NAME", DbType.String, LSQLServer, NAME));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@DATUM", DbType.DateTime, LSQLServer, DATUM));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@BELEG", DbType.String, LSQLServer, BELEG));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Konto_Soll_Erstellung", DbType.String, LSQLServer, Konto_Soll_Erstellung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Konto_Haben_Erstellung", DbType.String, LSQLServer, Konto_Haben_Erstellung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Konto_Soll_Ausgleich", DbType.String, LSQLServer, Konto_Soll_Ausgleich));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Konto_Haben_Ausgleich", DbType.String, LSQLServer, Konto_Haben_Ausgleich));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@BETRAG", DbType.Double, LSQLServer, BETRAG));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Waehrung", DbType.String, LSQLServer, Waehrung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Adresse_Schluessel", DbType.Int32, LSQLServer, Adresse_Schluessel));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@TEXT1", DbType.String, LSQLServer, TEXT1));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@TEXT2", DbType.String, LSQLServer, TEXT2));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@TEXT3", DbType.String, LSQLServer, TEXT3));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@TERMIN", DbType.DateTime, LSQLServer, TERMIN));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Kostenart", DbType.Int32, LSQLServer, Kostenart));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Ausgabeart", DbType.Int32, LSQLServer, Ausgabeart));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Objekt", DbType.Int32, LSQLServer, Objekt));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@NurBuchungsjahr", DbType.Int32, LSQLServer, NurBuchungsjahr));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@FRIST", DbType.Int32, LSQLServer, FRIST));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Steuerrelevanz", DbType.Boolean, LSQLServer, Steuerrelevanz));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@SteuerrelevanzKategorie", DbType.String, LSQLServer, SteuerrelevanzKategorie));

                bool myDBConnect = false;
                try
                {
                    //Timeout
                    FIMANDatenbank.GetTimeout(cmd, LMandant);

                    myDBConnect = FIMANDatenbank.conOpen(con);
                    cmd.ExecuteNonQuery();
                    Erg = true;
                }
                catch (Exception ex)
                {
                    Erg = false;
                    FIMANLogging.WriteErrorLog("ERROR", "FIMANDauerbuchung_Add", ex);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.conClose(myDBConnect, con);
                }
                return Erg;
            }
        }

        /// <summary>
        /// Loads the record with NR equal to SuchID into this instance; returns false when no row
        /// matches and leaves the properties as they were.
        /// </summary>
        public bool Read(int SuchID, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool Erg = false;
            string strSQL = "";


            // NR selects at most one row, so the ORDER BY has no effect here.
            strSQL = "Select * from [Dauerbuchung] WHERE NR=@nr order by NAME ASC";

            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);

            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            cmd.Connection = con;

            bool conOpened = false;

            try
            {
                //Timeout

                FIMANDatenbank.GetTimeout(cmd, LMandant);
                cmd.CommandText = strSQL;

                // The parameter is named @Nr while the SQL uses @nr; this only works if the
                // provider matches parameter names without regard to case.
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Nr", System.Data.DbType.Int32, LSQLServer, SuchID));



                //Verbindung Offen
                conOpened = FIMANDatenbank.conOpen(con);

                // The reader is not closed here; the connection is closed in the finally block.
                System.Data.Common.DbDataReader myDataReader = cmd.ExecuteReader();

                while (myDataReader.Read())
                {
                    // With several matching rows the last one read would win, and Erg reflects
                    // only that last row.
                    Erg = Auslesen(myDataReader);
                }
            }
            catch (Exception ex)
            {
                Erg = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANDauerbuchung_Read", ex);
                throw;
            }
            finally
            {
                //Verbindung Wieder Schließen
                FIMANDatenbank.conClose(conOpened, con);
            }

            return Erg;
        }



        /// <summary>
        /// Returns every recurring booking sorted by NAME; an empty table gives an empty list.
        /// </summary>
        public static List<FIMANDauerbuchung> Liste(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            List<FIMANDauerbuchung> myFIMANUeberweisungenListe = new List<FIMANDauerbuchung>();

            try
            {
                myFIMANUeberweisungenListe = Liste(FIMANDatenbank.GetConnection(LSQLServer), LMandant, LSQLServer);
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANUeberweisung:Liste", ex);
                throw;
            }


            return myFIMANUeberweisungenListe;
        }

        /// <summary>
        /// Uses the connection passed in; conClose in the finally block receives whether this
        /// method opened it.
        /// </summary>
        public static List<FIMANDauerbuchung> Liste(DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {

            List<FIMANDauerbuchung> myDauerbuchungListe = new List<FIMANDauerbuchung>();
            string strSQL = "";

            strSQL = "Select * from [Dauerbuchung] order by NAME ASC";


            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);

            cmd.Connection = con;

            bool conOpened = false;

            try
            {
                //Timeout

                FIMANDatenbank.GetTimeout(cmd, LMandant);
                cmd.CommandText = strSQL;


                //Verbindung Offen
                conOpened = FIMANDatenbank.conOpen(con);

                DbDataReader myDataReader = cmd.ExecuteReader();

                while (myDataReader.Read())
                {
                    // A fresh instance per row, since Auslesen writes into the instance it is
                    // called on.
                    FIMANDauerbuchung myFIMANDauerbuchung = new FIMANDauerbuchung();

                    // Auslesen either returns true or throws, so every row read lands in the list.
                    if (myFIMANDauerbuchung.Auslesen(myDataReader))
                    {
                        myDauerbuchungListe.Add(myFIMANDauerbuchung);
                    }

                }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANDauerbuchung_Liste", ex);
                throw;
            }
            finally
            {
                //Verbindung Wieder Schließen
                FIMANDatenbank.conClose(conOpened, con);
            }


            return myDauerbuchungListe;
        }

        /// <summary>
        /// Deletes the record with the current NR; an NR with no matching row still commits and
        /// returns true.
        /// </summary>
        public bool Delete(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool Erg = false;


            DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            cmd.Connection = con;
            cmd.Parameters.Add(FIMANDatenbank.Parameter("@NR", System.Data.DbType.Int32, LSQLServer, NR));
            DbTransaction myDBTransAction = null;

            bool conOpened = false;

            try
            {
                //Timeout

                FIMANDatenbank.GetTimeout(cmd, LMandant);
                //Verbindung Offen 
                conOpened = FIMANDatenbank.conOpen(con);

                // The transaction must begin after the connection is open and be set on the
                // command before it runs.
                myDBTransAction = con.BeginTransaction();

                cmd.Transaction = myDBTransAction;


                cmd.CommandText = "Delete from [Dauerbuchung] WHERE NR= @NR";
                cmd.ExecuteNonQuery();

                myDBTransAction.Commit();
                // The connection is closed in the finally block, after any rollback.
                Erg = true;
            }
            catch (Exception ex)
            {
                // The transaction is null when the failure came before BeginTransaction, so there
                // is nothing to roll back.
                myDBTransAction?.Rollback();

                Erg = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANDauerbuchung_Delete", ex);

                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(conOpened, con);
            }


            return Erg;

        }
        /// <summary>
        /// Fills this instance from the current row of the reader; it returns true or rethrows,
        /// never false.
        /// </summary>
        private bool Auslesen(DbDataReader myDataReader)
        {
            bool Erg = false;

            try
            {

                NR = FIMANDatenbank.IntMyDataReader(myDataReader, "NR");

                // Waehrung must be read before BETRAG, because the division below uses it to pick
                // the currency factor.
                Waehrung = FIMANDatenbank.StringMyDataReader(myDataReader, "Waehrung");

                Adresse_Schluessel = FIMANDatenbank.IntMyDataReader(myDataReader, "Adresse_Schluessel");
                NAME = FIMANDatenbank.StringMyDataReader(myDataReader, "NAME");
                DATUM = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "DATUM");
                BELEG = FIMANDatenbank.StringMyDataReader(myDataReader, "BELEG");

                // The columns SOLL and HABEN hold the creation accounts; the property names differ
                // from the column names, here and in Change and Add.
                Konto_Soll_Erstellung = FIMANDatenbank.StringMyDataReader(myDataReader, "SOLL");
                Konto_Haben_Erstellung = FIMANDatenbank.StringMyDataReader(myDataReader, "HABEN");
                Konto_Soll_Ausgleich = FIMANDatenbank.StringMyDataReader(myDataReader, "Konto_Soll_Ausgleich");
                Konto_Haben_Ausgleich = FIMANDatenbank.StringMyDataReader(myDataReader, "Konto_Haben_Ausgleich");

                // BETRAG is stored scaled by the currency factor and divided back here; Change and
                // Add write BETRAG as it stands, so the caller must scale it before a round trip
                // keeps the same amount.
                BETRAG = FIMANDatenbank.DoubleMyDataReader(myDataReader, "BETRAG") / Helper.WaehrungsFaktor(Waehrung);
                TEXT1 = FIMANDatenbank.StringMyDataReader(myDataReader, "TEXT1");
                TEXT2 = FIMANDatenbank.StringMyDataReader(myDataReader, "TEXT2");
                TEXT3 = FIMANDatenbank.StringMyDataReader(myDataReader, "TEXT3");

                TERMIN = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "TERMIN");

                Kostenart = FIMANDatenbank.IntMyDataReader(myDataReader, "Kostenart");
                Ausgabeart = FIMANDatenbank.IntMyDataReader(myDataReader, "Ausgabeart");
                Objekt = FIMANDatenbank.IntMyDataReader(myDataReader, "Objekt");
                // NurBuchungsjahr and Steuerrelevanz are read as integers and turned into bool, so
                // any nonzero value counts as true.
                NurBuchungsjahr = System.Convert.ToBoolean(FIMANDatenbank.IntMyDataReader(myDataReader, "NurBuchungsjahr"));
                FRIST = FIMANDatenbank.IntMyDataReader(myDataReader, "FRIST");
                Steuerrelevanz = System.Convert.ToBoolean(FIMANDatenbank.IntMyDataReader(myDataReader, "Steuerrelevanz"));
                SteuerrelevanzKategorie = FIMANDatenbank.StringMyDataReader(myDataReader, "SteuerrelevanzKategorie");


                Erg = true;
            }
            catch (Exception ex)
            {
                Erg = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANDauerbuchung_Auslesen", ex);
                throw;
            }

            return Erg;
        }
        /// <summary>
        /// Cuts each text to its column length and puts the currency through its own check; it
        /// changes the properties of this instance in place.
        /// </summary>
        private void Pruefen(SQLDatenbank LSQLServer)
        {
            NAME = FIMANDatenbank.LaengenPrüfung(NAME, 250);
            BELEG = FIMANDatenbank.LaengenPrüfung(BELEG, 250);

            // Account numbers are limited to 15 characters, the other texts to 250.
            Konto_Soll_Erstellung = FIMANDatenbank.LaengenPrüfung(Konto_Soll_Erstellung, 15);
            Konto_Haben_Erstellung = FIMANDatenbank.LaengenPrüfung(Konto_Haben_Erstellung, 15);
            Konto_Soll_Ausgleich = FIMANDatenbank.LaengenPrüfung(Konto_Soll_Ausgleich, 15);
            Konto_Haben_Ausgleich = FIMANDatenbank.LaengenPrüfung(Konto_Haben_Ausgleich, 15);

            TEXT1 = FIMANDatenbank.LaengenPrüfung(TEXT1, 250);
            TEXT2 = FIMANDatenbank.LaengenPrüfung(TEXT2, 250);
            TEXT3 = FIMANDatenbank.LaengenPrüfung(TEXT3, 250);
            Waehrung = Helper.LaengePruefungWaehrung(Waehrung);

            SteuerrelevanzKategorie = FIMANDatenbank.LaengenPrüfung(SteuerrelevanzKategorie, 250);


        }
    }
}
