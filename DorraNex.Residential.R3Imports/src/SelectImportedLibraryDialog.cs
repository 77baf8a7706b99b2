/*
 * Shows a checklist of the R3 libraries found under the import path and imports the ones the user
 * checks. OnLoad fills the list, or closes the dialog when the directory cannot be read or holds
 * no libraries. DoImport opens a shared log, runs a progress dialog for each checked library in
 * turn, closes the log and then reports the totals in ImportResults.
 */
using System;
using System.Diagnostics;
using System.Windows.Forms;
using Microsoft.VisualBasic;

namespace DorraNex.Residential.R3Imports
{

	public class SelectImportedLibraryDialog : Common.Imports.SelectImportersDialogBase
	{
		private SelectImportedLibraryDialog() : base()
		{
			this.SetImportPath("\\DorraNex R3\\");
			this.Text = "Select R3 Libraries";
		}

		/// <summary>
		/// The constructor is private, so this is the only way to create and show the dialog.
		/// </summary>
		public static DialogResult Display()
		{
			SelectImportedLibraryDialog dlg = new SelectImportedLibraryDialog();
			return BriroZo.Utils.UI.Forms.Display(dlg);
		}

		R3LibrariesCollection R3Libs;
		protected override void OnLoad(EventArgs e)
		{
			base.OnLoad(e);
			// Any exception while building the collection is treated as a missing R3 directory:
			// the dialog closes and loading stops.
			try {
				R3Libs = new R3LibrariesCollection(this.ImportPath);
			}
			catch (Exception) {
				Interaction.MsgBox("The DorraNex R3 directory was not found on your system." + "\r\n" + "Library import cannot continue.", MsgBoxStyle.Exclamation, "DorraNex R3 Not Found");
				this.Close();
				return;
			}
			if (R3Libs.Count > 0) {
				foreach (var Lib in R3Libs) {
					this.AddToImportList(Lib);
				}
			}
			else {
				Interaction.MsgBox("No DorraNex R3 libraries were found on your system." + "\r\n" + "Library import cannot continue.", MsgBoxStyle.Exclamation, "R3 Library Importer");
				this.Close();
				return;
			}
		}

		protected override void DoImport()
		{
			R3Library lib;
			Common.Imports.ImporterBase.OpenLog("R3LibraryImportLog.txt");
			// Each checked item is cast to R3Library, so the list must hold only R3Library
			// objects.
			foreach (object item in this.GetImportListCheckedItems()) {
				lib = (R3Library)item;
				ImportProgressDialog.Display(lib);
			}
			Common.Imports.ImporterBase.CloseLog();
			Common.Imports.ImporterBase.ImportStatus iStatus = Common.Imports.ImporterBase.ImportResults;
			// Give the user the option to view the logfile
			if (iStatus.numSevereErrors > 0) {
				// Search the path for notepad, then ask the user to open it.
				string[] PathDirs = Strings.Split(Environment.GetEnvironmentVariable("PATH"), ";");
				// Notepad is started by its bare name, so it is offered only when some directory
				// on PATH contains notepad.exe.
				string NotepadPath = "notepad.exe";
				var NPFound = false;
				foreach (var Path in PathDirs) {
					if (System.IO.File.Exists(Path + @"\notepad.exe")) {
						NPFound = true;
					}
				}
				if (NPFound) {
					// The name shown is the last backslash-separated part; for example,
					// C:\Logs\R3LibraryImportLog.txt gives R3LibraryImportLog.txt.
					string[] LogPath = Common.Imports.ImporterBase.LogFileName.Split(@"\".ToCharArray());
					string LogFile = LogPath[LogPath.GetUpperBound(0)];
					if (Interaction.MsgBox(string.Format("The import utility has finished with {0} errors and {1} warnings.", iStatus.numSevereErrors.ToString(), iStatus.numWarnings.ToString()) + "\r\n" + string.Format("For more information, see {0}.", Common.Imports.ImporterBase.LogFileName) + "\r\n" + string.Format("Would you like to view {0} now?", LogFile), MsgBoxStyle.YesNo | MsgBoxStyle.Information, "Import Complete") == MsgBoxResult.Yes) {
						Process.Start(NotepadPath, Common.Imports.ImporterBase.LogFileName);
					}
				}
				else {
					Interaction.MsgBox(string.Format("The import utility has finished with {0} errors and {1} warnings.", iStatus.numSevereErrors.ToString(), iStatus.numWarnings.ToString()) + "\r\n" + string.Format("For more information, see {0}.", Common.Imports.ImporterBase.LogFileName));
				}
			}
			else {
				// Only severe errors lead to the branch above, so warnings and non-severe errors
				// on their own end with this plain message.
				Interaction.MsgBox("The import utility has finished.", MsgBoxStyle.Information, "Library Importer");
			}
		}

		protected override void OnCloseClick()
		{
			// Sets the result to Cancel before the base class handles the close.
			this.DialogResult = DialogResult.Cancel;
			base.OnCloseClick();
		}

	}

}
