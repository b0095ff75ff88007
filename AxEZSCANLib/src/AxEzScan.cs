/*
 * Wraps an ActiveX scanning control, identified by a fixed class identifier, as a Windows Forms
 * control so it can be placed on forms and driven from .NET code. AxHost creates the COM object
 * and then calls AttachInterfaces, which casts it to the EZSCANLib._DEzScan interface and stores
 * it in ocx. Every public property and method forwards straight to ocx, and throws
 * AxHost.InvalidActiveXStateException while ocx is still null. CreateSink connects an event sink
 * to the control's _DEzScanEvents connection point, and four internal Raise methods fire the
 * public events EndScan, ClosedDS, BandBmp and BandData. DetachSink undoes that connection through
 * the stored cookie when AxHost tears the sink down.
 */
namespace AxEZSCANLib
{
    using System;
    using System.ComponentModel;
    using System.Drawing;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Security.Permissions;
    using System.Windows.Forms;

    /// <summary>
    /// DefaultEvent makes the designer generate an EndScan handler when the control is
    /// double-clicked. ClsidAttribute records the same class identifier that the constructor passes
    /// to AxHost, so changing one string without the other would make them name different COM
    /// classes.
    /// </summary>
    [DefaultEvent("EndScan"), AxHost.ClsidAttribute("{98a09043-9ead-11d1-8f31-00609773d6b9}"), DesignTimeVisible(true)]
    public class AxEzScan : AxHost
    {
        /// <summary>
        /// Typed interface to the live COM object. It is null until AttachInterfaces succeeds, and
        /// every forwarding member checks it first, so a call before creation, or after a failed
        /// cast, raises InvalidActiveXStateException rather than a NullReferenceException.
        /// </summary>
        private EZSCANLib._DEzScan ocx;
        /// <summary>
        /// Sink object handed to the connection point in CreateSink; holding it in a field keeps it
        /// reachable from this wrapper for as long as the connection lasts.
        /// </summary>
        private AxEzScanEventMulticaster eventMulticaster;
        /// <summary>
        /// Cookie returned when the sink is connected; DetachSink uses it to disconnect, and it
        /// stays null if CreateSink failed before assigning it.
        /// </summary>
        private ConnectionPointCookie cookie;
        /// <summary>
        /// Backing delegates for the four public events. They are combined and removed only inside
        /// the synchronized add and remove accessors, and they are read by the matching internal
        /// Raise methods.
        /// </summary>
        private _DEzScanEvents_EndScanEventHandler EndScanEvent;
        private EventHandler ClosedDSEvent;
        private _DEzScanEvents_BandBmpEventHandler BandBmpEvent;
        private _DEzScanEvents_BandDataEventHandler BandDataEvent;

        /// <summary>
        /// Passes the class identifier, without braces, to AxHost, which uses it to create the COM
        /// object; until that has happened and AttachInterfaces has run, ocx is null.
        /// </summary>
        public AxEzScan() : base("98a09043-9ead-11d1-8f31-00609773d6b9")
        {
            // Registers AboutBox so that AxHost can show the control's About dialog, for example
            // from a designer verb. Because AboutBox forwards to ocx, that dialog request throws
            // if it arrives before the control exists.
            base.SetAboutBoxDelegate(new AboutBoxDelegate(this.AboutBox));
        }

        /// <summary>
        /// ComAliasName records that the COM property type is stdole.StdPicture, while .NET callers
        /// see a System.Drawing.Image. Hidden keeps the designer from writing the value into
        /// generated initialization code.
        /// </summary>
        [DispId(3), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), ComAliasName("stdole.StdPicture")]
        public virtual Image Picture
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Picture", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // GetPictureFromIPicture converts the OLE picture object the control returns into
                // a System.Drawing.Image for .NET callers.
                return AxHost.GetPictureFromIPicture(this.ocx.Picture);
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Picture", AxHost.ActiveXInvokeKind.PropertySet);
                }
                // The reverse helper yields an OLE picture, which is cast to stdole.StdPicture
                // because that is the type the interface property accepts.
                this.ocx.Picture = (stdole.StdPicture)AxHost.GetIPictureFromPicture(value);
            }
        }

        /// <summary>
        /// This and the following properties share one pattern. DispId gives the dispatch
        /// identifier of the COM member, and Hidden stops the designer from serializing the value.
        /// The getter and setter each check ocx, and the value passes through unchanged with no
        /// range check here, so any validation is left to the control.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(4)]
        public virtual int PixelWidth
        {
            get
            {
                if (this.ocx == null)
                {
                    // The exception names the property and says whether a get or a set was
                    // attempted, so the caller can see which access happened before the control
                    // existed.
                    throw new AxHost.InvalidActiveXStateException("PixelWidth", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.PixelWidth;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("PixelWidth", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.PixelWidth = value;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(5)]
        public virtual int PixelHeight
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("PixelHeight", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.PixelHeight;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("PixelHeight", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.PixelHeight = value;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(6)]
        public virtual int PixelType
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("PixelType", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.PixelType;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("PixelType", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.PixelType = value;
            }
        }

        /// <summary>
        /// Boolean settings are passed through as true or false with no side effects in this
        /// wrapper; each read asks the control again instead of using a cached copy.
        /// </summary>
        [DispId(7), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool ADF
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ADF", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ADF;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ADF", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ADF = value;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(8)]
        public virtual bool Indicator
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Indicator", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Indicator;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Indicator", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Indicator = value;
            }
        }

        [DispId(9), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool ShowUI
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ShowUI", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ShowUI;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ShowUI", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ShowUI = value;
            }
        }

        /// <summary>
        /// Declared as short, matching the 16-bit type of the interface property. A value outside
        /// -32768 to 32767 cannot reach the control without an explicit cast by the caller, for
        /// example (short)40000 wraps to -25536.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(10)]
        public virtual short ADFWaitSec
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ADFWaitSec", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ADFWaitSec;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ADFWaitSec", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ADFWaitSec = value;
            }
        }

        /// <summary>
        /// Also a 16-bit short, like ADFWaitSec and Pending, with the same range limits.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(11)]
        public virtual short ADFPage
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ADFPage", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ADFPage;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ADFPage", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ADFPage = value;
            }
        }

        [DispId(12), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool Log
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Log", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Log;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Log", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Log = value;
            }
        }

        /// <summary>
        /// Exposed as a plain int, and ComAliasName records the COM alias System.Int32.
        /// Browsable(false) keeps it out of the property grid, unlike every other property here,
        /// which is hidden from serialization but still listed.
        /// </summary>
        [DispId(13), ComAliasName("System.Int32"), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), Browsable(false)]
        public virtual int Bitmap
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Bitmap", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Bitmap;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Bitmap", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Bitmap = value;
            }
        }

        [DispId(14), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool SaveFile
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("SaveFile", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.SaveFile;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("SaveFile", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.SaveFile = value;
            }
        }

        /// <summary>
        /// The string is passed to the control as given, with no check here for null, an empty
        /// value or an invalid path.
        /// </summary>
        [DispId(15), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string SaveFileName
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("SaveFileName", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.SaveFileName;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("SaveFileName", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.SaveFileName = value;
            }
        }

        [DispId(16), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string AppName
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("AppName", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.AppName;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("AppName", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.AppName = value;
            }
        }

        /// <summary>
        /// Resolution is an int with no check here that it is positive; the control decides what a
        /// zero or negative value means.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(17)]
        public virtual int XDPI
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("XDPI", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.XDPI;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("XDPI", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.XDPI = value;
            }
        }

        [DispId(18), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int YDPI
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("YDPI", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.YDPI;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("YDPI", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.YDPI = value;
            }
        }

        /// <summary>
        /// The offset and inch size properties are doubles, while XDPI and YDPI are ints. The
        /// wrapper does no unit conversion between them, so any conversion from inches to pixels
        /// happens inside the control.
        /// </summary>
        [DispId(19), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual double XOffset
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("XOffset", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.XOffset;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("XOffset", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.XOffset = value;
            }
        }

        [DispId(20), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual double YOffset
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("YOffset", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.YOffset;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("YOffset", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.YOffset = value;
            }
        }

        [DispId(21), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual double InchWidth
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("InchWidth", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.InchWidth;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("InchWidth", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.InchWidth = value;
            }
        }

        [DispId(22), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual double InchHeight
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("InchHeight", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.InchHeight;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("InchHeight", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.InchHeight = value;
            }
        }

        /// <summary>
        /// Both accessors forward directly, so a read returns whatever value the control holds at
        /// that moment, and a set replaces it.
        /// </summary>
        [DispId(23), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int LastError
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("LastError", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.LastError;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("LastError", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.LastError = value;
            }
        }

        [DispId(24), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool DisableErrMsg
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("DisableErrMsg", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DisableErrMsg;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("DisableErrMsg", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.DisableErrMsg = value;
            }
        }

        /// <summary>
        /// Depth, PixelType and the other image settings are independent properties in this
        /// wrapper. Nothing here keeps them consistent with one another, so any dependency between
        /// them is handled by the control.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(25)]
        public virtual int Depth
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Depth", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Depth;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Depth", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Depth = value;
            }
        }

        /// <summary>
        /// DispId 1 here and 2 on JpegQuality are lower than the ids of the properties above them.
        /// The ids come from the COM type and not from declaration order, so reordering members in
        /// this class does not change them.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(1)]
        public virtual bool EnableHistgram
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("EnableHistgram", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.EnableHistgram;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("EnableHistgram", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.EnableHistgram = value;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(26)]
        public virtual int Contrast
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Contrast", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Contrast;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Contrast", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Contrast = value;
            }
        }

        [DispId(27), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int Brightness
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Brightness", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Brightness;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Brightness", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Brightness = value;
            }
        }

        [DispId(28), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int Threshold
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Threshold", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Threshold;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Threshold", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Threshold = value;
            }
        }

        [DispId(29), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int MsgPomp
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("MsgPomp", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.MsgPomp;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("MsgPomp", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.MsgPomp = value;
            }
        }

        [DispId(30), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual bool GoSample
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("GoSample", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.GoSample;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("GoSample", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.GoSample = value;
            }
        }

        [DispId(31), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int BandMode
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("BandMode", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.BandMode;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("BandMode", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.BandMode = value;
            }
        }

        /// <summary>
        /// A short, like ADFWaitSec and ADFPage, so it has the same 16-bit range.
        /// </summary>
        [DispId(32), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual short Pending
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Pending", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.Pending;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("Pending", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.Pending = value;
            }
        }

        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(33)]
        public virtual int DisableDSError
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("DisableDSError", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DisableDSError;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("DisableDSError", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.DisableDSError = value;
            }
        }

        /// <summary>
        /// Writable as well as readable; a set replaces the control's message string with the given
        /// value, null included.
        /// </summary>
        [DispId(34), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string DSErrorMsg
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("DSErrorMsg", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.DSErrorMsg;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("DSErrorMsg", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.DSErrorMsg = value;
            }
        }

        [DispId(35), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string LogDir
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("LogDir", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.LogDir;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("LogDir", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.LogDir = value;
            }
        }

        /// <summary>
        /// Passed through with no clamping; the accepted range is whatever the control enforces.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(2)]
        public virtual int JpegQuality
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("JpegQuality", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.JpegQuality;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("JpegQuality", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.JpegQuality = value;
            }
        }

        /// <summary>
        /// Forwards on every read, so polling this property returns the control's value at the
        /// moment of each call.
        /// </summary>
        [DispId(36), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual int ScanStatus
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ScanStatus", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ScanStatus;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ScanStatus", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ScanStatus = value;
            }
        }

        /// <summary>
        /// The directory string is forwarded as given, without adding a trailing separator or
        /// checking that the directory exists.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(37)]
        public virtual string ImageFileDir
        {
            get
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ImageFileDir", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return this.ocx.ImageFileDir;
            }
            set
            {
                if (this.ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("ImageFileDir", AxHost.ActiveXInvokeKind.PropertySet);
                }
                this.ocx.ImageFileDir = value;
            }
        }

        /// <summary>
        /// Add and remove only touch the backing delegate and never ocx, so handlers can be
        /// attached before the COM object exists; they are invoked once the sink is connected.
        /// Synchronized locks this instance for each accessor, so two threads adding or removing at
        /// the same time do not overwrite each other's change.
        /// </summary>
        public event _DEzScanEvents_EndScanEventHandler EndScan
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.EndScanEvent += value;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.EndScanEvent -= value;
            }
        }

        /// <summary>
        /// Uses the plain EventHandler delegate, so handlers receive only a sender and EventArgs,
        /// with no event-specific data.
        /// </summary>
        public event EventHandler ClosedDS
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.ClosedDSEvent += value;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.ClosedDSEvent -= value;
            }
        }

        /// <summary>
        /// Same synchronized accessor pattern as EndScan, over the BandBmpEvent delegate.
        /// </summary>
        public event _DEzScanEvents_BandBmpEventHandler BandBmp
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.BandBmpEvent += value;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.BandBmpEvent -= value;
            }
        }

        /// <summary>
        /// Same pattern again, over the BandDataEvent delegate.
        /// </summary>
        public event _DEzScanEvents_BandDataEventHandler BandData
        {
            [MethodImpl(MethodImplOptions.Synchronized)]
            add
            {
                this.BandDataEvent += value;
            }
            [MethodImpl(MethodImplOptions.Synchronized)]
            remove
            {
                this.BandDataEvent -= value;
            }
        }

        /// <summary>
        /// The methods follow the property pattern: they check ocx, then forward the arguments. The
        /// int result is returned as received, and this wrapper neither interprets it nor turns it
        /// into an exception.
        /// </summary>
        public virtual int StartScan(int mode)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("StartScan", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.StartScan(mode);
        }

        /// <summary>
        /// No order among Init, the Select methods and StartScan is enforced here; any required
        /// order is up to the control.
        /// </summary>
        public virtual int Init()
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("Init", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.Init();
        }

        public virtual void ScannerInfoDlg()
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("ScannerInfoDlg", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.ScannerInfoDlg();
        }

        /// <summary>
        /// Returns the control's int result unchanged. The ClosedDS event, if raised, arrives
        /// through the sink and RaiseOnClosedDS, not from this method.
        /// </summary>
        public virtual int CloseDS()
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("CloseDS", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.CloseDS();
        }

        /// <summary>
        /// The short argument is passed as given, with no check against any count of scanners.
        /// </summary>
        public virtual string GetScannerList(short no)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetScannerList", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetScannerList(no);
        }

        public virtual void CancelScan()
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("CancelScan", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.CancelScan();
        }

        /// <summary>
        /// scanner_no is an int here, while GetScannerList takes a short. A caller moving an index
        /// between them has to cast, and a value above 32767 does not fit the short.
        /// </summary>
        public virtual int SelectScannerNo(int scanner_no)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SelectScannerNo", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.SelectScannerNo(scanner_no);
        }

        /// <summary>
        /// The name is passed to the control unchanged, null included.
        /// </summary>
        public virtual int SelectScannerName(string szScannerName)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SelectScannerName", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.SelectScannerName(szScannerName);
        }

        /// <summary>
        /// Takes no arguments and returns the control's int result; SelectScannerEx differs only in
        /// the COM member it forwards to.
        /// </summary>
        public virtual int SelectScanner()
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SelectScanner", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.SelectScanner();
        }

        /// <summary>
        /// outbuf is passed by reference, so after the call the caller's variable holds whatever
        /// string the control assigned to it. The bool result is returned unchanged.
        /// </summary>
        public virtual bool GetCap(int operation, int id, ref string outbuf)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetCap", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetCap(operation, id, ref outbuf);
        }

        /// <summary>
        /// Takes its input by value, unlike GetCap, so the caller's string variable is never
        /// replaced.
        /// </summary>
        public virtual bool SetCap(int operation, int id, string input)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SetCap", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.SetCap(operation, id, input);
        }

        /// <summary>
        /// Returns the control's bool result as given.
        /// </summary>
        public virtual bool HistgramDlg()
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("HistgramDlg", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.HistgramDlg();
        }

        /// <summary>
        /// The version string comes from the control on each call; nothing is cached in this class.
        /// </summary>
        public virtual string GetVersion()
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetVersion", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetVersion();
        }

        public virtual string GetCurrentScanner()
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetCurrentScanner", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.GetCurrentScanner();
        }

        /// <summary>
        /// mode is forwarded unchanged, as it is in StartScan.
        /// </summary>
        public virtual int CheckEnv(int mode)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("CheckEnv", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.CheckEnv(mode);
        }

        public virtual int SelectScannerEx()
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SelectScannerEx", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.SelectScannerEx();
        }

        /// <summary>
        /// The command and the three double values are forwarded as given; which of them a given
        /// iCmd uses is decided by the control.
        /// </summary>
        public virtual int ImageEffect(int iCmd, double dVal1, double dVal2, double dVal3)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("ImageEffect", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.ImageEffect(iCmd, dVal1, dVal2, dVal3);
        }

        /// <summary>
        /// The file name is passed as given; any resolution of a relative path is done by the
        /// control, not against ImageFileDir or any other property here.
        /// </summary>
        public virtual int LoadImageFile(string szFileName)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("LoadImageFile", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.LoadImageFile(szFileName);
        }

        public virtual int SaveImageFile(string szFileName)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SaveImageFile", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.SaveImageFile(szFileName);
        }

        /// <summary>
        /// Forwards the command and both string arguments, and returns the control's string result
        /// unchanged.
        /// </summary>
        public virtual string STI(int command, string arg1, string arg2)
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("STI", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return this.ocx.STI(command, arg1, arg2);
        }

        /// <summary>
        /// Also the target of the delegate registered in the constructor, so showing the About box
        /// through AxHost goes through the same null check.
        /// </summary>
        public virtual void AboutBox()
        {
            if (this.ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("AboutBox", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            this.ocx.AboutBox();
        }

        /// <summary>
        /// AxHost calls this to hook up events, and it relies on ocx having been set by
        /// AttachInterfaces beforehand. The sink is created with a reference back to this wrapper
        /// and connected to the _DEzScanEvents connection point. Any exception is caught and
        /// discarded; in that case the public events are never raised and cookie may remain null.
        /// </summary>
        protected override void CreateSink()
        {
            try
            {
                this.eventMulticaster = new AxEzScanEventMulticaster(this);
                // The cookie is stored so that DetachSink can undo exactly this connection.
                this.cookie = new ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(EZSCANLib._DEzScanEvents));
            }
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// Disconnects the sink through the stored cookie. If CreateSink never assigned cookie,
        /// calling Disconnect on null throws NullReferenceException. The catch absorbs that,
        /// together with any COM error, so errors while detaching do not propagate to AxHost.
        /// </summary>
        protected override void DetachSink()
        {
            try
            {
                this.cookie.Disconnect();
            }
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// AxHost calls this after creating the COM object; GetOcx returns that object, and the
        /// cast selects the _DEzScan interface. If the cast fails, the exception is discarded and
        /// ocx keeps its earlier value, which is null on first creation, so later property and
        /// method calls throw InvalidActiveXStateException.
        /// </summary>
        protected override void AttachInterfaces()
        {
            try
            {
                this.ocx = (EZSCANLib._DEzScan)this.GetOcx();
            }
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// Internal entry point that fires EndScan; nothing in this class calls it, so it is
        /// reached from elsewhere in this assembly. With no subscribers the field is null and the
        /// call does nothing.
        /// </summary>
        internal void RaiseOnEndScan(object sender, _DEzScanEvents_EndScanEvent e)
        {
            if (this.EndScanEvent != null)
            {
                this.EndScanEvent(sender, e);
            }
        }

        /// <summary>
        /// Fires ClosedDS with the sender and arguments exactly as supplied; the wrapper
        /// substitutes neither, so sender is whatever the caller passes.
        /// </summary>
        internal void RaiseOnClosedDS(object sender, EventArgs e)
        {
            if (this.ClosedDSEvent != null)
            {
                this.ClosedDSEvent(sender, e);
            }
        }

        /// <summary>
        /// Forwards the BandBmp arguments untouched. Handlers run synchronously on the thread that
        /// called this method, and an exception from a handler propagates back to that caller.
        /// </summary>
        internal void RaiseOnBandBmp(object sender, _DEzScanEvents_BandBmpEvent e)
        {
            if (this.BandBmpEvent != null)
            {
                this.BandBmpEvent(sender, e);
            }
        }

        /// <summary>
        /// Works like the other Raise methods, for BandData; as a multicast delegate it invokes
        /// handlers in the order they subscribed.
        /// </summary>
        internal void RaiseOnBandData(object sender, _DEzScanEvents_BandDataEvent e)
        {
            if (this.BandDataEvent != null)
            {
                this.BandDataEvent(sender, e);
            }
        }
    }
}
