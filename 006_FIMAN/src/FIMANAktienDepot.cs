using System;
using System.Collections.Generic;
using System.Data;
using System.Data.Common;
using System.Data.SqlClient;
using System.Data.SqlServerCe;
using System.IO;
using System.Linq;
using System.Text.RegularExpressions;

namespace FIMAN
{
  /// <summary>
  /// One holding (Wertpapierposition) in a depot, mapped one-to-one onto a row of AKTIEN_DEPOT.
  /// Money fields are divided by the currency factor of WAEHRUNG when read, while add and Change
  /// write the property values unchanged.
  /// </summary>
  public class FIMANAktienDepot
  {
    public int NR { get; set; }
    public string Aktienfirma { get; set; }
    public string WKN { get; set; }
    public string ISIN { get; set; }
    public string Kuerzel { get; set; }
    public string Vermittler { get; set; }
    public string Info { get; set; }
    public double Kaufdatum { get; set; }
    public double Verkaufsdatum { get; set; }
    public double Verkaufspreis { get; set; }
    public double Ausgabekurs { get; set; }
    public double Nennwert { get; set; }
    public double Anzahl { get; set; }
    public double KurswertHeute { get; set; }
    public double KursdatumHeute { get; set; }
    public double KurswertGestern { get; set; }
    public double KursdatumGestern { get; set; }
    public int Index1 { get; set; }
    public int Index2 { get; set; }
    public double SummeKauf { get; set; }
    public double SummeVerkauf { get; set; }
    public int AKTIEN_ART { get; set; }
    public double EK_PAUSCH { get; set; }
    public double VK_PAUSCH { get; set; }
    public double EK_PROZENT { get; set; }
    public double VK_PROZENT { get; set; }
    public double EK_CLEARING { get; set; }
    public double VK_CLEARING { get; set; }
    public double EK_COURTAGE { get; set; }
    public double VK_COURTAGE { get; set; }
    public double VK_ZIEL { get; set; }
    public double EK_LIMIT { get; set; }
    public double STOOP_LIMIT { get; set; }
    public int DEPOT_NUMMER { get; set; }
    public bool WertIstVerkauft { get; set; }
    public bool BERECHNEN_UNTERDRÜCKEN { get; set; }
    public string WAEHRUNG { get; set; }
    public double Splittingfaktor { get; set; }
    public double Anteil { get; set; }

    /// <summary>
    /// Trims the string fields to their column lengths before any write. A failure is logged and
    /// then rethrown to the caller.
    /// </summary>
    private void Pruefen(SQLDatenbank LSQLServer)
    {
      try
      {
        this.Aktienfirma = FIMANDatenbank.LaengenPrüfung(this.Aktienfirma, 250);
        this.WKN = FIMANDatenbank.LaengenPrüfung(this.WKN, 40);
        this.ISIN = FIMANDatenbank.LaengenPrüfung(this.ISIN, 250);
        this.Kuerzel = FIMANDatenbank.LaengenPrüfung(this.Kuerzel, 250);
        this.Vermittler = FIMANDatenbank.LaengenPrüfung(this.Vermittler, 40);
        this.Info = FIMANDatenbank.LaengenPrüfung(this.Info, 40);
        this.WAEHRUNG = Helper.LaengePruefungWaehrung(this.WAEHRUNG);
      }
      catch (System.Exception ex)
      {
        FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienDepot_Stamm_pruefen", ex);
        throw;
      }
    }

    /// <summary>
    /// Takes ownership of con: the using block disposes it even when conClose does not. It returns
    /// true only after ExecuteNonQuery succeeds, and it throws on failure rather than returning
    /// false.
    /// </summary>
    private bool add(string LStr_SQL, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
    {
      bool flag = false;
      using (con)
      {
        DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
        cmd.CommandText = LStr_SQL;
        cmd.Connection = con;
        cmd.Parameters.Add(FIMANDatenbank.Parameter("@AKTIENFIRMA", DbType.String, LSQLServer, (object) this.Aktienfirma));
        cmd.Parameters.Add(FIMANDatenbank.Parameter("@WKN", DbType.String, LSQLServer, (object) this.WKN));
        cmd.Parameters.Add(FIMANDatenbank.Parameter("@ISIN", DbType.String, LSQLServer, (object) this.ISIN));
        cmd.Parameters.Add(FIMANDatenbank.Parameter("@KUERZEL", DbType.String, LSQLServer, (object) this.Kuerzel));
        cmd.Parameters.Add(FIMANDatenbank.Parameter("@VERMITTLER", DbType.String, LSQLServer, (object) this.Vermittler));
        cmd.Parameters.Add(FIMANDatenbank.Parameter("@INFO", DbType.String, LSQLServer, (object) this.Info));
        cmd.Parameters.Add(FIMANDatenbank.Parameter("@KAUFDATUM", DbType.Double, LSQLServer, (object) this.Kaufdatum));
        cmd.Parameters.Add(FIMANDatenbank.Parameter("@AUSGABEKURS", DbType.Double, LSQLServer, (object) this.Ausgabekurs));
        cmd.Parameters.Add(FIMANDatenbank.Parameter("@NENNWERT", DbType.Double, LSQLServer, (object) this.Nennwert));
        cmd.Parameters.Add(FIMANDatenbank.Parameter("@ANZAHL", DbType.Double, LSQLServer, (object) this.Anzahl));
        cmd.Parameters.Add(FIMANDatenbank.Parameter("@KURSWERT", DbType.Double, LSQLServer, (object) this.KurswertHeute));
        cmd.Parameters.Add(FIMANDatenbank.Parameter("@KURSDATUM", DbType.Double, LSQLServer, (object) this.KursdatumHeute));
        cmd.Parameters.Add(FIMANDatenbank.Parameter("@VERKAUFSDATUM", DbType.Double, LSQLServer, (object) this.Verkaufsdatum));
        cmd.Parameters.Add(FIMANDatenbank.Parameter("@VERKAUFSPREIS", DbType.Double, LSQLServer, (object) this.Verkaufspreis));
        cmd.Parameters.Add(FIMANDatenbank.Parameter("@INDEX1", DbType.Int32, LSQLServer, (object) this.Index1));
        cmd.Parameters.Add(FIMANDatenbank.Parameter("@INDEX2", DbType.Int32, LSQLServer, (object) this.Index2));
        cmd.Parameters.Add(FIMANDatenbank.Parameter("@INDEX3", DbType.Double, LSQLServer, (object) this.SummeKauf));
        cmd.Parameters.Add(FIMANDatenbank.Parameter("@INDEX4", DbType.Double, LSQLServer, (object) this.SummeVerkauf));
        cmd.Parameters.Add(FIMANDatenbank.Parameter("@AKTIEN_ART", DbType.Int32, LSQLServer, (object) this.AKTIEN_ART));
        cmd.Parameters.Add(FIMANDatenbank.Parameter("@EK_PAUSCH", DbType.Double, LSQLServer, (object) this.EK_PAUSCH));
        cmd.Parameters.Add(FIMANDatenbank.Parameter("@VK_PAUSCH", DbType.Double, LSQLServer, (object) this.VK_PAUSCH));
        cmd.Parameters.Add(FIMANDatenbank.Parameter("@EK_PROZENT", DbType.Double, LSQLServer, (object) this.EK_PROZENT));
        cmd.Parameters.Add(FIMANDatenbank.Parameter("@VK_PROZENT", DbType.Double, LSQLServer, (object) this.VK_PROZENT));
        cmd.Parameters.Add(FIMANDatenbank.Parameter("@EK_CLEARING", DbType.Double, LSQLServer, (object) this.EK_CLEARING));
        cmd.Parameters.Add(FIMANDatenbank.Parameter("@VK_CLEARING", DbType.Double, LSQLServer, (object) this.VK_CLEARING));
        cmd.Parameters.Add(FIMANDatenbank.Parameter("@EK_COURTAGE", DbType.Double, LSQLServer, (object) this.EK_COURTAGE));
        cmd.Parameters.Add(FIMANDatenbank.Parameter("@VK_COURTAGE", DbType.Double, LSQLServer, (object) this.VK_COURTAGE));
        cmd.Parameters.Add(FIMANDatenbank.Parameter("@VK_ZIEL", DbType.Double, LSQLServer, (object) this.VK_ZIEL));
        cmd.Parameters.Add(FIMANDatenbank.Parameter("@EK_LIMIT", DbType.Double, LSQLServer, (object) this.EK_LIMIT));
        cmd.Parameters.Add(FIMANDatenbank.Parameter("@STOOP_LIMIT", DbType.Double, LSQLServer, (object) this.STOOP_LIMIT));
        cmd.Parameters.Add(FIMANDatenbank.Parameter("@DEPOT_NUMMER", DbType.Int32, LSQLServer, (object) this.DEPOT_NUMMER));
        // Boolean flags are stored as integers through Help.CInt. Auslesen turns them back with
        // Convert.ToBoolean, where any non-zero value means true.
        cmd.Parameters.Add(FIMANDatenbank.Parameter("@BERECHNEN_UNTERDRÜCKEN", DbType.Int32, LSQLServer, (object) Help.CInt(this.BERECHNEN_UNTERDRÜCKEN)));
        cmd.Parameters.Add(FIMANDatenbank.Parameter("@WAEHRUNG", DbType.String, LSQLServer, (object) this.WAEHRUNG));
        cmd.Parameters.Add(FIMANDatenbank.Parameter("@Splittingfaktor", DbType.Double, LSQLServer, (object) this.Splittingfaktor));
        // WertIstVerkauft is stored in the column BESTANDS_ART. ReadListe filters on this column
        // to separate sold holdings from current ones.
        cmd.Parameters.Add(FIMANDatenbank.Parameter("@BESTANDS_ART", DbType.Int32, LSQLServer, (object) Help.CInt(this.WertIstVerkauft)));
        bool flag2 = false;
        try
        {
          FIMANDatenbank.GetTimeout(cmd, LMandant);
          flag2 = FIMANDatenbank.conOpen(con);
          cmd.ExecuteNonQuery();
          flag = true;
        }
        catch (System.Exception ex)
        {
          flag = false;
          FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienDepot_add", ex);
          throw;
        }
        finally
        {
          // flag2 tells conClose whether this method opened the connection, so a connection that
          // was already open is left open.
          FIMANDatenbank.conClose(flag2, con);
        }
      }
      return flag;
    }

    /// <summary>
    /// The column list and the VALUES list must stay in the same order and stay in step with the
    /// parameters added in add. NR is not inserted, so the database assigns it.
    /// </summary>
    public bool Add(SQLDatenbank LSQLServer, FIMANMandant LMandant)
    {
      string LStr_SQL = "";
      string str = LStr_SQL + "INSERT INTO [AKTIEN_DEPOT] (";
      string LStr_SQL1 = str + "AKTIENFIRMA ," + "WKN ," + "ISIN ," + "KUERZEL ," + "VERMITTLER ," + "INFO ," + "KAUFDATUM ," + "AUSGABEKURS ," + "NENNWERT ," + "ANZAHL ," + "KURSWERT ," + "KURSDATUM ," + "VERKAUFSDATUM ," + "VERKAUFSPREIS ," + "INDEX1 ," + "INDEX2 ," + "INDEX3 ," + "INDEX4 ," + "AKTIEN_ART ," + "EK_PAUSCH ," + "VK_PAUSCH ," + "EK_PROZENT ," + "VK_PROZENT ," + "EK_CLEARING ," + "VK_CLEARING ," + "EK_COURTAGE ," + "VK_COURTAGE ," + "VK_ZIEL ," + "EK_LIMIT ," + "STOOP_LIMIT ," + "DEPOT_NUMMER ," + "BERECHNEN_UNTERDRÜCKEN ," + "WAEHRUNG ," + "Splittingfaktor ," + "BESTANDS_ART )" + "Values (" + "@AKTIENFIRMA ," + "@WKN ," + "@ISIN ," + "@KUERZEL ," + "@VERMITTLER ," + "@INFO ," + "@KAUFDATUM ," + "@AUSGABEKURS ," + "@NENNWERT ," + "@ANZAHL ," + "@KURSWERT ," + "@KURSDATUM ," + "@VERKAUFSDATUM ," + "@VERKAUFSPREIS ," + "@INDEX1 ," + "@INDEX2 ," + "@INDEX3 ," + "@INDEX4 ," + "@AKTIEN_ART ," + "@EK_PAUSCH ," + "@VK_PAUSCH ," + "@EK_PROZENT ," + "@VK_PROZENT ," + "@EK_CLEARING ," + "@VK_CLEARING ," + "@EK_COURTAGE ," + "@VK_COURTAGE ," + "@VK_ZIEL ," + "@EK_LIMIT ," + "@STOOP_LIMIT ," + "@DEPOT_NUMMER ," + "@BERECHNEN_UNTERDRÜCKEN ," + "@WAEHRUNG ," + "@Splittingfaktor ," + "@BESTANDS_ART" + " )";
      this.Pruefen(LSQLServer);
      DbConnection connection = FIMANDatenbank.GetConnection(LSQLServer);
      return this.add(LStr_SQL1, connection, LMandant, LSQLServer);
    }

    private bool Change(string LStr_SQL, DbConnection con, FIMANMandant LMandant, SQLDatenbank LSQLServer)
    {
      bool flag = false;
      using (con)
      {
        DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
        cmd.CommandText = LStr_SQL;
        cmd.Connection = con;
        cmd.Parameters.Add(FIMANDatenbank.Parameter("@AKTIENFIRMA", DbType.String, LSQLServer, (object) this.Aktienfirma));
        cmd.Parameters.Add(FIMANDatenbank.Parameter("@WKN", DbType.String, LSQLServer, (object) this.WKN));
        cmd.Parameters.Add(FIMANDatenbank.Parameter("@ISIN", DbType.String, LSQLServer, (object) this.ISIN));
        cmd.Parameters.Add(FIMANDatenbank.Parameter("@KUERZEL", DbType.String, LSQLServer, (object) this.Kuerzel));
        cmd.Parameters.Add(FIMANDatenbank.Parameter("@VERMITTLER", DbType.String, LSQLServer, (object) this.Vermittler));
        cmd.Parameters.Add(FIMANDatenbank.Parameter("@INFO", DbType.String, LSQLServer, (object) this.Info));
        cmd.Parameters.Add(FIMANDatenbank.Parameter("@KAUFDATUM", DbType.Double, LSQLServer, (object) this.Kaufdatum));
        cmd.Parameters.Add(FIMANDatenbank.Parameter("@AUSGABEKURS", DbType.Double, LSQLServer, (object) this.Ausgabekurs));
        cmd.Parameters.Add(FIMANDatenbank.Parameter("@NENNWERT", DbType.Double, LSQLServer, (object) this.Nennwert));
        cmd.Parameters.Add(FIMANDatenbank.Parameter("@ANZAHL", DbType.Double, LSQLServer, (object) this.Anzahl));
        cmd.Parameters.Add(FIMANDatenbank.Parameter("@KURSWERT", DbType.Double, LSQLServer, (object) this.KurswertHeute));
        cmd.Parameters.Add(FIMANDatenbank.Parameter("@KURSDATUM", DbType.Double, LSQLServer, (object) this.KursdatumHeute));
        cmd.Parameters.Add(FIMANDatenbank.Parameter("@VERKAUFSDATUM", DbType.Double, LSQLServer, (object) this.Verkaufsdatum));
        cmd.Parameters.Add(FIMANDatenbank.Parameter("@VERKAUFSPREIS", DbType.Double, LSQLServer, (object) this.Verkaufspreis));
        cmd.Parameters.Add(FIMANDatenbank.Parameter("@INDEX1", DbType.Int32, LSQLServer, (object) this.Index1));
        cmd.Parameters.Add(FIMANDatenbank.Parameter("@INDEX2", DbType.Int32, LSQLServer, (object) this.Index2));
        cmd.Parameters.Add(FIMANDatenbank.Parameter("@INDEX3", DbType.Double, LSQLServer, (object) this.SummeKauf));
        cmd.Parameters.Add(FIMANDatenbank.Parameter("@INDEX4", DbType.Double, LSQLServer, (object) this.SummeVerkauf));
        cmd.Parameters.Add(FIMANDatenbank.Parameter("@AKTIEN_ART", DbType.Int32, LSQLServer, (object) this.AKTIEN_ART));
        cmd.Parameters.Add(FIMANDatenbank.Parameter("@EK_PAUSCH", DbType.Double, LSQLServer, (object) this.EK_PAUSCH));
        cmd.Parameters.Add(FIMANDatenbank.Parameter("@VK_PAUSCH", DbType.Double, LSQLServer, (object) this.VK_PAUSCH));
        cmd.Parameters.Add(FIMANDatenbank.Parameter("@EK_PROZENT", DbType.Double, LSQLServer, (object) this.EK_PROZENT));
        cmd.Parameters.Add(FIMANDatenbank.Parameter("@VK_PROZENT", DbType.Double, LSQLServer, (object) this.VK_PROZENT));
        cmd.Parameters.Add(FIMANDatenbank.Parameter("@EK_CLEARING", DbType.Double, LSQLServer, (object) this.EK_CLEARING));
        cmd.Parameters.Add(FIMANDatenbank.Parameter("@VK_CLEARING", DbType.Double, LSQLServer, (object) this.VK_CLEARING));
        cmd.Parameters.Add(FIMANDatenbank.Parameter("@EK_COURTAGE", DbType.Double, LSQLServer, (object) this.EK_COURTAGE));
        cmd.Parameters.Add(FIMANDatenbank.Parameter("@VK_COURTAGE", DbType.Double, LSQLServer, (object) this.VK_COURTAGE));
        cmd.Parameters.Add(FIMANDatenbank.Parameter("@VK_ZIEL", DbType.Double, LSQLServer, (object) this.VK_ZIEL));
        cmd.Parameters.Add(FIMANDatenbank.Parameter("@EK_LIMIT", DbType.Double, LSQLServer, (object) this.EK_LIMIT));
        cmd.Parameters.Add(FIMANDatenbank.Parameter("@STOOP_LIMIT", DbType.Double, LSQLServer, (object) this.STOOP_LIMIT));
        cmd.Parameters.Add(FIMANDatenbank.Parameter("@DEPOT_NUMMER", DbType.Int32, LSQLServer, (object) this.DEPOT_NUMMER));
        cmd.Parameters.Add(FIMANDatenbank.Parameter("@BERECHNEN_UNTERDRÜCKEN", DbType.Int32, LSQLServer, (object) Help.CInt(this.BERECHNEN_UNTERDRÜCKEN)));
        cmd.Parameters.Add(FIMANDatenbank.Parameter("@WAEHRUNG", DbType.String, LSQLServer, (object) this.WAEHRUNG));
        cmd.Parameters.Add(FIMANDatenbank.Parameter("@Splittingfaktor", DbType.Double, LSQLServer, (object) this.Splittingfaktor));
        cmd.Parameters.Add(FIMANDatenbank.Parameter("@BESTANDS_ART", DbType.Int32, LSQLServer, (object) Help.CInt(this.WertIstVerkauft)));
        cmd.Parameters.Add(FIMANDatenbank.Parameter("@NR", DbType.Int32, LSQLServer, (object) this.NR));
        bool flag2 = false;
        try
        {
          FIMANDatenbank.GetTimeout(cmd, LMandant);
          flag2 = FIMANDatenbank.conOpen(con);
          cmd.ExecuteNonQuery();
          flag = true;
        }
        catch (System.Exception ex)
        {
          flag = false;
          FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienDepot_change", ex);
          throw;
        }
        finally
        {
          FIMANDatenbank.conClose(flag2, con);
        }
      }
      return flag;
    }

    public static bool Delete(int LInt_DatensatzNummer, SQLDatenbank LSQLServer, FIMANMandant LMandant)
    {
      bool flag = false;
      try
      {
        // NR is an int, so the concatenated text can only be a number.
        flag = FIMANDatenbank.Datenbank_Befehl("Delete from AKTIEN_DEPOT where NR = " + LInt_DatensatzNummer.ToString(), LSQLServer, LMandant);
      }
      catch (System.Exception ex)
      {
        FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienDepot_delete", ex);
        throw;
      }
      return flag;
    }

    public bool Change(SQLDatenbank LSQLServer, FIMANMandant LMandant)
    {
      string LStr_SQL = "";
      string str1 = LStr_SQL + "Update [AKTIEN_DEPOT] set ";
      string str2 = str1 + "AKTIENFIRMA =              @AKTIENFIRMA," + "WKN =                      @WKN," + "ISIN =                     @ISIN," + "KUERZEL =                  @KUERZEL," + "VERMITTLER =               @VERMITTLER," + "INFO =                     @INFO," + "KAUFDATUM =                @KAUFDATUM," + "AUSGABEKURS =              @AUSGABEKURS," + "NENNWERT =                 @NENNWERT," + "ANZAHL =                   @ANZAHL," + "KURSWERT =                 @KURSWERT," + "KURSDATUM =                @KURSDATUM," + "VERKAUFSDATUM =            @VERKAUFSDATUM," + "VERKAUFSPREIS =            @VERKAUFSPREIS," + "INDEX1 =                   @INDEX1," + "INDEX2 =                   @INDEX2," + "INDEX3 =                   @INDEX3," + "INDEX4 =                   @INDEX4," + "AKTIEN_ART =               @AKTIEN_ART," + "EK_PAUSCH =                @EK_PAUSCH," + "VK_PAUSCH =                @VK_PAUSCH," + "EK_PROZENT =               @EK_PROZENT," + "VK_PROZENT =               @VK_PROZENT," + "EK_CLEARING =              @EK_CLEARING," + "VK_CLEARING =              @VK_CLEARING," + "EK_COURTAGE =              @EK_COURTAGE," + "VK_COURTAGE =              @VK_COURTAGE," + "VK_ZIEL =                  @VK_ZIEL," + "EK_LIMIT =                 @EK_LIMIT," + "STOOP_LIMIT =              @STOOP_LIMIT," + "DEPOT_NUMMER =             @DEPOT_NUMMER," + "BERECHNEN_UNTERDRÜCKEN =   @BERECHNEN_UNTERDRÜCKEN," + "WAEHRUNG =                 @WAEHRUNG," + "Splittingfaktor =          @Splittingfaktor," + "BESTANDS_ART =             @BESTANDS_ART ";
      string LStr_SQL1 = str2 + "WHERE NR =                 @NR";
      bool flag = false;
      this.Pruefen(LSQLServer);
      // An object that has not been stored yet (NR of 0 or less) is never updated, and the method
      // returns false. Pruefen has still trimmed its fields.
      if (this.NR > 0)
      {
        DbConnection connection = FIMANDatenbank.GetConnection(LSQLServer);
        flag = this.Change(LStr_SQL1, connection, LMandant, LSQLServer);
      }
      return flag;
    }

    /// <summary>
    /// The sort text is placed directly into ORDER BY, so only word characters, whitespace, commas,
    /// brackets and dots are allowed. Anything else, or an empty value, falls back to NR.
    /// </summary>
    private static string SortierungPruefen(string LStr_Sortierung)
    {
      if (string.IsNullOrWhiteSpace(LStr_Sortierung) || !Regex.IsMatch(LStr_Sortierung, @"^[\w\s,\[\]\.]+$"))
        return "NR";
      return LStr_Sortierung;
    }

    private static List<FIMANAktienDepot> ReadListe(string SQL, int LInt_Währung_Nr, SQLDatenbank LSQLServer, SqlCeConnection con, List<SqlCeParameter> ParameterListe, FIMANMandant LMandant)
    {
      List<FIMANAktienDepot> LAktienDepotListe = new List<FIMANAktienDepot>();
      SqlCeCommand cmd = new SqlCeCommand();
      foreach (SqlCeParameter parameter in ParameterListe)
        cmd.Parameters.Add(FIMANDatenbank.Parameter(parameter.ParameterName, parameter.Value));
      cmd.Connection = con;
      bool LBoo_Open = false;
      try
      {
        FIMANDatenbank.GetTimeout(cmd, LMandant);
        cmd.CommandText = SQL;
        LBoo_Open = FIMANDatenbank.conOpen(con);
        LAktienDepotListe = FIMANAktienDepot.Auslesen(LInt_Währung_Nr, (DbCommand) cmd, LSQLServer, LMandant);
      }
      catch (System.Exception ex)
      {
        FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienDepot_readListe", ex);
        throw;
      }
      finally
      {
        FIMANDatenbank.conClose(LBoo_Open, con);
      }
      return LAktienDepotListe;
    }

    private static List<FIMANAktienDepot> ReadListe(string SQL, int LInt_Währung_Nr, SQLDatenbank LSQLServer, SqlConnection con, List<SqlParameter> ParameterListe, FIMANMandant LMandant)
    {
      List<FIMANAktienDepot> LAktienDepotListe = new List<FIMANAktienDepot>();
      SqlCommand cmd = new SqlCommand();
      foreach (SqlParameter parameter in ParameterListe)
        cmd.Parameters.Add(FIMANDatenbank.Parameter(parameter.ParameterName, parameter.SqlDbType, parameter.Value));
      cmd.Connection = con;
      bool LBoo_Open = false;
      try
      {
        FIMANDatenbank.GetTimeout(cmd, LMandant);
        cmd.CommandText = SQL;
        LBoo_Open = FIMANDatenbank.conOpen(con);
        LAktienDepotListe = FIMANAktienDepot.Auslesen(LInt_Währung_Nr, (DbCommand) cmd, LSQLServer, LMandant);
      }
      catch (System.Exception ex)
      {
        FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienDepot_readListe", ex);
        throw;
      }
      finally
      {
        FIMANDatenbank.conClose(LBoo_Open, con);
      }
      return LAktienDepotListe;
    }

    private static List<FIMANAktienDepot> ReadListe(string LStr_SQL, int LInt_Währung_Nr, SQLDatenbank LSQLServer, DbConnection con, List<DbParameter> ParameterListe, FIMANMandant LMandant)
    {
      List<FIMANAktienDepot> LAktienDepotListe = new List<FIMANAktienDepot>();
      DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
      foreach (DbParameter parameter in ParameterListe)
        cmd.Parameters.Add(FIMANDatenbank.Parameter(parameter.ParameterName, parameter.DbType, LSQLServer, parameter.Value));
      cmd.Connection = con;
      bool LBoo_Open = false;
      try
      {
        FIMANDatenbank.GetTimeout(cmd, LMandant);
        cmd.CommandText = LStr_SQL;
        LBoo_Open = FIMANDatenbank.conOpen(con);
        LAktienDepotListe = FIMANAktienDepot.Auslesen(LInt_Währung_Nr, cmd, LSQLServer, LMandant);
      }
      catch (System.Exception ex)
      {
        FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienDepot_readListe", ex);
        throw;
      }
      finally
      {
        FIMANDatenbank.conClose(LBoo_Open, con);
      }
      return LAktienDepotListe;
    }

    /// <summary>
    /// Lists holdings across all depots, filtered only by sold or not sold.
    /// </summary>
    public static List<FIMANAktienDepot> ReadListe(SQLDatenbank LSQLServer, bool LBoo_VerkaufteAnzeigen, int LInt_Währung_Nr, FIMANMandant LMandant, string LStr_Sortierung)
    {
      List<FIMANAktienDepot> LAktienDepotListe = new List<FIMANAktienDepot>();
      string LStr_SQL = "Select * from [AKTIEN_DEPOT]  WHERE BESTANDS_ART = @Bestands_Art  order by " + FIMANAktienDepot.SortierungPruefen(LStr_Sortierung);
      DbConnection connection = FIMANDatenbank.GetConnection(LSQLServer);
      List<DbParameter> dbParameterList = new List<DbParameter>();
      // The flag is bound as DbType.Boolean, while the depot-specific overload binds the same
      // column as an Int.
      dbParameterList.Add(FIMANDatenbank.Parameter("@Bestands_Art", DbType.Boolean, LSQLServer, (object) LBoo_VerkaufteAnzeigen));
      List<DbParameter> ParameterListe = dbParameterList;
      return FIMANAktienDepot.ReadListe(LStr_SQL, LInt_Währung_Nr, LSQLServer, connection, ParameterListe, LMandant);
    }

    /// <summary>
    /// Chooses the provider-specific ReadListe for SQL Server or SQL Server Compact. For any other
    /// DatenbankFormat nothing is read and an empty list is returned.
    /// </summary>
    public static List<FIMANAktienDepot> ReadListe(int LInt_DepotNummer, bool LBoo_VerkaufteAnzeigen, SQLDatenbank LSQLServer, int LInt_Währung_Nr, FIMANMandant LMandant, string LStr_Sortierung)
    {
      string SQL = "";
      string str = SQL + "Select * from [AKTIEN_DEPOT]  where DEPOT_NUMMER = @DEPOT_NUMMER " + " AND BESTANDS_ART = @BESTANDS_ART " + " order by " + FIMANAktienDepot.SortierungPruefen(LStr_Sortierung);
      List<FIMANAktienDepot> LAktienDepotListe = new List<FIMANAktienDepot>();
      switch (LSQLServer.SQLDatenbankFormat)
      {
        case DatenbankFormat.SQL2005Express_1:
        case DatenbankFormat.SQL2005Server_2:
          SqlConnection connectionSql = FIMANDatenbank.GetConnectionSql(LSQLServer);
          List<SqlParameter> sqlParameterList = new List<SqlParameter>();
          sqlParameterList.Add(FIMANDatenbank.Parameter("@DEPOT_NUMMER", SqlDbType.Int, (object) LInt_DepotNummer));
          // The bool value is passed into an Int-typed parameter, so the conversion is left to the
          // provider.
          sqlParameterList.Add(FIMANDatenbank.Parameter("@BESTANDS_ART", SqlDbType.Int, (object) LBoo_VerkaufteAnzeigen));
          List<SqlParameter> ParameterListe1 = sqlParameterList;
          LAktienDepotListe = FIMANAktienDepot.ReadListe(str, LInt_Währung_Nr, LSQLServer, connectionSql, ParameterListe1, LMandant);
          break;
        case DatenbankFormat.SQLCompact_5:
          SqlCeConnection connectionSqlCe = FIMANDatenbank.GetConnectionSqlCe(LSQLServer);
          List<SqlCeParameter> sqlCeParameterList = new List<SqlCeParameter>();
          sqlCeParameterList.Add(FIMANDatenbank.Parameter("@DEPOT_NUMMER", (object) LInt_DepotNummer));
          sqlCeParameterList.Add(FIMANDatenbank.Parameter("@BESTANDS_ART", (object) LBoo_VerkaufteAnzeigen));
          List<SqlCeParameter> ParameterListe2 = sqlCeParameterList;
          LAktienDepotListe = FIMANAktienDepot.ReadListe(str, LInt_Währung_Nr, LSQLServer, connectionSqlCe, ParameterListe2, LMandant);
          break;
      }
      return LAktienDepotListe;
    }

    /// <summary>
    /// AktieSPLITTINGFAKTOR is not used here; the factor comes from the stored row. The method
    /// returns false when no row has this NR.
    /// </summary>
    public bool Read(int LInt_Nr, SQLDatenbank LSQLServer, double AktieSPLITTINGFAKTOR, int LInt_Währung_Nr, FIMANMandant LMandant)
    {
      bool flag = false;
      try
      {
        string LStr_SQL = "";
        string LStr_SQL1 = LStr_SQL + "Select * from [AKTIEN_DEPOT]  where NR = @NR";
        DbCommand LCom_Befehl = FIMANDatenbank.Command(LSQLServer);
        DbConnection LCon_Verbindung = FIMANDatenbank.GetConnection(LSQLServer);
        LCom_Befehl.Connection = LCon_Verbindung;
        bool flag2 = false;
        try
        {
          FIMANDatenbank.GetTimeout(LCom_Befehl, LMandant);
          LCom_Befehl.CommandText = LStr_SQL1;
          LCom_Befehl.Parameters.Add(FIMANDatenbank.Parameter("@NR", DbType.Int32, LSQLServer, (object) LInt_Nr));
          flag2 = FIMANDatenbank.conOpen(LCon_Verbindung);
          flag = this.Auslesen(LCom_Befehl, LSQLServer, LInt_Währung_Nr, LMandant);
        }
        catch (System.Exception ex)
        {
          flag = false;
          FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienDepot_read", ex);
          throw;
        }
        finally
        {
          FIMANDatenbank.conClose(flag2, LCon_Verbindung);
        }
      }
      catch (System.Exception)
      {
        throw;
      }
      return flag;
    }

    /// <summary>
    /// Builds one object per row and looks up today's and the previous closing price for each.
    /// Consecutive rows with the same Aktienfirma, ISIN, WKN, Kuerzel, WAEHRUNG, Splittingfaktor and
    /// AKTIEN_ART reuse the prices of the row before, so the lookup
    /// runs once per run of equal names. This only saves work when the sort order groups equal
    /// names together.
    /// </summary>
    private static List<FIMANAktienDepot> Auslesen(int LInt_Währung_Nr, DbCommand cmd, SQLDatenbank LSQLServer, FIMANMandant LMandant)
    {
      string LStr_Schluessel_davor = "";
      double LDoub_Tageskurs = 0.0;
      double num1 = 0.0;
      double num2 = 0.0;
      double num3 = 0.0;
      List<FIMANAktienDepot> depotList = new List<FIMANAktienDepot>();
      DbDataReader dbDataReader = null;
      try
      {
        dbDataReader = cmd.ExecuteReader();
        while (dbDataReader.Read())
        {
          FIMANAktienDepot fimanAktienDepot = new FIMANAktienDepot();
          fimanAktienDepot.Aktienfirma = FIMANDatenbank.StringMyDataReader(dbDataReader, "Aktienfirma");
          fimanAktienDepot.WAEHRUNG = FIMANDatenbank.StringMyDataReader(dbDataReader, "WAEHRUNG");
          fimanAktienDepot.WKN = FIMANDatenbank.StringMyDataReader(dbDataReader, "WKN");
          fimanAktienDepot.ISIN = FIMANDatenbank.StringMyDataReader(dbDataReader, "ISIN");
          fimanAktienDepot.Kuerzel = FIMANDatenbank.StringMyDataReader(dbDataReader, "Kuerzel");
          fimanAktienDepot.Vermittler = FIMANDatenbank.StringMyDataReader(dbDataReader, "Vermittler");
          fimanAktienDepot.Info = FIMANDatenbank.StringMyDataReader(dbDataReader, "Info");
          fimanAktienDepot.Kaufdatum = FIMANDatenbank.DoubleMyDataReader(dbDataReader, "Kaufdatum");
          fimanAktienDepot.Ausgabekurs = FIMANDatenbank.DoubleMyDataReader(dbDataReader, "Ausgabekurs");
          // Example: if the stored value is 150 and the factor for WAEHRUNG is 100, the property
          // holds 1.5.
          fimanAktienDepot.Ausgabekurs = fimanAktienDepot.Ausgabekurs / Helper.WaehrungsFaktor(fimanAktienDepot.WAEHRUNG);
          fimanAktienDepot.Nennwert = FIMANDatenbank.DoubleMyDataReader(dbDataReader, "Nennwert");
          fimanAktienDepot.Anzahl = FIMANDatenbank.DoubleMyDataReader(dbDataReader, "Anzahl");
          fimanAktienDepot.Splittingfaktor = FIMANDatenbank.DoubleMyDataReader(dbDataReader, "Splittingfaktor");
          // A stored splitting factor of 0 is treated as "no split" (1.0), so the price lookup
          // below never receives a zero factor.
          if (fimanAktienDepot.Splittingfaktor == 0.0)
            fimanAktienDepot.Splittingfaktor = 1.0;
          fimanAktienDepot.Verkaufsdatum = FIMANDatenbank.DoubleMyDataReader(dbDataReader, "Verkaufsdatum");
          fimanAktienDepot.Verkaufspreis = FIMANDatenbank.DoubleMyDataReader(dbDataReader, "Verkaufspreis") / Helper.WaehrungsFaktor(fimanAktienDepot.WAEHRUNG);
          fimanAktienDepot.Index1 = FIMANDatenbank.IntMyDataReader(dbDataReader, "Index1");
          fimanAktienDepot.Index2 = FIMANDatenbank.IntMyDataReader(dbDataReader, "Index2");
          fimanAktienDepot.SummeKauf = FIMANDatenbank.DoubleMyDataReader(dbDataReader, "Index3");
          fimanAktienDepot.SummeVerkauf = FIMANDatenbank.DoubleMyDataReader(dbDataReader, "Index4");
          fimanAktienDepot.AKTIEN_ART = FIMANDatenbank.IntMyDataReader(dbDataReader, "AKTIEN_ART");
          fimanAktienDepot.EK_PAUSCH = FIMANDatenbank.DoubleMyDataReader(dbDataReader, "EK_PAUSCH") / Helper.WaehrungsFaktor(fimanAktienDepot.WAEHRUNG);
          fimanAktienDepot.VK_PAUSCH = FIMANDatenbank.DoubleMyDataReader(dbDataReader, "VK_PAUSCH") / Helper.WaehrungsFaktor(fimanAktienDepot.WAEHRUNG);
          fimanAktienDepot.EK_PROZENT = FIMANDatenbank.DoubleMyDataReader(dbDataReader, "EK_PROZENT");
          fimanAktienDepot.VK_PROZENT = FIMANDatenbank.DoubleMyDataReader(dbDataReader, "VK_PROZENT");
          fimanAktienDepot.EK_CLEARING = FIMANDatenbank.DoubleMyDataReader(dbDataReader, "EK_CLEARING") / Helper.WaehrungsFaktor(fimanAktienDepot.WAEHRUNG);
          fimanAktienDepot.VK_CLEARING = FIMANDatenbank.DoubleMyDataReader(dbDataReader, "VK_CLEARING") / Helper.WaehrungsFaktor(fimanAktienDepot.WAEHRUNG);
          fimanAktienDepot.EK_COURTAGE = FIMANDatenbank.DoubleMyDataReader(dbDataReader, "EK_COURTAGE") / Helper.WaehrungsFaktor(fimanAktienDepot.WAEHRUNG);
          fimanAktienDepot.VK_COURTAGE = FIMANDatenbank.DoubleMyDataReader(dbDataReader, "VK_COURTAGE") / Helper.WaehrungsFaktor(fimanAktienDepot.WAEHRUNG);
          fimanAktienDepot.VK_ZIEL = FIMANDatenbank.DoubleMyDataReader(dbDataReader, "VK_ZIEL") / Helper.WaehrungsFaktor(fimanAktienDepot.WAEHRUNG);
          fimanAktienDepot.EK_LIMIT = FIMANDatenbank.DoubleMyDataReader(dbDataReader, "EK_LIMIT") / Helper.WaehrungsFaktor(fimanAktienDepot.WAEHRUNG);
          fimanAktienDepot.STOOP_LIMIT = FIMANDatenbank.DoubleMyDataReader(dbDataReader, "STOOP_LIMIT") / Helper.WaehrungsFaktor(fimanAktienDepot.WAEHRUNG);
          fimanAktienDepot.DEPOT_NUMMER = FIMANDatenbank.IntMyDataReader(dbDataReader, "DEPOT_NUMMER");
          fimanAktienDepot.BERECHNEN_UNTERDRÜCKEN = Convert.ToBoolean(FIMANDatenbank.IntMyDataReader(dbDataReader, "BERECHNEN_UNTERDRÜCKEN"));
          fimanAktienDepot.WertIstVerkauft = Convert.ToBoolean(FIMANDatenbank.IntMyDataReader(dbDataReader, "BESTANDS_ART"));
          fimanAktienDepot.NR = FIMANDatenbank.IntMyDataReader(dbDataReader, "NR");
          fimanAktienDepot.KurswertGestern = 0.0;
          fimanAktienDepot.KursdatumGestern = 0.0;
          fimanAktienDepot.KurswertHeute = 0.0;
          fimanAktienDepot.KurswertGestern = 0.0;
          // LStr_Schluessel_davor starts as "", so the first row always triggers a lookup. The key
          // holds every value the lookup depends on, so holdings that only share a company name get
          // their own prices.
          string LStr_Schluessel = fimanAktienDepot.Aktienfirma + ";" + fimanAktienDepot.ISIN + ";" + fimanAktienDepot.WKN + ";" + fimanAktienDepot.Kuerzel + ";" + fimanAktienDepot.WAEHRUNG + ";" + fimanAktienDepot.Splittingfaktor.ToString() + ";" + fimanAktienDepot.AKTIEN_ART.ToString();
          if (LStr_Schluessel != LStr_Schluessel_davor)
          {
            FIMANAktienKurs fimanAktienKurs1 = new FIMANAktienKurs();
            // Trim is called on ISIN, WKN and Kuerzel. StringMyDataReader must return a non-null
            // string for these columns, or this line throws for the row.
            if (fimanAktienKurs1.ReadIsinWknKuerzelDatum(fimanAktienDepot.ISIN.Trim(), fimanAktienDepot.WKN.Trim(), fimanAktienDepot.Kuerzel.Trim(), fimanAktienDepot.WAEHRUNG, System.DateTime.Now, 1, LSQLServer, fimanAktienDepot.Splittingfaktor, fimanAktienDepot.AKTIEN_ART, LMandant))
            {
              fimanAktienDepot.KursdatumHeute = fimanAktienKurs1.DATUM;
              fimanAktienDepot.KurswertHeute = fimanAktienKurs1.KursClose;
            }
            else
            {
              fimanAktienDepot.KursdatumHeute = 0.0;
              fimanAktienDepot.KurswertHeute = 0.0;
            }
            FIMANAktienKurs fimanAktienKurs2 = new FIMANAktienKurs();
            // The second lookup is keyed on the date returned by the first one, not on today. When
            // the first lookup fails, fimanAktienKurs1.KursDatum stays at whatever a fresh
            // FIMANAktienKurs holds.
            if (fimanAktienKurs2.ReadIsinWknKuerzelDatum(fimanAktienDepot.ISIN.Trim(), fimanAktienDepot.WKN.Trim(), fimanAktienDepot.Kuerzel.Trim(), fimanAktienDepot.WAEHRUNG, fimanAktienKurs1.KursDatum, 1, LSQLServer, fimanAktienDepot.Splittingfaktor, fimanAktienDepot.AKTIEN_ART, LMandant))
            {
              fimanAktienDepot.KurswertGestern = fimanAktienKurs2.KursClose;
              fimanAktienDepot.KursdatumGestern = fimanAktienKurs2.DATUM;
            }
            else
            {
              fimanAktienDepot.KurswertGestern = 0.0;
              fimanAktienDepot.KursdatumGestern = 0.0;
            }
          }
          else
          {
            fimanAktienDepot.KursdatumHeute = LDoub_Tageskurs;
            fimanAktienDepot.KurswertHeute = num1;
            fimanAktienDepot.KurswertGestern = num2;
            fimanAktienDepot.KursdatumGestern = num3;
          }
          LStr_Schluessel_davor = LStr_Schluessel;
          LDoub_Tageskurs = fimanAktienDepot.KursdatumHeute;
          num1 = fimanAktienDepot.KurswertHeute;
          num2 = fimanAktienDepot.KurswertGestern;
          num3 = fimanAktienDepot.KursdatumGestern;
          // Rows with NR of 0 or less are skipped, but they still update the cached prices used by
          // the following row.
          if (fimanAktienDepot.NR > 0)
            depotList.Add(fimanAktienDepot);
        }
        dbDataReader.Close();
      }
      catch (System.Exception ex)
      {
        FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienDepot_auslesen", ex);
        throw;
      }
      finally
      {
        if (dbDataReader != null)
          dbDataReader.Close();
      }
      return depotList;
    }

    /// <summary>
    /// Fills this instance from the reader. If several rows match, the last row wins, because each
    /// row clears all fields first through Depot_leer. The method returns false only when no row
    /// was read.
    /// </summary>
    private bool Auslesen(DbCommand cmd, SQLDatenbank LSQLServer, int LInt_Währung_Nr, FIMANMandant LMandant)
    {
      bool flag = false;
      DbDataReader dbDataReader = null;
      try
      {
        dbDataReader = cmd.ExecuteReader();
        while (dbDataReader.Read())
        {
          this.Depot_leer();
          this.Aktienfirma = FIMANDatenbank.StringMyDataReader(dbDataReader, "Aktienfirma");
          this.WAEHRUNG = FIMANDatenbank.StringMyDataReader(dbDataReader, "WAEHRUNG");
          this.WKN = FIMANDatenbank.StringMyDataReader(dbDataReader, "WKN");
          this.ISIN = FIMANDatenbank.StringMyDataReader(dbDataReader, "ISIN");
          this.Kuerzel = FIMANDatenbank.StringMyDataReader(dbDataReader, "Kuerzel");
          this.Vermittler = FIMANDatenbank.StringMyDataReader(dbDataReader, "Vermittler");
          this.Info = FIMANDatenbank.StringMyDataReader(dbDataReader, "Info");
          this.Kaufdatum = FIMANDatenbank.DoubleMyDataReader(dbDataReader, "Kaufdatum");
          this.Ausgabekurs = FIMANDatenbank.DoubleMyDataReader(dbDataReader, "Ausgabekurs");
          this.Ausgabekurs /= Helper.WaehrungsFaktor(this.WAEHRUNG);
          this.Nennwert = FIMANDatenbank.DoubleMyDataReader(dbDataReader, "Nennwert");
          // In this single-record path Nennwert is also divided by the currency factor. The list
          // path keeps Nennwert as stored.
          this.Nennwert /= Helper.WaehrungsFaktor(this.WAEHRUNG);
          this.Anzahl = FIMANDatenbank.DoubleMyDataReader(dbDataReader, "Anzahl");
          this.Splittingfaktor = FIMANDatenbank.DoubleMyDataReader(dbDataReader, "Splittingfaktor");
          if (this.Splittingfaktor == 0.0)
            this.Splittingfaktor = 1.0;
          // AKTIEN_ART is read from this row before the price lookup, so the lookup uses the
          // row's kind.
          this.AKTIEN_ART = FIMANDatenbank.IntMyDataReader(dbDataReader, "AKTIEN_ART");
          FIMANAktienKurs fimanAktienKurs1 = new FIMANAktienKurs();
          if (fimanAktienKurs1.ReadIsinWknKuerzelDatum(this.ISIN.Trim(), this.WKN.Trim(), this.Kuerzel.Trim(), this.WAEHRUNG, System.DateTime.Now, 1, LSQLServer, this.Splittingfaktor, this.AKTIEN_ART, LMandant))
          {
            this.KursdatumHeute = fimanAktienKurs1.DATUM;
            this.KurswertHeute = fimanAktienKurs1.KursClose;
          }
          else
          {
            this.KursdatumHeute = 0.0;
            this.KurswertHeute = 0.0;
          }
          FIMANAktienKurs fimanAktienKurs2 = new FIMANAktienKurs();
          if (fimanAktienKurs2.ReadIsinWknKuerzelDatum(this.ISIN.Trim(), this.WKN.Trim(), this.Kuerzel.Trim(), this.WAEHRUNG, fimanAktienKurs1.KursDatum, 1, LSQLServer, this.Splittingfaktor, this.AKTIEN_ART, LMandant))
          {
            this.KurswertGestern = fimanAktienKurs2.KursClose;
            this.KursdatumGestern = fimanAktienKurs2.DATUM;
          }
          else
          {
            this.KurswertGestern = 0.0;
            this.KursdatumGestern = 0.0;
          }
          this.Verkaufsdatum = FIMANDatenbank.DoubleMyDataReader(dbDataReader, "Verkaufsdatum");
          this.Verkaufspreis = FIMANDatenbank.DoubleMyDataReader(dbDataReader, "Verkaufspreis") / Helper.WaehrungsFaktor(this.WAEHRUNG);
          this.Index1 = FIMANDatenbank.IntMyDataReader(dbDataReader, "Index1");
          this.Index2 = FIMANDatenbank.IntMyDataReader(dbDataReader, "Index2");
          this.SummeKauf = FIMANDatenbank.DoubleMyDataReader(dbDataReader, "Index3");
          this.SummeVerkauf = FIMANDatenbank.DoubleMyDataReader(dbDataReader, "Index4");
          this.AKTIEN_ART = FIMANDatenbank.IntMyDataReader(dbDataReader, "AKTIEN_ART");
          this.EK_PAUSCH = FIMANDatenbank.DoubleMyDataReader(dbDataReader, "EK_PAUSCH") / Helper.WaehrungsFaktor(this.WAEHRUNG);
          this.VK_PAUSCH = FIMANDatenbank.DoubleMyDataReader(dbDataReader, "VK_PAUSCH") / Helper.WaehrungsFaktor(this.WAEHRUNG);
          this.EK_PROZENT = FIMANDatenbank.DoubleMyDataReader(dbDataReader, "EK_PROZENT");
          this.VK_PROZENT = FIMANDatenbank.DoubleMyDataReader(dbDataReader, "VK_PROZENT");
          this.EK_CLEARING = FIMANDatenbank.DoubleMyDataReader(dbDataReader, "EK_CLEARING") / Helper.WaehrungsFaktor(this.WAEHRUNG);
          this.VK_CLEARING = FIMANDatenbank.DoubleMyDataReader(dbDataReader, "VK_CLEARING") / Helper.WaehrungsFaktor(this.WAEHRUNG);
          this.EK_COURTAGE = FIMANDatenbank.DoubleMyDataReader(dbDataReader, "EK_COURTAGE") / Helper.WaehrungsFaktor(this.WAEHRUNG);
          this.VK_COURTAGE = FIMANDatenbank.DoubleMyDataReader(dbDataReader, "VK_COURTAGE") / Helper.WaehrungsFaktor(this.WAEHRUNG);
          this.VK_ZIEL = FIMANDatenbank.DoubleMyDataReader(dbDataReader, "VK_ZIEL") / Helper.WaehrungsFaktor(this.WAEHRUNG);
          this.EK_LIMIT = FIMANDatenbank.DoubleMyDataReader(dbDataReader, "EK_LIMIT") / Helper.WaehrungsFaktor(this.WAEHRUNG);
          // STOOP_LIMIT is converted by the currency factor, as in the list reader.
          this.STOOP_LIMIT = FIMANDatenbank.DoubleMyDataReader(dbDataReader, "STOOP_LIMIT") / Helper.WaehrungsFaktor(this.WAEHRUNG);
          this.DEPOT_NUMMER = FIMANDatenbank.IntMyDataReader(dbDataReader, "DEPOT_NUMMER");
          this.BERECHNEN_UNTERDRÜCKEN = Convert.ToBoolean(FIMANDatenbank.IntMyDataReader(dbDataReader, "BERECHNEN_UNTERDRÜCKEN"));
          this.WertIstVerkauft = Convert.ToBoolean(FIMANDatenbank.IntMyDataReader(dbDataReader, "BESTANDS_ART"));
          this.NR = FIMANDatenbank.IntMyDataReader(dbDataReader, "NR");
          flag = true;
        }
      }
      catch (System.Exception ex)
      {
        flag = false;
        FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienDepot_auslesen", ex);
        throw;
      }
      finally
      {
        if (dbDataReader != null)
          dbDataReader.Close();
      }
      return flag;
    }

    /// <summary>
    /// Resets every field to an empty default. Splittingfaktor is set to 1.0 rather than 0 so that
    /// a cleared object still has a neutral split.
    /// </summary>
    private void Depot_leer()
    {
      this.Aktienfirma = "";
      this.WKN = "";
      this.ISIN = "";
      this.Kuerzel = "";
      this.Vermittler = "";
      this.Info = "";
      this.Kaufdatum = 0.0;
      this.Ausgabekurs = 0.0;
      this.Nennwert = 0.0;
      this.Anzahl = 0.0;
      this.Splittingfaktor = 1.0;
      this.KursdatumHeute = 0.0;
      this.KurswertHeute = 0.0;
      this.KurswertGestern = 0.0;
      this.KursdatumGestern = 0.0;
      this.Verkaufsdatum = 0.0;
      this.Verkaufspreis = 0.0;
      this.Index1 = 0;
      this.Index2 = 0;
      this.SummeKauf = 0.0;
      this.SummeVerkauf = 0.0;
      this.AKTIEN_ART = 0;
      this.EK_PAUSCH = 0.0;
      this.VK_PAUSCH = 0.0;
      this.EK_PROZENT = 0.0;
      this.VK_PROZENT = 0.0;
      this.EK_CLEARING = 0.0;
      this.VK_CLEARING = 0.0;
      this.EK_COURTAGE = 0.0;
      this.VK_COURTAGE = 0.0;
      this.VK_ZIEL = 0.0;
      this.EK_LIMIT = 0.0;
      this.STOOP_LIMIT = 0.0;
      this.DEPOT_NUMMER = 0;
      this.BERECHNEN_UNTERDRÜCKEN = false;
      this.WAEHRUNG = "";
      this.WertIstVerkauft = false;
      this.NR = 0;
    }

    /// <summary>
    /// Reads a file written by Export and inserts every valid line as a new holding. Nothing is
    /// inserted unless the exact header line appears somewhere in the file. LInt_DepotNummer is not
    /// applied; each row keeps the DEPOT_NUMMER stored in its own column 26.
    /// </summary>
    public static bool Import(int LInt_DepotNummer, string LStr_Dateiname, SQLDatenbank LSQLServer, FIMANMandant LMandant)
    {
      bool flag1 = false;
      bool flag2 = false;
      List<FIMANAktienDepot> list = new List<FIMANAktienDepot>();
      using (StreamReader streamReader = new StreamReader(LStr_Dateiname))
      {
        string str;
        while ((str = streamReader.ReadLine()) != null)
        {
          if (str == FIMANAktienDepot.Kopfzeile())
          {
            flag2 = true;
          }
          else
          {
            // A line whose first character is ';' (an empty company name) is skipped, as well as
            // lines with no ';' at all.
            if (str.IndexOf(";") > 0)
            {
              char[] chArray = new char[1] { ';' };
              string[] strArray = str.Split(chArray);
              // Exactly 32 fields are required, matching Kopfzeile. A ';' inside any text field
              // shifts the count, and the line is then silently dropped.
              if (strArray.Length == 32)
              {
                FIMANAktienDepot fimanAktienDepot = new FIMANAktienDepot();
                fimanAktienDepot.Aktienfirma = strArray[0];
                fimanAktienDepot.WKN = strArray[1];
                fimanAktienDepot.Vermittler = strArray[2];
                fimanAktienDepot.Info = strArray[3];
                fimanAktienDepot.Kaufdatum = Helper.ConvertToDouble(strArray[4]);
                fimanAktienDepot.Ausgabekurs = Helper.ConvertToDouble(strArray[5]);
                fimanAktienDepot.Nennwert = Helper.ConvertToDouble(strArray[6]);
                fimanAktienDepot.Anzahl = Helper.ConvertToDouble(strArray[7]);
                fimanAktienDepot.KurswertHeute = Helper.ConvertToDouble(strArray[8]);
                fimanAktienDepot.KursdatumHeute = Helper.ConvertToDouble(strArray[9]);
                fimanAktienDepot.Verkaufsdatum = Helper.ConvertToDouble(strArray[10]);
                fimanAktienDepot.Verkaufspreis = Helper.ConvertToDouble(strArray[11]);
                fimanAktienDepot.Index1 = Helper.ConvertToInteger(strArray[12]);
                fimanAktienDepot.Index2 = Helper.ConvertToInteger(strArray[13]);
                fimanAktienDepot.AKTIEN_ART = Helper.ConvertToInteger(strArray[14]);
                fimanAktienDepot.EK_PAUSCH = Helper.ConvertToDouble(strArray[15]);
                fimanAktienDepot.VK_PAUSCH = Helper.ConvertToDouble(strArray[16]);
                fimanAktienDepot.EK_PROZENT = Helper.ConvertToDouble(strArray[17]);
                fimanAktienDepot.VK_PROZENT = Helper.ConvertToDouble(strArray[18]);
                fimanAktienDepot.EK_CLEARING = Helper.ConvertToDouble(strArray[19]);
                fimanAktienDepot.VK_CLEARING = Helper.ConvertToDouble(strArray[20]);
                fimanAktienDepot.EK_COURTAGE = Helper.ConvertToDouble(strArray[21]);
                fimanAktienDepot.VK_COURTAGE = Helper.ConvertToDouble(strArray[22]);
                fimanAktienDepot.VK_ZIEL = Helper.ConvertToDouble(strArray[23]);
                fimanAktienDepot.EK_LIMIT = Helper.ConvertToDouble(strArray[24]);
                fimanAktienDepot.STOOP_LIMIT = Helper.ConvertToDouble(strArray[25]);
                fimanAktienDepot.DEPOT_NUMMER = Helper.ConvertToInteger(strArray[26]);
                fimanAktienDepot.BERECHNEN_UNTERDRÜCKEN = Help.ConvertToBoolean(strArray[27]);
                fimanAktienDepot.ISIN = strArray[28];
                fimanAktienDepot.Kuerzel = strArray[29];
                fimanAktienDepot.WAEHRUNG = strArray[30];
                fimanAktienDepot.Splittingfaktor = Helper.ConvertToDouble(strArray[31]);
                list.Add(fimanAktienDepot);
              }
            }
          }
        }
      }
      if (flag2)
      {
        if (list.Count > 0)
        {
          flag1 = true;
          foreach (FIMANAktienDepot fimanAktienDepot in list)
          {
            // Add throws on database errors, so an exception aborts the loop with earlier rows
            // already inserted. The false branch only logs. NR is still 0 at this point.
            if (!fimanAktienDepot.Add(LSQLServer, LMandant))
            {
              FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienDepot:Import_" + fimanAktienDepot.Aktienfirma + "(" + fimanAktienDepot.NR.ToString() + ")", "Wert konnte nicht in Depot importiert werden.");
              flag1 = false;
            }
          }
        }
        else
        {
          FIMANLogging.WriteErrorLog("INFO", "FIMANAktienDepot:Import", "Es gibt keine Werte für den Depotimport.");
          flag1 = false;
        }
      }
      else
        flag1 = false;
      return flag1;
    }

    /// <summary>
    /// This is the exact header that Export writes and Import looks for. Field order must match
    /// both the Export line and the index mapping in Import.
    /// </summary>
    private static string Kopfzeile()
    {
      return "" + "Aktienfirma;" + "WKN;" + "Vermittler;" + "Info;" + "Kaufdatum;" + "Ausgabekurs;" + "Nennwert;" + "Anzahl;" + "KurswertHeute;" + "KursdatumHeute;" + "Verkaufsdatum;" + "Verkaufspreis;" + "Index1;" + "Index2;" + "AKTIEN_ART;" + "EK_PAUSCH;" + "VK_PAUSCH;" + "EK_PROZENT;" + "VK_PROZENT;" + "EK_CLEARING;" + "VK_CLEARING;" + "EK_COURTAGE;" + "VK_COURTAGE;" + "VK_ZIEL;" + "EK_LIMIT;" + "STOOP_LIMIT;" + "DEPOT_NUMMER;" + "BERECHNEN_UNTERDRÜCKEN;" + "ISIN;" + "Kuerzel;" + "WAEHRUNG;" + "Splittingfaktor";
    }

    /// <summary>
    /// Writes the unsold holdings of one depot to a dated .csv file, replacing any file with the
    /// same name from the same day. Returns true when the file was written; it writes no file and
    /// returns false when the depot has no unsold holdings.
    /// </summary>
    public static bool Export(int LInt_DepotNummer, string Pfadname, SQLDatenbank LSQLServer, FIMANMandant LMandant, string LStr_Sortierung)
    {
      bool flag = false;
      try
      {
        List<FIMANAktienDepot> depotList = new List<FIMANAktienDepot>();
        bool LBoo_VerkaufteAnzeigen = false;
        List<FIMANAktienDepot> readListe = FIMANAktienDepot.ReadListe(LInt_DepotNummer, LBoo_VerkaufteAnzeigen, LSQLServer, Help.Waehrung_Nr, LMandant, LStr_Sortierung);
        if (readListe.Count > 0)
        {
          // ToShortDateString follows the current culture. Any '/' in it is replaced, so the date
          // stays part of the file name.
          string str1 = Helper.QualifyPath(Pfadname) + Konstanten.Depot_Export() + System.DateTime.Now.ToShortDateString().Replace('/', '-') + ".csv";
          if (System.IO.File.Exists(str1))
            System.IO.File.Delete(str1);
          string str2 = FIMANAktienDepot.Kopfzeile() + Help.NewLine();
          System.IO.File.AppendAllText(str1, str2);
          foreach (FIMANAktienDepot fimanAktienDepot in readListe)
          {
            string str3 = "";
            // Numbers are written with the current culture's ToString, and Import parses them with
            // Helper.ConvertToDouble. Both ends need compatible number formats. Money fields have
            // already been divided by the currency factor on read, and Import stores them as they
            // are.
            string str4 = str3 + fimanAktienDepot.Aktienfirma + ";" + fimanAktienDepot.WKN + ";" + fimanAktienDepot.Vermittler + ";" + fimanAktienDepot.Info + ";" + fimanAktienDepot.Kaufdatum.ToString() + ";" + fimanAktienDepot.Ausgabekurs.ToString() + ";" + fimanAktienDepot.Nennwert.ToString() + ";" + fimanAktienDepot.Anzahl.ToString() + ";" + fimanAktienDepot.KurswertHeute.ToString() + ";" + fimanAktienDepot.KursdatumHeute.ToString() + ";" + fimanAktienDepot.Verkaufsdatum.ToString() + ";" + fimanAktienDepot.Verkaufspreis.ToString() + ";" + fimanAktienDepot.Index1.ToString() + ";" + fimanAktienDepot.Index2.ToString() + ";" + fimanAktienDepot.AKTIEN_ART.ToString() + ";" + fimanAktienDepot.EK_PAUSCH.ToString() + ";" + fimanAktienDepot.VK_PAUSCH.ToString() + ";" + fimanAktienDepot.EK_PROZENT.ToString() + ";" + fimanAktienDepot.VK_PROZENT.ToString() + ";" + fimanAktienDepot.EK_CLEARING.ToString() + ";" + fimanAktienDepot.VK_CLEARING.ToString() + ";" + fimanAktienDepot.EK_COURTAGE.ToString() + ";" + fimanAktienDepot.VK_COURTAGE.ToString() + ";" + fimanAktienDepot.VK_ZIEL.ToString() + ";" + fimanAktienDepot.EK_LIMIT.ToString() + ";" + fimanAktienDepot.STOOP_LIMIT.ToString() + ";" + fimanAktienDepot.DEPOT_NUMMER.ToString() + ";" + fimanAktienDepot.BERECHNEN_UNTERDRÜCKEN.ToString() + ";" + fimanAktienDepot.ISIN.ToString() + ";" + fimanAktienDepot.Kuerzel.ToString() + ";" + fimanAktienDepot.WAEHRUNG.ToString() + ";";
            // Splittingfaktor is the 32nd field and has no trailing ';'. Adding one would give 33
            // fields, and Import would reject every line.
            string str5 = fimanAktienDepot.Splittingfaktor.ToString() + Help.NewLine();
            string path = str4 + str5;
            System.IO.File.AppendAllText(str1, path);
          }
          flag = true;
        }
      }
      catch (System.Exception ex)
      {
        FIMANLogging.WriteErrorLog("ERROR", "FIMANAktienDepot_Export", ex);
        throw;
      }
      return flag;
    }
  }
}
