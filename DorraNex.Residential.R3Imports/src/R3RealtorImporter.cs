/*
 * Imports realtor and referral contacts from a list file into the contacts database and links each
 * one to a contact type. BeginImport takes a FileInfo for the list, chooses the type from the
 * file's name and passes each non-empty line to ProcessContact as a contact name. ProcessContact
 * reads that contact's .txt record and optional .nts notes, skips likely duplicates, saves the row
 * and links it to the type. Problems are logged and counted in ImportResults, and the completion
 * event is raised last.
 */
using System;
using System.IO;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace DorraNex.Residential.R3Imports
{

	public class R3RealtorImporter : Common.Imports.ImporterBase
	{

		public R3RealtorImporter()
		{
			this.ContactTypesAdapter = new Common.DAL.ContactsAccessTableAdapters.ContactTypesTableAdapter();
			this.ContactsToContactTypesAdapter = new Common.DAL.ContactsAccessTableAdapters.ContactsToContactTypesTableAdapter();
			this.contactsInitFlag = new StaticLocalInitFlag();
		}

		private FileInfo ContactListFile;

		private Common.DAL.ContactsAccessTableAdapters.ContactTypesTableAdapter ContactTypesAdapter;

		private Common.DAL.ContactsAccessTableAdapters.ContactsToContactTypesTableAdapter ContactsToContactTypesAdapter;

		/// <summary>
		/// contactType holds the list file's name without its extension, such as Realtor for
		/// Realtor.lst, not the name of the contact type row.
		/// </summary>
		public class ImportedRealtorEventArgs : EventArgs
		{

			public readonly string contactType;
			public readonly string contactName;

			public ImportedRealtorEventArgs(string type, string name)
			{
				contactType = type;
				contactName = name;
			}
		}

		/// <summary>
		/// importObj must be a FileInfo. The name match is case-sensitive, so realtor.lst falls to
		/// the last branch, which shows a message box and classes the contact as Other.
		/// </summary>
		public override void BeginImport(object importObj)
		{
			Common.DAL.ContactsAccess.ContactTypesRow ContactType = null;
			var ContactTypes = this.ContactTypesAdapter.GetData();
			StreamReader sr = null;
			string realtorName = string.Empty;
			ContactListFile = (FileInfo)importObj;
			if (ContactListFile.Name.Equals("Realtor.lst")) {
				// ContactTypes must hold a row with this TypeName, because GetValue(0) throws on
				// an empty Select result and this happens before the try block.
				ContactType = (Common.DAL.ContactsAccess.ContactTypesRow)ContactTypes.Select(string.Format("TypeName = '{0}'", "Agent")).GetValue(0);
			}
			else if (ContactListFile.Name.Equals("referral.lst")) {
				ContactType = (Common.DAL.ContactsAccess.ContactTypesRow)ContactTypes.Select(string.Format("TypeName = '{0}'", "Other")).GetValue(0);
			}
			else {
				Interaction.MsgBox("Unrecognized file name, R3RealterImportor.vb::BeginImport().  Classifying contact as type 'Other'");
				ContactType = (Common.DAL.ContactsAccess.ContactTypesRow)ContactTypes.Select(string.Format("TypeName = '{0}'", "Other")).GetValue(0);
			}
			try {
				sr = ContactListFile.OpenText();
				while (!sr.EndOfStream) {
					realtorName = sr.ReadLine();
					if (!string.IsNullOrEmpty(realtorName)) {
						// Each line names a contact whose files sit next to the list; for example,
						// line Name1 in directory D reads D\Name1.txt and D\Name1.nts.
						ProcessContact(ContactListFile.DirectoryName, realtorName, ContactType);
					}
				}
			}
			catch (DirectoryNotFoundException) {
				// ProcessContact catches its own file errors, so these handlers see failures
				// opening the list or exceptions from code outside ProcessContact's try; any of
				// these ends the loop for the rest of the list.
				LogFile.WriteLine("ERROR:  Directory not found: {0}, {1} not imported", ContactListFile.DirectoryName, Path.GetFileNameWithoutExtension(ContactListFile.Name));
				ImportResults.numNonSevereErrors++;
			}
			catch (FileNotFoundException) {
				LogFile.WriteLine("ERROR:  File not found: {0}, {1} not imported", ContactListFile.FullName, Path.GetFileNameWithoutExtension(ContactListFile.Name));
				ImportResults.numNonSevereErrors++;
			}
			catch (Exception ex) {
				LogFile.WriteLine("ERROR:  {0} when importing Contact {1}", ex.Message, ContactListFile.Name);
				ImportResults.numSevereErrors++;
			}
			finally {
				if (sr != null) {
					sr.Close();
					sr.Dispose();
				}
				RaiseEventImportComplete(this);
			}
		}

		/// <summary>
		/// Holds one contact record read line by line from a .txt file.
		/// </summary>
		public struct R3RealtorStruct
		{

			public string Name;
			public string Company;
			public string AddressStreet;
			public string AddressCity;
			public string AddressState;
			public string AddressZip;
			public string PhoneBusiness;
			public string PhoneFax;
			public string PhoneMobile;
			public string Email1;
			public string Notes;

			public void Init()
			{
				Name = string.Empty;
				Company = string.Empty;
				AddressStreet = string.Empty;
				AddressCity = string.Empty;
				AddressState = string.Empty;
				AddressZip = string.Empty;
				PhoneBusiness = string.Empty;
				PhoneFax = string.Empty;
				PhoneMobile = string.Empty;
				Email1 = string.Empty;
				Notes = string.Empty;
			}

			/// <summary>
			/// Returns true only when all eleven fields are null or empty, Notes included.
			/// </summary>
			public bool IsEmpty()
			{
				if ((string.IsNullOrEmpty(Name)) && (string.IsNullOrEmpty(Company)) && (string.IsNullOrEmpty(AddressStreet)) && (string.IsNullOrEmpty(AddressCity)) && (string.IsNullOrEmpty(AddressState)) && (string.IsNullOrEmpty(AddressZip)) && (string.IsNullOrEmpty(PhoneBusiness)) && (string.IsNullOrEmpty(PhoneFax)) && (string.IsNullOrEmpty(PhoneMobile)) && (string.IsNullOrEmpty(Email1)) && (string.IsNullOrEmpty(Notes))) {
					return true;
				}
				else {
					return false;
				}
			}

			/// <summary>
			/// Builds the text appended to a duplicate warning. It starts with a line break, then
			/// puts Name through Email1 each on its own line, leaves Notes out and adds no break
			/// after Email1. Starting from null works because concatenation treats null as empty.
			/// </summary>
			public string GetReportItem()
			{
				string reportItem = null;
				reportItem += "\r\n" + Name + "\r\n";
				reportItem += Company + "\r\n";
				reportItem += AddressStreet + "\r\n";
				reportItem += AddressCity + "\r\n";
				reportItem += AddressState + "\r\n";
				reportItem += AddressZip + "\r\n";
				reportItem += PhoneBusiness + "\r\n";
				reportItem += PhoneFax + "\r\n";
				reportItem += PhoneMobile + "\r\n";
				reportItem += Email1;
				return reportItem;
			}
		}

		private StaticLocalInitFlag contactsInitFlag;
		private Common.DAL.ContactsAccess.ContactsCollection contacts;
		/// <summary>
		/// Errors opening or reading this contact's files are logged and counted here, so
		/// BeginImport goes on with the next name.
		/// </summary>
		private void ProcessContact(string realtorPath, string realtorName, Common.DAL.ContactsAccess.ContactTypesRow ContactType)
		{
			// Creates the shared contacts collection on the first call only. State 0 means it is
			// not yet created and 2 means creation is under way, so a re-entry throws
			// IncompleteInitialization. The finally block sets 1 so later calls skip this block.
			lock (contactsInitFlag) {
				try {
					if (contactsInitFlag.State == 0) {
						contactsInitFlag.State = 2;
						contacts = new Common.DAL.ContactsAccess.ContactsCollection();
					}
					else if (contactsInitFlag.State == 2) {
						throw new IncompleteInitialization();
					}
				}
				finally {
					contactsInitFlag.State = 1;
				}
			}
			Common.DAL.ContactsAccess.ContactsRow contactRow;
			R3RealtorStruct realtor = default(R3RealtorStruct);
			Common.DAL.ContactsAccess.ContactsDataTable dt;
			dt = new Common.DAL.ContactsAccess.ContactsDataTable();
			var textFile = new FileInfo(string.Format(@"{0}\{1}.txt", realtorPath, realtorName));
			var notesFile = new FileInfo(string.Format(@"{0}\{1}.nts", realtorPath, realtorName));
			// Runs for every contact outside the try below, so a failure here goes up to
			// BeginImport's general handler.
			contacts.Load(true);
			StreamReader sr = null;
			try {
				contactRow = contacts.CreateNewRow();
				sr = textFile.OpenText();
				// A record is ten lines in a fixed order; if the file is shorter, ReadLine returns
				// null at the end of the stream and the remaining fields become null.
				while (!sr.EndOfStream) {
					realtor.Init();
					realtor.Name = sr.ReadLine();
					realtor.Company = sr.ReadLine();
					realtor.AddressStreet = sr.ReadLine();
					realtor.AddressCity = sr.ReadLine();
					realtor.AddressState = sr.ReadLine();
					realtor.AddressZip = sr.ReadLine();
					realtor.PhoneBusiness = sr.ReadLine();
					realtor.PhoneFax = sr.ReadLine();
					realtor.PhoneMobile = sr.ReadLine();
					realtor.Email1 = sr.ReadLine();
				}
				// Only non-empty values are copied, so missing fields keep the new row's defaults.
				if (!string.IsNullOrEmpty(realtor.Name)) {
					contactRow.Name = realtor.Name;
				}
				if (!string.IsNullOrEmpty(realtor.Company)) {
					contactRow.Company = realtor.Company;
				}
				if (!string.IsNullOrEmpty(realtor.AddressStreet)) {
					contactRow.AddressStreet = realtor.AddressStreet;
				}
				if (!string.IsNullOrEmpty(realtor.AddressCity)) {
					contactRow.AddressCity = realtor.AddressCity;
				}
				if (!string.IsNullOrEmpty(realtor.AddressState)) {
					contactRow.AddressState = realtor.AddressState;
				}
				if (!string.IsNullOrEmpty(realtor.AddressZip)) {
					contactRow.AddressZip = realtor.AddressZip;
				}
				if (!string.IsNullOrEmpty(realtor.PhoneBusiness)) {
					contactRow.PhoneBusiness = realtor.PhoneBusiness;
				}
				if (!string.IsNullOrEmpty(realtor.PhoneFax)) {
					contactRow.PhoneFax = realtor.PhoneFax;
				}
				if (!string.IsNullOrEmpty(realtor.PhoneMobile)) {
					contactRow.PhoneMobile = realtor.PhoneMobile;
				}
				if (!string.IsNullOrEmpty(realtor.Email1)) {
					contactRow.Email1 = realtor.Email1;
				}
				// Check for possible duplicate
				if (!string.IsNullOrEmpty(realtor.Name) && !string.IsNullOrEmpty(realtor.Company)) {
					// The lookup runs only when both name and company are present. Any match logs
					// a warning, counts it and returns without saving, and the finally block still
					// closes the reader.
					dt.Rows.Clear();
					dt = this.contacts.TableAdapter.GetFilteredData(realtor.Name, null, realtor.Company, null);
					if (dt.Rows.Count > 0) {
						LogFile.WriteLine("WARNING: Duplicate contact found in " + ContactListFile.Name + realtor.GetReportItem());
						ImportResults.numWarnings++;
						return;
					}
				}
				// Load up RTF notes if they exist
				sr.Close();
				// The .txt reader was closed above so that sr can be reused for the optional notes
				// file, whose whole text is converted to RTF using the default font from the R3
				// import options.
				if (notesFile.Exists) {
					sr = notesFile.OpenText();
					realtor.Notes = BriroZo.RTF.RTFProcessor.ConvertTextToRTF(sr.ReadToEnd(), Globals.ProgramOptions.R3ImportOptions.DefaultRTFFont);
					if (!string.IsNullOrEmpty(realtor.Notes)) {
						contactRow.Notes = realtor.Notes;
					}
				}
				// Commit to database only when everything has been successful
				this.contacts.AddRow(contactRow);
				// The type link uses contactRow.ID, so it is inserted only after the row has been
				// added and written through the table adapter.
				this.contacts.TableAdapter.Update(contactRow);
				this.ContactsToContactTypesAdapter.Insert(contactRow.ID, ContactType.ID);
				RaiseEventItemImported(this, new ImportedRealtorEventArgs(Path.GetFileNameWithoutExtension(ContactListFile.Name), contactRow.Name));
			}
			catch (DirectoryNotFoundException) {
				// A missing directory or .txt file is a non-severe error; any other exception
				// counts as severe.
				LogFile.WriteLine("ERROR:  Directory not found: {0}, Realtor not imported", textFile.DirectoryName);
				ImportResults.numNonSevereErrors++;
			}
			catch (FileNotFoundException) {
				LogFile.WriteLine("ERROR:  File not found: {0}, Realtor not imported", textFile.FullName);
				ImportResults.numNonSevereErrors++;
			}
			catch (Exception ex) {
				LogFile.WriteLine("ERROR:  {0} when importing Realtor {1}", ex.Message, textFile.Name);
				ImportResults.numSevereErrors++;
			}
			finally {
				if (sr != null) {
					sr.Close();
					sr.Dispose();
				}
			}
		}

	}

}
