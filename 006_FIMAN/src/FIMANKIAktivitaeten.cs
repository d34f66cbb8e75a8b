using System;
using System.Collections.Generic;
using System.Data;
using System.Data.Common;

namespace FIMAN
{
	/// <summary>
	/// Dokumentation FIMAN
	/// </summary>
	public class FIMANKIAktivitaeten
	{
		/// <summary>
		/// Laufende Nr;
		/// </summary>
		public int NR { get; set; }

		/// <summary>
		/// Name des Objektes/Firma
		/// </summary>
		public string Objekt { get; set; }

		/// <summary>
		/// Nummer der Aktie
		/// </summary>
		public int AktieNR { get; set; }

		/// <summary>
		/// Nummer der Art der Aktie
		/// </summary>
		public int Entwicklung { get; set; }

		/// <summary>
		/// Versuchsdatum
		/// </summary>
		public DateTime Pruefungsdatum { get; set; }

		/// <summary>
		/// Status 0 oder 1
		/// </summary>
		public int Status { get; set; }

		/// <summary>
		/// Aktuelle Infotext
		/// </summary>
		public string Infotext { get; set; }

		/// <summary>
		/// Infotext zur Aktivitaet
		/// </summary>
		public int Aktivitaet { get; set; }

		#region Liste

		/// <summary>
		/// Erstellt eine Liste aller Items in der Datenbank
		/// </summary>
		/// <param name="LSQLServer"></param>
		/// <param name="LMandant"></param>
		/// <returns></returns>
		public static List<FIMANKIAktivitaeten> Liste(SQLDatenbank LSQLServer, FIMANMandant LMandant)
		{
			// Returned empty, never null, when the table has no rows.
			List<FIMANKIAktivitaeten> LListe = new List<FIMANKIAktivitaeten>();
			try
			{
				// Sorted newest number first.
				string LStr_SQL = "Select * from [KIAktivitaeten] order by NR DESC";
				DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
				LListe = Liste(LStr_SQL, con, LMandant, LSQLServer);
			}
			catch (Exception ex)
			{
				FIMANLogging.WriteErrorLog("ERROR", "FIMANKIAktivitaeten:Liste", ex);
				throw;
			}
			return LListe;
		}

		/// <summary>
		/// Erstellt eine Liste aller Items in der Datenbank
		/// </summary>
		/// <param name="LStrSQL"></param>
		/// <param name="con"></param>
		/// <param name="LMandant"></param>
		/// <returns></returns>
		private static List<FIMANKIAktivitaeten> Liste(string LStrSQL, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
		{
			List<FIMANKIAktivitaeten> Liste = new List<FIMANKIAktivitaeten>();
			DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
			cmd.Connection = con;
			bool close = false;
			try
			{
				// The timeout comes from the client settings before the connection opens. close
				// records whether this call opened the connection, so conClose shuts only what was
				// opened here.
				FIMANDatenbank.GetTimeout(cmd, LMandant);
				cmd.CommandText = LStrSQL;
				close = FIMANDatenbank.conOpen(con);
				Liste = Auslesen(cmd, LMandant);
			}
			catch (Exception ex)
			{
				FIMANLogging.WriteErrorLog("ERROR", "FIMANKIAktivitaeten:Liste", ex);
				throw;
			}
			finally
			{
				FIMANDatenbank.conClose(close, con);
			}
			return Liste;
		}

		/// <summary>
		/// Auslesen aus der Datenbank
		/// </summary>
		/// <param name="cmd">auszuführendes Kommando</param>
		/// <param name="LMandant">Mandanteninformation</param>
		/// <returns>Liste</returns>
		private static List<FIMANKIAktivitaeten> Auslesen(DbCommand cmd, FIMANMandant LMandant)
		{
			List<FIMANKIAktivitaeten> ListAuslesen = new List<FIMANKIAktivitaeten>();
			try
			{
				DbDataReader objDBX = cmd.ExecuteReader();

				while (objDBX.Read())
				{
					FIMANKIAktivitaeten objAusl = new FIMANKIAktivitaeten();
					objAusl.NR = FIMANDatenbank.IntMyDataReader(objDBX, "NR");
					objAusl.Objekt = FIMANDatenbank.StringMyDataReader(objDBX, "Objekt");
					objAusl.AktieNR = FIMANDatenbank.IntMyDataReader(objDBX, "AktieNR");
					objAusl.Entwicklung = FIMANDatenbank.IntMyDataReader(objDBX, "Entwicklung");
					objAusl.Aktivitaet = FIMANDatenbank.IntMyDataReader(objDBX, "Aktivitaet");
					objAusl.Pruefungsdatum = FIMANDatenbank.DatetimeMyDataReader(objDBX, "Pruefungsdatum");
					objAusl.Status = FIMANDatenbank.IntMyDataReader(objDBX, "Status");
					objAusl.Infotext = FIMANDatenbank.StringMyDataReader(objDBX, "Infotext");
					// Rows whose NR reads as 0 or below are dropped from the list.
					if (objAusl.NR > 0)
					{
						ListAuslesen.Add(objAusl);
					}
				}

				// The reader is closed here before the caller's finally closes the connection.
				objDBX.Close();
			}
			catch (Exception ex)
			{
				FIMANLogging.WriteErrorLog("ERROR", "FIMANKIAktivitaeten:auslesen", ex);
				throw;
			}

			return ListAuslesen;
		}

		#endregion Liste

		/// <summary>
		/// Löscht jeden Datensatz vor dem angebenden Datum
		/// </summary>
		/// <param name="LDat_Datum"></param>
		/// <param name="LSQLServer"></param>
		/// <param name="LMandant"></param>
		/// <returns></returns>
		public bool DeleteZeitraum(DateTime LDat_Datum, SQLDatenbank LSQLServer, FIMANMandant LMandant)
		{
			bool LBol_Ret = false;
			DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
			DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
			cmd.Connection = con;
			cmd.Parameters.Add(FIMANDatenbank.Parameter("@Datum", DbType.DateTime, LSQLServer, LDat_Datum));
			DbTransaction trans = null;
			bool LBol_conClose = false;
			try
			{
				FIMANDatenbank.GetTimeout(cmd, LMandant);
				LBol_conClose = FIMANDatenbank.conOpen(con);
				trans = con.BeginTransaction();
				cmd.Transaction = trans;
				// The comparison is strict: records stamped exactly at LDat_Datum are kept. The
				// row count in i is not used, so deleting nothing still returns true.
				cmd.CommandText = "Delete from [KIAktivitaeten] WHERE Pruefungsdatum < @Datum";
				int i = cmd.ExecuteNonQuery();

				trans.Commit();
				LBol_Ret = true;
			}
			catch (Exception ex)
			{
				FIMANLogging.WriteErrorLog("ERROR", "FIMANKIAktivitaeten:DeleteZeitraum", ex);
				// The rollback runs before the rethrow, so a failed delete leaves the table
				// unchanged. The method then throws and never returns false.
				if (trans != null) trans.Rollback();
				LBol_Ret = false;
				throw;
			}
			finally
			{
				FIMANDatenbank.conClose(LBol_conClose, con);
			}
			return LBol_Ret;
		}

		/// <summary>
		/// Löschen
		/// </summary>
		/// <param name="LSQLServer"></param>
		/// <param name="LMandant"></param>
		/// <returns></returns>
		public bool Delete(SQLDatenbank LSQLServer, FIMANMandant LMandant)
		{
			bool LBol_Ret = false;
			DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
			DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
			cmd.Connection = con;
			// Deletes by this instance's NR. If that NR is 0 or unmatched, nothing is deleted and
			// the result is still true.
			cmd.Parameters.Add(FIMANDatenbank.Parameter("@NR", DbType.Int32, LSQLServer, NR));
			DbTransaction trans = null;
			bool LBol_conClose = false;
			try
			{
				FIMANDatenbank.GetTimeout(cmd, LMandant);
				LBol_conClose = FIMANDatenbank.conOpen(con);
				trans = con.BeginTransaction();
				cmd.Transaction = trans;
				// The transaction wraps a single statement, so commit or rollback covers just this
				// row.
				cmd.CommandText = "Delete from [KIAktivitaeten] WHERE NR= @Nr";
				int i = cmd.ExecuteNonQuery();

				trans.Commit();
				LBol_Ret = true;
			}
			catch (Exception ex)
			{
				FIMANLogging.WriteErrorLog("ERROR", "FIMANKIAktivitaeten:Delete", ex);
				if (trans != null) trans.Rollback();
				LBol_Ret = false;
				throw;
			}
			finally
			{
				FIMANDatenbank.conClose(LBol_conClose, con);
			}
			return LBol_Ret;
		}

		#region Add

		/// <summary>
		/// Eintragen in die Datenbank
		/// </summary>
		/// <param name="LSQLServer"></param>
		/// <param name="LMandant"></param>
		/// <returns>Erfolg</returns>
		public bool Add(SQLDatenbank LSQLServer, FIMANMandant LMandant)
		{
			bool LBol_Ret = false;
			try
			{
				// NR is not inserted, so the database assigns it. This instance's NR keeps its old
				// value after the insert.
				string LStr_SQL = "INSERT INTO [KIAktivitaeten] (";
				LStr_SQL = LStr_SQL + "Objekt,";
				LStr_SQL = LStr_SQL + "AktieNR,";
				LStr_SQL = LStr_SQL + "Entwicklung,";
				LStr_SQL = LStr_SQL + "Aktivitaet,";
				LStr_SQL = LStr_SQL + "Pruefungsdatum,";
				LStr_SQL = LStr_SQL + "Status,";
				LStr_SQL = LStr_SQL + "Infotext)";
				LStr_SQL = LStr_SQL + "Values (@Objekt,";
				LStr_SQL = LStr_SQL + "@AktieNR,";
				LStr_SQL = LStr_SQL + "@Entwicklung,";
				LStr_SQL = LStr_SQL + "@Aktivitaet,";
				LStr_SQL = LStr_SQL + "@Pruefungsdatum,";
				LStr_SQL = LStr_SQL + "@Status,";
				LStr_SQL = LStr_SQL + "@Infotext)";
				// Objekt and Infotext are shortened to the column limits on this instance before
				// binding. The object itself changes, not only the stored row.
				Pruefen(LSQLServer);

				DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
				LBol_Ret = Add(LStr_SQL, con, LMandant, LSQLServer);
			}
			catch (Exception ex)
			{
				FIMANLogging.WriteErrorLog("ERROR", "FIMANKIAktivitaeten:Add", ex);
				throw;
			}

			return LBol_Ret;
		}

		/// <summary>
		/// Eintragen in die Datenbank
		/// </summary>
		/// <param name="LStr_SQL"></param>
		/// <param name="con">Verbindungsstring</param>
		/// <param name="LMandant"></param>
		/// <returns>Erfolg</returns>
		private bool Add(string LStr_SQL, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
		{
			bool LBol_Ret = false;
			// The using block disposes the connection on leaving, so it cannot be reused after Add
			// even if conClose left it open.
			using (con)
			{
				DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
				cmd.CommandText = LStr_SQL;
				cmd.Connection = con;
				cmd.Parameters.Add(FIMANDatenbank.Parameter("@Objekt", DbType.String, LSQLServer, Objekt));
				cmd.Parameters.Add(FIMANDatenbank.Parameter("@AktieNR", DbType.Int32, LSQLServer, AktieNR));
				cmd.Parameters.Add(FIMANDatenbank.Parameter("@Entwicklung", DbType.Int32, LSQLServer, Entwicklung));
				cmd.Parameters.Add(FIMANDatenbank.Parameter("@Aktivitaet", DbType.Int32, LSQLServer, Aktivitaet));
				cmd.Parameters.Add(FIMANDatenbank.Parameter("@Pruefungsdatum", DbType.DateTime, LSQLServer, Pruefungsdatum));
				cmd.Parameters.Add(FIMANDatenbank.Parameter("@Status", DbType.Int32, LSQLServer, Status));
				cmd.Parameters.Add(FIMANDatenbank.Parameter("@Infotext", DbType.String, LSQLServer, Infotext));
				bool Lbool_conClose = false;
				try
				{
					FIMANDatenbank.GetTimeout(cmd, LMandant);
					Lbool_conClose = FIMANDatenbank.conOpen(con);
					cmd.ExecuteNonQuery();
					LBol_Ret = true;
				}
				catch (Exception ex)
				{
					LBol_Ret = false;
					FIMANLogging.WriteErrorLog("ERROR", "FIMANKIAktivitaeten:Add", ex);
					throw;
				}
				finally
				{
					FIMANDatenbank.conClose(Lbool_conClose, con);
				}
			}
			return LBol_Ret;
		}

		/// <summary>
		/// setzt die zu pruefenden Werte auf die gueltige Laenge
		/// </summary>
		/// <param name="LSQLServer"></param>
		private void Pruefen(SQLDatenbank LSQLServer)
		{
			try
			{
				// Limits are 250 characters for Objekt and 2500 for Infotext. Longer input is cut
				// by LaengenPrüfung rather than rejected by the database.
				Objekt = FIMANDatenbank.LaengenPrüfung(Objekt, 250);
				Infotext = FIMANDatenbank.LaengenPrüfung(Infotext, 2500);
			}
			catch (Exception ex)
			{
				FIMANLogging.WriteErrorLog("ERROR", "FIMANKIAktivitaeten:pruefen", ex);
				throw;
			}
		}

		#endregion Add

		#region Read

		/// <summary>
		/// Lesen der Datenbank nach NR einer Datei
		/// </summary>
		/// <param name="SuchID">Gesuchtes NR</param>
		/// <param name="LSQLServer"></param>
		/// <param name="LMandant"></param>
		/// <returns>Erfolg</returns>
		public bool Read(int SuchID, SQLDatenbank LSQLServer, FIMANMandant LMandant)
		{
			bool LBol_Ret = false;
			string LStr_SQL = "";

			// NR selects at most one row, so the ordering has no effect on the result.
			LStr_SQL = "Select * from [KIAktivitaeten] WHERE NR=@nr order by Objekt ASC";

			DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
			DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
			cmd.Connection = con;
			bool close = false;
			try
			{
				FIMANDatenbank.GetTimeout(cmd, LMandant);
				cmd.CommandText = LStr_SQL;
				cmd.Parameters.Add(FIMANDatenbank.Parameter("@Nr", DbType.Int32, LSQLServer, SuchID));
				close = FIMANDatenbank.conOpen(con);
				// True only if a row was found. With no match, every field keeps its previous
				// value and false is returned.
				LBol_Ret = Auslesen(cmd);
			}
			catch (Exception ex)
			{
				LBol_Ret = false;
				FIMANLogging.WriteErrorLog("ERROR", "AktienKIAktivitaet:Read", ex);
				throw;
			}
			finally
			{
				FIMANDatenbank.conClose(close, con);
			}
			return LBol_Ret;
		}

		/// <summary>
		/// Auslesen aus der Datenbank
		/// </summary>
		/// <param name="cmd">auszuführendes Kommando</param>
		/// <returns>Erfolgreich?</returns>
		private bool Auslesen(DbCommand cmd)
		{
			bool Lbol_Ret = false;
			try
			{
				using (DbDataReader objDBX = cmd.ExecuteReader())

				// Each row overwrites the fields, so if several rows arrived the last one would
				// win.
				while (objDBX.Read())
				{
					NR = FIMANDatenbank.IntMyDataReader(objDBX, "NR");
					Objekt = FIMANDatenbank.StringMyDataReader(objDBX, "Objekt");
					AktieNR = FIMANDatenbank.IntMyDataReader(objDBX, "AktieNR");
					Entwicklung = FIMANDatenbank.IntMyDataReader(objDBX, "Entwicklung");
					Aktivitaet = FIMANDatenbank.IntMyDataReader(objDBX, "Aktivitaet");
					Pruefungsdatum = FIMANDatenbank.DatetimeMyDataReader(objDBX, "Pruefungsdatum");
					Status = FIMANDatenbank.IntMyDataReader(objDBX, "Status");
					Infotext = FIMANDatenbank.StringMyDataReader(objDBX, "Infotext");
					Lbol_Ret = true;
				}
			}
			catch (Exception ex)
			{
				FIMANLogging.WriteErrorLog("ERROR", "FIMANKIAktivitaeten:Auslesen", ex);
				Lbol_Ret = false;
				throw;
			}

			return Lbol_Ret;
		}

		#endregion Read

		#region Change

		/// <summary>
		/// Ändern des Status
		/// </summary>
		/// <param name="LSQLServer"></param>
		/// <param name="LMandant"></param>
		/// <returns></returns>
		public bool ChangeStatus(SQLDatenbank LSQLServer, FIMANMandant LMandant)
		{
			string LStr_SQL = " Update [KIAktivitaeten] set ";
			LStr_SQL += "Status                     = @Status         ";
			LStr_SQL += "WHERE NR                   = @NR ";

			bool LBol_Ret = false;
			// Status is the only column written, yet the length trimming still changes Objekt and
			// Infotext in memory.
			Pruefen(LSQLServer);
			// Without a positive NR no row can match, so the update is skipped and false is
			// returned without touching the database.
			if (NR > 0)
			{
				DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);
				LBol_Ret = Change(LStr_SQL, con, LMandant, LSQLServer);
			}
			return LBol_Ret;
		}

		/// <summary>
		/// Ändern in die Datenbank
		/// </summary>
		/// <param name="LStr_SQL"></param>
		/// <param name="con">Verbindungsstring</param>
		/// <returns>Erfolg</returns>
		private bool Change(string LStr_SQL, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
		{
			bool LBol_Ret = false;
			using (con)
			{
				DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
				cmd.CommandText = LStr_SQL;
				cmd.Connection = con;
				cmd.Parameters.Add(FIMANDatenbank.Parameter("@Status", DbType.Int32, LSQLServer, Status));
				// The statement updates by NR only, so every other column of the row stays as
				// stored.
				cmd.Parameters.Add(FIMANDatenbank.Parameter("@NR", DbType.Int32, LSQLServer, NR));
				bool Lbool_conClose = false;
				try
				{
					FIMANDatenbank.GetTimeout(cmd, LMandant);
					Lbool_conClose = FIMANDatenbank.conOpen(con);
					cmd.ExecuteNonQuery();
					LBol_Ret = true;
				}
				catch (Exception ex)
				{
					LBol_Ret = false;
					FIMANLogging.WriteErrorLog("ERROR", "FIMANKIAktivitaeten:Change", ex);
					throw;
				}
				finally
				{
					FIMANDatenbank.conClose(Lbool_conClose, con);
				}
			}
			return LBol_Ret;
		}

		#endregion Change
	}
}
