using Newtonsoft.Json;
using System;
using System.Collections.Generic;
using System.Data;
using System.Data.SqlServerCe;

namespace FIMAN
{
    /// <summary>
    /// One acquisition row of the FuhrparkANSCHAFFUNGEN table. Amounts are held after division by
    /// the currency factor of Waehrung, and dates and accounts are held as read.
    /// </summary>
    public class FIMANFuhrparkAnschaffungen
    {
        /// <summary>
        /// Nr is the row key from column NR. Change uses it in its WHERE clause, so it must come
        /// from an earlier read of the same row.
        /// </summary>
        public int Nr { get; set; }
        public long Nr_Fuhrpark { get; set; }
        /// <summary>
        /// Adresse is stored in and read from the column QUELLE, not a column named Adresse.
        /// Pruefen limits it to 40 characters.
        /// </summary>
        public string Adresse { get; set; }
        public string ANMERKUNGEN { get; set; }
        public double AUSGABE { get; set; }
        public double VERBINDLICHKEIT { get; set; }
        public double GEZAHLTE_VERBINDLICHKEIT { get; set; }
        public double RÜCKSTAND_VERBINDLICHKEIT { get; set; }
        public DateTime DATUM_FORDERUNG { get; set; }
        public DateTime DATUM_ZAHLUNGSAUSGANG { get; set; }
        public string KONTO_SOLL { get; set; }
        public string KONTO_HABEN { get; set; }
        public string Waehrung { get; set; }
        public int Adresse_Schluessel { get; set; }

        /// <summary>
        /// Inserts this object as a new row. NR is not in the column list, so the database assigns
        /// it, and Nr on this object is not updated.
        /// </summary>
        public bool Add(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string Str_SQL = "INSERT INTO [FuhrparkANSCHAFFUNGEN] (";
            Str_SQL += "NR_FUHRPARK ,";
            Str_SQL += "QUELLE ,";
            Str_SQL += "ANMERKUNGEN ,";
            Str_SQL += "AUSGABE ,";
            Str_SQL += "Waehrung ,";
            Str_SQL += "VERBINDLICHKEIT ,";
            Str_SQL += "GEZAHLTE_VERBINDLICHKEIT ,";
            Str_SQL += "RÜCKSTAND_VERBINDLICHKEIT ,";
            Str_SQL += "DATUM_FORDERUNG ,";
            Str_SQL += "DATUM_ZAHLUNGSAUSGANG ,";
            Str_SQL += "KONTO_SOLL ,";
            Str_SQL += "KONTO_HABEN )";

            Str_SQL += "Values (@NR_FUHRPARK";
            Str_SQL += ",@QUELLE";
            Str_SQL += ",@ANMERKUNGEN";
            Str_SQL += ",@AUSGABE";
            Str_SQL += ",@Waehrung";
            Str_SQL += ",@VERBINDLICHKEIT";
            Str_SQL += ",@GEZAHLTE_VERBINDLICHKEIT";
            Str_SQL += ",@RÜCKSTAND_VERBINDLICHKEIT";
            Str_SQL += ",@DATUM_FORDERUNG";
            Str_SQL += ",@DATUM_ZAHLUNGSAUSGANG";
            Str_SQL += ",@KONTO_SOLL";
            Str_SQL += ",@KONTO_HABEN)";
            // Pruefen overwrites the string properties of this object with their length-limited
            // values before they are bound, so the caller's object changes too.
            Pruefen(LSQLServer);
            var conn = FIMANDatenbank.GetConnection(LSQLServer);
            return Add(Str_SQL, conn, LMandant, LSQLServer);
        }
        /// <summary>
        /// Limits each string to its column width: Adresse 40, Waehrung 3 and each account 15
        /// characters. The notes limit depends on the server kind.
        /// </summary>
        private void Pruefen(SQLDatenbank LSQLServer)
        {
            Adresse = Help.LaengePruefung(Adresse, 40);
            ANMERKUNGEN = Help.LaengePruefung(ANMERKUNGEN, Konstante.MaxLaenge_Nachrichtenfeld(LSQLServer));
            Waehrung = Help.LaengePruefung(Waehrung, 3);
            KONTO_SOLL = Help.LaengePruefung(KONTO_SOLL, 15);
            KONTO_HABEN = Help.LaengePruefung(KONTO_HABEN, 15);
        }
        private bool Add(string LStr_SQL, System.Data.Common.DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool erg = false;


            var command = FIMANDatenbank.Command(LSQLServer);
            command.CommandText = LStr_SQL;
            command.Connection = con;
            // ConOpen starts false so that the finally block gets false if an exception occurs
            // before conOpen has run.
            bool ConOpen = false;
            try
            {
                // Every parameter name must match a placeholder in the INSERT text built by the
                // public Add. The order in the statement does not matter, the names do.
                command.Parameters.Add(FIMANDatenbank.Parameter("@NR_FUHRPARK", DbType.Int32, LSQLServer, Nr_Fuhrpark));
                command.Parameters.Add(FIMANDatenbank.Parameter("@QUELLE", DbType.String, LSQLServer, Adresse));
                command.Parameters.Add(FIMANDatenbank.Parameter("@ANMERKUNGEN", DbType.String, LSQLServer, ANMERKUNGEN));
                command.Parameters.Add(FIMANDatenbank.Parameter("@AUSGABE", DbType.Double, LSQLServer, AUSGABE * Helper.WaehrungsFaktor(Waehrung)));
                command.Parameters.Add(FIMANDatenbank.Parameter("@Waehrung", DbType.String, LSQLServer, Waehrung));
                command.Parameters.Add(FIMANDatenbank.Parameter("@VERBINDLICHKEIT", DbType.Double, LSQLServer, VERBINDLICHKEIT * Helper.WaehrungsFaktor(Waehrung)));
                command.Parameters.Add(FIMANDatenbank.Parameter("@GEZAHLTE_VERBINDLICHKEIT", DbType.Double, LSQLServer, GEZAHLTE_VERBINDLICHKEIT * Helper.WaehrungsFaktor(Waehrung)));
                command.Parameters.Add(FIMANDatenbank.Parameter("@RÜCKSTAND_VERBINDLICHKEIT", DbType.Double, LSQLServer, RÜCKSTAND_VERBINDLICHKEIT * Helper.WaehrungsFaktor(Waehrung)));
                command.Parameters.Add(FIMANDatenbank.Parameter("@DATUM_FORDERUNG", DbType.DateTime, LSQLServer, DATUM_FORDERUNG));
                command.Parameters.Add(FIMANDatenbank.Parameter("@DATUM_ZAHLUNGSAUSGANG", DbType.DateTime, LSQLServer, DATUM_ZAHLUNGSAUSGANG));
                command.Parameters.Add(FIMANDatenbank.Parameter("@KONTO_SOLL", DbType.String, LSQLServer, KONTO_SOLL));
                command.Parameters.Add(FIMANDatenbank.Parameter("@KONTO_HABEN", DbType.String, LSQLServer, KONTO_HABEN));
                FIMANDatenbank.GetTimeout(command, LMandant);
                ConOpen = FIMANDatenbank.conOpen(con);
                command.ExecuteNonQuery();
                erg = true;
            }
            catch (Exception)
            {
                erg = false;
                // The exception is rethrown, so a caller never gets false from this method. It
                // either gets true or the exception.
                throw;
            }
            finally
            {
                // The flag from conOpen is handed back so that conClose can tell whether this call
                // opened the connection.
                FIMANDatenbank.conClose(ConOpen, con);
            }

            return erg;
        }
        /// <summary>
        /// Compact database variant of the insert. The parameters are built without explicit types,
        /// from the values alone.
        /// </summary>
        private bool Add(string LStr_SQL, SqlCeConnection con, FIMANMandant LMandant)
        {
            bool erg = false;


            var command = new SqlCeCommand(LStr_SQL, con);

            bool ConOpen = false;
            try
            {
                command.Parameters.Add(FIMANDatenbank.Parameter("@NR_FUHRPARK", Nr_Fuhrpark));
                command.Parameters.Add(FIMANDatenbank.Parameter("@QUELLE", Adresse));
                command.Parameters.Add(FIMANDatenbank.Parameter("@ANMERKUNGEN", ANMERKUNGEN));
                command.Parameters.Add(FIMANDatenbank.Parameter("@AUSGABE", AUSGABE));
                command.Parameters.Add(FIMANDatenbank.Parameter("@Waehrung", Waehrung));
                command.Parameters.Add(FIMANDatenbank.Parameter("@VERBINDLICHKEIT", VERBINDLICHKEIT));
                command.Parameters.Add(FIMANDatenbank.Parameter("@GEZAHLTE_VERBINDLICHKEIT", GEZAHLTE_VERBINDLICHKEIT));
                command.Parameters.Add(FIMANDatenbank.Parameter("@RÜCKSTAND_VERBINDLICHKEIT", RÜCKSTAND_VERBINDLICHKEIT));
                command.Parameters.Add(FIMANDatenbank.Parameter("@DATUM_FORDERUNG", DATUM_FORDERUNG));
                command.Parameters.Add(FIMANDatenbank.Parameter("@DATUM_ZAHLUNGSAUSGANG", DATUM_ZAHLUNGSAUSGANG));
                command.Parameters.Add(FIMANDatenbank.Parameter("@KONTO_SOLL", KONTO_SOLL));
                command.Parameters.Add(FIMANDatenbank.Parameter("@KONTO_HABEN", KONTO_HABEN));
                FIMANDatenbank.GetTimeout(command, LMandant);
                ConOpen = FIMANDatenbank.conOpen(con);
                command.ExecuteNonQuery();
                erg = true;
            }
            catch (Exception)
            {
                erg = false;
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(ConOpen, con);
            }

            return erg;
        }
        private bool Change(string LStr_SQL, System.Data.Common.DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            bool erg = false;
            var command = FIMANDatenbank.Command(LSQLServer);
            command.CommandText = LStr_SQL;
            command.Connection = con;
            bool ConOpen = false;
            try
            {
                command.Parameters.Add(FIMANDatenbank.Parameter("@NR_FUHRPARK", DbType.Int32, LSQLServer, Nr_Fuhrpark));
                command.Parameters.Add(FIMANDatenbank.Parameter("@QUELLE", DbType.String, LSQLServer, Adresse));
                command.Parameters.Add(FIMANDatenbank.Parameter("@ANMERKUNGEN", DbType.String, LSQLServer, ANMERKUNGEN));
                command.Parameters.Add(FIMANDatenbank.Parameter("@AUSGABE", DbType.Double, LSQLServer, AUSGABE * Helper.WaehrungsFaktor(Waehrung)));
                command.Parameters.Add(FIMANDatenbank.Parameter("@Waehrung", DbType.String, LSQLServer, Waehrung));
                command.Parameters.Add(FIMANDatenbank.Parameter("@VERBINDLICHKEIT", DbType.Double, LSQLServer, VERBINDLICHKEIT * Helper.WaehrungsFaktor(Waehrung)));
                command.Parameters.Add(FIMANDatenbank.Parameter("@GEZAHLTE_VERBINDLICHKEIT", DbType.Double, LSQLServer, GEZAHLTE_VERBINDLICHKEIT * Helper.WaehrungsFaktor(Waehrung)));
                command.Parameters.Add(FIMANDatenbank.Parameter("@RÜCKSTAND_VERBINDLICHKEIT", DbType.Double, LSQLServer, RÜCKSTAND_VERBINDLICHKEIT * Helper.WaehrungsFaktor(Waehrung)));
                command.Parameters.Add(FIMANDatenbank.Parameter("@DATUM_FORDERUNG", DbType.DateTime, LSQLServer, DATUM_FORDERUNG));
                command.Parameters.Add(FIMANDatenbank.Parameter("@DATUM_ZAHLUNGSAUSGANG", DbType.DateTime, LSQLServer, DATUM_ZAHLUNGSAUSGANG));
                command.Parameters.Add(FIMANDatenbank.Parameter("@KONTO_SOLL", DbType.String, LSQLServer, KONTO_SOLL));
                command.Parameters.Add(FIMANDatenbank.Parameter("@KONTO_HABEN", DbType.String, LSQLServer, KONTO_HABEN));
                // @NR selects the row to overwrite. If Nr is 0 or matches no row, ExecuteNonQuery
                // changes nothing and the method still returns true.
                command.Parameters.Add(FIMANDatenbank.Parameter("@NR", DbType.Int32, LSQLServer, Nr));
                FIMANDatenbank.GetTimeout(command, LMandant);
                ConOpen = FIMANDatenbank.conOpen(con);
                command.ExecuteNonQuery();
                erg = true;
            }
            catch (Exception)
            {
                erg = false;
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(ConOpen, con);
            }
            return erg;
        }
        private bool Change(string LStr_SQL, SqlCeConnection con, FIMANMandant LMandant)
        {
            bool erg = false;
            var command = new SqlCeCommand(LStr_SQL, con);
            bool ConOpen = false;
            try
            {
                command.Parameters.Add(FIMANDatenbank.Parameter("@NR_FUHRPARK", Nr_Fuhrpark));
                command.Parameters.Add(FIMANDatenbank.Parameter("@QUELLE", Adresse));
                command.Parameters.Add(FIMANDatenbank.Parameter("@ANMERKUNGEN", ANMERKUNGEN));
                command.Parameters.Add(FIMANDatenbank.Parameter("@AUSGABE", AUSGABE));
                command.Parameters.Add(FIMANDatenbank.Parameter("@Waehrung", Waehrung));
                command.Parameters.Add(FIMANDatenbank.Parameter("@VERBINDLICHKEIT", VERBINDLICHKEIT));
                command.Parameters.Add(FIMANDatenbank.Parameter("@GEZAHLTE_VERBINDLICHKEIT", GEZAHLTE_VERBINDLICHKEIT));
                command.Parameters.Add(FIMANDatenbank.Parameter("@RÜCKSTAND_VERBINDLICHKEIT", RÜCKSTAND_VERBINDLICHKEIT));
                command.Parameters.Add(FIMANDatenbank.Parameter("@DATUM_FORDERUNG", DATUM_FORDERUNG));
                command.Parameters.Add(FIMANDatenbank.Parameter("@DATUM_ZAHLUNGSAUSGANG", DATUM_ZAHLUNGSAUSGANG));
                command.Parameters.Add(FIMANDatenbank.Parameter("@KONTO_SOLL", KONTO_SOLL));
                command.Parameters.Add(FIMANDatenbank.Parameter("@KONTO_HABEN", KONTO_HABEN));
                command.Parameters.Add(FIMANDatenbank.Parameter("@NR", Nr));
                FIMANDatenbank.GetTimeout(command, LMandant);
                ConOpen = FIMANDatenbank.conOpen(con);
                command.ExecuteNonQuery();
                erg = true;
            }
            catch (Exception)
            {
                erg = false;
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(ConOpen, con);
            }
            return erg;
        }
        /// <summary>
        /// Overwrites every column of the row whose NR equals Nr, so all properties must be filled,
        /// not just the changed ones.
        /// </summary>
        public bool Change(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string Str_SQL = "Update [FuhrparkANSCHAFFUNGEN] set ";
            Str_SQL += "NR_FUHRPARK = @NR_FUHRPARK,";
            Str_SQL += "QUELLE = @QUELLE,";
            Str_SQL += "ANMERKUNGEN = @ANMERKUNGEN,";
            Str_SQL += "AUSGABE = @AUSGABE,";
            Str_SQL += "Waehrung = @Waehrung,";
            Str_SQL += "VERBINDLICHKEIT = @VERBINDLICHKEIT,";
            Str_SQL += "GEZAHLTE_VERBINDLICHKEIT = @GEZAHLTE_VERBINDLICHKEIT,";
            Str_SQL += "RÜCKSTAND_VERBINDLICHKEIT = @RÜCKSTAND_VERBINDLICHKEIT,";
            Str_SQL += "DATUM_FORDERUNG = @DATUM_FORDERUNG,";
            Str_SQL += "DATUM_ZAHLUNGSAUSGANG = @DATUM_ZAHLUNGSAUSGANG,";
            Str_SQL += "KONTO_SOLL = @KONTO_SOLL,";
            Str_SQL += "KONTO_HABEN = @KONTO_HABEN WHERE NR = @NR";

            // Pruefen runs after the SQL text is built and before the values are bound, so the
            // stored strings are the length-limited ones.
            Pruefen(LSQLServer);
            var conn = FIMANDatenbank.GetConnection(LSQLServer);
            return Change(Str_SQL, conn, LMandant, LSQLServer);
        }
        /// <summary>
        /// Returns all acquisitions of one vehicle, newest claim date first. If there are no rows,
        /// the list is empty.
        /// </summary>
        public static List<FIMANFuhrparkAnschaffungen> readListeNrFuhrpark(int LInt_Nr_Fuhrpark, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            List<FIMANFuhrparkAnschaffungen> liste = new List<FIMANFuhrparkAnschaffungen>();
            string Str_SQL = "Select * from FuhrparkANSCHAFFUNGEN where NR_Fuhrpark = @NR_Fuhrpark order by DATUM_FORDERUNG DESC";
            var conn = FIMANDatenbank.GetConnection(LSQLServer);
            List<System.Data.Common.DbParameter> Parameter = new List<System.Data.Common.DbParameter>();
            Parameter.Add(FIMANDatenbank.Parameter("@NR_Fuhrpark", System.Data.DbType.Int32, LSQLServer, LInt_Nr_Fuhrpark));
            return readListe(Str_SQL, conn, Parameter, LMandant, LSQLServer);

        }

        /// <summary>
        /// Loads the row with key LInt_Nr into this object and returns its Nr, or 0 if no row
        /// matches. When no row is found, the properties keep their earlier values.
        /// </summary>
        public int read(int LInt_Nr, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string Str_SQL = "Select * from [FuhrparkANSCHAFFUNGEN] where NR = @NR order by DATUM_FORDERUNG DESC";
            var conn = FIMANDatenbank.GetConnection(LSQLServer);
            List<System.Data.Common.DbParameter> Parameter = new List<System.Data.Common.DbParameter>();
            Parameter.Add(FIMANDatenbank.Parameter("@NR", System.Data.DbType.Int32, LSQLServer, LInt_Nr));
            return read(Str_SQL, Parameter, conn, LMandant, LSQLServer);
        }
        /// <summary>
        /// With several rows, each one overwrites the properties of this object, so the last row
        /// read wins.
        /// </summary>
        private int read(string LStr_SQL, List<System.Data.Common.DbParameter> ParameterListe, System.Data.Common.DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            int nummer = 0;
            var command = FIMANDatenbank.Command(LSQLServer);
            command.Connection = con;
            bool ConOpen = false;
            try
            {
                command.CommandText = LStr_SQL;
                FIMANDatenbank.GetTimeout(command, LMandant);

                // A new parameter is built for this command from each entry's name, type and
                // value, rather than adding the caller's objects.
                foreach (var x in ParameterListe)
                {
                    command.Parameters.Add(FIMANDatenbank.Parameter(x.ParameterName, x.DbType, LSQLServer, x.Value));
                }
                ConOpen = FIMANDatenbank.conOpen(con);
                System.Data.Common.DbDataReader myDataReader;

                myDataReader = command.ExecuteReader();
                while (myDataReader.Read())
                {
                    if (Auslesen(myDataReader))
                    {
                        // nummer takes Nr only after a successful Auslesen, so it stays 0 when the
                        // reader returns no rows.
                        nummer = Nr;
                    }

                }
            }
            catch (Exception)
            {
                nummer = 0;
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(ConOpen, con);
            }
            return nummer;


        }
        /// <summary>
        /// SqlClient variant of the single-row read. It takes types from SqlDbType instead of
        /// DbType.
        /// </summary>
        private int read(string LStr_SQL, List<System.Data.SqlClient.SqlParameter> ParameterListe, System.Data.SqlClient.SqlConnection con, FIMANMandant LMandant)
        {
            int nummer = 0;
            var command = new System.Data.SqlClient.SqlCommand();
            command.Connection = con;
            bool ConOpen = false;
            try
            {
                command.CommandText = LStr_SQL;
                FIMANDatenbank.GetTimeout(command, LMandant);

                foreach (var x in ParameterListe)
                {
                    command.Parameters.Add(FIMANDatenbank.Parameter(x.ParameterName, x.SqlDbType, x.Value));
                }
                ConOpen = FIMANDatenbank.conOpen(con);
                System.Data.SqlClient.SqlDataReader myDataReader;

                myDataReader = command.ExecuteReader();
                while (myDataReader.Read())
                {
                    if (auslesen(myDataReader))
                    {
                        nummer = Nr;
                    }

                }
            }
            catch (Exception)
            {
                nummer = 0;
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(ConOpen, con);
            }
            return nummer;


        }
        /// <summary>
        /// Compact database variant of the single-row read. Its parameters are rebuilt from name
        /// and value only.
        /// </summary>
        private int read(string LStr_SQL, List<System.Data.SqlServerCe.SqlCeParameter> ParameterListe, System.Data.SqlServerCe.SqlCeConnection con, FIMANMandant LMandant)
        {
            int nummer = 0;
            var command = new System.Data.SqlServerCe.SqlCeCommand();
            command.Connection = con;
            bool ConOpen = false;
            try
            {
                command.CommandText = LStr_SQL;
                FIMANDatenbank.GetTimeout(command, LMandant);

                foreach (var x in ParameterListe)
                {
                    command.Parameters.Add(FIMANDatenbank.Parameter(x.ParameterName, x.Value));
                }
                ConOpen = FIMANDatenbank.conOpen(con);
                System.Data.SqlServerCe.SqlCeDataReader myDataReader;

                myDataReader = command.ExecuteReader();
                while (myDataReader.Read())
                {
                    if (auslesen(myDataReader))
                    {
                        nummer = Nr;
                    }

                }
            }
            catch (Exception)
            {
                nummer = 0;
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(ConOpen, con);
            }
            return nummer;


        }
        /// <summary>
        /// Builds one new object per row, so rows do not share state. The order of the list is the
        /// order of the SQL.
        /// </summary>
        static private List<FIMANFuhrparkAnschaffungen> readListe(String LStrSQL, System.Data.Common.DbConnection con, List<System.Data.Common.DbParameter> ParameterListe, FIMANMandant LMandant, SQLDatenbank LSQLServer)
        {
            List<FIMANFuhrparkAnschaffungen> liste = new List<FIMANFuhrparkAnschaffungen>();
            var command = FIMANDatenbank.Command(LSQLServer);
            command.Connection = con;
            bool ConOpen = false;
            try
            {
                // The timeout is set from the client before the command runs. Here that happens
                // before CommandText is assigned, which matches the order in the other overloads.
                FIMANDatenbank.GetTimeout(command, LMandant);
                command.CommandText = LStrSQL;
                foreach (var x in ParameterListe)
                {
                    command.Parameters.Add(FIMANDatenbank.Parameter(x.ParameterName, x.DbType, LSQLServer, x.Value));
                }
                ConOpen = FIMANDatenbank.conOpen(con);
                System.Data.Common.DbDataReader myDataReader;
                myDataReader = command.ExecuteReader();

                while (myDataReader.Read())
                {
                    FIMANFuhrparkAnschaffungen x = new FIMANFuhrparkAnschaffungen();
                    if (x.Auslesen(myDataReader))
                    {
                        liste.Add(x);
                    }

                }
            }
            catch (Exception)
            {
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(ConOpen, con);
            }
            return liste;
        }
        /// <summary>
        /// SqlClient variant of the list read.
        /// </summary>
        static private List<FIMANFuhrparkAnschaffungen> readListe(String LStrSQL, System.Data.SqlClient.SqlConnection con, List<System.Data.SqlClient.SqlParameter> ParameterListe, FIMANMandant LMandant)
        {
            List<FIMANFuhrparkAnschaffungen> liste = new List<FIMANFuhrparkAnschaffungen>();
            var command = new System.Data.SqlClient.SqlCommand();
            command.Connection = con;
            bool ConOpen = false;
            try
            {
                FIMANDatenbank.GetTimeout(command, LMandant);
                command.CommandText = LStrSQL;
                foreach (var x in ParameterListe)
                {
                    command.Parameters.Add(FIMANDatenbank.Parameter(x.ParameterName, x.SqlDbType, x.Value));
                }
                ConOpen = FIMANDatenbank.conOpen(con);
                System.Data.SqlClient.SqlDataReader myDataReader;
                myDataReader = command.ExecuteReader();

                while (myDataReader.Read())
                {
                    FIMANFuhrparkAnschaffungen x = new FIMANFuhrparkAnschaffungen();
                    if (x.auslesen(myDataReader))
                    {
                        liste.Add(x);
                    }

                }
            }
            catch (Exception)
            {
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(ConOpen, con);
            }
            return liste;
        }
        /// <summary>
        /// Compact database variant of the list read.
        /// </summary>
        static private List<FIMANFuhrparkAnschaffungen> readListe(String LStrSQL, System.Data.SqlServerCe.SqlCeConnection con, List<System.Data.SqlServerCe.SqlCeParameter> ParameterListe, FIMANMandant LMandant)
        {
            List<FIMANFuhrparkAnschaffungen> liste = new List<FIMANFuhrparkAnschaffungen>();
            var command = new System.Data.SqlServerCe.SqlCeCommand();
            command.Connection = con;
            bool ConOpen = false;
            try
            {
                FIMANDatenbank.GetTimeout(command, LMandant);
                command.CommandText = LStrSQL;
                foreach (var x in ParameterListe)
                {
                    command.Parameters.Add(FIMANDatenbank.Parameter(x.ParameterName, x.Value));
                }
                ConOpen = FIMANDatenbank.conOpen(con);
                System.Data.SqlServerCe.SqlCeDataReader myDataReader;
                myDataReader = command.ExecuteReader();

                while (myDataReader.Read())
                {
                    FIMANFuhrparkAnschaffungen x = new FIMANFuhrparkAnschaffungen();
                    if (x.Auslesen(myDataReader))
                    {
                        liste.Add(x);
                    }

                }
            }
            catch (Exception)
            {
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(ConOpen, con);
            }
            return liste;
        }
        /// <summary>
        /// Fills this object from the current reader row. It returns true or throws, so callers
        /// that check the result never see false from it.
        /// </summary>
        private bool Auslesen(System.Data.Common.DbDataReader myDataReader)
        {
            bool erg;
            try
            {
                Nr = FIMANDatenbank.IntMyDataReader(myDataReader, "NR");
                Nr_Fuhrpark = FIMANDatenbank.IntMyDataReader(myDataReader, "NR_FUHRPARK");
                Waehrung = FIMANDatenbank.StringMyDataReader(myDataReader, "Waehrung");
                // The QUELLE column is held in the Adresse property.
                Adresse = FIMANDatenbank.StringMyDataReader(myDataReader, "QUELLE");
                ANMERKUNGEN = FIMANDatenbank.StringMyDataReader(myDataReader, "ANMERKUNGEN");
                // Waehrung must be read before the amounts below, because each amount is divided
                // by the factor of this row's currency. A stored 1250 with a factor of 100 is held
                // here as 12.5.
                AUSGABE = FIMANDatenbank.DoubleMyDataReader(myDataReader, "AUSGABE") / Helper.WaehrungsFaktor(Waehrung);
                VERBINDLICHKEIT = FIMANDatenbank.DoubleMyDataReader(myDataReader, "VERBINDLICHKEIT") / Helper.WaehrungsFaktor(Waehrung);
                GEZAHLTE_VERBINDLICHKEIT = FIMANDatenbank.DoubleMyDataReader(myDataReader, "GEZAHLTE_VERBINDLICHKEIT") / Helper.WaehrungsFaktor(Waehrung);
                RÜCKSTAND_VERBINDLICHKEIT = FIMANDatenbank.DoubleMyDataReader(myDataReader, "RÜCKSTAND_VERBINDLICHKEIT") / Helper.WaehrungsFaktor(Waehrung);
                DATUM_FORDERUNG = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "DATUM_FORDERUNG");
                DATUM_ZAHLUNGSAUSGANG = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "DATUM_ZAHLUNGSAUSGANG");
                KONTO_SOLL = FIMANDatenbank.StringMyDataReader(myDataReader, "KONTO_SOLL");
                KONTO_HABEN = FIMANDatenbank.StringMyDataReader(myDataReader, "KONTO_HABEN");

                erg = true;


            }
            catch (Exception)
            {
                throw;
            }

            return erg;
        }
        private bool auslesen(System.Data.SqlClient.SqlDataReader myDataReader)
        {
            bool erg;
            try
            {
                Nr = FIMANDatenbank.IntMyDataReader(myDataReader, "NR");
                Waehrung = FIMANDatenbank.StringMyDataReader(myDataReader, "Waehrung");
                Adresse = FIMANDatenbank.StringMyDataReader(myDataReader, "QUELLE");
                ANMERKUNGEN = FIMANDatenbank.StringMyDataReader(myDataReader, "ANMERKUNGEN");
                // Waehrung is read first so the amounts below can be divided by its currency
                // factor.
                AUSGABE = FIMANDatenbank.DoubleMyDataReader(myDataReader, "AUSGABE") / Helper.WaehrungsFaktor(Waehrung);
                VERBINDLICHKEIT = FIMANDatenbank.DoubleMyDataReader(myDataReader, "VERBINDLICHKEIT") / Helper.WaehrungsFaktor(Waehrung);
                GEZAHLTE_VERBINDLICHKEIT = FIMANDatenbank.DoubleMyDataReader(myDataReader, "GEZAHLTE_VERBINDLICHKEIT") / Helper.WaehrungsFaktor(Waehrung);
                RÜCKSTAND_VERBINDLICHKEIT = FIMANDatenbank.DoubleMyDataReader(myDataReader, "RÜCKSTAND_VERBINDLICHKEIT") / Helper.WaehrungsFaktor(Waehrung);
                DATUM_FORDERUNG = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "DATUM_FORDERUNG");
                DATUM_ZAHLUNGSAUSGANG = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "DATUM_ZAHLUNGSAUSGANG");
                KONTO_SOLL = FIMANDatenbank.StringMyDataReader(myDataReader, "KONTO_SOLL");
                KONTO_HABEN = FIMANDatenbank.StringMyDataReader(myDataReader, "KONTO_HABEN");

                erg = true;


            }
            catch (Exception)
            {
                throw;
            }

            return erg;
        }
        private bool auslesen(System.Data.SqlServerCe.SqlCeDataReader myDataReader)
        {
            bool erg;
            try
            {
                Nr = FIMANDatenbank.IntMyDataReader(myDataReader, "NR");
                Waehrung = FIMANDatenbank.StringMyDataReader(myDataReader, "Waehrung");
                Adresse = FIMANDatenbank.StringMyDataReader(myDataReader, "QUELLE");
                ANMERKUNGEN = FIMANDatenbank.StringMyDataReader(myDataReader, "ANMERKUNGEN");
                // Waehrung is read first so the amounts below can be divided by its currency
                // factor.
                AUSGABE = FIMANDatenbank.DoubleMyDataReader(myDataReader, "AUSGABE") / Helper.WaehrungsFaktor(Waehrung);
                VERBINDLICHKEIT = FIMANDatenbank.DoubleMyDataReader(myDataReader, "VERBINDLICHKEIT") / Helper.WaehrungsFaktor(Waehrung);
                GEZAHLTE_VERBINDLICHKEIT = FIMANDatenbank.DoubleMyDataReader(myDataReader, "GEZAHLTE_VERBINDLICHKEIT") / Helper.WaehrungsFaktor(Waehrung);
                RÜCKSTAND_VERBINDLICHKEIT = FIMANDatenbank.DoubleMyDataReader(myDataReader, "RÜCKSTAND_VERBINDLICHKEIT") / Helper.WaehrungsFaktor(Waehrung);
                DATUM_FORDERUNG = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "DATUM_FORDERUNG");
                DATUM_ZAHLUNGSAUSGANG = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "DATUM_ZAHLUNGSAUSGANG");
                KONTO_SOLL = FIMANDatenbank.StringMyDataReader(myDataReader, "KONTO_SOLL");
                KONTO_HABEN = FIMANDatenbank.StringMyDataReader(myDataReader, "KONTO_HABEN");

                erg = true;


            }
            catch (Exception)
            {
                throw;
            }

            return erg;
        }
    }
}
