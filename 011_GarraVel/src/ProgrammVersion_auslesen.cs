using FENROLOR;
using System;
using System.Net;
using System.Text;
using System.Windows.Forms;
using System.Xml;

namespace GarraVel
{
  public class FENROLORProgramm
  {
    public string Title { get; set; }
    public string Version { get; set; }
    public string URL { get; set; }
    public string EXE { get; set; }
    public string Changelog { get; set; }
  }

  public class HelpTool
  {
    internal static void ShowError(Exception ex)
    {
      ShowError(ex.Message);
    }
    internal static void ShowError(string ex)
    {
      MessageBox.Show(ex, "Fehler");
    }    
    internal static void Info_Zeile(Label lbInfos, string LStr_ErrorStatus, string InfoText)
    {
      FIMANLogging.WriteInfoZeile_FIMAN(Konstanten.ProgrammnameTool(), LStr_ErrorStatus, InfoText, "");
      lbInfos.Text = InfoText;
    }


    /// <summary>
    /// Version starts as "" so callers get an empty string, not null, when nothing is read.
    /// </summary>
    public static FENROLORProgramm ProgrammVersion_auslesen(Label lbInfos)
    {
      FENROLORProgramm programm = new FENROLORProgramm();
      programm.Version = "";

      try
      {
        string s;
        using (System.Net.WebClient wc = new System.Net.WebClient())
        {
          s = wc.DownloadString(KonstantenTool.UpdateFileURL());
        }
        // Only a reply that starts like an XML declaration is stored and parsed. A reply shorter
        // than five characters throws in Substring and ends up in the catch below.
        if (s.Substring(0, 5) == "<?xml")
        {
          // Art 0, no first line and no date mean the file holds exactly the downloaded text plus
          // a line break.
          if (!Datei_speichern(KonstantenTool.BootEigeneDateien(), KonstantenTool.UpdateFileName(), s, 0, "", DateTime.Now, false))
            return programm;

          if (System.IO.File.Exists(KonstantenTool.BootEigeneDateien() + KonstantenTool.UpdateFileName()))
          {
            // The using block also closes the reader when reading throws.
            using (XmlTextReader fileXML = new XmlTextReader(KonstantenTool.BootEigeneDateien() + KonstantenTool.UpdateFileName()))
            {
              // With no resolver, external DTDs and entities are not fetched while reading.
              fileXML.XmlResolver = null;
              while (fileXML.Read())
              {
                // ReadString returns the element's text content. If a tag appears more than once,
                // the last value wins.
                if (fileXML.NodeType == XmlNodeType.Element)
                {
                  if (fileXML.Name == "title")
                  {
                    programm.Title = fileXML.ReadString();
                  }
                  if (fileXML.Name == "version")
                  {
                    programm.Version = fileXML.ReadString();
                  }
                  if (fileXML.Name == "url")
                  {
                    programm.URL = fileXML.ReadString();
                  }
                  if (fileXML.Name == "exe")
                  {
                    programm.EXE = fileXML.ReadString();
                  }
                  if (fileXML.Name == "changelog")
                  {
                    programm.Changelog = fileXML.ReadString();
                  }
                }
              }
            }
          }
          else
            Info_Zeile(lbInfos, "ERROR", "Die Datei " + KonstantenTool.BootEigeneDateien() + KonstantenTool.UpdateFileName() + " ist nicht vorhanden.");

        }
        else
          Info_Zeile(lbInfos, "ERROR", "Die folgende Datei kann nicht geladen werden: '" + KonstantenTool.UpdateFileURL());

      }
      catch (Exception ex)
      {
        if (ex.ToString().IndexOf("The ConnectionString property has not been initialized") > 0)
          Info_Zeile(lbInfos, "ERROR", "Die Verbindung zur Datenbank konnte nicht aufgebaut werden.");
        else
          ShowError(ex);
      }

      return programm;
    }

    private static bool Datei_speichern(string Pfad, string Datei, string Inhalt, int Art, string ErsteZeile, DateTime Datum, bool AktuellesDatumSetzen)
    {
      bool result = false;

      try
      {
        // UTF-8 keeps every character of the downloaded text across the round trip.
        System.IO.StreamWriter StreamWriter = new System.IO.StreamWriter(Pfad + Datei, false, System.Text.Encoding.UTF8);
        using (StreamWriter)
        {

          if (AktuellesDatumSetzen)
            StreamWriter.WriteLine(System.DateTime.Now.ToShortDateString());	// Datum ohne Systemuhrzeit

          // Falls eine erste Zeile gewünscht, wird sie geschrieben
          if (ErsteZeile != "") StreamWriter.WriteLine(ErsteZeile);

          StreamWriter.WriteLine(Inhalt);
        }
        result = true;
      }
      catch (Exception ex)
      {
        ShowError(ex);
      }

      return result;
    }

  }
}
