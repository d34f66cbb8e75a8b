using FIMAN;

namespace FIMAN
{
     /// <summary>
     /// Has no members beyond the empty constructor.
     /// </summary>
     public class FIMANAktienDownloadMsci
    {
        public FIMANAktienDownloadMsci()
        {
           
        }
    }
}
