using System;
using System.Windows.Forms;
using System.Drawing;
using System.IO;
using System.Security.Principal;
using BriroZo.Win32API;
using BriroZo.DataSets;

namespace BriroZo
{
   /// <summary>
   /// This class manages persistence of window states (position, location, and state -- minimized, normal,maximized).
   /// Overloaded methods make this class useful when windows need to be located based on a screen center point, percentage size and location,
   /// or other similar situation.
   /// </summary>
    public class WindowStateManager
    {
        #region "Private Structures"
        private static readonly WindowStatesDataSet _dsWindowStates;
        private static readonly WindowStatesDataSet.WindowStatesDataTable _dtWindowStates;
        #endregion


        /// <summary>
        /// type static constructor for WindowStates
        /// </summary>
        static WindowStateManager()
        {
            _dsWindowStates = new WindowStatesDataSet();
            _dtWindowStates = _dsWindowStates.WindowStates;
            // DefaultView.Find needs a sort; the default sort follows the table's primary key, so
            // the lookup values in FindWindowStateRow must be in that key's column order.
            _dtWindowStates.DefaultView.ApplyDefaultSort = true;
            // Assigning DataFile runs Refresh, so the data set and table must already exist here;
            // this is why the file is set last.
            DataFile = new FileInfo(Application.ExecutablePath + ".WindowStates");
        }

        /// <summary>
        /// Loads Datafile to memory and refreshes the window state table.
        /// </summary>
        public static FileInfo DataFile
        {
            get
            {
                return _DataFile;

            }
            set
            {
                _DataFile = value;
                Refresh();


            }
        }
        private static FileInfo _DataFile;

        /// <summary>
        /// Loads Datafile to memory and refreshes the window state table.
        /// </summary>
        public static void Refresh()
        {
            DataFile.Refresh();

            if (DataFile.Exists)
            {
                // ReadXml merges the file into the rows already in memory, so calling Refresh
                // again does not clear what is there.
                _dsWindowStates.ReadXml(DataFile.FullName);
            }
        }



        #region "Private Methods"

        /// <summary>
        /// This is a private function that is used by Load and Save to look for a paticular Window
        /// Given current USers User and application name it looks in the datatable for an entry for that window name
        /// </summary>
        static WindowStatesDataSet.WindowStatesRow FindWindowStateRow(Form F)
        {
            // The order is user, application, window name, matching the key sort of the default
            // view.
            object[] FindColumns = {

                                       WindowsIdentity.GetCurrent().Name,
                                               Application.ProductName,
                                                   F.Name
                                  };
            int FoundRow = _dtWindowStates.DefaultView.Find(FindColumns);
            // Find returns -1 when no row matches.
            if (FoundRow == -1)
            {
                return null;
            }
            return (WindowStatesDataSet.WindowStatesRow)_dtWindowStates.DefaultView[FoundRow].Row;
        }
        #endregion



        #region "Persistance Methods"
        /// <summary>
        /// Restores the window location and state
        /// </summary>
        /// <param name="FormToPosition">Window to position</param>
        public static bool Load(Form FormToPosition)
        {
            return Load(FormToPosition, WindowStateSaveType.SizeAndLocation, true);
        }
        /// <summary>
        /// Restores the window location and state
        /// </summary>
        /// <param name="FormToPosition">Window to position</param>
        /// <param name="RestoreIfMinimized">If the form was saved in a minimized state it will be restored</param>
        public static bool Load(Form FormToPosition, WindowStateSaveType SaveType, bool RestoreIfMinimized)
        {
            WindowStatesDataSet.WindowStatesRow Row = FindWindowStateRow(FormToPosition);
            if (Row == null)
            {
                return false;
            }
            if ((SaveType & WindowStateSaveType.Location) != 0)
            {
                // The form uses Location at startup only with a Manual start position, so this is
                // set first.
                FormToPosition.StartPosition = FormStartPosition.Manual;
                FormToPosition.Location = new Point((int)Row["Location_x"], (int)Row["Location_y"]);
            }
            if ((SaveType & WindowStateSaveType.Size) != 0)
            {
                FormToPosition.Size = new Size((int)Row["Size_width"], (int)Row["Size_Height"]);
            }

            // The saved window state is always applied, whatever SaveType asks for.
            FormToPosition.WindowState = (FormWindowState)Row["WindowState"];
            if (FormToPosition.WindowState == FormWindowState.Minimized)
            {
                // Without this a window saved minimized would reopen minimized.
                if (RestoreIfMinimized)
                {
                    FormToPosition.WindowState = FormWindowState.Normal;
                }
            }
            return true;
        }

        /// <summary>
        /// save the Window state, restore bounds, and State
        /// </summary>
        /// <param name="FormToSave">Window to save</param>
        public static void Save(Form FormToSave)
        {

            WindowStatesDataSet.WindowStatesRow Row = FindWindowStateRow(FormToSave);
            if (Row == null)
            {
                Row = _dtWindowStates.NewWindowStatesRow();
            }

            Row["UserName"] = WindowsIdentity.GetCurrent().Name;
            Row["ApplicationName"] = Application.ProductName;
            Row["WindowName"] = FormToSave.Name;
            Row["WindowState"] = FormToSave.WindowState;
            // The normal position holds the restore bounds, so a maximized or minimized window
            // still saves the size and place it returns to.
            WindowFunctions.ManagedRect Rect = WindowFunctions.GetManagedWindowPlacement(FormToSave.Handle.ToInt32()).normalPosition;
            Row["Location_x"] = Rect.left;
            Row["Location_y"] = Rect.top;
            // The rectangle gives edges, so width and height are differences; left 100 and right
            // 900 give a width of 800.
            Row["Size_width"] = Rect.right - Rect.left;
            Row["Size_height"] = Rect.bottom - Rect.top;
            // A new row stays Detached until it is added, so a found row is never added twice.
            if (Row.RowState == System.Data.DataRowState.Detached)
            {
                _dtWindowStates.Rows.Add(Row);
            }
            // The whole data set is written on each save, including rows for other users and
            // applications.
            _dsWindowStates.WriteXml(DataFile.FullName);
        }
        ///<summary>
        ///Controls what aspect of window positioning/sizing to save
        ///</summary>
        public enum WindowStateSaveType
        {
            Size = 1,
            Location = 2,
            SizeAndLocation = 3,
            // The callers' other names for size and location together.
            SizeAndPosition = SizeAndLocation,
            PositionAndSize = SizeAndLocation,
            SizeAndLocationOnly = SizeAndLocation,
            Recursive = SizeAndLocation | 4
        }
        #endregion

        #region "Other Managers.."
        ///<summary>
        ///Centers a form on the main display
        ///</summary>
        public static void CenterFormOnMainScreen(System.Windows.Forms.Form F)
        {
            CenterFormOnMainScreen(F, F.Width, F.Height, F.WindowState);
        }
        ///<summary>
        ///Use the specified Height and Width as the maximum
        ///</summary>
        public static void CenterFormOnMainScreen(System.Windows.Forms.Form F, int Width, int Height)
        {
            CenterFormOnMainScreen(F, Width, Height, F.WindowState);
        }

        ///<summary>
        ///Use the specified size, and starting location of this form
        ///Finally apply the specified WindowStates
        ///</summary>
        public static void CenterFormOnMainScreen(System.Windows.Forms.Form F, int Width, int Height, FormWindowState WindowState)
        {
            Rectangle BoundsOfDisplay = SystemInformation.WorkingArea;

            // The size is capped at the working area so the window fits on the main screen.
            F.Size = new Size(Math.Min(BoundsOfDisplay.Width, Width), Math.Min(BoundsOfDisplay.Height, Height));
            F.StartPosition = FormStartPosition.Manual;
            // On a 1920x1040 working area at 0,0, an 800x600 form is placed at 560,220.
            F.Location = new Point((BoundsOfDisplay.Width - F.Width) / 2 + BoundsOfDisplay.Left, (BoundsOfDisplay.Height - F.Height) / 2 + BoundsOfDisplay.Top);
            // The state is set last, so a maximized window keeps the centered bounds as its
            // restore bounds.
            F.WindowState = WindowState;
        }

        #endregion

        /// <summary>
        /// Deletes the datafile.  Use this for cleanups during patching and testing.
        /// </summary>
        public static void Purge()
        {
            // FileInfo.Delete does nothing if the file is missing; rows already loaded stay in
            // memory, and the next Save writes them back.
            WindowStateManager.DataFile.Delete();
        }
    }
}
