using System.Drawing;
using System.Windows.Forms;

namespace FIMAN
{
    /// <summary>Dots per inch of a screen, as the info box shows them.</summary>
    public static class ScreenExtensions
    {
        /// <summary>
        /// The screen's resolution in dots per inch, read from the display's graphics. The three
        /// kinds give the same values here: the scaling of a single screen.
        /// </summary>
        public static void GetDpi(this Screen screen, DpiType dpiType, out uint dpiX, out uint dpiY)
        {
            using (Graphics g = Graphics.FromHwnd(System.IntPtr.Zero))
            {
                dpiX = (uint)g.DpiX;
                dpiY = (uint)g.DpiY;
            }
        }
    }
}
