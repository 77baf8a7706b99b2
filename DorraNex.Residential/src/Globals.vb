Imports DorraNex.Common
Imports DorraNex.Residential.Forms.InspectionForms
Imports BriroZo.Utils.UI
Imports DorraNex.Residential.DAL
Imports System.IO
Imports DorraNex.Residential.Options
Imports DorraNex.Residential.Forms

Public Module Globals
    ''' <summary>
    ''' Initializes the Residential Application
    ''' </summary>
    ''' <returns>True if initialization succeeded, False otherwise</returns>
    ''' <remarks></remarks>
    Public Function InitializeResidential() As Boolean
        ' Result starts as True, and each failing step below sets it to False.
        Dim Result As Boolean = True

        'Initialize objects in Common.Globals class
        Common.Globals.AppPaths = New ResidentialAppPaths

        'Set location for user dictionary
        BriroZo.Spelling.Globals.MainDialogSpellChecker.UserDictionaryFile = Common.Globals.AppPaths.SettingsFiles("UserDefinedWords.dic", False).FullName

        'Set location for program options
        Dim ProgramOptionsFile As FileInfo = Common.Globals.AppPaths.SettingsFiles("ProgramOptions.xml", False)
        ' Options are initialized from the settings file before the ProgramOptions property below
        ' is read.
        Options.ProgramOptions.Initialize(ProgramOptionsFile)

        'Setup the DynamicMenu Datas Singleton
        BriroZo.DynamicMenus.DynamicMenuData.InitializeDynamicMenus(AddressOf Common.Globals.GetDynamicMenuData, AddressOf Common.Globals.SaveDynamicMenuData)

        'If in "demo" mode then display the Activation dialog
        If Not Common.Security.IsActivated Then
            'Check if the user wanted to enter a valid activation #
            Select Case DemoSplashDialog.Prompt()
                ' OK means the user chose to enter an activation code.
                Case DialogResult.OK

                    'Run the activation process...
                    Dim ActivationResult As DialogResult = Common.Forms.ActivationDialog.Display(Nothing)
                    ' Any result from activation other than Cancel counts as success.
                    If ActivationResult = DialogResult.Cancel Then
                        Result = False
                    Else
                        Result = True
                    End If

                Case DialogResult.Ignore
                    'Do Nothing, since we asked to Ignore this in the past
                    Result = True

                ' Cancelling returns False, but the database steps below still run.
                Case DialogResult.Cancel
                    Result = False
            End Select
        End If

        'Initialize DAL
        DAL.Globals.InitializeDAL()

        'Check DB version before doing anything else
        If Not DAL.Globals.CheckDatabaseVersion() Then Result = False

        ' There is no Case Else above, so any other splash result leaves Result unchanged.
        Return Result
    End Function

    ''' <summary>
    ''' Creates a new inspection if the user wants it
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function CreateInspection() As DAL.InspectionAccess.InspectionsRow
        'Show new inspection dialog to select an inspector and a client
        Dim Dialog As New NewInspectionDialog
        ' Only OK returns the new inspection. Any other result returns Nothing.
        Select Case BriroZo.Utils.UI.Forms.Display(Dialog)
            Case DialogResult.OK
                Return Dialog.Inspection
            Case Else
                Return Nothing
        End Select
    End Function


    ''' <summary>
    ''' Returns the ProgramOptions singleton
    ''' </summary>
    ''' <returns>ProgramOptions singleton</returns>
    ''' <remarks></remarks>
    Public ReadOnly Property ProgramOptions() As Options.ProgramOptions
        Get
            ' This cast fails if the shared instance is not an Options.ProgramOptions.
            Return CType(Common.Options.ProgramOptionsBase.Singleinstance, Options.ProgramOptions)
        End Get
    End Property
    ''' <summary>
    ''' Returns the Main Libraries collection singleton
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function MainLibrariesCollection() As DAL.LibraryAccess.LibrariesCollection
        ' The collection is created on the first call and the same instance is returned after
        ' that.
        Static mMainLibrariesCollection As New DAL.LibraryAccess.LibrariesCollection(True)
        Return mMainLibrariesCollection
    End Function
    ''' <summary>
    ''' Returns the Main Inspections collection singleton
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function MainInspectionsCollection() As DAL.InspectionAccess.InspectionsCollection
        ' The collection is created on the first call and the same instance is returned after
        ' that.
        Static mMainInspectionsCollection As New DAL.InspectionAccess.InspectionsCollection(True)
        Return mMainInspectionsCollection
    End Function

End Module
