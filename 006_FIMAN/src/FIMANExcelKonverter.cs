using ExcelDataReader;

using HtmlAgilityPack;

using System;
using System.Collections;
using System.Collections.Generic;
using System.Data;
using System.Data.OleDb;
using System.Data.SqlServerCe;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using System.Windows.Forms.DataVisualization.Charting;
using System.Xml;

namespace FIMAN
{
	/// <summary>
	/// Dokumentation FIMAN
	/// </summary>
	public class FIMANExcelKonverter
	{
		#region Variabeln

		/// <summary>
		/// Shared across all calls. Each ExcelDataReader read replaces it, and ConvertToCSV and
		/// ConvertToSpalten read from it, so a read must finish before the next one starts.
		/// </summary>
		public static System.Data.DataSet result = new System.Data.DataSet();

		private static ComboBox CboSheetName = new ComboBox();

		#endregion Variabeln

		#region Konvertierung

		#region Hauptroutinen

		/// <summary>
		/// Konvertiere Standardexcel oder CSV mit ueberschrieben Trennzeichen in eine neue CSV Datei mit Semikolon als Trenner
		/// </summary>
		/// <param name="LStr_ImportFilename">File- und Pfadname zu Datei</param>
		/// <param name="LStr_ExportFilename">File- und PFadname zu Datei</param>
		/// <param name="LStr_Trennzeichen">Trennzeichen zwischen Werten</param>
		/// <param name="LInt_DatumsSpalte">Spalte fuer Convertierung von Datum</param>
		public static int Convert(string LStr_ImportFilename, string LStr_ExportFilename, string LStr_Trennzeichen, int LInt_DatumsSpalte)
		{
			int LInt_AnzahlZeilen = 0;

			try
			{
				// The existing export file is the guard: if it is already there, nothing is read
				// or written and the method returns 0. The same date conversion is applied to both
				// paths before the check and again for the read.
				if (!File.Exists(Help.Datum_Wandler(LStr_ExportFilename)))
				{
					// The return value is the number of data lines written. An extension not
					// handled in GetExcelData also yields 0.
					LInt_AnzahlZeilen = GetExcelData(Help.Datum_Wandler(LStr_ImportFilename), Help.Datum_Wandler(LStr_ExportFilename), LStr_Trennzeichen, LInt_DatumsSpalte);
				}
			}
			catch (Exception ex)
			{
				FIMANLogging.WriteErrorLog("ERROR", "FIMANExcelKonverter:Convert:" + LStr_ImportFilename, ex);
				throw;
			}
			return LInt_AnzahlZeilen;
		}

		/// <summary>
		/// konvertiert Daten aus Dataset in eine CSV Datei
		/// </summary>
		/// <param name="ind">Index der Tabelle im Dataset</param>
		/// <param name="LStr_ExportFilename">Speichername</param>
		private static int ConvertToCSV(int ind, string LStr_ExportFilename, string LStr_Trennzeichen, int LInt_DatumsSpalte)
		{
			int LInt_AnzahlZeilen = 0;
			try
			{
				string LStr_Datensatz = "";
				int Lint_Zahler = 0;

				// Only the table count is checked, not whether it reaches ind. Callers pass 0
				// after making sure at least one table exists.
				if ((result != null) && (result.Tables.Count > 0))
				{
					for (Lint_Zahler = 0; Lint_Zahler < result.Tables[ind].Rows.Count; Lint_Zahler++)
					{
						for (int x = 0; x < result.Tables[ind].Columns.Count; x++)
						{
							if (LInt_DatumsSpalte < 0)
							{
								// Every cell is followed by the separator, including the last one.
								// A row of three cells a, b, c with ";" becomes "a;b;c;" plus
								// "\n".
								LStr_Datensatz = LStr_Datensatz + result.Tables[ind].Rows[Lint_Zahler][x].ToString() + LStr_Trennzeichen;
							}
							else
							{
								// A negative date column means no conversion at all. Otherwise
								// GetWert also rewrites numeric cells in other columns.
								LStr_Datensatz = LStr_Datensatz + GetWert(result.Tables[ind].Rows[Lint_Zahler][x].ToString(), x, LInt_DatumsSpalte) + LStr_Trennzeichen;
							}
						}
						LStr_Datensatz = LStr_Datensatz + "\n";
					}

					// The row count is reported only when the save succeeds. A failed save returns
					// 0 even though rows were built.
					if (Helper.SaveText(LStr_ExportFilename, LStr_Datensatz))
					{
						LInt_AnzahlZeilen = Lint_Zahler;
					}
				}
			}
			catch (Exception ex)
			{
				FIMANLogging.WriteErrorLog("ERROR", "FIMANExcelKonverter_ConvertToCSV", ex);
				throw;
			}
			return LInt_AnzahlZeilen;
		}

		/// <summary>
		/// konvertiert Daten aus Dataset in Liste
		/// </summary>
		/// <param name="ind">Index der Tabelle im Dataset</param>
		private static List<List<string>> ConvertToSpalten(int ind)
		{
			// The outer list holds rows, each being a list of cell strings in column order. This
			// is despite the name.
			List<List<string>> LList_Spalten = new List<List<string>>();
			try
			{
				if ((result != null) && (result.Tables.Count > 0))
				{
					for (int Lint_Zahler = 0; Lint_Zahler < result.Tables[ind].Rows.Count; Lint_Zahler++)
					{
						var Lzeilen = new List<String>();

						for (int x = 0; x < result.Tables[ind].Columns.Count; x++)
						{
							Lzeilen.Add(result.Tables[ind].Rows[Lint_Zahler][x].ToString());
						}
						LList_Spalten.Add(Lzeilen);
					}
				}
			}
			catch (Exception ex)
			{
				FIMANLogging.WriteErrorLog("ERROR", "FIMANExcelKonverter_ConvertToCSV", ex);
				throw;
			}
			return LList_Spalten;
		}

		/// <summary>
		/// konvertiert Excel mit ExcelDataReader in CSV Datei
		/// </summary>
		/// <param name="LStr_Dateiname_Lesen">Name und Pfad zu Importdatei</param>
		/// <param name="LStr_Dateiname_schreiben">Name und Pfad zu Exportdatei</param>
		/// <returns>Anzahl Datensaetze</returns>
		private static int GetExcelData_ExcelReader(string LStr_Dateiname_Lesen, string LStr_Dateiname_schreiben, string LStr_Trennzeichen, int LInt_DatumsSpalte)
		{
			int LInt_AnzahlZeilen = 0;
			try
			{
				using (FileStream stream = new FileStream(LStr_Dateiname_Lesen, FileMode.Open, FileAccess.Read, FileShare.ReadWrite))
				using (IExcelDataReader reader = ExcelReaderFactory.CreateReader(stream))
				{
					Stopwatch stopwatch = new Stopwatch();
					stopwatch.Start();
					// UseHeaderRow = false keeps the first sheet row as data, so the row count
					// includes it. UseColumnDataType = false leaves the columns untyped.
					result = ExcelDataReader.ExcelDataReaderExtensions.AsDataSet(reader, new ExcelDataSetConfiguration()
					{
						UseColumnDataType = false,
						// Gets or sets a callback to obtain configuration options for a DataTable. 
						ConfigureDataTable = tableReader => new ExcelDataTableConfiguration()
						{
							UseHeaderRow = false
						}
					});
				}

				// Only the first sheet (index 0) is converted, however many the workbook has.
				if (GetTablenames(result.Tables).Count > 0)
				{
					LInt_AnzahlZeilen = ConvertToCSV(0, LStr_Dateiname_schreiben, LStr_Trennzeichen, LInt_DatumsSpalte);
				}
			}
			catch (Exception ex)
			{
				LInt_AnzahlZeilen = 0;
				FIMANLogging.WriteErrorLog("ERROR", "FIMANExcelKonverter:GetExcelData_ExcelReader", ex);
				throw;
			}
			return LInt_AnzahlZeilen;
		}

		/// <summary>
		/// liest Excel mit ExcelDataReader in eine Liste von Zeilen
		/// </summary>
		/// <param name="LStr_Dateiname_Lesen">Name und Pfad zu Importdatei</param>
		/// <returns>Zeilen mit ihren Zellwerten</returns>
		public static List<List<String>> GetExcelData_ExcelReader(string LStr_Dateiname_Lesen)
		{
			// Stays null when the workbook has no sheet, so callers must handle null as well as an
			// empty list.
			List<List<String>> LList_Daten = null;
			try
			{
				using (FileStream stream = new FileStream(LStr_Dateiname_Lesen, FileMode.Open, FileAccess.Read, FileShare.ReadWrite))
				using (IExcelDataReader reader = ExcelReaderFactory.CreateReader(stream))
				{
					Stopwatch stopwatch = new Stopwatch();
					stopwatch.Start();
					result = ExcelDataReader.ExcelDataReaderExtensions.AsDataSet(reader, new ExcelDataSetConfiguration()
					{
						UseColumnDataType = false,
						// Gets or sets a callback to obtain configuration options for a DataTable. 
						ConfigureDataTable = tableReader => new ExcelDataTableConfiguration()
						{
							UseHeaderRow = false
						}
					});
				}

				if (GetTablenames(result.Tables).Count > 0)
				{
					// Only the first sheet is returned.
					LList_Daten = ConvertToSpalten(0);
				}
			}
			catch (Exception ex)
			{
				FIMANLogging.WriteErrorLog("ERROR", "FIMANExcelKonverter:GetExcelData_ExcelReader", ex);
				throw;
			}
			return LList_Daten;
		}

		private static IList<string> GetTablenames(DataTableCollection tables)
		{
			var tableList = new List<string>();
			foreach (var item in tables)
			{
				tableList.Add(item.ToString());
			}
			return tableList;
		}

		private static int GetExcelData(string LStr_Dateiname_Lesen, string LStr_Dateiname_schreiben, string LStr_Trennzeichen, int LInt_DatumsSpalte)
		{
			int LInt_AnzahlZeilen = 0;
			try
			{
				// ".xlsx" does not end in ".xls", so at most one branch runs. The extension test
				// is case sensitive, so ".XLSX" matches nothing and returns 0.
				if (LStr_Dateiname_Lesen.EndsWith(".xlsx"))
				{
					LInt_AnzahlZeilen = GetExcelData_ExcelReader(LStr_Dateiname_Lesen, LStr_Dateiname_schreiben, LStr_Trennzeichen, LInt_DatumsSpalte);
				}
				if (LStr_Dateiname_Lesen.EndsWith(".xls"))
				{
					LInt_AnzahlZeilen = GetExcelData_ExcelReader(LStr_Dateiname_Lesen, LStr_Dateiname_schreiben, LStr_Trennzeichen, LInt_DatumsSpalte);
				}
				if (LStr_Dateiname_Lesen.EndsWith(".xml"))
				{
					try
					{
						XmlTextReader xmlreader = null;
						ArrayList objalParts = new ArrayList();

						try
						{
							xmlreader = new XmlTextReader(LStr_Dateiname_Lesen);
							// With no resolver set, external entities and DTDs referenced by the
							// file are not fetched.
							xmlreader.XmlResolver = null;
							xmlreader.WhitespaceHandling = WhitespaceHandling.None;
							string Zeilenwert = "";
							while (xmlreader.Read())
							{
								switch (xmlreader.NodeType)
								{
									case XmlNodeType.Element:
										// A new Row element flushes the text collected so far as
										// one output line. Empty text is skipped, so rows without
										// cell text produce no line.
										if (xmlreader.Name == "Row")
										{
											if (Zeilenwert != "") objalParts.Add(Zeilenwert);
											Zeilenwert = "";
										}
										if (xmlreader.Name == "Cell")
										{
											// The separator is placed before each cell, so every
											// line starts with ";". For example, two cells x and y
											// give ";x;y".
											Zeilenwert = Zeilenwert + ";";
										}

										break;

									case XmlNodeType.EndElement:
										// The end of a Row element flushes it too, so the last
										// row is written and text after it stays out of it.
										if (xmlreader.Name == "Row")
										{
											if (Zeilenwert != "") objalParts.Add(Zeilenwert);
											Zeilenwert = "";
										}
										break;

									case XmlNodeType.Text:
										// Line feeds inside a cell become spaces so that one row
										// stays on one output line.
										Zeilenwert = Zeilenwert + xmlreader.Value.Replace((char)10, ' ');
										break;
								}
							}
						}
						finally
						{
							if (xmlreader != null) xmlreader.Close();
						}
						string LStr_Ausgabe = "";
						foreach (var LStr_Zeile in objalParts)
						{
							LStr_Ausgabe = LStr_Ausgabe + LStr_Zeile + Help.NewLine();
						}
						StreamWriter sw = new StreamWriter(Help.Datum_Wandler(LStr_Dateiname_schreiben), false);

						sw.Write(LStr_Ausgabe);
						sw.Close();
						// The count is the number of collected lines, not the number of Row
						// elements.
						LInt_AnzahlZeilen = objalParts.Count;
					}
					catch (Exception ex)
					{
						FIMANLogging.WriteErrorLog("ERROR", "FIMANExcelKonverter:getExcelDataXML", ex);
						throw;
					}
				}

				if (LStr_Dateiname_Lesen.EndsWith(".html"))
				{
					ArrayList objalParts = new ArrayList();
					try
					{
						string strResult = File.ReadAllText(LStr_Dateiname_Lesen);
						HtmlWeb web = new HtmlWeb();
						var doc = new HtmlAgilityPack.HtmlDocument();
						doc.LoadHtml(strResult);
						var data = (doc.DocumentNode
							.SelectNodes("//table") ?? Enumerable.Empty<HtmlNode>())
							.Cast<HtmlNode>()
							.SelectMany(table => (table
								.SelectNodes(".//tr") ?? Enumerable.Empty<HtmlNode>())
								.Cast<HtmlNode>()
								.Select(row => new { table, row })
							)
							.SelectMany(c => (c.row
								.SelectNodes("th|td") ?? Enumerable.Empty<HtmlNode>())
								.Cast<HtmlNode>()
								.Select(cell => new
								{
									Cell_Data = cell.FirstChild,
									Cell_Text = cell.InnerText,
									c.row.LinePosition,
									c.row.StreamPosition
								})
							);
						int LastRow = 0; string objString = "";
						try
						{
							foreach (var U in data)
							{
								try
								{
									// Cells are grouped into lines by the stream position of their
									// row element. A change of position starts a new line, and the
									// previous one is flushed if it is not empty.
									if (LastRow != U.StreamPosition)
									{
										LastRow = U.StreamPosition;
										if (objString != "") objalParts.Add(objString);
										objString = "";
										// Unlike the XML path, there is no leading separator here:
										// cells a and b give "a;b".
										objString = U.Cell_Text.Replace("\n", "").Trim();

									}
									else
									{
										objString = objString + ";" + U.Cell_Text.Replace("\n", "").Trim();
									}
								}
								catch (Exception ex)
								{
									FIMANLogging.WriteErrorLog("ERROR", "FIMANExcelKonverter:getExcelDataHTML3", ex);
									throw;
								}
							}
							if (objString != "") objalParts.Add(objString);
						}
						catch (Exception ex)
						{
							// A document without any table gives an empty sequence, so an empty
							// file is written. An ArgumentNullException for "source" from LINQ's
							// Cast is matched by its localized message and ignored. Under another
							// UI language the message differs and the exception is rethrown.
							if (ex.Message != "Der Wert darf nicht NULL sein.\r\nParametername: source")
							{
								FIMANLogging.WriteErrorLog("ERROR", "FIMANExcelKonverter:getExcelDataHTML4", ex);
								throw;
							}
						}
						string LStr_Ausgabe = "";
						foreach (var LStr_Zeile in objalParts)
						{
							LStr_Ausgabe = LStr_Ausgabe + LStr_Zeile + Help.NewLine();
						}
						StreamWriter sw = new StreamWriter(Help.Datum_Wandler(LStr_Dateiname_schreiben), false);
						sw.Write(LStr_Ausgabe);
						sw.Close();
						LInt_AnzahlZeilen = objalParts.Count;
					}
					catch (Exception ex)
					{
						FIMANLogging.WriteErrorLog("ERROR", "FIMANExcelKonverter:getExcelDataHTML2", ex);
						throw;
					}
				}
			}
			catch (Exception ex)
			{
				FIMANLogging.WriteErrorLog("ERROR", "FIMANExcelKonverter:getExcelData:" + LStr_Dateiname_Lesen, ex);
				throw;
			}
			return LInt_AnzahlZeilen;
		}

		#endregion Hauptroutinen

		#region XSLX

		/// <summary>
		/// konvertiert Excel xlsx Datei in CSV Datei
		/// richtet sich nach vorhandenen Tabellenblaettern in Datei
		/// </summary>
		/// <param name="LStr_Filename">File von Quelle</param>
		/// <param name="LStr_ExportFilename">File fuer Export</param>
		public static void XLSX_read(string LStr_Filename, string LStr_ExportFilename)
		{
			// HDR=No makes the first sheet row a data row. IMEX=1 reads mixed columns as text.
			string connectionString = string.Format("Provider=Microsoft.ACE.OLEDB.12.0;Data Source={0};Extended Properties='Excel 12.0;HDR=No;IMEX=1'", LStr_Filename);
			string[] worksheetNames = GetWorksheetList(connectionString);
			if (worksheetNames != null)
			{
				foreach (string worksheetName in worksheetNames)
				{
					//Echo the content of each worksheet
					EchoAsCSV(connectionString, worksheetName, LStr_ExportFilename);
				}
			}
		}

		#endregion XSLX

		#region XLS

		/// <summary>
		/// konvertiert Excel xls Datei in CSV Datei
		/// richtet sich nach vorhandenen Tabellenblaettern in Datei
		/// </summary>
		/// <param name="LStr_Filename">File von Quelle</param>
		/// <param name="LStr_ExportFilename">File fuer Export</param>
		public static void XLS_read(string LStr_Filename, string LStr_ExportFilename)
		{
			string connectionString = string.Format("Provider=Microsoft.ACE.OLEDB.12.0;Data Source='{0}';Extended Properties='Excel 8.0;HDR=No;IMEX=1'", LStr_Filename);
			string[] worksheetNames = GetWorksheetList(connectionString);
			if (worksheetNames != null)
			{
				foreach (string worksheetName in worksheetNames)
				{
					//Echo the content of each worksheet
					EchoAsCSV(connectionString, worksheetName, LStr_ExportFilename);
				}
			}
		}

		#endregion XLS

		#region Für alle gemeinsam

		/// <summary>
		/// Hilfsfunktion fuer Nachvollziehen
		/// </summary>
		/// <param name="LStr_ConnectionString"></param>
		/// <param name="worksheetName"></param>
		/// <param name="LStr_ExportFilename"></param>
		public static void EchoAsCSV(string LStr_ConnectionString, string worksheetName, string LStr_ExportFilename)
		{
			try
			{
				// The sheet name comes from the schema table and is placed in brackets, because
				// sheet names end in "$" and may contain spaces.
				OleDbDataAdapter data1 = new OleDbDataAdapter("SELECT * FROM [" + worksheetName + "]", LStr_ConnectionString);
				DataSet objDS = new DataSet();
				data1.Fill(objDS, "results");

				DataTable results = objDS.Tables["results"];
				string DataLineMask = "\"";

				string DataLine = "";

				if (results != null)
				{
					for (int i = 0; i < results.Rows.Count; i++)
					{
						for (int x = 0; x < results.Columns.Count; x++)
						{
							// Values are wrapped in quotes, and then every quote is removed. The
							// effect is that any quote characters inside a value are dropped as
							// well.
							DataLine = DataLine + "\"" + results.Rows[i].ItemArray[x] + "\";";
						}
						DataLine = DataLine + "\n";
					};
					DataLine = DataLine.Replace(DataLineMask, "");
					// Each sheet opens the export file with append = false, so with several sheets
					// the file ends up holding only the last one.
					StreamWriter sw = new StreamWriter(Help.Datum_Wandler(LStr_ExportFilename), false);

					sw.Write(DataLine);
					sw.Close();
				}
			}
			catch (Exception ex)
			{
				FIMANLogging.WriteErrorLog("ERROR", "FIMANExcelKonverter:echoAsCSV", ex);
				throw;
			}
		}

		public static string[] GetWorksheetList(string LStr_ConnectionString)
		{
			OleDbConnection conn = null;
			DataTable worksheets = null;
			try
			{
				conn = new OleDbConnection(LStr_ConnectionString);
				conn.Open();

				// Every entry returned by the Tables schema becomes a name, in schema order. An
				// empty workbook gives an empty array, not null.
				worksheets = conn.GetOleDbSchemaTable(OleDbSchemaGuid.Tables, null);
				int i = 0;
				string worksheetName;
				string[] strTest = new string[worksheets.Rows.Count];
				foreach (DataRow dataRow in worksheets.Rows)
				{
					worksheetName = dataRow["TABLE_NAME"].ToString();

					strTest[i] = worksheetName;
					i++;
				}
				return strTest;
			}
			catch (Exception ex)
			{
				FIMANLogging.WriteErrorLog("ERROR", "FIMANExcelKonverter:getWorksheetList", ex);
				throw;
			}
			finally
			{
				if (conn != null)
				{
					conn.Close();
					conn.Dispose();
				}
				if (worksheets != null)
				{
					worksheets.Dispose();
				}
			}
		}

		#endregion Für alle gemeinsam

		#region Hilfsfunktionen

		/// <summary>
		///     Konvertiert String in ein Datum oder eine Zahl mit Komma, je nach Spalte
		/// </summary>
		/// <param name="LStr_Wert">Ursprung</param>
		/// <param name="LInt_AktuelleSpalte">Ursprungsspalte</param>
		/// <returns>konvertierter Wert</returns>
		private static string GetWert(string LStr_Wert, int LInt_AktuelleSpalte, int LInt_DatumsSpalte)
		{
			string LStr_Return = LStr_Wert;
			if (LInt_AktuelleSpalte == LInt_DatumsSpalte)
			{
				try
				{
					// Only values above 35000 are treated as OLE Automation date serials and
					// turned into a short date in the current culture. Smaller values are left as
					// they are. A non-numeric text causes whatever the helper does on bad input to
					// propagate after logging.
					if (Helper.ConvertToDouble(LStr_Wert) > 35000.0)
						LStr_Return = DateTime.FromOADate(Helper.ConvertToDouble(LStr_Wert.Replace(".", ","))).ToShortDateString();
				}
				catch (Exception ex)
				{
					FIMANLogging.WriteErrorLog("ERROR", "FIMANExcelKonverter:GetWert", ex);
					throw;
				}
			}
			else
			{
				double Ldou_ret;
				// Numbers that parse under the current culture get "." replaced by ",", so "1.5"
				// becomes "1,5". Text that does not parse is returned unchanged.
				if (double.TryParse(LStr_Wert, out Ldou_ret)) LStr_Return = LStr_Wert.Replace(".", ",");
			}
			return LStr_Return;
		}

		#endregion Hilfsfunktionen

		#endregion Konvertierung
	}
}
