/*
 * Delegate signature that pairs a sender object with the open-done argument object.
 */
namespace AxGarbeZo
{
    public delegate void _DMicroREIEvents_AsyncOpenDoneEventHandler(object sender, AxGarbeZo._DMicroREIEvents_AsyncOpenDoneEvent e);
}
