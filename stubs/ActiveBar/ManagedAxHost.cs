// Stand-in for the ActiveX hosting of System.Windows.Forms.AxHost: Mono's AxHost cannot create a
// window (no COM here), so a wrapper built on this class hosts a managed control instead. The
// control is the class of this assembly whose Guid is the wrapper's CLSID; it is created with the
// wrapper, and its events reach the wrapper's sink through IConnectionPointContainer.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Runtime.InteropServices.ComTypes;
using System.Windows.Forms;

namespace ActiveBar
{
    /// <summary>
    /// What a managed control offers its host: the site it draws on and the persisted state.
    /// </summary>
    public interface IManagedOcx
    {
        /// <summary>True for controls that show nothing in their own window at run time.</summary>
        bool InvisibleAtRuntime { get; }

        void SetSite(Control host);

        void Load(System.Windows.Forms.AxHost.State state);
    }

    public abstract class ManagedAxHost : Control, ISupportInitialize
    {
        private readonly object ocx;
        private System.Windows.Forms.AxHost.State ocxState;
        private ContainerControl containingControl;
        private AboutBoxDelegate aboutBoxDelegate;

        protected delegate void AboutBoxDelegate();

        /// <summary>Names the ActiveX class a wrapper hosts.</summary>
        [AttributeUsage(AttributeTargets.Class)]
        public sealed class ClsidAttribute : Attribute
        {
            public ClsidAttribute(string clsid)
            {
                this.Value = clsid;
            }

            public string Value { get; private set; }
        }

        public enum ActiveXInvokeKind
        {
            MethodInvoke,
            PropertyGet,
            PropertySet
        }

        public class InvalidActiveXStateException : Exception
        {
            public InvalidActiveXStateException(string name, ActiveXInvokeKind kind)
                : base(string.Format("The control is not created: {0} ({1}) cannot be used.", name, kind))
            {
            }
        }

        /// <summary>
        /// Connects an event sink to the control's connection point for the given interface.
        /// </summary>
        public class ConnectionPointCookie
        {
            private IConnectionPoint connectionPoint;
            private int cookie;

            public ConnectionPointCookie(object source, object sink, Type eventInterface)
            {
                IConnectionPointContainer container = source as IConnectionPointContainer;
                if (container == null)
                {
                    throw new ArgumentException("The control has no connection points.", "source");
                }
                Guid iid = eventInterface.GUID;
                container.FindConnectionPoint(ref iid, out this.connectionPoint);
                this.connectionPoint.Advise(sink, out this.cookie);
            }

            public void Disconnect()
            {
                if (this.connectionPoint != null)
                {
                    this.connectionPoint.Unadvise(this.cookie);
                    this.connectionPoint = null;
                }
            }
        }

        protected ManagedAxHost(string clsid)
        {
            Guid id = new Guid(clsid);
            foreach (Type t in typeof(ManagedAxHost).Assembly.GetTypes())
            {
                if (!t.IsAbstract && !t.IsImport && t.IsDefined(typeof(System.Runtime.InteropServices.GuidAttribute), false) && t.GUID == id)
                {
                    this.ocx = Activator.CreateInstance(t);
                    break;
                }
            }
            if (this.ocx == null)
            {
                throw new NotSupportedException("No managed control stands in for class " + clsid + ".");
            }
            IManagedOcx managed = this.ocx as IManagedOcx;
            if (managed != null)
            {
                managed.SetSite(this);
                if (managed.InvisibleAtRuntime)
                {
                    this.Visible = false;
                }
            }
            this.AttachInterfaces();
            this.CreateSink();
        }

        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public System.Windows.Forms.AxHost.State OcxState
        {
            get { return this.ocxState; }
            set
            {
                this.ocxState = value;
                IManagedOcx managed = this.ocx as IManagedOcx;
                if (managed != null && value != null)
                {
                    managed.Load(value);
                }
            }
        }

        [Browsable(false)]
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public ContainerControl ContainingControl
        {
            get { return this.containingControl ?? this.FindForm(); }
            set { this.containingControl = value; }
        }

        public void BeginInit()
        {
        }

        public void EndInit()
        {
        }

        protected object GetOcx()
        {
            return this.ocx;
        }

        /// <summary>
        /// The managed controls keep no OLE font or colour of their own, so the wrapper's own
        /// Font, BackColor and ForeColor stand.
        /// </summary>
        protected bool PropsValid()
        {
            return false;
        }

        protected void SetAboutBoxDelegate(AboutBoxDelegate d)
        {
            this.aboutBoxDelegate = d;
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

        protected override void SetVisibleCore(bool value)
        {
            IManagedOcx managed = this.ocx as IManagedOcx;
            base.SetVisibleCore(value && (managed == null || !managed.InvisibleAtRuntime));
        }

        protected override void Dispose(bool disposing)
        {
            if (disposing)
            {
                this.DetachSink();
                IDisposable d = this.ocx as IDisposable;
                if (d != null)
                {
                    d.Dispose();
                }
            }
            base.Dispose(disposing);
        }

        // OLE fonts and pictures do not exist here: the conversions hand back nothing.
        protected static Font GetFontFromIFont(object font)
        {
            return null;
        }

        protected static object GetIFontFromFont(Font font)
        {
            return null;
        }

        protected static Image GetPictureFromIPicture(object picture)
        {
            return null;
        }

        protected static object GetIPictureFromPicture(Image image)
        {
            return null;
        }

        protected static Color GetColorFromOleColor(uint color)
        {
            return ColorTranslator.FromOle((int)color);
        }

        protected static uint GetOleColorFromColor(Color color)
        {
            return (uint)ColorTranslator.ToOle(color);
        }
    }
}
