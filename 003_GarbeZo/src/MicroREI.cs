namespace GarbeZo
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The events of the control as .NET events. The runtime hands adding and removing a handler
    /// to _DMicroREIEvents_EventProvider, which advises a sink on the control's connection point.
    /// </summary>
    [ComEventInterface(typeof(_DMicroREIEvents), typeof(_DMicroREIEvents_EventProvider))]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ComVisible(false)]
    public interface _DMicroREIEvents_Event
    {
        event _DMicroREIEvents_AsyncOpenDoneEventHandler AsyncOpenDone;
        event _DMicroREIEvents_AsyncCloseDoneEventHandler AsyncCloseDone;
        event _DMicroREIEvents_AsyncEjectDoneEventHandler AsyncEjectDone;
        event _DMicroREIEvents_DocumentAcquiredEventHandler DocumentAcquired;
    }

    /// <summary>
    /// The control as one type: its dispatch interface and its events. Same Guid as _DMicroREI;
    /// "new MicroREI()" creates MicroREIClass.
    /// </summary>
    [ComImport]
    [Guid("0956F3FC-161B-4508-98E4-790B0964C22C")]
    [CoClass(typeof(MicroREIClass))]
    public interface MicroREI : _DMicroREI, _DMicroREIEvents_Event
    {
    }
}
