using System;
using System.Windows.Forms;

namespace FIMAN
{

    /// <summary>
    /// Static holder for the active client's master data, its print flags and the logo settings.
    /// Both methods work directly on these shared fields, so every form sees the last loaded or
    /// edited values.
    /// </summary>
    public class FIMANStammdaten
    {
        public static STAMM T_STAMMDATEN;
        public static STAMM_DRUCKEN T_STAMMDATEN_DR;
        public static bool GBoo_Stamm_Anlegen;

        public static string GStr_Logo_Datei_Name;
        public static double GDou_Logo_links;
        public static double GDou_Logo_oben;
        /// <summary>
        /// Reads the active client's master data, print flags and logo settings from the profile
        /// into the static fields. Each read passes a default that applies when the key is missing.
        /// </summary>
        public static void Parameter_laden_Stamm(NotifyIcon NotifyIcon1)
        {
            // The section prefix keeps clients apart, so for client name "A" the section is
            // "Mandant-A-Stammdaten". With an empty client name there is no prefix and the plain
            // "Stammdaten" section is used.
            string iniMandantenNamen;
            if (FIMANMandant.GStr_Mandant_Name != "")
                iniMandantenNamen = "Mandant-" + FIMANMandant.GStr_Mandant_Name + "-";
            else
                iniMandantenNamen = "";

            // Errors are only shown here and not rethrown, so the caller carries on. Fields read
            // before the failing key hold new values, and all later fields keep whatever they held
            // before.
            try
            {
                FIMANMandant mandant = FIMANMandant.GMandant;
                T_STAMMDATEN.name1 = INI.Read(iniMandantenNamen + "Stammdaten", "Name1", "", INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                T_STAMMDATEN.NAME2 = INI.Read(iniMandantenNamen + "Stammdaten", "Name2", "", INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                T_STAMMDATEN.STRAßE = INI.Read(iniMandantenNamen + "Stammdaten", "Straße", "", INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                T_STAMMDATEN.POSTFACH = INI.Read(iniMandantenNamen + "Stammdaten", "Postfach", "", INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                T_STAMMDATEN.PLZ = INI.Read(iniMandantenNamen + "Stammdaten", "PLZ", "", INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                T_STAMMDATEN.Ort = INI.Read(iniMandantenNamen + "Stammdaten", "Ort", "", INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                T_STAMMDATEN.FINANZAMT = INI.Read(iniMandantenNamen + "Stammdaten", "Finanzamt", "", INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                T_STAMMDATEN.steuernr = INI.Read(iniMandantenNamen + "Stammdaten", "Steuer_Nummer", "", INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                T_STAMMDATEN.TELEFON = INI.Read(iniMandantenNamen + "Stammdaten", "Telefon", "", INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                T_STAMMDATEN.TELEFAX = INI.Read(iniMandantenNamen + "Stammdaten", "Telefax", "", INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                T_STAMMDATEN.INFOZEILE1 = INI.Read(iniMandantenNamen + "Stammdaten", "Infozeile1", "", INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                T_STAMMDATEN.INFOZEILE2 = INI.Read(iniMandantenNamen + "Stammdaten", "Infozeile2", "", INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                T_STAMMDATEN.INFOZEILE3 = INI.Read(iniMandantenNamen + "Stammdaten", "Infozeile3", "", INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                T_STAMMDATEN.INFOZEILE4 = INI.Read(iniMandantenNamen + "Stammdaten", "Infozeile4", "", INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                T_STAMMDATEN.INFOZEILE5 = INI.Read(iniMandantenNamen + "Stammdaten", "Infozeile5", "", INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                T_STAMMDATEN.BANK_NAME = INI.Read(iniMandantenNamen + "Stammdaten", "Bank_Name", "", INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                T_STAMMDATEN.BANK_BLZ = INI.Read(iniMandantenNamen + "Stammdaten", "Bank_BLZ", "", INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                T_STAMMDATEN.BANK_KONTO = INI.Read(iniMandantenNamen + "Stammdaten", "Bank_Konto", "", INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                T_STAMMDATEN.BANK_BIC = INI.Read(iniMandantenNamen + "Stammdaten", "Bank_BIC", "", INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                T_STAMMDATEN.BANK_IBAN = INI.Read(iniMandantenNamen + "Stammdaten", "Bank_IBAN", "", INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                T_STAMMDATEN.GESCHÄFTSFÜHRER = INI.Read(iniMandantenNamen + "Stammdaten", "Geschäftsführer", "", INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                T_STAMMDATEN.HGB_EINTRAG = INI.Read(iniMandantenNamen + "Stammdaten", "HGB_Eintrag", "", INI.INIPROFIL.SERVER_MANDANT_1, mandant);


                T_STAMMDATEN.GRÜNDUNG = INI.Read(iniMandantenNamen + "Stammdaten", "GRÜNDUNG", "", INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                T_STAMMDATEN.BUCHFÜHRUNG = INI.Read(iniMandantenNamen + "Stammdaten", "BUCHFÜHRUNG", "", INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                T_STAMMDATEN.WIRTSCHAFTSJAHR = INI.Read(iniMandantenNamen + "Stammdaten", "WIRTSCHAFTSJAHR", "", INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                T_STAMMDATEN.E_MAIL = INI.Read(iniMandantenNamen + "Stammdaten", "E_MAIL", "", INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                T_STAMMDATEN.HOMEPAGE = INI.Read(iniMandantenNamen + "Stammdaten", "HOMEPAGE", "", INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                T_STAMMDATEN.GEGENSTAND = INI.Read(iniMandantenNamen + "Stammdaten", "GEGENSTAND", "", INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                // The default is today's date as an OLE Automation double, which counts days from
                // 30 Dec 1899. For example, 1.5 is noon on 31 Dec 1899. A client without a stored
                // value therefore gets the current day.
                T_STAMMDATEN.GEBURTSTAG = INI.Read(iniMandantenNamen + "Stammdaten", "GEBURTSTAG", DateTime.Now.ToOADate(), INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                T_STAMMDATEN.IDENTIFIKATIONSNUMMER = INI.Read(iniMandantenNamen + "Stammdaten", "IDENTIFIKATIONSNUMMER", "", INI.INIPROFIL.SERVER_MANDANT_1, mandant);

                // Print flags live in their own "Stammdaten_Dr" section, with the same key names
                // as the data they control. Missing flags default to printing the field.
                T_STAMMDATEN_DR.name1 = INI.Read(iniMandantenNamen + "Stammdaten_Dr", "Name1", true, INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                T_STAMMDATEN_DR.NAME2 = INI.Read(iniMandantenNamen + "Stammdaten_Dr", "Name2", true, INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                T_STAMMDATEN_DR.STRAßE = INI.Read(iniMandantenNamen + "Stammdaten_Dr", "Straße", true, INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                T_STAMMDATEN_DR.POSTFACH = INI.Read(iniMandantenNamen + "Stammdaten_Dr", "Postfach", true, INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                T_STAMMDATEN_DR.PLZ = INI.Read(iniMandantenNamen + "Stammdaten_Dr", "PLZ", true, INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                T_STAMMDATEN_DR.Ort = INI.Read(iniMandantenNamen + "Stammdaten_Dr", "Ort", true, INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                // Tax office, tax number and managing director are not printed unless enabled.
                T_STAMMDATEN_DR.FINANZAMT = INI.Read(iniMandantenNamen + "Stammdaten_Dr", "Finanzamt", false, INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                T_STAMMDATEN_DR.steuernr = INI.Read(iniMandantenNamen + "Stammdaten_Dr", "Steuer_Nummer", false, INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                T_STAMMDATEN_DR.TELEFON = INI.Read(iniMandantenNamen + "Stammdaten_Dr", "Telefon", true, INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                T_STAMMDATEN_DR.TELEFAX = INI.Read(iniMandantenNamen + "Stammdaten_Dr", "Telefax", true, INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                T_STAMMDATEN_DR.INFOZEILE1 = INI.Read(iniMandantenNamen + "Stammdaten_Dr", "Infozeile1", true, INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                T_STAMMDATEN_DR.INFOZEILE2 = INI.Read(iniMandantenNamen + "Stammdaten_Dr", "Infozeile2", true, INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                T_STAMMDATEN_DR.INFOZEILE3 = INI.Read(iniMandantenNamen + "Stammdaten_Dr", "Infozeile3", true, INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                T_STAMMDATEN_DR.INFOZEILE4 = INI.Read(iniMandantenNamen + "Stammdaten_Dr", "Infozeile4", true, INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                T_STAMMDATEN_DR.INFOZEILE5 = INI.Read(iniMandantenNamen + "Stammdaten_Dr", "Infozeile5", true, INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                // BIC and IBAN have no print flag. They are neither read nor written in the
                // "Stammdaten_Dr" section.
                T_STAMMDATEN_DR.BANK_NAME = INI.Read(iniMandantenNamen + "Stammdaten_Dr", "Bank_Name", true, INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                T_STAMMDATEN_DR.BANK_BLZ = INI.Read(iniMandantenNamen + "Stammdaten_Dr", "Bank_BLZ", true, INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                T_STAMMDATEN_DR.BANK_KONTO = INI.Read(iniMandantenNamen + "Stammdaten_Dr", "Bank_Konto", true, INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                T_STAMMDATEN_DR.GESCHÄFTSFÜHRER = INI.Read(iniMandantenNamen + "Stammdaten_Dr", "Geschäftsführer", false, INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                T_STAMMDATEN_DR.HGB_EINTRAG = INI.Read(iniMandantenNamen + "Stammdaten_Dr", "HGB_Eintrag", true, INI.INIPROFIL.SERVER_MANDANT_1, mandant);


                // The logo settings are kept in the "Stammdaten" section, not in the print
                // section. With no stored value the logo file is empty and its position is 0, 0.
                GStr_Logo_Datei_Name = INI.Read(iniMandantenNamen + "Stammdaten", "Bild", "", INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                GDou_Logo_links = INI.Read(iniMandantenNamen + "Stammdaten", "Bild_links", 0, INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                GDou_Logo_oben = INI.Read(iniMandantenNamen + "Stammdaten", "Bild_oben", 0, INI.INIPROFIL.SERVER_MANDANT_1, mandant);

            }
            catch (Exception e)
            {
                FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFassade(), "ERROR", nameof(Parameter_laden_Stamm), e, e.Message, true, true, false);
            }
        }


        /// <summary>
        /// Writes all master data, print flags and logo settings back to the profile. Section and
        /// key names must match Parameter_laden_Stamm exactly, or saved values are not found on the
        /// next load.
        /// </summary>
        public static void Parameter_speichern_Stammdaten(NotifyIcon NotifyIcon1)
        {
            // Any failed write is reported and then rethrown, so the caller learns that saving did
            // not finish. Writes done before the failure stay in the profile, which can leave it
            // partly updated.
            try
            {
                // The prefix comes from INI.INI_Mandanten_Namen() here, while loading builds it
                // from FIMANMandant.GStr_Mandant_Name. Both must produce the same section name for
                // a saved value to load again.
                FIMANMandant mandant = FIMANMandant.GMandant;
                INI.Write(INI.INI_Mandanten_Namen() + "Stammdaten", "Name1", T_STAMMDATEN.name1, INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                INI.Write(INI.INI_Mandanten_Namen() + "Stammdaten", "Name2", T_STAMMDATEN.NAME2, INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                INI.Write(INI.INI_Mandanten_Namen() + "Stammdaten", "Straße", T_STAMMDATEN.STRAßE, INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                INI.Write(INI.INI_Mandanten_Namen() + "Stammdaten", "Postfach", T_STAMMDATEN.POSTFACH, INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                INI.Write(INI.INI_Mandanten_Namen() + "Stammdaten", "PLZ", T_STAMMDATEN.PLZ, INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                INI.Write(INI.INI_Mandanten_Namen() + "Stammdaten", "Ort", T_STAMMDATEN.Ort, INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                INI.Write(INI.INI_Mandanten_Namen() + "Stammdaten", "Finanzamt", T_STAMMDATEN.FINANZAMT, INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                INI.Write(INI.INI_Mandanten_Namen() + "Stammdaten", "Steuer_Nummer", T_STAMMDATEN.steuernr, INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                INI.Write(INI.INI_Mandanten_Namen() + "Stammdaten", "Telefon", T_STAMMDATEN.TELEFON, INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                INI.Write(INI.INI_Mandanten_Namen() + "Stammdaten", "Telefax", T_STAMMDATEN.TELEFAX, INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                INI.Write(INI.INI_Mandanten_Namen() + "Stammdaten", "Infozeile1", T_STAMMDATEN.INFOZEILE1, INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                INI.Write(INI.INI_Mandanten_Namen() + "Stammdaten", "Infozeile2", T_STAMMDATEN.INFOZEILE2, INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                INI.Write(INI.INI_Mandanten_Namen() + "Stammdaten", "Infozeile3", T_STAMMDATEN.INFOZEILE3, INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                INI.Write(INI.INI_Mandanten_Namen() + "Stammdaten", "Infozeile4", T_STAMMDATEN.INFOZEILE4, INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                INI.Write(INI.INI_Mandanten_Namen() + "Stammdaten", "Infozeile5", T_STAMMDATEN.INFOZEILE5, INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                INI.Write(INI.INI_Mandanten_Namen() + "Stammdaten", "Bank_Name", T_STAMMDATEN.BANK_NAME, INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                INI.Write(INI.INI_Mandanten_Namen() + "Stammdaten", "Bank_BLZ", T_STAMMDATEN.BANK_BLZ, INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                INI.Write(INI.INI_Mandanten_Namen() + "Stammdaten", "Bank_Konto", T_STAMMDATEN.BANK_KONTO, INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                INI.Write(INI.INI_Mandanten_Namen() + "Stammdaten", "Bank_BIC", T_STAMMDATEN.BANK_BIC, INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                INI.Write(INI.INI_Mandanten_Namen() + "Stammdaten", "Bank_IBAN", T_STAMMDATEN.BANK_IBAN, INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                INI.Write(INI.INI_Mandanten_Namen() + "Stammdaten", "Geschäftsführer", T_STAMMDATEN.GESCHÄFTSFÜHRER, INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                INI.Write(INI.INI_Mandanten_Namen() + "Stammdaten", "HGB_Eintrag", T_STAMMDATEN.HGB_EINTRAG, INI.INIPROFIL.SERVER_MANDANT_1, mandant);

                INI.Write(INI.INI_Mandanten_Namen() + "Stammdaten", "GRÜNDUNG", T_STAMMDATEN.GRÜNDUNG, INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                INI.Write(INI.INI_Mandanten_Namen() + "Stammdaten", "BUCHFÜHRUNG", T_STAMMDATEN.BUCHFÜHRUNG, INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                INI.Write(INI.INI_Mandanten_Namen() + "Stammdaten", "WIRTSCHAFTSJAHR", T_STAMMDATEN.WIRTSCHAFTSJAHR, INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                INI.Write(INI.INI_Mandanten_Namen() + "Stammdaten", "E_MAIL", T_STAMMDATEN.E_MAIL, INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                INI.Write(INI.INI_Mandanten_Namen() + "Stammdaten", "HOMEPAGE", T_STAMMDATEN.HOMEPAGE, INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                INI.Write(INI.INI_Mandanten_Namen() + "Stammdaten", "GEGENSTAND", T_STAMMDATEN.GEGENSTAND, INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                INI.Write(INI.INI_Mandanten_Namen() + "Stammdaten", "GEBURTSTAG", T_STAMMDATEN.GEBURTSTAG, INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                INI.Write(INI.INI_Mandanten_Namen() + "Stammdaten", "IDENTIFIKATIONSNUMMER", T_STAMMDATEN.IDENTIFIKATIONSNUMMER, INI.INIPROFIL.SERVER_MANDANT_1, mandant);


                // The print flags must use the same key names as the data keys above, matching how
                // they are read in Parameter_laden_Stamm.
                INI.Write(INI.INI_Mandanten_Namen() + "Stammdaten_Dr", "Name1", T_STAMMDATEN_DR.name1, INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                INI.Write(INI.INI_Mandanten_Namen() + "Stammdaten_Dr", "Name2", T_STAMMDATEN_DR.NAME2, INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                INI.Write(INI.INI_Mandanten_Namen() + "Stammdaten_Dr", "Straße", T_STAMMDATEN_DR.STRAßE, INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                INI.Write(INI.INI_Mandanten_Namen() + "Stammdaten_Dr", "Postfach", T_STAMMDATEN_DR.POSTFACH, INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                INI.Write(INI.INI_Mandanten_Namen() + "Stammdaten_Dr", "PLZ", T_STAMMDATEN_DR.PLZ, INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                INI.Write(INI.INI_Mandanten_Namen() + "Stammdaten_Dr", "Ort", T_STAMMDATEN_DR.Ort, INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                INI.Write(INI.INI_Mandanten_Namen() + "Stammdaten_Dr", "Finanzamt", T_STAMMDATEN_DR.FINANZAMT, INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                INI.Write(INI.INI_Mandanten_Namen() + "Stammdaten_Dr", "Steuer_Nummer", T_STAMMDATEN_DR.steuernr, INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                INI.Write(INI.INI_Mandanten_Namen() + "Stammdaten_Dr", "Telefon", T_STAMMDATEN_DR.TELEFON, INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                INI.Write(INI.INI_Mandanten_Namen() + "Stammdaten_Dr", "Telefax", T_STAMMDATEN_DR.TELEFAX, INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                INI.Write(INI.INI_Mandanten_Namen() + "Stammdaten_Dr", "Infozeile1", T_STAMMDATEN_DR.INFOZEILE1, INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                INI.Write(INI.INI_Mandanten_Namen() + "Stammdaten_Dr", "Infozeile2", T_STAMMDATEN_DR.INFOZEILE2, INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                INI.Write(INI.INI_Mandanten_Namen() + "Stammdaten_Dr", "Infozeile3", T_STAMMDATEN_DR.INFOZEILE3, INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                INI.Write(INI.INI_Mandanten_Namen() + "Stammdaten_Dr", "Infozeile4", T_STAMMDATEN_DR.INFOZEILE4, INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                INI.Write(INI.INI_Mandanten_Namen() + "Stammdaten_Dr", "Infozeile5", T_STAMMDATEN_DR.INFOZEILE5, INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                INI.Write(INI.INI_Mandanten_Namen() + "Stammdaten_Dr", "Bank_Name", T_STAMMDATEN_DR.BANK_NAME, INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                INI.Write(INI.INI_Mandanten_Namen() + "Stammdaten_Dr", "Bank_BLZ", T_STAMMDATEN_DR.BANK_BLZ, INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                INI.Write(INI.INI_Mandanten_Namen() + "Stammdaten_Dr", "Bank_Konto", T_STAMMDATEN_DR.BANK_KONTO, INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                INI.Write(INI.INI_Mandanten_Namen() + "Stammdaten_Dr", "Geschäftsführer", T_STAMMDATEN_DR.GESCHÄFTSFÜHRER, INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                INI.Write(INI.INI_Mandanten_Namen() + "Stammdaten_Dr", "HGB_Eintrag", T_STAMMDATEN_DR.HGB_EINTRAG, INI.INIPROFIL.SERVER_MANDANT_1, mandant);

                // The logo keys go to "Stammdaten" so that loading, which reads them from that
                // section, finds them.
                INI.Write(INI.INI_Mandanten_Namen() + "Stammdaten", "Bild", GStr_Logo_Datei_Name, INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                INI.Write(INI.INI_Mandanten_Namen() + "Stammdaten", "Bild_links", GDou_Logo_links, INI.INIPROFIL.SERVER_MANDANT_1, mandant);
                INI.Write(INI.INI_Mandanten_Namen() + "Stammdaten", "Bild_oben", GDou_Logo_oben, INI.INIPROFIL.SERVER_MANDANT_1, mandant);
            }
            catch (Exception e)
            {
                FIMANFehler.Anzeige(NotifyIcon1, Konstanten.ProgrammnameFassade(), "ERROR", nameof(Parameter_speichern_Stammdaten), e, e.Message, true, true, false);
                throw;
            }
        }


    }
}
