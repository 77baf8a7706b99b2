// Stand-in for DataDynamics ActiveReports 3, namespace DataDynamics.ActiveReports.DataBinding:
// reads a report's DataSource (DataTable, DataView, DataSet, rows or a list of objects) as
// named columns and rows of values for the report's fields.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;

namespace DataDynamics.ActiveReports.DataBinding
{
    public class DataBinder
    {
        private readonly List<string> _columns = new List<string>();
        private readonly List<Func<string, object>> _rows = new List<Func<string, object>>();

        public DataBinder(object dataSource) : this(dataSource, null) { }

        public DataBinder(object dataSource, string dataMember)
        {
            if (dataSource == null) return;
            DataSet ds = dataSource as DataSet;
            if (ds != null)
            {
                if (ds.Tables.Count == 0) return;
                dataSource = string.IsNullOrEmpty(dataMember) ? ds.Tables[0] : ds.Tables[dataMember];
            }
            DataTable table = dataSource as DataTable;
            if (table != null) dataSource = table.DefaultView;
            DataView view = dataSource as DataView;
            if (view != null)
            {
                AddColumns(view.Table);
                foreach (DataRowView rv in view) AddRow(rv.Row);
                return;
            }
            IEnumerable list = dataSource as IEnumerable;
            if (list == null || dataSource is string) return;
            PropertyDescriptorCollection props = null;
            foreach (object item in list)
            {
                DataRow row = item as DataRow ?? (item is DataRowView ? ((DataRowView)item).Row : null);
                if (row != null)
                {
                    if (_columns.Count == 0) AddColumns(row.Table);
                    if (row.RowState != DataRowState.Deleted && row.RowState != DataRowState.Detached) AddRow(row);
                    else if (row.RowState == DataRowState.Detached) AddRow(row);
                    continue;
                }
                if (props == null)
                {
                    props = TypeDescriptor.GetProperties(item);
                    foreach (PropertyDescriptor p in props) _columns.Add(p.Name);
                }
                object captured = item;
                PropertyDescriptorCollection pc = props;
                _rows.Add(name =>
                {
                    PropertyDescriptor p = pc.Find(name, true);
                    return p == null ? null : p.GetValue(captured);
                });
            }
        }

        private void AddColumns(DataTable t)
        {
            foreach (DataColumn c in t.Columns) _columns.Add(c.ColumnName);
        }

        private void AddRow(DataRow row)
        {
            _rows.Add(name =>
            {
                if (!row.Table.Columns.Contains(name)) return null;
                object v = row[name];
                return v == DBNull.Value ? null : v;
            });
        }

        public IList<string> Columns { get { return _columns; } }
        public int Count { get { return _rows.Count; } }

        /// <summary>Value of a column in a row; Nothing for a null value or an unknown column.</summary>
        public object GetValue(int row, string column) { return _rows[row](column); }
    }
}
