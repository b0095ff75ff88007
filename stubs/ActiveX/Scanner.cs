// Stand-in for the scanner component (the vendor's control and device driver behind CLSID
// 98a09043-9ead-11d1-8f31-00609773d6b9), which is not to be had here. It scans from a page image:
// the file named by the environment variable EZSCAN_PAGE, at that file's resolution. The scanners
// it knows are the image files in that file's folder; choosing one scans from that file.
namespace ScannerStandIn
{
    using System;
    using System.Collections.Generic;
    using System.Drawing;
    using System.Drawing.Imaging;
    using System.IO;
    using System.Linq;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    using System.Windows.Forms;
    using AxEZSCANLib;
    using EZSCANLib;

    [Guid("98a09043-9ead-11d1-8f31-00609773d6b9"), ClassInterface(ClassInterfaceType.None)]
    public class Scanner : _DEzScan, IConnectionPointContainer, IConnectionPoint
    {
        public const int NoPage = 1;
        public const int AreaOutsidePage = 2;
        public const int Cancelled = 3;
        public const int NotAvailable = 4;
        private const int PixelTypeColour = 2;
        private const int ConnectENoConnection = unchecked((int)0x80040200);
        private static readonly string[] ImageExtensions = { ".bmp", ".gif", ".jpg", ".jpeg", ".png", ".tif", ".tiff" };

        private readonly Dictionary<int, _DEzScanEvents> sinks = new Dictionary<int, _DEzScanEvents>();
        private readonly Dictionary<int, string> caps = new Dictionary<int, string>();
        private int nextCookie = 1;
        private string page = Environment.GetEnvironmentVariable("EZSCAN_PAGE");

        public stdole.StdPicture Picture { get; set; }
        public int PixelWidth { get; set; }
        public int PixelHeight { get; set; }
        public int PixelType { get; set; }
        public bool ADF { get; set; }
        public bool Indicator { get; set; }
        public bool ShowUI { get; set; } = true;
        public short ADFWaitSec { get; set; }
        public short ADFPage { get; set; }
        public bool Log { get; set; }
        public int Bitmap { get; set; }
        public bool SaveFile { get; set; }
        public string SaveFileName { get; set; }
        public string AppName { get; set; }
        public int XDPI { get; set; }
        public int YDPI { get; set; }
        public double XOffset { get; set; }
        public double YOffset { get; set; }
        public double InchWidth { get; set; }
        public double InchHeight { get; set; }
        public int LastError { get; set; }
        public bool DisableErrMsg { get; set; }
        public int Depth { get; set; }
        public bool EnableHistgram { get; set; }
        public int Contrast { get; set; }
        public int Brightness { get; set; }
        public int Threshold { get; set; }
        public int MsgPomp { get; set; }
        public bool GoSample { get; set; }
        public int BandMode { get; set; }
        public short Pending { get; set; }
        public int DisableDSError { get; set; }
        public string DSErrorMsg { get; set; }
        public string LogDir { get; set; }
        public int JpegQuality { get; set; }
        public int ScanStatus { get; set; }
        public string ImageFileDir { get; set; }

        /// <summary>
        /// Takes the whole page with ShowUI on, else the area XOffset, YOffset, InchWidth,
        /// InchHeight (inches); colour for PixelType 2, grey otherwise. Fires EndScan either way.
        /// </summary>
        public int StartScan(int mode)
        {
            Bitmap source;
            try
            {
                source = new Bitmap(this.page);
            }
            catch (Exception)
            {
                return this.EndScan(NoPage, 0);
            }
            using (source)
            {
                Rectangle area = new Rectangle(Point.Empty, source.Size);
                if (!this.ShowUI)
                {
                    area = Rectangle.Round(new RectangleF(
                        (float)(this.XOffset * source.HorizontalResolution), (float)(this.YOffset * source.VerticalResolution),
                        (float)(this.InchWidth * source.HorizontalResolution), (float)(this.InchHeight * source.VerticalResolution)));
                    if (area.Width <= 0 || area.Height <= 0 || !new Rectangle(Point.Empty, source.Size).Contains(area))
                    {
                        return this.EndScan(AreaOutsidePage, 0);
                    }
                }
                Bitmap image = new Bitmap(area.Width, area.Height, PixelFormat.Format24bppRgb);
                image.SetResolution(source.HorizontalResolution, source.VerticalResolution);
                using (Graphics graphics = Graphics.FromImage(image))
                using (ImageAttributes attributes = new ImageAttributes())
                {
                    if (this.PixelType != PixelTypeColour)
                    {
                        float[] red = { 0.299f, 0.299f, 0.299f, 0, 0 };
                        float[] green = { 0.587f, 0.587f, 0.587f, 0, 0 };
                        float[] blue = { 0.114f, 0.114f, 0.114f, 0, 0 };
                        attributes.SetColorMatrix(new ColorMatrix(new[] { red, green, blue, new float[] { 0, 0, 0, 1, 0 }, new float[] { 0, 0, 0, 0, 1 } }));
                    }
                    graphics.DrawImage(source, new Rectangle(Point.Empty, area.Size), area.X, area.Y, area.Width, area.Height, GraphicsUnit.Pixel, attributes);
                }
                this.Picture = new ImagePicture(image);
                this.PixelWidth = image.Width;
                this.PixelHeight = image.Height;
                this.XDPI = (int)Math.Round(source.HorizontalResolution);
                this.YDPI = (int)Math.Round(source.VerticalResolution);
            }
            return this.EndScan(0, 1);
        }

        public int Init() => this.LastError = NotAvailable;

        public void ScannerInfoDlg()
        {
        }

        public int CloseDS()
        {
            foreach (_DEzScanEvents sink in this.sinks.Values.ToList())
            {
                sink.ClosedDS();
            }
            return 0;
        }

        public string GetScannerList(short no) => no >= 0 && no < this.Scanners().Length ? this.Scanners()[no] : "";

        public void CancelScan()
        {
        }

        public int SelectScannerNo(int scanner_no) => this.LastError = NotAvailable;

        public int SelectScannerName(string szScannerName) => this.LastError = NotAvailable;

        /// <summary>
        /// Shows the scanners it knows and keeps the one chosen with OK.
        /// </summary>
        public int SelectScanner()
        {
            using (Form dialog = new Form { Text = "SelectScanner", FormBorderStyle = FormBorderStyle.FixedDialog })
            {
                ListBox list = new ListBox { Dock = DockStyle.Fill };
                list.Items.AddRange(this.Scanners());
                list.SelectedItem = this.GetCurrentScanner();
                Button ok = new Button { Text = "OK", Dock = DockStyle.Bottom, DialogResult = DialogResult.OK };
                dialog.Controls.Add(list);
                dialog.Controls.Add(ok);
                dialog.AcceptButton = ok;
                if (dialog.ShowDialog() != DialogResult.OK || list.SelectedItem == null)
                {
                    return this.LastError = Cancelled;
                }
                this.page = Path.Combine(Path.GetDirectoryName(this.page), (string)list.SelectedItem);
                return 0;
            }
        }

        public bool GetCap(int Operation, int id, ref string outbuf)
        {
            string value;
            if (!this.caps.TryGetValue(id, out value))
            {
                return false;
            }
            outbuf = value;
            return true;
        }

        public bool SetCap(int Operation, int id, string input)
        {
            this.caps[id] = input;
            return true;
        }

        public bool HistgramDlg() => false;

        public string GetVersion() => "Scanner stand-in " + typeof(Scanner).Assembly.GetName().Version;

        public string GetCurrentScanner() => string.IsNullOrEmpty(this.page) ? "" : Path.GetFileName(this.page);

        public int CheckEnv(int mode) => this.LastError = File.Exists(this.page) ? 0 : NoPage;

        public int SelectScannerEx() => this.LastError = NotAvailable;

        public int ImageEffect(int iCmd, double dVal1, double dVal2, double dVal3) => this.LastError = NotAvailable;

        public int LoadImageFile(string szFileName) => this.LastError = NotAvailable;

        public int SaveImageFile(string szFileName) => this.LastError = NotAvailable;

        public string STI(int command, string arg1, string arg2) => "";

        public void AboutBox()
        {
            MessageBox.Show(this.GetVersion(), "AboutBox");
        }

        public void EnumConnectionPoints(out IEnumConnectionPoints ppEnum)
        {
            ppEnum = null;
        }

        public void FindConnectionPoint(ref Guid riid, out IConnectionPoint ppCP)
        {
            if (riid != typeof(_DEzScanEvents).GUID)
            {
                throw new COMException("No connection point for " + riid, ConnectENoConnection);
            }
            ppCP = this;
        }

        public void GetConnectionInterface(out Guid pIID)
        {
            pIID = typeof(_DEzScanEvents).GUID;
        }

        public void GetConnectionPointContainer(out IConnectionPointContainer ppCPC)
        {
            ppCPC = this;
        }

        public void Advise(object pUnkSink, out int pdwCookie)
        {
            pdwCookie = this.nextCookie++;
            // A sink that does not implement _DEzScanEvents makes this cast throw
            // InvalidCastException, where a COM connection point would return
            // CONNECT_E_CANNOTCONNECT.
            this.sinks.Add(pdwCookie, (_DEzScanEvents)pUnkSink);
        }

        public void Unadvise(int dwCookie)
        {
            // An unknown or already removed cookie is silently ignored here, where a COM
            // connection point returns CONNECT_E_NOCONNECTION.
            this.sinks.Remove(dwCookie);
        }

        public void EnumConnections(out IEnumConnections ppEnum)
        {
            ppEnum = null;
        }

        private int EndScan(int result, int pages)
        {
            this.LastError = result;
            foreach (_DEzScanEvents sink in this.sinks.Values.ToList())
            {
                sink.EndScan(result, pages);
            }
            return result;
        }

        private string[] Scanners()
        {
            if (string.IsNullOrEmpty(this.page) || !Directory.Exists(Path.GetDirectoryName(Path.GetFullPath(this.page))))
            {
                return new string[0];
            }
            return Directory.GetFiles(Path.GetDirectoryName(Path.GetFullPath(this.page)))
                .Where(f => ImageExtensions.Contains(Path.GetExtension(f).ToLowerInvariant()))
                .Select(Path.GetFileName).OrderBy(f => f).ToArray();
        }
    }
}
