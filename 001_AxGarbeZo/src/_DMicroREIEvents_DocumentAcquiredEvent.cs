/*
 * Bundles the results of one acquired document: two int handle values, four file path strings, a
 * flag, a page count and an error id. All of them sit in public fields, so a handler can read or
 * change them.
 */
namespace AxGarbeZo
{
    public class _DMicroREIEvents_DocumentAcquiredEvent
    {
        public int imgFrontHGlobal;
        public int imgBackHGlobal;
        public string imgFrontFile;
        public string imgBackFile;
        public string micrFile;
        public string ocrFile;
        public int freeBitmapOnReturn;
        public int pageCount;
        public int errId;

        /// <summary>
        /// Copies each argument into the field of the same name, with no checks, so null paths and
        /// zero values are stored exactly as passed.
        /// </summary>
        public _DMicroREIEvents_DocumentAcquiredEvent(int imgFrontHGlobal, int imgBackHGlobal, string imgFrontFile, string imgBackFile, string micrFile, string ocrFile, int freeBitmapOnReturn, int pageCount, int errId)
        {
            this.imgFrontHGlobal = imgFrontHGlobal;
            this.imgBackHGlobal = imgBackHGlobal;
            this.imgFrontFile = imgFrontFile;
            this.imgBackFile = imgBackFile;
            this.micrFile = micrFile;
            this.ocrFile = ocrFile;
            this.freeBitmapOnReturn = freeBitmapOnReturn;
            this.pageCount = pageCount;
            this.errId = errId;
        }
    }
}
