using FENROLOR;
using System.Windows.Forms;

namespace GarraVel
{
  public class KonstantenTool
  {
    public static string UpdateFileName()
    {
      return "garraVel.xml";
    }
    /// <summary>
    /// Makes sure the path ends in a backslash, because callers append the file name directly.
    /// </summary>
    public static string BootEigeneDateien()
    {
      string returnvalue = Application.UserAppDataPath;
      if (returnvalue.Substring(returnvalue.Length - 1, 1) != "\\")
        returnvalue += "\\";
      return returnvalue;
    }

    public static string ProgrammVollBezeichnung()
    {
      return "GarraVel";
    }
    internal static string ProgrammVersion()
    {
      return "23.06.27.014";
    }

    /// <summary>
    /// The remote name comes from UpdateFileName, so the downloaded and local files share one name.
    /// </summary>
    internal static string UpdateFileURL()
    {
      return "https://updates.example/GarraVels_net48/" + UpdateFileName();
    }


  }

}
