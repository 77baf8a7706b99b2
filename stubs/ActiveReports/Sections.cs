// Stand-in for DataDynamics ActiveReports 3: report sections (Detail, group, page and report
// headers and footers) with their events, and the section-related enums. Heights are in inches.
// Written from the callers in this code base only.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;

namespace DataDynamics.ActiveReports
{
    public enum SectionType { ReportHeader = 0, ReportFooter = 1, PageHeader = 2, PageFooter = 3, GroupHeader = 4, GroupFooter = 5, Detail = 6 }
    public enum NewPage { None = 0, Before = 1, After = 2, BeforeAfter = 3 }
    public enum GroupKeepTogether { None = 0, FirstDetail = 1, All = 2 }
    public enum RepeatStyle { None = 0, OnPage = 1, OnColumn = 2, All = 3, OnPageIncludeNoDetail = 4 }
    public enum ColumnDirection { DownAcross = 0, AcrossDown = 1 }

    public abstract class Section : Component
    {
        private readonly ControlCollection _controls;
        internal readonly List<string> PendingBookmarks = new List<string>();

        protected Section() { _controls = new ControlCollection(this); }

        public string Name { get; set; }
        public float Height { get; set; }
        public bool Visible { get; set; } = true;
        public bool CanGrow { get; set; } = true;
        public bool CanShrink { get; set; }
        public bool KeepTogether { get; set; }
        public object Tag { get; set; }
        public ControlCollection Controls { get { return _controls; } }
        public abstract SectionType Type { get; }

        public event EventHandler Format;
        public event EventHandler BeforePrint;
        public event EventHandler AfterPrint;

        /// <summary>Bookmarks the place where this section prints next; "\" separates levels.</summary>
        public void AddBookmark(string label) { PendingBookmarks.Add(label); }

        /// <summary>Sets Height to the bottom of the lowest control (only growing unless shrink is true).</summary>
        public void SizeToFit(bool shrink)
        {
            float bottom = 0;
            foreach (ARControl c in _controls) bottom = Math.Max(bottom, c.Top + c.Height);
            Height = shrink ? bottom : Math.Max(Height, bottom);
        }

        internal void RaiseFormat() { Format?.Invoke(this, EventArgs.Empty); }
        internal void RaiseBeforePrint() { BeforePrint?.Invoke(this, EventArgs.Empty); }
        internal void RaiseAfterPrint() { AfterPrint?.Invoke(this, EventArgs.Empty); }
    }

    public class Detail : Section
    {
        public Detail() { Height = 2f; }
        public override SectionType Type { get { return SectionType.Detail; } }
        public int ColumnCount { get; set; } = 1;
        public float ColumnSpacing { get; set; }
        public ColumnDirection ColumnDirection { get; set; }
        public NewPage NewPage { get; set; }
    }

    public class GroupHeader : Section
    {
        public GroupHeader() { Height = 0.25f; }
        public override SectionType Type { get { return SectionType.GroupHeader; } }
        /// <summary>A new group starts whenever this field's value changes.</summary>
        public string DataField { get; set; }
        public GroupKeepTogether GroupKeepTogether { get; set; }
        public NewPage NewPage { get; set; }
        public RepeatStyle RepeatStyle { get; set; }
        public bool ColumnLayout { get; set; } = true;
    }

    public class GroupFooter : Section
    {
        public GroupFooter() { Height = 0.25f; }
        public override SectionType Type { get { return SectionType.GroupFooter; } }
        public NewPage NewPage { get; set; }
        public bool PrintAtBottom { get; set; }
        public bool ColumnLayout { get; set; } = true;
    }

    public class PageHeader : Section
    {
        public PageHeader() { Height = 0.25f; }
        public override SectionType Type { get { return SectionType.PageHeader; } }
    }

    public class PageFooter : Section
    {
        public PageFooter() { Height = 0.25f; }
        public override SectionType Type { get { return SectionType.PageFooter; } }
    }

    public class ReportHeader : Section
    {
        public ReportHeader() { Height = 0.25f; }
        public override SectionType Type { get { return SectionType.ReportHeader; } }
        public NewPage NewPage { get; set; }
    }

    public class ReportFooter : Section
    {
        public ReportFooter() { Height = 0.25f; }
        public override SectionType Type { get { return SectionType.ReportFooter; } }
        public NewPage NewPage { get; set; }
    }

    public class SectionCollection : IEnumerable<Section>
    {
        private readonly List<Section> _list = new List<Section>();
        public int Count { get { return _list.Count; } }
        public Section this[int index] { get { return _list[index]; } }
        public Section this[string name] { get { return _list.Find(s => s.Name == name); } }
        public void Add(Section section) { _list.Add(section); }
        public void Clear() { _list.Clear(); }
        public IEnumerator<Section> GetEnumerator() { return _list.GetEnumerator(); }
        IEnumerator IEnumerable.GetEnumerator() { return _list.GetEnumerator(); }
    }
}
