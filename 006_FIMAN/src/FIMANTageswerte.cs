using System;
using FIMANHelper;
using System.Data.Common;




namespace FIMAN
{
    /// <summary>
    /// Plain data object for debit and credit totals over a date range; nothing here computes Summe
    /// from Soll and Haben.
    /// </summary>
    public class FIMANTageswerte
    {


        public double Soll { get; set; }
        public double Haben { get; set; }
        /// <summary>
        /// Summe is set independently; it is not kept equal to Soll minus Haben by this class.
        /// </summary>
        public double Summe { get; set; }
        /// <summary>
        /// Datum1 and Datum2 are not checked for order.
        /// </summary>
        public DateTime Datum1 { get; set; }
        public DateTime Datum2 { get; set; }
        /// <summary>
        /// Currency of the amounts, kept as free text.
        /// </summary>
        public string Waehrung { get; set; }

    }

   
}
