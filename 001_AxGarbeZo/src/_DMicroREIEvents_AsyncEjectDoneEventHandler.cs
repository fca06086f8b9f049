/*
 * Delegate signature that pairs a sender object with the eject-done argument object.
 */
namespace AxGarbeZo
{
    public delegate void _DMicroREIEvents_AsyncEjectDoneEventHandler(object sender, AxGarbeZo._DMicroREIEvents_AsyncEjectDoneEvent e);
}
