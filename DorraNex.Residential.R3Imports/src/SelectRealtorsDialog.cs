/*
 * Dialog that lists R3 contact files for import and then runs the import on the files the user
 * ticks. On load it lists the required Realtor.lst from the import path, plus referral.lst from
 * its Other subfolder when that exists. If the folder or the required file is missing, or any
 * other error occurs, it shows a message and closes. DoImport opens the shared ImporterBase log,
 * runs one progress dialog per ticked file, closes the log, and then reads
 * ImporterBase.ImportResults to build the summary.
 */
namespace DorraNex.Residential.R3Imports
{
    using System;
    using System.IO;
    using System.Windows.Forms;
    using BriroZo.Utils.UI;
    using Microsoft.VisualBasic;
    using DorraNex.Common.Imports;

    public class SelectRealtorsDialog : SelectImportersDialogBase
    {
        public SelectRealtorsDialog()
        {
            // OnLoad appends file and folder names straight onto ImportPath, so this path has to
            // end with a backslash.
            this.SetImportPath(@"\DorraNex R3\Master\Realtor\");
            this.Text = "Select R3 Contacts";
        }

        public static System.Windows.Forms.DialogResult Display()
        {
            SelectRealtorsDialog dialog = new SelectRealtorsDialog();
            return Forms.Display(dialog);
        }

        protected override void OnLoad(EventArgs e)
        {
            base.OnLoad(e);
            ImportFileBase importFile;
            // Declared outside the try block so the FileNotFoundException handler can name the
            // missing file's full path.
            FileInfo realtorFile = new FileInfo(ImportPath + "Realtor.lst");
            try
            {
                // Both missing-folder and missing-file cases are thrown as exceptions, so each one
                // reaches its own message in the catch blocks below.
                if (!new DirectoryInfo(ImportPath).Exists) { throw new DirectoryNotFoundException(); }
                if (!realtorFile.Exists) { throw new FileNotFoundException(); }
                
                importFile = new ImportFileBase(realtorFile);
                this.AddToImportList(importFile);

                // The referral file is optional: if either the Other folder or referral.lst is
                // absent, only Realtor.lst is listed and no message appears.
                DirectoryInfo referralDir = new DirectoryInfo(ImportPath + "Other");
                FileInfo referralFile = new FileInfo(referralDir.FullName + @"\referral.lst");
                if (referralDir.Exists && referralFile.Exists)
                {
                    importFile = new ImportFileBase(referralFile);
                    this.AddToImportList(importFile);
                }
            }
            catch (DirectoryNotFoundException)
            {
                Interaction.MsgBox("The directory " + ImportPath + " was not found on your system." + Environment.NewLine + "R3 Realtors Import cannot continue.", MsgBoxStyle.Exclamation, "Directory Not Found");
                this.Close();
            }
            catch (FileNotFoundException)
            {
                Interaction.MsgBox("The file " + realtorFile.FullName + " was not found on your system. " + Environment.NewLine + "R3 Realtors Import cannot continue.", MsgBoxStyle.Exclamation, "File Not Found");
                this.Close();
            }
            catch(Exception SelRealEx)
            {
                Interaction.MsgBox("Exception loading SelectRealtorsDialog " + Environment.NewLine + "Error: " + SelRealEx.Message, MsgBoxStyle.OkOnly, null);
                this.Close();
            }
        }

        protected override void DoImport()
        {
            // The log has to be open before the progress dialogs run. The results below are read
            // only after every ticked file is done and the log is closed.
            ImporterBase.OpenLog("R3RealtorImportLog.txt");
            foreach (ImportFileBase realtorFile in this.GetImportListCheckedItems())
            {
                R3RealtorImportProgressDialog.Display(realtorFile.ImportFile);
            }
            ImporterBase.CloseLog();

            ImporterBase.ImportStatus importResults = ImporterBase.ImportResults;
            // Only severe errors trigger the detailed summary. A run with warnings but no severe
            // errors ends with the plain "finished" message.
            if (importResults.numSevereErrors > 0)
            {
                // Each PATH entry is checked for notepad.exe. For example, a PATH of
                // "C:\Windows;C:\Tools" checks C:\Windows\notepad.exe and C:\Tools\notepad.exe.
                // The resulting flag only decides whether to offer to open the log.
                string[] logPathParts, paths = Strings.Split(System.Environment.GetEnvironmentVariable("PATH"), ";", -1, CompareMethod.Binary);
                string Notepad_EXE = "notepad.exe";
                bool Notepad_Valid = false;
                foreach (string path in paths)
                {
                    if (System.IO.File.Exists(path + @"\notepad.exe"))
                        Notepad_Valid = true;
                }

                if (Notepad_Valid)
                {
                    string sFile;
               
                    // The prompt shows just the last backslash-separated part of the log path, so
                    // "C:\Logs\R3RealtorImportLog.txt" is shown as "R3RealtorImportLog.txt". A
                    // path with no backslash is shown unchanged.
                    logPathParts = ImporterBase.LogFileName.Split(new char[]{'\\'});
                    sFile = logPathParts[logPathParts.GetUpperBound(0)];

                    if (Interaction.MsgBox(string.Format("The import utility has imported {0} contacts with {1} errors and {2} warnings.", importResults.numImported.ToString(), importResults.numSevereErrors.ToString(), importResults.numWarnings.ToString()) + "\r\n" + string.Format("For more information, see {0}.", ImporterBase.LogFileName) + "\r\n" + string.Format("Would you like to view {0} now?", sFile), MsgBoxStyle.YesNo | MsgBoxStyle.Information, "Import Complete") == MsgBoxResult.Yes)
                    {
                        // The program is started by its bare name, so the system search resolves
                        // it rather than the PATH entry found above.
                        System.Diagnostics.Process.Start(Notepad_EXE, ImporterBase.LogFileName);
                    }
                }
                else
                {
                    // When no notepad.exe is found, the same counts are shown without the offer to
                    // open the log.
                    Interaction.MsgBox(string.Format("The import utility has imported {0} contacts with {1} errors and {2} warnings.", importResults.numImported.ToString(), importResults.numSevereErrors.ToString(), importResults.numWarnings.ToString()) + "\r\n" + string.Format("For more information, see {0}.", ImporterBase.LogFileName), MsgBoxStyle.OkOnly);
                }
                
            }
            else
            {
                Interaction.MsgBox(string.Format("The import utility has finished."), MsgBoxStyle.Information, "Realtor and Referral Importer");
            }
        }

    }
}
