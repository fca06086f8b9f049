/*
 * Holds one integer, errId, which the constructor copies into a public field.
 */
namespace AxGarbeZo
{
    public class _DMicroREIEvents_AsyncEjectDoneEvent
    {
        public int errId;

        public _DMicroREIEvents_AsyncEjectDoneEvent(int errId)
        {
            this.errId = errId;
        }
    }
}
