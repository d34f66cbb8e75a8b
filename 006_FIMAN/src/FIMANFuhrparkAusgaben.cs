using System;
using System.Collections.Generic;
using System.Data;
using System.Data.Common;
using System.Data.SqlServerCe;
using System.Data.SqlTypes;
using System.Linq;
using System.Runtime.Remoting;
using System.Windows.Forms;

using FIMAN;


namespace FIMAN
{
	public class FIMANFuhrparkAusgaben
	{
		// Properties
		public int Nr { get; set; }
		public int Nr_Fuhrpark { get; set; }
		public string Adresse { get; set; }
		public string ANMERKUNGEN { get; set; }
		public Double AUSGABE { get; set; }  //money

		public Double VERBINDLICHKEIT { get; set; }
		public Double GEZAHLTE_VERBINDLICHKEIT { get; set; }
		public Double RÜCKSTAND_VERBINDLICHKEIT { get; set; }
		public DateTime DATUM_FORDERUNG { get; set; }
		public DateTime DATUM_ZAHLUNGSAUSGANG { get; set; }

		public string KONTO_SOLL { get; set; }
		public string KONTO_HABEN { get; set; }
		public string Waehrung { get; set; }
		public int Adresse_Schluessel { get; set; }

		//Public
		public bool Change(SQLDatenbank LSQLServer, FIMANMandant LMandant)
		{
			// Every column is overwritten, so the caller must fill all properties, not only the
			// changed ones. NR selects the row and is never updated. Nr_Fuhrpark is written here
			// and Auslesen reads it back, so a read entry keeps its fleet number.
			string Str_SQL = "Update FuhrparkAUSGABEN Set ";
			Str_SQL = Str_SQL + "NR_FUHRPARK = @NR_FUHRPARK, ";
			Str_SQL = Str_SQL + "QUELLE = @QUELLE, ";
			Str_SQL = Str_SQL + "ANMERKUNGEN = @ANMERKUNGEN, ";
			Str_SQL = Str_SQL + "AUSGABE = @AUSGABE, ";
            Str_SQL = Str_SQL + "Waehrung = @Waehrung, ";
            Str_SQL = Str_SQL + "VERBINDLICHKEIT = @VERBINDLICHKEIT, ";
			Str_SQL = Str_SQL + "GEZAHLTE_VERBINDLICHKEIT = @GEZAHLTE_VERBINDLICHKEIT, ";
			Str_SQL = Str_SQL + "RÜCKSTAND_VERBINDLICHKEIT = @RÜCKSTAND_VERBINDLICHKEIT, ";
			Str_SQL = Str_SQL + "DATUM_FORDERUNG = @DATUM_FORDERUNG, ";
			Str_SQL = Str_SQL + "DATUM_ZAHLUNGSAUSGANG = @DATUM_ZAHLUNGSAUSGANG, ";
			Str_SQL = Str_SQL + "KONTO_SOLL = @KONTO_SOLL, ";
			Str_SQL = Str_SQL + "KONTO_HABEN = @KONTO_HABEN WHERE NR = @NR";
            // Lengths are trimmed before the command is built, so the trimmed values are both
            // saved and kept in the properties.
            Pruefen(LSQLServer);

            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);

            return (Change(Str_SQL, con, LMandant, LSQLServer));
		}

        private void Pruefen(SQLDatenbank LSQLServer)
        {
            // QUELLE is filled from Adresse and cut to 40 characters. The account fields are cut
            // to 15, and the remarks to a limit that depends on the database in use.
            Adresse = Help.LaengePruefung(Adresse, 40);
            ANMERKUNGEN = Help.LaengePruefung(ANMERKUNGEN, Konstante.MaxLaenge_Nachrichtenfeld(LSQLServer));
            KONTO_SOLL = Help.LaengePruefung(KONTO_SOLL, 15);
            KONTO_HABEN = Help.LaengePruefung(KONTO_HABEN, 15);
            Waehrung = Helper.LaengePruefungWaehrung(Waehrung);
        }

        //Private
        private bool Change(string LStr_SQL, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
		{
			
			bool blnIrgendwasIstFaul = false;

            DbCommand mySQLCommand = FIMANDatenbank.Command(LSQLServer);

            mySQLCommand.CommandText = LStr_SQL;
			mySQLCommand.Connection = con;

			bool blnschonOffen = false;

			try
			{
				//SQLParameter
				mySQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@NR_FUHRPARK", System.Data.DbType.Int32, LSQLServer, Nr_Fuhrpark));
				mySQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@QUELLE", System.Data.DbType.String, LSQLServer, Adresse));
				mySQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@ANMERKUNGEN", System.Data.DbType.String, LSQLServer, ANMERKUNGEN));
				mySQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@AUSGABE", System.Data.DbType.Double, LSQLServer, AUSGABE * Helper.WaehrungsFaktor(Waehrung)));
				mySQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@Waehrung", System.Data.DbType.String, LSQLServer, Waehrung));
				mySQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@VERBINDLICHKEIT", System.Data.DbType.Double, LSQLServer, VERBINDLICHKEIT * Helper.WaehrungsFaktor(Waehrung)));
				mySQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@GEZAHLTE_VERBINDLICHKEIT", System.Data.DbType.Double, LSQLServer, GEZAHLTE_VERBINDLICHKEIT * Helper.WaehrungsFaktor(Waehrung)));
				mySQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@RÜCKSTAND_VERBINDLICHKEIT", System.Data.DbType.Double, LSQLServer, RÜCKSTAND_VERBINDLICHKEIT * Helper.WaehrungsFaktor(Waehrung)));
				mySQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@DATUM_FORDERUNG", System.Data.DbType.DateTime, LSQLServer, DATUM_FORDERUNG));
				mySQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@DATUM_ZAHLUNGSAUSGANG", System.Data.DbType.DateTime, LSQLServer, DATUM_ZAHLUNGSAUSGANG));
				mySQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@KONTO_SOLL", System.Data.DbType.String, LSQLServer,KONTO_SOLL));
				mySQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@KONTO_HABEN", System.Data.DbType.String, LSQLServer, KONTO_HABEN));
				mySQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@NR", System.Data.DbType.Int32, LSQLServer, Nr));

                FIMANDatenbank.GetTimeout(mySQLCommand, LMandant);

                // conOpen reports whether the connection was already open, so conClose in finally
                // closes it only when it was opened here.
                blnschonOffen = FIMANDatenbank.conOpen(con);

                mySQLCommand.ExecuteNonQuery();
				// The result is only ever true. A failed statement throws instead of returning
				// false, and an UPDATE that matches no NR still returns true.
				blnIrgendwasIstFaul = true;

				return blnIrgendwasIstFaul;
			}
			catch (Exception)
			{
				blnIrgendwasIstFaul = false;
				throw;
			}
			finally
			{
                FIMANDatenbank.conClose(blnschonOffen, con);
            }
		}

        /// <summary>
        /// This overload and the SqlCeConnection Add overload skip Pruefen and the typed
        /// parameters. They only work if the caller has already trimmed the values.
        /// </summary>
        private bool Change(string LStr_SQL, SqlCeConnection con, FIMANMandant LMandant)
        {

            bool blnIrgendwasIstFaul = false;

            SqlCeCommand mySQLCommand = new SqlCeCommand(LStr_SQL, con);

            mySQLCommand.CommandText = LStr_SQL;
            mySQLCommand.Connection = con;

            //---SQLCE
            bool blnschonOffen = false;

            try
            {
                //SQLParameter
                mySQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@NR_FUHRPARK", Nr_Fuhrpark));
                mySQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@QUELLE", Adresse));
                mySQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@ANMERKUNGEN", ANMERKUNGEN));
                mySQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@AUSGABE", AUSGABE));
                mySQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@Waehrung", Waehrung));
                mySQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@VERBINDLICHKEIT", VERBINDLICHKEIT));
                mySQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@GEZAHLTE_VERBINDLICHKEIT", GEZAHLTE_VERBINDLICHKEIT));
                mySQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@RÜCKSTAND_VERBINDLICHKEIT", RÜCKSTAND_VERBINDLICHKEIT));
                mySQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@DATUM_FORDERUNG", DATUM_FORDERUNG));
                mySQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@DATUM_ZAHLUNGSAUSGANG", DATUM_ZAHLUNGSAUSGANG));
                mySQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@KONTO_SOLL", KONTO_SOLL));
                mySQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@KONTO_HABEN", KONTO_HABEN));
                // The parameters are added in the same order as the placeholders in the statement,
                // so a provider that matches by position still binds them correctly.
                mySQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@NR", Nr));

                FIMANDatenbank.GetTimeout(mySQLCommand, LMandant);

                blnschonOffen = FIMANDatenbank.conOpen(con);

                mySQLCommand.ExecuteNonQuery();
                blnIrgendwasIstFaul = true;

                return blnIrgendwasIstFaul;
            }
            catch (Exception)
            {
                blnIrgendwasIstFaul = false;
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(blnschonOffen, con);
            }
        }

        /// <summary>
		/// Einskommunikation mit der DB, sendet den Sql Query and den Server mittels der Parameter
		/// </summary>
		/// <returns>Gibt true or false zurück je nach dem ob der Query erfolgreich war oder net</returns>
		public bool Add(SQLDatenbank LSQLServer, FIMANMandant LMandant)
		{
			// NR is not inserted, so the database assigns it and this object's Nr stays unchanged
			// after Add.
			string Str_SQL = "INSERT INTO [FuhrparkAUSGABEN] (";
			Str_SQL = Str_SQL + "NR_FUHRPARK ,";
			Str_SQL = Str_SQL + "QUELLE ,";
			Str_SQL = Str_SQL + "ANMERKUNGEN ,";
			Str_SQL = Str_SQL + "AUSGABE ,";
            Str_SQL = Str_SQL + "Waehrung ,";
            Str_SQL = Str_SQL + "VERBINDLICHKEIT ,";
			Str_SQL = Str_SQL + "GEZAHLTE_VERBINDLICHKEIT ,";
			Str_SQL = Str_SQL + "RÜCKSTAND_VERBINDLICHKEIT ,";
			Str_SQL = Str_SQL + "DATUM_FORDERUNG ,";
			Str_SQL = Str_SQL + "DATUM_ZAHLUNGSAUSGANG ,";
			Str_SQL = Str_SQL + "KONTO_SOLL ,";
			Str_SQL = Str_SQL + "KONTO_HABEN )";
            Str_SQL = Str_SQL + "Values (@NR_FUHRPARK";
			Str_SQL = Str_SQL + ",@QUELLE";
			Str_SQL = Str_SQL + ",@ANMERKUNGEN";
			Str_SQL = Str_SQL + ",@AUSGABE";
            Str_SQL = Str_SQL + ",@Waehrung";
            Str_SQL = Str_SQL + ",@VERBINDLICHKEIT";
			Str_SQL = Str_SQL + ",@GEZAHLTE_VERBINDLICHKEIT";
			Str_SQL = Str_SQL + ",@RÜCKSTAND_VERBINDLICHKEIT";
			Str_SQL = Str_SQL + ",@DATUM_FORDERUNG";
			Str_SQL = Str_SQL + ",@DATUM_ZAHLUNGSAUSGANG";
			Str_SQL = Str_SQL + ",@KONTO_SOLL";
			Str_SQL = Str_SQL + ",@KONTO_HABEN)";

            Pruefen(LSQLServer);

            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);

            return (Add(Str_SQL, con, LMandant, LSQLServer));
		}

		private bool Add(string LStr_SQL, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
		{
			
			bool blnIrgendwasIstFaul = false;

            DbCommand mySQLCommand = FIMANDatenbank.Command(LSQLServer);

            mySQLCommand.CommandText = LStr_SQL;
			mySQLCommand.Connection = con;

			bool blnschonOffen = false;
			try
			{
                //SQLParameter
                mySQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@NR_FUHRPARK", System.Data.DbType.Int32, LSQLServer,Nr_Fuhrpark));
                mySQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@QUELLE", System.Data.DbType.String, LSQLServer, Adresse));
				mySQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@ANMERKUNGEN", System.Data.DbType.String, LSQLServer, ANMERKUNGEN));
                mySQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@AUSGABE", System.Data.DbType.Double, LSQLServer, AUSGABE * Helper.WaehrungsFaktor(Waehrung)));
                mySQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@Waehrung", System.Data.DbType.String, LSQLServer, Waehrung));
                mySQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@VERBINDLICHKEIT", System.Data.DbType.Double, LSQLServer, VERBINDLICHKEIT * Helper.WaehrungsFaktor(Waehrung)));
                mySQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@GEZAHLTE_VERBINDLICHKEIT", System.Data.DbType.Double, LSQLServer, GEZAHLTE_VERBINDLICHKEIT * Helper.WaehrungsFaktor(Waehrung)));
                mySQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@RÜCKSTAND_VERBINDLICHKEIT", System.Data.DbType.Double, LSQLServer, RÜCKSTAND_VERBINDLICHKEIT * Helper.WaehrungsFaktor(Waehrung)));
                mySQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@DATUM_FORDERUNG", System.Data.DbType.DateTime, LSQLServer, DATUM_FORDERUNG));
                mySQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@DATUM_ZAHLUNGSAUSGANG", System.Data.DbType.DateTime, LSQLServer, DATUM_ZAHLUNGSAUSGANG));
                mySQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@KONTO_SOLL", System.Data.DbType.String, LSQLServer, KONTO_SOLL));
                mySQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@KONTO_HABEN", System.Data.DbType.String, LSQLServer, KONTO_HABEN));

                FIMANDatenbank.GetTimeout(mySQLCommand, LMandant);

				blnschonOffen = FIMANDatenbank.conOpen(con);

                mySQLCommand.ExecuteNonQuery();
				blnIrgendwasIstFaul = true;

				return blnIrgendwasIstFaul;
			}
			catch (Exception ex)
			{
				blnIrgendwasIstFaul = false;
                // The error is logged and then rethrown, so callers still see the original
                // exception.
                FIMANLogging.WriteErrorLog("ERROR", "FIMANFuhrparkAusgaben:Add", ex);
                throw;
			}
			finally
			{
                FIMANDatenbank.conClose(blnschonOffen, con);
            }
		}

		private bool Add(string LStr_SQL, SqlCeConnection con, FIMANMandant LMandant)
		{

			bool blnIrgendwasIstFaul = false;

			SqlCeCommand mySQLCommand = new SqlCeCommand(LStr_SQL, con);

			//---SQLCE
			bool blnschonOffen = false;
			try
			{
				//SQLParameter
				mySQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@NR_FUHRPARK", Nr_Fuhrpark));
				mySQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@QUELLE", Adresse));
				mySQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@ANMERKUNGEN", ANMERKUNGEN));
				mySQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@AUSGABE", AUSGABE));
				mySQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@Waehrung", Waehrung));
				mySQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@VERBINDLICHKEIT", VERBINDLICHKEIT));
				mySQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@GEZAHLTE_VERBINDLICHKEIT", GEZAHLTE_VERBINDLICHKEIT));
				mySQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@RÜCKSTAND_VERBINDLICHKEIT", RÜCKSTAND_VERBINDLICHKEIT));
				mySQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@DATUM_FORDERUNG", DATUM_FORDERUNG));
				mySQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@DATUM_ZAHLUNGSAUSGANG", DATUM_ZAHLUNGSAUSGANG));
				mySQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@KONTO_SOLL", KONTO_SOLL));
				mySQLCommand.Parameters.Add(FIMANDatenbank.Parameter("@KONTO_HABEN", KONTO_HABEN));

				FIMANDatenbank.GetTimeout(mySQLCommand, LMandant);

				blnschonOffen = FIMANDatenbank.conOpen(con);

				mySQLCommand.ExecuteNonQuery();
				blnIrgendwasIstFaul = true;

				return blnIrgendwasIstFaul;
			}
			catch (Exception ex)
			{
				blnIrgendwasIstFaul = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANFuhrparkAusgaben:Add2", ex);
                throw;
			}
			finally
			{
                FIMANDatenbank.conClose(blnschonOffen, con);
            }
		}

        /// <summary>
        /// Einskommunikation mit der DB, sendet den Sql Query and den Server mittels der Parameter
        /// </summary>
        /// <returns>Gibt die Liste zurück</returns>
        public static List<FIMANFuhrparkAusgaben> ReadListeNrFuhrpark(int LInt_Nr_Fuhrpark, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            List<FIMANFuhrparkAusgaben> gewist = new List<FIMANFuhrparkAusgaben>();

            // Rows are returned newest claim date first. A vehicle with no entries gives an empty
            // list, not null.
            string Str_SQL = "Select * from [FuhrparkAUSGABEN] where NR_FUHRPARK = @NR_FUHRPARK order by DATUM_FORDERUNG DESC";

            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);

            List<DbParameter> ParameterListe = new List<DbParameter>();
            // The name here is written "@NR_Fuhrpark", while the query uses @NR_FUHRPARK. A rename
            // must keep the two matching as the provider compares them.
            ParameterListe.Add(FIMANDatenbank.Parameter("@NR_Fuhrpark", DbType.Int32, LSQLServer, LInt_Nr_Fuhrpark));

            return (ReadListe(Str_SQL, con, ParameterListe, LSQLServer, LMandant));
        }

        /// <summary>
        /// Einskommunikation mit der DB, sendet den Sql Query and den Server mittels der Parameter
        /// </summary>
        /// <returns>Gibt die Liste zurück</returns>
        private static List<FIMANFuhrparkAusgaben> ReadListe(string LStrSQL, DbConnection con, List<DbParameter> ParameterListe, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {

            List<FIMANFuhrparkAusgaben> gewist = new List<FIMANFuhrparkAusgaben>();

            DbCommand mySQLCommand = FIMANDatenbank.Command(LSQLServer);

            mySQLCommand.Connection = con;            

            bool blnschonOffen = false;
            try
            {
                FIMANDatenbank.GetTimeout(mySQLCommand, LMandant);

                mySQLCommand.CommandText = LStrSQL;

                foreach (DbParameter objParameter in ParameterListe)
                {
                    // A new parameter is built from each entry instead of adding the entry itself,
                    // so the list passed in never ends up attached to this command.
                    mySQLCommand.Parameters.Add(FIMANDatenbank.Parameter(objParameter.ParameterName, objParameter.DbType, LSQLServer, objParameter.Value));
                }

                blnschonOffen = FIMANDatenbank.conOpen(con);

                // Call Execute Reader to get query results
                DbDataReader rs = mySQLCommand.ExecuteReader();
                while (rs.Read())
                {
                    FIMANFuhrparkAusgaben neueAusgabe = new FIMANFuhrparkAusgaben();
                    // Auslesen either returns true or throws, so every row read is added. A bad
                    // row ends the whole read with the exception.
                    if (neueAusgabe.Auslesen(rs))
                    {
                        gewist.Add(neueAusgabe);
                    }
                   
                }
                return (gewist);
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANFuhrparkAusgaben:ReadListe", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(blnschonOffen, con);
            }
        }

        /// <summary>
        /// The caller must have moved the reader onto a row. A column read failure is logged and
        /// rethrown, so false is never returned.
        /// </summary>
        private bool Auslesen(DbDataReader myDataReader)
        {
            bool bReturnDaten = false;

            try
            {

                this.Nr = FIMANDatenbank.IntMyDataReader(myDataReader, "NR");
                this.Nr_Fuhrpark = FIMANDatenbank.IntMyDataReader(myDataReader, "NR_FUHRPARK");
                this.Waehrung = FIMANDatenbank.StringMyDataReader(myDataReader, "Waehrung");
                this.Adresse = FIMANDatenbank.StringMyDataReader(myDataReader, "QUELLE");
                this.ANMERKUNGEN = FIMANDatenbank.StringMyDataReader(myDataReader, "ANMERKUNGEN");

                // Stored amounts are divided by the currency factor of this row's own Waehrung, so
                // Waehrung has to be read first. With a factor of 100, a stored 2500 comes back as
                // 25. Add and Change multiply by the same factor, so a read followed by Change
                // stores the amount unchanged.
                AUSGABE = FIMANDatenbank.DoubleMyDataReader(myDataReader, "AUSGABE") / Helper.WaehrungsFaktor(Waehrung);
                VERBINDLICHKEIT = FIMANDatenbank.DoubleMyDataReader(myDataReader, "VERBINDLICHKEIT") / Helper.WaehrungsFaktor(Waehrung);
                GEZAHLTE_VERBINDLICHKEIT = FIMANDatenbank.DoubleMyDataReader(myDataReader, "GEZAHLTE_VERBINDLICHKEIT") / Helper.WaehrungsFaktor(Waehrung);
                RÜCKSTAND_VERBINDLICHKEIT = FIMANDatenbank.DoubleMyDataReader(myDataReader, "RÜCKSTAND_VERBINDLICHKEIT") / Helper.WaehrungsFaktor(Waehrung);




                this.DATUM_FORDERUNG = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "DATUM_FORDERUNG");
                this.DATUM_ZAHLUNGSAUSGANG = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "DATUM_ZAHLUNGSAUSGANG");
                this.KONTO_SOLL = FIMANDatenbank.StringMyDataReader(myDataReader, "KONTO_SOLL");
                this.KONTO_HABEN = FIMANDatenbank.StringMyDataReader(myDataReader, "KONTO_HABEN");
                bReturnDaten = true;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANFuhrparkAusgaben:Auslesen", ex);
                throw;
            }
            return bReturnDaten;

        }

        /// <summary>
        /// This returns the NR of the row read, or 0 if none was found, and fills this object from
        /// that row.
        /// </summary>
        private int Read(string LStr_SQL, List<DbParameter> ParameterListe, DbConnection con, SQLDatenbank LSQLServer, FIMANMandant LMandant)
		{
            int iRückgabeNr = 0;
            DbCommand mySQLCommand = FIMANDatenbank.Command(LSQLServer);
			mySQLCommand.Connection = con;
			bool blnschonOffen = false;
			
			try
			{
				mySQLCommand.CommandText = LStr_SQL;

                FIMANDatenbank.GetTimeout(mySQLCommand, LMandant);

                foreach (DbParameter objParameter in ParameterListe)
                {
                    mySQLCommand.Parameters.Add(FIMANDatenbank.Parameter(objParameter.ParameterName, objParameter.DbType, LSQLServer, objParameter.Value));
                }

                blnschonOffen = FIMANDatenbank.conOpen(con);

                // Call Execute Reader to get query results
                DbDataReader rs = mySQLCommand.ExecuteReader();
                while (rs.Read())
				{
					if (Auslesen(rs))
                    {
                        // Auslesen fills this instance as it goes, so with several rows the
                        // properties and the returned number belong to the last row read. With no
                        // row the result stays 0 and the properties keep their earlier values.
                        iRückgabeNr = this.Nr;
                    }					
				}

				return iRückgabeNr;
			}
			catch (Exception ex)
			{
                iRückgabeNr = 0;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANFuhrparkAusgaben:Read", ex);
                throw;
			}
			finally
			{
                FIMANDatenbank.conClose(blnschonOffen, con);
            }
		}

		/// <summary>
		/// The number of the entry to load is passed in, and the return value is 0 when no entry
		/// has that number.
		/// </summary>
		public int Read(int LInt_Nr, SQLDatenbank LSQLServer, FIMANMandant LMandant)
		{
			string Str_SQL = "Select * from FuhrparkAUSGABEN where NR = @NR";

            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);

            List<DbParameter> ParameterListe = new List<DbParameter>();
            ParameterListe.Add(FIMANDatenbank.Parameter("@NR", DbType.Int32, LSQLServer, LInt_Nr));
            return (Read(Str_SQL, ParameterListe, con, LSQLServer, LMandant));
        }
	}
}
