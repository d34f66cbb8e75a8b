using System;
using System.Collections.Generic;
using System.Windows.Forms;
using System.Data.SqlServerCe;
using System.Data;
using Microsoft.CSharp.RuntimeBinder;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using System.Data.SqlTypes;
using HtmlAgilityPack;
using System.Data.Common;

namespace FIMAN
{
    /// <summary>
    /// One template for a double-entry booking. It has up to eight debit (Soll) and eight credit
    /// (Haben) lines, each with an account and an amount, plus texts, tax and currency data. It is
    /// stored in the DoppelVorbuchen table and keyed by NR.
    /// </summary>
    public class FIMANDoppelVorbuchen
    {
        /// <summary>
        /// Database key. A value of zero or less means the object has not been stored yet, and
        /// Change does nothing in that case.
        /// </summary>
        public int NR { get; set; }
        public string Bezeichnung { get; set; }
        public DateTime Datum { get; set; }
        public string Konto_Soll1 { get; set; }
        public string Konto_Soll2 { get; set; }
        public string Konto_Soll3 { get; set; }
        public string Konto_Soll4 { get; set; }
        public string Konto_Soll5 { get; set; }
        public string Konto_Soll6 { get; set; }
        public string Konto_Soll7 { get; set; }
        public string Konto_Soll8 { get; set; }
        public string Konto_Haben1 { get; set; }
        public string Konto_Haben2 { get; set; }
        public string Konto_Haben3 { get; set; }
        public string Konto_Haben4 { get; set; }
        public string Konto_Haben5 { get; set; }
        public string Konto_Haben6 { get; set; }
        public string Konto_Haben7 { get; set; }
        public string Konto_Haben8 { get; set; }
        public int Kategorie_Soll { get; set; }
        public int Kategorie_Haben { get; set; }
        /// <summary>
        /// Amounts are held in the unit that Auslesen produces, which is the stored value divided
        /// by the currency factor; Add and Change multiply them by it again.
        /// </summary>
        public double Betrag_Soll1 { get; set; }
        public double Betrag_Soll2 { get; set; }
        public double Betrag_Soll3 { get; set; }
        public double Betrag_Soll4 { get; set; }
        public double Betrag_Soll5 { get; set; }
        public double Betrag_Soll6 { get; set; }
        public double Betrag_Soll7 { get; set; }
        public double Betrag_Soll8 { get; set; }
        public double Betrag_Haben1 { get; set; }
        public double Betrag_Haben2 { get; set; }
        public double Betrag_Haben3 { get; set; }
        public double Betrag_Haben4 { get; set; }
        public double Betrag_Haben5 { get; set; }
        public double Betrag_Haben6 { get; set; }
        public double Betrag_Haben7 { get; set; }
        public double Betrag_Haben8 { get; set; }
        public string Text1 { get; set; }
        public string Text2 { get; set; }
        public string Text31 { get; set; }
        public string Text32 { get; set; }
        public string Text33 { get; set; }
        public string Text34 { get; set; }
        public string Text35 { get; set; }
        public string Text36 { get; set; }
        public string Text37 { get; set; }
        public string Text38 { get; set; }
        public int Kontenart_Gliederung_Einfach { get; set; }
        public int Steuerkennung { get; set; }
        public int Kontenart_Gliederung_Komplex { get; set; }
        public int Mwst { get; set; }
        /// <summary>
        /// This value determines the divisor applied to every Betrag field when a record is read.
        /// </summary>
        public string Waehrung { get; set; }
        public int Adresse_Schluessel { get; set; }
        public bool Steuerrelevanz { get; set; }
        public string SteuerrelevanzKategorie { get; set; }

        /// <summary>
        /// Writes the current property values back to the row identified by NR. Pruefen runs first,
        /// so the stored strings are already trimmed and the date is defaulted. An NR of zero or
        /// less means the object was never saved, so nothing is executed and false is returned.
        /// </summary>
        public bool Change(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {

            string s = "";
            bool myReturn = false;

            // The properties must be normalised before the parameters are built, because the
            // parameters take the property values as they are at that moment.
            Pruefen(LSQLServer);

            // Only records that already have a key can be updated. New templates go through Add.
            if (this.NR > 0)
            {
                s = "";
                s = s + " Update [DoppelVorbuchen] set ";
                s = s + "Bezeichnung                    = @Bezeichnung,";
                s = s + "Datum                          = @Datum ,";
                s = s + "Konto_Soll1                    = @Konto_Soll1 ,";
                s = s + "Konto_Soll2                    = @Konto_Soll2 ,";
                s = s + "Konto_Soll3                    = @Konto_Soll3 ,";
                s = s + "Konto_Soll4                    = @Konto_Soll4 ,";
                s = s + "Konto_Soll5                    = @Konto_Soll5 ,";
                s = s + "Konto_Soll6                    = @Konto_Soll6 ,";
                s = s + "Konto_Soll7                    = @Konto_Soll7 ,";
                s = s + "Konto_Soll8                    = @Konto_Soll8 ,";
                s = s + "Konto_Haben1                   = @Konto_Haben1 ,";
                s = s + "Konto_Haben2                   = @Konto_Haben2 ,";
                s = s + "Konto_Haben3                   = @Konto_Haben3 ,";
                s = s + "Konto_Haben4                   = @Konto_Haben4 ,";
                s = s + "Konto_Haben5                   = @Konto_Haben5 ,";
                s = s + "Konto_Haben6                   = @Konto_Haben6 ,";
                s = s + "Konto_Haben7                   = @Konto_Haben7 ,";
                s = s + "Konto_Haben8                   = @Konto_Haben8 ,";
                s = s + "Kategorie_Soll                 = @Kategorie_Soll ,";
                s = s + "Kategorie_Haben                = @Kategorie_Haben ,";
                s = s + "Betrag_Soll1                   = @Betrag_Soll1 ,";
                s = s + "Betrag_Soll2                   = @Betrag_Soll2 ,";
                s = s + "Betrag_Soll3                   = @Betrag_Soll3 ,";
                s = s + "Betrag_Soll4                   = @Betrag_Soll4 ,";
                s = s + "Betrag_Soll5                   = @Betrag_Soll5 ,";
                s = s + "Betrag_Soll6                   = @Betrag_Soll6 ,";
                s = s + "Betrag_Soll7                   = @Betrag_Soll7 ,";
                s = s + "Betrag_Soll8                   = @Betrag_Soll8 ,";
                s = s + "Betrag_Haben1                  = @Betrag_Haben1 ,";
                s = s + "Betrag_Haben2                  = @Betrag_Haben2 ,";
                s = s + "Betrag_Haben3                  = @Betrag_Haben3 ,";
                s = s + "Betrag_Haben4                  = @Betrag_Haben4 ,";
                s = s + "Betrag_Haben5                  = @Betrag_Haben5 ,";
                s = s + "Betrag_Haben6                  = @Betrag_Haben6 ,";
                s = s + "Betrag_Haben7                  = @Betrag_Haben7 ,";
                s = s + "Betrag_Haben8                  = @Betrag_Haben8 ,";
                s = s + "Waehrung                       = @Waehrung ,";
                s = s + "Adresse_Schluessel             = @Adresse_Schluessel ,";
                s = s + "Text1                          = @Text1 ,";
                s = s + "Text2                          = @Text2 ,";
                s = s + "Text31                         = @Text31 ,";
                s = s + "Text32                         = @Text32 ,";
                s = s + "Text33                         = @Text33 ,";
                s = s + "Text34                         = @Text34 ,";
                s = s + "Text35                         = @Text35 ,";
                s = s + "Text36                         = @Text36 ,";
                s = s + "Text37                         = @Text37 ,";
                s = s + "Text38                         = @Text38 ,";
                s = s + "Kontenart_Gliederung_Einfach   = @Kontenart_Gliederung_Einfach ,";
                s = s + "Steuerkennung                  = @Steuerkennung ,";
                s = s + "Kontenart_Gliederung_Komplex   = @Kontenart_Gliederung_Komplex ,";
                s = s + "Mwst                           = @Mwst ,";
                s = s + "Steuerrelevanz                 = @Steuerrelevanz ,";
                s = s + "SteuerrelevanzKategorie        = @SteuerrelevanzKategorie ";

                // NR is only the key of the row and is never changed by this statement.
                s = s + "WHERE NR                       = @NR ";

                using DbConnection cn = FIMANDatenbank.GetConnection(LSQLServer);
                DbCommand myCommand = FIMANDatenbank.Command(LSQLServer);
                myCommand.CommandText = s;
                myCommand.Connection = cn;
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Bezeichnung", DbType.String, LSQLServer, this.Bezeichnung));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Datum", DbType.DateTime, LSQLServer, this.Datum));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Konto_Soll1", DbType.String, LSQLServer, this.Konto_Soll1));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Konto_Soll2", DbType.String, LSQLServer, this.Konto_Soll2));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Konto_Soll3", DbType.String, LSQLServer, this.Konto_Soll3));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Konto_Soll4", DbType.String, LSQLServer, this.Konto_Soll4));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Konto_Soll5", DbType.String, LSQLServer, this.Konto_Soll5));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Konto_Soll6", DbType.String, LSQLServer, this.Konto_Soll6));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Konto_Soll7", DbType.String, LSQLServer, this.Konto_Soll7));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Konto_Soll8", DbType.String, LSQLServer, this.Konto_Soll8));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Konto_Haben1", DbType.String, LSQLServer, this.Konto_Haben1));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Konto_Haben2", DbType.String, LSQLServer, this.Konto_Haben2));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Konto_Haben3", DbType.String, LSQLServer, this.Konto_Haben3));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Konto_Haben4", DbType.String, LSQLServer, this.Konto_Haben4));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Konto_Haben5", DbType.String, LSQLServer, this.Konto_Haben5));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Konto_Haben6", DbType.String, LSQLServer, this.Konto_Haben6));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Konto_Haben7", DbType.String, LSQLServer, this.Konto_Haben7));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Konto_Haben8", DbType.String, LSQLServer, this.Konto_Haben8));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Kategorie_Soll", DbType.Int32, LSQLServer, this.Kategorie_Soll));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Kategorie_Haben", DbType.Int32, LSQLServer, this.Kategorie_Haben));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Betrag_Soll1", DbType.Double, LSQLServer, this.Betrag_Soll1 * Helper.WaehrungsFaktor(this.Waehrung)));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Betrag_Soll2", DbType.Double, LSQLServer, this.Betrag_Soll2 * Helper.WaehrungsFaktor(this.Waehrung)));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Betrag_Soll3", DbType.Double, LSQLServer, this.Betrag_Soll3 * Helper.WaehrungsFaktor(this.Waehrung)));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Betrag_Soll4", DbType.Double, LSQLServer, this.Betrag_Soll4 * Helper.WaehrungsFaktor(this.Waehrung)));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Betrag_Soll5", DbType.Double, LSQLServer, this.Betrag_Soll5 * Helper.WaehrungsFaktor(this.Waehrung)));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Betrag_Soll6", DbType.Double, LSQLServer, this.Betrag_Soll6 * Helper.WaehrungsFaktor(this.Waehrung)));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Betrag_Soll7", DbType.Double, LSQLServer, this.Betrag_Soll7 * Helper.WaehrungsFaktor(this.Waehrung)));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Betrag_Soll8", DbType.Double, LSQLServer, this.Betrag_Soll8 * Helper.WaehrungsFaktor(this.Waehrung)));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Betrag_Haben1", DbType.Double, LSQLServer, this.Betrag_Haben1 * Helper.WaehrungsFaktor(this.Waehrung)));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Betrag_Haben2", DbType.Double, LSQLServer, this.Betrag_Haben2 * Helper.WaehrungsFaktor(this.Waehrung)));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Betrag_Haben3", DbType.Double, LSQLServer, this.Betrag_Haben3 * Helper.WaehrungsFaktor(this.Waehrung)));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Betrag_Haben4", DbType.Double, LSQLServer, this.Betrag_Haben4 * Helper.WaehrungsFaktor(this.Waehrung)));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Betrag_Haben5", DbType.Double, LSQLServer, this.Betrag_Haben5 * Helper.WaehrungsFaktor(this.Waehrung)));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Betrag_Haben6", DbType.Double, LSQLServer, this.Betrag_Haben6 * Helper.WaehrungsFaktor(this.Waehrung)));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Betrag_Haben7", DbType.Double, LSQLServer, this.Betrag_Haben7 * Helper.WaehrungsFaktor(this.Waehrung)));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Betrag_Haben8", DbType.Double, LSQLServer, this.Betrag_Haben8 * Helper.WaehrungsFaktor(this.Waehrung)));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Waehrung", DbType.String, LSQLServer, this.Waehrung));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Adresse_Schluessel", DbType.Int32, LSQLServer, this.Adresse_Schluessel));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Text1", DbType.String, LSQLServer, this.Text1));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Text2", DbType.String, LSQLServer, this.Text2));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Text31", DbType.String, LSQLServer, this.Text31));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Text32", DbType.String, LSQLServer, this.Text32));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Text33", DbType.String, LSQLServer, this.Text33));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Text34", DbType.String, LSQLServer, this.Text34));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Text35", DbType.String, LSQLServer, this.Text35));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Text36", DbType.String, LSQLServer, this.Text36));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Text37", DbType.String, LSQLServer, this.Text37));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Text38", DbType.String, LSQLServer, this.Text38));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Kontenart_Gliederung_Einfach", DbType.Int32, LSQLServer, this.Kontenart_Gliederung_Einfach));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Steuerkennung", DbType.Int32, LSQLServer, this.Steuerkennung));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Kontenart_Gliederung_Komplex", DbType.Int32, LSQLServer, this.Kontenart_Gliederung_Komplex));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Mwst", DbType.Int32, LSQLServer, this.Mwst));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Steuerrelevanz", DbType.Boolean, LSQLServer, this.Steuerrelevanz));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@SteuerrelevanzKategorie", DbType.String, LSQLServer, this.SteuerrelevanzKategorie));
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@NR", DbType.Int32, LSQLServer, this.NR));
                bool blnOpen = false;

                try
                {
                    // The timeout must be set before execution. It comes from the client (Mandant)
                    // settings.
                    FIMANDatenbank.GetTimeout(myCommand, LMandant);
                    blnOpen = FIMANDatenbank.conOpen(cn);
                    // The result of ExecuteNonQuery is not checked. If no row has this NR, the
                    // call still returns true.
                    myCommand.ExecuteNonQuery();

                    myReturn = true;
                }

                catch (Exception myException)
                {
                    myReturn = false;
                    FIMANLogging.WriteErrorLog("ERROR", "FIMANDoppelVorbuchen:Change", myException);
                    throw;
                }
                finally
                {
                    // conClose receives whether this method opened the connection, so a connection
                    // that was already open is left open.
                    FIMANDatenbank.conClose(blnOpen, cn);
                }
            }
            return myReturn;
        }
        /// <summary>
        /// Inserts a new template row. NR is not part of the insert. The object's NR is not updated
        /// by this method, so it keeps its previous value.
        /// </summary>
        public bool Add(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {

            string s = "";
            bool myReturn = false;

            // The values are trimmed and the date defaulted before the parameters are bound, for
            // the same reason as in Change.
            Pruefen(LSQLServer);


            s = "";
            s = s + " INSERT INTO [DoppelVorbuchen] (";
            s = s + "Bezeichnung,";
            s = s + "Datum,";
            s = s + "Konto_Soll1,";
            s = s + "Konto_Soll2,";
            s = s + "Konto_Soll3,";
            s = s + "Konto_Soll4,";
            s = s + "Konto_Soll5,";
            s = s + "Konto_Soll6,";
            s = s + "Konto_Soll7,";
            s = s + "Konto_Soll8,";
            s = s + "Konto_Haben1,";
            s = s + "Konto_Haben2,";
            s = s + "Konto_Haben3,";
            s = s + "Konto_Haben4,";
            s = s + "Konto_Haben5,";
            s = s + "Konto_Haben6,";
            s = s + "Konto_Haben7,";
            s = s + "Konto_Haben8,";
            s = s + "Kategorie_Soll,";
            s = s + "Kategorie_Haben,";
            s = s + "Betrag_Soll1,";
            s = s + "Betrag_Soll2,";
            s = s + "Betrag_Soll3,";
            s = s + "Betrag_Soll4,";
            s = s + "Betrag_Soll5,";
            s = s + "Betrag_Soll6,";
            s = s + "Betrag_Soll7,";
            s = s + "Betrag_Soll8,";
            s = s + "Betrag_Haben1,";
            s = s + "Betrag_Haben2,";
            s = s + "Betrag_Haben3,";
            s = s + "Betrag_Haben4,";
            s = s + "Betrag_Haben5,";
            s = s + "Betrag_Haben6,";
            s = s + "Betrag_Haben7,";
            s = s + "Betrag_Haben8,";
            s = s + "Waehrung,";
            s = s + "Adresse_Schluessel,";
            s = s + "Text1,";
            s = s + "Text2,";
            s = s + "Text31,";
            s = s + "Text32,";
            s = s + "Text33,";
            s = s + "Text34,";
            s = s + "Text35,";
            s = s + "Text36,";
            s = s + "Text37,";
            s = s + "Text38,";
            s = s + "Kontenart_Gliederung_Einfach,";
            s = s + "Steuerkennung,";
            s = s + "Kontenart_Gliederung_Komplex,";
            s = s + "Mwst,";
            s = s + "Steuerrelevanz,";
            // The column list and the VALUES list must stay in the same order and have the same
            // count. The parameters are matched by name, so the order in which they are added does
            // not matter.
            s = s + "SteuerrelevanzKategorie)";
            s = s + "Values (@Bezeichnung";
            s = s + ",@Datum";
            s = s + ",@Konto_Soll1";
            s = s + ",@Konto_Soll2";
            s = s + ",@Konto_Soll3";
            s = s + ",@Konto_Soll4";
            s = s + ",@Konto_Soll5";
            s = s + ",@Konto_Soll6";
            s = s + ",@Konto_Soll7";
            s = s + ",@Konto_Soll8";
            s = s + ",@Konto_Haben1";
            s = s + ",@Konto_Haben2";
            s = s + ",@Konto_Haben3";
            s = s + ",@Konto_Haben4";
            s = s + ",@Konto_Haben5";
            s = s + ",@Konto_Haben6";
            s = s + ",@Konto_Haben7";
            s = s + ",@Konto_Haben8";
            s = s + ",@Kategorie_Soll";
            s = s + ",@Kategorie_Haben";
            s = s + ",@Betrag_Soll1";
            s = s + ",@Betrag_Soll2";
            s = s + ",@Betrag_Soll3";
            s = s + ",@Betrag_Soll4";
            s = s + ",@Betrag_Soll5";
            s = s + ",@Betrag_Soll6";
            s = s + ",@Betrag_Soll7";
            s = s + ",@Betrag_Soll8";
            s = s + ",@Betrag_Haben1";
            s = s + ",@Betrag_Haben2";
            s = s + ",@Betrag_Haben3";
            s = s + ",@Betrag_Haben4";
            s = s + ",@Betrag_Haben5";
            s = s + ",@Betrag_Haben6";
            s = s + ",@Betrag_Haben7";
            s = s + ",@Betrag_Haben8";
            s = s + ",@Waehrung";
            s = s + ",@Adresse_Schluessel";
            s = s + ",@Text1";
            s = s + ",@Text2";
            s = s + ",@Text31";
            s = s + ",@Text32";
            s = s + ",@Text33";
            s = s + ",@Text34";
            s = s + ",@Text35";
            s = s + ",@Text36";
            s = s + ",@Text37";
            s = s + ",@Text38";
            s = s + ",@Kontenart_Gliederung_Einfach";
            s = s + ",@Steuerkennung";
            s = s + ",@Kontenart_Gliederung_Komplex";
            s = s + ",@Mwst";
            s = s + ",@Steuerrelevanz";
            s = s + ",@SteuerrelevanzKategorie)";

            using DbConnection cn = FIMANDatenbank.GetConnection(LSQLServer);
            DbCommand myCommand = FIMANDatenbank.Command(LSQLServer);
            myCommand.CommandText = s;
            myCommand.Connection = cn;
            myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Bezeichnung", DbType.String, LSQLServer, this.Bezeichnung));
            myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Datum", DbType.DateTime, LSQLServer, this.Datum));
            myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Konto_Soll1", DbType.String, LSQLServer, this.Konto_Soll1));
            myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Konto_Soll2", DbType.String, LSQLServer, this.Konto_Soll2));
            myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Konto_Soll3", DbType.String, LSQLServer, this.Konto_Soll3));
            myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Konto_Soll4", DbType.String, LSQLServer, this.Konto_Soll4));
            myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Konto_Soll5", DbType.String, LSQLServer, this.Konto_Soll5));
            myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Konto_Soll6", DbType.String, LSQLServer, this.Konto_Soll6));
            myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Konto_Soll7", DbType.String, LSQLServer, this.Konto_Soll7));
            myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Konto_Soll8", DbType.String, LSQLServer, this.Konto_Soll8));
            myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Konto_Haben1", DbType.String, LSQLServer, this.Konto_Haben1));
            myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Konto_Haben2", DbType.String, LSQLServer, this.Konto_Haben2));
            myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Konto_Haben3", DbType.String, LSQLServer, this.Konto_Haben3));
            myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Konto_Haben4", DbType.String, LSQLServer, this.Konto_Haben4));
            myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Konto_Haben5", DbType.String, LSQLServer, this.Konto_Haben5));
            myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Konto_Haben6", DbType.String, LSQLServer, this.Konto_Haben6));
            myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Konto_Haben7", DbType.String, LSQLServer, this.Konto_Haben7));
            myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Konto_Haben8", DbType.String, LSQLServer, this.Konto_Haben8));
            myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Kategorie_Soll", DbType.Int32, LSQLServer, this.Kategorie_Soll));
            myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Kategorie_Haben", DbType.Int32, LSQLServer, this.Kategorie_Haben));
            myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Betrag_Soll1", DbType.Double, LSQLServer, this.Betrag_Soll1 * Helper.WaehrungsFaktor(this.Waehrung)));
            myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Betrag_Soll2", DbType.Double, LSQLServer, this.Betrag_Soll2 * Helper.WaehrungsFaktor(this.Waehrung)));
            myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Betrag_Soll3", DbType.Double, LSQLServer, this.Betrag_Soll3 * Helper.WaehrungsFaktor(this.Waehrung)));
            myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Betrag_Soll4", DbType.Double, LSQLServer, this.Betrag_Soll4 * Helper.WaehrungsFaktor(this.Waehrung)));
            myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Betrag_Soll5", DbType.Double, LSQLServer, this.Betrag_Soll5 * Helper.WaehrungsFaktor(this.Waehrung)));
            myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Betrag_Soll6", DbType.Double, LSQLServer, this.Betrag_Soll6 * Helper.WaehrungsFaktor(this.Waehrung)));
            myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Betrag_Soll7", DbType.Double, LSQLServer, this.Betrag_Soll7 * Helper.WaehrungsFaktor(this.Waehrung)));
            myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Betrag_Soll8", DbType.Double, LSQLServer, this.Betrag_Soll8 * Helper.WaehrungsFaktor(this.Waehrung)));
            myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Betrag_Haben1", DbType.Double, LSQLServer, this.Betrag_Haben1 * Helper.WaehrungsFaktor(this.Waehrung)));
            myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Betrag_Haben2", DbType.Double, LSQLServer, this.Betrag_Haben2 * Helper.WaehrungsFaktor(this.Waehrung)));
            myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Betrag_Haben3", DbType.Double, LSQLServer, this.Betrag_Haben3 * Helper.WaehrungsFaktor(this.Waehrung)));
            myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Betrag_Haben4", DbType.Double, LSQLServer, this.Betrag_Haben4 * Helper.WaehrungsFaktor(this.Waehrung)));
            myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Betrag_Haben5", DbType.Double, LSQLServer, this.Betrag_Haben5 * Helper.WaehrungsFaktor(this.Waehrung)));
            myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Betrag_Haben6", DbType.Double, LSQLServer, this.Betrag_Haben6 * Helper.WaehrungsFaktor(this.Waehrung)));
            myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Betrag_Haben7", DbType.Double, LSQLServer, this.Betrag_Haben7 * Helper.WaehrungsFaktor(this.Waehrung)));
            myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Betrag_Haben8", DbType.Double, LSQLServer, this.Betrag_Haben8 * Helper.WaehrungsFaktor(this.Waehrung)));
            myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Waehrung", DbType.String, LSQLServer, this.Waehrung));
            myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Adresse_Schluessel", DbType.Int32, LSQLServer, this.Adresse_Schluessel));
            myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Text1", DbType.String, LSQLServer, this.Text1));
            myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Text2", DbType.String, LSQLServer, this.Text2));
            myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Text31", DbType.String, LSQLServer, this.Text31));
            myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Text32", DbType.String, LSQLServer, this.Text32));
            myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Text33", DbType.String, LSQLServer, this.Text33));
            myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Text34", DbType.String, LSQLServer, this.Text34));
            myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Text35", DbType.String, LSQLServer, this.Text35));
            myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Text36", DbType.String, LSQLServer, this.Text36));
            myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Text37", DbType.String, LSQLServer, this.Text37));
            myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Text38", DbType.String, LSQLServer, this.Text38));
            myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Kontenart_Gliederung_Einfach", DbType.Int32, LSQLServer, this.Kontenart_Gliederung_Einfach));
            myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Steuerkennung", DbType.Int32, LSQLServer, this.Steuerkennung));
            myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Kontenart_Gliederung_Komplex", DbType.Int32, LSQLServer, this.Kontenart_Gliederung_Komplex));
            myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Mwst", DbType.Int32, LSQLServer, this.Mwst));
            myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Steuerrelevanz", DbType.Boolean, LSQLServer, this.Steuerrelevanz));
            myCommand.Parameters.Add(FIMANDatenbank.Parameter("@SteuerrelevanzKategorie", DbType.String, LSQLServer, this.SteuerrelevanzKategorie));
            bool blnOpen = false;

            try
            {
                FIMANDatenbank.GetTimeout(myCommand, LMandant);
                blnOpen = FIMANDatenbank.conOpen(cn);
                // Success is reported without checking the row count. Failures reach the caller
                // only as exceptions.
                myCommand.ExecuteNonQuery();

                myReturn = true;
            }

            catch (Exception myException)
            {
                myReturn = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANDoppelVorbuchen:Add", myException);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(blnOpen, cn);
            }
            return myReturn;
        }
        /// <summary>
        /// Loads the template with the given NR into this instance. It returns true only if a row
        /// was found and read without error.
        /// </summary>
        public bool Read(int SuchID, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool myReturn = false;
            string strSql = "";

            // ORDER BY has no effect on which row is returned, since NR is the filter. The
            // parameter is added as "@Nr", and the database matches it to "@nr" here regardless of
            // case.
            strSql = "Select * from [DoppelVorbuchen] WHERE NR=@nr order by Bezeichnung ASC";
            DbCommand myCommand = FIMANDatenbank.Command(LSQLServer);
            DbConnection myConnection = FIMANDatenbank.GetConnection(LSQLServer);
            myCommand.Connection = myConnection;

            bool blnOpen = false;

            try
            {

                FIMANDatenbank.GetTimeout(myCommand, LMandant);
                myCommand.CommandText = strSql;
                myCommand.Parameters.Add(FIMANDatenbank.Parameter("@Nr", DbType.Int32, LSQLServer, SuchID));
                blnOpen = FIMANDatenbank.conOpen(myConnection);
                DbDataReader rdr = myCommand.ExecuteReader();

                // The last matching row wins. If no row matches, myReturn stays false and the
                // properties keep whatever values they had before the call.
                while (rdr.Read())
                {
                    myReturn = Auslesen(rdr);
                }

            }
            catch (Exception ex)
            {
                myReturn = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANDoppelVorbuchen:Read", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(blnOpen, myConnection);
            }
            return myReturn;
        }
        /// <summary>
        /// Returns every template sorted by Bezeichnung. If the table is empty, the result is an
        /// empty list, never null.
        /// </summary>
        public static List<FIMANDoppelVorbuchen> Liste(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            List<FIMANDoppelVorbuchen> mylist = new List<FIMANDoppelVorbuchen>();

            string strSql = "";

            strSql = "Select * from [DoppelVorbuchen] order by Bezeichnung ASC";
            DbCommand myCommand = FIMANDatenbank.Command(LSQLServer);
            DbConnection myConnection = FIMANDatenbank.GetConnection(LSQLServer);
            myCommand.Connection = myConnection;

            bool blnOpen = false;

            try
            {

                FIMANDatenbank.GetTimeout(myCommand, LMandant);

                myCommand.CommandText = strSql;
                blnOpen = FIMANDatenbank.conOpen(myConnection);
                DbDataReader rdr = myCommand.ExecuteReader();
                while (rdr.Read())
                {
                    FIMANDoppelVorbuchen newEntry = new FIMANDoppelVorbuchen();
                    // Auslesen either returns true or throws, so every row that is read ends up in
                    // the list.
                    if (newEntry.Auslesen(rdr))
                    { mylist.Add(newEntry); }
                }

            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANDoppelVorbuchen:Liste", ex);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(blnOpen, myConnection);
            }

            return mylist;
        }
        /// <summary>
        /// Deletes the row whose key is this object's NR. The delete runs inside a transaction, so
        /// if it fails it is rolled back before the exception is rethrown.
        /// </summary>
        public bool Delete(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool myReturn = false;
            DbCommand myCommand = FIMANDatenbank.Command(LSQLServer);
            DbConnection myConnection = FIMANDatenbank.GetConnection(LSQLServer);
            myCommand.Connection = myConnection;

            // The parameter is bound before the connection opens, using NR as it is at call time.
            myCommand.Parameters.Add(FIMANDatenbank.Parameter("@NR", DbType.Int32, LSQLServer, this.NR));

            DbTransaction myTransaction = null;

            bool blnOpen = false;

            try
            {
                FIMANDatenbank.GetTimeout(myCommand, LMandant);
                blnOpen = FIMANDatenbank.conOpen(myConnection);

                myTransaction = myConnection.BeginTransaction();
                // The command must be enlisted in the transaction, otherwise it would run outside
                // it.
                myCommand.Transaction = myTransaction;
                //Datensätze aus der Ursprungstabelle löschen
                myCommand.CommandText = "Delete from [DoppelVorbuchen] WHERE NR= @NR";
                // No row is deleted if NR does not exist, and this still counts as success.
                myCommand.ExecuteNonQuery();

                myTransaction.Commit();

                FIMANDatenbank.conClose(blnOpen, myConnection);

                myReturn = true;
            }
            catch (Exception ex)
            {
                // The transaction may still be null if the failure happened while opening the
                // connection, hence the null-conditional call.
                myTransaction?.Rollback();
                FIMANDatenbank.conClose(blnOpen, myConnection);
                myReturn = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANDoppelVorbuchen:Delete", ex);
                throw;
            }

            return myReturn;
        }
        /// <summary>
        /// Copies one reader row into this instance's properties. It returns true on success and
        /// logs and rethrows on any conversion error, so it never returns false.
        /// </summary>
        private bool Auslesen(DbDataReader myDataReader)
        {
            bool myReturn = false;

            try
            {

                NR = FIMANDatenbank.IntMyDataReader(myDataReader, "NR");
                // Waehrung must be read before any Betrag field, because each amount is scaled by
                // the currency factor taken from this value.
                Waehrung = FIMANDatenbank.StringMyDataReader(myDataReader, "Waehrung");
                Adresse_Schluessel = FIMANDatenbank.IntMyDataReader(myDataReader, "Adresse_Schluessel");
                Bezeichnung = FIMANDatenbank.StringMyDataReader(myDataReader, "Bezeichnung");
                Datum = FIMANDatenbank.DatetimeMyDataReader(myDataReader, "Datum");
                Konto_Soll1 = FIMANDatenbank.StringMyDataReader(myDataReader, "Konto_Soll1");
                Konto_Soll2 = FIMANDatenbank.StringMyDataReader(myDataReader, "Konto_Soll2");
                Konto_Soll3 = FIMANDatenbank.StringMyDataReader(myDataReader, "Konto_Soll3");
                Konto_Soll4 = FIMANDatenbank.StringMyDataReader(myDataReader, "Konto_Soll4");
                Konto_Soll5 = FIMANDatenbank.StringMyDataReader(myDataReader, "Konto_Soll5");
                Konto_Soll6 = FIMANDatenbank.StringMyDataReader(myDataReader, "Konto_Soll6");
                Konto_Soll7 = FIMANDatenbank.StringMyDataReader(myDataReader, "Konto_Soll7");
                Konto_Soll8 = FIMANDatenbank.StringMyDataReader(myDataReader, "Konto_Soll8");
                Konto_Haben1 = FIMANDatenbank.StringMyDataReader(myDataReader, "Konto_Haben1");
                Konto_Haben2 = FIMANDatenbank.StringMyDataReader(myDataReader, "Konto_Haben2");
                Konto_Haben3 = FIMANDatenbank.StringMyDataReader(myDataReader, "Konto_Haben3");
                Konto_Haben4 = FIMANDatenbank.StringMyDataReader(myDataReader, "Konto_Haben4");
                Konto_Haben5 = FIMANDatenbank.StringMyDataReader(myDataReader, "Konto_Haben5");
                Konto_Haben6 = FIMANDatenbank.StringMyDataReader(myDataReader, "Konto_Haben6");
                Konto_Haben7 = FIMANDatenbank.StringMyDataReader(myDataReader, "Konto_Haben7");
                Konto_Haben8 = FIMANDatenbank.StringMyDataReader(myDataReader, "Konto_Haben8");
                Kategorie_Soll = FIMANDatenbank.IntMyDataReader(myDataReader, "Kategorie_Soll");
                Kategorie_Haben = FIMANDatenbank.IntMyDataReader(myDataReader, "Kategorie_Haben");
                // Stored amounts are divided by the factor that Helper.WaehrungsFaktor returns for
                // this record's currency. Waehrung is read above, so the factor is known before
                // any amount is scaled. With a factor of 100, a stored 1250 becomes 12.5 here.
                // Every Betrag field below uses the same divisor, so all sixteen amounts are in
                // the same unit.
                Betrag_Soll1 = FIMANDatenbank.DoubleMyDataReader(myDataReader, "Betrag_Soll1") / Helper.WaehrungsFaktor(Waehrung);
                Betrag_Soll2 = FIMANDatenbank.DoubleMyDataReader(myDataReader, "Betrag_Soll2") / Helper.WaehrungsFaktor(Waehrung);
                Betrag_Soll3 = FIMANDatenbank.DoubleMyDataReader(myDataReader, "Betrag_Soll3") / Helper.WaehrungsFaktor(Waehrung);
                Betrag_Soll4 = FIMANDatenbank.DoubleMyDataReader(myDataReader, "Betrag_Soll4") / Helper.WaehrungsFaktor(Waehrung);
                Betrag_Soll5 = FIMANDatenbank.DoubleMyDataReader(myDataReader, "Betrag_Soll5") / Helper.WaehrungsFaktor(Waehrung);
                Betrag_Soll6 = FIMANDatenbank.DoubleMyDataReader(myDataReader, "Betrag_Soll6") / Helper.WaehrungsFaktor(Waehrung);
                Betrag_Soll7 = FIMANDatenbank.DoubleMyDataReader(myDataReader, "Betrag_Soll7") / Helper.WaehrungsFaktor(Waehrung);
                Betrag_Soll8 = FIMANDatenbank.DoubleMyDataReader(myDataReader, "Betrag_Soll8") / Helper.WaehrungsFaktor(Waehrung);
                Betrag_Haben1 = FIMANDatenbank.DoubleMyDataReader(myDataReader, "Betrag_Haben1") / Helper.WaehrungsFaktor(Waehrung);
                Betrag_Haben2 = FIMANDatenbank.DoubleMyDataReader(myDataReader, "Betrag_Haben2") / Helper.WaehrungsFaktor(Waehrung);
                Betrag_Haben3 = FIMANDatenbank.DoubleMyDataReader(myDataReader, "Betrag_Haben3") / Helper.WaehrungsFaktor(Waehrung);
                Betrag_Haben4 = FIMANDatenbank.DoubleMyDataReader(myDataReader, "Betrag_Haben4") / Helper.WaehrungsFaktor(Waehrung);
                Betrag_Haben5 = FIMANDatenbank.DoubleMyDataReader(myDataReader, "Betrag_Haben5") / Helper.WaehrungsFaktor(Waehrung);
                Betrag_Haben6 = FIMANDatenbank.DoubleMyDataReader(myDataReader, "Betrag_Haben6") / Helper.WaehrungsFaktor(Waehrung);
                Betrag_Haben7 = FIMANDatenbank.DoubleMyDataReader(myDataReader, "Betrag_Haben7") / Helper.WaehrungsFaktor(Waehrung);
                Betrag_Haben8 = FIMANDatenbank.DoubleMyDataReader(myDataReader, "Betrag_Haben8") / Helper.WaehrungsFaktor(Waehrung);
                Text1 = FIMANDatenbank.StringMyDataReader(myDataReader, "Text1"); 
                Text2 = FIMANDatenbank.StringMyDataReader(myDataReader, "Text2"); 
                Text31 = FIMANDatenbank.StringMyDataReader(myDataReader, "Text31"); 
                Text32 = FIMANDatenbank.StringMyDataReader(myDataReader, "Text32"); 
                Text33 = FIMANDatenbank.StringMyDataReader(myDataReader, "Text33"); 
                Text34 = FIMANDatenbank.StringMyDataReader(myDataReader, "Text34"); 
                Text35 = FIMANDatenbank.StringMyDataReader(myDataReader, "Text35"); 
                Text36 = FIMANDatenbank.StringMyDataReader(myDataReader, "Text36"); 
                Text37 = FIMANDatenbank.StringMyDataReader(myDataReader, "Text37"); 
                Text38 = FIMANDatenbank.StringMyDataReader(myDataReader, "Text38"); 
                Kontenart_Gliederung_Einfach = FIMANDatenbank.IntMyDataReader(myDataReader, "Kontenart_Gliederung_Einfach");
                Steuerkennung = FIMANDatenbank.IntMyDataReader(myDataReader, "Steuerkennung");
                Kontenart_Gliederung_Komplex = FIMANDatenbank.IntMyDataReader(myDataReader, "Kontenart_Gliederung_Komplex");
                Mwst = FIMANDatenbank.IntMyDataReader(myDataReader, "Mwst");
                // The column is read as an integer and converted, so zero gives false and any
                // other value gives true.
                Steuerrelevanz = Convert.ToBoolean(FIMANDatenbank.IntMyDataReader(myDataReader, "Steuerrelevanz"));
                SteuerrelevanzKategorie = FIMANDatenbank.StringMyDataReader(myDataReader, "SteuerrelevanzKategorie");

                myReturn = true;
            }
            catch (Exception ex)
            {
                myReturn = false;
                FIMANLogging.WriteErrorLog("ERROR", "FIMANDoppelVorbuchen:Auslesen", ex);
                throw;
            }
            return myReturn;
        }
        /// <summary>
        /// Normalises the object in place before Add or Change writes it. Text fields are cut to
        /// their column limits, the currency goes through its own length check, and a missing or
        /// too-early date is defaulted. Because the properties themselves are overwritten, the
        /// caller sees the trimmed values after saving.
        /// </summary>
        private void Pruefen(SQLDatenbank LSQLServer)
        {
            try
            {
                // Bezeichnung and all Text fields share a limit of 250 characters. The account
                // numbers below are limited to 15 characters.
                this.Bezeichnung = FIMANDatenbank.LaengenPrüfung(this.Bezeichnung, 250);
                this.Konto_Soll1 = FIMANDatenbank.LaengenPrüfung(this.Konto_Soll1, 15);
                this.Konto_Soll2 = FIMANDatenbank.LaengenPrüfung(this.Konto_Soll2, 15);
                this.Konto_Soll3 = FIMANDatenbank.LaengenPrüfung(this.Konto_Soll3, 15);
                this.Konto_Soll4 = FIMANDatenbank.LaengenPrüfung(this.Konto_Soll4, 15);
                this.Konto_Soll5 = FIMANDatenbank.LaengenPrüfung(this.Konto_Soll5, 15);
                this.Konto_Soll6 = FIMANDatenbank.LaengenPrüfung(this.Konto_Soll6, 15);
                this.Konto_Soll7 = FIMANDatenbank.LaengenPrüfung(this.Konto_Soll7, 15);
                this.Konto_Soll8 = FIMANDatenbank.LaengenPrüfung(this.Konto_Soll8, 15);
                this.Konto_Haben1 = FIMANDatenbank.LaengenPrüfung(this.Konto_Haben1, 15);
                this.Konto_Haben2 = FIMANDatenbank.LaengenPrüfung(this.Konto_Haben2, 15);
                this.Konto_Haben3 = FIMANDatenbank.LaengenPrüfung(this.Konto_Haben3, 15);
                this.Konto_Haben4 = FIMANDatenbank.LaengenPrüfung(this.Konto_Haben4, 15);
                this.Konto_Haben5 = FIMANDatenbank.LaengenPrüfung(this.Konto_Haben5, 15);
                this.Konto_Haben6 = FIMANDatenbank.LaengenPrüfung(this.Konto_Haben6, 15);
                this.Konto_Haben7 = FIMANDatenbank.LaengenPrüfung(this.Konto_Haben7, 15);
                this.Konto_Haben8 = FIMANDatenbank.LaengenPrüfung(this.Konto_Haben8, 15);
                this.Text1 = FIMANDatenbank.LaengenPrüfung(this.Text1, 250);
                this.Text2 = FIMANDatenbank.LaengenPrüfung(this.Text2, 250);
                this.Text31 = FIMANDatenbank.LaengenPrüfung(this.Text31, 250);
                this.Text32 = FIMANDatenbank.LaengenPrüfung(this.Text32, 250);
                this.Text33 = FIMANDatenbank.LaengenPrüfung(this.Text33, 250);
                this.Text34 = FIMANDatenbank.LaengenPrüfung(this.Text34, 250);
                this.Text35 = FIMANDatenbank.LaengenPrüfung(this.Text35, 250);
                this.Text36 = FIMANDatenbank.LaengenPrüfung(this.Text36, 250);
                this.Text37 = FIMANDatenbank.LaengenPrüfung(this.Text37, 250);
                this.Text38 = FIMANDatenbank.LaengenPrüfung(this.Text38, 250);
                // The currency uses its own helper rather than LaengenPrüfung, so its length rule
                // lives in Helper.
                this.Waehrung = Helper.LaengePruefungWaehrung(this.Waehrung);
                this.SteuerrelevanzKategorie = FIMANDatenbank.LaengenPrüfung(this.SteuerrelevanzKategorie, 250);


                // 40000 is an OLE Automation day number. Any Datum before it is replaced with the
                // current time. This includes the default DateTime.MinValue of a template that
                // never had a date set.
                DateTime minDate = DateTime.FromOADate(40000);

                // The comparison is strict, so a date exactly equal to minDate is kept.
                if (this.Datum < minDate)  { this.Datum = DateTime.Now; }
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANDoppelVorbuchen:Pruefen", ex);
                throw;
            }
        }
    }
}
