// Stand-in for the ActiveBar control's tools: the bar's own list of tools, and each band's, whose
// tools are buttons of the band's ToolStrip.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Windows.Forms;
using ActiveBarLibrary;
using stdole;

namespace ActiveBar
{
    public class ToolCollection : Tools
    {
        private readonly ActiveBarControl bar;
        private readonly BandImpl band;
        private readonly List<ToolImpl> list = new List<ToolImpl>();

        internal ToolCollection(ActiveBarControl bar, BandImpl band)
        {
            this.bar = bar;
            this.band = band;
        }

        /// <summary>Index is a tool's name or its position (from 0).</summary>
        public Tool Item(ref object Index)
        {
            string name = Index as string;
            if (name == null)
            {
                return this.list[Convert.ToInt32(Index)];
            }
            ToolImpl tool = this.list.Find(t => string.Equals(t.Name, name, StringComparison.OrdinalIgnoreCase));
            if (tool == null)
            {
                throw new ArgumentException("No tool named " + name + ".");
            }
            return tool;
        }

        public short Count()
        {
            return (short)this.list.Count;
        }

        public Tool Add(int ToolID, string Name)
        {
            ToolImpl tool = new ToolImpl(this.bar, ToolID, Name);
            this.InsertTool(this.list.Count, tool, false);
            return tool;
        }

        /// <summary>Puts the tool (or a copy of it, which then belongs to this bar) at Index.</summary>
        public void InsertTool(int Index, Tool pTool, bool fClone)
        {
            ToolImpl tool = fClone ? ((ToolImpl)pTool).CloneFor(this.bar) : (ToolImpl)pTool;
            this.list.Insert(Index, tool);
            if (this.band != null)
            {
                this.band.Strip.Items.Insert(Index, tool.Button);
            }
        }

        /// <summary>Inserts a copy of the tool, so a tool of another bar can be placed in a band.</summary>
        public void Insert(int Index, Tool Tool)
        {
            this.InsertTool(Index, Tool, true);
        }

        public void Remove(ref object Index)
        {
            this.DeleteTool(this.Item(ref Index));
        }

        public void DeleteTool(Tool pTool)
        {
            ToolImpl tool = (ToolImpl)pTool;
            this.list.Remove(tool);
            if (this.band != null)
            {
                this.band.Strip.Items.Remove(tool.Button);
            }
        }

        public void RemoveAll()
        {
            foreach (ToolImpl tool in this.list.ToArray())
            {
                this.DeleteTool(tool);
            }
        }

        public Tool CreateTool()
        {
            return new ToolImpl(this.bar, 0, "");
        }

        public void CopyTo(Tools pTools)
        {
            foreach (ToolImpl tool in this.list)
            {
                pTools.InsertTool(pTools.Count(), tool, true);
            }
        }

        public void Exchange(object pStream, bool save)
        {
            throw new NotSupportedException("Tools.Exchange");
        }

        public IEnumerator GetEnumerator()
        {
            return this.list.GetEnumerator();
        }

        public Tool ItemById(int id)
        {
            return this.list.Find(t => t.ToolID == id);
        }
    }

    public class ToolImpl : Tool
    {
        private readonly ActiveBarControl bar;
        private bool enabled = true;
        private bool visible = true;

        internal ToolImpl(ActiveBarControl bar, int toolID, string name)
        {
            this.bar = bar;
            this.ToolID = toolID;
            this.Button = new ToolStripButton(name);
            this.Button.Name = name;
            this.Button.DisplayStyle = ToolStripItemDisplayStyle.Text;
            this.Button.Click += delegate { this.bar.RaiseClick(this); };
        }

        internal ToolStripButton Button { get; private set; }

        public int ToolID { get; set; }

        public string Name
        {
            get { return this.Button.Name; }
            set { this.Button.Name = value; }
        }

        public string Caption
        {
            get { return this.Button.Text; }
            set { this.Button.Text = value; }
        }

        public bool Enabled
        {
            get { return this.enabled; }
            set
            {
                this.enabled = value;
                this.Button.Enabled = value;
            }
        }

        public bool Visible
        {
            get { return this.visible; }
            set
            {
                this.visible = value;
                this.Button.Available = value;
            }
        }

        internal ToolImpl CloneFor(ActiveBarControl owner)
        {
            ToolImpl copy = new ToolImpl(owner, this.ToolID, this.Name);
            this.CopyTo(copy);
            return copy;
        }

        public Tool Clone()
        {
            return this.CloneFor(this.bar);
        }

        public void CopyTo(Tool pDest)
        {
            ToolImpl dest = (ToolImpl)pDest;
            dest.ToolID = this.ToolID;
            dest.Name = this.Name;
            dest.Caption = this.Caption;
            dest.Enabled = this.Enabled;
            dest.Visible = this.Visible;
        }

        public void SetFocus()
        {
            this.Button.Select();
        }

        public void DrawPict(int hdc, int x, int y, int w, int h, bool Enabled)
        {
            throw new NotSupportedException("DrawPict");
        }

        public void GetSize(short bandType, out int cx, out int cy)
        {
            throw new NotSupportedException("GetSize");
        }

        public void ExtDraw(int hdc, int x, int y, int w, int h, short bandType, bool fSel)
        {
            throw new NotSupportedException("ExtDraw");
        }

        public void SetPicture(short Index, StdPicture picture, uint color)
        {
            throw new NotSupportedException("SetPicture");
        }

        public void SetPictureMask(short Index, StdPicture mask)
        {
            throw new NotSupportedException("SetPictureMask");
        }

        public void GetBitmap(short Index, bool GetMask, out int pHandle)
        {
            throw new NotSupportedException("GetBitmap");
        }

        public void SetBitmap(short Index, bool isMask, int hbitmap)
        {
            throw new NotSupportedException("SetBitmap");
        }

        public void GetMaskColor(out uint mcolor)
        {
            throw new NotSupportedException("GetMaskColor");
        }

        public StdPicture GetPicture(int Index)
        {
            throw new NotSupportedException("GetPicture");
        }
    }
}
