/*
 * Holds one integer, errId, which the constructor copies into a public field.
 */
namespace AxGarbeZo
{
    public class _DMicroREIEvents_AsyncOpenDoneEvent
    {
        public int errId;

        public _DMicroREIEvents_AsyncOpenDoneEvent(int errId)
        {
            this.errId = errId;
        }
    }
}
