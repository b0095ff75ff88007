// Stand-in for the ActiveX host System.Windows.Forms.AxHost, whose COM hosting Mono does not
// implement. It holds only what AxEzScan and Form1 use. There is no COM here: the component is the
// class of the program whose Guid is the CLSID, created when the control is initialised; its
// pictures cross as stdole pictures that carry a System.Drawing image.
namespace AxEZSCANLib
{
    using System;
    using System.ComponentModel;
    using System.Drawing;
    using System.Reflection;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    using System.Windows.Forms;

    public abstract class AxHost : Control, ISupportInitialize
    {
        private readonly Guid clsid;
        private object instance;
        private AboutBoxDelegate aboutBoxDelegate;

        protected AxHost(string clsid)
        {
            this.clsid = new Guid(clsid);
        }

        protected delegate void AboutBoxDelegate();

        public enum ActiveXInvokeKind
        {
            MethodInvoke,
            PropertyGet,
            PropertySet
        }

        public System.Windows.Forms.AxHost.State OcxState { get; set; }

        public void BeginInit()
        {
        }

        public void EndInit()
        {
            this.CreateInstance();
        }

        protected override void OnHandleCreated(EventArgs e)
        {
            this.CreateInstance();
            base.OnHandleCreated(e);
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing && this.instance != null)
            {
                this.DetachSink();
            }
            base.Dispose(disposing);
        }

        protected void SetAboutBoxDelegate(AboutBoxDelegate d)
        {
            this.aboutBoxDelegate = d;
        }

        protected object GetOcx()
        {
            return this.instance;
        }

        protected virtual void AttachInterfaces()
        {
        }

        protected virtual void CreateSink()
        {
        }

        protected virtual void DetachSink()
        {
        }

        protected static Image GetPictureFromIPicture(object picture)
        {
            return picture == null ? null : ((ImagePicture)picture).Image;
        }

        protected static object GetIPictureFromPicture(Image image)
        {
            return image == null ? null : new ImagePicture(image);
        }

        /// <summary>
        /// Creates the component once, as a host does: the class whose Guid is the CLSID, then its
        /// interfaces and event sink. Without such a class the control stays without a component.
        /// </summary>
        private void CreateInstance()
        {
            if (this.instance != null)
            {
                return;
            }
            foreach (Assembly assembly in AppDomain.CurrentDomain.GetAssemblies())
            {
                Type[] types;
                try
                {
                    types = assembly.GetTypes();
                }
                catch (ReflectionTypeLoadException e)
                {
                    types = e.Types;
                }
                Type type = Array.Find(types, t => t != null && t.IsClass && !t.IsImport && !t.IsAbstract
                    && t.IsDefined(typeof(GuidAttribute), false) && t.GUID == this.clsid);
                if (type != null)
                {
                    this.instance = Activator.CreateInstance(type);
                    this.AttachInterfaces();
                    this.CreateSink();
                    return;
                }
            }
        }

        [AttributeUsage(AttributeTargets.Class, Inherited = false)]
        public sealed class ClsidAttribute : Attribute
        {
            public ClsidAttribute(string clsid)
            {
                this.Value = clsid;
            }

            public string Value { get; }
        }

        public class InvalidActiveXStateException : Exception
        {
            public InvalidActiveXStateException(string name, ActiveXInvokeKind kind)
                : base(kind + " " + name + ": the ActiveX component has not been created.")
            {
            }
        }

        /// <summary>
        /// Connects a sink to the source's connection point for the event interface, until
        /// Disconnect.
        /// </summary>
        public class ConnectionPointCookie
        {
            private readonly IConnectionPoint connectionPoint;
            private readonly int cookie;

            public ConnectionPointCookie(object source, object sink, Type eventInterface)
            {
                Guid iid = eventInterface.GUID;
                ((IConnectionPointContainer)source).FindConnectionPoint(ref iid, out this.connectionPoint);
                this.connectionPoint.Advise(sink, out this.cookie);
            }

            public void Disconnect()
            {
                this.connectionPoint.Unadvise(this.cookie);
            }
        }
    }

    /// <summary>
    /// A stdole picture that carries a System.Drawing image, in place of an OLE picture object.
    /// </summary>
    public sealed class ImagePicture : stdole.StdPicture
    {
        private const short PictureTypeBitmap = 1;

        public ImagePicture(Image image)
        {
            this.Image = image;
        }

        public Image Image { get; }

        public int Handle => 0;

        public int hPal { get; set; }

        public short Type => PictureTypeBitmap;

        /// <summary>Width in HIMETRIC units (hundredths of a millimetre), as OLE pictures give it.</summary>
        public int Width => (int)Math.Round(this.Image.Width * 2540 / this.Image.HorizontalResolution);

        public int Height => (int)Math.Round(this.Image.Height * 2540 / this.Image.VerticalResolution);

        public void Render(int hdc, int x, int y, int cx, int cy, int xSrc, int ySrc, int cxSrc, int cySrc, IntPtr prcWBounds)
        {
            using (Graphics graphics = Graphics.FromHdc(new IntPtr(hdc)))
            {
                graphics.DrawImage(this.Image, new Rectangle(x, y, cx, cy), xSrc, ySrc, cxSrc, cySrc, GraphicsUnit.Pixel);
            }
        }
    }
}
