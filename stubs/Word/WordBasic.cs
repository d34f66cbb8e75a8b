// Stand-in for Word's WordBasic automation object (ProgId "Word.Basic"), which this machine lacks.
// The address manager's "Übergabe an Word" gets it with GetObject("", "Word.Basic"); Visual Basic's
// run-time library here makes a class of the program's assemblies whose ProgId fits. einfügen, the only
// member called, puts the text at the end of Word.txt in the user's documents folder, where it can be read:
// each Chr(13) that would start a new paragraph in Word starts a new line there.
using System;
using System.IO;
using System.Runtime.InteropServices;

namespace WordStandIn
{
    [ProgId("Word.Basic")]
    public class WordBasic
    {
        public void einfügen(string Text)
        {
            string Datei = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "Word.txt");
            File.AppendAllText(Datei, Text.Replace("\r", Environment.NewLine) + Environment.NewLine);
        }
    }
}
