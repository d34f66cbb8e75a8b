using System.Collections.Generic;

namespace FIMAN
{
    /// <summary>A list of prices, as the price imports declare it.</summary>
    public class FIMANAktienKursListe : List<FIMANAktienKurs>
    {
    }
}
