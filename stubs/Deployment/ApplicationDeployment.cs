// Stand-in for System.Deployment.Application (ClickOnce deployment), which Mono does not have.
// Only the members the program calls. A program started here is never a ClickOnce deployment:
// IsNetworkDeployed is false, and CurrentDeployment throws as it does outside ClickOnce.
using System;

namespace System.Deployment.Application
{
    public class ApplicationDeployment
    {
        private ApplicationDeployment() { }

        public static bool IsNetworkDeployed => false;

        public static ApplicationDeployment CurrentDeployment =>
            throw new InvalidDeploymentException("Die Anwendung wurde nicht über ClickOnce bereitgestellt.");

        public bool IsFirstRun => false;
    }

    public class InvalidDeploymentException : SystemException
    {
        public InvalidDeploymentException(string message) : base(message) { }
    }

    public class DeploymentProgressChangedEventArgs : EventArgs
    {
        public int ProgressPercentage { get; set; }
        public long BytesCompleted { get; set; }
    }
}
