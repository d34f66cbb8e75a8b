using System;
using System.Windows.Forms;

namespace FIMAN
{
    /// <summary>
    /// Flags for which online-banking transaction types are enabled for the current client profile.
    /// </summary>
    public class FIMANHbciGeschaeftsvorfaelle
    {
        public bool HBCI_HKKAZ { get; set; }

        public bool HBCI_HKCCM { get; set; }

        public bool HBCI_HKCAN { get; set; }

        public bool HBCI_HKSAL { get; set; }

        public bool HBCI_HKWPD { get; set; }

        public bool HBCI_HKKAN { get; set; }

        /// <summary>
        /// Reads each flag from the current client profile's Banking section; errors are shown
        /// through the tray icon and not rethrown.
        /// </summary>
        public static FIMANHbciGeschaeftsvorfaelle Parameter_Laden_BankingHBCI(System.Windows.Forms.NotifyIcon NotifyIcon1)
        {
            FIMANHbciGeschaeftsvorfaelle lFimHbciVorfaelle = new FIMANHbciGeschaeftsvorfaelle();
            try
            {
                FIMANMandant lFimMandant = FIMANMandant.GMandant;
                // The defaults apply when a key is missing: KAZ, CCM and SAL start enabled, while
                // CAN, WPD and KAN start disabled.
                lFimHbciVorfaelle.HBCI_HKKAZ = INI.Read(INI.INI_Mandanten_Namen(FIMANMandant.GMandant) + "Banking", "HBCI_HKKAZ", true, INI.INIPROFIL.LOKAL_Registry_0, lFimMandant);
                lFimHbciVorfaelle.HBCI_HKCCM = INI.Read(INI.INI_Mandanten_Namen(FIMANMandant.GMandant) + "Banking", "HBCI_HKCCM", true, INI.INIPROFIL.LOKAL_Registry_0, lFimMandant);
                lFimHbciVorfaelle.HBCI_HKCAN = INI.Read(INI.INI_Mandanten_Namen(FIMANMandant.GMandant) + "Banking", "HBCI_HKCAN", false, INI.INIPROFIL.LOKAL_Registry_0, lFimMandant);
                lFimHbciVorfaelle.HBCI_HKSAL = INI.Read(INI.INI_Mandanten_Namen(FIMANMandant.GMandant) + "Banking", "HBCI_HKSAL", true, INI.INIPROFIL.LOKAL_Registry_0, lFimMandant);
                lFimHbciVorfaelle.HBCI_HKWPD = INI.Read(INI.INI_Mandanten_Namen(FIMANMandant.GMandant) + "Banking", "HBCI_HKWPD", false, INI.INIPROFIL.LOKAL_Registry_0, lFimMandant);
                lFimHbciVorfaelle.HBCI_HKKAN = INI.Read(INI.INI_Mandanten_Namen(FIMANMandant.GMandant) + "Banking", "HBCI_HKKAN", false, INI.INIPROFIL.LOKAL_Registry_0, lFimMandant);

            }
            catch (Exception ex)
            {
                // The label passed here names the save method, so a load error is reported under
                // that name.
                FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFassade(), "ERROR", "Parameter_Speichern_BankingHBCI", ex, ex.Message, true, true, false);
            }
            // On error the object comes back partly filled, with the flags not yet read still
            // false.
            return lFimHbciVorfaelle;
        }
        /// <summary>
        /// Writes all six flags for the current client profile; a failure part-way through leaves
        /// the earlier keys already written.
        /// </summary>
        public static void Parameter_Speichern_BankingHBCI(FIMANHbciGeschaeftsvorfaelle Geschaeftsvorfall, NotifyIcon NotifyIcon1)
        {
            try
            {
                FIMANMandant lFimMandant = FIMANMandant.GMandant;
                INI.Write(INI.INI_Mandanten_Namen(FIMANMandant.GMandant) + "Banking", "HBCI_HKKAZ", Geschaeftsvorfall.HBCI_HKKAZ, INI.INIPROFIL.LOKAL_Registry_0, lFimMandant);
                INI.Write(INI.INI_Mandanten_Namen(FIMANMandant.GMandant) + "Banking", "HBCI_HKCCM", Geschaeftsvorfall.HBCI_HKCCM, INI.INIPROFIL.LOKAL_Registry_0, lFimMandant);
                INI.Write(INI.INI_Mandanten_Namen(FIMANMandant.GMandant) + "Banking", "HBCI_HKCAN", Geschaeftsvorfall.HBCI_HKCAN, INI.INIPROFIL.LOKAL_Registry_0, lFimMandant);
                INI.Write(INI.INI_Mandanten_Namen(FIMANMandant.GMandant) + "Banking", "HBCI_HKSAL", Geschaeftsvorfall.HBCI_HKSAL, INI.INIPROFIL.LOKAL_Registry_0, lFimMandant);
                INI.Write(INI.INI_Mandanten_Namen(FIMANMandant.GMandant) + "Banking", "HBCI_HKWPD", Geschaeftsvorfall.HBCI_HKWPD, INI.INIPROFIL.LOKAL_Registry_0, lFimMandant);
                INI.Write(INI.INI_Mandanten_Namen(FIMANMandant.GMandant) + "Banking", "HBCI_HKKAN", Geschaeftsvorfall.HBCI_HKKAN, INI.INIPROFIL.LOKAL_Registry_0, lFimMandant);
            }
            catch (Exception ex)
            {
                FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFassade(), "ERROR", "Parameter_Speichern_BankingHBCI", ex, ex.Message, true, true, false);
            }
        }
    }
}
