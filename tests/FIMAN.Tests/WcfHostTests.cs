using System;
using System.ServiceModel;
using FIMANHost;
using Xunit;

namespace FIMAN.Tests
{
    // WCF host: opened as the main window opens it (ServiceHost on its WcfHost at GStr_Host's
    // net.tcp address), a client gets the echo and the client name the program hands over.
    public class WcfHostTests
    {
        [Fact]
        public void HostBeantwortetEchoUndMandant()
        {
            var listener = new System.Net.Sockets.TcpListener(System.Net.IPAddress.Loopback, 0);
            listener.Start();
            string adresse = "net.tcp://localhost:" + ((System.Net.IPEndPoint)listener.LocalEndpoint).Port + "/FIMAN";
            listener.Stop();
            var host = new ServiceHost(new WcfHost(), new Uri(adresse));
            host.Open();
            try
            {
                Transfer.User = "Muster GmbH";
                IWcfHost client = new ChannelFactory<IWcfHost>(new NetTcpBinding(), adresse).CreateChannel();
                Assert.Equal("Folgendes wurde eingegeben: Hallo", client.wEcho("Hallo"));
                Assert.Equal("Muster GmbH", client.wMandant());
                ((IClientChannel)client).Close();
            }
            finally
            {
                host.Close();
            }
        }
    }
}
