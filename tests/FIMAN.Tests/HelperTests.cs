using System;
using System.Globalization;
using System.IO;
using System.Threading;
using FENROLOR;
using Xunit;

namespace FIMAN.Tests
{
    public class HelperTests
    {
        [Fact]
        public void Zahlformat_FormatsInTheCurrentCultureWithTheGivenDecimals()
        {
            CultureInfo alt = Thread.CurrentThread.CurrentCulture;
            Thread.CurrentThread.CurrentCulture = new CultureInfo("de-DE");
            try
            {
                // As the HTML export of the price list calls it.
                Assert.Equal("1234,5678", Helper.Zahlformat(1234.56781, ZAHLFORMAT_ART.Dezimalzahl, false, false, 4));
                Assert.Equal("1.234,57", Helper.Zahlformat(1234.5678, ZAHLFORMAT_ART.Dezimalzahl, true, false, 2));
            }
            finally { Thread.CurrentThread.CurrentCulture = alt; }
        }

        [Fact]
        public void WaehrungsFaktor_TakesTheFactorOfTheLoadedCurrencyName_ElseOne()
        {
            string[] namen = (string[])FIMANWaehrung.GStr_Währung_Name.Clone();
            var faktoren = Konstanten.EuroFaktor;
            try
            {
                FIMANWaehrung.GStr_Währung_Name[0] = "DM";
                FIMANWaehrung.GStr_Währung_Name[1] = "EURO";
                Konstanten.EuroFaktor = Konstanten.Euro_Faktor();
                // A stored amount is divided by the factor when it is read.
                Assert.Equal(100.0, 195.583 / Helper.WaehrungsFaktor("DM"), 6);
                Assert.Equal(1.0, Helper.WaehrungsFaktor("EURO"));
                Assert.Equal(1.0, Helper.WaehrungsFaktor("USD"));
                Assert.Equal(1.0, Helper.WaehrungsFaktor(null));
            }
            finally
            {
                FIMANWaehrung.GStr_Währung_Name = namen;
                Konstanten.EuroFaktor = faktoren;
            }
        }

        [Fact]
        public void QualifyPath_EndsAFolderWithOneSeparator()
        {
            string sep = Path.DirectorySeparatorChar.ToString();
            Assert.Equal("daten" + sep + "KONTEN.ART", Helper.QualifyPath("daten") + "KONTEN.ART");
            Assert.Equal("daten/", Helper.QualifyPath("daten/"));
            Assert.Equal("", Helper.QualifyPath(null));
        }

        [Fact]
        public void DateChecks_BadTextIsMinValue_AndImportDateIsHeldToTheLastDays()
        {
            Assert.Equal(DateTime.MinValue, Helper.ConvertToDate("0"));
            Assert.Equal(DateTime.MinValue, Helper.ConvertToDate("kein Datum"));
            Assert.Equal(DateTime.Today.AddDays(-7), Helper.DatumsPruefung(new DateTime(2000, 1, 1), 7));
            Assert.Equal(DateTime.Today.AddDays(-2), Helper.DatumsPruefung(DateTime.Today.AddDays(-2), 7));
        }

        [Fact]
        public void LaengePruefung_CutsToTheColumnLength()
        {
            Assert.Equal("abc", Help.LaengePruefung("abcdef", 3));
            Assert.Equal("ab", Help.LaengePruefung("ab", 40));
            Assert.Equal("", Help.LaengePruefung(null, 40));
            Assert.Equal("EUR", Helper.LaengePruefungWaehrung("EURO"));
        }

        [Fact]
        public void Flags_AreStoredAsVisualBasicIntegersAndReadBack()
        {
            Assert.True(Help.ConvertToBoolean(Help.CInt(true)));
            Assert.False(Help.ConvertToBoolean(Help.CInt(false)));
            Assert.True(Help.ConvertToBoolean("1"));
            Assert.False(Help.ConvertToBoolean("ja"));
        }
    }
}
