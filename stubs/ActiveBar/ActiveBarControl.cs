// Stand-in for the ActiveBar ActiveX toolbar control: a managed control that a wrapper built on
// ManagedAxHost hosts. Each band shows as a ToolStrip docked on its side of the window the bar is
// attached to (the host's parent unless Attach/AttachEx name another), each tool as a text button
// of its band; clicking a tool raises the control's Click event with that tool.
using System;
using System.Collections.Generic;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;
using System.Windows.Forms;
using ActiveBarLibrary;
using stdole;

namespace ActiveBar
{
    [Guid("E4F874A0-56ED-11D0-9C43-00A0C90F29FC")]
    public class ActiveBarControl : IActiveBar, IManagedOcx, IConnectionPointContainer, IDisposable
    {
        private readonly BandCollection bands;
        private readonly ToolCollection tools;
        private readonly EventConnectionPoint events;
        private Control host;
        private Control attachedTo;
        private bool attachedByCall;

        public ActiveBarControl()
        {
            this.bands = new BandCollection(this);
            this.tools = new ToolCollection(this, null);
            this.events = new EventConnectionPoint(this);
            this.DisplayToolTips = true;
        }

        /// <summary>The window the bands are docked in, or null while detached.</summary>
        public Control AttachedTo
        {
            get { return this.attachedTo; }
        }

        public bool InvisibleAtRuntime
        {
            get { return true; }
        }

        public void SetSite(Control host)
        {
            this.host = host;
            host.ParentChanged += delegate
            {
                if (!this.attachedByCall)
                {
                    this.AttachTo(host.Parent);
                }
            };
            this.AttachTo(host.Parent);
        }

        public void Load(System.Windows.Forms.AxHost.State state)
        {
            ActiveBarState layout = state as ActiveBarState;
            if (layout == null)
            {
                return;
            }
            BandImpl band = null;
            foreach (string raw in layout.Layout.Split('\n'))
            {
                string line = raw.Trim();
                if (line.Length == 0)
                {
                    continue;
                }
                string[] parts = line.Split(new[] { ' ', '\t' }, 3, StringSplitOptions.RemoveEmptyEntries);
                string kind = parts[0].ToLowerInvariant();
                if (kind == "band" && parts.Length > 1)
                {
                    band = (BandImpl)this.bands.Add(parts[1]);
                    if (parts.Length > 2)
                    {
                        band.DockingArea = (DockingArea)Enum.Parse(typeof(DockingArea), "DDDA" + parts[2].Trim(), true);
                    }
                }
                else if (kind == "tool" && parts.Length > 1)
                {
                    ToolImpl tool = (ToolImpl)this.tools.Add(0, parts[1]);
                    tool.Caption = parts.Length > 2 ? parts[2].Trim() : parts[1];
                    if (band != null)
                    {
                        ((ToolCollection)band.Tools).InsertTool(band.Tools.Count(), tool, false);
                    }
                }
                else
                {
                    throw new FormatException("Bad ActiveBar layout line: " + line);
                }
            }
        }

        internal void AttachTo(Control container)
        {
            if (container == this.attachedTo)
            {
                return;
            }
            this.attachedTo = container;
            foreach (BandImpl band in this.bands)
            {
                band.Show(container);
            }
        }

        internal void RaiseClick(Tool tool)
        {
            foreach (IActiveBarEvents sink in this.events.Sinks())
            {
                sink.Click(tool);
            }
        }

        public StdFont Font { get; set; }
        public StdPicture picture { get; set; }
        public StdFont ControlFont { get; set; }
        public bool DisplayToolTips { get; set; }
        public bool DisplayKeysInToolTip { get; set; }
        public BitDepth ColorDepth { get; set; }
        public string DataPath { get; set; }
        public MenuFontStyles MenuFontStyle { get; set; }
        public string LocaleString { get; set; }
        public uint BackColor { get; set; }
        public uint ForeColor { get; set; }
        public uint HighlightColor { get; set; }
        public uint ShadowColor { get; set; }
        public int Palette { get; set; }
        public bool UseHooks { get; set; }

        public Bands Bands
        {
            get { return this.bands; }
        }

        public Tools Tools
        {
            get { return this.tools; }
        }

        public Band ActiveBand
        {
            get { return this.bands.Count() > 0 ? this.bands.At(0) : null; }
        }

        public void let_Font(StdFont retval)
        {
            this.Font = retval;
        }

        public void let_picture(StdPicture retval)
        {
            this.picture = retval;
        }

        public void let_ControlFont(StdFont retval)
        {
            this.ControlFont = retval;
        }

        public void RecalcLayout()
        {
            if (this.attachedTo != null)
            {
                this.attachedTo.PerformLayout();
            }
        }

        public void Refresh()
        {
            foreach (BandImpl band in this.bands)
            {
                band.Refresh();
            }
        }

        /// <summary>Docks the bands in the window that holds the control.</summary>
        public void Attach()
        {
            this.attachedByCall = true;
            this.AttachTo(this.host != null ? this.host.Parent : null);
        }

        public void AttachEx(int hWnd)
        {
            this.attachedByCall = true;
            this.AttachTo(Control.FromHandle(new IntPtr(hWnd)));
        }

        public void Detach()
        {
            this.attachedByCall = true;
            this.AttachTo(null);
        }

        public bool OnKeyDown(short KeyCode, short Shift)
        {
            return false;
        }

        public bool OnKeyUp(short KeyCode, short Shift)
        {
            return false;
        }

        public void ReleaseFocus()
        {
        }

        public void OnSysColorChanged()
        {
            this.Refresh();
        }

        public void ResetHooks()
        {
        }

        public void Customize()
        {
            throw new NotSupportedException("Customize");
        }

        public void About()
        {
            throw new NotSupportedException("About");
        }

        public void save(string FileName, string BandName)
        {
            throw new NotSupportedException("save");
        }

        public void Load(string FileName, string BandName)
        {
            throw new NotSupportedException("Load");
        }

        public object GetLayoutData(string BandName)
        {
            throw new NotSupportedException("GetLayoutData");
        }

        public void SetLayoutData(string BandName, ref object Data)
        {
            throw new NotSupportedException("SetLayoutData");
        }

        public void EnumConnectionPoints(out IEnumConnectionPoints ppEnum)
        {
            throw new NotSupportedException("EnumConnectionPoints");
        }

        public void FindConnectionPoint(ref Guid riid, out IConnectionPoint ppCP)
        {
            if (riid != typeof(IActiveBarEvents).GUID)
            {
                throw new ArgumentException("The control has no connection point for " + riid + ".");
            }
            ppCP = this.events;
        }

        public void Dispose()
        {
            this.AttachTo(null);
        }

        /// <summary>The IActiveBarEvents sinks advised on the control.</summary>
        private sealed class EventConnectionPoint : IConnectionPoint
        {
            private readonly ActiveBarControl owner;
            private readonly Dictionary<int, object> sinks = new Dictionary<int, object>();
            private int lastCookie;

            public EventConnectionPoint(ActiveBarControl owner)
            {
                this.owner = owner;
            }

            public List<object> Sinks()
            {
                return new List<object>(this.sinks.Values);
            }

            public void GetConnectionInterface(out Guid pIID)
            {
                pIID = typeof(IActiveBarEvents).GUID;
            }

            public void GetConnectionPointContainer(out IConnectionPointContainer ppCPC)
            {
                ppCPC = this.owner;
            }

            public void Advise(object pUnkSink, out int pdwCookie)
            {
                if (!(pUnkSink is IActiveBarEvents))
                {
                    throw new InvalidCastException("The sink does not implement IActiveBarEvents.");
                }
                pdwCookie = ++this.lastCookie;
                this.sinks.Add(pdwCookie, pUnkSink);
            }

            public void Unadvise(int dwCookie)
            {
                this.sinks.Remove(dwCookie);
            }

            public void EnumConnections(out IEnumConnections ppEnum)
            {
                throw new NotSupportedException("EnumConnections");
            }
        }
    }
}
