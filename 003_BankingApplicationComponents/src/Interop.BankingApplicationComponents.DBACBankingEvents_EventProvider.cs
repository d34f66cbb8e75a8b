/*
 * Bridges a COM connection point to .NET event subscription. The constructor keeps the given
 * object as a connection-point container, and the first added handler makes Init look up the
 * connection point and create the list of sink helpers. Each added handler gets its own sink
 * helper advised on that connection point, with the returned cookie stored so removal can unadvise
 * it. Removing the last helper releases the connection point and clears both fields, so a later
 * add starts over through Init. Add and remove both lock on the instance.
 */
namespace BankingApplicationComponents {
    using System;
    
    
    internal sealed partial class DBACBankingEvents_EventProvider : DBACBankingEvents_Event, System.IDisposable {
        
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
        
        private System.Collections.ArrayList m_aEventSinkHelpers;
        
        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;
        
        private void Init() {
            System.Runtime.InteropServices.ComTypes.IConnectionPoint pConnectionPoint = null;
            // The GUID is built from a fixed 16-byte table and names the event interface whose
            // connection point is requested from the container.
            System.Guid tmpGUID = new System.Guid(new byte[] {
                        57,
                        1,
                        0,
                        221,
                        51,
                        62,
                        209,
                        17,
                        160,
                        6,
                        0,
                        96,
                        8,
                        143,
                        246,
                        184});
              m_ConnectionPointContainer.FindConnectionPoint(ref tmpGUID, out pConnectionPoint);
            this.m_ConnectionPoint = ((System.Runtime.InteropServices.ComTypes.IConnectionPoint)(pConnectionPoint));
            this.m_aEventSinkHelpers = new System.Collections.ArrayList();
        }
        
        public void add_OnCallback(DBACBankingEvents_OnCallbackEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                // Every subscription, even a repeat of the same handler, gets its own helper and
                // its own cookie.
                DBACBankingEvents_SinkHelper helper = new DBACBankingEvents_SinkHelper();
                int tmpCookie = 0;
                // Advise hands back the cookie that Unadvise later needs to detach exactly this
                // helper.
                this.m_ConnectionPoint.Advise(helper, out tmpCookie);
                helper.m_dwCookie = tmpCookie;
                helper.m_OnCallbackDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        public void remove_OnCallback(DBACBankingEvents_OnCallbackEventHandler handler) {
            System.Threading.Monitor.Enter(this);
            try {
                // The list is null before the first add and after the last removal, so removing at
                // those times does nothing.
                if ((this.m_aEventSinkHelpers != null)) {
                    int count = this.m_aEventSinkHelpers.Count;
                    for (int i = 0; (i < count); i = (i + 1)) {
                        DBACBankingEvents_SinkHelper helper = ((DBACBankingEvents_SinkHelper)(this.m_aEventSinkHelpers[i]));
                        // Only the first helper whose delegate equals the handler is removed; any
                        // duplicate subscriptions stay advised.
                        if ((((helper.m_OnCallbackDelegate != null) 
                                    && helper.m_OnCallbackDelegate.Equals(handler)) 
                                    == true)) {
                            this.m_aEventSinkHelpers.RemoveAt(i);
                            this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                            // count was read before RemoveAt, so 1 means the list is now empty:
                            // one subscriber removed leaves zero, and the connection point is
                            // released.
                            if ((count == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            // Breaking right after RemoveAt keeps the loop from indexing the
                            // shortened list against the old count.
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        public DBACBankingEvents_EventProvider(object container) {
            // The cast throws InvalidCastException if container does not implement
            // IConnectionPointContainer; nothing else is set up until the first add.
            this.m_ConnectionPointContainer = ((System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)(container));
        }
        
        public void Dispose() {
            // Calls the Finalize method declared on object through reflection, then tells the
            // runtime not to finalize this instance.
            typeof(object).GetMethod("Finalize", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic).Invoke(this, null);
            System.GC.SuppressFinalize(this);
        }
    }
}
