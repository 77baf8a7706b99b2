Imports System.IO

Namespace [Imports]

    ''' <summary>
    ''' Base of the R3/R4 importers (realtors, libraries). One shared log file and one tally of
    ''' results per run: the select dialog opens the log, runs an importer per checked item, closes
    ''' the log and reads ImportResults; each item an importer reports counts as imported.
    ''' </summary>
    Public MustInherit Class ImporterBase

        Public Structure ImportStatus
            Public numImported As Integer
            Public numWarnings As Integer
            Public numNonSevereErrors As Integer
            Public numSevereErrors As Integer
        End Structure

        Public Shared ImportResults As ImportStatus
        Public Shared LogFileName As String
        Protected Shared LogFile As StreamWriter

        Public Event ItemImported(ByVal Sender As Object, ByVal E As EventArgs)
        Public Event ImportComplete(ByVal Sender As Object, ByVal E As EventArgs)

        Public MustOverride Sub BeginImport(ByVal importObj As Object)

        ''' <summary>Starts a new run: the tally is reset and the log (in the Settings folder) rewritten.</summary>
        Public Shared Sub OpenLog(ByVal FileName As String)
            ImportResults = New ImportStatus
            LogFileName = Globals.AppPaths.SettingsFiles(FileName, False).FullName
            LogFile = New StreamWriter(LogFileName, False)
            LogFile.AutoFlush = True
        End Sub

        Public Shared Sub CloseLog()
            If LogFile IsNot Nothing Then LogFile.Close()
            LogFile = Nothing
        End Sub

        Protected Sub RaiseEventItemImported(ByVal Sender As Object, ByVal E As EventArgs)
            ImportResults.numImported += 1
            RaiseEvent ItemImported(Sender, E)
        End Sub

        Protected Sub RaiseEventImportComplete(ByVal Sender As Object)
            RaiseEvent ImportComplete(Sender, EventArgs.Empty)
        End Sub

    End Class

    ''' <summary>A file offered for import in a select dialog's list, shown by its name.</summary>
    Public Class ImportFileBase
        Public ReadOnly ImportFile As FileInfo

        Public Sub New(ByVal ImportFile As FileInfo)
            Me.ImportFile = ImportFile
        End Sub

        Public Overrides Function ToString() As String
            Return ImportFile.Name
        End Function
    End Class

    ''' <summary>
    ''' Base of the import select dialogs: a checked list of what can be imported, Import and Close
    ''' buttons. ImportPath ends with a separator; R3 folders lie at the drive's root, R4 folders
    ''' under the user's application data folder (where the program keeps its own).
    ''' </summary>
    Public Class SelectImportersDialogBase
        Inherits Form

        Private ReadOnly lstImport As New CheckedListBox
        Private ReadOnly btnImport As New Button
        Private ReadOnly btnClose As New Button
        Private _ImportPath As String

        Public Sub New()
            lstImport.Dock = DockStyle.Fill
            lstImport.CheckOnClick = True
            btnImport.Text = "Import"
            btnImport.Dock = DockStyle.Bottom
            btnClose.Text = "Close"
            btnClose.Dock = DockStyle.Bottom
            ClientSize = New Size(320, 300)
            StartPosition = FormStartPosition.CenterParent
            Controls.Add(lstImport)
            Controls.Add(btnImport)
            Controls.Add(btnClose)
            AddHandler btnImport.Click, AddressOf btnImport_Click
            AddHandler btnClose.Click, AddressOf btnClose_Click
        End Sub

        Protected ReadOnly Property ImportPath() As String
            Get
                Return _ImportPath
            End Get
        End Property

        Protected Sub SetImportPath(ByVal RelativePath As String)
            Dim Root As String = Path.GetPathRoot(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData))
            _ImportPath = Path.Combine(Root, RelativePath.TrimStart("\"c).Replace("\"c, Path.DirectorySeparatorChar))
        End Sub

        Protected Sub SetR4ImportPath(ByVal RelativePath As String)
            Dim Root As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)
            _ImportPath = Path.Combine(Root, RelativePath.TrimStart("\"c).Replace("\"c, Path.DirectorySeparatorChar))
        End Sub

        Protected Sub AddToImportList(ByVal Item As Object)
            lstImport.Items.Add(Item, True)
        End Sub

        Protected Function GetImportListCheckedItems() As CheckedListBox.CheckedItemCollection
            Return lstImport.CheckedItems
        End Function

        Protected Overridable Sub DoImport()
        End Sub

        Protected Overridable Sub OnCloseClick()
            Close()
        End Sub

        Private Sub btnImport_Click(ByVal sender As Object, ByVal e As EventArgs)
            DoImport()
        End Sub

        Private Sub btnClose_Click(ByVal sender As Object, ByVal e As EventArgs)
            OnCloseClick()
        End Sub

    End Class

End Namespace
