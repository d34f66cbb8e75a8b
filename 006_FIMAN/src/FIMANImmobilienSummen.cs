using System.Data.Common;
using System.Windows.Forms;




namespace FIMAN
{
    /// <summary>
    /// Holds yearly and total income, expenses, surplus and acquisitions for one property, all in
    /// the currency given by Waehrung.
    /// </summary>
    public class FIMANImmobilienSummen
    {
        /// <summary>
        /// A string, so year labels can be shown as they are.
        /// </summary>
        public string Jahr { get; set; }
        public double JahresEinnahmen { get; set; }
        public double JahresAusgaben { get; set; }
        public double JahresUeberschuss { get; set; }
        public double JahresAnschaffungen { get; set; }
        public double GesamtEinnahmen { get; set; }
        public double GesamtAusgaben { get; set; }
        public double GesamtUeberschuss { get; set; }
        public double GesamtAnschaffungen { get; set; }
        public string Waehrung { get; set; }

    }



}
