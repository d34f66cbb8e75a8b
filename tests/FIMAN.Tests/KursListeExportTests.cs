using System.IO;
using FIMAN;
using Xunit;

namespace FIMAN.Tests
{
    // Kurs-Export: a quote list saved to a file loads back with the same entries.
    public class KursListeExportTests
    {
        [Fact]
        public void SaveAsThenLoadFromGivesTheSameList()
        {
            string file = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName());
            try
            {
                var liste = new[] { new FIMANKursListeExport { WKN = "840400", Ticker = "ALV" } };
                FIMANKursListeExport.SaveAs(file, liste);
                var geladen = FIMANKursListeExport.LoadFrom(file);
                Assert.Single(geladen);
                Assert.Equal("840400", geladen[0].WKN);
                Assert.Equal("ALV", geladen[0].Ticker);
            }
            finally
            {
                File.Delete(file);
            }
        }
    }
}
