Imports System.IO
Imports NUnit.Framework
Imports DorraNex.Common

Namespace Common
    ''' <summary>
    ''' The company info as the Commercial program keeps it (Globals.MainCompanyInfo, in the database),
    ''' and the activation dialog's check, which refuses a code that does not activate this machine.
    ''' </summary>
    <TestFixture()> Public Class CompanyInfoActivationTests

        Private Class ProgramOptions
            Inherits Options.ProgramOptionsBase
            Public Sub New(ByVal File As FileInfo)
                MyBase.New(File)
                s_SingleInstance = Me
            End Sub
        End Class

        <OneTimeSetUp()> Public Sub UseStandIn()
            Dim Conn As String = If(Environment.GetEnvironmentVariable("IVR5_CONNECTION"), "Data Source=tcp:127.0.0.1,14330;Initial Catalog=IVR5;User ID=sa;Password=x")
            BriroZo.Utils.MySettings.AssignConnectionString = Sub(S) S("MainConnectionString") = Conn
        End Sub

        ''' <summary>CompanyInfoDialog.Save: the fields written with CacheUpdates on are stored by Save(True).</summary>
        <Test()> Public Sub CompanyInfoSavedThroughTheDialogsPathIsReadBack()
            Dim Info As New Objects.CompanyInfo()
            Info.CacheUpdates = True
            Info.CompanyName = "Acme Inspections"
            Info.RegisteredContact = "Pat Doe"
            Info.Address.Street = "1 Main St"
            Info.Address.City = "Springfield"
            Info.PhoneNumbers.Office = "555-0100"
            Info.Custom1Caption = "License #"
            Info.CacheUpdates = False
            Info.Save(True)

            Dim Reloaded As New Objects.CompanyInfo()
            Assert.AreEqual("Acme Inspections", Reloaded.CompanyName)
            Assert.AreEqual("Pat Doe", Reloaded.RegisteredContact)
            Assert.AreEqual("1 Main St", Reloaded.Address.Street)
            Assert.AreEqual("Springfield", Reloaded.Address.City)
            Assert.AreEqual("555-0100", Reloaded.PhoneNumbers.Office)
            Assert.AreEqual("License #", Reloaded.Custom1Label)
        End Sub

        ''' <summary>While updates are cached, an address edit is not stored until Save(True).</summary>
        <Test()> Public Sub CachedAddressEditsWaitForTheSave()
            Dim Info As New Objects.CompanyInfo()
            Info.Address.Zip = "11111"
            Info.CacheUpdates = True
            Info.Address.Zip = "22222"
            Assert.AreEqual("11111", New Objects.CompanyInfo().Address.Zip)
            Info.Save(True)
            Assert.AreEqual("22222", New Objects.CompanyInfo().Address.Zip)
        End Sub

        ''' <summary>
        ''' CompanyInfoDialog's address box: DorraNex.Common's AddressEditor, which also serves the Commercial
        ''' callers, shows an Objects.Address and writes an edit back to the stored company info.
        ''' </summary>
        <Test()> Public Sub TheAddressEditorShowsAndWritesBackTheCompanyAddress()
            Dim Info As New Objects.CompanyInfo()
            Info.Address.Street = "9 Elm St"
            Using Editor As New Global.DorraNex.Common.Controls.AddressEditor()
                Editor.InitFromAddress(Info.Address)
                Assert.AreEqual("9 Elm St", Editor.StreetAddress)
                Editor.City = "Shelbyville"
                Editor.WriteToAddress(Info.Address)
            End Using
            Assert.AreEqual("Shelbyville", New Objects.CompanyInfo().Address.City)
        End Sub

        ''' <summary>A LookupCombo on a file-based list (the Commercial lookups) adds a new value to the file once.</summary>
        <Test()> Public Sub ALookupComboAddsANewValueToItsFileListOnce()
            Dim File As String = Path.Combine(Path.GetTempPath(), "Floors_" & Guid.NewGuid().ToString("N") & ".lookup")
            Try
                Using Combo As New Global.DorraNex.Common.Controls.LookupCombo()
                    Combo.LookupList = Objects.LookupList.GetInstance(File, "Floors")
                    Combo.Text = " Basement "
                    Assert.IsTrue(Combo.AutoAdd())
                    Assert.IsTrue(Combo.AutoAdd())
                End Using
                Assert.AreEqual(New String() {"Floors", "Basement"}, System.IO.File.ReadAllLines(File))
            Finally
                System.IO.File.Delete(File)
            End Try
        End Sub

        <Test()> Public Sub ActivationWithACodeThatDoesNotFitThisMachineIsRefused()
            Dim Dir As DirectoryInfo = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "Activation_" & Guid.NewGuid().ToString("N")))
            Try
                Dim File As New FileInfo(Path.Combine(Dir.FullName, "ProgramOptions.xml"))
                Dim Opts As New ProgramOptions(File)
                Assert.IsFalse(Forms.ActivationDialog.Activate("ABCDEFGHI05XYZ", "RRRRWRRRRL1"))
                Assert.AreEqual(String.Empty, Opts.CommonOptions.SecurityLicense)
                Assert.IsFalse(Security.IsActivated)
                Assert.IsFalse(File.Exists, "nothing is saved for a refused activation")
            Finally
                Dir.Delete(True)
            End Try
        End Sub

    End Class
End Namespace
