/*
 * Lets code holding the control as _DMicroREIEvents_Event attach and detach handlers. Each
 * accessor passes its delegate unchanged to the matching add_ or remove_ method, so only those
 * methods connect to the control.
 */
namespace GarbeZo
{
    /// <summary>
    /// The events of _DMicroREIEvents_Event, each handed to the add_/remove_ methods of the other
    /// part of this class.
    /// </summary>
    internal sealed partial class _DMicroREIEvents_EventProvider
    {
        /// <summary>
        /// Implemented explicitly, so these four events can be reached only through a
        /// _DMicroREIEvents_Event reference, not as members of the provider itself.
        /// </summary>
        event _DMicroREIEvents_AsyncOpenDoneEventHandler _DMicroREIEvents_Event.AsyncOpenDone
        {
            add { add_AsyncOpenDone(value); }
            remove { remove_AsyncOpenDone(value); }
        }

        event _DMicroREIEvents_AsyncCloseDoneEventHandler _DMicroREIEvents_Event.AsyncCloseDone
        {
            add { add_AsyncCloseDone(value); }
            remove { remove_AsyncCloseDone(value); }
        }

        event _DMicroREIEvents_AsyncEjectDoneEventHandler _DMicroREIEvents_Event.AsyncEjectDone
        {
            add { add_AsyncEjectDone(value); }
            remove { remove_AsyncEjectDone(value); }
        }

        event _DMicroREIEvents_DocumentAcquiredEventHandler _DMicroREIEvents_Event.DocumentAcquired
        {
            add { add_DocumentAcquired(value); }
            remove { remove_DocumentAcquired(value); }
        }
    }
}
