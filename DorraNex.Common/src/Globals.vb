' Holds shared state and helpers for the whole process: a write-once path provider, single
' instances of app info, options and company data, the main data collections, dynamic menu XML
' kept in a settings file, and simple add, edit and delete dialogs. It also opens files and mail
' links through the system shell and runs a startup check that keeps asking for a company name.
' AppPaths must be assigned once at startup before anything reads it. Most properties keep their
' object in a Static local, so it is built on the first read and the same instance is returned
' afterwards.
Option Compare Text

Imports BriroZo
Imports BriroZo.Enums
Imports BriroZo.Forms
Imports DorraNex.Common.DAL.Collections
Imports DorraNex.Common.DAL.AffiliationsAccess
Imports DorraNex.Common.DAL.InspectorAccess
Imports DorraNex.Common.DAL.ContactsAccess
Imports DorraNex.Common.DAL.NarrativeTypeAccess
Imports DorraNex.Common.DAL.CompanyInfoAccess
Imports DorraNex.Common.Options
Imports System.IO

Public Module Globals

#Region " Shared Code "

#Region " App/File Paths "
    ''' <summary>
    ''' Write-once accessor: reading it before assignment throws, and assigning Nothing or assigning
    ''' a second time also throws, so startup code must set it exactly once before any path is
    ''' requested.
    ''' </summary>
    Public Property AppPaths() As AppPathsBase
        <DebuggerHidden()> Get
            If _AppPathsBase Is Nothing Then
                Throw New Exception("You must initialize the global AppPaths instance before usage.")
            End If
            Return _AppPathsBase
        End Get
        <DebuggerHidden()> Set(ByVal Value As AppPathsBase)
            If Value Is Nothing Then
                Throw New Exception("AppPaths cannot be set to NULL.")
            End If
            If _AppPathsBase IsNot Nothing Then
                Throw New Exception("AppPaths has already been initialized.")
            End If
            _AppPathsBase = Value
        End Set
    End Property
    Private _AppPathsBase As AppPathsBase
#End Region

#Region " Application Info "
    Public ReadOnly Property AppInfo() As Objects.AppInfoClass
        Get
            Return Objects.AppInfoClass.GetSingleInstance()
        End Get
    End Property

    Public ReadOnly Property UserOptions() As Objects.UserOptions
        Get
            Static options As New Objects.UserOptions()
            Return options
        End Get
    End Property

    Public ReadOnly Property PrintFormatManager() As Objects.PrintFormatManagerClass
        Get
            Return Objects.PrintFormatManagerClass.GetSingleInstance()
        End Get
    End Property
#End Region

#Region " Company Info "
    Public ReadOnly Property CompanyInfo() As CompanyInfoRow
        Get
            ' GetCompanyInfo runs only on the first read; later reads return that same row object
            ' and do not reload it.
            Static info As CompanyInfoRow = GetCompanyInfo()
            Return info
        End Get
    End Property

    ''' <summary>
    ''' The Commercial program's company info, kept in the database through Objects.CompanyInfo;
    ''' loaded once.
    ''' </summary>
    Public ReadOnly Property MainCompanyInfo() As Objects.CompanyInfo
        Get
            Static info As New Objects.CompanyInfo()
            Return info
        End Get
    End Property
#End Region

#Region " Basic Collections "
    Public ReadOnly Property MainInspectorsCollection() As InspectorsCollection
        Get
            Static list As New InspectorsCollection(True)
            Return list
        End Get
    End Property

    Public ReadOnly Property MasterContactsCollection() As ContactsCollection
        Get
            Static list As New ContactsCollection(True)
            Return list
        End Get
    End Property

    Public ReadOnly Property MainAffiliationsCollection() As AffiliationsCollection
        Get
            Static list As New AffiliationsCollection(True)
            Return list
        End Get
    End Property

    Public ReadOnly Property MainAffiliationThumbnailsCollection() As AffiliationsThumbnailsCollection
        Get
            Static list As New AffiliationsThumbnailsCollection(True)
            Return list
        End Get
    End Property

    Public ReadOnly Property MainNarrativeTypes() As NarrativeTypesCollection
        Get
            Static list As New NarrativeTypesCollection(True)
            Return list
        End Get
    End Property
#End Region

#Region " Common Dynamic Menu Utilities "
    Public ReadOnly Property CommonOptions() As CommonOptions
        Get
            ' Not cached here: every read goes through ProgramOptionsBase.Singleinstance, so it
            ' returns whatever options object that gives at the time.
            Return ProgramOptionsBase.Singleinstance.CommonOptions()
        End Get
    End Property

    ''' <summary>
    ''' Reading and saving use the same cached file, so XML passed to SaveDynamicMenuData is what
    ''' the next read returns.
    ''' </summary>
    Public Function GetDynamicMenuData() As String
        Return Utils.IO.ReadTextFileContents(DynamicMenusDataFile, False)
    End Function

    Public Sub SaveDynamicMenuData(ByVal XML As String)
        Utils.IO.WriteTextFileContents(DynamicMenusDataFile, XML)
    End Sub

    Private ReadOnly Property DynamicMenusDataFile() As FileInfo
        Get
            ' Resolved once on first use; because it reads AppPaths, calling either menu method
            ' before AppPaths is set throws.
            Static info As FileInfo = AppPaths.SettingsFiles("DynamicMenus.xml", False)
            Return info
        End Get
    End Property
#End Region

#Region " Common Dialogs "

    Public Function SimpleAdd(ByVal Items As IVCollectionBase, _
            Optional ByVal NameField As String = "Name") As DialogResult
        Return Forms.SimpleItemDialog.Display(Items, _
            EditModeEnum.Add, NameField, Nothing)
    End Function

    Public Function SimpleEdit(ByVal Items As IVCollectionBase, _
            Optional ByVal NameField As String = "Name") As DialogResult
        Return Forms.SimpleItemDialog.Display(Items, _
            EditModeEnum.Edit, NameField, Nothing)
    End Function

    Public Function SimpleDelete( _
            ByVal Items As IVCollectionBase, _
            ByVal DeleteType As DeleteTypeEnum, _
            Optional ByVal NameField As String = "Name") As DialogResult
        ' Strong deletes go to the stricter confirmation dialog; any other DeleteType value uses
        ' the plain one.
        If (DeleteType = DeleteTypeEnum.Strong) Then
            Return Forms.ConfirmDeleteStrongDialog.Prompt(Items, NameField, Nothing)
        Else
            Return Forms.ConfirmDeleteDialog.Prompt(Items, NameField)
        End If
    End Function
#End Region

#Region " Open File - with registered application "

    Public Sub OpenWithRegisteredApp(ByVal Filename As String)
        OpenWithRegisteredApp(New System.IO.FileInfo(Filename))
    End Sub
    Public Sub OpenWithRegisteredApp(ByVal File As System.IO.FileInfo)
        ' A missing file is reported to the user instead of being handed to the shell; nothing is
        ' thrown.
        If (File.Exists) Then
            OpenWithShell(File.FullName)
        Else
            ' Chr(13) & Chr(10) fills {0}, so the path sits on its own line with a blank line
            ' above and below it.
            Dim msg As String = String.Format("The following file is missing:{0}{0}'{1}'{0}{0}Reinstallation may solve this problem.", Chr(13) & Chr(10), File.FullName)
            MsgBox(msg, MsgBoxStyle.Exclamation, "File Not Found")
        End If
    End Sub

    ''' <summary>
    ''' Opens a document or address with the program the system has for it. Mono's shell execute
    ''' finds xdg-open but gives up before starting it (Access denied / Cannot find the specified
    ''' file), so there xdg-open is started directly.
    ''' </summary>
    Public Sub OpenWithShell(ByVal Target As String)
        Try
            Process.Start(Target)
        Catch ex As System.ComponentModel.Win32Exception When Environment.OSVersion.Platform = PlatformID.Unix
            ' Only a Win32Exception on a Unix platform is caught; other platforms and other
            ' exception types reach the caller. The target is wrapped in double quotes so a path
            ' with spaces stays one argument.
            Process.Start("xdg-open", """" & Target & """")
        End Try
    End Sub

#End Region

#Region " Contact Tech Support "

    Public Sub EmailTechSupport()
        Dim body As String
        ' The template's {0} to {7} receive, in order, the entry assembly's full name, OS name,
        ' platform, OS version, available and total virtual memory, and available and total
        ' physical memory; a placeholder above {7} makes String.Format throw.
        body = String.Format(My.Settings.TechSupportBody, _
            System.Reflection.Assembly.GetEntryAssembly().GetName().FullName, _
            My.Computer.Info.OSFullName, _
            My.Computer.Info.OSPlatform, _
            My.Computer.Info.OSVersion, _
            My.Computer.Info.AvailableVirtualMemory, _
            My.Computer.Info.TotalVirtualMemory, _
            My.Computer.Info.AvailablePhysicalMemory, _
            My.Computer.Info.TotalPhysicalMemory _
        )
        OpenWithShell(BriroZo.Web.Uri.MailTo( _
            My.Settings.TechSupportEmail, _
            My.Settings.TechSupportTitle, _
            body))
    End Sub

#End Region

#Region " Company Info "

    Public Sub EditCompanyInfo(ByVal MaximumInspectorCount As Integer)
        Forms.CompanyInfoDialog.Display(MaximumInspectorCount, Nothing)
    End Sub

    Public Sub ExitApp()
        ' Application.Exit asks the message loops to end and then returns, so code after an
        ' ExitApp call still runs.
        Application.Exit()
    End Sub

    Public Sub EnsureCompanyInfo(ByVal MaximumInspectorCount As Integer)
        If String.IsNullOrEmpty(CompanyInfo.CompanyName) Then
            Dim result As DialogResult = Forms.CompanyInfoDialog.Display(MaximumInspectorCount, Nothing)
            ' Only Cancel leads to the warning; any other dialog result ends the check without
            ' testing the name again.
            If (result = DialogResult.Cancel) Then
                Dim sb As New Text.StringBuilder
                sb.AppendFormat("You MUST provide a Contact and Company Name.{0}", vbCrLf)
                sb.AppendFormat("{0}Click 'Ok' to continue.", vbCrLf)
                sb.AppendFormat("{0}Click 'Cancel' to exit.", vbCrLf)
                Const flags As MsgBoxStyle = MsgBoxStyle.OkCancel Or MsgBoxStyle.Exclamation
                Select Case (MsgBox(sb.ToString(), flags, "Attention"))
                    Case MsgBoxResult.Ok
                        ' Ok restarts the whole check by recursion, so the name is tested again
                        ' and the dialog may reappear; each further Ok adds one call level.
                        EnsureCompanyInfo(MaximumInspectorCount)
                    Case MsgBoxResult.Cancel
                        ExitApp()
                End Select
            End If
        End If
    End Sub

#End Region

#End Region

End Module
