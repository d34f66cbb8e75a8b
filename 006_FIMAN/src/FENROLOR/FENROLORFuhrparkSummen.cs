using System;
using System.Data.Common;

namespace FENROLOR
{
    /// <summary>
    /// Holds yearly and overall totals in one currency. No code here computes them; they are set
    /// from outside.
    /// </summary>
    public class FENROLORFuhrparkSummen
    {
        #region parameter

        /// <summary>
        /// A year kept as text, not as a number.
        /// </summary>
        public string Jahr { get; set; }
        
        public Double JahresEinnahmen { get; set; }
      
        public Double JahresAusgaben { get; set; }
   
        public Double JahresUeberschuss { get; set; }

        public Double JahresAnschaffungen { get; set; }
      
        public Double GesamtEinnahmen { get; set; }
   
        public Double GesamtAusgaben { get; set; }
   
        public Double GesamtUeberschuss { get; set; }
  
        public Double GesamtAnschaffungen { get; set; }

        public string Waehrung { get; set; }
        #endregion
    }
}
