using System;
using System.Windows.Forms;
using FIMAN;

namespace FIMANFTP {
  static class Program {
    [STAThread]
    static void Main(string[] args) {
      try {
        Application.EnableVisualStyles();
        Application.SetCompatibleTextRenderingDefault(false);

        FIMANMandant.GMandant = Konstante.ProgrammName(FIMANMandant.GMandant);

        FIMANParameter.Boot_Suche();

        // A font-loading failure is only written to the console, and startup continues.
        try {
          FIMANParameter.Schrift_Laden();
        }
        catch (Exception ex) {
          Console.WriteLine("ERROR:" + ex.Message);
        }

        // With three or more arguments, no window is opened and the program ends.
        if (args.Length == 0) {
          Application.Run(new FTPHauptmenue());
        }
        else if (args.Length == 1) {
          string cmd = args[0];
          Console.WriteLine("Mandant " + cmd + " wird verwendet.");
          Application.Run(new FTPHauptmenue(cmd));
        }
        else if (args.Length == 2) {
          string cmd = args[0];
          // Set before the window is constructed. A second argument other than "sync" is ignored.
          if (args[1] == "sync") {
            HelperFTP.Befehl = "sync";
          }
          Console.WriteLine("Mandant " + cmd + " wird verwendet.");
          Application.Run(new FTPHauptmenue(cmd));
        }

      }
      catch (Exception ex) {
        Helper.Info_Box("Main:" + ex.Message + " " + ex.StackTrace, "ERROR");
      }
    }
  }
}
