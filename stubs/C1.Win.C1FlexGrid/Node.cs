// Stand-in for ComponentOne C1FlexGrid: the outline tree (Node, GridTree). A node is a row with a
// level; its children are the rows below it with a deeper level.
using System;
using System.Collections.Generic;
using System.Drawing;

namespace C1.Win.C1FlexGrid
{
    /// <summary>How the tree is drawn: the column holding it, the indent per level and its style.</summary>
    public class GridTree
    {
        private readonly C1FlexGrid _grid;
        private int _column = -1, _indent = 16;
        private TreeStyleFlags _style = TreeStyleFlags.Complete;

        internal GridTree(C1FlexGrid grid) { _grid = grid; LineColor = SystemColors.ControlDark; }

        public int Column { get { return _column; } set { _column = value; _grid.Repaint(); } }
        public int Indent { get { return _indent; } set { _indent = value; _grid.Repaint(); } }
        public TreeStyleFlags Style { get { return _style; } set { _style = value; _grid.Repaint(); } }
        internal Color LineColor { get; set; }
    }

    public class Node
    {
        private readonly Row _row;

        internal Node(Row row) { _row = row; }

        public Row Row { get { return _row; } }
        private C1FlexGrid Grid { get { return _row._grid; } }
        private List<Row> Rows { get { return Grid.Rows._list; } }

        public int Level { get { return _row._level; } set { _row._level = Math.Max(0, value); Grid.LayoutChanged(); } }
        public object Key { get { return _row._key; } set { _row._key = value; } }

        /// <summary>The value shown in the tree column.</summary>
        public object Data
        {
            get { return Grid.GetData(_row.Index, Grid.TreeColumnIndex); }
            set { Grid.SetData(_row.Index, Grid.TreeColumnIndex, value); }
        }

        public Image Image
        {
            get { return Grid.GetCellImage(_row.Index, Grid.TreeColumnIndex); }
            set { Grid.SetCellImage(_row.Index, Grid.TreeColumnIndex, value); }
        }

        public CheckEnum Checked
        {
            get { return Grid.GetCellCheck(_row.Index, Grid.TreeColumnIndex); }
            set { Grid.SetCellCheck(_row.Index, Grid.TreeColumnIndex, value); }
        }

        public bool Expanded { get { return !_row._collapsed; } set { Collapsed = !value; } }

        internal bool Collapsed
        {
            get { return _row._collapsed; }
            set
            {
                if (_row._collapsed == value) return;
                _row._collapsed = value;
                Grid.LayoutChanged();
            }
        }

        /// <summary>Number of direct children.</summary>
        internal int Children
        {
            get
            {
                int n = 0;
                for (int i = _row.Index + 1; i <= LastDescendantIndex; i++) if (Rows[i]._level == Level + 1 || !Rows[i].IsNode) n++;
                return n;
            }
        }

        public Node Parent { get { return GetNode(NodeTypeEnum.Parent); } }

        /// <summary>Index of the last row of this node's subtree (its own index when it has none).</summary>
        internal int LastDescendantIndex
        {
            get
            {
                int i = _row.Index + 1;
                while (i < Rows.Count && (!Rows[i].IsNode || Rows[i]._level > Level)) i++;
                return i - 1;
            }
        }

        public Node GetNode(NodeTypeEnum type)
        {
            int lvl = Level;
            switch (type)
            {
                case NodeTypeEnum.Parent:
                    for (int i = _row.Index - 1; i >= 0; i--) if (Rows[i].IsNode && Rows[i]._level < lvl) return Rows[i].Node;
                    return null;
                case NodeTypeEnum.Root:
                    { Node n = this; while (n.Parent != null) n = n.Parent; return n; }
                case NodeTypeEnum.FirstChild:
                    {
                        int i = _row.Index + 1;
                        return i <= LastDescendantIndex && Rows[i].IsNode ? Rows[i].Node : null;
                    }
                case NodeTypeEnum.LastChild:
                    {
                        Node last = null;
                        for (int i = _row.Index + 1; i <= LastDescendantIndex; i++)
                            if (Rows[i].IsNode && Rows[i]._level == lvl + 1) last = Rows[i].Node;
                        return last;
                    }
                case NodeTypeEnum.NextSibling:
                    {
                        int i = LastDescendantIndex + 1;
                        return i < Rows.Count && Rows[i].IsNode && Rows[i]._level == lvl ? Rows[i].Node : null;
                    }
                case NodeTypeEnum.PreviousSibling:
                    for (int i = _row.Index - 1; i >= 0; i--)
                    {
                        if (!Rows[i].IsNode) continue;
                        if (Rows[i]._level < lvl) return null;
                        if (Rows[i]._level == lvl) return Rows[i].Node;
                    }
                    return null;
                case NodeTypeEnum.FirstSibling:
                    { Node n = this, p; while ((p = n.GetNode(NodeTypeEnum.PreviousSibling)) != null) n = p; return n; }
                case NodeTypeEnum.LastSibling:
                    { Node n = this, p; while ((p = n.GetNode(NodeTypeEnum.NextSibling)) != null) n = p; return n; }
            }
            return null;
        }

        public Node AddNode(NodeTypeEnum position, object data) { return AddNode(position, data, null, null); }

        internal Node AddNode(NodeTypeEnum position, object data, object key, Image img)
        {
            int index, level;
            switch (position)
            {
                case NodeTypeEnum.FirstChild: index = _row.Index + 1; level = Level + 1; break;
                case NodeTypeEnum.LastChild: index = LastDescendantIndex + 1; level = Level + 1; break;
                case NodeTypeEnum.PreviousSibling: index = _row.Index; level = Level; break;
                case NodeTypeEnum.FirstSibling: index = GetNode(NodeTypeEnum.FirstSibling).Row.Index; level = Level; break;
                case NodeTypeEnum.LastSibling: index = GetNode(NodeTypeEnum.LastSibling).LastDescendantIndex + 1; level = Level; break;
                default: index = LastDescendantIndex + 1; level = Level; break;
            }
            Node n = Grid.Rows.InsertNode(index, level);
            if (data != null) n.Data = data;
            n.Key = key;
            if (img != null) n.Image = img;
            return n;
        }

        /// <summary>Moves the node with its subtree among its siblings, or in and out a level.</summary>
        public bool Move(NodeMoveEnum direction)
        {
            int start = _row.Index, count = LastDescendantIndex - start + 1;
            Node target; int insertAt; int levelDelta = 0;
            switch (direction)
            {
                case NodeMoveEnum.MoveUp:
                    target = GetNode(NodeTypeEnum.PreviousSibling); if (target == null) return false;
                    insertAt = target.Row.Index; break;
                case NodeMoveEnum.MoveDown:
                    target = GetNode(NodeTypeEnum.NextSibling); if (target == null) return false;
                    insertAt = target.LastDescendantIndex + 1 - count; break;
                case NodeMoveEnum.MoveFirst:
                    target = GetNode(NodeTypeEnum.FirstSibling); insertAt = target.Row.Index; break;
                case NodeMoveEnum.MoveLast:
                    target = GetNode(NodeTypeEnum.LastSibling); insertAt = target.LastDescendantIndex + 1 - count; break;
                case NodeMoveEnum.MoveIn:
                    if (GetNode(NodeTypeEnum.PreviousSibling) == null) return false;
                    insertAt = start; levelDelta = 1; break;
                case NodeMoveEnum.MoveOut:
                    target = Parent; if (target == null) return false;
                    insertAt = target.LastDescendantIndex + 1 - count; levelDelta = -1; break;
                default: return false;
            }
            bool selected = Grid.Row >= start && Grid.Row < start + count;
            int offset = Grid.Row - start;
            var block = Rows.GetRange(start, count);
            Rows.RemoveRange(start, count);
            foreach (var r in block) if (r.IsNode) r._level += levelDelta;
            Rows.InsertRange(insertAt, block);
            Grid.Rows.Renumber();
            if (selected) Grid.Row = insertAt + offset;
            return true;
        }
    }
}
