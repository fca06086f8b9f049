/*
 * Bridges a COM object's outgoing event interface to .NET delegates for four events:
 * AsyncOpenDone, AsyncCloseDone, AsyncEjectDone and DocumentAcquired. The constructor only stores
 * the object's connection point container. The first add_ call looks up the connection point. Each
 * add_ call creates its own sink helper, registers it with Advise and keeps it with its cookie in
 * one shared list. A remove_ call finds the first helper holding an equal delegate for that event
 * and unregisters it, and when the last subscription goes, the connection point is released so a
 * later add_ starts over.
 */
namespace GarbeZo
{


    internal sealed partial class _DMicroREIEvents_EventProvider : _DMicroREIEvents_Event, System.IDisposable
    {
        /// <summary>
        /// Set by the constructor and only read by Init; the connection point is looked up from it
        /// on demand.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// One sink helper per subscription, shared by all four events; null both before the first
        /// add_ and after the last subscription is removed.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;
        /// <summary>
        /// Null means no live subscriptions; add_ methods test this to decide whether Init must run
        /// first.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;

        #region Event _DMicroREIEvents_Event Members

        /// <summary>
        /// Looks up the connection point for the event interface and starts an empty helper list,
        /// so both fields become non-null together.
        /// </summary>
        private void Init()
        {
            System.Runtime.InteropServices.ComTypes.IConnectionPoint pConnectionPoint = null;
            // The interface identifier is built from raw bytes; FindConnectionPoint is asked for
            // the point matching it.
            System.Guid g = new System.Guid(
                new byte[] { 132, 178, 182, 232, 216, 109, 128, 68, 159, 114, 122, 130, 79, 239, 78, 69 });
            m_ConnectionPointContainer.FindConnectionPoint(ref g, out pConnectionPoint);
            m_ConnectionPoint = (System.Runtime.InteropServices.ComTypes.IConnectionPoint)pConnectionPoint;
            m_aEventSinkHelpers = new System.Collections.ArrayList();
        }

        /// <summary>
        /// Every call adds a new Advise registration, even for a delegate already added, so the
        /// same handler subscribed twice is invoked twice and needs two removals.
        /// </summary>
        public void add_AsyncOpenDone(_DMicroREIEvents_AsyncOpenDoneEventHandler handler)
        {
            // The lock serializes all add_ and remove_ calls on this instance, since they share
            // the connection point and the list.
            lock (this)
            {
                if (m_ConnectionPoint == null)
                    Init();

                _DMicroREIEvents_SinkHelper sinkHelper = new _DMicroREIEvents_SinkHelper();
                int iCookie = 0;

                // The cookie returned here is the only handle Unadvise accepts later, so it is
                // stored on the helper before the helper is listed.
                m_ConnectionPoint.Advise(sinkHelper, out iCookie);
                sinkHelper.m_dwCookie = iCookie;
                sinkHelper.m_AsyncOpenDoneDelegate = handler;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
        }

        /// <summary>
        /// Matches by delegate equality (same target and method) and removes only the first match,
        /// because of the break.
        /// </summary>
        public void remove_AsyncOpenDone(_DMicroREIEvents_AsyncOpenDoneEventHandler handler)
        {
            lock (this)
            {
                // Nothing was ever added, or every subscription has already been removed, so there
                // is nothing to unregister.
                if (m_aEventSinkHelpers == null)
                    return;

                // The size is taken before RemoveAt, so the loop bound and the last-subscription
                // test both use the original count.
                int iListSize = m_aEventSinkHelpers.Count;

                for (int i = 0; i < iListSize; i++)
                {
                    _DMicroREIEvents_SinkHelper sinkHelper =
                        (_DMicroREIEvents_SinkHelper)m_aEventSinkHelpers[i];

                    // Helpers for the other three events have a null field for this event and are
                    // skipped.
                    if (sinkHelper.m_AsyncOpenDoneDelegate != null
                        && sinkHelper.m_AsyncOpenDoneDelegate.Equals(handler) == true)
                    {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                        // The count was read before removal, so a value of 1 means the list is now
                        // empty. For example, with two subscriptions the first removal sees 2 and
                        // keeps the connection, and the second removal sees 1 and releases it.
                        if (iListSize <= 1)
                        {
                            // Releasing and clearing both fields returns the provider to its
                            // initial state, so the next add_ runs Init again.
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }

                        // Stops after one match; the loop must not continue, because the list has
                        // shrunk while iListSize still holds the old count.
                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Same pattern as add_AsyncOpenDone, with the handler stored in the close-done slot of a
        /// fresh helper.
        /// </summary>
        public void add_AsyncCloseDone(_DMicroREIEvents_AsyncCloseDoneEventHandler handler)
        {
            lock (this)
            {
                if (m_ConnectionPoint == null)
                    Init();

                _DMicroREIEvents_SinkHelper sinkHelper = new _DMicroREIEvents_SinkHelper();
                int iCookie = 0;

                m_ConnectionPoint.Advise(sinkHelper, out iCookie);
                sinkHelper.m_dwCookie = iCookie;
                sinkHelper.m_AsyncCloseDoneDelegate = handler;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
        }

        /// <summary>
        /// Same matching and teardown as remove_AsyncOpenDone, keyed on the close-done delegate.
        /// </summary>
        public void remove_AsyncCloseDone(_DMicroREIEvents_AsyncCloseDoneEventHandler handler)
        {
            lock (this)
            {
                if (m_aEventSinkHelpers == null)
                    return;

                int iListSize = m_aEventSinkHelpers.Count;

                for (int i = 0; i < iListSize; i++)
                {
                    _DMicroREIEvents_SinkHelper sinkHelper =
                        (_DMicroREIEvents_SinkHelper)m_aEventSinkHelpers[i];

                    if (sinkHelper.m_AsyncCloseDoneDelegate != null
                        && sinkHelper.m_AsyncCloseDoneDelegate.Equals(handler) == true)
                    {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                        if (iListSize <= 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }

                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Same pattern as add_AsyncOpenDone, with the handler stored in the eject-done slot.
        /// </summary>
        public void add_AsyncEjectDone(_DMicroREIEvents_AsyncEjectDoneEventHandler handler)
        {
            lock (this)
            {
                if (m_ConnectionPoint == null)
                    Init();

                _DMicroREIEvents_SinkHelper sinkHelper = new _DMicroREIEvents_SinkHelper();
                int iCookie = 0;

                m_ConnectionPoint.Advise(sinkHelper, out iCookie);
                sinkHelper.m_dwCookie = iCookie;
                sinkHelper.m_AsyncEjectDoneDelegate = handler;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
        }

        /// <summary>
        /// Same matching and teardown as remove_AsyncOpenDone, keyed on the eject-done delegate.
        /// </summary>
        public void remove_AsyncEjectDone(_DMicroREIEvents_AsyncEjectDoneEventHandler handler)
        {
            lock (this)
            {
                if (m_aEventSinkHelpers == null)
                    return;

                int iListSize = m_aEventSinkHelpers.Count;

                for (int i = 0; i < iListSize; i++)
                {
                    _DMicroREIEvents_SinkHelper sinkHelper =
                        (_DMicroREIEvents_SinkHelper)m_aEventSinkHelpers[i];

                    if (sinkHelper.m_AsyncEjectDoneDelegate != null
                        && sinkHelper.m_AsyncEjectDoneDelegate.Equals(handler) == true)
                    {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                        if (iListSize <= 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }

                        break;
                    }
                }
            }
        }

        /// <summary>
        /// Same pattern as add_AsyncOpenDone, with the handler stored in the document-acquired
        /// slot.
        /// </summary>
        public void add_DocumentAcquired(_DMicroREIEvents_DocumentAcquiredEventHandler handler)
        {
            lock (this)
            {
                if (m_ConnectionPoint == null)
                    Init();

                _DMicroREIEvents_SinkHelper sinkHelper = new _DMicroREIEvents_SinkHelper();
                int iCookie = 0;

                m_ConnectionPoint.Advise(sinkHelper, out iCookie);
                sinkHelper.m_dwCookie = iCookie;
                sinkHelper.m_DocumentAcquiredDelegate = handler;
                m_aEventSinkHelpers.Add(sinkHelper);
            }
        }

        /// <summary>
        /// Same matching and teardown as remove_AsyncOpenDone, keyed on the document-acquired
        /// delegate.
        /// </summary>
        public void remove_DocumentAcquired(_DMicroREIEvents_DocumentAcquiredEventHandler handler)
        {
            lock (this)
            {
                if (m_aEventSinkHelpers == null)
                    return;

                int iListSize = m_aEventSinkHelpers.Count;

                for (int i = 0; i < iListSize; i++)
                {
                    _DMicroREIEvents_SinkHelper sinkHelper =
                        (_DMicroREIEvents_SinkHelper)m_aEventSinkHelpers[i];

                    if (sinkHelper.m_DocumentAcquiredDelegate != null
                        && sinkHelper.m_DocumentAcquiredDelegate.Equals(handler) == true)
                    {
                        m_aEventSinkHelpers.RemoveAt(i);
                        m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);

                        if (iListSize <= 1)
                        {
                            System.Runtime.InteropServices.Marshal.ReleaseComObject(m_ConnectionPoint);
                            m_ConnectionPoint = null;
                            m_aEventSinkHelpers = null;
                        }

                        break;
                    }
                }
            }
        }

        #endregion

        public _DMicroREIEvents_EventProvider(object container)
        {
            // A container that does not implement IConnectionPointContainer makes this cast throw
            // InvalidCastException, so construction fails before any event work.
            m_ConnectionPointContainer = (System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)container;
        }

        public void Dispose()
        {
            // Runs Finalize through reflection, because C# code cannot call it directly.
            typeof(object)
                .GetMethod("Finalize", System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic)
                .Invoke(this, null);
            // Finalize has just run, so the garbage collector is told not to run it a second time.
            System.GC.SuppressFinalize(this);
        }
    }
}
