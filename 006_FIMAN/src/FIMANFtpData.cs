using System;
using System.Collections.Generic;
using System.Linq;
using System.Net;
using System.IO;

namespace FIMAN
{
    /// <summary>
    /// 20.08.2019 Zur Auswahl mit Path
    /// </summary>
    public class FIMANFtpContent
        {
            /// <summary>
            /// Path is formed by appending "/" and the name, e.g. "/pub" and "a.txt" give
            /// "/pub/a.txt"; an empty path gives "/a.txt".
            /// </summary>
            public FIMANFtpContent(string name, string path, bool isDirectory)
            {
                this.Name = name;
                this.Path = path + "/" + name;
                this.IsDirectory = isDirectory;
            }

            public string Name { set; get; }
            public string Path { set; get; }
            public bool IsDirectory { set; get; }
    }




    /// <summary>
    /// 14.01.2021
    /// </summary>
    public class FIMANFtpData
        {
            public string RequestUriString;
            public string FileName;
            public DirectoryInfo Directory;
            public int DownloadAttemps;

            /// <summary>
            /// The attempt count starts at 0 for each new entry.
            /// </summary>
            public FIMANFtpData(string requestUriString, string fileName, DirectoryInfo directory)
            {
                this.RequestUriString = requestUriString;
                this.FileName = fileName;
                this.Directory = directory;
                this.DownloadAttemps = 0;
            }

            /// <summary>
            /// Return FtpDownloadData list to download, creating directory structure from remote to local if necessary at the same time
            /// </summary>
            /// <param name="requestUriString"></param>
            /// <param name="workingDirectory"></param>
            /// <param name="recursive"></param>
            /// <returns></returns>
            private List<FIMANFtpData> GetFilesAndDirectoriesToDownload(string requestUriString,
                                                                        DirectoryInfo workingDirectory, bool recursive)
            {
                var fileList = new List<FIMANFtpData>();
                var directoryList = new List<FIMANFtpData>();
                try
                {
                    var request = (FtpWebRequest)WebRequest.Create(requestUriString);
                    request.Proxy = new WebProxy();
                    request.Method = WebRequestMethods.Ftp.ListDirectoryDetails;

                    // KeepAlive off makes every listing use its own control connection, which
                    // matters because the recursion issues one request per directory.
                    request.KeepAlive = false;

                    using (var response = (FtpWebResponse)request.GetResponse())
                    using (var responseStream = response.GetResponseStream())
                    using (StreamReader reader = new StreamReader(responseStream))
                    {

                        while (!reader.EndOfStream)
                        {
                            var line = reader.ReadLine();

                            // Relies on the Unix-style listing where a leading "d" marks a
                            // directory; other listing formats are treated as files.
                            if (line.StartsWith("d")) //d is a "directory"
                            {
                                var directoryName = GetEntryName(line);

                                // Directory names containing separators or "."/".." are skipped,
                                // so local folders are only created one level below the working
                                // directory.
                                if (IsPlainEntryName(directoryName) && recursive)
                                {
                                    // Creates the local folder while the listing is still being
                                    // read, so the structure exists before any file in it is
                                    // downloaded.
                                    var subDirectory =
                                        Directory.CreateSubdirectory(workingDirectory.FullName + "\\" + directoryName);
                                    // A directory entry carries an empty FileName and only serves
                                    // to drive the recursion.
                                    directoryList.Add(new FIMANFtpData(requestUriString + "/" + directoryName, "", subDirectory));
                                }
                            }
                            else
                            {
                                var fileName = GetEntryName(line);
                                if (IsPlainEntryName(fileName))
                                {
                                    fileList.Add(new FIMANFtpData(requestUriString + "/" + fileName, fileName, workingDirectory));
                                }
                            }
                        }
                    }

                    // Subdirectories are listed after the parent's stream is closed, so only one
                    // FTP response is open at a time.
                    foreach (var dir in directoryList)
                    {
                        fileList.AddRange(GetFilesAndDirectoriesToDownload(dir.RequestUriString,
                                                                           dir.Directory, true));
                    }
                }
                catch (Exception ex)
                {
                    // Only the message is logged, then the exception is rethrown, so a failing
                    // subdirectory aborts the whole list.
                    FIMANLogging.WriteErrorLog("ERROR", "FIMANFtpData:GetFilesAndDirectoriesToDownload", ex.Message);
                    throw;
                }
                return fileList;
            }

            /// <summary>
            /// Parse directory structures on FTP (a bit sketchy)
            /// </summary>
            /// <param name="entry"></param>
            /// <returns></returns>
            private String GetEntryName(string entry)
            {
                // Takes the text after the last colon, i.e. after a time like "12:30", then
                // everything after the next space. A line without a colon takes the ninth
                // whitespace-separated field, or an empty name if there are fewer fields; a name
                // that itself contains a colon is cut short.
                if (entry.LastIndexOf(":") < 0)
                {
                    var parts = entry.Split((char[])null, 9, StringSplitOptions.RemoveEmptyEntries);
                    return parts.Length == 9 ? parts[8] : "";
                }
                var y = entry.Substring(entry.LastIndexOf(":"));
                return y.Substring(y.IndexOf(" ") + 1);
            }

            /// <summary>
            /// Entry name is a single path segment without separators or "." / ".."
            /// </summary>
            /// <param name="name"></param>
            /// <returns></returns>
            private static bool IsPlainEntryName(string name)
            {
                // Rejects empty names, "." and "..", and any character invalid in a Windows file
                // name, which includes path separators.
                return !String.IsNullOrEmpty(name)
                       && name != "."
                       && name != ".."
                       && name.IndexOfAny(Path.GetInvalidFileNameChars()) < 0;
            }
        }
}
