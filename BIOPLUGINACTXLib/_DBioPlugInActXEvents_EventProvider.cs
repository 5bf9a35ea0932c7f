/*
 * Lets managed code subscribe delegates to the events of a COM object that exposes connection
 * points. Each add_ method finds the one shared connection point through Init when none is held.
 * It then creates a new _DBioPlugInActXEvents_SinkHelper, advises it, stores the returned cookie
 * and the single handler in it, and appends the helper to a shared list. Each remove_ method scans
 * that list for the first helper whose matching delegate field equals the handler and unadvises it
 * by cookie. When that helper was the last one, it releases the connection point and drops the
 * list, so the next add starts over; all adds and removes lock on the provider instance.
 */
namespace BIOPLUGINACTXLib
{
    using System;
    using System.Collections;
    using System.Reflection;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    using System.Threading;

    internal sealed partial class _DBioPlugInActXEvents_EventProvider : _DBioPlugInActXEvents_Event, IDisposable
    {
        /// <summary>
        /// Set once by the constructor from the object passed in; Init asks it for the connection
        /// point each time a first subscription needs one.
        /// </summary>
        private IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// Holds one sink helper per successful Advise, in subscription order. It is null before
        /// the first add and again after the last helper is removed, which is why every remove
        /// method tests it for null before reading Count.
        /// </summary>
        private ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// Null until the first add and again after the last remove; the add methods treat null as
        /// the signal to run Init.
        /// </summary>
        private IConnectionPoint m_ConnectionPoint;

        /// <summary>
        /// Called only from the add methods, under the lock, when m_ConnectionPoint is null. It
        /// asks the container for the connection point and starts an empty helper list; the remove
        /// methods always clear both fields together, so no advised helper is dropped by this
        /// reset.
        /// </summary>
        private void Init()
        {
            IConnectionPoint point = null;
            // The 16 bytes, read in the order the Guid(byte[]) constructor uses, identify the
            // outgoing interface whose connection point is requested.
            Guid guid = new Guid(new byte[] { 
                0xbd, 0xbc, 0x47, 0x23, 1, 0xb2, 0xd7, 70, 0xb5, 0x9b, 0x3f, 0x24, 0x3f, 0xb2, 50, 0x94
             });
            // The ComTypes FindConnectionPoint signature turns a failing HRESULT into an
            // exception, so on failure the two assignments below are skipped and the calling add
            // method leaves the lock through its finally.
            this.m_ConnectionPointContainer.FindConnectionPoint(ref guid, out point);
            this.m_ConnectionPoint = point;
            this.m_aEventSinkHelpers = new ArrayList();
        }

        /// <summary>
        /// Each call creates its own helper and its own Advise registration, so adding the same
        /// handler twice yields two helpers that each invoke it, and two removes are needed to stop
        /// both.
        /// </summary>
        public void add_SendResult(_DBioPlugInActXEvents_SendResultEventHandler handler)
        {
            // Locking on this serializes every add and remove on this provider, including the COM
            // Advise call made while the lock is held.
            Monitor.Enter(this);
            try
            {
                // True on the first subscription and on the first one after every subscription was
                // removed; otherwise the connection point found earlier for any event is reused.
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DBioPlugInActXEvents_SinkHelper helper = null;
                helper = new _DBioPlugInActXEvents_SinkHelper();
                int dwCookie = 0;
                // Advise registers the helper with the COM source and hands back a cookie. If it
                // throws, the helper never reaches the list and the finally still releases the
                // lock.
                this.m_ConnectionPoint.Advise(helper, out dwCookie);
                helper.m_dwCookie = dwCookie;
                // The delegate is stored only after Advise, so an event raised in between reaches
                // a helper whose field is still null, and the helper's own null check skips the
                // call.
                helper.m_SendResultDelegate = handler;
                // This list entry is what the remove methods later search to recover the cookie
                // for Unadvise.
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Unsubscribes only the first helper whose m_SendResultDelegate equals the handler.
        /// Removing a handler that was never added, or removing while the list is null, changes
        /// nothing.
        /// </summary>
        public void remove_SendResult(_DBioPlugInActXEvents_SendResultEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    // count is read before any removal; it serves both as the loop bound and as
                    // the test for whether this is the last helper.
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (0 < count)
                    {
                        // Walks the list from index 0 and stops at the first match or after count
                        // entries; an empty list skips the loop through the check above.
                        while (true)
                        {
                            _DBioPlugInActXEvents_SinkHelper helper = (_DBioPlugInActXEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                            // Helpers created for other events have this field null and are
                            // skipped. The Equals result is mapped to 1 or 0 and masked, so the
                            // test is simply whether Equals returned true. Delegate equality
                            // compares target and method, so a new delegate over the same method
                            // and object also matches.
                            if ((helper.m_SendResultDelegate != null) && (((helper.m_SendResultDelegate.Equals(handler) ? 1 : 0) & 0xff) != 0))
                            {
                                // RemoveAt shifts later helpers down by one slot, but the loop
                                // breaks right after, so it never reads a shifted entry.
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                // The cookie stored by the add method identifies this helper's
                                // registration to the COM source.
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                // count is the size before removal, so count <= 1 means the list
                                // is now empty. Example: with three helpers, removing one keeps
                                // the connection point; with one helper, it is released and both
                                // fields become null, so the next add runs Init again.
                                if (count <= 1)
                                {
                                    // Releases the runtime callable wrapper's reference to the
                                    // connection point once no sink is advised on it.
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            index++;
                            if (index >= count)
                            {
                                break;
                            }
                        }
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same steps as add_SendResult, but the handler goes into m_OnVerifyDelegate, so only the
        /// helper's OnVerify method calls it.
        /// </summary>
        public void add_OnVerify(_DBioPlugInActXEvents_OnVerifyEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DBioPlugInActXEvents_SinkHelper helper = null;
                helper = new _DBioPlugInActXEvents_SinkHelper();
                int dwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out dwCookie);
                helper.m_dwCookie = dwCookie;
                helper.m_OnVerifyDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Same search as remove_SendResult, keyed on m_OnVerifyDelegate, so only helpers created
        /// by add_OnVerify can match.
        /// </summary>
        public void remove_OnVerify(_DBioPlugInActXEvents_OnVerifyEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (0 < count)
                    {
                        while (true)
                        {
                            _DBioPlugInActXEvents_SinkHelper helper = (_DBioPlugInActXEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                            if ((helper.m_OnVerifyDelegate != null) && (((helper.m_OnVerifyDelegate.Equals(handler) ? 1 : 0) & 0xff) != 0))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                // The connection point and list are shared by all eleven events,
                                // so this release runs only when no helper for any event remains.
                                if (count <= 1)
                                {
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            index++;
                            if (index >= count)
                            {
                                break;
                            }
                        }
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Stores the handler in m_OnDeleteDelegate of a fresh helper whose other delegate fields
        /// stay null.
        /// </summary>
        public void add_OnDelete(_DBioPlugInActXEvents_OnDeleteEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DBioPlugInActXEvents_SinkHelper helper = null;
                helper = new _DBioPlugInActXEvents_SinkHelper();
                int dwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out dwCookie);
                helper.m_dwCookie = dwCookie;
                helper.m_OnDeleteDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Only the first matching OnDelete helper is removed, so a handler added twice leaves one
        /// subscription in place.
        /// </summary>
        public void remove_OnDelete(_DBioPlugInActXEvents_OnDeleteEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (0 < count)
                    {
                        while (true)
                        {
                            _DBioPlugInActXEvents_SinkHelper helper = (_DBioPlugInActXEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                            if ((helper.m_OnDeleteDelegate != null) && (((helper.m_OnDeleteDelegate.Equals(handler) ? 1 : 0) & 0xff) != 0))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                // After Unadvise, the helper is no longer referenced by the list,
                                // and the COM source has been told to stop calling it.
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (count <= 1)
                                {
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            index++;
                            if (index >= count)
                            {
                                break;
                            }
                        }
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Every subscription, whatever its event, adds one more sink to the same connection point;
        /// this one fills m_OnChangeDelegate.
        /// </summary>
        public void add_OnChange(_DBioPlugInActXEvents_OnChangeEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DBioPlugInActXEvents_SinkHelper helper = null;
                helper = new _DBioPlugInActXEvents_SinkHelper();
                int dwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out dwCookie);
                helper.m_dwCookie = dwCookie;
                helper.m_OnChangeDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Removes the OnChange subscription whose stored delegate equals the handler; a null
        /// handler matches nothing, since a non-null delegate never equals null.
        /// </summary>
        public void remove_OnChange(_DBioPlugInActXEvents_OnChangeEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (0 < count)
                    {
                        while (true)
                        {
                            _DBioPlugInActXEvents_SinkHelper helper = (_DBioPlugInActXEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                            if ((helper.m_OnChangeDelegate != null) && (((helper.m_OnChangeDelegate.Equals(handler) ? 1 : 0) & 0xff) != 0))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (count <= 1)
                                {
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            index++;
                            if (index >= count)
                            {
                                break;
                            }
                        }
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Stores the handler in m_OnIdentifyDelegate; the helper's OnIdentify method calls it with
        /// no arguments when the source raises the event.
        /// </summary>
        public void add_OnIdentify(_DBioPlugInActXEvents_OnIdentifyEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DBioPlugInActXEvents_SinkHelper helper = null;
                helper = new _DBioPlugInActXEvents_SinkHelper();
                int dwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out dwCookie);
                helper.m_dwCookie = dwCookie;
                helper.m_OnIdentifyDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Keyed on m_OnIdentifyDelegate; the loop body runs at most count times and never past the
        /// end of the list.
        /// </summary>
        public void remove_OnIdentify(_DBioPlugInActXEvents_OnIdentifyEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (0 < count)
                    {
                        while (true)
                        {
                            _DBioPlugInActXEvents_SinkHelper helper = (_DBioPlugInActXEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                            if ((helper.m_OnIdentifyDelegate != null) && (((helper.m_OnIdentifyDelegate.Equals(handler) ? 1 : 0) & 0xff) != 0))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (count <= 1)
                                {
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            index++;
                            if (index >= count)
                            {
                                break;
                            }
                        }
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// An OnRegister subscription; Init is skipped when any earlier add left the connection
        /// point set.
        /// </summary>
        public void add_OnRegister(_DBioPlugInActXEvents_OnRegisterEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DBioPlugInActXEvents_SinkHelper helper = null;
                helper = new _DBioPlugInActXEvents_SinkHelper();
                int dwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out dwCookie);
                helper.m_dwCookie = dwCookie;
                helper.m_OnRegisterDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Example: the list holds a SendResult helper, then an OnRegister helper, so count is 2.
        /// Index 0 is skipped because its OnRegister field is null. Index 1 matches and is removed,
        /// and since count is 2 the connection point stays held.
        /// </summary>
        public void remove_OnRegister(_DBioPlugInActXEvents_OnRegisterEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (0 < count)
                    {
                        while (true)
                        {
                            _DBioPlugInActXEvents_SinkHelper helper = (_DBioPlugInActXEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                            if ((helper.m_OnRegisterDelegate != null) && (((helper.m_OnRegisterDelegate.Equals(handler) ? 1 : 0) & 0xff) != 0))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (count <= 1)
                                {
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            index++;
                            if (index >= count)
                            {
                                break;
                            }
                        }
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Fills m_OnScannerStatusDelegate; as with the other adds, the new helper is appended to
        /// the end of the shared list.
        /// </summary>
        public void add_OnScannerStatus(_DBioPlugInActXEvents_OnScannerStatusEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DBioPlugInActXEvents_SinkHelper helper = null;
                helper = new _DBioPlugInActXEvents_SinkHelper();
                int dwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out dwCookie);
                helper.m_dwCookie = dwCookie;
                helper.m_OnScannerStatusDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Keyed on m_OnScannerStatusDelegate; the lock keeps another thread's add from changing
        /// the list while count is being used as the bound.
        /// </summary>
        public void remove_OnScannerStatus(_DBioPlugInActXEvents_OnScannerStatusEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (0 < count)
                    {
                        while (true)
                        {
                            _DBioPlugInActXEvents_SinkHelper helper = (_DBioPlugInActXEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                            if ((helper.m_OnScannerStatusDelegate != null) && (((helper.m_OnScannerStatusDelegate.Equals(handler) ? 1 : 0) & 0xff) != 0))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (count <= 1)
                                {
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            index++;
                            if (index >= count)
                            {
                                break;
                            }
                        }
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Fills m_OnScanDelegate after Advise has returned the cookie.
        /// </summary>
        public void add_OnScan(_DBioPlugInActXEvents_OnScanEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DBioPlugInActXEvents_SinkHelper helper = null;
                helper = new _DBioPlugInActXEvents_SinkHelper();
                int dwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out dwCookie);
                helper.m_dwCookie = dwCookie;
                helper.m_OnScanDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Keyed on m_OnScanDelegate; when it finds no match, the loop ends at index == count
        /// without touching the COM source.
        /// </summary>
        public void remove_OnScan(_DBioPlugInActXEvents_OnScanEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (0 < count)
                    {
                        while (true)
                        {
                            _DBioPlugInActXEvents_SinkHelper helper = (_DBioPlugInActXEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                            if ((helper.m_OnScanDelegate != null) && (((helper.m_OnScanDelegate.Equals(handler) ? 1 : 0) & 0xff) != 0))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (count <= 1)
                                {
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            index++;
                            if (index >= count)
                            {
                                break;
                            }
                        }
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Fills m_OnConfigurationDelegate on a new helper with its own cookie.
        /// </summary>
        public void add_OnConfiguration(_DBioPlugInActXEvents_OnConfigurationEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DBioPlugInActXEvents_SinkHelper helper = null;
                helper = new _DBioPlugInActXEvents_SinkHelper();
                int dwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out dwCookie);
                helper.m_dwCookie = dwCookie;
                helper.m_OnConfigurationDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Keyed on m_OnConfigurationDelegate; matching and release follow remove_SendResult.
        /// </summary>
        public void remove_OnConfiguration(_DBioPlugInActXEvents_OnConfigurationEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (0 < count)
                    {
                        while (true)
                        {
                            _DBioPlugInActXEvents_SinkHelper helper = (_DBioPlugInActXEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                            if ((helper.m_OnConfigurationDelegate != null) && (((helper.m_OnConfigurationDelegate.Equals(handler) ? 1 : 0) & 0xff) != 0))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (count <= 1)
                                {
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            index++;
                            if (index >= count)
                            {
                                break;
                            }
                        }
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Fills m_OnCaptureDelegate; the connection point is looked up first if no subscription is
        /// currently held.
        /// </summary>
        public void add_OnCapture(_DBioPlugInActXEvents_OnCaptureEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DBioPlugInActXEvents_SinkHelper helper = null;
                helper = new _DBioPlugInActXEvents_SinkHelper();
                int dwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out dwCookie);
                helper.m_dwCookie = dwCookie;
                helper.m_OnCaptureDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Keyed on m_OnCaptureDelegate; each match removes exactly one helper and one Advise
        /// registration.
        /// </summary>
        public void remove_OnCapture(_DBioPlugInActXEvents_OnCaptureEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (0 < count)
                    {
                        while (true)
                        {
                            _DBioPlugInActXEvents_SinkHelper helper = (_DBioPlugInActXEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                            if ((helper.m_OnCaptureDelegate != null) && (((helper.m_OnCaptureDelegate.Equals(handler) ? 1 : 0) & 0xff) != 0))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (count <= 1)
                                {
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            index++;
                            if (index >= count)
                            {
                                break;
                            }
                        }
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Fills m_OnErrorDelegate; the helper's OnError method forwards the source's call to it.
        /// </summary>
        public void add_OnError(_DBioPlugInActXEvents_OnErrorEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_ConnectionPoint == null)
                {
                    this.Init();
                }
                _DBioPlugInActXEvents_SinkHelper helper = null;
                helper = new _DBioPlugInActXEvents_SinkHelper();
                int dwCookie = 0;
                this.m_ConnectionPoint.Advise(helper, out dwCookie);
                helper.m_dwCookie = dwCookie;
                helper.m_OnErrorDelegate = handler;
                this.m_aEventSinkHelpers.Add(helper);
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Keyed on m_OnErrorDelegate; like every remove here, it releases the connection point
        /// only when the list held just this helper.
        /// </summary>
        public void remove_OnError(_DBioPlugInActXEvents_OnErrorEventHandler handler)
        {
            Monitor.Enter(this);
            try
            {
                if (this.m_aEventSinkHelpers != null)
                {
                    int count = this.m_aEventSinkHelpers.Count;
                    int index = 0;
                    if (0 < count)
                    {
                        while (true)
                        {
                            _DBioPlugInActXEvents_SinkHelper helper = (_DBioPlugInActXEvents_SinkHelper) this.m_aEventSinkHelpers[index];
                            if ((helper.m_OnErrorDelegate != null) && (((helper.m_OnErrorDelegate.Equals(handler) ? 1 : 0) & 0xff) != 0))
                            {
                                this.m_aEventSinkHelpers.RemoveAt(index);
                                this.m_ConnectionPoint.Unadvise(helper.m_dwCookie);
                                if (count <= 1)
                                {
                                    Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                    this.m_ConnectionPoint = null;
                                    this.m_aEventSinkHelpers = null;
                                }
                                break;
                            }
                            index++;
                            if (index >= count)
                            {
                                break;
                            }
                        }
                    }
                }
            }
            finally
            {
                Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Only stores the container. The cast throws InvalidCastException if the object does not
        /// implement IConnectionPointContainer, and no COM call is made until the first add.
        /// </summary>
        public _DBioPlugInActXEvents_EventProvider(object container)
        {
            this.m_ConnectionPointContainer = (IConnectionPointContainer) container;
        }

        /// <summary>
        /// Runs the type's non-public instance Finalize method through reflection, then suppresses
        /// finalization so the runtime does not run it a second time later.
        /// </summary>
        public void Dispose()
        {
            this.GetType().GetMethod("Finalize", BindingFlags.Instance | BindingFlags.NonPublic).Invoke(this, null);
            GC.SuppressFinalize(this);
        }
    }
}
