/*
 * Delegate signature that pairs a sender object with the close-done argument object.
 */
namespace AxGarbeZo
{
    public delegate void _DMicroREIEvents_AsyncCloseDoneEventHandler(object sender, AxGarbeZo._DMicroREIEvents_AsyncCloseDoneEvent e);
}
