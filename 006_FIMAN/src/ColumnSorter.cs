/*
 * Compares two ListViewItem rows by the text of one subitem column, for use as a list view sorter.
 * The format string given at construction picks date, number or plain string comparison, and the
 * sort order flips the sign of the result. Errors are logged and rethrown.
 */
using System;
using System.Windows.Forms;
using System.Collections;

namespace FIMAN
{
    /// <summary>v10 2012-09-17
    ///   Summary description for ColumnSorter.
    /// </summary>
     public  class ColumnSorter : IComparer
    {
        private int col;
        private SortOrder order;
         /// <summary>
         /// Stays null with the first two constructors, so those sorters use plain string
         /// comparison.
         /// </summary>
         private string Format;
        /// <summary>
        /// normaler Standardkonstruktor
        /// </summary>
        public ColumnSorter()
        {
            // Defaults to the first column, ascending.
            col = 0;
            order = SortOrder.Ascending;
        }
        /// <summary>
        /// Konstruktor bei Verwendung einer externen Sortierspalte
        /// </summary>
        /// <param name="column"></param>
        /// <param name="order"></param>
        public ColumnSorter(int column, SortOrder order)
        {
            col = column;
            this.order = order;
        }
		public ColumnSorter(int column, SortOrder order, string LStr_Format)
		{
			col = column;
			this.order = order;
            Format = LStr_Format;
		}

		/// <summary>
		/// Both arguments must be ListViewItem with at least col+1 subitems; otherwise the cast or
		/// index throws, is logged and rethrown.
		/// </summary>
		public int Compare(object x, object y)
        {
            int compareResult = 0;
            try
            {
                if (Format == "Datum")
                {
                    try
                    {
                        // If either text fails to parse as a date, the catch falls back to
                        // comparing the raw strings.
                        System.DateTime Datum1 = DateTime.Parse(((ListViewItem)x).SubItems[col].Text);
                        System.DateTime Datum2 = DateTime.Parse(((ListViewItem)y).SubItems[col].Text);
                        compareResult = System.DateTime.Compare(Datum1, Datum2);
                    }
                    catch
                    {
                        compareResult = String.Compare(((ListViewItem)x).SubItems[col].Text, ((ListViewItem)y).SubItems[col].Text);
                    }
                }
                else if (Format == "Zahl")
                {
                    // There is no text fallback here, so an exception from the conversion reaches
                    // the outer handler.
                    double Zahl1 = Helper.ConvertToDouble(((ListViewItem)x).SubItems[col].Text);
                    double Zahl2 = Helper.ConvertToDouble(((ListViewItem)y).SubItems[col].Text);
                    compareResult = Zahl1.CompareTo(Zahl2);
                }
                else if (Format == "Text")
                {
                    compareResult = String.Compare(((ListViewItem)x).SubItems[col].Text, ((ListViewItem)y).SubItems[col].Text);
                }
                else
                {
                    compareResult = String.Compare(((ListViewItem)x).SubItems[col].Text, ((ListViewItem)y).SubItems[col].Text);
                }
                // Descending negates the result, e.g. 1 becomes -1, so the larger item sorts
                // first.
                if ( order == SortOrder.Descending ) compareResult *=-1;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "ColumnSorter_Compare", ex);
                // A bare throw keeps the original stack trace for the caller.
                throw;
            }
            return compareResult;
        }
    }
}
