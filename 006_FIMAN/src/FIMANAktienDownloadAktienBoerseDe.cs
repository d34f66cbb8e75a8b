using FIMAN;

namespace FIMAN
{
    /// <summary>
    /// Has no members beyond the empty constructor.
    /// </summary>
    public class FIMANAktienDownloadAktienBoerseDe
    {
        public FIMANAktienDownloadAktienBoerseDe()
        {
            
        }
    }
}
