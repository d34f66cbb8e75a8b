/*
 * Reads and writes values under HKEY_CURRENT_USER\Software\, followed by Konstanten.Programmname()
 * and ProgrammNameZusatz() joined without a separator, then the subkey LStr_Ort. The three Read
 * overloads differ only in the type of the default, so the literal passed picks one: Read(o, s, 0)
 * reads an int and Read(o, s, 0.0) a double. Write stores an int as its text, which the int Read
 * turns back through Helper.ConvertToInteger. Each method logs an exception through FIMANLogging
 * and then rethrows it.
 */
using System;
using Microsoft.Win32;
using static FIMAN.ENUM_DB;
namespace FIMAN;
public class Registrierung
{
    const string RegPath = "HKEY_LOCAL_MACHINE\\HARDWARE\\DESCRIPTION\\System\\CentralProcessor";
    /// <summary>
    /// Registry.GetValue returns null when the key is missing, which the else branch handles. When
    /// only the value name is missing, it returns LInt_Vorgabe.
    /// </summary>
    public static int Read(string LStr_Ort, string LStr_Stelle, int LInt_Vorgabe)
    {
        int functionReturnValue = 0;
        object St;
        try
        {
            St = Registry.GetValue("HKEY_CURRENT_USER\\Software\\" + Konstanten.Programmname() + Konstanten.ProgrammNameZusatz() + "\\" + LStr_Ort, LStr_Stelle, LInt_Vorgabe);
            if (St != null)
            {
                functionReturnValue = Helper.ConvertToInteger(St.ToString() ?? LInt_Vorgabe.ToString());
            }
            else
            {
                functionReturnValue = LInt_Vorgabe;
            }
        }
        catch (Exception ex)
        {
            FIMANLogging.WriteErrorLog("ERROR", "Registrierung:Read_Integer", ex);
            throw;
        }
        return functionReturnValue;
    }
    public static double Read(string LStr_Ort, string LStr_Stelle, double LDou_Vorgabe)
    {
        double functionReturnValue = 0;
        object St;
        try
        {
            St = Registry.GetValue("HKEY_CURRENT_USER\\Software\\" + Konstanten.Programmname() + Konstanten.ProgrammNameZusatz() + "\\" + LStr_Ort, LStr_Stelle, LDou_Vorgabe);
            if (St != null)
            {
                functionReturnValue = Helper.ConvertToDouble(St.ToString() ?? LDou_Vorgabe.ToString());
            }
            else
            {
                functionReturnValue = LDou_Vorgabe;
            }
        }
        catch (Exception ex)
        {
            FIMANLogging.WriteErrorLog("ERROR", "Registrierung:Read_Double", ex);
            throw;
        }
        return functionReturnValue;
    }
    public static string Read(string LStr_Ort, string LStr_Stelle, string LStr_Vorgabe)
    {
        string functionReturnValue = "";
        object St;
        try
        {
            St = Registry.GetValue("HKEY_CURRENT_USER\\Software\\" + Konstanten.Programmname() + Konstanten.ProgrammNameZusatz() + "\\" + LStr_Ort, LStr_Stelle, LStr_Vorgabe);
            if (St != null)
            {
                functionReturnValue = St.ToString() ?? LStr_Vorgabe;
            }
            else
            {
                functionReturnValue = LStr_Vorgabe;
            }
        }
        catch (Exception ex)
        {
            FIMANLogging.WriteErrorLog("ERROR", "Registrierung:Read_String", ex);
            throw;
        }
        return functionReturnValue;
    }
    /// <summary>
    /// Registry.SetValue creates the key if it does not exist. Passing the number as a string
    /// stores it as text (REG_SZ) rather than as a DWORD.
    /// </summary>
    public static void Write(string LStr_Ort, string LStr_Stelle, int LInt_Wert)
    {
        try
        {
            Registry.SetValue("HKEY_CURRENT_USER\\Software\\" + Konstanten.Programmname() + Konstanten.ProgrammNameZusatz() + "\\" + LStr_Ort, LStr_Stelle, LInt_Wert.ToString());
        }
        catch (Exception ex)
        {
            FIMANLogging.WriteErrorLog("ERROR", "Registrierung:Write_Int", ex);
            throw;
        }
    }
    public static void Write(string LStr_Ort, string LStr_Stelle, string LStr_Wert)
    {
        try
        {
            Registry.SetValue("HKEY_CURRENT_USER\\Software\\" + Konstanten.Programmname() + Konstanten.ProgrammNameZusatz() + "\\" + LStr_Ort, LStr_Stelle, LStr_Wert);
        }
        catch (Exception ex)
        {
            FIMANLogging.WriteErrorLog("ERROR", "Registrierung:Write_String", ex);
            throw;
        }
    }
}
