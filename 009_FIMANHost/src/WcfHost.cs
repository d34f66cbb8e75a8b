using FIMAN;
using System;
using System.ServiceModel;
using System.Runtime.Serialization;

namespace FIMANHost
{
    /// <summary>
    /// Shared hand-off point between the host application and this service; the static members hold
    /// one value per process, so every caller sees the same client, menu and status line.
    /// </summary>
    [DataContract]
    public class Transfer
    {
        /// <summary>
        /// DataContractSerializer ignores static properties, so this attribute never places User on
        /// the wire.
        /// </summary>
        [DataMember]
        static public string User { get; set; }
        [DataMember]
        static public string MenueName { get; set; }
        [DataMember]
        static public string Infozeile { get; set; }
    }

    [DataContract]
    public class Wcf
    {
        [DataMember]
        public string User { get; set; }
        [DataMember]
        public string Info { get; set; }
    }

    [ServiceContract]
    public interface IWcfHost
    {

        [OperationContract]
        string wEcho(string pString);

        [OperationContract]
        string wMandant();

        [OperationContract]
        string wModul();

        [OperationContract]
        DateTime wZeit();

        [OperationContract]
        string wInfozeile();

        [OperationContract]
        string wRueckmeldung();

        [OperationContract]
        void wEnde();

    }

    /// <summary>
    /// Single mode keeps one service object for all calls, so calls may run concurrently on it.
    /// </summary>
    [ServiceBehavior(InstanceContextMode = InstanceContextMode.Single)]
    public class WcfHost : IWcfHost
    {
        /// <summary>
        /// DataMember has no effect here, since WcfHost carries no DataContract.
        /// </summary>
        [DataMember]
        public string wUser { get; set; }
        public string wSicht { get; set; }

        public string wEcho(string pString)
        {
            try
            {
                return string.Format("Folgendes wurde eingegeben: {0}", pString);
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANHost:wEcho", ex);
                // Rethrow after logging so the caller still receives the fault.
                throw;
            }
        }

        public DateTime wZeit()
        {
            try
            {
                return DateTime.Now;
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANHost:wZeit", ex);
                throw;
            }
        }
        public string wRueckmeldung()
        {
            try
            {
                // Fixed reply serving only as a reachability check.
                return "true";
            }
            catch (Exception ex)
            {
                FIMANLogging.WriteErrorLog("ERROR", "FIMANHost:wRueckmeldung", ex);
                throw;
            }
        }
        public void wEnde()
        {
        }
        public string wMandant()
        {
            // Returns null until the host application sets Transfer.User.
            return Transfer.User;
        }
        public string wModul()
        {
            return Transfer.MenueName;
        }
        public string wInfozeile()
        {
            return Transfer.Infozeile;
        }
    }

}
