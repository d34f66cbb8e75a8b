namespace ObteNix
{
    /// <summary>
    /// Pairs a display label with a key; only one key form is set per constructor, so callers must
    /// read ItemID or ItemString to match how the item was built.
    /// </summary>
    public class ListBoxItem
    {
        private string sName;
        private long iID;
        private string sID;

        public ListBoxItem()
        {
            sName = "";
            iID = 0;
        }

        public ListBoxItem(string Name, int ID)
        {
            sName = Name;
            iID = ID;
        }

        public ListBoxItem(string Name, long ID)
        {
            sName = Name;
            iID = ID;
        }

        /// <summary>
        /// ItemID stays 0 here, and the int and long constructors leave ItemString null.
        /// </summary>
        public ListBoxItem(string Name, string ID)
        {
            sName = Name;
            sID = ID;
        }

        public string Name
        {
            get
            {
                return sName;
            }
            set
            {
                sName = value;
            }
        }

        public long ItemID
        {
            get
            {
                return iID;
            }
            set
            {
                iID = value;
            }
        }

        public string ItemString
        {
            get
            {
                return sID;
            }
            set
            {
                sID = value;
            }
        }

        /// <summary>
        /// ListBox and ComboBox show this text, so the label, not the key, appears in the list.
        /// </summary>
        public override string ToString()
        {
            return sName;
        }
    }
}
