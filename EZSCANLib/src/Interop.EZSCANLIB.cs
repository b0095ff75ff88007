namespace EZSCANLib {
    using System.Runtime.InteropServices;
    
    
    /// <summary>
    ///    _DEzScanEvents_SinkHelper
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class _DEzScanEvents_SinkHelper : _DEzScanEvents {
        
        /// @cond EXCLUDE 
        public _DEzScanEvents_EndScanEventHandler m_EndScanDelegate;
        
        /// <summary>
        /// Each helper is created for a single event, so at most one of these four delegate fields
        /// is set on any instance.
        /// </summary>
        public _DEzScanEvents_ClosedDSEventHandler m_ClosedDSDelegate;
        
        public _DEzScanEvents_BandBmpEventHandler m_BandBmpDelegate;
        
        public _DEzScanEvents_BandDataEventHandler m_BandDataDelegate;
        
        /// <summary>
        /// Cookie returned by Advise for this helper; zero until the provider stores the real value
        /// right after Advise succeeds.
        /// </summary>
        public int m_dwCookie;
        /// @endcond 
        
        public void EndScan(int result, int page) {
            // Events for which this helper holds no delegate arrive here too, because the control
            // calls every method on every advised sink; the null check turns those calls into
            // no-ops.
            if ((this.m_EndScanDelegate != null)) {
                this.m_EndScanDelegate(result, page);
            }
        }
        
        public void ClosedDS() {
            if ((this.m_ClosedDSDelegate != null)) {
                this.m_ClosedDSDelegate();
            }
        }
        
        /// <summary>
        /// The hBitmap argument is an OLE handle passed through as a plain int, so whatever owns
        /// that handle is not decided by this method.
        /// </summary>
        public void BandBmp(int offset_y, int total_y, int width, int height, int hBitmap) {
            if ((this.m_BandBmpDelegate != null)) {
                this.m_BandBmpDelegate(offset_y, total_y, width, height, hBitmap);
            }
        }
        
        /// <summary>
        /// pDatInfo and pDat are passed by reference, so any value the handler writes back reaches
        /// the control's side of the call.
        /// </summary>
        public void BandData(int offset_y, int total_y, int width, int height, ref string pDatInfo, ref string pDat) {
            if ((this.m_BandDataDelegate != null)) {
                this.m_BandDataDelegate(offset_y, total_y, width, height, ref pDatInfo, ref pDat);
            }
        }
        
        /// <summary>
        /// Internal so that sink helpers are only created by the event provider, which sets the
        /// cookie and a single delegate right after construction.
        /// </summary>
        internal _DEzScanEvents_SinkHelper() {
            this.m_dwCookie = 0;
            this.m_EndScanDelegate = null;
            this.m_ClosedDSDelegate = null;
            this.m_BandBmpDelegate = null;
            this.m_BandDataDelegate = null;
        }
    }
    
    /// <summary>
    /// ComVisible(false) keeps these delegate types out of COM; they are only called from managed
    /// code through the sink helper.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DEzScanEvents_EndScanEventHandler(int result, int page);
    
    [ComVisible(false)]
    public delegate void _DEzScanEvents_ClosedDSEventHandler();
    
    /// <summary>
    /// The handle is marshalled as a 32-bit int, matching the int parameter of BandBmp on the event
    /// interface.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DEzScanEvents_BandBmpEventHandler(int offset_y, int total_y, int width, int height, [ComAliasName("stdole.OLE_HANDLE")] int hBitmap);

    /// <summary>
    /// Both strings are BSTR references, matching the BandData signature on the event interface;
    /// the handler may replace them.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DEzScanEvents_BandDataEventHandler(int offset_y, int total_y, int width, int height, [MarshalAs(UnmanagedType.BStr)] ref string pDatInfo, [MarshalAs(UnmanagedType.BStr)] ref string pDat);
    /// @cond EXCLUDE 

    /// <summary>
    /// _DEzScanEvents_EventProvider
    /// </summary>
    internal sealed class _DEzScanEvents_EventProvider : _DEzScanEvents_Event, System.IDisposable {
        
        /// <summary>
        /// Set once in the constructor and kept for the provider's lifetime, so the connection
        /// point can be looked up again after it has been released.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;

        /// <summary>
        /// One entry per subscribed handler, in subscription order; null whenever no connection
        /// point is held.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;

        /// <summary>
        /// Null until the first subscription and again after the last removal; a non-null value
        /// means the list above is non-null too.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;

        /// <summary>
        /// Called under the instance lock by an add_* method whenever no connection point is held;
        /// it assumes the container set in the constructor is not null.
        /// </summary>
        private void Init() {
            System.Runtime.InteropServices.ComTypes.IConnectionPoint tempConnectionPoint = null;
            System.Guid tempGUID = typeof(_DEzScanEvents).GUID;
            // The event interface's id is asked of the container; the returned connection point is
            // the one every sink helper is advised on.
            this.m_ConnectionPointContainer.FindConnectionPoint(ref tempGUID, out tempConnectionPoint);
            this.m_ConnectionPoint = tempConnectionPoint;
            // A fresh, empty list is made on every Init, so helpers from before a full release are
            // never carried over.
            this.m_aEventSinkHelpers = new System.Collections.ArrayList();
        }
        
        public void add_EndScan(_DEzScanEvents_EndScanEventHandler h) {
            // Locking on this instance serialises every add_* and remove_* call, so the list, the
            // connection point and the lazy Init never change under two threads at once.
            System.Threading.Monitor.Enter(this);
            try {
                // The connection point is looked up lazily on the first subscription, and again
                // after the last handler has been removed and the point released.
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                EZSCANLib._DEzScanEvents_SinkHelper tempSinkHelper = new EZSCANLib._DEzScanEvents_SinkHelper();
                int tempCookie = 0;
                // Each handler gets its own sink helper and its own Advise cookie; the control
                // calls every advised sink, and each helper forwards only the one delegate it
                // holds.
                this.m_ConnectionPoint.Advise(tempSinkHelper, out tempCookie);
                // The cookie is stored on the helper because Unadvise in the matching remove_*
                // call needs exactly this value to cut this one connection.
                tempSinkHelper.m_dwCookie = tempCookie;
                tempSinkHelper.m_EndScanDelegate = h;
                this.m_aEventSinkHelpers.Add(tempSinkHelper);
            }
            finally {
                // Exit runs in finally, so a failing Init or Advise still releases the lock; when
                // Advise fails, the helper is never added to the list.
                System.Threading.Monitor.Exit(this);
            }
        }
        
        public void remove_EndScan(_DEzScanEvents_EndScanEventHandler h) {
            System.Threading.Monitor.Enter(this);
            try {
                // The list is null before the first add and after the last removal, so removing a
                // handler that was never added does nothing instead of throwing.
                if ((this.m_aEventSinkHelpers != null)) {
                    int tempCount = this.m_aEventSinkHelpers.Count;
                    for (int tempIndex = 0; (tempIndex < tempCount); tempIndex = (tempIndex + 1)) {
                        EZSCANLib._DEzScanEvents_SinkHelper tempSinkHelper = ((EZSCANLib._DEzScanEvents_SinkHelper)(this.m_aEventSinkHelpers[tempIndex]));
                        // Only the first helper whose EndScan delegate equals h is detached;
                        // adding the same handler twice creates two helpers, so it takes two
                        // removals to stop both callbacks.
                        if (((tempSinkHelper.m_EndScanDelegate != null) 
                                    && tempSinkHelper.m_EndScanDelegate.Equals(h))) {
                            // The helper is removed from the list before Unadvise, so the list no
                            // longer holds a sink whose connection is being torn down; the loop
                            // breaks right after, so the shifted indices are never read.
                            this.m_aEventSinkHelpers.RemoveAt(tempIndex);
                            this.m_ConnectionPoint.Unadvise(tempSinkHelper.m_dwCookie);
                            // When the list held exactly one helper before this removal, the
                            // connection point is released and both fields are reset to null, so
                            // the next add_* call runs Init again and re-queries the container.
                            if ((tempCount == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Works like add_EndScan: a dedicated helper and cookie for this handler, with the
        /// connection point fetched first if none is held.
        /// </summary>
        public void add_ClosedDS(_DEzScanEvents_ClosedDSEventHandler h) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                EZSCANLib._DEzScanEvents_SinkHelper tempSinkHelper = new EZSCANLib._DEzScanEvents_SinkHelper();
                int tempCookie = 0;
                this.m_ConnectionPoint.Advise(tempSinkHelper, out tempCookie);
                tempSinkHelper.m_dwCookie = tempCookie;
                tempSinkHelper.m_ClosedDSDelegate = h;
                this.m_aEventSinkHelpers.Add(tempSinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Works like remove_EndScan: only the first matching ClosedDS helper is detached, and the
        /// connection point is released once the list would be empty.
        /// </summary>
        public void remove_ClosedDS(_DEzScanEvents_ClosedDSEventHandler h) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int tempCount = this.m_aEventSinkHelpers.Count;
                    for (int tempIndex = 0; (tempIndex < tempCount); tempIndex = (tempIndex + 1)) {
                        EZSCANLib._DEzScanEvents_SinkHelper tempSinkHelper = ((EZSCANLib._DEzScanEvents_SinkHelper)(this.m_aEventSinkHelpers[tempIndex]));
                        if (((tempSinkHelper.m_ClosedDSDelegate != null) 
                                    && tempSinkHelper.m_ClosedDSDelegate.Equals(h))) {
                            this.m_aEventSinkHelpers.RemoveAt(tempIndex);
                            this.m_ConnectionPoint.Unadvise(tempSinkHelper.m_dwCookie);
                            if ((tempCount == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Works like add_EndScan, with the helper holding only the BandBmp delegate.
        /// </summary>
        public void add_BandBmp(_DEzScanEvents_BandBmpEventHandler h) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                EZSCANLib._DEzScanEvents_SinkHelper tempSinkHelper = new EZSCANLib._DEzScanEvents_SinkHelper();
                int tempCookie = 0;
                this.m_ConnectionPoint.Advise(tempSinkHelper, out tempCookie);
                tempSinkHelper.m_dwCookie = tempCookie;
                tempSinkHelper.m_BandBmpDelegate = h;
                this.m_aEventSinkHelpers.Add(tempSinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Works like remove_EndScan; handlers on other events stay connected unless this was the
        /// only helper left.
        /// </summary>
        public void remove_BandBmp(_DEzScanEvents_BandBmpEventHandler h) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int tempCount = this.m_aEventSinkHelpers.Count;
                    for (int tempIndex = 0; (tempIndex < tempCount); tempIndex = (tempIndex + 1)) {
                        EZSCANLib._DEzScanEvents_SinkHelper tempSinkHelper = ((EZSCANLib._DEzScanEvents_SinkHelper)(this.m_aEventSinkHelpers[tempIndex]));
                        if (((tempSinkHelper.m_BandBmpDelegate != null) 
                                    && tempSinkHelper.m_BandBmpDelegate.Equals(h))) {
                            this.m_aEventSinkHelpers.RemoveAt(tempIndex);
                            this.m_ConnectionPoint.Unadvise(tempSinkHelper.m_dwCookie);
                            if ((tempCount == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Works like add_EndScan, with the helper holding only the BandData delegate.
        /// </summary>
        public void add_BandData(_DEzScanEvents_BandDataEventHandler h) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint == null)) {
                    this.Init();
                }
                EZSCANLib._DEzScanEvents_SinkHelper tempSinkHelper = new EZSCANLib._DEzScanEvents_SinkHelper();
                int tempCookie = 0;
                this.m_ConnectionPoint.Advise(tempSinkHelper, out tempCookie);
                tempSinkHelper.m_dwCookie = tempCookie;
                tempSinkHelper.m_BandDataDelegate = h;
                this.m_aEventSinkHelpers.Add(tempSinkHelper);
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        /// <summary>
        /// Works like remove_EndScan; handlers on other events stay connected unless this was the
        /// only helper left.
        /// </summary>
        public void remove_BandData(_DEzScanEvents_BandDataEventHandler h) {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_aEventSinkHelpers != null)) {
                    int tempCount = this.m_aEventSinkHelpers.Count;
                    for (int tempIndex = 0; (tempIndex < tempCount); tempIndex = (tempIndex + 1)) {
                        EZSCANLib._DEzScanEvents_SinkHelper tempSinkHelper = ((EZSCANLib._DEzScanEvents_SinkHelper)(this.m_aEventSinkHelpers[tempIndex]));
                        if (((tempSinkHelper.m_BandDataDelegate != null) 
                                    && tempSinkHelper.m_BandDataDelegate.Equals(h))) {
                            this.m_aEventSinkHelpers.RemoveAt(tempIndex);
                            this.m_ConnectionPoint.Unadvise(tempSinkHelper.m_dwCookie);
                            if ((tempCount == 1)) {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                                this.m_ConnectionPoint = null;
                                this.m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
        }
        
        // The events of _DEzScanEvents_Event, each handed to the add_* and remove_* methods above.
        event _DEzScanEvents_EndScanEventHandler _DEzScanEvents_Event.EndScan {
            add { this.add_EndScan(value); }
            remove { this.remove_EndScan(value); }
        }
        
        event _DEzScanEvents_ClosedDSEventHandler _DEzScanEvents_Event.ClosedDS {
            add { this.add_ClosedDS(value); }
            remove { this.remove_ClosedDS(value); }
        }
        
        event _DEzScanEvents_BandBmpEventHandler _DEzScanEvents_Event.BandBmp {
            add { this.add_BandBmp(value); }
            remove { this.remove_BandBmp(value); }
        }
        
        event _DEzScanEvents_BandDataEventHandler _DEzScanEvents_Event.BandData {
            add { this.add_BandData(value); }
            remove { this.remove_BandData(value); }
        }
        
        /// <summary>
        /// The cast throws InvalidCastException at construction if the object passed in does not
        /// implement IConnectionPointContainer, rather than on the first subscription.
        /// </summary>
        public _DEzScanEvents_EventProvider(object container) {
            this.m_ConnectionPointContainer = ((System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)(container));
        }
        
        /// <summary>
        /// Unadvises every sink helper still connected and releases the connection point; a
        /// connection point that fails here does not fail Dispose. After this call the finalizer
        /// will not run for this instance.
        /// </summary>
        public void Dispose() {
            System.Threading.Monitor.Enter(this);
            try {
                if ((this.m_ConnectionPoint != null)) {
                    foreach (EZSCANLib._DEzScanEvents_SinkHelper tempSinkHelper in this.m_aEventSinkHelpers) {
                        this.m_ConnectionPoint.Unadvise(tempSinkHelper.m_dwCookie);
                    }
                    System.Runtime.InteropServices.Marshal.ReleaseComObject(this.m_ConnectionPoint);
                }
            }
            catch (System.Exception) {
            }
            finally {
                System.Threading.Monitor.Exit(this);
            }
            System.GC.SuppressFinalize(this);
        }
    }
    /// @endcond 

    /// <summary>
    ///    _DEzScanEvents
    /// </summary>
    [ComImport(), Guid("98A09042-9EAD-11D1-8F31-00609773D6B9"), TypeLibType(TypeLibTypeFlags.FDispatchable), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface _DEzScanEvents {
        
        //method: EndScan
        //params: [[ Int _result,  Int _page]]
        /// <summary>
        ///EndScan
        /// </summary>
        /// <param name="result">
        /// 結果コード
        /// </param>
        /// <param name="page">
        /// 読み取りページ数
        /// </param>
        [DispId(1)]
        void EndScan(int result, int page);

        
        //method: ClosedDS
        //params: []
        /// <summary>
        ///ClosedDS
        /// </summary>
        [DispId(2)]
        void ClosedDS();

        
        //method: BandBmp
        /// <summary>
        ///BandBmp
        /// </summary>
        /// <param name="offset_y">
        /// 分割バンド画像情報の主走査位置（オフセット）
        /// </param>
        /// <param name="total_y">
        /// 総縦画素数
        /// </param>
        /// <param name="width">
        /// イメージの総横画素数
        /// </param>
        /// <param name="height">
        /// 分割バンド画像の総縦画素数
        /// </param>
        /// <param name="hBitmap">
        /// 分割バンド画像情報のハンドル
        /// </param>
        [DispId(3)]
        void BandBmp(int offset_y, int total_y, int width, int height, [ComAliasName("stdole.OLE_HANDLE")] int hBitmap);

        
        //method: BandData
        /// <summary>
        ///BandData
        /// </summary>
        /// <param name="offset_y">
        /// 分割バンド画像情報の主走査位置（オフセット）
        /// </param>
        /// <param name="total_y">
        /// 総縦画素数
        /// </param>
        /// <param name="width">
        /// イメージの総横画素数
        /// </param>
        /// <param name="height">
        /// 分割バンド画像の総縦画素数
        /// </param>
        /// <param name="pDatInfo">
        /// ビットマップデータに対するポインタへのポインタ
        /// </param>
        /// <param name="pDat">
        /// ビットマップインフォに対するポインタへのポインタ
        /// </param>
        [DispId(4)]
        void BandData(int offset_y, int total_y, int width, int height, [MarshalAs(UnmanagedType.BStr)] ref string pDatInfo, [MarshalAs(UnmanagedType.BStr)] ref string pDat);
    }

    /// <summary>
    ///    _DEzScan
    /// </summary>
    [ComImport(), Guid("98A09041-9EAD-11D1-8F31-00609773D6B9"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable)]
    public interface _DEzScan {
        
        [DispId(3)]
        stdole.StdPicture Picture { get; set; }

        [DispId(4)]
        int PixelWidth { get; set; }

        [DispId(5)]
        int PixelHeight { get; set; }

        [DispId(6)]
        int PixelType { get; set; }

        [DispId(7)]
        bool ADF { get; set; }

        [DispId(8)]
        bool Indicator { get; set; }

        [DispId(9)]
        bool ShowUI { get; set; }

        [DispId(10)]
        short ADFWaitSec { get; set; }

        [DispId(11)]
        short ADFPage { get; set; }

        [DispId(12)]
        bool Log { get; set; }

        [DispId(13)]
        int Bitmap { get; set; }

        [DispId(14)]
        bool SaveFile { get; set; }

        [DispId(15)]
        string SaveFileName { get; set; }

        [DispId(16)]
        string AppName { get; set; }

        [DispId(17)]
        int XDPI { get; set; }

        [DispId(18)]
        int YDPI { get; set; }

        [DispId(19)]
        double XOffset { get; set; }

        [DispId(20)]
        double YOffset { get; set; }

        [DispId(21)]
        double InchWidth { get; set; }

        [DispId(22)]
        double InchHeight { get; set; }

        [DispId(23)]
        int LastError { get; set; }

        [DispId(24)]
        bool DisableErrMsg { get; set; }

        [DispId(25)]
        int Depth { get; set; }

        [DispId(1)]
        bool EnableHistgram { get; set; }

        [DispId(26)]
        int Contrast { get; set; }

        [DispId(27)]
        int Brightness { get; set; }

        [DispId(28)]
        int Threshold { get; set; }

        [DispId(29)]
        int MsgPomp { get; set; }

        [DispId(30)]
        bool GoSample { get; set; }

        [DispId(31)]
        int BandMode { get; set; }

        [DispId(32)]
        short Pending { get; set; }

        [DispId(33)]
        int DisableDSError { get; set; }

        [DispId(34)]
        string DSErrorMsg { get; set; }

        [DispId(35)]
        string LogDir { get; set; }

        [DispId(2)]
        int JpegQuality { get; set; }

        [DispId(36)]
        int ScanStatus { get; set; }

        [DispId(37)]
        string ImageFileDir { get; set; }

        //method: StartScan
        //params: [[Int ]]
        /// <summary>
        ///StartScan
        /// </summary>
        /// <param name="mode">
        /// スキャンモード
        /// </param>
        /// <returns>
        /// 結果コード
        /// </returns>
        [DispId(38)]
        int StartScan(int mode);

        
        //method: Init
        //params: []
        /// <summary>
        ///Init
        /// </summary>
        /// <returns>
        /// 結果コード
        /// </returns>
        [DispId(39)]
        int Init();

        
        //method: ScannerInfoDlg
        //params: []
        /// <summary>
        ///ScannerInfoDlg
        /// </summary>
        [DispId(40)]
        void ScannerInfoDlg();

        
        //method: CloseDS
        //params: []
        /// <summary>
        ///CloseDS
        /// </summary>
        /// <returns>
        /// 結果コード
        /// </returns>
        [DispId(41)]
        int CloseDS();

        
        //method: GetScannerList
        //params: [[ Variant __RETVAL,  Int no]]
        /// <summary>
        ///GetScannerList
        /// </summary>
        /// <param name="no">
        /// 取得要求
        /// </param>
        /// <returns>
        /// スキャナ情報
        /// </returns>
        [DispId(42)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetScannerList(short no);

        
        //method: CancelScan
        //params: []
        /// <summary>
        ///CancelScan
        /// </summary>
        [DispId(43)]
        void CancelScan();

        
        //method: SelectScannerNo
        //params: [[Int ]]
        /// <summary>
        ///SelectScannerNo
        /// </summary>
        /// <param name="scanner_no">
        /// 選択スキャナ
        /// </param>
        /// <returns>
        /// 結果コード
        /// </returns>
        [DispId(44)]
        int SelectScannerNo(int scanner_no);

        
        //method: SelectScannerName
        //params: [[ Int ,  BSTR szScannerName]]
        /// <summary>
        ///SelectScannerName
        /// </summary>
        /// <param name="szScannerName">
        /// 選択スキャナ
        /// </param>
        /// <returns>
        /// 結果コード
        /// </returns>
        [DispId(45)]
        int SelectScannerName([MarshalAs(UnmanagedType.BStr)] string szScannerName);

        
        //method: SelectScanner
        //params: []
        /// <summary>
        ///SelectScanner
        /// </summary>
        /// <returns>
        /// 結果コード
        /// </returns>
        [DispId(46)]
        int SelectScanner();

        
        //method: GetCap
        //params: [[ VariantBool ,  Int Operation,  Int id,  Ref <unknown> outbuf]]
        /// <summary>
        ///GetCap
        /// </summary>
        /// <param name="Operation">
        /// オペレーションコード
        /// </param>
        /// <param name="id">
        /// CAPID
        /// </param>
        /// <param name="outbuf">
        /// 値
        /// </param>
        /// <returns>
        /// 真偽値
        /// </returns>
        [DispId(47)]
        bool GetCap(int Operation, int id, [MarshalAs(UnmanagedType.BStr)] ref string outbuf);

        
        //method: SetCap
        //params: [[ VariantBool ,  Int Operation,  Int id,  BSTR input]]
        /// <summary>
        ///SetCap
        /// </summary>
        /// <param name="Operation">
        /// オペレーションコード
        /// </param>
        /// <param name="id">
        /// CAPID
        /// </param>
        /// <param name="input">
        /// 値
        /// </param>
        /// <returns>
        /// 真偽値
        /// </returns>
        [DispId(48)]
        bool SetCap(int Operation, int id, [MarshalAs(UnmanagedType.BStr)] string input);

        
        //method: HistgramDlg
        //params: []
        /// <summary>
        ///HistgramDlg
        /// </summary>
        /// <returns>
        /// 真偽値
        /// </returns>
        [DispId(49)]
        bool HistgramDlg();

        
        //method: GetVersion
        //params: [[ Variant __RETVAL]]
        /// <summary>
        ///GetVersion
        /// </summary>
        /// <returns>
        /// バージョン情報
        /// </returns>
        [DispId(50)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetVersion();

        
        //method: GetCurrentScanner
        //params: [[ Variant __RETVAL]]
        /// <summary>
        ///GetCurrentScanner
        /// </summary>
        /// <returns>
        /// 選択スキャナ情報
        /// </returns>
        [DispId(51)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetCurrentScanner();

        
        //method: CheckEnv
        //params: [[Int ]]
        /// <summary>
        ///CheckEnv
        /// </summary>
        /// <param name="mode">
        /// モード
        /// </param>
        /// <returns>
        /// 結果コード
        /// </returns>
        [DispId(52)]
        int CheckEnv(int mode);

        
        //method: SelectScannerEx
        //params: []
        /// <summary>
        ///SelectScannerEx
        /// </summary>
        /// <returns>
        /// 結果コード
        /// </returns>
        [DispId(53)]
        int SelectScannerEx();

        
        //method: ImageEffect
        //params: [[[in] long ,  Int iCmd,  Double dVal1,  Double dVal2,  Double dVal3]]
        /// <summary>
        ///ImageEffect
        /// </summary>
        /// <param name="iCmd">
        /// エフェクトモード
        /// </param>
        /// <param name="dVal1">
        /// パラメータ１
        /// </param>
        /// <param name="dVal2">
        /// パラメータ２
        /// </param>
        /// <param name="dVal3">
        /// パラメータ３
        /// </param>
        /// <returns>
        /// 結果コード
        /// </returns>
        [DispId(54)]
        int ImageEffect(int iCmd, double dVal1, double dVal2, double dVal3);

        
        //method: LoadImageFile
        //params: [[Int  BSTR szFileName]]
        /// <summary>
        ///LoadImageFile
        /// </summary>
        /// <param name="szFileName">
        /// ファイルパス
        /// </param>
        /// <returns>
        /// 結果コード
        /// </returns>
        [DispId(55)]
        int LoadImageFile([MarshalAs(UnmanagedType.BStr)] string szFileName);

        
        //method: SaveImageFile
        //params: [[Int  BSTR szFileName]]
        /// <summary>
        ///SaveImageFile
        /// </summary>
        /// <param name="szFileName">
        /// ファイルパス
        /// </param>
        /// <returns>
        /// 結果コード
        /// </returns>
        [DispId(56)]
        int SaveImageFile([MarshalAs(UnmanagedType.BStr)] string szFileName);

        
        //method: STI
        //params: [[ Variant __RETVAL,  Int command,  BSTR arg1,  BSTR arg2]]
        /// <summary>
        ///STI
        /// </summary>
        /// <param name="command">
        /// コマンド
        /// </param>
        /// <param name="arg1">
        /// 引数1
        /// </param>
        /// <param name="arg2">
        /// 引数2
        /// </param>
        /// <returns>
        /// リターンコード
        /// </returns>
        [DispId(57)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string STI(int command, [MarshalAs(UnmanagedType.BStr)] string arg1, [MarshalAs(UnmanagedType.BStr)] string arg2);

        
        //method: AboutBox
        //params: []
        [DispId(-552)]
        void AboutBox();
    }

    /// <summary>
    ///    EzScan
    /// </summary>
    [ComImport(), Guid("98A09041-9EAD-11D1-8F31-00609773D6B9"), CoClass(typeof(EzScanClass))]
    public interface EzScan : _DEzScan, _DEzScanEvents_Event {
    }

    /// <summary>
    ///    _DEzScanEvents_Event
    /// </summary>
    [ComEventInterface(typeof(_DEzScanEvents), typeof(_DEzScanEvents_EventProvider)), ComVisible(false), TypeLibType(TypeLibTypeFlags.FHidden)]
    public interface _DEzScanEvents_Event {
        event _DEzScanEvents_EndScanEventHandler EndScan;

        event _DEzScanEvents_ClosedDSEventHandler ClosedDS;

        event _DEzScanEvents_BandBmpEventHandler BandBmp;

        event _DEzScanEvents_BandDataEventHandler BandData;
    }

    /// <summary>
    ///    EzScanClass
    /// </summary>
    [Guid("98A09043-9EAD-11D1-8F31-00609773D6B9"), ClassInterface(ClassInterfaceType.None), ComSourceInterfaces("EZSCANLib._DEzScanEvents\0\0"), TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate | System.Runtime.InteropServices.TypeLibTypeFlags.FLicensed | System.Runtime.InteropServices.TypeLibTypeFlags.FControl)]
    [ComImport()]
    public class EzScanClass : _DEzScan, EzScan, _DEzScanEvents_Event {
        
        [DispId(3)]
        public virtual extern stdole.StdPicture Picture { get; set; }

        [DispId(4)]
        public virtual extern int PixelWidth { get; set; }

        [DispId(5)]
        public virtual extern int PixelHeight { get; set; }

        [DispId(6)]
        public virtual extern int PixelType { get; set; }

        [DispId(7)]
        public virtual extern bool ADF { get; set; }

        [DispId(8)]
        public virtual extern bool Indicator { get; set; }

        [DispId(9)]
        public virtual extern bool ShowUI { get; set; }

        [DispId(10)]
        public virtual extern short ADFWaitSec { get; set; }

        [DispId(11)]
        public virtual extern short ADFPage { get; set; }

        [DispId(12)]
        public virtual extern bool Log { get; set; }

        [DispId(13)]
        public virtual extern int Bitmap { get; set; }

        [DispId(14)]
        public virtual extern bool SaveFile { get; set; }

        [DispId(15)]
        public virtual extern string SaveFileName { get; set; }

        [DispId(16)]
        public virtual extern string AppName { get; set; }

        [DispId(17)]
        public virtual extern int XDPI { get; set; }

        [DispId(18)]
        public virtual extern int YDPI { get; set; }

        [DispId(19)]
        public virtual extern double XOffset { get; set; }

        [DispId(20)]
        public virtual extern double YOffset { get; set; }

        [DispId(21)]
        public virtual extern double InchWidth { get; set; }

        [DispId(22)]
        public virtual extern double InchHeight { get; set; }

        [DispId(23)]
        public virtual extern int LastError { get; set; }

        [DispId(24)]
        public virtual extern bool DisableErrMsg { get; set; }

        [DispId(25)]
        public virtual extern int Depth { get; set; }

        [DispId(1)]
        public virtual extern bool EnableHistgram { get; set; }

        [DispId(26)]
        public virtual extern int Contrast { get; set; }

        [DispId(27)]
        public virtual extern int Brightness { get; set; }

        [DispId(28)]
        public virtual extern int Threshold { get; set; }

        [DispId(29)]
        public virtual extern int MsgPomp { get; set; }

        [DispId(30)]
        public virtual extern bool GoSample { get; set; }

        [DispId(31)]
        public virtual extern int BandMode { get; set; }

        [DispId(32)]
        public virtual extern short Pending { get; set; }

        [DispId(33)]
        public virtual extern int DisableDSError { get; set; }

        [DispId(34)]
        public virtual extern string DSErrorMsg { get; set; }

        [DispId(35)]
        public virtual extern string LogDir { get; set; }

        [DispId(2)]
        public virtual extern int JpegQuality { get; set; }

        [DispId(36)]
        public virtual extern int ScanStatus { get; set; }

        [DispId(37)]
        public virtual extern string ImageFileDir { get; set; }

        public virtual extern event _DEzScanEvents_EndScanEventHandler EndScan;

        public virtual extern event _DEzScanEvents_ClosedDSEventHandler ClosedDS;

        public virtual extern event _DEzScanEvents_BandBmpEventHandler BandBmp;

        public virtual extern event _DEzScanEvents_BandDataEventHandler BandData;

        //method: StartScan
        //params: [[Int ]]
        /// <summary>
        ///StartScan
        /// </summary>
        /// <param name="mode">
        /// スキャンモード
        /// </param>
        /// <returns>
        /// 結果コード
        /// </returns>
        [DispId(38)]
        
        public virtual extern int StartScan(
                    int mode);

        
        //method: Init
        //params: []
        /// <summary>
        ///Init
        /// </summary>
        /// <returns>
        /// 結果コード
        /// </returns>
        [DispId(39)]
        
        public virtual extern int Init();

        
        //method: ScannerInfoDlg
        //params: []
        /// <summary>
        ///ScannerInfoDlg
        /// </summary>
        [DispId(40)]
        
        public virtual extern void ScannerInfoDlg();

        
        //method: CloseDS
        //params: []
        /// <summary>
        ///CloseDS
        /// </summary>
        /// <returns>
        /// 結果コード
        /// </returns>
        [DispId(41)]
        
        public virtual extern int CloseDS();

        
        //method: GetScannerList
        //params: [[ Variant ,  Int no]]
        /// <summary>
        ///GetScannerList
        /// </summary>
        /// <param name="no">
        /// 取得要求
        /// </param>
        /// <returns>
        /// スキャナ情報
        /// </returns>
        [DispId(42)]
        [return: MarshalAs(UnmanagedType.BStr)]
        
        public virtual extern string GetScannerList(
                    short no);

        
        //method: CancelScan
        //params: []
        /// <summary>
        ///CancelScan
        /// </summary>
        [DispId(43)]
        
        public virtual extern void CancelScan();

        
        //method: SelectScannerNo
        //params: [[Int ]]
        /// <summary>
        ///SelectScannerNo
        /// </summary>
        /// <param name="scanner_no">
        /// 選択スキャナ
        /// </param>
        /// <returns>
        /// 結果コード
        /// </returns>
        [DispId(44)]
        
        public virtual extern int SelectScannerNo(
                    int scanner_no);

        
        //method: SelectScannerName
        //params: [[ Int ,  BSTR szScannerName]]
        /// <summary>
        ///SelectScannerName
        /// </summary>
        /// <param name="szScannerName">
        /// 選択スキャナ
        /// </param>
        /// <returns>
        /// 結果コード
        /// </returns>
        [DispId(45)]
        
        public virtual extern int SelectScannerName(
                    [MarshalAs(UnmanagedType.BStr)] string szScannerName);

        
        //method: SelectScanner
        //params: []
        /// <summary>
        ///SelectScanner
        /// </summary>
        /// <returns>
        /// 結果コード
        /// </returns>
        [DispId(46)]
        
        public virtual extern int SelectScanner();

        
        //method: GetCap
        //params: [[ VariantBool ,  Int Operation,  Int id,  Ref <unknown> outbuf]]
        /// <summary>
        ///GetCap
        /// </summary>
        /// <param name="Operation">
        /// オペレーションコード
        /// </param>
        /// <param name="id">
        /// CAPID
        /// </param>
        /// <param name="outbuf">
        /// 値
        /// </param>
        /// <returns>
        /// 真偽値
        /// </returns>
        [DispId(47)]
        
        public virtual extern bool GetCap(
                    int Operation, 
                    int id, 
                    [MarshalAs(UnmanagedType.BStr)] ref string outbuf);

        
        //method: SetCap
        //params: [[ VariantBool ,  Int Operation,  Int id,  BSTR input]]
        /// <summary>
        ///SetCap
        /// </summary>
        /// <param name="Operation">
        /// オペレーションコード
        /// </param>
        /// <param name="id">
        /// CAPID
        /// </param>
        /// <param name="input">
        /// 値
        /// </param>
        /// <returns>
        /// 真偽値
        /// </returns>
        [DispId(48)]
        
        public virtual extern bool SetCap(
                    int Operation, 
                    int id, 
                    [MarshalAs(UnmanagedType.BStr)] string input);

        
        //method: HistgramDlg
        //params: []
        /// <summary>
        ///HistgramDlg
        /// </summary>
        /// <returns>
        /// 真偽値
        /// </returns>
        [DispId(49)]
        
        public virtual extern bool HistgramDlg();

        
        //method: GetVersion
        //params: [[ Variant ]]
        /// <summary>
        ///GetVersion
        /// </summary>
        /// <returns>
        /// バージョン情報
        /// </returns>
        [DispId(50)]
        [return: MarshalAs(UnmanagedType.BStr)]
        
        public virtual extern string GetVersion();

        
        //method: GetCurrentScanner
        //params: [[ Variant ]]
        /// <summary>
        ///GetCurrentScanner
        /// </summary>
        /// <returns>
        /// 選択スキャナ情報
        /// </returns>
        [DispId(51)]
        [return: MarshalAs(UnmanagedType.BStr)]
        
        public virtual extern string GetCurrentScanner();

        
        //method: CheckEnv
        //params: [[Int ]]
        /// <summary>
        ///CheckEnv
        /// </summary>
        /// <param name="mode">
        /// モード
        /// </param>
        /// <returns>
        /// 結果コード
        /// </returns>
        [DispId(52)]
        
        public virtual extern int CheckEnv(
                    int mode);

        
        //method: SelectScannerEx
        //params: []
        /// <summary>
        ///SelectScannerEx
        /// </summary>
        /// <returns>
        /// 結果コード
        /// </returns>
        [DispId(53)]
        
        public virtual extern int SelectScannerEx();

        
        //method: ImageEffect
        //params: [[[in] long ,  Int iCmd,  Double dVal1,  Double dVal2,  Double dVal3]]
        /// <summary>
        ///ImageEffect
        /// </summary>
        /// <param name="iCmd">
        /// エフェクトモード
        /// </param>
        /// <param name="dVal1">
        /// パラメータ１
        /// </param>
        /// <param name="dVal2">
        /// パラメータ２
        /// </param>
        /// <param name="dVal3">
        /// パラメータ３
        /// </param>
        /// <returns>
        /// 結果コード
        /// </returns>
        [DispId(54)]
        
        public virtual extern int ImageEffect(
                    int iCmd, 
                    double dVal1, 
                    double dVal2, 
                    double dVal3);

        
        //method: LoadImageFile
        //params: [[Int  BSTR szFileName]]
        /// <summary>
        ///LoadImageFile
        /// </summary>
        /// <param name="szFileName">
        /// ファイルパス
        /// </param>
        /// <returns>
        /// 結果コード
        /// </returns>
        [DispId(55)]
        
        public virtual extern int LoadImageFile(
                    [MarshalAs(UnmanagedType.BStr)] string szFileName);

        
        //method: SaveImageFile
        //params: [[Int  BSTR szFileName]]
        /// <summary>
        ///SaveImageFile
        /// </summary>
        /// <param name="szFileName">
        /// ファイルパス
        /// </param>
        /// <returns>
        /// 結果コード
        /// </returns>
        [DispId(56)]
        
        public virtual extern int SaveImageFile(
                    [MarshalAs(UnmanagedType.BStr)] string szFileName);

        
        //method: STI
        //params: [[ Variant ,  Int command,  BSTR arg1,  BSTR arg2]]
        /// <summary>
        ///STI
        /// </summary>
        /// <param name="command">
        /// コマンド
        /// </param>
        /// <param name="arg1">
        /// 引数1
        /// </param>
        /// <param name="arg2">
        /// 引数2
        /// </param>
        /// <returns>
        /// リターンコード
        /// </returns>
        [DispId(57)]
        [return: MarshalAs(UnmanagedType.BStr)]
        
        public virtual extern string STI(
                    int command, 
                    [MarshalAs(UnmanagedType.BStr)] string arg1, 
                    [MarshalAs(UnmanagedType.BStr)] string arg2);

        
        //method: AboutBox
        //params: []
        [DispId(-552)]
        
        public virtual extern void AboutBox();
    }
}
