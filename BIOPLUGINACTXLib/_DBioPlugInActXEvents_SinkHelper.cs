/*
 * Receives event calls from the COM source and forwards each one to a stored delegate. The event
 * provider creates one helper per subscription, fills one delegate field plus the cookie, and
 * advises it. Every event method checks its own field and does nothing when it is null, so a
 * provider-made helper reacts to one event only.
 */
namespace BIOPLUGINACTXLib
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// ClassInterfaceType.None exposes the helper to COM only through the interfaces it implements,
    /// here _DBioPlugInActXEvents, which the source calls; FHidden marks the type as hidden in a
    /// type library.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class _DBioPlugInActXEvents_SinkHelper : _DBioPlugInActXEvents
    {
        /// <summary>
        /// These fields are public so the provider can set them and compare them; on a helper made
        /// by the provider, at most one of them is non-null.
        /// </summary>
        public _DBioPlugInActXEvents_SendResultEventHandler m_SendResultDelegate = null;
        public _DBioPlugInActXEvents_OnVerifyEventHandler m_OnVerifyDelegate = null;
        public _DBioPlugInActXEvents_OnDeleteEventHandler m_OnDeleteDelegate = null;
        public _DBioPlugInActXEvents_OnChangeEventHandler m_OnChangeDelegate = null;
        public _DBioPlugInActXEvents_OnIdentifyEventHandler m_OnIdentifyDelegate = null;
        public _DBioPlugInActXEvents_OnRegisterEventHandler m_OnRegisterDelegate = null;
        public _DBioPlugInActXEvents_OnScannerStatusEventHandler m_OnScannerStatusDelegate = null;
        public _DBioPlugInActXEvents_OnScanEventHandler m_OnScanDelegate = null;
        public _DBioPlugInActXEvents_OnConfigurationEventHandler m_OnConfigurationDelegate = null;
        public _DBioPlugInActXEvents_OnCaptureEventHandler m_OnCaptureDelegate = null;
        public _DBioPlugInActXEvents_OnErrorEventHandler m_OnErrorDelegate = null;
        /// <summary>
        /// Holds the cookie returned by Advise, which is passed back to Unadvise when the
        /// subscription is removed; it stays 0 until the provider assigns it.
        /// </summary>
        public int m_dwCookie = 0;

        /// <summary>
        /// Internal, so helpers are created only inside this assembly, as the provider's add
        /// methods do.
        /// </summary>
        internal _DBioPlugInActXEvents_SinkHelper()
        {
        }

        /// <summary>
        /// The null check covers both helpers for other events and the interval between Advise and
        /// the delegate being stored.
        /// </summary>
        public void SendResult()
        {
            if (this.m_SendResultDelegate != null)
            {
                this.m_SendResultDelegate();
            }
        }

        public void OnVerify()
        {
            if (this.m_OnVerifyDelegate != null)
            {
                this.m_OnVerifyDelegate();
            }
        }

        public void OnDelete()
        {
            if (this.m_OnDeleteDelegate != null)
            {
                this.m_OnDeleteDelegate();
            }
        }

        public void OnChange()
        {
            if (this.m_OnChangeDelegate != null)
            {
                this.m_OnChangeDelegate();
            }
        }

        public void OnIdentify()
        {
            if (this.m_OnIdentifyDelegate != null)
            {
                this.m_OnIdentifyDelegate();
            }
        }

        public void OnRegister()
        {
            if (this.m_OnRegisterDelegate != null)
            {
                this.m_OnRegisterDelegate();
            }
        }

        public void OnScannerStatus()
        {
            if (this.m_OnScannerStatusDelegate != null)
            {
                this.m_OnScannerStatusDelegate();
            }
        }

        public void OnScan()
        {
            if (this.m_OnScanDelegate != null)
            {
                this.m_OnScanDelegate();
            }
        }

        public void OnConfiguration()
        {
            if (this.m_OnConfigurationDelegate != null)
            {
                this.m_OnConfigurationDelegate();
            }
        }

        public void OnCapture()
        {
            if (this.m_OnCaptureDelegate != null)
            {
                this.m_OnCaptureDelegate();
            }
        }

        /// <summary>
        /// Like the other forwarding methods, it passes no arguments and returns nothing to the
        /// source.
        /// </summary>
        public void OnError()
        {
            if (this.m_OnErrorDelegate != null)
            {
                this.m_OnErrorDelegate();
            }
        }
    }
}
