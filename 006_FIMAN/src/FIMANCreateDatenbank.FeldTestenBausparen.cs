namespace FIMAN
{
  using System;
  using System.Data;
  using System.Data.Common;


  using System.Data.SqlServerCe;
  using System.Data.SqlClient;
  using ObteNix;
  using System.Windows.Forms;
  public partial class FIMANCreateDatenbank
  {

    #region 1. Immobilien

    /// <summary>
    /// Builds the CREATE TABLE text for AUSGABEN. Compact receives NVARCHAR and NTEXT because it
    /// supports only Unicode string types. For an unknown format only the "CREATE TABLE AUSGABEN "
    /// prefix is returned, which the engine rejects when it is run.
    /// </summary>
    private static string SQL_Text_ImmobilienAUSGABEN(SQLDatenbank LSQLServer)
    {
      string myIStr = null;

      myIStr = "CREATE TABLE AUSGABEN ";

      switch (LSQLServer.SQLDatenbankFormat)
      {
        case DatenbankFormat.SQL2005Express_1:
        case DatenbankFormat.SQL2005Server_2:
          myIStr = myIStr + "(NR INT IDENTITY(1,1) PRIMARY KEY NOT NULL,";
          myIStr = myIStr + "NR_IMMOBILIE                 INT NOT NULL,";
          myIStr = myIStr + "QUELLE                       VARCHAR(40) NOT NULL,";
          myIStr = myIStr + "ANMERKUNGEN                  TEXT NOT NULL,";
          myIStr = myIStr + "AUSGABE                      FLOAT NOT NULL,";
          myIStr = myIStr + "VERBINDLICHKEIT              FLOAT NOT NULL,";
          myIStr = myIStr + "GEZAHLTE_VERBINDLICHKEIT     FLOAT NOT NULL,";
          myIStr = myIStr + "RÜCKSTAND_VERBINDLICHKEIT    FLOAT NOT NULL,";
          myIStr = myIStr + "DATUM_FORDERUNG              DATETIME NOT NULL,";
          myIStr = myIStr + "DATUM_ZAHLUNGSAUSGANG        DATETIME NOT NULL,";
          myIStr = myIStr + "KONTO_SOLL                   VARCHAR(40) NOT NULL,";
          myIStr = myIStr + "KONTO_HABEN                  VARCHAR(40) NOT NULL)";
          break;
        case DatenbankFormat.SQLCompact_5:
          myIStr = myIStr + "(NR INT IDENTITY(1,1) PRIMARY KEY  NOT NULL,";
          myIStr = myIStr + "NR_IMMOBILIE                 INT NOT NULL,";
          myIStr = myIStr + "QUELLE                       NVARCHAR(40) NOT NULL,";
          myIStr = myIStr + "ANMERKUNGEN                  nTEXT NOT NULL,";
          myIStr = myIStr + "AUSGABE                      FLOAT NOT NULL,";
          myIStr = myIStr + "VERBINDLICHKEIT              FLOAT NOT NULL,";
          myIStr = myIStr + "GEZAHLTE_VERBINDLICHKEIT     FLOAT NOT NULL,";
          myIStr = myIStr + "RÜCKSTAND_VERBINDLICHKEIT    FLOAT NOT NULL,";
          myIStr = myIStr + "DATUM_FORDERUNG              DATETIME NOT NULL,";
          myIStr = myIStr + "DATUM_ZAHLUNGSAUSGANG        DATETIME NOT NULL,";
          myIStr = myIStr + "KONTO_SOLL                   NVARCHAR(40) NOT NULL,";
          myIStr = myIStr + "KONTO_HABEN                  NVARCHAR(40) NOT NULL)";
          break;
      }
      return myIStr;
    }

    /// <summary>
    /// Creates AUSGABEN on SQL Server. Of the table creators shown, only this one applies the
    /// client timeout before executing.
    /// </summary>
    private static bool Tabelle_AUSGABEN_SQL(SqlCommand cmd, SQLDatenbank LSQLServer, FIMANMandant LMandant)
    {

      bool myBStr = false;
      try
      {

        cmd.CommandText = SQL_Text_ImmobilienAUSGABEN(LSQLServer);
        FIMANDatenbank.GetTimeout(cmd, LMandant);
        cmd.ExecuteNonQuery();

        myBStr = true;

      }
      catch (Exception fehler)
      {
        FIMANLogging.WriteErrorLog("ERROR", "Tabelle_AUSGABEN_SQL", fehler);
        throw;
      }
      finally
      {
        // The command is closed in every case, including after a failed CREATE, so callers only
        // need to pass in a freshly opened command.
        FIMANDatenbank.CloseDB(cmd);
      }
      return myBStr;
    }

    /// <summary>
    /// The Compact variant applies no timeout, since it is called without the client.
    /// </summary>
    private static bool Tabelle_AUSGABEN_SqlCe(SqlCeCommand cmd, SQLDatenbank LSQLServer)
    {


      bool myBStr = false;
      try
      {
        cmd.CommandText = SQL_Text_ImmobilienAUSGABEN(LSQLServer);

        cmd.ExecuteNonQuery();

        myBStr = true;

      }
      catch (Exception fehler)
      {
        FIMANLogging.WriteErrorLog("ERROR", "Tabelle_AUSGABEN_SqlCe", fehler);
        throw;
      }
      finally
      {
        FIMANDatenbank.CloseDB(cmd);
      }
      return myBStr;
    }
    #endregion

    #region 2.Bausparen

    /// <summary>
    /// Creates the Bausparen table only when it is missing, so running this at every start is
    /// harmless. It returns true when the table already exists or the format is not one of the
    /// three handled.
    /// </summary>
    private static bool Datenbank_TabellenCheck_Bausparen(SQLDatenbank LSQLServer)
    {
      bool myBoo_Back = true;


      try
      {
        switch (LSQLServer.SQLDatenbankFormat)
        {
          case DatenbankFormat.SQL2005Express_1:
          case DatenbankFormat.SQL2005Server_2:
            if (FIMANDatenbank.TabelleExist("Bausparen", LSQLServer) == false)
            {
              myBoo_Back = Tabelle_Bausparen_SQL(FIMANDatenbank.Datenbank_openSql(LSQLServer), LSQLServer);
            }
            break;
          case DatenbankFormat.SQLCompact_5:
            if (FIMANDatenbank.TabelleExist("Bausparen", LSQLServer) == false)
            {
              myBoo_Back = Tabelle_Bausparen_SqlCe(FIMANDatenbank.Datenbank_openSqlCe(LSQLServer), LSQLServer);
            }
            break;
        }
      }
      catch (Exception fehler)
      {
        FIMANLogging.WriteErrorLog("ERROR", "Datenbank_TabellenCheck_Bausparen", fehler);
        throw;
      }
      return myBoo_Back;
    }

    private static bool Tabelle_Bausparen_SqlCe(SqlCeCommand cmd, SQLDatenbank LSQLServer)
    {
      bool myBooBack = false;
      try
      {


        cmd.CommandText = SQL_Text_Bausparen(LSQLServer);

        cmd.ExecuteNonQuery();


        myBooBack = true;

      }
      catch (Exception fehler)
      {
        FIMANLogging.WriteErrorLog("ERROR", "Tabelle_Bausparen_SqlCe", fehler);
        throw;
      }
      finally
      {
        FIMANDatenbank.CloseDB(cmd);
      }
      return myBooBack;
    }

    private static bool Tabelle_Bausparen_SQL(SqlCommand cmd, SQLDatenbank LSQLServer)
    {

      bool myBooBack = false;

      try
      {

        cmd.CommandText = SQL_Text_Bausparen(LSQLServer);


        cmd.ExecuteNonQuery();

        myBooBack = true;

      }
      catch (Exception fehler)
      {
        FIMANLogging.WriteErrorLog("ERROR", "Tabelle_Bausparen_SQL", fehler);
        throw;
      }
      finally
      {
        FIMANDatenbank.CloseDB(cmd);
      }
      return myBooBack;
    }

    /// <summary>
    /// A single text serves all three formats, because NVARCHAR, FLOAT, INT and DATETIME are
    /// accepted by both SQL Server and SQL Server Compact.
    /// </summary>
    private static string SQL_Text_Bausparen(SQLDatenbank LSQLServer)
    {
      string myStr = null;


      myStr = "CREATE TABLE [Bausparen] ";

      switch (LSQLServer.SQLDatenbankFormat)
      {
        case DatenbankFormat.SQL2005Express_1:
        case DatenbankFormat.SQL2005Server_2:
        case DatenbankFormat.SQLCompact_5:
          myStr = myStr + "(NR                          INT IDENTITY(1,1) PRIMARY KEY NOT NULL,";
          myStr = myStr + "Versicherung_Bausparen       NVARCHAR(250) NOT NULL,";
          myStr = myStr + "Gesellschaft                 NVARCHAR(250) NOT NULL,";
          myStr = myStr + "Konto                        NVARCHAR(250) NOT NULL,";
          myStr = myStr + "VertragsNr                   NVARCHAR(250) NOT NULL,";
          myStr = myStr + "Betrag                       FLOAT NOT NULL,";
          myStr = myStr + "Ja_Beitrag                   FLOAT NOT NULL,";
          myStr = myStr + "Rate_Art                     INT NOT NULL,";
          myStr = myStr + "Von                          DATETIME NOT NULL,";
          myStr = myStr + "Bis                          DATETIME NOT NULL,";
          myStr = myStr + "Zahl                         FLOAT NOT NULL,";
          myStr = myStr + "Index1                       INT NOT NULL,";
          myStr = myStr + "Index2                       INT NOT NULL,";
          myStr = myStr + "Index3                       INT NOT NULL,";
          myStr = myStr + "Bausparsumme                 FLOAT NOT NULL,";
          myStr = myStr + "Guthaben_Zins                FLOAT NOT NULL,";
          myStr = myStr + "DARLEHENS_ZINS               FLOAT NOT NULL)";
          break;
      }
      return myStr;
    }

    #endregion

    #region 20.SparVertraege

    /// <summary>
    /// A single text serves all formats for the same reason as Bausparen. The table is named
    /// Sparvertrag, which is the name a check for its existence must use.
    /// </summary>
    private static string SQL_Text_SparVertraege(SQLDatenbank LSQLServer)
    {
      string myStr = null;


      myStr = "CREATE TABLE [Sparvertrag] ";

      switch (LSQLServer.SQLDatenbankFormat)
      {
        case DatenbankFormat.SQL2005Express_1:
        case DatenbankFormat.SQL2005Server_2:
        case DatenbankFormat.SQLCompact_5:
          myStr = myStr + "(NR                          INT IDENTITY(1,1) PRIMARY KEY NOT NULL,";
          myStr = myStr + "VERSICHERUNG_SPARVERTRAG     NVARCHAR(250) NOT NULL,";
          myStr = myStr + "GESELLSCHAFT                 NVARCHAR(250) NOT NULL,";
          myStr = myStr + "VertragsNR                   NVARCHAR(250) NOT NULL,";
          myStr = myStr + "BETRAG                       FLOAT NOT NULL,";
          myStr = myStr + "JA_BEITRAG                   FLOAT NOT NULL,";
          myStr = myStr + "RATE_ART                     INT NOT NULL,";
          myStr = myStr + "VON                          DATETIME NOT NULL,";
          myStr = myStr + "BIS                          DATETIME NOT NULL,";
          myStr = myStr + "ZAHL                         FLOAT NOT NULL,";
          myStr = myStr + "index1                       INT NOT NULL,";
          myStr = myStr + "index2                       INT NOT NULL,";
          myStr = myStr + "INDEX3                       INT NOT NULL,";
          myStr = myStr + "ZINSSTAFFELUNG               NVARCHAR(250) NOT NULL)";
          break;
      }
      return myStr;
    }


    private static bool Tabelle_Sparvertrag_SQL(SqlCommand cmd, SQLDatenbank LSQLServer)
    {

      bool myBooBack = false;

      try
      {


        cmd.CommandText = SQL_Text_SparVertraege(LSQLServer);

        cmd.ExecuteNonQuery();


        myBooBack = true;

      }
      catch (Exception fehler)
      {
        FIMANLogging.WriteErrorLog("ERROR", "Tabelle_Sparvertrag_SQL", fehler);
        throw;
      }
      finally
      {
        FIMANDatenbank.CloseDB(cmd);
      }
      return myBooBack;
    }

    #endregion

    #region 98. allgemeine Funktionen



    /// <summary>
    /// Opens nothing itself: the command passed in must already be connected, and it is closed
    /// afterwards whether or not the CREATE succeeds.
    /// </summary>
    private static bool Tabelle_ImmobilienBERICHTE_SqlCe(SqlCeCommand cmd, SQLDatenbank LSQLServer)
    {
      bool myBStr = false;
      try
      {
        cmd.CommandText = SQL_Text_Immobilien_BERICHTE(LSQLServer);

        cmd.ExecuteNonQuery();

        myBStr = true;


      }
      catch (Exception fehler)
      {
        FIMANLogging.WriteErrorLog("ERROR", "Tabelle_BERICHTE_SqlCe", fehler);
        throw;
      }
      finally
      {
        FIMANDatenbank.CloseDB(cmd);
      }
      return myBStr;
    }



    /// <summary>
    /// Follows the same pattern as the BERICHTE creator: it needs a connected command, and that
    /// command is closed afterwards.
    /// </summary>
    private static bool Tabelle_FuhrparkBERICHTE_SqlCe(SqlCeCommand cmd, SQLDatenbank LSQLServer)
    {
      bool myBStr = false;
      try
      {
        cmd.CommandText = SQL_Text_FuhrparkBERICHTE(LSQLServer);

        cmd.ExecuteNonQuery();

        myBStr = true;

      }
      catch (Exception fehler)
      {
        FIMANLogging.WriteErrorLog("ERROR", "Tabelle_FuhrparkBERICHTE_SqlCe", fehler);
        throw;
      }
      finally
      {
        FIMANDatenbank.CloseDB(cmd);
      }
      return myBStr;
    }


    /// <summary>
    /// Ensures an INT column exists. An existing column is recorded in the field list and returns
    /// true; a missing one is added and returns true, and errors are logged and rethrown, so false
    /// never reaches the caller. A newly added column is not recorded in the list here. It is added
    /// without NOT NULL, so existing rows receive NULL in it.
    /// </summary>
    private static bool DB_DatenbankAnlegen_Testen_Feld_Integer(string LStr_Tabelle, string LStr_FeldName, SQLDatenbank LSQLServer, bool LBoo_TimeOut_pruefen)
    {
      bool myBoo_Back = false;
      if (FieldExist(LStr_Tabelle, LStr_FeldName, LSQLServer) == true)
      {
        DB_DatenbankTest_Feld_Aufnahme(LStr_Tabelle, LStr_FeldName);
        myBoo_Back = true;
      }
      else
      {
        myBoo_Back = false;

        DbConnection myConnection = FIMANDatenbank.GetConnection(LSQLServer);

        bool myBoo_Back_Conn_Open = false;
        try
        {

          string myStr = "";


          switch (LSQLServer.SQLDatenbankFormat)
          {
            case DatenbankFormat.SQL2005Express_1:
            case DatenbankFormat.SQL2005Server_2:
              // Table and column names are placed into the SQL text as given, so they must be
              // plain identifiers. INT is valid on both SQL Server and SQL Server Compact, which
              // is why both branches build the same text.
              myStr = "ALTER TABLE " + LStr_Tabelle + " ADD " + LStr_FeldName + " INT";
              break;
            case DatenbankFormat.SQLCompact_5:
              myStr = "ALTER TABLE " + LStr_Tabelle + " ADD " + LStr_FeldName + " INT";
              break;
          }


          // The open state is kept so that conClose in the finally block can use it even when
          // ExecuteNonQuery throws.
          myBoo_Back_Conn_Open = FIMANDatenbank.conOpen(myConnection);

          DbCommand myCommand = FIMANDatenbank.Command(LSQLServer);

          myCommand.Connection = myConnection;
          myCommand.CommandText = myStr;
          myCommand.ExecuteNonQuery();

          myBoo_Back = true;


        }
        catch (Exception fehler)
        {
          FIMANLogging.WriteErrorLog("ERROR", "DB_DatenbankAnlegen_Testen_Feld_Integer", fehler);
          myBoo_Back = false;
          throw;
        }
        finally
        {
          FIMANDatenbank.conClose(myBoo_Back_Conn_Open, myConnection);
        }

      }
      return myBoo_Back;
    }


    /// <summary>
    /// Ensures a long-text column exists, following the same rules as the INT variant: an existing
    /// column is recorded, a missing one is added as nullable, and errors are rethrown.
    /// </summary>
    private static bool DB_DatenbankAnlegen_Testen_Feld_Text(string LStr_Tabelle, string LStr_FeldName, SQLDatenbank LSQLServer, bool LBoo_TimeOut_pruefen)
    {

      bool myBoo_Back = false;

      if (FieldExist(LStr_Tabelle, LStr_FeldName, LSQLServer) == true)
      {
        DB_DatenbankTest_Feld_Aufnahme(LStr_Tabelle, LStr_FeldName);
        myBoo_Back = true;
      }
      else
      {

        bool myBoo_Back_Conn_Open = false;
        DbConnection myConnection = FIMANDatenbank.GetConnection(LSQLServer);

        try
        {

          string myStr = "";
          switch (LSQLServer.SQLDatenbankFormat)
          {
            case DatenbankFormat.SQL2005Express_1:
            case DatenbankFormat.SQL2005Server_2:
              myStr = "ALTER TABLE " + LStr_Tabelle + " ADD " + LStr_FeldName + " TEXT";
              break;
            case DatenbankFormat.SQLCompact_5:
              // SQL Server Compact supports only the Unicode text types, so NTEXT takes the place
              // of TEXT here.
              myStr = "ALTER TABLE " + LStr_Tabelle + " ADD " + LStr_FeldName + " NTEXT";
              break;
          }



          myBoo_Back_Conn_Open = FIMANDatenbank.conOpen(myConnection);

          DbCommand myCommand = FIMANDatenbank.Command(LSQLServer);

          myCommand.Connection = myConnection;
          myCommand.CommandText = myStr;
          myCommand.ExecuteNonQuery();

          myBoo_Back = true;

        }
        catch (Exception fehler)
        {
          FIMANLogging.WriteErrorLog("ERROR", "DB_DatenbankAnlegen_Testen_Feld_Text", fehler);
          myBoo_Back = false;
          throw;
        }
        finally
        {
          FIMANDatenbank.conClose(myBoo_Back_Conn_Open, myConnection);
        }
      }
      return myBoo_Back;
    }


    /// <summary>
    /// Ensures a DATETIME column exists, following the same rules as the INT variant. DATETIME is
    /// accepted by both engines, so the two branches build the same text.
    /// </summary>
    private static bool DB_DatenbankAnlegen_Testen_Feld_Datetime(string LStr_Tabelle, string LStr_FeldName, SQLDatenbank LSQLServer, bool LBoo_TimeOut_pruefen)
    {
      bool myBoo_Back;

      if (FieldExist(LStr_Tabelle, LStr_FeldName, LSQLServer) == true)
      {
        DB_DatenbankTest_Feld_Aufnahme(LStr_Tabelle, LStr_FeldName);
        myBoo_Back = true;
      }
      else
      {
        bool myBoo_Back_Conn_Open = false;
        DbConnection myConnection = FIMANDatenbank.GetConnection(LSQLServer);


        try
        {
          string myStr = "";
          switch (LSQLServer.SQLDatenbankFormat)
          {
            case DatenbankFormat.SQL2005Express_1:
            case DatenbankFormat.SQL2005Server_2:
              myStr = "ALTER TABLE " + LStr_Tabelle + " ADD " + LStr_FeldName + " DATETIME";
              break;
            case DatenbankFormat.SQLCompact_5:
              myStr = "ALTER TABLE " + LStr_Tabelle + " ADD " + LStr_FeldName + " DATETIME";
              break;
          }

          myBoo_Back_Conn_Open = FIMANDatenbank.conOpen(myConnection);

          DbCommand myCommand = FIMANDatenbank.Command(LSQLServer);

          myCommand.Connection = myConnection;
          myCommand.CommandText = myStr;
          myCommand.ExecuteNonQuery();

          myBoo_Back = true;

        }
        catch (Exception fehler)
        {
          FIMANLogging.WriteErrorLog("ERROR", "DB_DatenbankAnlegen_Testen_Feld_Datetime", fehler);
          myBoo_Back = false;
          throw;
        }
        finally
        {
          FIMANDatenbank.conClose(myBoo_Back_Conn_Open, myConnection);
        }
      }
      return myBoo_Back;
    }





    /// <summary>
    /// Drops the column if it exists. The method returns true both when the column was dropped and
    /// when it was already absent, so a repeated call is harmless. A failed drop is logged twice,
    /// by the inner and the outer handler, and then rethrown.
    /// </summary>
    private static bool DB_DatenbankAnlegen_Testen_Double_Loeschen(string LStr_Tabelle, string LStr_FeldName, SQLDatenbank LSQLServer, bool LBoo_TimeOut_pruefen)
    {
      bool myBoo_Back;
      try
      {

        if (FieldExist(LStr_Tabelle, LStr_FeldName, LSQLServer) == true)
        {
          myBoo_Back = true;


          DbConnection myConnection = FIMANDatenbank.GetConnection(LSQLServer);
          bool myBoo_Back_Conn_Open = false;
          try
          {
            string myStr = "";
            switch (LSQLServer.SQLDatenbankFormat)
            {
              case DatenbankFormat.SQL2005Express_1:
              case DatenbankFormat.SQL2005Server_2:
                myStr = "ALTER TABLE " + LStr_Tabelle + " DROP COLUMN " + LStr_FeldName;
                break;
              case DatenbankFormat.SQLCompact_5:
                myStr = "ALTER TABLE " + LStr_Tabelle + " DROP COLUMN " + LStr_FeldName;
                break;
            }


            // For an unknown format the text stays empty, nothing is run and true is still
            // returned.
            if (myStr != "")
            {
              myBoo_Back_Conn_Open = FIMANDatenbank.conOpen(myConnection);

              DbCommand myCommand = FIMANDatenbank.Command(LSQLServer);

              myCommand.Connection = myConnection;
              myCommand.CommandText = myStr;
              myCommand.ExecuteNonQuery();

              myBoo_Back = true;
            }
          }
          catch (Exception fehler)
          {
            FIMANLogging.WriteErrorLog("ERROR", "DB_DatenbankAnlegen_Testen_Umbenennen", fehler);
            throw;
          }
          finally
          {
            FIMANDatenbank.conClose(myBoo_Back_Conn_Open, myConnection);
          }
        }
        else
        {
          myBoo_Back = true;

        }

      }
      catch (Exception fehler)
      {
        FIMANLogging.WriteErrorLog("ERROR", "DB_DatenbankAnlegen_Testen_Umbenennen2", fehler);
        throw;
      }
      return myBoo_Back;
    }


    /// <summary>
    /// Ensures a string column of the given length exists, following the same rules as the INT
    /// variant. The length goes straight into the type, e.g. 40 gives VARCHAR(40) on the server and
    /// NVARCHAR(40) on Compact, so it must lie within the limits of the engine in use.
    /// </summary>
    private static bool DB_DatenbankAnlegen_Testen_Feld_String(string LStr_Tabelle, string LStr_FeldName, int LInt_länge, SQLDatenbank LSQLServer, bool LBoo_TimeOut_pruefen)
    {
      bool myBoo_Back;
      try
      {
        if (FieldExist(LStr_Tabelle, LStr_FeldName, LSQLServer) == true)
        {
          DB_DatenbankTest_Feld_Aufnahme(LStr_Tabelle, LStr_FeldName);

          myBoo_Back = true;
        }
        else
        {

          myBoo_Back = false;

          bool myBoo_Back_Conn_Open = false;
          DbConnection myConnection = FIMANDatenbank.GetConnection(LSQLServer);
          try
          {

            string myStr = "";


            switch (LSQLServer.SQLDatenbankFormat)
            {
              case DatenbankFormat.SQL2005Express_1:
              case DatenbankFormat.SQL2005Server_2:
                myStr = "ALTER TABLE " + LStr_Tabelle + " ADD " + LStr_FeldName + " VARCHAR(" + LInt_länge.ToString() + ")";
                break;
              case DatenbankFormat.SQLCompact_5:
                // SQL Server Compact has no VARCHAR, so NVARCHAR is used with the same length.
                myStr = "ALTER TABLE " + LStr_Tabelle + " ADD " + LStr_FeldName + " NVARCHAR(" + LInt_länge.ToString() + ")";
                break;
            }


            myBoo_Back_Conn_Open = FIMANDatenbank.conOpen(myConnection);

            DbCommand myCommand = FIMANDatenbank.Command(LSQLServer);

            myCommand.Connection = myConnection;
            myCommand.CommandText = myStr;
            myCommand.ExecuteNonQuery();


            myBoo_Back = true;

          }
          catch (Exception fehler)
          {
            FIMANLogging.WriteErrorLog("ERROR", "DB_DatenbankAnlegen_Testen_Feld_String", fehler);
            myBoo_Back = false;
            throw;
          }
          finally
          {
            FIMANDatenbank.conClose(myBoo_Back_Conn_Open, myConnection);
          }
        }





      }
      catch (Exception fehler)
      {
        FIMANLogging.WriteErrorLog("ERROR", "DB_DatenbankAnlegen_Testen_Feld_String", fehler);
        throw;
      }
      return myBoo_Back;
    }



    /// <summary>
    /// Check if a table has a specific column.
    /// </summary>
    /// <param name="TableName">The table name.</param>
    /// <param name="FieldName">Name of column to be checked.</param>
    /// <returns>True if column exists; false otherwise.</returns>
    private static bool FieldExist(string TableName, string FieldName, SQLDatenbank LSQLServer)
    {
      // Only the schema is read: FillSchema with SchemaType.Source returns column metadata and no
      // rows, so this runs the same on an empty or a large table. The table name is placed into
      // the SQL text as given, so it must be a plain table name. A table that does not exist makes
      // FillSchema throw; that is logged and rethrown, never reported as false.
      string selectCommandText = string.Format("SELECT * FROM {0}", TableName);
      bool found = false;
      // Any format other than the three handled leaves found at false, so callers treat the column
      // as missing and try to add it.
      switch (LSQLServer.SQLDatenbankFormat)
      {
        case DatenbankFormat.SQL2005Express_1:
        case DatenbankFormat.SQL2005Server_2:
          try
          {
            // Only the connection string is taken from this connection; the adapter opens and
            // closes its own connection for FillSchema.
            SqlConnection myCon = FIMANDatenbank.GetConnectionSql(LSQLServer);
            // Create the adapter object
            using (SqlDataAdapter adapter = new SqlDataAdapter(selectCommandText, myCon.ConnectionString))
            {
              DataTable dataTable = new DataTable();

              // Take schema of table
              adapter.FillSchema(dataTable, SchemaType.Source);

              // If FieldName exist in the schema ....
              if (dataTable.Columns.Contains(FieldName))
              {
                found = true;
              }
            }
          }
          catch (Exception fehler)
          {
            FIMANLogging.WriteErrorLog("ERROR", "FieldExist", fehler);
            throw;
          }
          break;
        case DatenbankFormat.SQLCompact_5:
          try
          {
            // As in the server branch, only the connection string is used, and the adapter manages
            // its own connection.
            SqlCeConnection myCon = FIMANDatenbank.GetConnectionSqlCe(LSQLServer);
            // Create the adapter object
            using (SqlCeDataAdapter adapter = new SqlCeDataAdapter(selectCommandText, myCon.ConnectionString))
            {
              DataTable dataTable = new DataTable();

              // Take schema of table
              adapter.FillSchema(dataTable, SchemaType.Source);

              // If FieldName exist in the schema ....
              if (dataTable.Columns.Contains(FieldName))
              {
                found = true;
              }
            }
          }
          catch (Exception fehler)
          {
            FIMANLogging.WriteErrorLog("ERROR", "FieldExist", fehler);
            throw;
          }
          break;
      }
      return found;
    }



    /// <summary>
    /// Adds a table/column pair to the shared list in FIMANDatenbank. The list is capped at 255
    /// entries, and further pairs are dropped without an error. Duplicates are not filtered, so
    /// recording the same column twice adds two entries.
    /// </summary>
    private static void DB_DatenbankTest_Feld_Aufnahme(string LStr_Tabelle, string LStr_FeldName)
    {
      if (FIMANDatenbank.Aktien_Datenfelder_Name.Count < 255)
      {
        try
        {

          // The increment is overwritten once the pair is added, so after a successful Add the
          // counter always equals the list count, e.g. 254 entries plus one gives 255.
          FIMANDatenbank.Aktien_Datenfelder_Anzahl = FIMANDatenbank.Aktien_Datenfelder_Anzahl + 1;
          FIMANDatenfelderDatenbank myDatenfelderDatenbank = new FIMANDatenfelderDatenbank();

          myDatenfelderDatenbank.Spalte = LStr_FeldName;
          myDatenfelderDatenbank.Tabelle = LStr_Tabelle;

          FIMANDatenbank.Aktien_Datenfelder_Name.Add(myDatenfelderDatenbank);
          FIMANDatenbank.Aktien_Datenfelder_Anzahl = FIMANDatenbank.Aktien_Datenfelder_Name.Count;
        }
        catch (Exception fehler)
        {
          FIMANLogging.WriteErrorLog("ERROR", "DB_DatenbankTest_Feld_Aufnahme", fehler);
          throw;
        }
      }

    }
    #endregion

    #region 16.Zähler

    /// <summary>
    /// Creates ZAEHLER only when it is missing. It returns true when the table exists, or when the
    /// format is not handled.
    /// </summary>
    private static bool Datenbank_TabellenCheck_Immobilien_ZAEHLER(SQLDatenbank LSQLServer)
    {
      bool myBoo_Back = true;


      try
      {
        switch (LSQLServer.SQLDatenbankFormat)
        {
          case DatenbankFormat.SQL2005Express_1:
          case DatenbankFormat.SQL2005Server_2:
            if (FIMANDatenbank.TabelleExist("ZAEHLER", LSQLServer) == false)
            {
              myBoo_Back = Tabelle_Immobilien_ZAEHLER_SQL(FIMANDatenbank.Datenbank_openSql(LSQLServer), LSQLServer);
            }
            break;
          case DatenbankFormat.SQLCompact_5:
            if (FIMANDatenbank.TabelleExist("ZAEHLER", LSQLServer) == false)
            {
              myBoo_Back = Tabelle_ZAEHLER_SqlCe(FIMANDatenbank.Datenbank_openSqlCe(LSQLServer), LSQLServer);
            }
            break;
        }
      }
      catch (Exception fehler)
      {
        FIMANLogging.WriteErrorLog("ERROR", "Datenbank_TabellenCheck_ZAEHLER", fehler);
        throw;
      }
      return myBoo_Back;
    }

    private static string SQL_Text_Immobilien_ZAEHLER(SQLDatenbank LSQLServer)
    {
      string myStr = null;

      myStr = "CREATE TABLE ZAEHLER ";

      switch (LSQLServer.SQLDatenbankFormat)
      {
        case DatenbankFormat.SQL2005Express_1:
        case DatenbankFormat.SQL2005Server_2:
          myStr = myStr + "(NR INT IDENTITY(1,1) PRIMARY KEY NOT NULL,";
          myStr = myStr + "NR_IMMOBILIE                 INT NOT NULL,";
          myStr = myStr + "ZAEHLER_BESCHREIBUNG         VARCHAR(40) NOT NULL,";
          myStr = myStr + "ANMERKUNGEN                  VARCHAR(120) NOT NULL,";
          myStr = myStr + "EINHEIT                      VARCHAR(10) NOT NULL,";
          myStr = myStr + "ZAEHLER_NUMMER               VARCHAR(40) NOT NULL,";
          // The old and new readings are stored side by side in one row, so a single row holds a
          // pair of readings.
          myStr = myStr + "ZAEHLER_STAND_ALT            FLOAT NOT NULL,";
          myStr = myStr + "ZAEHLER_STAND_NEU            FLOAT NOT NULL,";
          myStr = myStr + "DATUM                        DATETIME NOT NULL)";
          break;
        case DatenbankFormat.SQLCompact_5:
          myStr = myStr + "(NR INT IDENTITY(1,1) PRIMARY KEY  NOT NULL,";
          myStr = myStr + "NR_IMMOBILIE                 INT NOT NULL,";
          myStr = myStr + "ZAEHLER_BESCHREIBUNG         NVARCHAR(40) NOT NULL,";
          myStr = myStr + "ANMERKUNGEN                  NVARCHAR(120) NOT NULL,";
          myStr = myStr + "EINHEIT                      NVARCHAR(10) NOT NULL,";
          myStr = myStr + "ZAEHLER_NUMMER               NVARCHAR(40) NOT NULL,";
          myStr = myStr + "ZAEHLER_STAND_ALT            FLOAT NOT NULL,";
          myStr = myStr + "ZAEHLER_STAND_NEU            FLOAT NOT NULL,";
          myStr = myStr + "DATUM                        DATETIME NOT NULL)";
          break;
      }
      return myStr;
    }

    private static bool Tabelle_Immobilien_ZAEHLER_SQL(SqlCommand cmd, SQLDatenbank LSQLServer)
    {

      bool myBooBack = false;

      try
      {
        cmd.CommandText = SQL_Text_Immobilien_ZAEHLER(LSQLServer);

        cmd.ExecuteNonQuery();


        myBooBack = true;

      }
      catch (Exception fehler)
      {
        FIMANLogging.WriteErrorLog("ERROR", "Tabelle_ZAEHLER_SQL", fehler);
        throw;
      }
      finally
      {
        FIMANDatenbank.CloseDB(cmd);
      }
      return myBooBack;
    }

    private static bool Tabelle_ZAEHLER_SqlCe(SqlCeCommand cmd, SQLDatenbank LSQLServer)
    {
      bool myBooBack = false;
      try
      {
        cmd.CommandText = SQL_Text_Immobilien_ZAEHLER(LSQLServer);

        cmd.ExecuteNonQuery();


        myBooBack = true;

      }
      catch (Exception fehler)
      {
        FIMANLogging.WriteErrorLog("ERROR", "Tabelle_ZAEHLER_SqlCe", fehler);
        throw;
      }
      finally
      {
        FIMANDatenbank.CloseDB(cmd);
      }
      return myBooBack;
    }



    #endregion

    #region 18.RSS

    /// <summary>
    /// Creates RSS only when it is missing. Errors are logged under the NEWS check name.
    /// </summary>
    private static bool Datenbank_TabellenCheck_RSS(SQLDatenbank LSQLServer)
    {
      bool myBoo_Back = true;


      try
      {
        switch (LSQLServer.SQLDatenbankFormat)
        {
          case DatenbankFormat.SQL2005Express_1:
          case DatenbankFormat.SQL2005Server_2:

            if (FIMANDatenbank.TabelleExist("RSS", LSQLServer) == false)
            {
              myBoo_Back = Tabelle_RSS_SQL(FIMANDatenbank.Datenbank_openSql(LSQLServer), LSQLServer);
            }
            break;
          case DatenbankFormat.SQLCompact_5:
            if (FIMANDatenbank.TabelleExist("RSS", LSQLServer) == false)
            {
              myBoo_Back = Tabelle_RSS_SqlCe(FIMANDatenbank.Datenbank_openSqlCe(LSQLServer), LSQLServer);
            }
            break;
        }

      }
      catch (Exception fehler)
      {
        FIMANLogging.WriteErrorLog("ERROR", "Datenbank_TabellenCheck_NEWS", fehler);
        throw;
      }
      return myBoo_Back;
    }



    #endregion

    #region 25.News

    /// <summary>
    /// Creates NEWS only when it is missing, returning true when the table already exists.
    /// </summary>
    private static bool Datenbank_TabellenCheck_NEWS(SQLDatenbank LSQLServer)
    {
      bool myBoo_Back = true;

      try
      {
        switch (LSQLServer.SQLDatenbankFormat)
        {
          case DatenbankFormat.SQL2005Express_1:
          case DatenbankFormat.SQL2005Server_2:
            if (FIMANDatenbank.TabelleExist("NEWS", LSQLServer) == false)
            {
              myBoo_Back = Tabelle_NEWS_SQL(FIMANDatenbank.Datenbank_openSql(LSQLServer), LSQLServer);
            }
            break;
          case DatenbankFormat.SQLCompact_5:
            if (FIMANDatenbank.TabelleExist("NEWS", LSQLServer) == false)
            {
              myBoo_Back = Tabelle_NEWS_SqlCe(FIMANDatenbank.Datenbank_openSqlCe(LSQLServer), LSQLServer);
            }
            break;
        }

      }
      catch (Exception fehler)
      {
        FIMANLogging.WriteErrorLog("ERROR", "Datenbank_TabellenCheck_NEWS", fehler);
        throw;
      }
      return myBoo_Back;
    }

    private static string SQL_Text_NEWS(SQLDatenbank LSQLServer)
    {
      string myStr = null;

      myStr = "CREATE TABLE NEWS ";

      switch (LSQLServer.SQLDatenbankFormat)
      {
        case DatenbankFormat.SQL2005Express_1:
        case DatenbankFormat.SQL2005Server_2:
          myStr = myStr + "(NR          INT IDENTITY(1,1) PRIMARY KEY  NOT NULL,";
          myStr = myStr + "NUMMER       VARCHAR(10) NOT NULL,";
          myStr = myStr + "TITEL        VARCHAR(250) NOT NULL,";
          // NACHRICHT is NTEXT even on the server, unlike the VARCHAR columns beside it, so
          // messages keep their Unicode characters.
          myStr = myStr + "NACHRICHT    NTEXT NOT NULL,";
          // DATUM is stored as FLOAT and not as DATETIME, so readers and writers must agree on how
          // a date maps to that number.
          myStr = myStr + "DATUM        FLOAT NOT NULL,";
          myStr = myStr + "RESERVE1     FLOAT NOT NULL,";
          myStr = myStr + "RESERVE2     FLOAT NOT NULL,";
          myStr = myStr + "RESERVE3     VARCHAR(40) NOT NULL,";
          myStr = myStr + "WKN          VARCHAR(250) NOT NULL,";
          myStr = myStr + "ISIN         VARCHAR(250) NOT NULL,";
          myStr = myStr + "GELESEN      INT NOT NULL,";
          myStr = myStr + "LOESCHEN     INT NOT NULL,";
          myStr = myStr + "LINK         VARCHAR(255) NOT NULL)";
          break;
        case DatenbankFormat.SQLCompact_5:
          myStr = myStr + "(NR INT IDENTITY(1,1) PRIMARY KEY  NOT NULL,";
          myStr = myStr + "NUMMER       nVARCHAR(10) NOT NULL,";
          myStr = myStr + "TITEL        nVARCHAR(250) NOT NULL,";
          myStr = myStr + "NACHRICHT    NTEXT NOT NULL,";
          myStr = myStr + "DATUM        FLOAT NOT NULL,";
          myStr = myStr + "RESERVE1     FLOAT NOT NULL,";
          myStr = myStr + "RESERVE2     FLOAT NOT NULL,";
          myStr = myStr + "RESERVE3     nVARCHAR(40) NOT NULL,";
          myStr = myStr + "WKN          nVARCHAR(250) NOT NULL,";
          myStr = myStr + "ISIN         nVARCHAR(250) NOT NULL,";
          myStr = myStr + "GELESEN      INT NOT NULL,";
          myStr = myStr + "LOESCHEN     INT NOT NULL,";
          myStr = myStr + "LINK         nVARCHAR(255) NOT NULL)";
          break;
      }
      return myStr;
    }

    #endregion

    #region Gemeinsam mit Fahrzeugen

    /// <summary>
    /// Builds the CREATE TABLE text for RSS; on Compact the same columns are created as nVARCHAR.
    /// The table is shared with the vehicle part of the program.
    /// </summary>
    private static string SQL_Text_RSS(SQLDatenbank LSQLServer)
    {
      string myStr = null;

      myStr = "CREATE TABLE [RSS] ";

      switch (LSQLServer.SQLDatenbankFormat)
      {
        case DatenbankFormat.SQL2005Express_1:
        case DatenbankFormat.SQL2005Server_2:
          myStr = myStr + "(NR          INT IDENTITY(1,1) PRIMARY KEY  NOT NULL,";
          myStr = myStr + "Anbieter     VARCHAR(40) NOT NULL,";
          myStr = myStr + "LINK         VARCHAR(256) NOT NULL)";
          break;
        case DatenbankFormat.SQLCompact_5:
          myStr = myStr + "(NR INT IDENTITY(1,1) PRIMARY KEY  NOT NULL,";
          myStr = myStr + "Anbieter     nVARCHAR(40) NOT NULL,";
          myStr = myStr + "LINK         nVARCHAR(256) NOT NULL)";
          break;
      }
      return myStr;
    }




    #endregion


  }
}
