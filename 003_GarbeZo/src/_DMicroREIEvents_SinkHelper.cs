/*
 * Receives the four _DMicroREIEvents callbacks and forwards each to the matching public delegate
 * field, arguments unchanged, or drops the call if that field is null. Other code sets these
 * fields after construction, and the class keeps no other state besides the integer cookie.
 */
namespace GarbeZo
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// No class interface is generated for COM, so only _DMicroREIEvents is exposed, and the type
    /// is hidden in the type library.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class _DMicroREIEvents_SinkHelper : _DMicroREIEvents
    {
        public _DMicroREIEvents_AsyncOpenDoneEventHandler m_AsyncOpenDoneDelegate;
        public _DMicroREIEvents_AsyncCloseDoneEventHandler m_AsyncCloseDoneDelegate;
        public _DMicroREIEvents_AsyncEjectDoneEventHandler m_AsyncEjectDoneDelegate;
        public _DMicroREIEvents_DocumentAcquiredEventHandler m_DocumentAcquiredDelegate;
        public int m_dwCookie;

        public void AsyncOpenDone(int a)
        {
            // Checking for null means an event with no handler attached is silently ignored.
            if (this.m_AsyncOpenDoneDelegate != null)
            {
                this.m_AsyncOpenDoneDelegate(a);
                return;
            }
        }

        public void AsyncCloseDone(int a)
        {
            if (this.m_AsyncCloseDoneDelegate != null)
            {
                this.m_AsyncCloseDoneDelegate(a);
                return;
            }
        }

        public void AsyncEjectDone(int a)
        {
            if (this.m_AsyncEjectDoneDelegate != null)
            {
                this.m_AsyncEjectDoneDelegate(a);
                return;
            }
        }

        public void DocumentAcquired(int a, int b, string c, string d, string e, string f, ref int g, int h, int i)
        {
            if (this.m_DocumentAcquiredDelegate != null)
            {
                // g is passed by reference, so a value the handler assigns to it flows back to the
                // caller of DocumentAcquired.
                this.m_DocumentAcquiredDelegate(a, b, c, d, e, f, ref g, h, i);
                return;
            }
        }

        /// <summary>
        /// Because the constructor is internal, only code in this assembly can create the sink, and
        /// every callback is a no-op until a delegate is assigned.
        /// </summary>
        internal _DMicroREIEvents_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_AsyncOpenDoneDelegate = null;
            this.m_AsyncCloseDoneDelegate = null;
            this.m_AsyncEjectDoneDelegate = null;
            this.m_DocumentAcquiredDelegate = null;
        }
    }
}
