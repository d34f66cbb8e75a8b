using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Net;
using System.Text;
using System.Windows.Forms;

namespace FIMAN
{
    /// <summary>
    /// An FTP account of one client (Mandant), stored as a row in table FTPServer. The same object
    /// also carries the connection settings used by the instance FTP methods.
    /// </summary>
    public class FIMANFtpServer
    {
        public const int Laenge_Server = 255;
        public const int Laenge_Benutzer = 50;
        public const int Laenge_Kennwort = 50;
        public const int Laenge_Mandant = 50;

        public int NR { get; set; }
        public string Server { get; set; }
        public string Benutzer { get; set; }
        public string Kennwort { get; set; }
        public string Mandant { get; set; }
        public bool PassiveMode { get; set; }
        public bool UseBinary { get; set; }
        public IWebProxy Proxy { get; set; }
        public bool KeepAlive { get; set; }
        public string ConnectionGroupName { get; set; }
        public int ConnectionLimit { get; set; }
        public object TransferPackage { get; set; }
        public int Version { get; set; }


        /// <summary>
        /// The defaults are passive mode, binary transfer, no proxy, keep-alive, and a shared
        /// connection group limited to 9 connections.
        /// </summary>
        public FIMANFtpServer()
        {
            PassiveMode = true;
            UseBinary = true;
            Proxy = null;
            KeepAlive = true;
            ConnectionGroupName = "MyFtpGroup";
            ConnectionLimit = 9;
        }

        public FIMANFtpServer(string serverAdress, string login, string password)
        {
            Server = serverAdress;
            Benutzer = login;
            Kennwort = password;
            PassiveMode = true;
            UseBinary = true;
            Proxy = null;
            KeepAlive = true;
            ConnectionGroupName = "MyFtpGroup";
            ConnectionLimit = 9;
        }

        #region Add

        /// <summary>
        /// Values are cut to the column lengths by Pruefen before the insert. Any database error is
        /// logged and rethrown, so false is never returned from here.
        /// </summary>
        public bool Add(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string LStr_SQL;
            LStr_SQL = "INSERT INTO [FTPServer] (";
            LStr_SQL += "Server          ,";
            LStr_SQL += "Benutzer        ,";
            LStr_SQL += "Kennwort        ,";
            LStr_SQL += "Mandant         )";

            LStr_SQL += "Values (@Server ";
            LStr_SQL += ",@Benutzer       ";
            LStr_SQL += ",@Kennwort       ";
            LStr_SQL += ",@Mandant       )";

            Pruefen(LSQLServer);
            var con = FIMANDatenbank.GetConnection(LSQLServer);
            return (Add( LStr_SQL,  con,LSQLServer, LMandant));
        }

        private bool Add(string LStr_SQL, System.Data.Common.DbConnection con, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        { // Stellt die Verbindung zur Datenbank her.
            bool bErg = false;
            System.Data.Common.DbCommand cmd = FIMANDatenbank.Command(LSQLServer);
            cmd.CommandText = LStr_SQL;
            cmd.Connection = con;

            bool conOpen = false;
            try
            {
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Server", System.Data.DbType.String, LSQLServer, Server));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Benutzer", System.Data.DbType.String, LSQLServer, Benutzer));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Kennwort", System.Data.DbType.String, LSQLServer, Kennwort));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Mandant", System.Data.DbType.String, LSQLServer, Mandant));


                FIMANDatenbank.GetTimeout(cmd, LMandant);
                conOpen = FIMANDatenbank.conOpen(con);
                 cmd.ExecuteNonQuery();
                bErg = true;
            }
            catch (System.Exception e)
            {
                bErg = false;
                FIMANLogging.WriteErrorLog(Konstanten.ERROR, "FIMANFtpServer_add", e);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(conOpen, con);
            }

            return bErg;

        }

        /// <summary>
        /// Each field is passed through Help.LaengePruefung with the matching Laenge_ constant
        /// before it is written, so the values fit the declared column sizes.
        /// </summary>
        private void Pruefen(SQLDatenbank LSQLServer)
        {
            Server =  Help.LaengePruefung(Server, Laenge_Server);
            Benutzer = Help.LaengePruefung(Benutzer, Laenge_Benutzer);
            Kennwort = Help.LaengePruefung(Kennwort, Laenge_Kennwort);
            Mandant = Help.LaengePruefung(Mandant, Laenge_Mandant);
        }


        #endregion
        #region Auslesen
        private bool Auslesen(System.Data.Common.DbDataReader myDataReader)
        {

            bool bErg = false;
            try
            {
                NR = FIMANDatenbank.IntMyDataReader(myDataReader, "Nr");
                Server        =  FIMANDatenbank.StringMyDataReader(myDataReader, "Server");
                Benutzer = FIMANDatenbank.StringMyDataReader(myDataReader, "Benutzer");
                Kennwort =  FIMANDatenbank.StringMyDataReader(myDataReader, "Kennwort");
                Mandant =   FIMANDatenbank.StringMyDataReader(myDataReader, "Mandant");

                bErg = true;
            }
            catch (System.Exception e)
            {
                bErg = false;
                FIMANLogging.WriteErrorLog(Konstanten.ERROR, "FIMANFtpServer_Auslesen", e);
                throw;
            }
            return bErg;
        }


        /// <summary>
        /// Every row read overwrites the fields, so with several rows the last one wins. It returns
        /// false when the query yields no row.
        /// </summary>
        private bool Auslesen(System.Data.Common.DbCommand cmd)
        {
            bool bErg = false;

            try
            {
                System.Data.Common.DbDataReader myDataReader = cmd.ExecuteReader();
                    while (myDataReader.Read())
                    {
                    NR = FIMANDatenbank.IntMyDataReader(myDataReader, "Nr");
                    Server = FIMANDatenbank.StringMyDataReader(myDataReader, "Server");
                    Benutzer = FIMANDatenbank.StringMyDataReader(myDataReader, "Benutzer");
                    Kennwort = FIMANDatenbank.StringMyDataReader(myDataReader, "Kennwort");
                    Mandant = FIMANDatenbank.StringMyDataReader(myDataReader, "Mandant");

                    bErg = true;
                    }
            }
            catch (System.Exception e)
            {
                bErg = false;
                FIMANLogging.WriteErrorLog(Konstanten.ERROR, "FIMANFtpServer_auslesen", e);
                throw;
            }
            return bErg;
        }

        #endregion
        #region Update 

        /// <summary>
        /// The row is chosen by Mandant, not by NR, so every row of that client gets the new
        /// server, user and password.
        /// </summary>
        public bool Change(SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string LStr_SQL;
            LStr_SQL = "Update [FTPServer] set Server = @Server, ";
            LStr_SQL += "Benutzer           = @Benutzer,     ";
            LStr_SQL += "Kennwort           = @Kennwort      ";
            LStr_SQL += "WHERE Mandant = @Mandant";

            Pruefen(LSQLServer);
            var con = FIMANDatenbank.GetConnection(LSQLServer);
            return (Change(LStr_SQL, con, LSQLServer, LMandant));
        }

        private bool Change(string LStr_SQL, System.Data.Common.DbConnection con, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool bErg = false;
            // The using block disposes the connection after the conClose in finally, so the
            // connection cannot be reused by the caller.
            using (con)
            {
                System.Data.Common.DbCommand cmd = FIMANDatenbank.Command(LSQLServer); 

                cmd.CommandText = LStr_SQL;
                cmd.Connection = con;

                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Server", System.Data.DbType.String, LSQLServer, Server));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Benutzer", System.Data.DbType.String, LSQLServer, Benutzer));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Kennwort", System.Data.DbType.String, LSQLServer, Kennwort));
                cmd.Parameters.Add(FIMANDatenbank.Parameter("@Mandant", System.Data.DbType.String, LSQLServer, Mandant));

                bool conOpen = false;
                try
                {

                    conOpen = FIMANDatenbank.conOpen(con);
                    cmd.ExecuteNonQuery();
                    bErg = true;
                }
                catch (System.Exception e)
                {
                    FIMANLogging.WriteErrorLog(Konstanten.ERROR, "FIMANFtpServer_change", e);
                    throw;
                }
                finally
                {
                    FIMANDatenbank.conClose(conOpen, con);
                }
            }
            return bErg;
        }

        #endregion
        #region Delete

        /// <summary>
        /// NR is an int and is written into the statement text directly.
        /// </summary>
        public bool Delete(int LInt_Nr, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool bErg = false;

            try
            {
 
                    bErg = (FIMANDatenbank.Datenbank_Befehl("Delete From [FTPServer] WHERE NR = " + LInt_Nr.ToString(), LSQLServer, LMandant));
            }
            catch (System.Exception e)
            {
                FIMANLogging.WriteErrorLog(Konstanten.ERROR, "FIMANFtpServer_delete", e);
                throw;
            }
            return bErg;

        }        
        #endregion
        #region Read

        /// <summary>
        /// The fields are filled from the matching row, or left unchanged when the client has none.
        /// </summary>
        public bool ReadMandant(string LStr_Mandant, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            string LStrSQL = "Select * from [FTPServer] where Mandant=@Mandant ";


            System.Data.Common.DbConnection con = FIMANDatenbank.GetConnection(LSQLServer);

            List<System.Data.Common.DbParameter> ParameterListe = new List<System.Data.Common.DbParameter>();
            ParameterListe.Add(FIMANDatenbank.Parameter("@Mandant", System.Data.DbType.String, LSQLServer, LStr_Mandant));
            

            return (Read(LStrSQL, con, ParameterListe, LSQLServer, LMandant));
        }

        private bool Read(string LStrSQL, System.Data.Common.DbConnection con,
            List<System.Data.Common.DbParameter> ParameterListe, SQLDatenbank LSQLServer, FIMANMandant LMandant)
        {
            bool bErg = false;

            System.Data.Common.DbCommand  cmd = FIMANDatenbank.Command(LSQLServer); 
            cmd.Connection = con;

            bool conOpen = false;
            try
            {
                FIMANDatenbank.GetTimeout(cmd, LMandant); 
                cmd.CommandText = LStrSQL;

                foreach (System.Data.Common.DbParameter p in ParameterListe)
                {
                    // Each parameter is rebuilt for this command, so the caller's parameter
                    // objects are not attached to it.
                    cmd.Parameters.Add(FIMANDatenbank.Parameter(p.ParameterName, p.DbType, LSQLServer, p.Value));
                }


                conOpen = FIMANDatenbank.conOpen(con);
                bErg = Auslesen( cmd);
            }
            catch (System.Exception e)
            {
                bErg = false;
                FIMANLogging.WriteErrorLog(Konstanten.ERROR, "FIMANFtpServer_read", e);
                throw;
            }
            finally
            {
                FIMANDatenbank.conClose(conOpen, con);
            }
            return bErg;
        }

        #endregion


        #region Dateien
        public static string FTPUploadFile2(string LStr_Server, string LStr_Benutzer, 
                string LStr_Kennwort, string LStr_Verzeichnis, string LStr_Dateiname, string LStr_VerzeichnisFTP)
        {
            string LStr_Ziel = "ftp://" + Helper.QualifyWebPath(LStr_Server, true) + Helper.QualifyWebPath(LStr_VerzeichnisFTP, true)
                + LStr_Dateiname;

            string LStr_Quelle = Helper.QualifyPath(LStr_Verzeichnis) + LStr_Dateiname;
            string LStr_Ergebnis = "";
            var request = (FtpWebRequest)WebRequest.Create(LStr_Ziel);

            try
            {
                request.Method = WebRequestMethods.Ftp.UploadFile;
                // This upload uses active mode, ASCII transfer type and no keep-alive, unlike the
                // instance defaults of passive and binary.
                request.UsePassive = false;
                request.Credentials = new NetworkCredential(LStr_Benutzer, LStr_Kennwort);
                request.Proxy = null;
                request.KeepAlive = false;
                request.UseBinary = false;
                // The timeout is 5000 ms, that is 5 seconds.
                request.Timeout = 5000;

                //Load the file  
                FileStream stream = File.OpenRead(LStr_Quelle);
                // The whole file is read into memory in one buffer. Convert.ToInt32 throws
                // OverflowException for files larger than int.MaxValue bytes.
                byte[] buffer = new byte[System.Convert.ToInt32(stream.Length)];
                stream.Read(buffer, 0, buffer.Length);
                stream.Close();
                request.ContentLength = buffer.Length;
                UTF8Encoding temp = new UTF8Encoding();

                // Upload file  
                Stream reqStream = request.GetRequestStream();
                reqStream.Write(buffer, 0, buffer.Length);
                reqStream.Close();
                LStr_Ergebnis = " Upload erledigt";

            }
            catch (System.Exception e)
            {
                FIMANLogging.WriteErrorLog(Konstanten.ERROR, "FIMANFtpServer_FTPUpload", "Folgendender Pfad wurde versucht hochzuladen (Quelle):" + LStr_Quelle);
                FIMANLogging.WriteErrorLog(Konstanten.ERROR, "FIMANFtpServer_FTPUpload", "Folgendender WebPfad wurde versucht hochzuladen (Ziel):" + LStr_Ziel);
                FIMANLogging.WriteErrorLog(Konstanten.ERROR, "FIMANFtpServer_FTPUpload", e);
                throw;
            }
            request = null;

            return LStr_Ergebnis;
        }
        
        public static string FTPUploadFile(string LStr_Server, string LStr_Benutzer, 
            string LStr_Kennwort, string LStr_Verzeichnis, string LStr_Dateiname, string LStr_VerzeichnisFTP)
        {
            string LStr_Ziel = "ftp://" + Helper.QualifyWebPath(LStr_Server, true) + Helper.QualifyWebPath(LStr_VerzeichnisFTP, true) + LStr_Dateiname;
            string LStr_Quelle = Helper.QualifyPath(LStr_Verzeichnis) + LStr_Dateiname;
            string LStr_Ergebnis = "";
            try
            {
                FtpWebRequest reqFTP = (FtpWebRequest)WebRequest.Create(LStr_Ziel);
                reqFTP.Method = WebRequestMethods.Ftp.UploadFile;
                reqFTP.Credentials = new NetworkCredential(LStr_Benutzer, LStr_Kennwort);
                reqFTP.EnableSsl = false;
                using (FileStream lStreamReader = File.OpenRead(LStr_Quelle))
                {
                    // The file's bytes are sent unchanged, so binary files arrive as they are.
                    Byte[] notifyBytes = new BinaryReader(lStreamReader).ReadBytes((int)lStreamReader.Length);
                    reqFTP.ContentLength = notifyBytes.Length;
                    using (Stream lStream = reqFTP.GetRequestStream())
                    {
                        lStream.Write(notifyBytes, 0, notifyBytes.Length);
                    }
                    using (FtpWebResponse lResponse = (FtpWebResponse)reqFTP.GetResponse())
                    {
                        LStr_Ergebnis = String.Format("Übertragungs-Status: {0}", lResponse.StatusDescription);
                        // Success is judged only by the first 21 characters of the server's status
                        // text. Any other reply, even one reporting success, is logged as a failed
                        // upload but does not throw.
                        if (Helper.LeftS(lResponse.StatusDescription, 21) == "226 Transfer complete")
                        {
                            FIMANLogging.WriteInfoZeile_FTP(Konstanten.ProgrammnameFTP(), Konstanten.INFO, "FIMANFtpServer_FTPUpload",
                                "Datei:" + LStr_Verzeichnis + LStr_Dateiname + ":" + LStr_Ergebnis);
                        }
                        else
                        {
                            FIMANLogging.WriteFehlerLog(Konstanten.ProgrammnameFTP(), Konstanten.ERROR, "FIMANFtpServer_FTPUpload",
                                "folgende Datei konnte nicht hochgeladen werden:" + LStr_Verzeichnis + " " + LStr_Dateiname);
                            FIMANLogging.WriteFehlerLog(Konstanten.ProgrammnameFTP(), Konstanten.ERROR, "FIMANFtpServer_FTPUpload",
                                LStr_Ergebnis);
                        }
                        lResponse.Close();
                        lStreamReader.Close();
                    }
                }
            }
            catch (System.Exception e)
            {
                FIMANLogging.WriteErrorLog(Konstanten.ERROR, "FIMANFtpServer_FTPUpload", "Folgendender Pfad wurde versucht hochzuladen (Quelle):" + LStr_Quelle);
                FIMANLogging.WriteErrorLog(Konstanten.ERROR, "FIMANFtpServer_FTPUpload", "Folgendender WebPfad wurde versucht hochzuladen (Ziel):" + LStr_Ziel);
                FIMANLogging.WriteErrorLog(Konstanten.ERROR, "FIMANFtpServer_FTPUpload", e);
                throw;
            }
            return (LStr_Ergebnis);
        }

        public void UploadFile(string sourceFile, string destinationFolder)
        {
            UploadFile(sourceFile, destinationFolder, null, string.Empty);
        }

        public void UploadFile(string sourceFile, string destinationFolder, string newFileName)
        {
            UploadFile(sourceFile, destinationFolder, null, newFileName);
        }

        public void UploadFile(string sourceFile, string destinationFolder, System.Threading.CancellationTokenSource token)
        {
            UploadFile(sourceFile, destinationFolder, token, string.Empty);
        }

        public void UploadFile(string sourceFile, string destinationFolder, System.Threading.CancellationTokenSource token, string newFileName)
        {
            FileInfo uploadFile = new FileInfo(sourceFile);
            string fileName = string.IsNullOrEmpty(newFileName) ? uploadFile.Name : newFileName;
            Stream requestStream = GetFtpRequest(destinationFolder + "/" + fileName, WebRequestMethods.Ftp.UploadFile).GetRequestStream();
            FileStream sourceStream = new FileStream(sourceFile, FileMode.Open, FileAccess.Read);
            // Chunk size is 24 KB (24576 bytes). A smaller file gets a buffer of exactly its own
            // length, so a single read covers it. A zero-length file gets a zero-length buffer,
            // the first Read returns 0, and nothing is written or reported.
            int bufferSize = 24 * 1024;
            if (uploadFile.Length < bufferSize) { bufferSize = Convert.ToInt32(uploadFile.Length); }
            byte[] buffer = new byte[bufferSize];
            int readBytes = 0;
            int count = buffer.Length;
            long totalBytes = uploadFile.Length;
            long sumReadBytes = 0;
            double statSpeed = 0;
            DateTime startTime = DateTime.Now;
            try
            {
                // The loop writes "count" bytes rather than the number Read returned. It stays
                // exact only because the buffer is resized to the remaining byte count before the
                // last chunk.
                while (sourceStream.Read(buffer, 0, count) > 0)
                {

                    // Cancellation is checked after a read and before its write, so the chunk just
                    // read is never sent. The partial remote file is removed after the streams are
                    // closed.
                    if (token != null && token.IsCancellationRequested) { break; }

                    requestStream.Write(buffer, 0, count);

                    // Progress is taken before sumReadBytes grows, so each event reports the share
                    // sent before this chunk. With 98304 bytes in 24576-byte chunks, the events
                    // show 0, 25, 50 and 75 percent, never 100.
                    var progress = (1.0 * (sumReadBytes * 100) / totalBytes); // in percent
                    sumReadBytes += buffer.Length; // in bytes

                    // Elapsed time is in milliseconds, so statSpeed is bytes per millisecond. It
                    // stays at its previous value (0 at first) while less than a millisecond has
                    // passed.
                    int timeSpendTicks = (int)Math.Round(DateTime.Now.Subtract(startTime).TotalMilliseconds, MidpointRounding.AwayFromZero);
                    if (timeSpendTicks > 0)
                        statSpeed = 1.0 * sumReadBytes / timeSpendTicks;

                    if (statSpeed > 0)
                        readBytes = (int)Math.Round((totalBytes - sumReadBytes) / statSpeed/1000, MidpointRounding.AwayFromZero);

                    var ts = new TimeSpan(0, 0, readBytes);

                    OnFtpProgressChanged(new FIMANFtpProgressEventArgs(sumReadBytes, progress, statSpeed, ts, TransferPackage));

                    // Once fewer than a full chunk remains, the buffer shrinks to exactly the
                    // rest. Then count matches the bytes still to send. After the last chunk the
                    // remainder is 0 and the next Read returns 0, which ends the loop.
                    if (totalBytes - sumReadBytes < bufferSize)
                    {
                        buffer = new byte[totalBytes - sumReadBytes];
                        count = buffer.Length;
                    }
                }
            }
            finally
            {
                // Both streams are closed in finally so the file handle and FTP data channel are
                // released even when a write throws.
                requestStream.Close();
                sourceStream.Close();
            }

            // This runs only after the request stream is closed, so the delete is sent as a
            // separate FTP command on its own request.
            if (token != null && token.IsCancellationRequested)
            {
                DeleteFile(destinationFolder + "/" + fileName);
            }
        }

        /// <summary>
        /// A failing delete throws WebException from GetResponse.
        /// </summary>
        public void DeleteFile(string file)
        {
            var request = GetFtpRequest(file, WebRequestMethods.Ftp.DeleteFile);
            FtpWebResponse response = (FtpWebResponse)request.GetResponse();
            response.Close();
        }

        public static bool FTPUploadDirectory(string LStr_Server, string LStr_Benutzer, string LStr_Kennwort, string LStr_Verzeichnis, 
                string LStr_VerzeichnisFTP)
        {
            bool bErg = false;

            try
            {
                // Each file is sent with its bytes unchanged, through its own request to the FTP
                // folder plus the file's name.
                foreach (var item in Directory.GetFiles(LStr_Verzeichnis, "*.*"))
                {
                    FtpWebRequest request = (FtpWebRequest)WebRequest.Create(LStr_Server + LStr_VerzeichnisFTP + "/" + Path.GetFileName(item));
                    request.Method = WebRequestMethods.Ftp.UploadFile;
                    request.Credentials = new NetworkCredential(LStr_Benutzer, LStr_Kennwort);
                    request.AuthenticationLevel = System.Net.Security.AuthenticationLevel.MutualAuthRequested;
                    request.EnableSsl = true;

                    Byte[] notifyBytes;
                    using (FileStream lStreamReader = File.OpenRead(item))
                    {
                        notifyBytes = new BinaryReader(lStreamReader).ReadBytes((int)lStreamReader.Length);
                    }

                    
                    request.ContentLength = notifyBytes.Length;

                    using (Stream lStream = request.GetRequestStream())
                    {
                        lStream.Write(notifyBytes, 0, notifyBytes.Length);
                    }

                    using (FtpWebResponse uploadResponse = (FtpWebResponse)request.GetResponse())
                    {
                        Console.WriteLine("Upload File Complete, status " + uploadResponse.StatusDescription);
                    }
                }
                bErg = true;
            }
            catch (System.Exception e)
            {
                FIMANLogging.WriteErrorLog(Konstanten.ERROR, "FIMANFtpServer_FTPUpload", e);
                throw;
            }
            return bErg;
        }


        public static List<string> FTPReadDirectoriesX(string LStr_Server, string LStr_Benutzer, string LStr_Kennwort)
        {
            List<string> result = new List<string>();
            try
            {
                FtpWebRequest request = (FtpWebRequest)WebRequest.Create(LStr_Server);
                request.Method = WebRequestMethods.Ftp.ListDirectory; // "NLST";
                // NLST returns bare names. Empty lines are dropped, and the result is sorted with
                // the default string comparer.
                request.AuthenticationLevel = System.Net.Security.AuthenticationLevel.MutualAuthRequired;
                request.EnableSsl = false;
                request.UsePassive = false;
                request.UseBinary = true;
                request.Proxy = null;
                request.KeepAlive = true;
                request.ConnectionGroupName = "MyFtpGroup";
                request.Credentials = new NetworkCredential(LStr_Benutzer, LStr_Kennwort);

                FtpWebResponse response = (FtpWebResponse)request.GetResponse();
                using (StreamReader reader = new StreamReader(response.GetResponseStream()))
                {
                    string line = "";
                    while ((line = reader.ReadLine()) != null)
                    {
                        if (line.Trim() != "")
                        {
                            result.Add(line);
                        }
                    }
                }
                response.Close();

                result = result.OrderBy(x => x).ToList();
            }
            catch (System.Exception e)
            {
                FIMANLogging.WriteErrorLog(Konstanten.ERROR, "FIMANFtpServer_FTPReadDirectories", e);
                throw;
            }


            return result;
        }




        public List<FIMANFtpContent> FTPReadDirectories2(string LStr_Verzeichnis, string LStr_Benutzer, string LStr_Kennwort)
        {
            List<FIMANFtpContent> result = new List<FIMANFtpContent>();

            try
            {
                List<string> Verzeichnis = GetDirectoryList(LStr_Verzeichnis);

                WebResponse response = GetFtpRequest(LStr_Verzeichnis, "LIST").GetResponse();

                StreamReader streamReader = new StreamReader(response.GetResponseStream());

                while (!streamReader.EndOfStream)
                {
                    string line = streamReader.ReadLine();

                    // A detail line starting with "d" is taken as a directory, as in Unix-style
                    // LIST output. The name is recovered by matching the line's end against the
                    // plain NLST names. The first name that matches as a suffix wins, so a name
                    // that ends another name can claim that line.
                    if (line.StartsWith("d")) // Directory
                    {
                        foreach (string item in Verzeichnis)
                        {
                            if (line.EndsWith(item))
                            {
                                FIMANFtpContent content = new FIMANFtpContent(item, LStr_Verzeichnis, true);
                                result.Add(content);
                                break;
                            }
                        }
                    }
                    else if (!line.EndsWith(".")) // File
                    {
                        foreach (string item in Verzeichnis)
                        {
                            if (line.EndsWith(item))
                            {
                                FIMANFtpContent content = new FIMANFtpContent(item, LStr_Verzeichnis, false);
                                result.Add(content);
                                break;
                            }
                        }
                    }
                }

                // ".." is always added when the server did not list it, so the caller can move up
                // a level even from a folder whose listing omits it.
                if (!Verzeichnis.Contains(".."))
                {
                    result.Add(new FIMANFtpContent("..", LStr_Verzeichnis, true));
                }
                streamReader.Close();
                response.Close();
            }
            catch (System.Exception e)
            {
                FIMANLogging.WriteErrorLog(Konstanten.ERROR, "FIMANFtpServer_FTPReadDirectories2", e);
                throw;
            }
            return result;
        }

        public List<string> GetDirectoryList(string folder)
        {
            List<string> list = new List<string>();

            try
            {
                WebResponse response = GetFtpRequest(folder, WebRequestMethods.Ftp.ListDirectory).GetResponse();
                StreamReader streamReader = new StreamReader(response.GetResponseStream());

                while (!streamReader.EndOfStream)
                {
                    string path = streamReader.ReadLine();
                    // Path.GetFileName strips any folder prefix some servers put in NLST output,
                    // so the names can be compared with the ends of the detail lines.
                    string fileName = Path.GetFileName(path);
                    list.Add(fileName);
                }

                streamReader.Close();
                response.Close();
            }
            catch (System.Exception e)
            {
                FIMANLogging.WriteErrorLog(Konstanten.ERROR, "FIMANFtpServer_GetDirectoryList", e);
                throw;
            }
            return list;
        }

        public void ChangeDirectory(string folder)
        {
            List<FIMANFtpContent> list = GetDirectoryDetailList(folder).OrderByDescending(p => p.IsDirectory).ThenBy(p
                => p.Name).ToList();
        }
 


        public List<FIMANFtpContent> GetDirectoryDetailList(string folder)
        {
            List<string> directories = GetDirectoryList(folder);
            
            WebResponse response = GetFtpRequest(folder, WebRequestMethods.Ftp.ListDirectoryDetails).GetResponse();
           
            List<FIMANFtpContent> contentList = new List<FIMANFtpContent>();
            StreamReader streamReader = new StreamReader(response.GetResponseStream());

            while (!streamReader.EndOfStream)
            {
                string line = streamReader.ReadLine();

                // The same rules apply here as in FTPReadDirectories2. Directories are recognised
                // by a leading "d", and names are matched by suffix against the NLST list, first
                // match wins.
                if (line.StartsWith("d")) // Directory
                {
                    foreach (string item in directories)
                    {
                        if (line.EndsWith(item))
                        {
                            FIMANFtpContent content = new FIMANFtpContent(item, folder, true);
                            contentList.Add(content);
                            break;
                        }
                    }
                }
                else if (!line.EndsWith(".")) // File
                {
                    foreach (string item in directories)
                    {
                        if (line.EndsWith(item))
                        {
                            FIMANFtpContent content = new FIMANFtpContent(item, folder, false);
                            contentList.Add(content);
                            break;
                        }
                    }
                }
            }

            // If never return to previous folder, just add
            if (!directories.Contains(".."))
            {
                contentList.Add(new FIMANFtpContent("..", folder, true));
            }

            streamReader.Close();
            response.Close();

            return contentList;
        }

        private FtpWebRequest GetFtpRequest(string path, string method)
        {
            FtpWebRequest result = (FtpWebRequest)WebRequest.Create(new Uri("ftp://" + Server + "/" + path));

            try
            {
                result.Method = method;
                result.UseBinary = UseBinary;
                result.Credentials = new NetworkCredential(Benutzer, Kennwort);
                result.Proxy = Proxy;
                result.KeepAlive = KeepAlive;
                result.UsePassive = PassiveMode;
                result.ConnectionGroupName = ConnectionGroupName;
                // ConnectionLimit is set on the ServicePoint shared by all requests to this host,
                // not only on this request. Together with ConnectionGroupName it governs how many
                // of this instance's requests share connections.
                result.ServicePoint.ConnectionLimit = ConnectionLimit;
            }
            catch (System.Exception e)
            {
                FIMANLogging.WriteErrorLog(Konstanten.ERROR, "FIMANFtpServer_GetFtpRequest", e);
                throw;
            }
            return result;
        }


        public static List<string> GetFilesToUpload(string LStr_Verzeichnis, string LStr_Endung)
        {
            List<string> result = new List<string>();

            try
            {
                FIMANMandant LProfile = FIMANMandant.GMandant;
                // The age limit in days comes from the client's "FTP" INI section, key max_Tage,
                // and defaults to 8. A file qualifies when its last write time is no older than
                // now minus that many days. Only file names are returned, not full paths.
                int LIntDays = INI.Read(INI.INI_Mandanten_Namen() + "FTP", "max_Tage", 8,
                        INI.INIPROFIL.SERVER_MANDANT_1, LProfile);

                // LStr_Endung is used as a Directory.GetFiles search pattern, for example "*.xml".
                foreach (var item in Directory.GetFiles(LStr_Verzeichnis, LStr_Endung))
                {
                    DateTime fileDate = System.IO.File.GetLastWriteTime(item);
                    DateTime dInterval = DateTime.Now.AddDays(-LIntDays);

                    if (fileDate >= dInterval)
                    {
                        string LStr_Name = System.IO.Path.GetFileName(item);
                        result.Add(LStr_Name);
                    }
                }
            }
            catch (System.Exception e)
            {
                FIMANLogging.WriteErrorLog(Konstanten.ERROR, "FIMANFtpServer_GetFilesToUpload", e);
                throw;
            }

            return result;
        }


   
        public static List<string> GetFilesToUploadAll(string LStr_Verzeichnis)
        {
            List<string> result = new List<string>();

            try
            {
                // Every file in the folder is returned, with no age filter. Subfolders are not
                // searched.
                foreach (var item in Directory.GetFiles(LStr_Verzeichnis, "*.*"))
                {
                    string LStr_Name = System.IO.Path.GetFileName(item);
                    result.Add(LStr_Name);
                }
            }
            catch (System.Exception e)
            {
                FIMANLogging.WriteErrorLog(Konstanten.ERROR, "FIMANFtpServer_GetFilesToUpload", e);
                throw;
            }

            return result;
        }

        #endregion


        /// <summary>
        /// Raises an FtpProgressChanged event.
        /// </summary>
        /// <param name="e">Contains the event data.</param>
        protected virtual void OnFtpProgressChanged(FIMANFtpProgressEventArgs e)
        {
            // Make sure someone is listening to event
            FtpProgressEventHandler ftpProgressChanged = FtpProgressChanged;
            if (ftpProgressChanged == null) return;
            ftpProgressChanged(this, e);
        }

        public event FtpProgressEventHandler FtpProgressChanged;

        public  static void FIMANFtp_starten(string LStr_Pfad, string LStr_Mandant, string LStr_Jahr)
        { 
            try
            {
                Process pFIMANFtpAdmin = new Process();
                // The executable is started by bare file name, so it is resolved from the working
                // directory or PATH.
                pFIMANFtpAdmin.StartInfo.FileName = "FIMANFtp.exe";

                // The tool receives path, client and year joined by commas as one argument, then "
                // sync" as a separate second argument. A space in the path would split the first
                // argument.
                string LStr_Args = LStr_Pfad;
                LStr_Args += "," + LStr_Mandant;
                LStr_Args += "," + LStr_Jahr;
                LStr_Args += " sync";
                pFIMANFtpAdmin.StartInfo.Arguments = LStr_Args; // Profil bestimmt die Bindung auf den Mandanten

                pFIMANFtpAdmin.Start();
            }
            catch (Exception e)
            {
                FIMANLogging.WriteErrorLog(Konstanten.ERROR, "FIMANFtpServer_FIMANFtp_starten", e);
                throw;
            }
        }
    }
}
