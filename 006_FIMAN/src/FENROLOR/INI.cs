using System;
using System.Text;
using System.Runtime.InteropServices;
using FENROLORMandant = FIMAN.FIMANMandant;
namespace FENROLOR
{
    public class INI
    {
        /// <summary>
        /// Declared with CharSet.Auto, so on current Windows this binds to the Unicode entry point,
        /// while the writers and the int reader below are pinned to the ANSI entry points. Text
        /// outside the ANSI code page can therefore be read back but not written in the same form.
        /// </summary>
        private static int GetPrivateProfileString(string lpAppName, string lpKeyName, string lpDefault, StringBuilder lpReturnedString, int nSize, string lpFileName) => Kernel32Profile.Kernel32.GetPrivateProfileString(lpAppName, lpKeyName, lpDefault, lpReturnedString, nSize, lpFileName);

        /// <summary>
        /// Target file of the instance methods. It is only passed through to the kernel32 calls, so
        /// a relative path is resolved by the profile API itself and not against the working
        /// directory.
        /// </summary>
        public string path;

        /// <summary>
        /// The explicit "A" entry point with ExactSpelling means every string written through this
        /// class goes out as ANSI text.
        /// </summary>
        private static int WritePrivateProfileString(string lpApplicationName, string lpKeyName, string lpString, string lpFileName) => Kernel32Profile.Kernel32.WritePrivateProfileString(lpApplicationName, lpKeyName, lpString, lpFileName);

        /// <summary>
        /// The profile API returns the default when the key is missing and parses leading digits
        /// otherwise, so a value like "12abc" reads as 12.
        /// </summary>
        private static int GetPrivateProfileInt(string lpApplicationName, string lpKeyName, int nDefault, string lpFileName) => Kernel32Profile.Kernel32.GetPrivateProfileInt(lpApplicationName, lpKeyName, nDefault, lpFileName);

        /// <summary>
        /// Declared but called nowhere in this class. Its entry point name does not match the
        /// method name, so the name says nothing about what gets bound.
        /// </summary>
        [DllImport("kernel32.dll", EntryPoint = "GetPrivateProfileDoubleA", SetLastError = true, CharSet = CharSet.Ansi, ExactSpelling = true)]
        private static extern int FlushPrivateProfileString(int lpApplicationName, int lpKeyName, int lpString, string lpFileName);

        /// <summary>
        /// Konstruktor. Setzt den Speicherpfad.
        /// </summary>
        /// <param name="INIPath">Pfad der INI-Datei</param>
        public INI(string INIPath)
        {
            // The path is stored unchecked. A null or empty path reaches the kernel32 calls as it
            // is.
            path = INIPath;
        }

        /// <summary>
        /// Schreiben von Werten in die INI - Datei
        /// </summary>
        /// <param name="Ort">String, Ort in der INI-Datei (Unter welchem Abschnitt soll der Wert gespeichert werden?)</param>
        /// <param name="Stelle">String, Stelle in der INI-Datei (z.B. unter welchem Schlüssel, bzw. Namen soll der Wert gespeichert werden</param>
        /// <param name="Value">String, das Wert sein soll</param>
        public void Save(string Ort, string Stelle, string Value)
        {
            // The return value of the kernel32 call is dropped, so a failed write goes unnoticed
            // here. This is the only instance writer.
            WritePrivateProfileString(Ort, Stelle, Value, path);
        }   //Save

        /// <summary>
        /// Schreiben von Werten in die INI Datei
        /// </summary>
        /// <param name="Pfad">String, Pfad der INI</param>
        /// <param name="Ort">String, Ort in der INI</param>
        /// <param name="Stelle">String, Stelle in der INI</param>
        /// <param name="Value">String, Wert</param>
        public static void Write(string Pfad, string Ort, string Stelle, string Value)
        {
            // Builds a throwaway instance per call. This does no more than the instance Save and
            // keeps no state between calls.
            INI INIDatei = new INI(Pfad);
            INIDatei.Save(Ort, Stelle, Value);
        }   //Write

        /// <summary>
        /// Einlesen eines Wertes. Gibt den zugeordneten Wert in der Form eines Strings zurück.
        /// </summary>        
        /// <param name="Ort">String, Ort in der INI-Datei (von welchem Abschnitt soll der Wert gelesen werden?)</param>
        /// <param name="Stelle">String, Stelle in der INI-Datei (nach welchem Schlüssel, bzw. Namen soll gelesen werden)</param>
        /// <param name="Vorgabe">String, Vorgabenwert</param>
        /// <returns>String, der zugeordnete Wert, im Fehlerfall Vorgabe</returns>
        public string Read(string Ort, string Stelle, string Vorgabe)
        {
            // 255 characters is the buffer limit. Longer values come back cut off rather than
            // raising an error.
            StringBuilder temp = new StringBuilder(255);
            // The default is returned when the section or key is missing. The call returns a
            // character count, which is ignored here.
            GetPrivateProfileString(Ort, Stelle, Vorgabe, temp, 255, path);

            return temp.ToString();
        }   //Read

        /// <summary>
        /// Einlesen eines Wertes.
        /// </summary>        
        /// <param name="Ort">String, Ort in der INI-Datei (von welchem Abschnitt soll der Wert gelesen werden?)</param>
        /// <param name="Stelle">String, Stelle in der INI-Datei (nach welchem Schlüssel, bzw. Namen soll gelesen werden)</param>
        /// <param name="Vorgabe">Bool, Vorgabenwert</param>
        /// <returns>String</returns>
        public string Read(string Ort, string Stelle, bool Vorgabe)
        {
            // The buffer is allocated but never filled. The int read into i is returned as its
            // decimal text.
            StringBuilder temp = new StringBuilder(255);
            // Convert.ToInt32 on a bool gives 1 for true and 0 for false, so the default is handed
            // to the API as 0 or 1.
            int i = GetPrivateProfileInt(Ort, Stelle, Convert.ToInt32(Vorgabe), path);

            return i.ToString();
        }   //Read

        /// <summary>
        /// Einlesen eines Wertes. Gibt den zugeordneten Wert in der Form eines Strings zurück.
        /// </summary>        
        /// <param name="Pfad">String, Pfad der INI</param>
        /// <param name="Ort">String, Ort in der INI</param>
        /// <param name="Stelle">String, Stelle in der INI</param>
        /// <param name="Vorgabe">String, Vorgabenwert</param>
        /// <returns>String, der zugeordnete Wert</returns>
        public static string Read(string Pfad, string Ort, string Stelle, string Vorgabe)
        {
            // Static convenience form: one short-lived instance per read, with no caching of the
            // path.
            INI INIDatei = new INI(Pfad);
            return INIDatei.Read(Ort, Stelle, Vorgabe);
        }   //Read

        /// <summary>
        /// Einlesen eines Wertes.
        /// </summary>        
        /// <param name="Pfad">String, Pfad der INI</param>
        /// <param name="Ort">String, Ort in der INI</param>
        /// <param name="Stelle">String, Stelle in der INI</param>
        /// <param name="Vorgabe">Bool, Vorgabenwert</param>
        /// <returns>String</returns>
        public static string Read(string Pfad, string Ort, string Stelle, bool Vorgabe)
        {
            // Forwards to the bool instance overload and so shares its empty result.
            INI INIDatei = new INI(Pfad);
            return INIDatei.Read(Ort, Stelle, Vorgabe);
        }   //Read

        #region Konstanten für die INI anlegen

        /// <summary>
        /// Shared static state. INI_lesen sets it and the Read/Write methods read it straight
        /// afterwards, so two threads with different profiles can overwrite each other's file path
        /// between those two steps.
        /// </summary>
        private static string _MStr_INI_Datei;

        /// <summary>
        /// Schreiben in die INI oder Registry
        /// </summary>
        /// <param name="LStr_INI_Ort"></param>
        /// <param name="LStr_INI_Stelle"></param>
        /// <param name="LBoo_INI_Inhalt"></param>
        /// <param name="Profil"></param>
        public static int Write(string LStr_INI_Ort, string LStr_INI_Stelle, bool LBoo_INI_Inhalt, INIPROFIL Profil, FENROLORMandant LMandant)
        {
            // For the registry branch this stays 0. A caller cannot tell a registry write from a
            // failed INI write by the return value alone.
            int LInt_return = 0;
            string LStr_Datei = "";

            // Has to run before _MStr_INI_Datei is read, because INI_lesen is what sets that field
            // for this profile.
            bool LBoo_IniNutzen = INI_lesen(Profil, LMandant);

            LStr_Datei = _MStr_INI_Datei;

            if (LBoo_IniNutzen)
            {
                //Schreiben in die INI Datei
                try
                {
                    // bool.ToString() writes "True" or "False". The bool reader below accepts both
                    // spellings, so a value written here reads back as the same bool.
                    LInt_return = WritePrivateProfileString(LStr_INI_Ort, LStr_INI_Stelle, LBoo_INI_Inhalt.ToString(), LStr_Datei);
                }
                catch (Exception)
                {
                    // Catch-and-rethrow blocks like this leave the exception unchanged and only
                    // mark the spots where handling could go.
                    throw;
                }
            }
            else
            {
                //Schreiben in die Registrierung
                try
                {
                    // Registry path is HKCU\Software\ plus ProgrammName, ProgrammNameZusatz and
                    // the section. With the names set in Konstante.ProgrammName that gives
                    // HKCU\Software\FENROLORProfessional\<Ort>. Values are stored as strings
                    // (REG_SZ), not as DWORD.
                    Microsoft.Win32.Registry.SetValue("HKEY_CURRENT_USER\\Software\\" + LMandant.ProgrammName + LMandant.ProgrammNameZusatz + @"\" + LStr_INI_Ort, LStr_INI_Stelle, LBoo_INI_Inhalt.ToString());
                }
                catch (Exception)
                {
                    throw;
                }
            }

            return LInt_return;
        }

        /// <summary>
        /// Schreiben in die INI oder Registry
        /// </summary>
        /// <param name="LStr_INI_Ort"></param>
        /// <param name="LStr_INI_Stelle"></param>
        /// <param name="LDou_INI_Inhalt"></param>
        /// <param name="Profil"></param>
        public static int Write(string LStr_INI_Ort, string LStr_INI_Stelle, double LDou_INI_Inhalt, INIPROFIL Profil, FENROLORMandant LMandant)
        {
            int LInt_return = 0;
            string LStr_Datei = "";

            // Like the bool overload: the profile decides between file and registry, and the file
            // path is taken from the static field afterwards.
            bool LBoo_IniNutzen = INI_lesen(Profil, LMandant);

            LStr_Datei = _MStr_INI_Datei;

            if (LBoo_IniNutzen)
            {
                //Schreiben in die INI Datei
                try
                {
                    // double.ToString() uses the current culture, so under a German culture 1.5 is
                    // written as "1,5". The double reader parses with the current culture too, so
                    // the value only reads back right under the same culture.
                    LInt_return = WritePrivateProfileString(LStr_INI_Ort, LStr_INI_Stelle, LDou_INI_Inhalt.ToString(), LStr_Datei);
                }
                catch (Exception)
                {
                    throw;
                }
            }
            else
            {
                //Schreiben in die Registrierung
                try
                {
                    Microsoft.Win32.Registry.SetValue("HKEY_CURRENT_USER\\Software\\" + LMandant.ProgrammName + LMandant.ProgrammNameZusatz + @"\" + LStr_INI_Ort, LStr_INI_Stelle, LDou_INI_Inhalt.ToString());
                }
                catch (Exception)
                {
                    throw;
                }
            }

            return LInt_return;
        }

        /// <summary>
        /// Schreiben in die INI oder Registry
        /// </summary>
        /// <param name="LStr_INI_Ort"></param>
        /// <param name="LStr_INI_Stelle"></param>
        /// <param name="LInt_INI_Inhalt"></param>
        /// <param name="Profil"></param>
        public static int Write(string LStr_INI_Ort, string LStr_INI_Stelle, int LInt_INI_Inhalt, INIPROFIL Profil, FENROLORMandant LMandant)
        {
            int LInt_return = 0;
            string LStr_Datei = "";

            // Same routing as the other Write overloads. The int is stored as its decimal text in
            // both branches.
            bool LBoo_IniNutzen = INI_lesen(Profil, LMandant);

            LStr_Datei = _MStr_INI_Datei;

            if (LBoo_IniNutzen)
            {
                //Schreiben in die INI Datei
                try
                {
                    // Written as text. GetPrivateProfileInt reads it back as a number in the int
                    // Read overload.
                    LInt_return = WritePrivateProfileString(LStr_INI_Ort, LStr_INI_Stelle, LInt_INI_Inhalt.ToString(), LStr_Datei);
                }
                catch (Exception)
                {
                    throw;
                }
            }
            else
            {
                //Schreiben in die Registrierung
                try
                {
                    Microsoft.Win32.Registry.SetValue("HKEY_CURRENT_USER\\Software\\" + LMandant.ProgrammName + LMandant.ProgrammNameZusatz + @"\" + LStr_INI_Ort, LStr_INI_Stelle, LInt_INI_Inhalt.ToString());
                }
                catch (Exception)
                {
                    throw;
                }
            }

            return LInt_return;
        }

        /// <summary>
        /// Schreiben in die INI oder Registry
        /// </summary>
        /// <param name="LStr_INI_Ort"></param>
        /// <param name="LStr_INI_Stelle"></param>
        /// <param name="LStr_INI_Inhalt"></param>
        /// <param name="Profil"></param>
        public static int Write(string LStr_INI_Ort, string LStr_INI_Stelle, string LStr_INI_Inhalt, INIPROFIL Profil, FENROLORMandant LMandant)
        {
            // String variant. Unlike the other overloads, it maps empty input to a single space
            // before writing.
            int LInt_return = 0;
            string LStr_Datei = null;
            LStr_Datei = "";

            //  Leerstring auf " "
            if (LStr_INI_Inhalt == "" || LStr_INI_Inhalt == "")
                LStr_INI_Inhalt = " ";

            // Runs after the empty check, so null becomes "" and is not turned into a space.
            // Passing "" as the value to WritePrivateProfileString writes an empty value and does
            // not delete the key.
            if (LStr_INI_Inhalt == null)
                LStr_INI_Inhalt = "";

            bool LBoo_IniNutzen = INI_lesen(Profil, LMandant);

            LStr_Datei = _MStr_INI_Datei;

            if (LBoo_IniNutzen)
            {
                //Schreiben in die INI Datei
                try
                {
                    LInt_return = WritePrivateProfileString(LStr_INI_Ort, LStr_INI_Stelle, LStr_INI_Inhalt, LStr_Datei);
                }
                catch (Exception)
                {
                    throw;
                }
            }
            else
            {
                //Schreiben in die Registrierung
                try
                {
                    // Registry.SetValue rejects a null value. The conversion above ensures only ""
                    // or text reaches it.
                    Microsoft.Win32.Registry.SetValue("HKEY_CURRENT_USER\\Software\\" + LMandant.ProgrammName + LMandant.ProgrammNameZusatz + @"\" + LStr_INI_Ort, LStr_INI_Stelle, LStr_INI_Inhalt);
                }
                catch (Exception)
                {
                    throw;
                }
            }

            return LInt_return;
        }


        /// <summary>
        /// Einlesen eines Wertes. Gibt den zugeordneten Wert in der Form eines Strings zurück.
        /// </summary>        
        /// <param name="Ort">String, Ort in der INI-Datei (von welchem Abschnitt soll der Wert gelesen werden?)</param>
        /// <param name="Stelle">String, Stelle in der INI-Datei (nach welchem Schlüssel, bzw. Namen soll gelesen werden)</param>
        /// <param name="Vorgabe">String, Vorgabenwert</param>
        /// <returns>String, der zugeordnete Wert, im Fehlerfall Vorgabe</returns>
        public static string Read(string Ort, string Stelle, string Vorgabe, INIPROFIL Profil, FENROLORMandant LMandant)
        {
            // The default is what the caller gets back whenever neither branch finds a value.
            string LStr_return = Vorgabe;

            try
            {
                bool LBoo_IniNutzen = INI_lesen(Profil, LMandant);

                string lStr_Datei = _MStr_INI_Datei;

                // Capacity is passed as the size, so values longer than about 255 characters are
                // cut off when read.
                StringBuilder temp = new StringBuilder(255);
                if (LBoo_IniNutzen)
                {
                    //Einlesen aus der INI Datei
                    try
                    {
                        GetPrivateProfileString(Ort, Stelle, Vorgabe, temp, temp.Capacity, lStr_Datei);
                        LStr_return = temp.ToString();
                    }
                    catch (Exception)
                    {
                        throw;
                    }
                }
                else
                {
                    //Einlesen aus den Registrierungsdateien
                    try
                    {
                        // Registry.GetValue returns null when the key path does not exist and the
                        // default when only the value is missing. The ?? fallback covers the
                        // first case.
                        LStr_return = CStr(Microsoft.Win32.Registry.GetValue("HKEY_CURRENT_USER\\Software\\" + LMandant.ProgrammName + LMandant.ProgrammNameZusatz + @"\" + Ort, Stelle, Vorgabe) ?? Vorgabe);
                        if (LStr_return == null)
                        {
                            LStr_return = Vorgabe;
                        }
                    }
                    catch (Exception)
                    {
                        throw;
                    }
                }
            }
            catch (Exception)
            {
                throw;
            }
            return LStr_return;
        }

        /// <summary>
        /// Einlesen eines Wertes. Gibt den zugeordneten Wert in der Form eines Strings zurück.
        /// </summary>        
        /// <param name="Ort">String, Ort in der INI-Datei (von welchem Abschnitt soll der Wert gelesen werden?)</param>
        /// <param name="Stelle">String, Stelle in der INI-Datei (nach welchem Schlüssel, bzw. Namen soll gelesen werden)</param>
        /// <param name="Vorgabe">String, Vorgabenwert</param>
        /// <returns>String, der zugeordnete Wert, im Fehlerfall Vorgabe</returns>
        public static string Read(string Ort, string Stelle, string Vorgabe, INIPROFIL Profil)
        {
            // Overload without a client object. It takes the global FENROLORMandant.GMandant.
            string LStr_return = Vorgabe;

            try
            {
                FENROLORMandant LMandant = FENROLORMandant.GMandant;
                // Profiles that route to the registry are read from there, as in the overload
                // with a client object.
                bool LBoo_IniNutzen = INI_lesen(Profil, LMandant);

                string lStr_Datei = _MStr_INI_Datei;

                StringBuilder temp = new StringBuilder(255);
                if (LBoo_IniNutzen)
                {
                    //Einlesen aus der INI Datei
                    try
                    {
                        GetPrivateProfileString(Ort, Stelle, Vorgabe, temp, temp.Capacity, lStr_Datei);
                        LStr_return = temp.ToString();
                    }
                    catch (Exception)
                    {
                        throw;
                    }
                }
                else
                {
                    //Einlesen aus den Registrierungsdateien
                    try
                    {
                        LStr_return = CStr(Microsoft.Win32.Registry.GetValue("HKEY_CURRENT_USER\\Software\\" + LMandant.ProgrammName + LMandant.ProgrammNameZusatz + @"\" + Ort, Stelle, Vorgabe) ?? Vorgabe);
                    }
                    catch (Exception)
                    {
                        throw;
                    }
                }
            }
            catch (Exception)
            {
                throw;
            }

            return LStr_return;
        }

        /// <summary>
        /// Einlesen eines Wertes. Gibt den zugeordneten Wert als Bool zurück.
        /// </summary>        
        /// <param name="LStr_Ort">String, Ort in der INI-Datei (von welchem Abschnitt soll der Wert gelesen werden?)</param>
        /// <param name="LStr_Stelle">String, Stelle in der INI-Datei (nach welchem Schlüssel, bzw. Namen soll gelesen werden)</param>
        /// <param name="LBoo_Vorgabe">Bool, Vorgabenwert</param>
        /// <returns>Bool, Inhalt der INI-Datei</returns>
        public static bool Read(string LStr_Ort, string LStr_Stelle, bool LBoo_Vorgabe, INIPROFIL Profil, FENROLORMandant LMandant)
        {
            bool LBoo_return = LBoo_Vorgabe;

            try
            {
                bool LBoo_IniNutzen = INI_lesen(Profil, LMandant);

                string lStr_Datei = _MStr_INI_Datei;

                // Only ordinal, exact matches are listed: "TRUE", "yes" or padded text fall
                // through to the default branch.
                StringBuilder temp = new StringBuilder(255);

                if (LBoo_IniNutzen)
                {
                    //Einlesen aus der INI Datei
                    try
                    {
                        // The default passed in is "True" or "False", so a missing key yields one
                        // of the listed spellings and maps back to LBoo_Vorgabe.
                        GetPrivateProfileString(LStr_Ort, LStr_Stelle, LBoo_Vorgabe.ToString(), temp, temp.Capacity, lStr_Datei);
                        switch (temp.ToString())
                        {
                            case "True":
                            case "true":
                            // "-1" is accepted as true, alongside the "True"/"1" forms.
                            case "-1":
                            // " 1" and " 0" are matched as well as "1" and "0", so values with a
                            // leading space map to the same bools.
                            case " 1":
                            case "1":
                                {
                                    LBoo_return = true;
                                    break;
                                }

                            case " 0":
                            case "False":
                            case "false":
                            case "0":
                            // An empty value counts as false, not as the default. The profile API
                            // strips surrounding spaces, so a stored " " from the string writer
                            // also ends up here.
                            case "":
                                {
                                    LBoo_return = false;
                                    break;
                                }

                            // Any other text leaves the return value at LBoo_Vorgabe.
                            default:
                                {
                                    //                          Default --> keine Änderung der True/false Anzeige
                                    break;
                                }
                        }
                    }
                    catch (Exception)
                    {
                        throw;
                    }

                }
                else
                {
                    //Einlesen aus den Registrierungsdateien
                    try
                    {
                        // Helper.ConvertToBoolean decides how registry text maps to a bool here.
                        // The INI switch above does not apply to this branch.
                        LBoo_return = Helper.ConvertToBoolean(Microsoft.Win32.Registry.GetValue("HKEY_CURRENT_USER\\Software\\" + LMandant.ProgrammName + LMandant.ProgrammNameZusatz + @"\" + LStr_Ort, LStr_Stelle, LBoo_Vorgabe) ?? LBoo_Vorgabe);
                    }
                    catch (Exception)
                    {
                        throw;
                    }
                }
            }
            catch (Exception)
            {
                throw;
            }

            return LBoo_return;
        }


        /// <summary>
        /// Einlesen eines Wertes. Gibt den zugeordneten Wert als Float zurück.
        /// </summary>        
        /// <param name="Ort">String, Ort in der INI-Datei (von welchem Abschnitt soll der Wert gelesen werden?)</param>
        /// <param name="Stelle">String, Stelle in der INI-Datei (nach welchem Schlüssel, bzw. Namen soll gelesen werden)</param>
        /// <param name="Vorgabe">Float, Vorgabenwert</param>
        /// <returns>Float, der zugeordnete Wert</returns>
        public static float Read(string Ort, string Stelle, float Vorgabe, INIPROFIL Profil, FENROLORMandant LMandant)
        {
            // The default is kept when the file value does not parse as a float.
            float LFlo_return = Vorgabe;

            try
            {
                bool LBoo_IniNutzen = INI_lesen(Profil, LMandant);

                string lStr_Datei = _MStr_INI_Datei;

                StringBuilder temp = new StringBuilder(255);
                if (LBoo_IniNutzen)
                {
                    //Einlesen aus der INI Datei
                    try
                    {
                        // Convert.ToString(float) uses the current culture. It is only a fallback
                        // text that TryParse reads back with the same culture.
                        GetPrivateProfileString(Ort, Stelle, Convert.ToString(Vorgabe), temp, temp.Capacity, lStr_Datei);
                        float LFlo_Wert;
                        // TryParse uses the current culture, so a value written under another
                        // decimal separator fails and the default is kept.
                        if (float.TryParse(temp.ToString(), out LFlo_Wert))
                            LFlo_return = LFlo_Wert;
                    }
                    catch (Exception)
                    {
                        throw;
                    }
                }
                else
                {
                    //Einlesen aus den Registrierungsdateien
                    try
                    {
                        // Unlike the INI branch, Convert.ToSingle throws on text that cannot be
                        // parsed, and that exception is passed on to the caller.
                        LFlo_return = Convert.ToSingle(Microsoft.Win32.Registry.GetValue("HKEY_CURRENT_USER\\Software\\" + LMandant.ProgrammName + LMandant.ProgrammNameZusatz + @"\" + Ort, Stelle, Vorgabe) ?? Vorgabe);
                    }
                    catch (Exception)
                    {
                        throw;
                    }
                }
            }
            catch (Exception)
            {
                throw;
            }

            return LFlo_return;
        }

        /// <summary>
        /// Einlesen eines Wertes. Gibt den zugeordneten Wert als Double zurück.
        /// </summary>        
        /// <param name="Ort">String, Ort in der INI-Datei (von welchem Abschnitt soll der Wert gelesen werden?)</param>
        /// <param name="Stelle">String, Stelle in der INI-Datei(nach welchem Schlüssel, bzw. Namen soll gelesen werden)</param>
        /// <param name="Vorgabe">Double, Vorgabenwert</param>
        /// <returns>Double, der zugeordnete Wert</returns>
        public static double Read(string Ort, string Stelle, double Vorgabe, INIPROFIL Profil, FENROLORMandant LMandant)
        {
            // Same pattern as the float reader: the default stays whenever the file text does not
            // parse.
            double LDou_return = Vorgabe;

            try
            {
                bool LBoo_IniNutzen = INI_lesen(Profil, LMandant);

                string lStr_Datei = _MStr_INI_Datei;

                StringBuilder temp = new StringBuilder(255);
                if (LBoo_IniNutzen)
                {
                    //Einlesen aus der INI Datei
                    try
                    {
                        GetPrivateProfileString(Ort, Stelle, Convert.ToString(Vorgabe), temp, temp.Capacity, lStr_Datei);
                        double LDou_Wert;
                        // A file value like "1,5" parses as 1.5 under a German culture but as 15
                        // under an English one, where the comma is a group separator.
                        if (double.TryParse(temp.ToString(), out LDou_Wert))
                            LDou_return = LDou_Wert;
                    }
                    catch (Exception)
                    {
                        throw;
                    }
                }
                else
                {
                    //Einlesen aus den Registrierungsdateien
                    try
                    {
                        // The registry branch throws on unparsable text instead of falling back to
                        // the default.
                        LDou_return = Convert.ToDouble(Microsoft.Win32.Registry.GetValue("HKEY_CURRENT_USER\\Software\\" + LMandant.ProgrammName + LMandant.ProgrammNameZusatz + @"\" + Ort, Stelle, Vorgabe) ?? Vorgabe);
                    }
                    catch (Exception)
                    {
                        throw;
                    }
                }
            }
            catch (Exception)
            {
                throw;
            }

            return LDou_return;
        }

        /// <summary>
        /// Einlesen eines Wertes. Gibt den zugeordneten Wert als Integer zurück.
        /// </summary>        
        /// <param name="Ort">String, Ort in der INI-Datei (von welchem Abschnitt soll der Wert gelesen werden?)</param>
        /// <param name="Stelle">String, Stelle in der INI-Datei (nach welchem Schlüssel, bzw. Namen soll gelesen werden)</param>
        /// <param name="Vorgabe">Integer, Vorgabenwert</param>
        /// <returns>Integer, der zugeordnete Wert</returns>
        public static int Read(string Ort, string Stelle, int Vorgabe, INIPROFIL Profil, FENROLORMandant LMandant)
        {
            // INI branch: GetPrivateProfileInt gives Vorgabe only when the key is missing. A
            // non-numeric value gives 0, not the default.
            int LInt_return = Vorgabe;

            try
            {
                bool LBoo_IniNutzen = INI_lesen(Profil, LMandant);

                string lStr_Datei = _MStr_INI_Datei;

                StringBuilder temp = new StringBuilder(255);
                if (LBoo_IniNutzen)
                {
                    //Einlesen aus der INI Datei
                    try
                    {
                        // This goes through the ANSI GetPrivateProfileIntA entry point. Sections
                        // or keys with non-ANSI characters are looked up in converted form.
                        LInt_return = GetPrivateProfileInt(Ort, Stelle, Vorgabe, lStr_Datei);
                    }
                    catch (Exception)
                    {
                        throw;
                    }
                }
                else
                {
                    //Einlesen aus den Registrierungsdateien
                    try
                    {
                        // Helper.ConvertToInteger decides how a missing, null or non-numeric
                        // registry value is mapped.
                        LInt_return = Helper.ConvertToInteger(Microsoft.Win32.Registry.GetValue("HKEY_CURRENT_USER\\Software\\" + LMandant.ProgrammName + LMandant.ProgrammNameZusatz + @"\" + Ort, Stelle, Vorgabe) ?? Vorgabe);
                    }
                    catch (Exception)
                    {
                        throw;
                    }
                }
            }
            catch (Exception)
            {
                throw;
            }

            return LInt_return;
        }

        /// <summary>
        /// Convert.ToString(null) returns an empty string, not null. So the registry reads supply
        /// the default before this call for a missing key path.
        /// </summary>
        private static string CStr(object readValue)
        {
            return Convert.ToString(readValue);
        }

        /// <summary>
        /// Festlegung der INI-Datei zum Profil und ob INI oder Registry verwendet wird.
        /// </summary>
        /// <param name="Profil"></param>
        /// <returns>true: INI-Datei, false: Registry</returns>
        private static bool INI_lesen(INIPROFIL Profil, FENROLORMandant LMandant)
        {
            bool LBoo_return = false;

            switch (Profil)
            {
                case INIPROFIL.LOKAL_Registry_0:
                    // In registry profiles the path is still computed, but the Write and Read
                    // methods do not use it on the registry branch.
                    _MStr_INI_Datei = Konstanten.INI_Koordinaten();
                    LBoo_return = false;
                    break;

                case INIPROFIL.SERVER_MANDANT_1:
                    // Profile 1 and profile 10 resolve to the same file and both use INI, so the
                    // two are interchangeable for reading and writing.
                    _MStr_INI_Datei = LMandant.Datenpfad + Konstanten.INI_Mandanten_Einstellungen();
                    LBoo_return = true;
                    break;

                case INIPROFIL.LOKAL_IM_MANDANT_Registry_2:
                    _MStr_INI_Datei = LMandant.Boot_EigeneDateien + LMandant.INI_Mandant;
                    LBoo_return = false;
                    break;

                case INIPROFIL.LOKAL_IN_INI_PARAMETER_Registry_3:
                    _MStr_INI_Datei = LMandant.Boot_EigeneDateien + Konstanten.INI_Parameter();
                    LBoo_return = false;
                    break;

                case INIPROFIL.BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4:
                    _MStr_INI_Datei = Konstanten.INI_Standard();
                    LBoo_return = false;
                    break;

                case INIPROFIL.LOKALE_GLOBALE_EINSTELLUNGEN_5:
                    // The file name is built from the client's global ID plus ".ini". An empty ID
                    // gives a file named only ".ini".
                    _MStr_INI_Datei = LMandant.Boot_EigeneDateien + LMandant.Internet_Global_FIMAN_Kennung + ".ini";
                    LBoo_return = true;
                    break;

                case INIPROFIL.INTERNET_EINSTELLUNGEN_Registry_6:
                    _MStr_INI_Datei = LMandant.Boot_EigeneDateien + Konstanten.INI_Standard_Internet_Einstellungen();
                    LBoo_return = false;
                    break;

                case INIPROFIL.INTERNET_EINSTELLUNGEN_BOOT_Registry_7:
                    _MStr_INI_Datei = LMandant.Boot_EigeneDateien + Konstanten.INI_Standard_Internet_Einstellungen();
                    LBoo_return = false;
                    break;

                // Profiles 6 and 7 map to the same path. Profile 8 uses a separate file name for
                // stock prices.
                case INIPROFIL.INTERNET_EINSTELLUNGEN_BOOT_KURSE_Registry_8:
                    _MStr_INI_Datei = LMandant.Boot_EigeneDateien + Konstanten.INI_Standard_Internet_Einstellungen_Kurse();
                    LBoo_return = false;
                    break;

                case INIPROFIL.INI_ABLAGE_Registry_9:
                    _MStr_INI_Datei = Konstanten.INI_Ablage();
                    LBoo_return = false;
                    break;

                case INIPROFIL.DATENPFADMANDANT_MANDANTENEINSTELLUNGEN_10:
                    _MStr_INI_Datei = LMandant.Datenpfad + Konstanten.INI_Mandanten_Einstellungen();
                    LBoo_return = true;
                    break;

                case INIPROFIL.HOMEPAGE_EINSTELLUNGEN_11:
                    // Only profile that does not depend on the client: the file sits beside the
                    // executable, so writing there may need rights on the program folder.
                    _MStr_INI_Datei = Konstante.BootPfad() + Konstanten.INI_Standard_Homepage_Einstellungen();
                    LBoo_return = true;
                    break;
            }

            return LBoo_return;
        }

        /// <summary>
        /// Prefix "Mandant-&lt;Name&gt;-" for names. An empty name gives "". A null name also gives
        /// the prefix, with nothing between the dashes.
        /// </summary>
        public static string INI_Mandanten_Namen(FENROLORMandant LMandant)
        {
            string LStr_return = "";

            if (LMandant.Name != "")
            {
                LStr_return = "Mandant-" + LMandant.Name + "-";
            }
            else
            {
                LStr_return = "";
            }

            return LStr_return;
        }

        /// <summary>
        /// Same as the overload above, but based on the global GStr_Mandant_Name.
        /// </summary>
        public static string INI_Mandanten_Namen()
        {
            string LStr_return = "";

            if (FENROLORMandant.GStr_Mandant_Name != "")
            {
                LStr_return = "Mandant-" + FENROLORMandant.GStr_Mandant_Name + "-";
            }
            else
            {
                LStr_return = "";
            }

            return LStr_return;
        }

        /// <summary>
        /// The numeric values are part of the contract: each name ends with its own number, and the
        /// "Registry" names mark profiles that INI_lesen routes to the registry.
        /// </summary>
        public enum INIPROFIL
        {
            SERVER_MANDANT_1 = (int)1,
            LOKAL_IM_MANDANT_Registry_2 = (int)2,
            LOKAL_IN_INI_PARAMETER_Registry_3 = (int)3,
            BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4 = (int)4,
            LOKALE_GLOBALE_EINSTELLUNGEN_5 = (int)5,
            INTERNET_EINSTELLUNGEN_Registry_6 = 6,
            INTERNET_EINSTELLUNGEN_BOOT_Registry_7 = 7,
            INTERNET_EINSTELLUNGEN_BOOT_KURSE_Registry_8 = 8,
            INI_ABLAGE_Registry_9 = 9,
            DATENPFADMANDANT_MANDANTENEINSTELLUNGEN_10 = (int)10,
            HOMEPAGE_EINSTELLUNGEN_11 = 11,
            /// <summary>The client's own settings file (the name the KI settings use).</summary>
            MANDANT = SERVER_MANDANT_1,
            /// <summary>The user's part (the name the FTP program's window position uses).</summary>
            USER = BENUTZER_TEIL_LOKAL_WINDOWS_VERZEICHNIS__Registry_4,
            /// <summary>
            /// Value 0 is listed last but is the enum's default, so an uninitialised INIPROFIL
            /// means the registry profile.
            /// </summary>
            LOKAL_Registry_0 = 0
        }

        #endregion
    }
}
