namespace FIMAN
{
    /// <summary>
    /// Holds one table name and one column name.
    /// </summary>
    public class FIMANDatenfelderDatenbank
    {



        public string Tabelle { get; set; }
        public string Spalte { get; set; }




    }
}
