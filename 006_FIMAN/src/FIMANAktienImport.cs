using FIMANHelper;



namespace FIMAN
{
    /// <summary>
    /// Has no members beyond the empty constructor.
    /// </summary>
    public class FIMANAktienImport
    {
        public FIMANAktienImport()
        {
        }
    }

}
