using System;
using System.Drawing;
using System.IO;
using Microsoft.VisualBasic;
using DorraNex.Residential.R3Imports.Enums;
using LibraryAdapters = DorraNex.Residential.DAL.LibraryAccessTableAdapters;

namespace DorraNex.Residential.R3Imports
{
	/// <summary>
	/// Imports an R3 library into R5 as the R4 importer does, from the folders R3 has: the library
	/// row, documents from the Narratives folder, then the section, category, component,
	/// narrative and picture tree. Sections are the lines of POptions2.txt (or SecOptions.txt), one
	/// for each SectionFoldersEnum folder; categories are the lines of "&lt;section&gt;.lst",
	/// components those of "&lt;category&gt;\&lt;category&gt;.lst", narratives those of
	/// "&lt;category&gt;\&lt;component&gt; Category.lst" (Summary[|NarrativeType[|Selected]], with
	/// "&lt;summary&gt;.txt" its text, "&lt;summary&gt;.nts" its notes and "n-&lt;summary&gt;.jpg" its
	/// pictures). Each level logs and counts its own errors, so one failure skips only that subtree.
	/// </summary>
	public class R3LibraryImporter : Common.Imports.ImporterBase
	{
		public const string DefaultNarrativeType = "Informational";

		/// <summary>What is being imported, for the progress dialog.</summary>
		public class ImportedItemEventArgs : EventArgs
		{
			public readonly string Level;
			public readonly string Name;
			public ImportedItemEventArgs(string Level, string Name)
			{
				this.Level = Level;
				this.Name = Name;
			}
		}

		private static Font RTFFont {
			get { return Globals.ProgramOptions.R3ImportOptions.DefaultRTFFont; }
		}

		private static string NotesXML(string Notes)
		{
			BriroZo.DAL.VirtualColumns.VirtualFieldManager vfm = new BriroZo.DAL.VirtualColumns.VirtualFieldManager();
			vfm.ClearAllFields();
			vfm["Notes"] = Notes;
			return vfm.XML;
		}

		private void Imported(string Level, string Name)
		{
			RaiseEventItemImported(this, new ImportedItemEventArgs(Level, Name));
		}

		public override void BeginImport(object importObj)
		{
			R3Library lib = (R3Library)importObj;
			DAL.LibraryAccess.LibrariesCollection libraries = new DAL.LibraryAccess.LibrariesCollection();
			libraries.Load(false);

			string newName = lib.OriginalName;
			// Repeats until the entered name is free; an empty entry (or Cancel) imports nothing.
			while (libraries.FindRow("Name", newName) != null) {
				newName = Interaction.InputBox(string.Format("You are trying to import the R3 library '{0}'" + Environment.NewLine + "but a library with that name already exists in R5." + Environment.NewLine + Environment.NewLine + "Please enter a new name for the imported library.", newName), "Import Library", newName);
				if (newName.Length == 0) return;
			}

			int? libraryID = null;
			try {
				lib.Name = newName;
				string notes = BriroZo.RTF.RTFProcessor.ConvertTextToRTF("This was your original '" + lib.OriginalName + "' library imported from DorraNex R3", RTFFont);
				new LibraryAdapters.LibrariesTableAdapter().Insert(ref libraryID, lib.Name, null, null, NotesXML(notes), null);
				Imported("Library", lib.Name);
			}
			catch (Exception ex) {
				LogFile.WriteLine("ERROR:  Exception {0} when importing Library {1}", ex.Message, lib.Name);
				ImportResults.numSevereErrors++;
				RaiseEventImportComplete(this);
				return;
			}

			ProcessDocuments(libraryID.Value, lib.Folder);
			ProcessSections(libraryID.Value, lib.Folder);
			RaiseEventImportComplete(this);
		}

		private void ProcessDocuments(int libraryID, DirectoryInfo rootFolder)
		{
			Common.DAL.LibraryAccessTableAdapters.LibraryDocumentsTableAdapter documents = new Common.DAL.LibraryAccessTableAdapters.LibraryDocumentsTableAdapter();
			DirectoryInfo narrativesDir = new DirectoryInfo(Path.Combine(rootFolder.FullName, "Narratives"));
			if (!narrativesDir.Exists) return;
			int contracts = 0, letters = 0, tips = 0;
			foreach (FileInfo aFile in narrativesDir.GetFiles("*.txt")) {
				string name = Path.GetFileNameWithoutExtension(aFile.Name);
				try {
					string contents = BriroZo.RTF.RTFProcessor.ConvertTextToRTF(File.ReadAllText(aFile.FullName), RTFFont);
					int newID = 0;
					// Contracts first, then letters; every other file goes in as a form (tips).
					if (name.ToUpper().StartsWith("CONTRACT"))
						documents.Insert(ref newID, libraryID, (int)Common.Enums.DocumentType.Contract, 0, name, contents, ++contracts, null);
					else if (name.ToUpper().Contains("LETTER"))
						documents.Insert(ref newID, libraryID, (int)Common.Enums.DocumentType.Letter, 0, name, contents, ++letters, null);
					else
						documents.Insert(ref newID, libraryID, (int)Common.Enums.DocumentType.Form, 0, name, contents, ++tips, null);
				}
				catch (Exception ex) {
					LogFile.WriteLine("ERROR:  Exception {0} when importing Document {1}", ex.Message, name);
					ImportResults.numSevereErrors++;
				}
			}
		}

		private void ProcessSections(int libraryID, DirectoryInfo rootFolder)
		{
			FileInfo options = new FileInfo(Path.Combine(rootFolder.FullName, "POptions2.txt"));
			if (!options.Exists) options = new FileInfo(Path.Combine(rootFolder.FullName, "SecOptions.txt"));
			if (!options.Exists) {
				LogFile.WriteLine("ERROR:  ProcessSections(), File not found: {0}, no sections imported.", options.FullName);
				ImportResults.numNonSevereErrors++;
				return;
			}
			string[] sectionNames = File.ReadAllLines(options.FullName);
			string[] folders = Enum.GetNames(typeof(SectionFoldersEnum));
			for (int i = 0; i < folders.Length && i < sectionNames.Length; i++) {
				string sectionName = sectionNames[i].Trim();
				if (sectionName.Length == 0) continue;
				try {
					DirectoryInfo sectionDir = new DirectoryInfo(Path.Combine(rootFolder.FullName, folders[i]));
					FileInfo general = new FileInfo(Path.Combine(sectionDir.FullName, "General Narrative.txt"));
					string notes = BriroZo.RTF.RTFProcessor.ConvertTextToRTF(general.Exists ? File.ReadAllText(general.FullName) : string.Empty, RTFFont);
					int? sectionID = null;
					new LibraryAdapters.LibrarySectionsTableAdapter().Insert(ref sectionID, libraryID, sectionName, null, NotesXML(notes));
					Imported("Section", sectionName);
					ProcessChildren(sectionID.Value, sectionDir, 0);
				}
				catch (Exception ex) {
					LogFile.WriteLine("ERROR:  Exception {0} when importing Section {1}", ex.Message, sectionName);
					ImportResults.numSevereErrors++;
				}
			}
		}

		/// <summary>
		/// Level 0 reads a section folder's categories, level 1 a category folder's components;
		/// each line also names the folder of the next level down.
		/// </summary>
		private void ProcessChildren(int parentID, DirectoryInfo folder, int level)
		{
			FileInfo listFile = new FileInfo(Path.Combine(folder.FullName, folder.Name + ".lst"));
			if (!listFile.Exists) {
				LogFile.WriteLine("ERROR:  File not found: {0}, {1} not imported", listFile.FullName, level == 0 ? "Categories" : "Components");
				ImportResults.numNonSevereErrors++;
				return;
			}
			foreach (string line in File.ReadAllLines(listFile.FullName)) {
				string name = line.Trim();
				if (name.Length == 0) continue;
				try {
					int? newID = null;
					if (level == 0) {
						new LibraryAdapters.LibraryCategoriesTableAdapter().Insert(ref newID, parentID, name, null, null);
						Imported("Category", name);
						ProcessChildren(newID.Value, new DirectoryInfo(Path.Combine(folder.FullName, name)), 1);
					}
					else {
						new LibraryAdapters.LibraryComponentsTableAdapter().Insert(ref newID, parentID, name, null, null);
						Imported("Component", name);
						ProcessNarratives(newID.Value, new FileInfo(Path.Combine(folder.FullName, name + " Category.lst")));
					}
				}
				catch (Exception ex) {
					LogFile.WriteLine("ERROR:  Exception {0} when importing {1} {2}", ex.Message, level == 0 ? "Category" : "Component", name);
					ImportResults.numSevereErrors++;
				}
			}
		}

		private void ProcessNarratives(int componentID, FileInfo listFile)
		{
			if (!listFile.Exists) {
				LogFile.WriteLine("ERROR:  Narratives not imported, File not found: {0}", listFile.FullName);
				ImportResults.numNonSevereErrors++;
				return;
			}
			int sort = 0;
			foreach (string line in File.ReadAllLines(listFile.FullName)) {
				if (line.Trim().Length == 0) continue;
				sort++;
				string[] fields = line.Split('|');
				string summary = fields[0].Trim();
				string type = fields.Length > 1 && fields[1].Trim().Length > 0 ? fields[1].Trim() : DefaultNarrativeType;
				bool selected = fields.Length > 2 && (fields[2].Trim() == "1" || string.Equals(fields[2].Trim(), "True", StringComparison.OrdinalIgnoreCase));
				try {
					FileInfo textFile = new FileInfo(Path.Combine(listFile.DirectoryName, summary + ".txt"));
					FileInfo notesFile = new FileInfo(Path.Combine(listFile.DirectoryName, summary + ".nts"));
					string fullText = BriroZo.RTF.RTFProcessor.ConvertTextToRTF(textFile.Exists ? File.ReadAllText(textFile.FullName) : summary, RTFFont);
					string notes = BriroZo.RTF.RTFProcessor.ConvertTextToRTF(notesFile.Exists ? File.ReadAllText(notesFile.FullName) : string.Empty, RTFFont);
					int? narrativeID = null;
					new LibraryAdapters.LibraryNarrativesTableAdapter().Insert(ref narrativeID, componentID, type, summary, fullText, selected, sort, NotesXML(notes));
					Imported("Narrative", summary);
					ProcessNarrativePictures(narrativeID.Value, summary, listFile.Directory);
				}
				catch (Exception) {
					LogFile.WriteLine("WARNING:  Problem in {0}: Duplicate Line: {1}", listFile.FullName, line);
					ImportResults.numWarnings++;
				}
			}
		}

		private void ProcessNarrativePictures(int narrativeID, string summary, DirectoryInfo folder)
		{
			// Up to nine pictures, "1-<summary>.jpg" to "9-<summary>.jpg"; gaps are skipped.
			for (int i = 1; i <= 9; i++) {
				FileInfo picture = new FileInfo(Path.Combine(folder.FullName, string.Format("{0}-{1}.jpg", i, summary)));
				if (!picture.Exists) continue;
				try {
					byte[] original = File.ReadAllBytes(picture.FullName);
					byte[] thumbnail;
					using (Image img = Image.FromFile(picture.FullName)) {
						thumbnail = BriroZo.Utils.GDI.CreateByteArrayFromImage(BriroZo.Utils.GDI.ResizeImage(img, 80, 80, BriroZo.Enums.ResizeModeEnum.Fit, BriroZo.Enums.ImageResizeQuality.HighQuality), System.Drawing.Imaging.ImageFormat.Jpeg);
					}
					int? pictureID = null;
					new LibraryAdapters.LibraryNarrativePicturesTableAdapter().Insert(ref pictureID, narrativeID, summary, i, original, null, original, thumbnail, null);
					Imported("Picture", summary);
				}
				catch (Exception ex) {
					LogFile.WriteLine("ERROR:  Exception {0} when importing Narrative Picture {1}", ex.Message, picture.Name);
					ImportResults.numSevereErrors++;
				}
			}
		}
	}
}
