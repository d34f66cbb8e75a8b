/*
 * Holds one snapshot of transfer progress: bytes so far, percent, rate, remaining time and an
 * untyped package object.
 */
using System;

namespace FIMAN
{
    public class FIMANFtpProgressEventArgs
    {
        /// <summary>
        /// All values are fixed here; the private setters leave each instance read-only for
        /// handlers.
        /// </summary>
        public FIMANFtpProgressEventArgs(long bytesReceived, double percent, double kbPSec, TimeSpan remaning, object uploadingPackage)
        {
            this.BytesReceived = bytesReceived;
            this.Percent = percent;
            this.KbPSec = kbPSec;
            this.Remaning = remaning;
            this.UploadingPackage = uploadingPackage;
        }

        public double Percent { get; private set; }

        public double KbPSec { get; private set; }

        public TimeSpan Remaning { get; private set; }

        public long BytesReceived { get; private set; }

        public object UploadingPackage { get; private set; }

    }

}
