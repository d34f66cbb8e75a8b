// Stand-in for the profile (INI file) functions of the Windows kernel32.dll, which Linux does not have:
// GetPrivateProfileString, WritePrivateProfileString and GetPrivateProfileInt, read and written here in
// managed code as Windows does (sections and keys found without regard to case, the default handed back
// when either is missing, values cut to the buffer, the file made on the first write).
// Only the members the FIMAN declarations call are here.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Text;

namespace Kernel32Profile
{
    public static class Kernel32
    {
        static readonly object Gate = new object();

        /// <summary>Files are ANSI text as Windows writes them, unless they start with a byte order mark.</summary>
        static Encoding Ansi
        {
            get { try { return Encoding.GetEncoding(1252); } catch (Exception) { return Encoding.GetEncoding("iso-8859-1"); } }
        }

        static string FilePath(string fileName)
        {
            return Path.DirectorySeparatorChar == '/' ? fileName.Replace('\\', '/') : fileName;
        }

        static List<string> ReadLines(string path, out Encoding encoding)
        {
            encoding = Ansi;
            var lines = new List<string>();
            if (!File.Exists(path)) return lines;
            using (var reader = new StreamReader(path, encoding, true))
            {
                string line;
                while ((line = reader.ReadLine()) != null) lines.Add(line);
                encoding = reader.CurrentEncoding;
            }
            return lines;
        }

        static string SectionName(string line)
        {
            string t = line.Trim();
            if (!t.StartsWith("[")) return null;
            int end = t.IndexOf(']');
            return (end < 0 ? t.Substring(1) : t.Substring(1, end - 1)).Trim();
        }

        static bool Same(string a, string b) { return string.Equals(a, b, StringComparison.OrdinalIgnoreCase); }

        /// <summary>Key name of a "key=value" line, or null for comments and other lines.</summary>
        static string KeyName(string line, out string value)
        {
            value = null;
            int eq = line.IndexOf('=');
            string t = line.TrimStart();
            if (t.StartsWith(";") || SectionName(line) != null) return null;
            if (eq < 0) return t.Trim().Length == 0 ? null : t.Trim();
            value = line.Substring(eq + 1).Trim();
            if (value.Length > 1 && (value[0] == '"' || value[0] == '\'') && value[value.Length - 1] == value[0])
                value = value.Substring(1, value.Length - 2);
            return line.Substring(0, eq).Trim();
        }

        /// <summary>Index of the section header (or -1) and the end of the section (exclusive).</summary>
        static int FindSection(List<string> lines, string section, out int end)
        {
            end = lines.Count;
            for (int i = 0; i < lines.Count; i++)
            {
                if (!Same(SectionName(lines[i]), section)) continue;
                end = i + 1;
                while (end < lines.Count && SectionName(lines[end]) == null) end++;
                return i;
            }
            return -1;
        }

        /// <summary>Copies text into the caller's buffer of nSize characters and returns the count copied
        /// (without the terminating NUL), as the API does: a value that does not fit is cut to nSize - 1.</summary>
        static int Copy(string text, StringBuilder buffer, int nSize)
        {
            if (buffer == null || nSize <= 0) return 0;
            if (text.Length > nSize - 1) text = text.Substring(0, nSize - 1);
            buffer.Length = 0;
            buffer.Append(text);
            return text.Length;
        }

        public static int GetPrivateProfileString(string lpAppName, string lpKeyName, string lpDefault, StringBuilder lpReturnedString, int nSize, string lpFileName)
        {
            lock (Gate)
            {
                List<string> lines = ReadLines(FilePath(lpFileName), out _);
                string value;
                if (lpAppName == null)
                {
                    // All section names, each ended by NUL.
                    var names = new StringBuilder();
                    foreach (string line in lines) { string s = SectionName(line); if (s != null) names.Append(s).Append('\0'); }
                    return Copy(names.ToString(), lpReturnedString, nSize);
                }
                int end;
                int start = FindSection(lines, lpAppName, out end);
                if (start >= 0 && lpKeyName == null)
                {
                    var keys = new StringBuilder();
                    for (int i = start + 1; i < end; i++) { string k = KeyName(lines[i], out value); if (k != null) keys.Append(k).Append('\0'); }
                    return Copy(keys.ToString(), lpReturnedString, nSize);
                }
                if (start >= 0)
                    for (int i = start + 1; i < end; i++)
                        if (Same(KeyName(lines[i], out value), lpKeyName)) return Copy(value ?? "", lpReturnedString, nSize);
                return Copy((lpDefault ?? "").TrimEnd(' '), lpReturnedString, nSize);
            }
        }

        /// <summary>Writes key=value into the section (made when missing); a null value deletes the key,
        /// a null key the whole section. Returns nonzero on success.</summary>
        public static int WritePrivateProfileString(string lpAppName, string lpKeyName, string lpString, string lpFileName)
        {
            if (lpAppName == null || lpFileName == null) return 0;
            lock (Gate)
            {
                try
                {
                    string path = FilePath(lpFileName);
                    Encoding encoding;
                    List<string> lines = ReadLines(path, out encoding);
                    int end;
                    int start = FindSection(lines, lpAppName, out end);
                    string value;
                    if (lpKeyName == null)
                    {
                        if (start >= 0) lines.RemoveRange(start, end - start);
                    }
                    else
                    {
                        int found = -1;
                        if (start >= 0)
                            for (int i = start + 1; i < end && found < 0; i++)
                                if (Same(KeyName(lines[i], out value), lpKeyName)) found = i;
                        if (found >= 0)
                        {
                            if (lpString == null) lines.RemoveAt(found); else lines[found] = lpKeyName + "=" + lpString;
                        }
                        else if (lpString != null)
                        {
                            if (start < 0)
                            {
                                lines.Add("[" + lpAppName + "]");
                                start = lines.Count - 1;
                                end = lines.Count;
                            }
                            // After the last non-blank line of the section.
                            int at = end;
                            while (at > start + 1 && lines[at - 1].Trim().Length == 0) at--;
                            lines.Insert(at, lpKeyName + "=" + lpString);
                        }
                    }
                    File.WriteAllText(path, lines.Count == 0 ? "" : string.Join("\r\n", lines) + "\r\n", encoding);
                    return 1;
                }
                catch (IOException) { return 0; }
                catch (UnauthorizedAccessException) { return 0; }
            }
        }

        /// <summary>The flush form (all three NULL): nothing is cached here, and the API returns FALSE after a flush.</summary>
        public static int WritePrivateProfileString(int lpAppName, int lpKeyName, int lpString, string lpFileName)
        {
            return 0;
        }

        /// <summary>The value as a whole number (leading digits, a sign or 0x); nDefault when the key is missing or empty.</summary>
        public static int GetPrivateProfileInt(string lpAppName, string lpKeyName, int nDefault, string lpFileName)
        {
            var buffer = new StringBuilder(256);
            if (GetPrivateProfileString(lpAppName, lpKeyName, "", buffer, 256, lpFileName) == 0) return nDefault;
            string s = buffer.ToString().Trim();
            bool negative = s.StartsWith("-");
            if (negative || s.StartsWith("+")) s = s.Substring(1);
            int radix = 10;
            if (s.StartsWith("0x", StringComparison.OrdinalIgnoreCase)) { radix = 16; s = s.Substring(2); }
            long result = 0;
            foreach (char c in s)
            {
                int digit = Uri.IsHexDigit(c) ? int.Parse(c.ToString(), NumberStyles.HexNumber) : 99;
                if (digit >= radix) break;
                result = unchecked(result * radix + digit);
            }
            return unchecked((int)(negative ? -result : result));
        }
    }
}
