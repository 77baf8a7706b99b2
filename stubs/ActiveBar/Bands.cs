// Stand-in for the ActiveBar control's bands: a band is a ToolStrip docked in the bar's window.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Windows.Forms;
using ActiveBarLibrary;

namespace ActiveBar
{
    public class BandCollection : Bands
    {
        private readonly ActiveBarControl bar;
        private readonly List<BandImpl> list = new List<BandImpl>();

        internal BandCollection(ActiveBarControl bar)
        {
            this.bar = bar;
        }

        internal BandImpl At(int index)
        {
            return this.list[index];
        }

        /// <summary>Index is a band's name or its position (from 0).</summary>
        public Band Item(ref object Index)
        {
            string name = Index as string;
            if (name == null)
            {
                return this.list[Convert.ToInt32(Index)];
            }
            BandImpl band = this.list.Find(b => string.Equals(b.Name, name, StringComparison.OrdinalIgnoreCase));
            if (band == null)
            {
                throw new ArgumentException("No band named " + name + ".");
            }
            return band;
        }

        public short Count()
        {
            return (short)this.list.Count;
        }

        public Band Add(string Name)
        {
            BandImpl band = new BandImpl(this.bar, Name);
            this.list.Add(band);
            band.Show(this.bar.AttachedTo);
            return band;
        }

        public void Remove(ref object Index)
        {
            BandImpl band = (BandImpl)this.Item(ref Index);
            band.Show(null);
            this.list.Remove(band);
        }

        public void RemoveAll()
        {
            foreach (BandImpl band in this.list)
            {
                band.Show(null);
            }
            this.list.Clear();
        }

        public void InsertBand(int Index, Band pBand)
        {
            BandImpl band = (BandImpl)pBand;
            this.list.Insert(Index, band);
            band.Show(this.bar.AttachedTo);
        }

        public IEnumerator GetEnumerator()
        {
            return this.list.GetEnumerator();
        }
    }

    public class BandImpl : Band
    {
        private readonly ToolCollection tools;
        private DockingArea dockingArea = DockingArea.DDDATop;
        private bool displayHandles = true;

        internal BandImpl(ActiveBarControl bar, string name)
        {
            this.Name = name;
            this.Strip = new ToolStrip();
            this.Strip.Name = name;
            this.Strip.Text = name;
            this.Strip.GripStyle = ToolStripGripStyle.Visible;
            this.Strip.Dock = DockStyle.Top;
            this.Strip.Tag = this;
            this.tools = new ToolCollection(bar, this);
        }

        public string Name { get; set; }

        internal ToolStrip Strip { get; private set; }

        public Tools Tools
        {
            get { return this.tools; }
        }

        public bool DisplayHandles
        {
            get { return this.displayHandles; }
            set
            {
                this.displayHandles = value;
                this.Strip.GripStyle = value ? ToolStripGripStyle.Visible : ToolStripGripStyle.Hidden;
            }
        }

        /// <summary>The side the band docks on; floating and popup bands are not shown.</summary>
        public DockingArea DockingArea
        {
            get { return this.dockingArea; }
            set
            {
                this.dockingArea = value;
                switch (value)
                {
                    case DockingArea.DDDABottom:
                        this.Strip.Dock = DockStyle.Bottom;
                        break;
                    case DockingArea.DDDALeft:
                        this.Strip.Dock = DockStyle.Left;
                        break;
                    case DockingArea.DDDARight:
                        this.Strip.Dock = DockStyle.Right;
                        break;
                    default:
                        this.Strip.Dock = DockStyle.Top;
                        break;
                }
                this.Strip.Visible = value != DockingArea.DDDAFloat && value != DockingArea.DDDAPopup;
            }
        }

        public bool Wrappable { get; set; }

        public BandFlags Flags { get; set; }

        internal void Show(Control container)
        {
            if (this.Strip.Parent == container)
            {
                return;
            }
            if (this.Strip.Parent != null)
            {
                this.Strip.Parent.ControlAdded -= this.KeepAtEdge;
                this.Strip.Parent.Controls.Remove(this.Strip);
            }
            if (container != null)
            {
                // Last in the z-order, so it docks first, along the window's edge.
                container.Controls.Add(this.Strip);
                container.ControlAdded += this.KeepAtEdge;
            }
        }

        /// <summary>Keeps the band last in the z-order when the window gets other controls.</summary>
        private void KeepAtEdge(object sender, ControlEventArgs e)
        {
            if (!(e.Control.Tag is BandImpl))
            {
                Control container = (Control)sender;
                container.Controls.SetChildIndex(this.Strip, container.Controls.Count - 1);
            }
        }

        public void Refresh()
        {
            this.Strip.Invalidate();
        }

        public Band Clone()
        {
            throw new NotSupportedException("Band.Clone");
        }

        public void CopyTo(Band pBand)
        {
            throw new NotSupportedException("Band.CopyTo");
        }

        public void DSGGetSize(int dx, int dy, int bandType, out int w, out int h)
        {
            throw new NotSupportedException("DSGGetSize");
        }

        public void DSGDraw(int hdc, int x, int y, int w, int h)
        {
            throw new NotSupportedException("DSGDraw");
        }

        public void DSGCalcDropIndex(int x, int y, out int dropIndex, out int direction)
        {
            throw new NotSupportedException("DSGCalcDropIndex");
        }

        public void DSGInsertTool(int Index, Tool pTool)
        {
            throw new NotSupportedException("DSGInsertTool");
        }

        public void DSGCalcHit(int x, int y, out int Index)
        {
            throw new NotSupportedException("DSGCalcHit");
        }

        public void DSGDrawSelection(int hdc, int x, int y, int width, int Index)
        {
            throw new NotSupportedException("DSGDrawSelection");
        }

        public void Exchange(object pStream, bool save)
        {
            throw new NotSupportedException("Band.Exchange");
        }

        public void TrackPopup(int x, int y)
        {
            throw new NotSupportedException("TrackPopup");
        }

        public void DSGSetDropLoc(int hdc, int x, int y, int w, int h, int dropIndex, int direction)
        {
            throw new NotSupportedException("DSGSetDropLoc");
        }

        public void DSGCalcHitEx(int x, int y, out int pHit)
        {
            throw new NotSupportedException("DSGCalcHitEx");
        }

        public bool TrackPopupEx(int x, int y, int Left, int Top, int right, int bottom)
        {
            throw new NotSupportedException("TrackPopupEx");
        }
    }
}
