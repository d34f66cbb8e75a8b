using System.Drawing;

namespace FIMAN
{
    public class Farben
    {
        public enum Farbe
        {
            grau1, grau2, gruen, blau, silber,
            // the names of the colour settings screen (same order, same stored numbers)
            Standard = grau1, schwarz = grau2, Grün = gruen, Jelly = blau, Tabletmode = silber
        };

        public static Color Tablet_ForeColor_Inhalt()
        {
            // The selection is hard-coded, so this always returns Yellow. The other cases only
            // take effect if this value changes.
            Farbe AuswahlFarbe = Farbe.grau1;

            // Yellow is also the result for any value that no case handles.
            Color ForeColor = Color.Yellow;

            switch (AuswahlFarbe)
            {
                case Farbe.grau1:
                    ForeColor = Color.Yellow;
                    break;
                case Farbe.gruen:    
                    ForeColor = Color.Yellow;
                    break;
                case Farbe.blau:        
                    ForeColor = Color.Khaki;
                    break;
                case Farbe.silber:    
                    ForeColor = Color.Black;
                    break;
                case Farbe.grau2:
                    ForeColor = Color.Yellow;
                    break;
                default:
                    break;
            }

            return ForeColor;
        }

    }
}
