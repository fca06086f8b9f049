// Stand-in of the MicroREI document scanner control (ProgID GarbeZo.MicroREI), for machines without
// the device and without COM. It implements GarbeZo's MicroREI interface and its events in managed
// code, so CreateObject("GarbeZo.MicroREI") gets it in place of the control.
// - ReadXmlFile loads the configuration from MicroREI.xml in the program's folder; its element
//   FrontInkjetText is the text the front inkjet prints on each document.
// - AcquireSingle writes the front image of one document (a 100-dpi grey TIFF page with the printed
//   text drawn on it, written with LibTiff.NET) to the temporary folder and raises DocumentAcquired with that file.
// - Results are 0 on success and a negative code on failure, with the reason in GetLastError.
//   There are no MICR, OCR or barcode modules: those members report that.
namespace MicroREIStub
{
    using System;
    using System.Drawing;
    using System.IO;
    using System.Runtime.InteropServices;
    using System.Xml.Linq;
    using BitMiracle.LibTiff.Classic;
    using GarbeZo;

    [ProgId("GarbeZo.MicroREI")]
    public class MicroREIDevice : MicroREI
    {
        public const int Ok = 0;
        public const int ErrNotOpen = -1;
        public const int ErrNoConfiguration = -2;
        public const int ErrConfigurationFile = -3;
        public const int ErrNotAvailable = -4;

        /// <summary>The configuration file of the device, read by ReadXmlFile and written by WriteXmlFile.</summary>
        public static readonly string ConfigurationFile = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "MicroREI.xml");
        const string FrontInkjetText = "FrontInkjetText";

        bool open;
        string printText;   // null until a configuration is loaded
        string lastError = "";
        int documentCounter;

        public event _DMicroREIEvents_AsyncOpenDoneEventHandler AsyncOpenDone;
        public event _DMicroREIEvents_AsyncCloseDoneEventHandler AsyncCloseDone;
        public event _DMicroREIEvents_AsyncEjectDoneEventHandler AsyncEjectDone;
        public event _DMicroREIEvents_DocumentAcquiredEventHandler DocumentAcquired;

        int Fail(int code, string message)
        {
            lastError = message;
            return code;
        }

        int NotOpen() => Fail(ErrNotOpen, "The device is not open: call Open first.");
        int NotAvailable(string what) => Fail(ErrNotAvailable, what + " is not available on this device.");

        public int Open()
        {
            open = true;
            return Ok;
        }

        public int Close()
        {
            if (!open) return NotOpen();
            open = false;
            return Ok;
        }

        public int Eject() => open ? Ok : NotOpen();

        public int ReadXmlFile()
        {
            try
            {
                XElement root = XDocument.Load(ConfigurationFile).Root;
                printText = (string)root.Element(FrontInkjetText) ?? "";
                return Ok;
            }
            catch (Exception ex) when (ex is IOException || ex is System.Xml.XmlException)
            {
                return Fail(ErrConfigurationFile, "Configuration file " + ConfigurationFile + ": " + ex.Message);
            }
        }

        public int WriteXmlFile()
        {
            try
            {
                new XDocument(new XElement("MicroREI", new XElement(FrontInkjetText, printText ?? ""))).Save(ConfigurationFile);
                return Ok;
            }
            catch (Exception ex) when (ex is IOException || ex is UnauthorizedAccessException)
            {
                return Fail(ErrConfigurationFile, "Configuration file " + ConfigurationFile + ": " + ex.Message);
            }
        }

        public int AcquireSingle()
        {
            if (!open) return NotOpen();
            if (printText == null) return Fail(ErrNoConfiguration, "No configuration loaded: call ReadXmlFile first.");
            documentCounter++;
            string front = Path.Combine(Path.GetTempPath(), "MicroREI_" + Guid.NewGuid().ToString("N") + ".tif");
            // An A4 sheet at 100 dpi, with the text of the front inkjet near its top edge.
            using (Bitmap page = new Bitmap(827, 1169))
            {
                page.SetResolution(100, 100);
                using (Graphics g = Graphics.FromImage(page))
                using (Font font = new Font(FontFamily.GenericMonospace, 12))
                {
                    g.Clear(Color.White);
                    g.DrawString(printText, font, Brushes.Black, 40, 30);
                }
                WriteGreyTiff(page, front);
            }
            int freeBitmapOnReturn = 0;
            DocumentAcquired?.Invoke(0, 0, front, "", "", "", ref freeBitmapOnReturn, 1, Ok);
            return Ok;
        }

        /// <summary>
        /// Writes the page as an 8-bit grey TIFF that carries its resolution, as the device's images do
        /// (libgdiplus, Mono's Bitmap.Save, leaves the resolution out of a TIFF).
        /// </summary>
        private static void WriteGreyTiff(Bitmap page, string file)
        {
            using (Tiff tif = Tiff.Open(file, "w"))
            {
                tif.SetField(TiffTag.IMAGEWIDTH, page.Width);
                tif.SetField(TiffTag.IMAGELENGTH, page.Height);
                tif.SetField(TiffTag.BITSPERSAMPLE, 8);
                tif.SetField(TiffTag.SAMPLESPERPIXEL, 1);
                tif.SetField(TiffTag.PHOTOMETRIC, Photometric.MINISBLACK);
                tif.SetField(TiffTag.XRESOLUTION, page.HorizontalResolution);
                tif.SetField(TiffTag.YRESOLUTION, page.VerticalResolution);
                tif.SetField(TiffTag.RESOLUTIONUNIT, ResUnit.INCH);
                byte[] row = new byte[page.Width];
                for (int y = 0; y < page.Height; y++)
                {
                    for (int x = 0; x < page.Width; x++)
                        row[x] = (byte)(page.GetPixel(x, y).GetBrightness() * 255);
                    tif.WriteScanline(row, y);
                }
            }
        }

        public int AcquireLoop() => NotAvailable("AcquireLoop");
        public int AcquireMultiThread() => NotAvailable("AcquireMultiThread");

        public int AsyncOpen()
        {
            AsyncOpenDone?.Invoke(Open());
            return Ok;
        }

        public int AsyncClose()
        {
            AsyncCloseDone?.Invoke(Close());
            return Ok;
        }

        public int AsyncEject()
        {
            AsyncEjectDone?.Invoke(Eject());
            return Ok;
        }

        public int AsyncAcquireSingle() => AcquireSingle();
        public int AsyncAcquireLoop() => NotAvailable("AsyncAcquireLoop");
        public int AsyncAcquireMultiThread() => NotAvailable("AsyncAcquireMultiThread");
        // Acquisition ends within AcquireSingle, so there is none to stop, suspend or resume;
        // the stand-in shows no window that would need the caller's.
        public void AsyncStopAcquisition() { }
        public void AsyncSuspendAcquisition() { }
        public void AsyncResumeAcquisition() { }
        public void SetMainWindowHandle(int mainWindowHandle) { }

        public string GetLastError() => lastError;
        public int GetDocumentCounter() => documentCounter;
        public string GetDeviceName() => "MicroREI stand-in";
        public string GetSerialNumber() => "0";
        public int GetProductId() => 0;
        public int GetProductDescriptor() => 0;
        public int GetDriverVersion() => 0;
        public int GetModuleLanguage() => 0;
        public string GetBitstreamVersion() => "";
        public string GetFirmwareVersion() => "";
        public string GetModuleVersion() => "";
        public string GetReiEngineVersion() => "";
        public string GetReiImageVersion() => "";
        public string GetReiCmc7DecoderVersion() => "";
        public string GetReiE13bDecoderVersion() => "";
        public string GetReiTextOcrVersion() => "";
        public string GetReiBarcodeOcrVersion() => "";
        public string GetReiTij25Version() => "";
        public string GetReiCameraVersion() => "";
        public string GetReiLoggerVersion() => "";
        public string GetReiPdfOcrVersion() => "";

        public int IsDeviceConnected() => 1;
        public int IsFeederEnabled() => 1;
        public int IsPaperReady() => open ? 1 : 0;
        public int IsFrontInkjetEnabled() => string.IsNullOrEmpty(printText) ? 0 : 1;
        public int IsBackInkjetEnabled() => 0;
        public int IsTij25InkjetEnabled() => 0;
        public int IsMicrEnabled() => 0;
        public int IsReiImageLoaded() => 1;
        public int IsReiImageEnabled() => 1;
        public int IsReiCmc7DecoderLoaded() => 0;
        public int IsReiCmc7DecoderEnabled() => 0;
        public int IsReiE13bDecoderLoaded() => 0;
        public int IsReiE13bDecoderEnabled() => 0;
        public int IsReiTextOcrLoaded() => 0;
        public int IsReiTextOcrEnabled() => 0;
        public int IsReiBarcodeOcrLoaded() => 0;
        public int IsRei1DBarcodeOcrEnabled() => 0;
        public int IsRei2DBarcodeOcrEnabled() => 0;
        public int IsReiPdfOcrLoaded() => 0;
        public int IsReiPdfOcrEnabled() => 0;

        public string GetDecodedCmc7String(int docNum) => NotDecoded("CMC7");
        public string GetDecodedE13bString(int docNum) => NotDecoded("E13B");
        public string GetDecodedLineOcr(int docNum, string fieldName) => NotDecoded("OCR");
        public int GetDecodedBarcodeSubFields(int docNum, string fieldName) => NotAvailable("Barcode decoding");
        public string GetDecodedBarcodeSubFieldContent(int docNum, string fieldName, int subFieldIndex) => NotDecoded("Barcode");

        string NotDecoded(string what)
        {
            NotAvailable(what + " decoding");
            return "";
        }
    }
}
