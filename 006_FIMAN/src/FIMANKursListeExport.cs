using System;
using System.Runtime.Serialization;

namespace FIMAN
{
    /// <summary>
    /// Daten der Kursliste für den Export
    /// </summary>
    [Serializable]
    public class FIMANKursListeExport
    {
        /// <summary>
        /// Konstruktor
        /// </summary>
        public FIMANKursListeExport()
        {
        }
        /// <summary>
        /// ISIN
        /// </summary>
        public string ISIN 
        {
            get;
            set;
        }
        /// <summary>
        /// Name
        /// </summary>
        public string Name 
        {
            get;
            set;
        }
        /// <summary>
        /// AktienArt
        /// </summary>
        public int AktienArt 
        {
            get;
            set;
        }
        /// <summary>
        /// Waehrung
        /// </summary>
        public string Waehrung 
        {
            get;
            set;
        }
        /// <summary>
        /// IntradayYahoo
        /// </summary>
        public string IntradayYahoo 
        {
            get;
            set;
        }
        /// <summary>
        /// WKN
        /// </summary>
        public string WKN 
        {
            get;
            set;
        }
        /// <summary>
        /// Ticker
        /// </summary>
        public string Ticker 
        {
            get;
            set;
        }

        /// <summary>
        /// Kursliste speichern
        /// </summary>
        /// <param name="FileName"></param>
        /// <param name="KursListeExport"></param>
        public static void SaveAs(String FileName, FIMANKursListeExport[] KursListeExport)
        {
            // BinaryFormatter writes the full type names, so renaming or moving this class makes
            // older files unreadable.
            System.Runtime.Serialization.Formatters.Binary.BinaryFormatter bformatter = new System.Runtime.Serialization.Formatters.Binary.BinaryFormatter();
            try
            {
                // FileMode.Create replaces an existing file of the same name.
                using (System.IO.FileStream stream = new System.IO.FileStream(FileName, System.IO.FileMode.Create))
                {
                    bformatter.Serialize(stream, KursListeExport);
                }
            }
            catch (Exception)
            {
                throw;
            }
        }
        /// <summary>
        /// Kursliste laden
        /// </summary>
        /// <param name="FileName"></param>
        public static FIMANKursListeExport[] LoadFrom(String FileName)
        {
            try
            {
                System.Runtime.Serialization.Formatters.Binary.BinaryFormatter bformatter = new System.Runtime.Serialization.Formatters.Binary.BinaryFormatter();
                // The binder must be set before Deserialize, otherwise any type named in the file
                // could be created.
                bformatter.Binder = new KursListeExportBinder();
                using (System.IO.FileStream stream = new System.IO.FileStream(FileName, System.IO.FileMode.Open))
                {
                    // The cast fails if the file holds anything other than an array of this type.
                    return (FIMANKursListeExport[])bformatter.Deserialize(stream);
                }
            }
            catch (Exception)
            {
                throw;
            }
        }

        /// <summary>
        /// Lässt beim Laden nur die Typen der Kursliste zu
        /// </summary>
        private sealed class KursListeExportBinder : SerializationBinder
        {
            /// <summary>
            /// Only the array type and the element type are allowed; every other type name,
            /// including the element's string members resolved by the formatter, ends in a
            /// SerializationException.
            /// </summary>
            public override Type BindToType(string assemblyName, string typeName)
            {
                // The assembly name is ignored and only the full type name is compared, so files
                // written by another build of the assembly still load.
                if (typeName == typeof(FIMANKursListeExport[]).FullName)
                {
                    return typeof(FIMANKursListeExport[]);
                }
                if (typeName == typeof(FIMANKursListeExport).FullName)
                {
                    return typeof(FIMANKursListeExport);
                }
                throw new SerializationException("Unzulässiger Typ in der Kursliste: " + typeName);
            }
        }
    }
}
