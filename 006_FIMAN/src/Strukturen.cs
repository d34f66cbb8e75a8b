using System.Data.SqlServerCe;
using System.Windows.Forms;
using HtmlAgilityPack;

namespace FIMAN
{
    /// <summary>
    /// As a struct this is copied on assignment, so changing a copy leaves the original untouched.
    /// </summary>
    public struct TYPE_DEF_TAG
    {
        public string RueckgabeWert;

        public string NeuerInhalt;

        public int NeuePosition;
    }

    public struct TYPE_DEF_NEWS
    {
        public string LINK;

        public string NAME;
    }

    /// <summary>
    /// In a default instance every string field is null, every int is 0 and BERECH1 is false.
    /// </summary>
    public struct TYPE_DEF_KONTENART
    {
        public string TEXT;

        public int ABSCHLUSS_AUF;

        public string ART2;

        public int ART3;

        public int KOMMENTAR;

        public string INFO;

        public int BERECHNUNG;

        public int INDEX1;

        public int POS_KONTENPLAN;

        public bool BERECH1;
    }
}
