namespace BankingApplicationComponents
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// Helper class which handles sink interface DBACDialogEvents.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FHidden), ClassInterface(ClassInterfaceType.None)]
    public sealed class DBACDialogEvents_SinkHelper : DBACDialogEvents
    {
        public DBACDialogEvents_OnStateChangeEventHandler m_OnStateChangeDelegate;

        public DBACDialogEvents_OnSendProgressEventHandler m_OnSendProgressDelegate;

        public DBACDialogEvents_OnReceiveProgressEventHandler m_OnReceiveProgressDelegate;

        public DBACDialogEvents_OnActivityCompleteEventHandler m_OnActivityCompleteDelegate;

        /// <summary>
        /// Starts at zero. Nothing in this class reads or changes it.
        /// </summary>
        public int m_dwCookie;

        /// <summary>
        /// Internal, so only this assembly creates sinks. Every handler starts null, which means
        /// events are ignored until a handler is assigned.
        /// </summary>
        internal DBACDialogEvents_SinkHelper()
        {
            m_dwCookie = 0;
            m_OnStateChangeDelegate = null;
            m_OnSendProgressDelegate = null;
            m_OnReceiveProgressDelegate = null;
            m_OnActivityCompleteDelegate = null;
        }

        public void OnStateChange(int a)
        {
            // An event with no handler is dropped. Invoking a null delegate would throw a
            // NullReferenceException back into the COM caller.
            if (m_OnStateChangeDelegate != null)
            {
                m_OnStateChangeDelegate(a);
            }
        }

        /// <summary>
        /// Both progress values are passed through as given. This class does not scale them or
        /// check their bounds.
        /// </summary>
        public void OnSendProgress(int a, int b)
        {
            if (m_OnSendProgressDelegate != null)
            {
                m_OnSendProgressDelegate(a, b);
            }
        }

        public void OnReceiveProgress(int a)
        {
            if (m_OnReceiveProgressDelegate != null)
            {
                m_OnReceiveProgressDelegate(a);
            }
        }

        public void OnActivityComplete(int a)
        {
            if (m_OnActivityCompleteDelegate != null)
            {
                m_OnActivityCompleteDelegate(a);
            }
        }
    }

    /// <summary>
    /// Helper class which handles sink interface DBACMonitorEvents.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class DBACMonitorEvents_SinkHelper : DBACMonitorEvents
    {
        public DBACMonitorEvents_OnTraceEventHandler m_OnTraceDelegate;

        public DBACMonitorEvents_OnTracePerformanceEventHandler m_OnTracePerformanceDelegate;

        public DBACMonitorEvents_BeforeSignMessageBufferEventHandler m_BeforeSignMessageBufferDelegate;

        public DBACMonitorEvents_AfterSignMessageBufferEventHandler m_AfterSignMessageBufferDelegate;

        public DBACMonitorEvents_BeforeEncryptMessageBufferEventHandler m_BeforeEncryptMessageBufferDelegate;

        public DBACMonitorEvents_AfterEncryptMessageBufferEventHandler m_AfterEncryptMessageBufferDelegate;

        public DBACMonitorEvents_BeforeTransmitMessageBufferEventHandler m_BeforeTransmitMessageBufferDelegate;

        public int m_dwCookie;

        internal DBACMonitorEvents_SinkHelper()
        {
            m_dwCookie = 0;
            m_OnTraceDelegate = null;
            m_OnTracePerformanceDelegate = null;
            m_BeforeSignMessageBufferDelegate = null;
            m_AfterSignMessageBufferDelegate = null;
            m_BeforeEncryptMessageBufferDelegate = null;
            m_AfterEncryptMessageBufferDelegate = null;
            m_BeforeTransmitMessageBufferDelegate = null;
        }

        public void OnTrace(string a)
        {
            if (m_OnTraceDelegate != null)
            {
                m_OnTraceDelegate(a);
            }
        }

        /// <summary>
        /// The four integers are forwarded in the order received, with no range checks.
        /// </summary>
        public void OnTracePerformance(int a, int b, int c, int d)
        {
            if (m_OnTracePerformanceDelegate != null)
            {
                m_OnTracePerformanceDelegate(a, b, c, d);
            }
        }

        /// <summary>
        /// The component passes the same message buffer object to each sign and encrypt stage.
        /// Handlers see it before and after each step, and once more before transmission.
        /// </summary>
        public void BeforeSignMessageBuffer(BACMessageBuffer a)
        {
            if (m_BeforeSignMessageBufferDelegate != null)
            {
                m_BeforeSignMessageBufferDelegate(a);
            }
        }

        public void AfterSignMessageBuffer(BACMessageBuffer a)
        {
            if (m_AfterSignMessageBufferDelegate != null)
            {
                m_AfterSignMessageBufferDelegate(a);
            }
        }

        public void BeforeEncryptMessageBuffer(BACMessageBuffer a)
        {
            if (m_BeforeEncryptMessageBufferDelegate != null)
            {
                m_BeforeEncryptMessageBufferDelegate(a);
            }
        }

        public void AfterEncryptMessageBuffer(BACMessageBuffer a)
        {
            if (m_AfterEncryptMessageBufferDelegate != null)
            {
                m_AfterEncryptMessageBufferDelegate(a);
            }
        }

        public void BeforeTransmitMessageBuffer(BACMessageBuffer a)
        {
            if (m_BeforeTransmitMessageBufferDelegate != null)
            {
                m_BeforeTransmitMessageBufferDelegate(a);
            }
        }
    }

    /// <summary>
    /// Helper class which handles sink interface DBACBankingEvents.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FHidden), ClassInterface(ClassInterfaceType.None)]
    public sealed class DBACBankingEvents_SinkHelper : DBACBankingEvents
    {
        public DBACBankingEvents_OnCallbackEventHandler m_OnCallbackDelegate;

        public int m_dwCookie;

        internal DBACBankingEvents_SinkHelper()
        {
            m_dwCookie = 0;
            m_OnCallbackDelegate = null;
        }

        /// <summary>
        /// Banking callback. The component reads c back after the call, which makes it the only
        /// event here that returns data to the component.
        /// </summary>
        public void OnCallback(int a, string b, ref string c)
        {
            if (m_OnCallbackDelegate != null)
            {
                // The handler's out argument replaces whatever string the component passed in
                // through c, so the handler must always assign it. With no handler, c goes back to
                // the component unchanged.
                m_OnCallbackDelegate(a, b, out c);
            }
        }
    }
}
