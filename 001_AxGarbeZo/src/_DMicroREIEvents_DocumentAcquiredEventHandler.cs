/*
 * Delegate signature that pairs a sender object with the document-acquired argument object.
 */
namespace AxGarbeZo
{
    public delegate void _DMicroREIEvents_DocumentAcquiredEventHandler(object sender, AxGarbeZo._DMicroREIEvents_DocumentAcquiredEvent e);
}
