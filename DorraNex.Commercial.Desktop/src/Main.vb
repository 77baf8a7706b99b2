' Application entry point. It keeps the app to a single instance, sets up the spell checker, the
' extended-property and window-state data files, and the libraries, then deals with activation and
' company info before running the main form. Each step can end start-up: a second instance, a
' cancelled library prompt, a refused activation or a cancelled company dialog. Any exception is
' reported together with the last completed step. The module also holds the help, about and
' security-info helpers used elsewhere.
Option Compare Text
Option Strict On
Option Explicit On

Imports System.IO
Imports System.Configuration
Imports System.Diagnostics
Imports DorraNex.Common.Objects
Imports DorraNex.Common.BackupRestore

Imports BriroZo
Imports BriroZo.Objects
Imports BriroZo.Data

Imports DorraNex.Commercial.Objects
Imports DorraNex.Common.Printing
Imports Windows = System.Windows

Module Main

#Region "Main Application Start"

    <STAThread()> _
    Public Sub Main(ByVal CmdArgs() As String)

        ' Debug mode is on only when "/debug" appears among the command-line arguments.
        Common.Globals.AppInfo.DebugMode = BriroZo.Utils.Arrays.IndexOfString(CmdArgs, "/debug") <> -1
        ' Set first, ahead of every start-up step below, so that settings handed to this callback
        ' get their connection string.
        BriroZo.Utils.MySettings.AssignConnectionString = AddressOf AssignConnectionString

        ' A Nothing mutex means another instance already holds it, and start-up stops.
        Dim Mutex As Threading.Mutex = Utils.GetSingleInstanceMutex()
        ' Updated after each start-up step so the error message below can say how far start-up
        ' got.
        Dim LastCompletedStep As String = "EntryPoint"
        Try

            ' Check if an instance of this application is already running...
            If Mutex Is Nothing Then
                MsgBox(String.Format("{0} is already running.", Common.Globals.AppInfo.ProductName), MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, "DorraNex Commercial Already Running")
                Exit Sub
            End If

            ' Initialize the Spell Checker
            InitSpellChecker()
            LastCompletedStep = "Init Spell Checker"

            ' Init the X-Property Manager
            InitXPropsManager()
            LastCompletedStep = "Init XProps Manager"

            'WindowState Manager Init()
            InitWindowStateManager()
            LastCompletedStep = "Init WindowState Manager"
            ' Early check to be sure that everything is in place before launching the main app..
            ' Init Libs
            If Not InitLibraries() Then Exit Sub
            LastCompletedStep = "Init Libraries"
            ' Ensure that we are activated...
            If Not Security.IsActivated Then
                'Show splash screen

                Select Case Forms.DemoSplashDialog.Display(Nothing)
                    Case Forms.DemoSplashDialog.DisplayResultEnum.Activate
                        If Forms.ActivationDialog.Display(Nothing) = Windows.Forms.DialogResult.Cancel Then Exit Sub
                        Common.Globals.MainCompanyInfo.ClearAll()
                    Case Forms.DemoSplashDialog.DisplayResultEnum.ExitApp
                        Exit Sub
                End Select
            End If

            ' Called after the activation step, so the app mode and the licensed inspector count
            ' reflect any activation just made.
            UpdateSecurityInfo()

            If Common.Globals.AppInfo.DemoMode Then
                Common.Globals.MainCompanyInfo.ResetForDemo()
            End If
            ' At this point we are activated....

            With Common.Globals.MainCompanyInfo

                ' The company dialog is forced when no registered contact is set, or when there
                ' are more inspectors than licences, for example 5 inspectors against 3 licences;
                ' cancelling it exits.
                If .RegisteredContact.Length = 0 Then
                    If Forms.CompanyInfoDialog.Display(Common.Globals.MainCompanyInfo, Nothing) = Windows.Forms.DialogResult.Cancel Then
                        Exit Sub
                    End If
                ElseIf Common.Globals.MainCompanyInfo.Inspectors.Count > Common.Globals.MainCompanyInfo.LicensedInspectorCount Then
                    If Forms.CompanyInfoDialog.Display(Common.Globals.MainCompanyInfo, Nothing) = Windows.Forms.DialogResult.Cancel Then
                        Exit Sub
                    End If
                End If


            End With ' MainCompanyInfo

            LastCompletedStep = "Pre run phase"
            ' Run blocks until the main form closes, so the mutex released in Finally is held for
            ' the whole session.
            Application.Run(MainForm.SingleInstance)


        Catch ex As Exception

            ' Reports the failure together with LastCompletedStep, for example "Init Libraries"
            ' when the error came after the libraries were set up.
            MsgBox(String.Concat("We're sorry, but there was a problem running DorraNex.", ControlChars.NewLine, ControlChars.NewLine, _
                                 "Last completed step: ", LastCompletedStep, ControlChars.NewLine, ex.Message, _
                                 ControlChars.NewLine, ControlChars.NewLine, _
                                 "The application will now shut down."), _
                                 MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical, "DorraNex Commercial Failed to Initialize")

        Finally

            ' Finally also runs on every Exit Sub inside the Try, so the mutex is released on each
            ' early exit.
            If Not Mutex Is Nothing Then
                Mutex.Close()
            End If

        End Try

    End Sub

    ''' <summary>
    ''' The settings of DorraNex.Common (the company info's database) take their connection string
    ''' from the MainConnectionString appSetting.
    ''' </summary>
    Private Sub AssignConnectionString(ByVal MySettings As System.Configuration.ApplicationSettingsBase)
        ' Overwrites the MainConnectionString setting with the common connection string built by
        ' BriroZo.
        MySettings.Item("MainConnectionString") = BriroZo.Utils.MySettings.GetCommonConnectionStringBuilder().ToString()
    End Sub

    Private Sub InitSpellChecker()

        ' Add Custom Dictionary
        Dim CustomDictFile As FileInfo = Common.Globals.AppInfo.Dirs.SettingsDir("DorraNex.Commercial.userdict", False)
        ' The user dictionary is created empty on first run; Close releases the handle returned by
        ' Create.
        If Not CustomDictFile.Exists Then
            CustomDictFile.Create().Close()
        End If

        ' Only the user dictionary is registered as a custom dictionary; the main dictionary is
        ' set separately below.
        BriroZo.Correction.SpellChecker.CustomDictionaryFiles = New String() {CustomDictFile.FullName}
        CustomDictFile = Nothing
        ' Set the main dictionary...
        BriroZo.Correction.SpellChecker.MainDictionaryFile = Common.Globals.AppInfo.Dirs.SettingsDir("C1SP_AE.dct", True).FullName

    End Sub

    Private Sub InitXPropsManager()

        ExtendedPropertiesManager.DataFile = Common.Globals.AppInfo.Dirs.SettingsDir("DorraNex.Commercial.dsxprops", True)

    End Sub

    Private Sub InitWindowStateManager()
        BriroZo.Utils.UI.Forms.WindowStateManager.DataFile = Common.Globals.AppInfo.Dirs.SettingsDir("DorraNex.Commercial.windowstates", False)
    End Sub

    ''' <summary>
    ''' Returns False only when the user chooses to quit; a failed restore, a declined restore or a
    ''' finished restore dialog all return True.
    ''' </summary>
    Public Function InitLibraries() As Boolean
        If Not Globals.MainLibrariesCollection.DataFile.Exists Then
            ' With no library data file, the master library backup is restored without asking. If the
            ' restore fails, the user is told and start-up continues without any library installed.
            Dim BarFile As FileInfo = Common.Globals.AppInfo.Dirs.BackupsDir("Master.LibraryBackup", False)
            If BarFile.Exists Then
                Try
                    AppInit.Initialize(BarFile)
                Catch Ex As Exception
                    MessageBox.Show("DorraNex Commercial could not restore the master library backup." & ControlChars.CrLf & ControlChars.CrLf & _
                                    Ex.Message, "Restore Master Library", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            Else
                ' Yes opens the restore dialog, No continues with no library, and Cancel makes the
                ' caller end start-up.
                Select Case MessageBox.Show("DorraNex Commercial could not find any installed libraries." & ControlChars.CrLf & _
                                            "It is strongly recommended that you choose a library before continuing." & ControlChars.CrLf & ControlChars.CrLf & _
                                            "Would you like to restore from a Library Backup file now?" & ControlChars.CrLf & ControlChars.CrLf & _
                                            "Note: Pressing 'Cancel' quits the application.", "Restore Master Library", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                    Case DialogResult.Yes
                        RestoreItemDialog.Display(Globals.MainLibrariesCollection, MainForm.SingleInstance)
                    Case DialogResult.No
                    Case DialogResult.Cancel
                        Return False
                End Select
            End If

        End If

        Return True

    End Function

#End Region


#Region "Help and Info Stuff"

    Public Sub ShowManual()

        Dim ManualFile As FileInfo = Common.Globals.AppInfo.Dirs.MainExeDir("IVC4_OwnersGuide.pdf", True)

        Common.Globals.OpenWithShell(ManualFile.FullName)

    End Sub

    Public Sub GetAdobeReader()

        ' The URL is read from the GetAdobeReaderURL appSetting and opened through the shell.
        Dim AdobeURL As String = ConfigurationSettings.AppSettings("GetAdobeReaderURL")

        Common.Globals.OpenWithShell(AdobeURL)

    End Sub

    Public Sub UpdateSecurityInfo()

        ' Copies the licence state from Security into the application mode and the company's
        ' licensed inspector count, which Main compares with the number of inspectors.
        Common.Globals.AppInfo.Mode = Security.ApplicationMode
        Common.Globals.MainCompanyInfo.LicensedInspectorCount = Security.InspectorCount

    End Sub

    Public Sub ShowAbout(ByVal ParentForm As Form)

        MsgBox(Common.Globals.AppInfo.ProductNameWithShortVer & ControlChars.NewLine & _
               "Version " & Common.Globals.AppInfo.VersionFull & ControlChars.NewLine & Common.Globals.AppInfo.CopyrightText())

    End Sub

#End Region

End Module
