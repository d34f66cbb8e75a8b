using System.Net.NetworkInformation;

namespace FIMAN
{
    public class ENUMs
    {

        /// <summary>
        /// The order of the members fixes their numeric values, so new areas belong at the end.
        /// </summary>
        public enum ENU_DBTest { Allgemein, Aktien, Fibu, OnlineBanking, AnlagenVerwaltung, Wirtschaftsdatenbank, Settings, Logging, Steuern, Immobilien, Fuhrpark, Lager };
    }
}
