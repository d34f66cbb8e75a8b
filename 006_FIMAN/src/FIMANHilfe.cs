using System;
using System.Runtime.InteropServices;
using System.Windows.Forms;

namespace FIMAN
{
    public class FIMANHilfe
    {
        /// <summary>
        /// HTML Help command codes: 0x1 opens the contents pane and 0x2 opens the index.
        /// </summary>
        const short HH_DISPLAY_TOC = 0x1;
        const short HH_DISPLAY_INDEX = 0x2;

        [DllImport("hhctrl.ocx", EntryPoint = "HtmlHelpA", ExactSpelling = true, CharSet = CharSet.Ansi, SetLastError = true)]
        static extern int HtmlHelp(IntPtr hWnd, string lpHelpFile, int uCommand, int dwData);

        /// <summary>
        /// The argument is ignored; this always returns FIMAN.chm in the program folder.
        /// </summary>
        public static string HFile(int i_HFile)
        {
            string HF_Pfad = Application.StartupPath.ToString() + "\\FIMAN.chm";
            return HF_Pfad;
        }
        public void ShowContents(int intHelpFile)
        {
            HtmlHelp(System.IntPtr.Zero, HFile(intHelpFile), HH_DISPLAY_TOC, 0);
        }
        public void ShowIndex(int intHelpFile)
        {
            HtmlHelp(System.IntPtr.Zero, HFile(intHelpFile), HH_DISPLAY_INDEX, 0);
        }
        public static void ShowTopic(int intHelpFile, string strTopic)
        {
            // The "::/" separator addresses a page inside the compiled help file, for example
            // FIMAN.chm::/start.htm.
            HtmlHelp(System.IntPtr.Zero, HFile(intHelpFile) + "::/" + strTopic, HH_DISPLAY_TOC, 0);
        }
        public static void aufrufen(string LStr_HilfeSeite)
        {
            // The page name is given without its extension, and ".htm" is appended here.
            ShowTopic(1, LStr_HilfeSeite + ".htm");
        }
    }
}
