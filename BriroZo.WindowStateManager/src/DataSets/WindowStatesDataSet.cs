using System;
using System.Data;

namespace BriroZo.DataSets
{
    /// <summary>
    /// The saved window states WindowStateManager reads and writes (file App.exe.WindowStates): one row
    /// per user, application and window, keyed on those three in that order.
    /// </summary>
    public class WindowStatesDataSet : DataSet
    {
        public WindowStatesDataSet()
        {
            DataSetName = "WindowStatesDataSet";
            WindowStates = new WindowStatesDataTable();
            Tables.Add(WindowStates);
        }

        public WindowStatesDataTable WindowStates { get; private set; }

        public class WindowStatesDataTable : DataTable
        {
            public WindowStatesDataTable() : base("WindowStates")
            {
                DataColumn user = Columns.Add("UserName", typeof(string));
                DataColumn application = Columns.Add("ApplicationName", typeof(string));
                DataColumn window = Columns.Add("WindowName", typeof(string));
                Columns.Add("WindowState", typeof(int));
                Columns.Add("Location_x", typeof(int));
                Columns.Add("Location_y", typeof(int));
                Columns.Add("Size_width", typeof(int));
                Columns.Add("Size_height", typeof(int));
                PrimaryKey = new[] { user, application, window };
            }

            public WindowStatesRow NewWindowStatesRow()
            {
                return (WindowStatesRow)NewRow();
            }

            protected override Type GetRowType()
            {
                return typeof(WindowStatesRow);
            }

            protected override DataRow NewRowFromBuilder(DataRowBuilder builder)
            {
                return new WindowStatesRow(builder);
            }

            protected override DataTable CreateInstance()
            {
                return new WindowStatesDataTable();
            }
        }

        public class WindowStatesRow : DataRow
        {
            internal WindowStatesRow(DataRowBuilder builder) : base(builder)
            {
            }
        }
    }
}
