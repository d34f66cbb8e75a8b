using System;
using System.Data;
using System.Data.Common;
using static FIMAN.FIMANDatenbank;

namespace FIMAN
{
	public class FIMANKILog
	{

		public int ID { get; set; }
		public string LogBeschreibung { get; set; }

		public FIMANKILog()
		{
		}



		#region Add
		/// <summary>
		/// Führt ein INSERT durch
		/// </summary>
		private bool Add(string LStr_SQL, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
		{
			bool LResult = false;
			DbCommand cmd = Command(LSQLServer);
			cmd.CommandText = LStr_SQL;
			cmd.Connection = con;


			bool lOpenTemp = false;
			try
			{
				cmd.Parameters.Add(Parameter("@kiLogBeschreibung", DbType.String, LSQLServer, LogBeschreibung));


				GetTimeout(cmd, LMandant);

				// conOpen reports whether it opened the connection itself, so conClose in finally
				// closes it only in that case.
				lOpenTemp = conOpen(con);

				// SELECT SCOPE_IDENTITY() in the same batch returns the new identity as a numeric
				// value, so it is converted to int; a null result would give 0.
				ID = Convert.ToInt32(cmd.ExecuteScalar());
				LResult = true;
			}
			catch (Exception)
			{
				LResult = false;
				// Rethrows the exception, so false is never actually returned.
				throw;
			}
			finally
			{
				conClose(lOpenTemp, con);
			}

			return LResult;
		}


		/// <summary>
		/// Grundsätzliche Adddefinition
		/// </summary>
		public bool Add(SQLDatenbank LSQLServer, FIMANMandant LMandant)
		{
			string cSQL_Insert = @"INSERT INTO [AKTIEN_KI_LOG] ( kiLogBeschreibung) Values (@kiLogBeschreibung); SELECT SCOPE_IDENTITY();";

			DbConnection con = GetConnection(LSQLServer);


			return Add(cSQL_Insert, con, LMandant, LSQLServer);
		}



		#endregion Add
	}
}
