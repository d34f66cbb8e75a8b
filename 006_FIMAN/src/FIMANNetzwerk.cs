/*
 * Collects network and machine details as display strings: the public IPv4 address scraped from a
 * web page, the local IPv4 address, the hostname, ping reachability, network-interface traffic
 * samples, WMI hardware reports, CPU load and clock speed. Every member is static and no state is
 * shared between calls. GetIP builds on GetHostname, and GetComputerinformationen builds one
 * report that ends with DeviceID and GetInternetStatus. Several calls block the caller:
 * ShowNetworkTraffic for about five seconds, GetCPUAuslastung for half a second, and the ping for
 * up to 500 ms.
 */
using System;
using System.Collections.Generic;
using System.Net;
using System.Windows.Forms;
using System.Management;
using System.IO;
using System.Text.RegularExpressions;
using System.Net.NetworkInformation;
using System.Threading;
using System.Diagnostics;
using System.Timers;
using System.Linq;

namespace FIMAN
{
    /// <summary>
    /// Holds only static helper methods and no fields, so callers use it without creating an
    /// instance.
    /// </summary>
    public class FIMANNetzwerk
    {


        /// <summary>
        /// Downloads the page body as text and returns every dotted IPv4 pattern found in it, in
        /// page order, so the array can be empty or hold several entries; request and network
        /// errors are not caught and reach the caller.
        /// </summary>
        public static string[] GetOwnIP()
        {
            //Diese Methode liefert die aktive ExterneIP des Rechners (via https://www.myip.is)
           
                WebRequest request = WebRequest.Create("http://www.myip.is");
                string result;
                using (WebResponse response = request.GetResponse())
                {
                    Stream dataStream = response.GetResponseStream();
                    StreamReader sr = new StreamReader(dataStream);
                    // The whole response is read into one string before any matching, because the
                    // regex runs over the complete text.
                    result = sr.ReadToEnd();
                    response.Close();
                }

                // Each of the four groups accepts only 0 to 255 through its alternatives; a final
                // group of 256 fails every alternative before the trailing word boundary, so that
                // candidate is not matched.
                Regex re = new Regex(@"(([0-9]|[1-9][0-9]|1[0-9]{2}|2[0-4][0-9]|25[0-5])\.){3}([0-9]|[1-9][0-9]|1[0-9]{2}|2[0-4][0-9]|25[0-5])\b");
                MatchCollection ms = re.Matches(result);
                // The array is sized to the match count, so each match fills exactly one slot.
                string[] arrMatch = new string[ms.Count];


                for (int i = 0; i < ms.Count; i++)
                    arrMatch[i] = ms[i].Value.ToString();

                return arrMatch;
           }

        public static string GetIP() //Diese Methode liefert die aktive LokaleIP des Rechners, falls verbunden ist
        {
            // Whatever AddressList.First throws inside the expression is not caught and propagates
            // to the caller.
            string ipAddress;
            // The first IPv4 address the resolver returns is used; it may be a loopback, and a
            // list without IPv4 throws InvalidOperationException.
            ipAddress = System.Net.Dns.GetHostEntry(GetHostname()).AddressList.First(a => a.AddressFamily == System.Net.Sockets.AddressFamily.InterNetwork).ToString();
            return ipAddress;
        }

        public static string GetHostname()
        {//Diese Methode liefert den Hostnamen des Rechners
            // Returns the local machine name, which GetIP then resolves through DNS.
            string hostname = Dns.GetHostName();
            return hostname;
        }

        /// <summary>
        /// Returns "True" or "False" as text, or the exception message when the ping itself throws,
        /// so callers receive one of three kinds of string and must not parse it as a bool.
        /// </summary>
        public static string GetInternetStatus()
        {
            string internetstatus = "unbekannt";
            try
            {
                // A single echo request to a fixed host with a 500 ms timeout; a timeout or an
                // unreachable host gives a non-Success status and therefore "False", not an
                // exception.
                internetstatus = (new Ping().Send("google.de", 500).Status == IPStatus.Success).ToString();
            }
            catch(Exception ex)
            {
                internetstatus =ex.Message;
            }

            return internetstatus;
        }
        /// <summary>
        /// Returns ten lines of send and receive rates, sampled 500 ms apart, for the first
        /// instance the "Network Interface" category lists; a category without instances makes the
        /// indexer throw, and that exception is rethrown.
        /// </summary>
        public static List<string> ShowNetworkTraffic()
        {
            List<string> erg = new List<string>();

            try
            {
                PerformanceCounterCategory category = new PerformanceCounterCategory("Network Interface");
                String sNIC = category.GetInstanceNames()[0];
                using (PerformanceCounter pcSent = new PerformanceCounter("Network Interface", "Bytes Sent/sec",
                    sNIC))
                using (PerformanceCounter pcRecv = new PerformanceCounter("Network Interface", "Bytes Received/sec",
                    sNIC))
                for (int j = 0; j < 10; j++)
                {

                    // Counters report bytes per second and the division by 1024 turns that into
                    // kibibytes per second; 2048 bytes/sec becomes "2". The first line usually
                    // shows 0 because a fresh counter has no earlier sample to compare against.
                    string zeile = "sent: " + ((pcSent.NextValue() / 1024)).ToString() + "k;" + "rec: " + ((pcRecv.NextValue() / 1024)).ToString() + "k";
                    erg.Add(zeile);

                    Thread.Sleep(500);
                }
            }
            catch (Exception)
            {
                // Rethrowing with a bare throw keeps the original stack trace, so this catch
                // leaves the exception unchanged.
                throw;
            }
            return erg;
        }


        /// <summary>
        /// Builds a text report as a list of lines: one computer block per Win32_ComputerSystem
        /// instance, one processor block per Win32_Processor instance, then the C: device ID and
        /// the internet status.
        /// </summary>
        public static List<String> GetComputerinformationen()
        {
            List<String> erg = new List<string>();

            try
            {
                ManagementObjectSearcher query = new ManagementObjectSearcher("SELECT * FROM Win32_ComputerSystem");
                ManagementObjectCollection queryCollection = query.Get();

                foreach (ManagementObject mo in queryCollection)
                {
                    erg.Add("Computer Details");
                    erg.Add("===============================================================");
                    // The computer block calls ToString without a null check, so a property that
                    // is null throws NullReferenceException, which is rethrown and loses the whole
                    // report.
                    erg.Add("Hersteller                   :" + mo["manufacturer"].ToString());
                    erg.Add("Modell                       :" + mo["model"].ToString());
                    erg.Add("Typ                          :" + mo["systemtype"].ToString());
                    // This line reports TotalPhysicalMemory in bytes.
                    erg.Add("Gesamtspeicher (Bytes)       :" + mo["totalphysicalmemory"].ToString());
                    erg.Add("Part of Domain               :" + mo["PartOfDomain"].ToString());
                    erg.Add("Domäne                       :" + mo["Domain"].ToString());
                    erg.Add("Status                       :" + mo["Status"].ToString());
                    // The numeric PCSystemType is turned into a label, for example "2" becomes
                    // "Mobile"; any value outside 0 to 8 falls to default and stays as its number
                    // text.
                    string pcsystemtype = mo["PCSystemType"].ToString();
                    switch (pcsystemtype)
                    {
                        case "0":
                            pcsystemtype = "Unspecified";
                            break;
                        case "1":
                            pcsystemtype = "Desktop";
                            break;
                        case "2":
                            pcsystemtype = "Mobile";
                            break;
                        case "3":
                            pcsystemtype = "Workstation";
                            break;
                        case "4":
                            pcsystemtype = "Enterprise Server";
                            break;
                        case "5":
                            pcsystemtype = "Small Office and Home Office(SOHO) Server";
                            break;
                        case "6":
                            pcsystemtype = "Appliance PC";
                            break;
                        case "7":
                            pcsystemtype = "Performance Server";
                            break;
                        case "8":
                            pcsystemtype = "Maximum";
                            break;
                        default:
                            break;
                    }

                    erg.Add("PC-System-Type               :" + pcsystemtype);
                    erg.Add("Computername                 :" + mo["Name"].ToString());
                }

                //Processor-ID: Win32_Processor
                query = new ManagementObjectSearcher("SELECT * FROM Win32_Processor");
                queryCollection = query.Get();

                foreach (ManagementObject mo in queryCollection)
                {
                    erg.Add("");
                    erg.Add("Processor Details");
                    erg.Add("===============================================================");
                    // The processor block uses ?. so a null property leaves an empty value after
                    // the colon instead of throwing.
                    erg.Add("AddressWidth                 :" + mo["AddressWidth"]?.ToString());
                    erg.Add("Architecture                 :" + mo["Architecture"]?.ToString());
                    erg.Add("Availability                 :" + mo["Availability"]?.ToString());
                    erg.Add("Caption                      :" + mo["Caption"]?.ToString());
                    erg.Add("ConfigManagerErrorCode       :" + mo["ConfigManagerErrorCode"]?.ToString());
                    erg.Add("ConfigManagerUserConfig      :" + mo["ConfigManagerUserConfig"]?.ToString());
                    erg.Add("CpuStatus                    :" + mo["CpuStatus"]?.ToString());
                    erg.Add("CreationClassName            :" + mo["CreationClassName"]?.ToString());
                    erg.Add("CurrentClockSpeed            :" + mo["CurrentClockSpeed"]?.ToString());
                    erg.Add("CurrentVoltage               :" + mo["CurrentVoltage"]?.ToString());
                    erg.Add("DataWidth                    :" + mo["DataWidth"]?.ToString());
                    erg.Add("Description                  :" + mo["Description"]?.ToString());
                    erg.Add("DeviceID                     :" + mo["DeviceID"]?.ToString());
                    erg.Add("ErrorCleared                 :" + mo["ErrorCleared"]?.ToString());
                    erg.Add("InstallDate                  :" + mo["InstallDate"]?.ToString());
                    erg.Add("LoadPercentage               :" + mo["LoadPercentage"]?.ToString());
                    erg.Add("Name                         :" + mo["Name"]?.ToString());
                    erg.Add("NumberOfCores                :" + mo["NumberOfCores"]?.ToString());
                    erg.Add("NumberOfLogicalProcessors    :" + mo["NumberOfLogicalProcessors"]?.ToString());
                    erg.Add("ProcessorID                  :" + mo["ProcessorID"]?.ToString());
                    erg.Add("ProcessorType                :" + mo["ProcessorType"]?.ToString());
                    erg.Add("OtherFamilyDescription       :" + mo["OtherFamilyDescription"]?.ToString());
                    erg.Add("PNPDeviceID                  :" + mo["PNPDeviceID"]?.ToString());
                    erg.Add("PowerManagementSupported     :" + mo["PowerManagementSupported"]?.ToString());
                    erg.Add("Revision                     :" + mo["Revision"]?.ToString());
                    erg.Add("Role                         :" + mo["Role"]?.ToString());
                    erg.Add("SocketDesignation            :" + mo["SocketDesignation"]?.ToString());
                    erg.Add("Status                       :" + mo["Status"]?.ToString());
                    erg.Add("StatusInfo                   :" + mo["StatusInfo"]?.ToString());
                    erg.Add("Stepping                     :" + mo["Stepping"]?.ToString());
                    erg.Add("SystemCreationClassName      :" + mo["SystemCreationClassName"]?.ToString());
                    erg.Add("UniqueId                     :" + mo["UniqueId"]?.ToString());
                    erg.Add("UpgradeMethod                :" + mo["UpgradeMethod"]?.ToString());
                    erg.Add("Version                      :" + mo["Version"]?.ToString());
                    erg.Add("VoltageCaps                  :" + mo["VoltageCaps"]?.ToString());

                }


                //HDD-SerialNumber: Win32_DiskDrive
                erg.Add("Device-ID für c:             :" + DeviceID("c"));

                // The ping adds up to 500 ms to the time the report takes to build.
                erg.Add("Internetzugang vorhanden:    :" + GetInternetStatus());

            }
            catch (Exception)
            {
                throw;
            }

            return erg;
        }

        /// <summary>
        /// Maps a drive letter to the last backslash-separated part of its physical disk's
        /// PNPDeviceID, or returns "" if any step fails.
        /// </summary>
        public static string DeviceID(string driveLetter)
        {
            //WMI-Abfrage: Metode DeviceId für Laufwerk c: ermitteln
            string deviceId = "";

            try
            {
                // The lambda writes into the captured local deviceId, and Join blocks until the
                // thread ends, so the value is complete before it is returned.
                Thread myThread = new Thread(() =>
                {
                    try
                    {
                        // Win32_LogicalDiskToPartition links each logical drive (Dependent) to its
                        // partition (Antecedent), which names the disk number used to find the
                        // physical drive.
                        var partitionQuery = new ManagementObjectSearcher("SELECT * FROM Win32_LogicalDiskToPartition");
                        var driveQuery = new ManagementObjectSearcher("SELECT * FROM Win32_DiskDrive");
                        var lDisks = partitionQuery.Get().Cast<ManagementObject>();
                        var disks = driveQuery.Get().Cast<ManagementObject>();

                        // Matching looks for the drive name (DeviceID="C:") in the Dependent path,
                        // whatever the case of the letter passed in.
                        var lDisk = lDisks.Where(d => d["Dependent"].ToString().IndexOf("DeviceID=\"" + driveLetter, StringComparison.OrdinalIgnoreCase) >= 0).FirstOrDefault();
                        // An Antecedent such as a partition path containing "Disk #0, Partition
                        // #1" splits on '#' into "0, Partition " and then on ',' into "0". If no
                        // drive matched, lDisk is null and the exception is swallowed below.
                        var driveNr = lDisk["Antecedent"].ToString().Split('#')[1].Split(',')[0];
                        // The disk number is appended to the physical drive name, so disk 0 is
                        // matched against \\.\PHYSICALDRIVE0.
                        var drive = disks.Where(d => d["Name"].ToString() == @"\\.\PHYSICALDRIVE" + driveNr)
                                        .FirstOrDefault();
                        // Only the final segment after the last backslash of the PNP device ID is
                        // kept.
                        deviceId = drive["PNPDeviceID"].ToString().Split('\\').Last();
                    }
                    catch (Exception)
                    {
                    }
                });
                myThread.Start();
                myThread.Join();
            }
            catch (Exception)
            {
            }




            return deviceId;
        }

        public static string GetCPUAuslastung()
        {
            // Returns the total CPU time across all processors as a percentage string between 0
            // and 100.
            using (PerformanceCounter p = new PerformanceCounter("Processor", "% Processor Time", "_Total"))
            {
                // A fresh counter's first NextValue usually returns 0, so a second sample is
                // taken after a short wait to measure real load.
                p.NextValue();
                Thread.Sleep(500);
                return p.NextValue().ToString();
            }
        }
        /// <summary>
        /// Reads CurrentClockSpeed in MHz from the processor with DeviceID CPU0 and returns it in
        /// GHz.
        /// </summary>
        public static double GetProcessorSpeed()
        {
            ManagementObject processor = new ManagementObject("Win32_Processor.DeviceID='CPU0'");
            uint currentClockSpeed = 0;
            try
            {
                // If binding the object, reading the property or unboxing it to uint throws, the
                // empty catch leaves 0.
                currentClockSpeed = (uint)processor["CurrentClockSpeed"];
            }
            catch
            {
            }

            processor.Dispose();
            // Converts MHz to GHz, so 3400 becomes 3.4 and the failure case returns 0.0.
            return Convert.ToDouble(currentClockSpeed) / 1000.0;
        }
    }

}
