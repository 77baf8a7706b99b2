using System;
using System.ComponentModel;
using System.IO;
using System.Windows.Forms;

namespace DorraNex.Residential.R3Imports
{
	/// <summary>
	/// Runs one import on a background worker and shows what the importer reports, closing itself
	/// when the import ends (as the R4 progress dialogs do). Each ItemImported is handed to the UI
	/// thread through ReportProgress.
	/// </summary>
	public class ImportProgressDialogBase : Form
	{
		private readonly Common.Imports.ImporterBase importer;
		private readonly object importObj;
		private readonly BackgroundWorker importThreadWorker = new BackgroundWorker { WorkerReportsProgress = true };
		protected readonly Label lblWhat = new Label { Dock = DockStyle.Top, Height = 24, AutoEllipsis = true };
		protected readonly Label lblName = new Label { Dock = DockStyle.Top, Height = 24, AutoEllipsis = true };

		protected ImportProgressDialogBase(Common.Imports.ImporterBase importer, object importObj, string caption)
		{
			this.importer = importer;
			this.importObj = importObj;
			Text = caption;
			ClientSize = new System.Drawing.Size(360, 64);
			FormBorderStyle = FormBorderStyle.FixedDialog;
			ControlBox = false;
			ShowInTaskbar = false;
			StartPosition = FormStartPosition.CenterParent;
			Padding = new Padding(8);
			Controls.Add(lblName);
			Controls.Add(lblWhat);
			importer.ItemImported += (sender, e) => importThreadWorker.ReportProgress(0, e);
			importThreadWorker.DoWork += (sender, e) => this.importer.BeginImport(e.Argument);
			importThreadWorker.ProgressChanged += (sender, e) => { ShowProgress((EventArgs)e.UserState); Refresh(); };
			importThreadWorker.RunWorkerCompleted += (sender, e) => {
				if (e.Error != null) {
					MessageBox.Show(this, e.Error.Message, Text, MessageBoxButtons.OK, MessageBoxIcon.Error);
					DialogResult = DialogResult.Abort;
				}
				Close();
			};
		}

		protected override void OnLoad(EventArgs e)
		{
			base.OnLoad(e);
			importThreadWorker.RunWorkerAsync(importObj);
		}

		protected virtual void ShowProgress(EventArgs e)
		{
		}
	}

	/// <summary>Imports one R3 library (SelectImportedLibraryDialog) with R3LibraryImporter.</summary>
	public class ImportProgressDialog : ImportProgressDialogBase
	{
		private ImportProgressDialog(R3Library library) : base(new R3LibraryImporter(), library, "Importing R3 Library")
		{
		}

		public static DialogResult Display(R3Library library)
		{
			return BriroZo.Utils.UI.Forms.Display(new ImportProgressDialog(library));
		}

		protected override void ShowProgress(EventArgs e)
		{
			R3LibraryImporter.ImportedItemEventArgs item = (R3LibraryImporter.ImportedItemEventArgs)e;
			lblWhat.Text = item.Level;
			lblName.Text = item.Name;
		}
	}

	/// <summary>Imports one R3 contact list file (SelectRealtorsDialog) with R3RealtorImporter.</summary>
	public class R3RealtorImportProgressDialog : ImportProgressDialogBase
	{
		private R3RealtorImportProgressDialog(FileInfo contactListFile) : base(new R3RealtorImporter(), contactListFile, "Importing R3 Contacts")
		{
			lblWhat.Text = Path.GetFileNameWithoutExtension(contactListFile.Name);
		}

		public static DialogResult Display(FileInfo contactListFile)
		{
			return BriroZo.Utils.UI.Forms.Display(new R3RealtorImportProgressDialog(contactListFile));
		}

		protected override void ShowProgress(EventArgs e)
		{
			R3RealtorImporter.ImportedRealtorEventArgs realtor = (R3RealtorImporter.ImportedRealtorEventArgs)e;
			lblWhat.Text = realtor.contactType;
			lblName.Text = realtor.contactName;
		}
	}
}
