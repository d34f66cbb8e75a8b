namespace BankingApplicationComponents
{
    /// <summary>
    /// Provides lifetime management capabilities to the DBACDialogEvents_Event interface.
    /// </summary>
    sealed partial class DBACDialogEvents_EventProvider : DBACDialogEvents_Event, global::System.IDisposable
    {
        #region Instance Variables
        /// <summary>
        /// Kept for the provider's whole life. Only Init reads it, so a connection point can be
        /// looked up again after the last handler has been removed.
        /// </summary>
        private global::System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;

        /// <summary>
        /// Holds one sink helper per subscribed handler, shared by all four events. It is non-null
        /// whenever m_ConnectionPoint is, and both are reset to null together when the last helper
        /// is removed.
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
            // The Guid(byte[]) constructor needs exactly 16 bytes. The resulting interface ID
            // picks which connection point the container hands back.
            global::System.Guid eventsGuid = new global::System.Guid(
                new byte[] { 14, 1, 0, 221, 51, 62, 209, 17, 160, 6, 0, 96, 8, 143, 246, 184 });
            // This throws if the container has no matching connection point. m_ConnectionPoint
            // then stays null, and the next add calls Init again.
            m_ConnectionPointContainer.FindConnectionPoint(
                ref eventsGuid, 
                out connectionPoint);
            m_ConnectionPoint = connectionPoint;

            // Created only after the lookup succeeds, so the list never exists without a
            // connection point.
            m_aEventSinkHelpers = new global::System.Collections.ArrayList();
        }

        #region Lifetime Management
        /// <summary>
        /// Advises the connection point container that we want to sink events and
        /// adds the newly created event sink helper object to a list to manage.
        /// </summary>
        public void add_OnStateChange(DBACDialogEvents_OnStateChangeEventHandler value)
        {
            // Entered before the try so that Exit runs only when the lock is held. Every add and
            // remove on this provider locks the same instance, so subscription changes happen one
            // at a time.
            global::System.Threading.Monitor.Enter(this);
            try
            {
                // True on the first subscription, and again after the last handler has been
                // removed.
                if (m_ConnectionPoint == null)
                    Init();
                // Each handler gets its own helper and its own Advise. Subscribing the same
                // delegate twice therefore advises twice and needs two removes.
                DBACDialogEvents_SinkHelper eventSinkHelper = new DBACDialogEvents_SinkHelper();

                int cookie = 0;
                // If Advise throws, the helper is never stored, and the exception reaches the
                // caller after the lock is released.
                m_ConnectionPoint.Advise(eventSinkHelper, out cookie);
                // The cookie is kept so that remove can Unadvise exactly this connection.
                eventSinkHelper.m_dwCookie = cookie;
                eventSinkHelper.m_OnStateChangeDelegate = value;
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
        public void remove_OnStateChange(DBACDialogEvents_OnStateChangeEventHandler value)
        {
            global::System.Threading.Monitor.Enter(this);
            try
            {
                // Null means nothing is subscribed, so the call does nothing. Removing a handler
                // that was never added also does nothing.
                if (m_aEventSinkHelpers == null)
                    return;
                // The bound is read before removal. The break right after RemoveAt keeps index
                // from running past the shortened list.
                int count = m_aEventSinkHelpers.Count;
                for (int index = 0; index < count; index ++)
                {
                    DBACDialogEvents_SinkHelper eventSinkHelper = (DBACDialogEvents_SinkHelper)m_aEventSinkHelpers[index];
                    // Helpers for other events leave this field null and are skipped. Delegate
                    // equality compares target and method, so an equal delegate created separately
                    // also matches. Only the first match is removed.
                    if ((eventSinkHelper.m_OnStateChangeDelegate != null) && (eventSinkHelper.m_OnStateChangeDelegate.Equals(value)))
                    {
                        m_aEventSinkHelpers.RemoveAt(index);
                        m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);

                        // count was read before RemoveAt, so a value of 1 means the list is now
                        // empty for all events. The connection point is released only then, not
                        // when one event loses its last handler.
                        if (count <= 1)
                        {
                            // The fields are nulled right after this, so no later call reaches the
                            // released wrapper and the next add runs Init again.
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
        public void add_OnSendProgress(DBACDialogEvents_OnSendProgressEventHandler value)
        {
            global::System.Threading.Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                    Init();
                DBACDialogEvents_SinkHelper eventSinkHelper = new DBACDialogEvents_SinkHelper();

                int cookie = 0;
                m_ConnectionPoint.Advise(eventSinkHelper, out cookie);
                eventSinkHelper.m_dwCookie = cookie;
                eventSinkHelper.m_OnSendProgressDelegate = value;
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
        public void remove_OnSendProgress(DBACDialogEvents_OnSendProgressEventHandler value)
        {
            global::System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers == null)
                    return;
                int count = m_aEventSinkHelpers.Count;
                for (int index = 0; index < count; index ++)
                {
                    DBACDialogEvents_SinkHelper eventSinkHelper = (DBACDialogEvents_SinkHelper)m_aEventSinkHelpers[index];
                    // Same matching as for state changes. Only the send-progress field is
                    // compared, and one call removes one subscription.
                    if ((eventSinkHelper.m_OnSendProgressDelegate != null) && (eventSinkHelper.m_OnSendProgressDelegate.Equals(value)))
                    {
                        m_aEventSinkHelpers.RemoveAt(index);
                        m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);

                        // Checks the list size across all events, so other events' handlers keep
                        // the connection point alive.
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
        public void add_OnReceiveProgress(DBACDialogEvents_OnReceiveProgressEventHandler value)
        {
            global::System.Threading.Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                    Init();
                DBACDialogEvents_SinkHelper eventSinkHelper = new DBACDialogEvents_SinkHelper();

                int cookie = 0;
                m_ConnectionPoint.Advise(eventSinkHelper, out cookie);
                eventSinkHelper.m_dwCookie = cookie;
                eventSinkHelper.m_OnReceiveProgressDelegate = value;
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
        public void remove_OnReceiveProgress(DBACDialogEvents_OnReceiveProgressEventHandler value)
        {
            global::System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers == null)
                    return;
                int count = m_aEventSinkHelpers.Count;
                for (int index = 0; index < count; index ++)
                {
                    DBACDialogEvents_SinkHelper eventSinkHelper = (DBACDialogEvents_SinkHelper)m_aEventSinkHelpers[index];
                    // Only the receive-progress field is compared. Helpers for other events stay
                    // in the list untouched.
                    if ((eventSinkHelper.m_OnReceiveProgressDelegate != null) && (eventSinkHelper.m_OnReceiveProgressDelegate.Equals(value)))
                    {
                        m_aEventSinkHelpers.RemoveAt(index);
                        m_ConnectionPoint.Unadvise(eventSinkHelper.m_dwCookie);

                        // Release happens only when this removal empties the shared list.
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
        public void add_OnActivityComplete(DBACDialogEvents_OnActivityCompleteEventHandler value)
        {
            global::System.Threading.Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                    Init();
                DBACDialogEvents_SinkHelper eventSinkHelper = new DBACDialogEvents_SinkHelper();

                int cookie = 0;
                m_ConnectionPoint.Advise(eventSinkHelper, out cookie);
                eventSinkHelper.m_dwCookie = cookie;
                eventSinkHelper.m_OnActivityCompleteDelegate = value;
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
        public void remove_OnActivityComplete(DBACDialogEvents_OnActivityCompleteEventHandler value)
        {
            global::System.Threading.Monitor.Enter(this);
            try
            {
                if (m_aEventSinkHelpers == null)
                    return;
                int count = m_aEventSinkHelpers.Count;
                for (int index = 0; index < count; index ++)
                {
                    DBACDialogEvents_SinkHelper eventSinkHelper = (DBACDialogEvents_SinkHelper)m_aEventSinkHelpers[index];
                    // Only the activity-complete field is compared. Each remove call undoes one
                    // add.
                    if ((eventSinkHelper.m_OnActivityCompleteDelegate != null) && (eventSinkHelper.m_OnActivityCompleteDelegate.Equals(value)))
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
        #endregion
        #region IDispose Implementation
        /// <summary>
        /// Construct the event provider wrapper class with the connection point container object.
        /// </summary>
        public DBACDialogEvents_EventProvider(object connectionPointContainer)
        {
            // An object that does not implement IConnectionPointContainer fails here with
            // InvalidCastException, not at the first subscription.
            m_ConnectionPointContainer = (global::System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)connectionPointContainer;
        }

        /// <summary>
        /// Release the connection point container.
        /// </summary>
        public void Dispose()
        {
            // Finalize is called directly. SuppressFinalize then keeps the runtime from calling
            // the finalizer again for this object.
            typeof(object).GetMethod("Finalize", global::System.Reflection.BindingFlags.Instance | global::System.Reflection.BindingFlags.NonPublic).Invoke(this, null);
            global::System.GC.SuppressFinalize(this);
        }
        #endregion
    }
}
