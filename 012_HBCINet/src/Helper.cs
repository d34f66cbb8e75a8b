using FIMAN;

namespace HBCINet
{
  /// <summary>
  /// Class <c>Helper</c> Summary description for Helper
  /// </summary>
  public class Helper
  {
    public Helper(){}

    /// <summary>
    /// Holds the readable outcome of a bank order and whether the caller should treat it as
    /// accepted.
    /// </summary>
    public struct Report
    {
      public string RueckgabeText;
      public bool RueckgabeStatus;
      /// <summary>The continuation point (code 3040) of a reply sent in parts, "" when it is complete.</summary>
      public string Aufsetzpunkt;
    }
  }
}
