' Duplicates an inspection through shared methods only; the private constructor blocks instances.
' Copy and Amend both reset the shared _fileIndex and _fileCount, then add a new inspection to the
' source's containing collection with the source's library name. They copy the source directory
' tree into the new inspection's directory, reporting each file to an optional UpdateEventHandler.
' Amend also copies the source's data row except key and name, then clears the selected flag on
' every narrative of the copy. Both end by passing the new inspection to an optional
' CompleteEventHandler.
Option Compare Text

Imports BriroZo.IO

Imports DorraNex.Common
Imports DorraNex.Common.Globals
Imports DorraNex.Common.Objects
Imports DorraNex.Common.Files
Imports DorraNex.Common.Utilities
Imports DorraNex.Common.Enums
Imports DorraNex.Commercial.Objects.InspectionsCollection

Imports System.IO
Imports IO = System.IO

Namespace Objects

    Public Class InspectionCopier
        '------------------------------------------------------------------------------------------------------
        '------------------------------------------------------------------------------------------------------
        '------------------------------------------------------------------------------------------------------
        '------------------------------------------------------------------------------------------------------
#Region " Declarations and Setup "

        Private Sub New()
        End Sub

        ''' <summary>
        ''' Joins a directory's full path and a child name with a backslash; for example, a
        ''' directory Insp and a file a.xml give Insp\a.xml.
        ''' </summary>
        Private Const c_DIR_PATH As String = "{0}\{1}"
        ''' <summary>
        ''' Shared progress counters: Copy and Amend reset them before each run and CopyDirectory
        ''' advances the index, so they describe the most recent run in the process.
        ''' </summary>
        Private Shared _fileIndex As Integer
        Private Shared _fileCount As Integer


        ''' <summary>
        ''' Progress data for one copied file. Amend also raises it with Nothing, 0 and 0 while
        ''' resetting narratives, so handlers must allow Info to be Nothing.
        ''' </summary>
        Public Class UpdateEventArgs

            Inherits EventArgs

            Private _file As FileInfo
            Private _index, _count As Integer

            Public ReadOnly Property Info() As IO.FileInfo
                Get
                    Return _file
                End Get
            End Property

            Public ReadOnly Property FileIndex() As Integer
                Get
                    Return _index
                End Get
            End Property

            Public ReadOnly Property TotalFiles() As Integer
                Get
                    Return _count
                End Get
            End Property

            Public Sub New(ByVal file As FileInfo, ByVal index As Integer, ByVal count As Integer)
                _file = file
                _index = index
                _count = count
            End Sub

        End Class

        ''' <summary>
        ''' Carries whether an abort came from the system or the user, and the exception behind it,
        ''' if any.
        ''' </summary>
        Public Class CancelEventArgs

            Inherits EventArgs

            Public Enum AbortTypes

                SystemAbort = 0
                UserAbort = 1

            End Enum

            Private _type As AbortTypes

            Private _info As Exception

            Public ReadOnly Property AbortType() As CancelEventArgs.AbortTypes
                Get
                    Return _type
                End Get
            End Property

            Public ReadOnly Property Info() As Exception
                Get
                    Return _info
                End Get
            End Property

            Public Sub New(ByVal type As CancelEventArgs.AbortTypes, ByVal info As Exception)
                _type = type
                _info = info
            End Sub

        End Class

        ''' <summary>
        ''' Hands the newly created inspection to the completion handler.
        ''' </summary>
        Public Class CompleteEventArgs

            Inherits EventArgs

            Private _inspection As Inspection

            Public ReadOnly Property Inspection() As Inspection
                Get
                    Return _inspection
                End Get
            End Property

            Public Sub New(ByVal inspection As Inspection)
                _inspection = inspection
            End Sub

        End Class

        Public Delegate Sub UpdateEventHandler(ByVal args As UpdateEventArgs)

        Public Delegate Sub CancelEventHandler(ByVal args As CancelEventArgs)

        Public Delegate Sub CompleteEventHandler(ByVal args As CompleteEventArgs)

#End Region
        '//end declarations and setup ---------------------------------------------------------------------

        '------------------------------------------------------------------------------------------------------
        '------------------------------------------------------------------------------------------------------
        '------------------------------------------------------------------------------------------------------
        '------------------------------------------------------------------------------------------------------
#Region " Methods "

#Region " Shared Methods "

        ''' <summary>
        ''' Copies the files of sourceDir first, then recurses into each subdirectory, creating it
        ''' under targetDir. Same-named files are overwritten, and files already in the target but
        ''' not in the source are left in place. Directory.CreateDirectory also returns a
        ''' subdirectory that already exists. The callback gets the index before it is incremented:
        ''' a source holding a.txt and sub\b.txt, with a total of 2, reports (a.txt, 0, 2) then
        ''' (b.txt, 1, 2).
        ''' </summary>
        Private Shared Sub CopyDirectory(ByVal sourceDir As DirectoryInfo, ByVal targetDir As DirectoryInfo, _
                    Optional ByVal UpdateCallback As UpdateEventHandler = Nothing)

            ' //copy files in source dir
            For Each file As FileInfo In sourceDir.GetFiles()

                '//copy file
                file.CopyTo(String.Format(c_DIR_PATH, targetDir.FullName, file.Name), True)

                '//update the form controls and application
                If Not UpdateCallback Is Nothing Then _
                    UpdateCallback.Invoke(New UpdateEventArgs(file, _fileIndex, _fileCount))

                '//update the index
                _fileIndex += 1

            Next

            ' Now recursively copy dirs in source dir to target dir as subdirs to target dir
            For Each subDir As DirectoryInfo In sourceDir.GetDirectories()
                ' /// get the sub-dirs.
                CopyDirectory(subDir, System.IO.Directory.CreateDirectory(String.Format(c_DIR_PATH, targetDir.FullName, subDir.Name)), UpdateCallback)
            Next subDir
        End Sub

        ''' <summary>
        ''' Position is passed straight to InspectionsCollection.Add. A Nothing source returns at
        ''' once without calling either callback. The file total is counted over the whole source
        ''' tree before copying, so TotalFiles is the same in every update.
        ''' </summary>
        Public Shared Sub Copy(ByVal TargetName As String, ByVal InsSource As Inspection, _
                    Optional ByVal Position As Integer = -1, _
                    Optional ByVal UpdateCallback As UpdateEventHandler = Nothing, _
                    Optional ByVal CompleteCallback As CompleteEventHandler = Nothing)

            ' //if the copy source is nothing then exit
            If InsSource Is Nothing Then Exit Sub

            '//copy everything
            '//set the file totals.
            _fileCount = GetDeepPathInfo(InsSource.Directory).TotalFiles
            _fileIndex = 0

            '//create the inspection and add to inspections collection
            Dim InsCollection As InspectionsCollection = InsSource.ContainingCollection
            ' Add initialises the new inspection from the source's library first; the directory
            ' copy afterwards replaces any same-named files it created.
            Dim TargetInspection As Inspection = InsCollection.Add(TargetName, InsSource.Library.Name, Position)

            '//replace the target directory with the source directory
            CopyDirectory(InsSource.Directory, TargetInspection.Directory, UpdateCallback)

            '//calls the complete callback function (if applicable)
            If Not CompleteCallback Is Nothing Then _
                CompleteCallback.Invoke(New CompleteEventArgs(TargetInspection))

        End Sub

        ''' <summary>
        ''' Runs like Copy, but between creating the target and copying files it overwrites the
        ''' target's data row with the source's. At the end it clears the selected flag on all
        ''' narratives of the new inspection.
        ''' </summary>
        Public Shared Sub Amend(ByVal TargetName As String, ByVal InsSource As Inspection, _
                     Optional ByVal Position As Integer = -1, _
                     Optional ByVal UpdateCallback As UpdateEventHandler = Nothing, _
                     Optional ByVal CompleteCallback As CompleteEventHandler = Nothing)

            '//if the copy source is nothing then exit
            If InsSource Is Nothing Then Exit Sub

            '//copy everything
            '//set the file totals.
            _fileCount = GetDeepPathInfo(InsSource.Directory).TotalFiles
            _fileIndex = 0

            '//create the inspection and add to inspections collection
            Dim InsCollection As InspectionsCollection = InsSource.ContainingCollection
            Dim TargetInspection As Inspection = InsCollection.Add(TargetName, InsSource.Library.Name, Position)

            '//copy all the data rows from the source inspection over to the target inspection
            For Each Col As DataColumn In InsSource.DataRow.Table.Columns
                ' Column names are lowered, and Option Compare Text also makes the comparison
                ' case-insensitive, so Key and NAME are skipped. Every other column, including
                ' Library_Name and last_accessed set by Add, takes the source's value.
                Dim ColName As String = Col.ColumnName.ToLower()

                '//do not copy the name or the key - anything else *should* be copied over.
                If (ColName <> "key") AndAlso (ColName <> "name") Then _
                    TargetInspection.DataRow.Item(ColName) = InsSource.DataRow.Item(ColName)
            Next

            '//save the information
            TargetInspection.Save(True)

            '//replace the target directory with the source directory
            CopyDirectory(InsSource.Directory, TargetInspection.Directory, UpdateCallback)

            '//loop through all units on each floor in each building and all their children recursiveley
            '//setting the flag to false in all found narratives
            Dim BldgLoop As Building
            Dim FloorLoop As Unit
            Dim UnitGroupLoop As Division
            Dim SectionLoop As Section
            Dim CatLoop As Category
            Dim CompLoop As Component

            '//loop for narrative selections
            Dim CompNarratives As NarrativesCollection
            Dim NarrativeDT As DataTable
            Dim DR As DataRow
            ' Walks the target's Buildings, Units, Divisions, Sections, Categories and Components;
            ' the target by now holds the copied files.
            For Each BldgLoop In TargetInspection.Buildings
                For Each FloorLoop In BldgLoop.Units
                    For Each UnitGroupLoop In FloorLoop.Divisions
                        For Each SectionLoop In UnitGroupLoop.Sections
                            For Each CatLoop In SectionLoop.Categories
                                For Each CompLoop In CatLoop.Components
                                    CompNarratives = CompLoop.Narratives
                                    NarrativeDT = CompNarratives.DataTable
                                    For Each DR In NarrativeDT.Rows
                                        ' Only the selected column changes, once for each
                                        ' narrative row. The callback is called for each row with
                                        ' no file and zero counts, so it acts as a heartbeat
                                        ' rather than a file progress update.
                                        DR("selected") = False
                                        If UpdateCallback IsNot Nothing Then _
                                            UpdateCallback.Invoke(New UpdateEventArgs(Nothing, 0, 0))
                                    Next
                                    ' Saved once per component, after all of its rows are cleared.
                                    CompNarratives.Save()
                                Next
                            Next
                        Next
                    Next
                Next
            Next

            '//calls the complete callback function (if applicable)
            If CompleteCallback IsNot Nothing Then _
                CompleteCallback.Invoke(New CompleteEventArgs(TargetInspection))

        End Sub

#End Region

#End Region
        '//End Methods ------------------------------------------------------------------------------------

    End Class

End Namespace
