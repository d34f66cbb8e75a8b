using System;

namespace FIMAN
{
    /// <summary>
    /// Pairs a day with a row number.
    /// </summary>
    public class FIMANDatumsliste
    {
        public DateTime Tag { get; set; }
        public int Zeile { get; set; }

    }
}
