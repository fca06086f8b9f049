/*
 * Holds one integer, errId, which the constructor copies into a public field.
 */
namespace AxGarbeZo
{
    public class _DMicroREIEvents_AsyncCloseDoneEvent
    {
        public int errId;

        public _DMicroREIEvents_AsyncCloseDoneEvent(int errId)
        {
            this.errId = errId;
        }
    }
}
