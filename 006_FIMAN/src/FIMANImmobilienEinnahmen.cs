using System;
using System.Collections.Generic;
using System.Data.Common;
using System.Linq;
using System.Windows.Forms;





namespace FIMAN
{
    /// <summary>
    /// One rental income record of the EINNAHMEN table, with the persistence methods that read and
    /// write it.
    /// </summary>
    public class FIMANImmobilienEinnahmen
    {
        public int Nr { get; set; }

        public int Nr_Immobilie { get; set; }
        public string MIETER { get; set; }
        public string ANMERKUNGEN { get; set; }
        public double MIETFORDERUNG { get; set; }
        public double MIETEINGANG { get; set; }
        public double MIETRÜCKSTAND { get; set; }
        public DateTime DATUM_FORDERUNG { get; set; }
        public DateTime DATUM_ZAHLUNGSEINGANG { get; set; }
        public string KONTO_SOLL { get; set; }
        public string KONTO_HABEN { get; set; }
        public string Waehrung { get; set; }
        /// <summary>
        /// Written only on insert.
        /// </summary>
        public int Adresse_Schluessel { get; set; }


        /// <summary>
        /// Updates the row identified by Nr. Nr must already hold the key of an existing row, as
        /// set by Read, ListeNrImmobilie or a caller.
        /// </summary>
        public bool Change(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string LStr_SQL = "Update EINNAHMEN Set ";
            LStr_SQL += "NR_IMMOBILIE = @NR_IMMOBILIE, ";
            LStr_SQL += "MIETER = @MIETER, ";
            LStr_SQL += "ANMERKUNGEN = @ANMERKUNGEN, ";
            LStr_SQL += "MIETEINGANG = @MIETEINGANG, ";
            LStr_SQL += "Waehrung = @Waehrung, ";
            LStr_SQL += "MIETRÜCKSTAND = @MIETRÜCKSTAND, ";
            LStr_SQL += "DATUM_FORDERUNG = @DATUM_FORDERUNG, ";
            LStr_SQL += "DATUM_ZAHLUNGSEINGANG = @DATUM_ZAHLUNGSEINGANG, ";
            LStr_SQL += "KONTO_SOLL = @KONTO_SOLL, ";
            LStr_SQL += "KONTO_HABEN = @KONTO_HABEN WHERE NR = @NR";

            // Pruefen trims text fields to their column widths before any parameter is built, so
            // the values written are the shortened ones and this object keeps them after the call.
            this.Pruefen(LSQLServer);

            var con = FIMANDatenbank.GetConnection(LSQLServer);

            return Change(LStr_SQL, con, LMandant, LSQLServer);
        }
        /// <summary>
        /// Passes each text field through Help.LaengePruefung with its column limit: 40 for the
        /// tenant, 3 for the currency code, 15 for each ledger account. The notes limit depends on
        /// the database server in use.
        /// </summary>
        private void Pruefen(SQLDatenbank LSQLServer)
        {
            this.MIETER = Help.LaengePruefung(this.MIETER, 40);
            // The notes limit comes from Konstante for the given server, so it can differ between
            // database types.
            this.ANMERKUNGEN = Help.LaengePruefung(this.ANMERKUNGEN, Konstante.MaxLaenge_Nachrichtenfeld(LSQLServer));
            this.Waehrung = Help.LaengePruefung(this.Waehrung, 3);
            this.KONTO_SOLL = Help.LaengePruefung(this.KONTO_SOLL, 15);
            this.KONTO_HABEN = Help.LaengePruefung(this.KONTO_HABEN, 15);
        }

        private bool Change(string LStrSQL, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool erg = false;

            var cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.CommandText = LStrSQL;
            cmd.Connection = con;
            bool LBool_BeendenConnection = false;
            try
            {
                // Parameters are matched by name, so their order here does not have to follow the
                // SQL text.
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@NR_IMMOBILIE", System.Data.DbType.Int32, LSQLServer, this.Nr_Immobilie));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@MIETER", System.Data.DbType.String, LSQLServer, this.MIETER));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@ANMERKUNGEN", System.Data.DbType.String, LSQLServer, this.ANMERKUNGEN));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@MIETEINGANG", System.Data.DbType.Double, LSQLServer, this.MIETEINGANG * Helper.WaehrungsFaktor(this.Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Waehrung", System.Data.DbType.String, LSQLServer, this.Waehrung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@MIETRÜCKSTAND", System.Data.DbType.Double, LSQLServer, this.MIETRÜCKSTAND * Helper.WaehrungsFaktor(this.Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@DATUM_FORDERUNG", System.Data.DbType.DateTime, LSQLServer, this.DATUM_FORDERUNG));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@DATUM_ZAHLUNGSEINGANG", System.Data.DbType.DateTime, LSQLServer, this.DATUM_ZAHLUNGSEINGANG));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@KONTO_SOLL", System.Data.DbType.String, LSQLServer, this.KONTO_SOLL));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@KONTO_HABEN", System.Data.DbType.String, LSQLServer, this.KONTO_HABEN));

                // The WHERE key is added last; its name must match the @NR placeholder.
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@NR", System.Data.DbType.Int32, LSQLServer, this.Nr));

                FIMANDatenbank.GetTimeout(cmd, LMandant);

                // conOpen reports whether it opened the connection here, and conClose in finally
                // uses that flag, so a connection that was already open is not closed by this
                // call.
                LBool_BeendenConnection = FIMANDatenbank.conOpen(con);
                cmd.ExecuteNonQuery();
                erg = true;
            }
            catch (Exception e)
            {
                // Never returned, because throw follows; false is returned only if no exception
                // occurs and the flag stays unset.
                erg = false;
                // The error is logged and then rethrown, so callers see the exception instead of a
                // false result.
                FIMANLogging.WriteErrorLog("ERROR", "FIMANImmobilienEinnahmen_Change", e);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(LBool_BeendenConnection, con);
            }

            return erg;
        }


        /// <summary>
        /// Returns all income records of one property, newest claim date first. If nothing matches,
        /// the list is empty, not null.
        /// </summary>
        public static List<FIMANImmobilienEinnahmen> ReadListeNrImmobilie(int LInt_Nr_Immobilie, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            List<FIMANImmobilienEinnahmen> LGTValueListeErg = new List<FIMANImmobilienEinnahmen>();

            string LStr_SQL = "Select * from EINNAHMEN where NR_IMMOBILIE = @NR_IMMOBILIE order by DATUM_FORDERUNG DESC";

            DbConnection LDbCon = FIMANDatenbank.GetConnection(LSQLServer);
            List<DbParameter> LPList = new List<DbParameter>();
            LPList.Add(FIMANDatenbank.Parameter("@NR_IMMOBILIE", System.Data.DbType.Int32, LSQLServer, LInt_Nr_Immobilie));

            LGTValueListeErg = ReadListe(LStr_SQL, LDbCon, LPList, LSQLServer, LMandant);

            return LGTValueListeErg;
        }

        /// <summary>
        /// Shared list reader for parameterised queries. The parameters are copied into new ones
        /// for this command, so the caller's list can be reused.
        /// </summary>
        private static List<FIMANImmobilienEinnahmen> ReadListe(string LStrSQL, DbConnection con, List<DbParameter> ParameterListe, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            List<FIMANImmobilienEinnahmen> LGTValueListeErg = new List<FIMANImmobilienEinnahmen>();
            var cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.Connection = con;
            bool LBool_BeendenConnection = false;
            try
            {
                FIMANDatenbank.GetTimeout(cmd, LMandant);
                cmd.CommandText = LStrSQL;

                foreach (DbParameter LDbParameter in ParameterListe)
                {
                    // A new parameter is built because a DbParameter can belong to only one
                    // command's collection at a time.
                    cmd.Parameters.Add(FIMANDatenbank.Parameter(LDbParameter.ParameterName, LDbParameter.DbType, LSQLServer, LDbParameter.Value));
                }

                LBool_BeendenConnection = FIMANDatenbank.conOpen(con);
                DbDataReader myDataReader = cmd.ExecuteReader();

                while (myDataReader.Read())
                {
                    FIMANImmobilienEinnahmen LFIMANImmobilienEinnahmen = new FIMANImmobilienEinnahmen();
                    // Auslesen either returns true or throws, so every row read is added.
                    if (LFIMANImmobilienEinnahmen.Auslesen(myDataReader))
                    {
                        LGTValueListeErg.Add(LFIMANImmobilienEinnahmen);
                    }
                }


            }
            catch (Exception e)
            {
                // Any failure, including one while reading a row, discards the partial list and
                // rethrows.
                FIMANLogging.WriteErrorLog("ERROR", "FIMANImmobilienEinnahmen_ReadListe", e);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(LBool_BeendenConnection, con);
            }

            return LGTValueListeErg;
        }


        /// <summary>
        /// Copies one reader row into this object. The column names must match the EINNAHMEN table.
        /// </summary>
        private bool Auslesen(DbDataReader myDataReader)
        {
            bool erg = false;

            try
            {
                this.Nr = FIMANDatenbank.IntMyDataReader(myDataReader, "NR");
                this.Nr_Immobilie = FIMANDatenbank.IntMyDataReader(myDataReader, "NR_IMMOBILIE");
                // Read early because the amount conversions below depend on it.
                this.Waehrung = FIMANDatenbank.StringMyDataReader(myDataReader, "Waehrung");
                this.MIETER = FIMANDatenbank.StringMyDataReader(myDataReader, "MIETER");
                this.ANMERKUNGEN = FIMANDatenbank.StringMyDataReader(myDataReader, "ANMERKUNGEN");
                // Stored amounts are divided by the factor for this row's currency, so Waehrung
                // must be read before the three amounts. Example: a stored 5000 with a factor of
                // 100 gives 50.
                this.MIETFORDERUNG = FIMANDatenbank.DoubleMyDataReader(myDataReader, "MIETFORDERUNG") / Helper.WaehrungsFaktor(Waehrung);
                this.MIETEINGANG = FIMANDatenbank.DoubleMyDataReader(myDataReader, "MIETEINGANG") / Helper.WaehrungsFaktor(Waehrung);
                this.MIETRÜCKSTAND = FIMANDatenbank.DoubleMyDataReader(myDataReader, "MIETRÜCKSTAND") / Helper.WaehrungsFaktor(Waehrung);
                this.DATUM_FORDERUNG = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "DATUM_FORDERUNG");
                this.DATUM_ZAHLUNGSEINGANG = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "DATUM_ZAHLUNGSEINGANG");
                this.KONTO_SOLL = FIMANDatenbank.StringMyDataReader(myDataReader, "KONTO_SOLL");
                this.KONTO_HABEN = FIMANDatenbank.StringMyDataReader(myDataReader, "KONTO_HABEN");

                erg = true;
            }

            catch (Exception e)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANImmobilienEinnahmen_Auslesen", e);
                throw;
            }
            return erg;
        }




        /// <summary>
        /// Fills this object from the rows the query returns. Because each row overwrites the
        /// fields, only the last row's values remain.
        /// </summary>
        private int Read(string LStrSQL, List<DbParameter> ParameterListe, DbConnection con, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            int iCount = 0;
            var cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.Connection = con;
            bool LBool_BeendenConnection = false;
            try
            {
                cmd.CommandText = LStrSQL;

                FIMANDatenbank.GetTimeout(cmd, LMandant);
                foreach (DbParameter LDbParameter in ParameterListe)
                {
                    cmd.Parameters.Add(FIMANDatenbank.Parameter(LDbParameter.ParameterName, LDbParameter.DbType, LSQLServer, LDbParameter.Value));
                }

                LBool_BeendenConnection = FIMANDatenbank.conOpen(con);
                DbDataReader myDataReader = cmd.ExecuteReader();

                while (myDataReader.Read())
                {
                    if (Auslesen(myDataReader))
                    {
                        // With a query on NR the loop runs at most once, so the result is the NR
                        // of the row read. If no row matches, it stays 0 and this object keeps its
                        // earlier values.
                        iCount = this.Nr;
                    }
                }


            }
            catch (Exception e)
            {
                // Reset before the rethrow; the caller never receives this value because the
                // exception propagates.
                iCount = 0;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANImmobilienEinnahmen_Read", e);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(LBool_BeendenConnection, con);
            }

            return iCount;
        }



        /// <summary>
        /// Loads the record with the given NR into this object and returns that NR, or 0 if there
        /// is no such record.
        /// </summary>
        public int Read(int LInt_Nr, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string LStr_SQL = "Select * from [EINNAHMEN] where NR = @NR";

            DbConnection LDbCon = FIMANDatenbank.GetConnection(LSQLServer);
            List<DbParameter> LPList = new List<DbParameter>();
            LPList.Add(FIMANDatenbank.Parameter("@NR", System.Data.DbType.Int32, LSQLServer, LInt_Nr));

            var erg = Read(LStr_SQL, LPList, LDbCon, LSQLServer, LMandant);

            return erg;
        }





        /// <summary>
        /// Inserts a new row. Nr is not part of the insert, so the new key is not set on this
        /// object.
        /// </summary>
        public bool Add(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string LStr_SQL = "INSERT INTO [EINNAHMEN] (";
            LStr_SQL += "NR_IMMOBILIE ,";
            LStr_SQL += "MIETER ,";
            LStr_SQL += "ANMERKUNGEN ,";
            LStr_SQL += "MIETFORDERUNG ,";
            LStr_SQL += "MIETEINGANG ,";
            LStr_SQL += "MIETRÜCKSTAND ,";
            LStr_SQL += "Waehrung ,";
            LStr_SQL += "DATUM_FORDERUNG ,";
            LStr_SQL += "DATUM_ZAHLUNGSEINGANG,";
            LStr_SQL += "ADRESSE_Schluessel ,";
            LStr_SQL += "KONTO_SOLL ,";
            LStr_SQL += "KONTO_HABEN )";

            LStr_SQL += "Values (@NR_IMMOBILIE";
            LStr_SQL += ",@MIETER";
            LStr_SQL += ",@ANMERKUNGEN";
            LStr_SQL += ",@MIETFORDERUNG";
            LStr_SQL += ",@MIETEINGANG";
            LStr_SQL += ",@MIETRÜCKSTAND";
            LStr_SQL += ",@Waehrung";
            LStr_SQL += ",@DATUM_FORDERUNG";
            LStr_SQL += ",@DATUM_ZAHLUNGSEINGANG";
            LStr_SQL += ",@ADRESSE_Schluessel";
            LStr_SQL += ",@KONTO_SOLL";
            LStr_SQL += ",@KONTO_HABEN)";

            // Text fields are cut to column length first, so the insert sees the shortened values,
            // as in Change.
            this.Pruefen(LSQLServer);

            var con = FIMANDatenbank.GetConnection(LSQLServer);

            return Add(LStr_SQL, con, LMandant, LSQLServer);
        }

        private bool Add(string LStrSQL, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool erg = false;

            var cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.CommandText = LStrSQL;
            cmd.Connection = con;
            bool LBool_BeendenConnection = false;

            try
            {
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@NR_IMMOBILIE", System.Data.DbType.Int32, LSQLServer, this.Nr_Immobilie));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@MIETER", System.Data.DbType.String, LSQLServer, this.MIETER));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@ANMERKUNGEN", System.Data.DbType.String, LSQLServer, this.ANMERKUNGEN));
                // Only Add writes MIETFORDERUNG; Change does not set this column.
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@MIETFORDERUNG", System.Data.DbType.Double, LSQLServer, this.MIETFORDERUNG * Helper.WaehrungsFaktor(this.Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@MIETEINGANG", System.Data.DbType.Double, LSQLServer, this.MIETEINGANG * Helper.WaehrungsFaktor(this.Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@MIETRÜCKSTAND", System.Data.DbType.Double, LSQLServer, this.MIETRÜCKSTAND * Helper.WaehrungsFaktor(this.Waehrung)));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Waehrung", System.Data.DbType.String, LSQLServer, this.Waehrung));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@DATUM_FORDERUNG", System.Data.DbType.DateTime, LSQLServer, this.DATUM_FORDERUNG));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@DATUM_ZAHLUNGSEINGANG", System.Data.DbType.DateTime, LSQLServer, this.DATUM_ZAHLUNGSEINGANG));
                // Only Add writes the address key; Change leaves that column unchanged.
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@ADRESSE_Schluessel", System.Data.DbType.Int32, LSQLServer, this.Adresse_Schluessel));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@KONTO_SOLL", System.Data.DbType.String, LSQLServer, this.KONTO_SOLL));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@KONTO_HABEN", System.Data.DbType.String, LSQLServer, this.KONTO_HABEN));

                FIMANDatenbank.GetTimeout(cmd, LMandant);

                LBool_BeendenConnection = FIMANDatenbank.conOpen(con);
                cmd.ExecuteNonQuery();

                erg = true;
            }
            catch (Exception e)
            {
                erg = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANImmobilienEinnahmen_Add", e);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(LBool_BeendenConnection, con);
            }

            return erg;
        }
    }


}
