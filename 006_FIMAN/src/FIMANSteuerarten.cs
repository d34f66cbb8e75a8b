using FIMANHelper;
using System.Data.Common;




namespace FIMAN
{
    /// <summary>
    /// Plain data object for one tax type; it holds no logic and is not persisted by this class.
    /// </summary>
    public class FIMANSteuerarten
    {

        /// <summary>
        /// Display text of the tax type.
        /// </summary>
        public string Steuertext { get; set; }
        public bool Steuerpflichtiger { get; set; }
        public bool Ehegatte { get; set; }
        /// <summary>
        /// Art is kept as a plain int; its valid values are not checked here.
        /// </summary>
        public int Art { get; set; }
      
    }

   
}
