using System;
using System.Collections.ObjectModel;
using System.IO;

namespace DorraNex.Residential.R3Imports
{
	/// <summary>
	/// The R3 libraries found under the R3 program's folder (SelectImportedLibraryDialog): each
	/// subfolder that holds a library's section list (POptions2.txt, or SecOptions.txt) is one
	/// library. A missing folder throws DirectoryNotFoundException.
	/// </summary>
	public class R3LibrariesCollection : Collection<R3Library>
	{
		public R3LibrariesCollection(string ImportPath)
		{
			foreach (DirectoryInfo libraryDir in new DirectoryInfo(ImportPath).GetDirectories()) {
				if (File.Exists(Path.Combine(libraryDir.FullName, "POptions2.txt")) || File.Exists(Path.Combine(libraryDir.FullName, "SecOptions.txt"))) {
					Add(new R3Library(libraryDir));
				}
			}
		}
	}

	/// <summary>
	/// One R3 library folder. Name starts as the folder's name (OriginalName) and is what the
	/// library is imported as; the importer renames it when R5 already holds that name.
	/// </summary>
	public class R3Library
	{
		public readonly DirectoryInfo Folder;
		public readonly string OriginalName;
		public string Name;

		public R3Library(DirectoryInfo Folder)
		{
			this.Folder = Folder;
			OriginalName = Folder.Name;
			Name = OriginalName;
		}

		/// <summary>Shown in the dialog's import list.</summary>
		public override string ToString()
		{
			return Name;
		}
	}
}
