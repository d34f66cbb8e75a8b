using System;
using System.Collections.Generic;
using System.IO;
using System.Windows.Forms;

namespace GarraVel
{
  public class PC
  {
    public string Name { get; set; }
    public string Domain { get; set; }

    public static string filename = Application.CommonAppDataPath + "\\FENROLOR-PCListe.txt";
    public static string filenameINI = Application.CommonAppDataPath + "\\FENROLOR-PCListe.ini";
    private static bool readFailed;
    public int Zeile { get; set; }

    /// <summary>
    /// Appends this entry to the list read from disk and rewrites the whole file. Only Name is
    /// written, so Domain is not kept. If the file cannot be read in full, it stays untouched and
    /// the result is false.
    /// </summary>
    public bool add()
    {
      List<PC> liste = readListe();
      if (readFailed)
        return false;

      PC pc = new PC();
      pc.Name = this.Name;
      pc.Domain = this.Domain;
      liste.Add(pc);
      return save(liste);
    }

    /// <summary>
    /// Overwrites the file with one name per line, in list order.
    /// </summary>
    private static bool save(List<PC> PCListe)
    {
      bool result = true;
      try
      {
        using (StreamWriter outputFile = new StreamWriter(PC.filename))
        {
          foreach (PC pc in PCListe)
            outputFile.WriteLine(pc.Name);
        }

      }
      catch (Exception)
      {
        result = false;
        throw;
      }


      return result;
    }

    /// <summary>
    /// A missing file gives an empty list. A read error is shown to the user and returns the lines
    /// read so far.
    /// </summary>
    public static List<PC> readListe()
    {
      List<PC> PCListe = new List<PC>();
      readFailed = false;

      if (File.Exists(filename))
      {
        string line;
        int Zeile = 0;

        try
        {
          using(System.IO.StreamReader file = new System.IO.StreamReader(filename))
          {
            while ((line = file.ReadLine()) != null)
            {
              PC newPC = new PC();
              newPC.Name = line;
              // Zeile is the zero-based line index, e.g. the third line gets 2.
              newPC.Zeile = Zeile;
              PCListe.Add(newPC);
              Zeile ++;
            }
          }
        }
        catch (System.Exception e)
        {
          readFailed = true;
          System.Windows.Forms.MessageBox.Show(e.Message);
        }
      }

      return PCListe;
    }

    /// <summary>
    /// Removes the last entry whose Name matches. With no match, the fresh PC is not in the list,
    /// Remove returns false and the file is left untouched; so too if the file cannot be read in full.
    /// </summary>
    public bool delete()
    {
      PC pc = new PC();

      List<PC> PCListe = readListe();
      if (readFailed)
        return false;

      for (int i = 0; i < PCListe.Count; i++)
      {
        if (this.Name == PCListe[i].Name)
        {
          pc = PCListe[i];
        }
      }

      bool result = PCListe.Remove(pc);

      if (result)
        save(PCListe);

      return result;
    }

    public void change()
    {

    }
}
}
