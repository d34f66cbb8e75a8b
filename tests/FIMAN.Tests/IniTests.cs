using System.IO;
using FENROLOR;
using Xunit;

namespace FIMAN.Tests
{
    // INI files: a value written to a new file reads back; names are found without regard to
    // case, and a missing key gives the default.
    public class IniTests
    {
        [Fact]
        public void WriteThenReadGivesTheValue()
        {
            string file = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName() + ".INI");
            try
            {
                INI.Write(file, "Datenbank", "Pfad", "C:\\FIMAN\\Daten");
                Assert.True(File.Exists(file));
                Assert.Equal("C:\\FIMAN\\Daten", INI.Read(file, "DATENBANK", "pfad", "leer"));
                Assert.Equal("leer", INI.Read(file, "Datenbank", "Name", "leer"));
                INI.Write(file, "Datenbank", "Pfad", "D:\\Neu");
                Assert.Equal("D:\\Neu", INI.Read(file, "Datenbank", "Pfad", "leer"));
            }
            finally
            {
                File.Delete(file);
            }
        }
    }
}
