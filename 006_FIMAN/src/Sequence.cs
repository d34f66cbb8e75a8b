using System.Windows;

namespace FIMAN
{
    /// <summary>
    /// Holds an ordered path of points.
    /// </summary>
    public class Sequence
    {
        /// <summary>
        /// The points, in path order.
        /// </summary>
        public Point[] SourcePath { get; set; }
    }
}
