using System;
using System.Collections.Generic;
using System.Data.Common;

namespace FIMAN
{
	public class FIMANAktienKategorien 
	{
		public int Nr { get; set; }
		public int NrWeb { set; get; }
        public string Name { get; set; }
		public SQLDatenbank SQLServer { get; set; }

        #region Private Methoden
        /// <summary>
        /// Private Methode um Daten anzulegen
        /// </summary>
        private bool Add(DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
		{
			bool blnErg = false;

			// Nr is not part of the insert; only NRWeb and NAME are written.
			string Str_AusführenSQL = "INSERT INTO [AKTIEN_KATEGORIEN] (";
			Str_AusführenSQL += "NRWeb,";
			Str_AusführenSQL += "NAME)";
			
			Str_AusführenSQL += "Values (@NRWeb";
			Str_AusführenSQL += ",@NAME)";

			// The using block disposes the connection passed in, so the caller must not reuse it
			// after this call; the public overload always supplies a fresh one.
			using (con)
			{
				DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
				cmd.CommandText = Str_AusführenSQL;
				cmd.Connection = con;
				cmd.Parameters.Add(FIMANDatenbank.Parameter("@NRWeb", System.Data.DbType.Int32, LSQLServer, NrWeb));
				cmd.Parameters.Add(FIMANDatenbank.Parameter("@NAME", System.Data.DbType.String, LSQLServer, Name));

				bool blnConnectionIstGeöffnet = false;
				try
				{
					FIMANDatenbank.GetTimeout(cmd,LMandant);
					blnConnectionIstGeöffnet = FIMANDatenbank.conOpen(con);
					cmd.ExecuteNonQuery();
					blnErg = true;

				}
				catch (Exception ex)
				{
					blnErg = false;
					FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienKategorien_Add", ex);
					// The error is logged and rethrown, so callers see the exception rather than a
					// false result; blnErg is never returned as false from here.
					throw;
				}
				finally
				{
					// Closing depends on whether conOpen reported opening the connection, so a
					// connection opened elsewhere is left as it was.
					FIMANDatenbank.conClose(blnConnectionIstGeöffnet, con);
				}

			}
			return blnErg;
		}

		/// <summary>
		/// Öffentliche Methode um Daten anzulegen
		/// </summary>
		public bool Add(SQLDatenbank LSQLServer, FIMANMandant LMandant)
		{
			// The name is checked and possibly changed before the connection is created, so a
			// failing check opens no connection.
			Pruefen(LSQLServer);
			DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
			return Add(con, LMandant, LSQLServer);
		}
		/// <summary>
		/// Private Methode um Daten zu lesen
		/// </summary>
		private bool Read(string LStr_SQL, List<DbParameter> ParameterListe, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
		{
			bool blnErg = false;
			DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
			cmd.Connection = con;

			bool blnConnectionIstGeöffnet = false;

			try
			{
				// The parameters are copied into new ones created for this command instead of
				// adding the passed objects directly.
				foreach (DbParameter tmpParameter in ParameterListe)
				{
					cmd.Parameters.Add(FIMANDatenbank.Parameter(tmpParameter.ParameterName, tmpParameter.DbType, LSQLServer, tmpParameter.Value));
				}
				FIMANDatenbank.GetTimeout(cmd,LMandant);
				cmd.CommandText = LStr_SQL;
				blnConnectionIstGeöffnet = FIMANDatenbank.conOpen(con);

				// The reader is disposed after the loop; the loop only records whether at least one
				// matching row exists, so the result is true for one or more rows and false for
				// none.
				using (DbDataReader myReader = cmd.ExecuteReader())
				while (myReader.Read())
				{
					blnErg = true;
				}

			}
			catch (Exception ex)
			{
				blnErg = false;
				FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienKategorien_Read", ex);
				throw;
			}
			finally
			{
				FIMANDatenbank.conClose(blnConnectionIstGeöffnet, con);
			}
			return blnErg;
		}
		/// <summary>
		/// Private Methode um Daten zu lesen der NRWeb
		/// </summary>
		private static bool ReadNrWeb(int nrWeb, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
		{
			bool blnErg = false;
			string Str_AusführenSQL = "select NAME from [AKTIEN_KATEGORIEN] where NRWeb=@NRWeb";

			DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
			cmd.Connection = con;

			bool blnConnectionIstGeöffnet = false;

			try
			{
				FIMANDatenbank.GetTimeout(cmd,LMandant);
				cmd.CommandText = Str_AusführenSQL;
				cmd.Parameters.Add(FIMANDatenbank.Parameter("@NRWeb", System.Data.DbType.Int32, LSQLServer, nrWeb));
				blnConnectionIstGeöffnet = FIMANDatenbank.conOpen(con);

				using (DbDataReader myReader = cmd.ExecuteReader())
				while (myReader.Read())
				{
					blnErg = true;
				}

			}
			catch (Exception ex)
			{
				blnErg = false;
				FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienKategorien_ReadNrWeb", ex);
				throw;
			}
			finally
			{
				FIMANDatenbank.conClose(blnConnectionIstGeöffnet, con);
			}
			return blnErg;
		}
		/// <summary>
		/// Private Methode um Daten zu lesen der NRWeb u. den Kategorien-Namen
		/// </summary>
		private static string ReadNrWeb_Name(int nrWeb, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
		{
			string strName = null;
			string strAusfuehrenSQL = "select NAME from [AKTIEN_KATEGORIEN] where NRWeb=@NRWeb";
			
			DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
			cmd.Connection = con;

			bool blnIstConnectionGeoeffnetet = false;
			try
			{
				FIMANDatenbank.GetTimeout(cmd, LMandant);
				cmd.CommandText = strAusfuehrenSQL;
				cmd.Parameters.Add(FIMANDatenbank.Parameter("@NRWeb", System.Data.DbType.Int32, LSQLServer, nrWeb));
				blnIstConnectionGeoeffnetet = FIMANDatenbank.conOpen(con);

				DbDataReader reader = cmd.ExecuteReader();
				while (reader.Read())
				{
					// With several rows sharing this NRWeb, the last row read wins; with none,
					// null is returned, not an empty string.
					strName = (string)reader["NAME"];
				}

			}
			catch (Exception ex)
			{
				strName = "";
				FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienKategorien_ReadNrWeb_Name", ex);
				throw;
			}
			finally
			{
				FIMANDatenbank.conClose(blnIstConnectionGeoeffnetet, con);
			}

			return strName;
		}
		#endregion Private Methoden
		/// <summary>
		/// öffentliche Methode um Daten zu lesen der NRWeb
		/// </summary>
		public static bool ReadNrWeb(int nrWeb, SQLDatenbank LSQLServer, FIMANMandant LMandant)
		{
			DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
			// Each public read opens its own connection, so calls do not share state.
			return ReadNrWeb(nrWeb, con, LMandant, LSQLServer);
		}
        public bool ReadName(string LStr_Name, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            // Matches the name exactly as passed; unlike Add and Change, no length check is
            // applied to it first.
            string strSQL = "select * from AKTIEN_KATEGORIEN where NAME=@Name";
            DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
            List<DbParameter> ParameterListe = new List<DbParameter>();
            ParameterListe.Add(FIMANDatenbank.Parameter("@Name", System.Data.DbType.String, LSQLServer, LStr_Name));

            return Read(strSQL, ParameterListe, con, LMandant, LSQLServer);

        }
        /// <summary>
        /// Prüfung des Namen 
        /// </summary>
        private void Pruefen(SQLDatenbank LSQLServer)
        {
            //Name prüfen (maximal 100 Zeichen)
            try
            {
                // Name is replaced by the result of the length check against 100 characters before
                // any insert or update uses it.
                Name = FIMANDatenbank.LaengenPrüfung(Name, 100);
            }
            catch (Exception ex)
            {
                // Errors from the length check are logged under the ReadName label, not a Pruefen
                // label.
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienKategorien_ReadName", ex);
                throw;
            }
        }

        public static bool Delete(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool blnErg = false;

            // Without a WHERE clause this removes every category, not only the one this object
            // holds.
            string sql = "Delete from AKTIEN_KATEGORIEN";

            try
            {
                blnErg = FIMANDatenbank.Datenbank_Befehl(sql, LSQLServer, LMandant);
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienKategorien_Delete", ex);
                throw;
            }

            return blnErg;
        }

        /// <summary>
        /// Private Methode um Daten zu ändern
        /// </summary>
        private bool Change(DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
		{
			bool blnErg = false;
            
			string strAusfuehrenSQL = "Update [AKTIEN_KATEGORIEN] set ";
			strAusfuehrenSQL += "NAME                           = @NAME ";
		
			// Every row with this NRWeb gets the new name, since NRWeb is the only condition.
			strAusfuehrenSQL += "WHERE NRWeb                    = @NRWeb ";

			using (con)
			{
				DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
				cmd.CommandText = strAusfuehrenSQL;
				cmd.Connection = con;
				cmd.Parameters.Add(FIMANDatenbank.Parameter("@NAME", System.Data.DbType.String, LSQLServer, Name));
				cmd.Parameters.Add(FIMANDatenbank.Parameter("@NRWeb", System.Data.DbType.Int32, LSQLServer, NrWeb));

				bool blnIsConnectionGeoeffnet = false;
				try
				{
					FIMANDatenbank.GetTimeout(cmd, LMandant);
					blnIsConnectionGeoeffnet = FIMANDatenbank.conOpen(con);
					cmd.ExecuteNonQuery();
					blnErg = true;
				}
				catch (Exception ex)
				{
					blnErg = false;
					FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienKategorien_Change", ex);
					throw;
				}
				finally
				{
					FIMANDatenbank.conClose(blnIsConnectionGeoeffnet, con);
				}
			}
			return blnErg;
		}
		/// <summary>
		/// öffentliche Methode um Daten zu ändern
		/// </summary>
		public bool Change(SQLDatenbank LSQLServer, FIMANMandant LMandant)
		{
			bool blnErg = false;
			Pruefen(LSQLServer);
			// Rows are identified by NrWeb, so an update runs only for a positive NrWeb; with zero
			// or less nothing is written and false is returned.
			if (NrWeb > 0)
			{
				DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
				blnErg=Change(con, LMandant, LSQLServer);
			}
			return blnErg;
		}

	}
}
