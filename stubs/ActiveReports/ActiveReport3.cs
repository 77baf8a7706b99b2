// Stand-in for DataDynamics ActiveReports 3: the report class (ActiveReport3) with its sections,
// page settings, style sheet, fields and events. Run() hands the layout to ReportEngine
// (Engine.cs). Written from the callers in this code base only.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using DataDynamics.ActiveReports.Document;
using ARDocument = DataDynamics.ActiveReports.Document.Document;

namespace DataDynamics.ActiveReports
{
    public class PageSettings
    {
        public Margins Margins { get; set; } = new Margins(1, 1, 1, 1);
        public float PaperWidth { get; set; } = 8.5f;
        public float PaperHeight { get; set; } = 11f;
        public PageOrientation Orientation { get; set; } = PageOrientation.Default;
    }

    public class StyleSheet : IEnumerable<DDCssLib.StyleSheetRule>
    {
        private readonly List<DDCssLib.StyleSheetRule> _rules = new List<DDCssLib.StyleSheetRule>();
        public int Count { get { return _rules.Count; } }
        public void Add(DDCssLib.StyleSheetRule rule) { _rules.Add(rule); }
        public DDCssLib.StyleSheetRule this[string name] { get { return _rules.Find(r => r.Name == name); } }
        public IEnumerator<DDCssLib.StyleSheetRule> GetEnumerator() { return _rules.GetEnumerator(); }
        IEnumerator IEnumerable.GetEnumerator() { return _rules.GetEnumerator(); }
    }

    public class Field
    {
        public string Name { get; private set; }
        public object Value { get; set; }
        internal Field(string name) { Name = name; }
    }

    /// <summary>The report's fields: one per data column, plus calculated ones added by the report.</summary>
    public class FieldCollection : IEnumerable<Field>
    {
        private readonly List<Field> _list = new List<Field>();
        public int Count { get { return _list.Count; } }

        /// <summary>A name not yet known is added as an empty calculated field.</summary>
        public Field this[string name]
        {
            get
            {
                Field f = Find(name);
                return f ?? Add(name);
            }
        }

        public Field this[int index] { get { return _list[index]; } }
        public Field Add(string name)
        {
            Field f = Find(name);
            if (f == null) { f = new Field(name); _list.Add(f); }
            return f;
        }
        public bool Contains(string name) { return Find(name) != null; }
        public void Clear() { _list.Clear(); }
        internal Field Find(string name)
        {
            return _list.Find(f => string.Equals(f.Name, name, StringComparison.OrdinalIgnoreCase));
        }
        public IEnumerator<Field> GetEnumerator() { return _list.GetEnumerator(); }
        IEnumerator IEnumerable.GetEnumerator() { return _list.GetEnumerator(); }
    }

    /// <summary>A report: sections of controls laid out page by page from its data by Run().</summary>
    public class ActiveReport3 : Component, ISupportInitialize
    {
        public class FetchEventArgs : EventArgs
        {
            public bool EOF { get; set; }
        }
        public delegate void FetchEventHandler(object sender, FetchEventArgs eArgs);

        private readonly SectionCollection _sections = new SectionCollection();
        private readonly FieldCollection _fields = new FieldCollection();
        private readonly StyleSheet _styleSheet = new StyleSheet();
        private PageSettings _pageSettings = new PageSettings();
        private ARDocument _document = new ARDocument();

        public string Name { get; set; }
        public SectionCollection Sections { get { return _sections; } }
        public PageSettings PageSettings { get { return _pageSettings; } set { _pageSettings = value; } }
        public StyleSheet StyleSheet { get { return _styleSheet; } }
        public FieldCollection Fields { get { return _fields; } }
        public object DataSource { get; set; }
        public string DataMember { get; set; }
        /// <summary>Width of the report body in inches.</summary>
        public float PrintWidth { get; set; } = 6.5f;
        public bool MasterReport { get; set; }
        public string ScriptLanguage { get; set; }
        public ARDocument Document { get { return _document; } }

        /// <summary>The page being laid out while the report runs.</summary>
        public Page CurrentPage { get; internal set; }
        /// <summary>1-based number of the page being laid out.</summary>
        public int PageNumber { get; internal set; }

        public event EventHandler ReportStart;
        public event EventHandler ReportEnd;
        public event EventHandler PageStart;
        public event EventHandler PageEnd;
        public event EventHandler NoData;
        public event EventHandler DataInitialize;
        public event FetchEventHandler FetchData;

        public void Run() { Run(false); }

        /// <summary>Lays the report out into a new Document.</summary>
        public void Run(bool InitializeReport)
        {
            _document = new ARDocument { Name = Name };
            new ReportEngine(this).RunPaged();
        }

        /// <summary>Lets the report run again from the start.</summary>
        public void Restart()
        {
            _document = new ARDocument { Name = Name };
            CurrentPage = null;
            PageNumber = 0;
        }

        public void BeginInit() { }
        public void EndInit() { }

        internal bool HasFetchDataHandler { get { return FetchData != null; } }
        internal void RaiseReportStart() { ReportStart?.Invoke(this, EventArgs.Empty); }
        internal void RaiseReportEnd() { ReportEnd?.Invoke(this, EventArgs.Empty); }
        internal void RaisePageStart() { PageStart?.Invoke(this, EventArgs.Empty); }
        internal void RaisePageEnd() { PageEnd?.Invoke(this, EventArgs.Empty); }
        internal void RaiseNoData() { NoData?.Invoke(this, EventArgs.Empty); }
        internal void RaiseDataInitialize() { DataInitialize?.Invoke(this, EventArgs.Empty); }
        internal bool RaiseFetchData(bool eof)
        {
            FetchEventArgs e = new FetchEventArgs { EOF = eof };
            FetchData?.Invoke(this, e);
            return e.EOF;
        }
        internal void SetDocument(ARDocument d) { _document = d; }
    }
}

namespace DDCssLib
{
    /// <summary>A named style rule of a report's style sheet (CSS-like text).</summary>
    public class StyleSheetRule
    {
        public string Text { get; set; }
        public string Name { get; set; }
        public string BaseName { get; set; }
        public StyleSheetRule(string text, string name) : this(text, name, null) { }
        public StyleSheetRule(string text, string name, string baseName)
        {
            Text = text; Name = name; BaseName = baseName;
        }
    }
}
