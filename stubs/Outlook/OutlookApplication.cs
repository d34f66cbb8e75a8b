// Stand-in for Outlook's automation object (ProgId "Outlook.Application"), which this machine lacks.
// The mail service "Microsoft Outlook" (Mail_versenden_Outlook200x) makes it with CreateObject; Visual
// Basic's run-time library here makes a class of the program's assemblies whose ProgId fits. Only the
// members called: CreateItem(0) gives a mail, whose Subject, To and Body are set and whose Send puts it
// as one file (recipient, subject, a blank line, the body) into Outlook/Postausgang in the user's
// documents folder, where it can be read. Nothing leaves this machine.
using System;
using System.IO;
using System.Runtime.InteropServices;

namespace OutlookStandIn
{
    [ProgId("Outlook.Application")]
    public class OutlookApplication
    {
        // The program asks only for item type 0, a mail.
        public object CreateItem(int ItemType)
        {
            return new MailItem();
        }
    }

    public class MailItem
    {
        public string Subject { get; set; }
        public string To { get; set; }
        public string Body { get; set; }

        public void Send()
        {
            string Ordner = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "Outlook", "Postausgang");
            Directory.CreateDirectory(Ordner);
            string Datei = Path.Combine(Ordner, DateTime.Now.ToString("yyyyMMdd-HHmmss-fffffff") + ".eml");
            File.WriteAllText(Datei, "To: " + To + "\r\nSubject: " + Subject + "\r\n\r\n" + Body + "\r\n");
        }
    }
}
