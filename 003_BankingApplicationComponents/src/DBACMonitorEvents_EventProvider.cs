namespace BankingApplicationComponents
{
    /// <summary>
    /// Provides lifetime management capabilities to the DBACMonitorEvents_Event interface.
    /// </summary>
    sealed partial class DBACMonitorEvents_EventProvider : DBACMonitorEvents_Event, global::System.IDisposable
    {
        #region Instance Variables
        /// <summary>
        /// Kept for the provider's whole life. Only Init reads it, so subscribing again after every
        /// handler was removed looks the connection point up anew.
        /// </summary>
        private global::System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;

        /// <summary>
        /// Holds one sink helper per subscribed handler across all seven monitor events. It is
        /// non-null whenever m_ConnectionPoint is, and the two are cleared together.
        /// </summary>
        global::System.Collections.ArrayList m_aEventSinkHelpers;

        private global::System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;
        #endregion

        /// <summary>
        /// Callback into the wrapper class to initialize the connection point and event sink helper collection.
        /// </summary>
        void Init()
        {
            global::System.Runtime.InteropServices.ComTypes.IConnectionPoint connectionPoint = null;
            // The Guid(byte[]) constructor requires exactly 16 bytes. This ID differs from the
            // dialog provider's, so each provider advises on its own connection point of the same
            // container.
            global::System.Guid eventsGuid = new global::System.Guid(
                new byte[] { 10, 1, 0, 221, 51, 62, 209, 17, 160, 6, 0, 96, 8, 143, 246, 184 });
            // An unknown interface ID makes this throw. m_ConnectionPoint then stays null, so a
            // later add retries the lookup.
            m_ConnectionPointContainer.FindConnectionPoint(
                ref eventsGuid, 
                out connectionPoint);
            m_ConnectionPoint = connectionPoint;

            // The list is created only after a successful lookup. A fresh list here never drops
            // helpers, because Init runs only after both fields were cleared.
            m_aEventSinkHelpers = new global::System.Collections.ArrayList();
        }

        #region Lifetime Management
        /// <summary>
        /// Advises the connection point container that we want to sink events and
        /// adds the newly created event sink helper object to a list to manage.
        /// </summary>
        public void add_OnTrace(DBACMonitorEvents_OnTraceEventHandler value)
        {
            // Entered before the try so the finally never exits a lock that was not taken. All add
            // and remove calls on this provider share this lock.
            global::System.Threading.Monitor.Enter(this);
            try
            {
                // Runs on the first subscription and on the first one after the list was emptied.
                if (m_ConnectionPoint == null)
                    Init();
                // Each handler gets a separate helper and a separate Advise. Adding the same
                // delegate twice yields two connections and needs two removes.
                DBACMonitorEvents_SinkHelper eventSinkHelper = new DBACMonitorEvents_SinkHelper();

                int cookie = 0;
                // On failure the exception propagates, the helper is not stored, and the finally
                // still releases the lock.
                m_ConnectionPoint.Advise(eventSinkHelper, out cookie);
                // Stored on the helper because Unadvise needs the exact cookie this Advise
                // returned.
                eventSinkHelper.m_dwCookie = cookie;
                eventSinkHelper.m_OnTraceDelegate = value;
                m_aEventSinkHelpers.Add(eventSinkHelper);
            }
            finally
            {
                global::System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Iterates through the list of event sink helper objects and unadvises each one on the
        /// connection point.  Remove the helper from the list and if the list is empty then the
        /// connection point container can be released as we are no longer handling events.
        /// </summary>
        public void remove_OnTrace(DBACMonitorEvents_OnTraceEventHandler value)
        {
            global::System.Threading.Monitor.Enter(this);
            try
            {
                // Null means no handler is subscribed, so the call returns quietly. An unknown
                // delegate also returns without change.
                if (m_aEventSinkHelpers == null)
                    return;
                // Taken before any removal. The loop stops with break right after RemoveAt, so the
                // stale bound is never used to index the shortened list.
                int count = m_aEventSinkHelpers.Count;
                for (int index = 0; index < count; index ++)
                {
                    DBACMonitorEvents_SinkHelper eventSinkHelper = (DBACMonitorEvents_SinkHelper)m_aEventSinkHelpers[index];
                    // Helpers for other monitor events have this field null and are skipped.
                    // Delegates compare equal when target and method match, and only the first
                    // match is removed.
                    if ((eventSinkHelper.m_OnTraceDelegate != null) && (eventSinkHelper.m_OnTraceDelegate.Equals(value)))
                    {
                        m_aEventSinkHelpers.RemoveAt(index);
                        m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);

                        // count holds the size before RemoveAt, so 1 means the list is now empty
                        // for every event. With 3 helpers, removing one leaves 2 and the
                        // connection point stays.
                        if (count <= 1)
                        {
                            // Both fields are cleared right after release, so nothing reaches the
                            // released wrapper and the next add calls Init.
                            global::System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
            finally
            {
                global::System.Threading.Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Advises the connection point container that we want to sink events and
        /// adds the newly created event sink helper object to a list to manage.
        /// </summary>
        public void add_OnTracePerformance(DBACMonitorEvents_OnTracePerformanceEventHandler value)
        {
            global::System.Threading.Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                    Init();
                DBACMonitorEvents_SinkHelper eventSinkHelper = new DBACMonitorEvents_SinkHelper();

                int cookie = 0;
                m_ConnectionPoint.Advise(eventSinkHelper, out cookie);
                eventSinkHelper.m_dwCookie = cookie;
                eventSinkHelper.m_OnTracePerformanceDelegate = value;
                // The helper stays listed, and advised, until a remove with an equal delegate
                // finds it.
                m_aEventSinkHelpers.Add(eventSinkHelper);
            }
            finally
            {
                global::System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Iterates through the list of event sink helper objects and unadvises each one on the
        /// connection point.  Remove the helper from the list and if the list is empty then the
        /// connection point container can be released as we are no longer handling events.
        /// </summary>
        public void remove_OnTracePerformance(DBACMonitorEvents_OnTracePerformanceEventHandler value)
        {
            global::System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers == null)
                    return;
                int count = m_aEventSinkHelpers.Count;
                for (int index = 0; index < count; index ++)
                {
                    DBACMonitorEvents_SinkHelper eventSinkHelper = (DBACMonitorEvents_SinkHelper)m_aEventSinkHelpers[index];
                    // Only the trace-performance field is compared. One call removes one
                    // subscription.
                    if ((eventSinkHelper.m_OnTracePerformanceDelegate != null) && (eventSinkHelper.m_OnTracePerformanceDelegate.Equals(value)))
                    {
                        m_aEventSinkHelpers.RemoveAt(index);
                        m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);

                        // Release depends on the whole shared list being emptied, not on this
                        // event alone.
                        if (count <= 1)
                        {
                            global::System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
            finally
            {
                global::System.Threading.Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Advises the connection point container that we want to sink events and
        /// adds the newly created event sink helper object to a list to manage.
        /// </summary>
        public void add_BeforeSignMessageBuffer(DBACMonitorEvents_BeforeSignMessageBufferEventHandler value)
        {
            global::System.Threading.Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                    Init();
                DBACMonitorEvents_SinkHelper eventSinkHelper = new DBACMonitorEvents_SinkHelper();

                int cookie = 0;
                m_ConnectionPoint.Advise(eventSinkHelper, out cookie);
                eventSinkHelper.m_dwCookie = cookie;
                // The delegate is set on the helper after Advise has returned.
                eventSinkHelper.m_BeforeSignMessageBufferDelegate = value;
                m_aEventSinkHelpers.Add(eventSinkHelper);
            }
            finally
            {
                global::System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Iterates through the list of event sink helper objects and unadvises each one on the
        /// connection point.  Remove the helper from the list and if the list is empty then the
        /// connection point container can be released as we are no longer handling events.
        /// </summary>
        public void remove_BeforeSignMessageBuffer(DBACMonitorEvents_BeforeSignMessageBufferEventHandler value)
        {
            global::System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers == null)
                    return;
                int count = m_aEventSinkHelpers.Count;
                for (int index = 0; index < count; index ++)
                {
                    DBACMonitorEvents_SinkHelper eventSinkHelper = (DBACMonitorEvents_SinkHelper)m_aEventSinkHelpers[index];
                    // Only the before-sign field is compared. Helpers for other events are left in
                    // place.
                    if ((eventSinkHelper.m_BeforeSignMessageBufferDelegate != null) && (eventSinkHelper.m_BeforeSignMessageBufferDelegate.Equals(value)))
                    {
                        m_aEventSinkHelpers.RemoveAt(index);
                        m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);

                        // Uses the size before removal, so 1 means this was the last helper of any
                        // kind.
                        if (count <= 1)
                        {
                            global::System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
            finally
            {
                global::System.Threading.Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Advises the connection point container that we want to sink events and
        /// adds the newly created event sink helper object to a list to manage.
        /// </summary>
        public void add_AfterSignMessageBuffer(DBACMonitorEvents_AfterSignMessageBufferEventHandler value)
        {
            global::System.Threading.Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                    Init();
                DBACMonitorEvents_SinkHelper eventSinkHelper = new DBACMonitorEvents_SinkHelper();

                int cookie = 0;
                m_ConnectionPoint.Advise(eventSinkHelper, out cookie);
                eventSinkHelper.m_dwCookie = cookie;
                eventSinkHelper.m_AfterSignMessageBufferDelegate = value;
                m_aEventSinkHelpers.Add(eventSinkHelper);
            }
            finally
            {
                global::System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Iterates through the list of event sink helper objects and unadvises each one on the
        /// connection point.  Remove the helper from the list and if the list is empty then the
        /// connection point container can be released as we are no longer handling events.
        /// </summary>
        public void remove_AfterSignMessageBuffer(DBACMonitorEvents_AfterSignMessageBufferEventHandler value)
        {
            global::System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers == null)
                    return;
                int count = m_aEventSinkHelpers.Count;
                for (int index = 0; index < count; index ++)
                {
                    DBACMonitorEvents_SinkHelper eventSinkHelper = (DBACMonitorEvents_SinkHelper)m_aEventSinkHelpers[index];
                    // Only the after-sign field is compared. A second equal subscription needs a
                    // second remove.
                    if ((eventSinkHelper.m_AfterSignMessageBufferDelegate != null) && (eventSinkHelper.m_AfterSignMessageBufferDelegate.Equals(value)))
                    {
                        m_aEventSinkHelpers.RemoveAt(index);
                        m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);

                        // The connection point survives while any monitor event still has a
                        // handler.
                        if (count <= 1)
                        {
                            global::System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
            finally
            {
                global::System.Threading.Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Advises the connection point container that we want to sink events and
        /// adds the newly created event sink helper object to a list to manage.
        /// </summary>
        public void add_BeforeEncryptMessageBuffer(DBACMonitorEvents_BeforeEncryptMessageBufferEventHandler value)
        {
            global::System.Threading.Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                    Init();
                DBACMonitorEvents_SinkHelper eventSinkHelper = new DBACMonitorEvents_SinkHelper();

                int cookie = 0;
                m_ConnectionPoint.Advise(eventSinkHelper, out cookie);
                eventSinkHelper.m_dwCookie = cookie;
                eventSinkHelper.m_BeforeEncryptMessageBufferDelegate = value;
                m_aEventSinkHelpers.Add(eventSinkHelper);
            }
            finally
            {
                global::System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Iterates through the list of event sink helper objects and unadvises each one on the
        /// connection point.  Remove the helper from the list and if the list is empty then the
        /// connection point container can be released as we are no longer handling events.
        /// </summary>
        public void remove_BeforeEncryptMessageBuffer(DBACMonitorEvents_BeforeEncryptMessageBufferEventHandler value)
        {
            global::System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers == null)
                    return;
                int count = m_aEventSinkHelpers.Count;
                for (int index = 0; index < count; index ++)
                {
                    DBACMonitorEvents_SinkHelper eventSinkHelper = (DBACMonitorEvents_SinkHelper)m_aEventSinkHelpers[index];
                    // Only the before-encrypt field is compared. Removing an unknown handler
                    // changes nothing.
                    if ((eventSinkHelper.m_BeforeEncryptMessageBufferDelegate != null) && (eventSinkHelper.m_BeforeEncryptMessageBufferDelegate.Equals(value)))
                    {
                        m_aEventSinkHelpers.RemoveAt(index);
                        m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);

                        if (count <= 1)
                        {
                            global::System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
            finally
            {
                global::System.Threading.Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Advises the connection point container that we want to sink events and
        /// adds the newly created event sink helper object to a list to manage.
        /// </summary>
        public void add_AfterEncryptMessageBuffer(DBACMonitorEvents_AfterEncryptMessageBufferEventHandler value)
        {
            global::System.Threading.Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                    Init();
                DBACMonitorEvents_SinkHelper eventSinkHelper = new DBACMonitorEvents_SinkHelper();

                int cookie = 0;
                m_ConnectionPoint.Advise(eventSinkHelper, out cookie);
                eventSinkHelper.m_dwCookie = cookie;
                eventSinkHelper.m_AfterEncryptMessageBufferDelegate = value;
                m_aEventSinkHelpers.Add(eventSinkHelper);
            }
            finally
            {
                global::System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Iterates through the list of event sink helper objects and unadvises each one on the
        /// connection point.  Remove the helper from the list and if the list is empty then the
        /// connection point container can be released as we are no longer handling events.
        /// </summary>
        public void remove_AfterEncryptMessageBuffer(DBACMonitorEvents_AfterEncryptMessageBufferEventHandler value)
        {
            global::System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers == null)
                    return;
                int count = m_aEventSinkHelpers.Count;
                for (int index = 0; index < count; index ++)
                {
                    DBACMonitorEvents_SinkHelper eventSinkHelper = (DBACMonitorEvents_SinkHelper)m_aEventSinkHelpers[index];
                    // Only the after-encrypt field is compared. The first equal helper found is
                    // the one removed.
                    if ((eventSinkHelper.m_AfterEncryptMessageBufferDelegate != null) && (eventSinkHelper.m_AfterEncryptMessageBufferDelegate.Equals(value)))
                    {
                        m_aEventSinkHelpers.RemoveAt(index);
                        m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);

                        if (count <= 1)
                        {
                            global::System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
            finally
            {
                global::System.Threading.Monitor.Exit(this);
            }
        }
        /// <summary>
        /// Advises the connection point container that we want to sink events and
        /// adds the newly created event sink helper object to a list to manage.
        /// </summary>
        public void add_BeforeTransmitMessageBuffer(DBACMonitorEvents_BeforeTransmitMessageBufferEventHandler value)
        {
            global::System.Threading.Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                    Init();
                DBACMonitorEvents_SinkHelper eventSinkHelper = new DBACMonitorEvents_SinkHelper();

                int cookie = 0;
                m_ConnectionPoint.Advise(eventSinkHelper, out cookie);
                eventSinkHelper.m_dwCookie = cookie;
                eventSinkHelper.m_BeforeTransmitMessageBufferDelegate = value;
                m_aEventSinkHelpers.Add(eventSinkHelper);
            }
            finally
            {
                global::System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Iterates through the list of event sink helper objects and unadvises each one on the
        /// connection point.  Remove the helper from the list and if the list is empty then the
        /// connection point container can be released as we are no longer handling events.
        /// </summary>
        public void remove_BeforeTransmitMessageBuffer(DBACMonitorEvents_BeforeTransmitMessageBufferEventHandler value)
        {
            global::System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers == null)
                    return;
                int count = m_aEventSinkHelpers.Count;
                for (int index = 0; index < count; index ++)
                {
                    DBACMonitorEvents_SinkHelper eventSinkHelper = (DBACMonitorEvents_SinkHelper)m_aEventSinkHelpers[index];
                    // Only the before-transmit field is compared. Each remove undoes exactly one
                    // add.
                    if ((eventSinkHelper.m_BeforeTransmitMessageBufferDelegate != null) && (eventSinkHelper.m_BeforeTransmitMessageBufferDelegate.Equals(value)))
                    {
                        m_aEventSinkHelpers.RemoveAt(index);
                        m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);

                        // Releases only when the shared list becomes empty, after which the next
                        // add looks the connection point up again.
                        if (count <= 1)
                        {
                            global::System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }
                        break;
                    }
                }
            }
            finally
            {
                global::System.Threading.Monitor.Exit(this);
            }
        }
        #endregion
        #region IDispose Implementation
        /// <summary>
        /// Construct the event provider wrapper class with the connection point container object.
        /// </summary>
        public DBACMonitorEvents_EventProvider(object connectionPointContainer)
        {
            // A cast failure surfaces here as InvalidCastException, when the provider is
            // constructed.
            m_ConnectionPointContainer = (global::System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)connectionPointContainer;
        }

        /// <summary>
        /// Release the connection point container.
        /// </summary>
        public void Dispose()
        {
            // Finalize runs directly first. SuppressFinalize afterwards stops the runtime from
            // calling the finalizer on this object later.
            typeof(object).GetMethod("Finalize", global::System.Reflection.BindingFlags.Instance | global::System.Reflection.BindingFlags.NonPublic).Invoke(this, null);
            global::System.GC.SuppressFinalize(this);
        }
        #endregion
    }
}
