Option Compare Text
Imports DorraNex.Common

Public Class Globals
    Public Const AppPrefix As String = "DorraNex.Commercial"
    Public Shared MainLibrariesCollection As Commercial.Objects.LibrariesCollection = New Commercial.Objects.LibrariesCollection(AppInfo.Dirs.LibrariesDir)

    '***********************************************************************************
    ' Assumes there is only one DorraNex installation per machine.
    Public Shared MainInspectionsCollection As Commercial.Objects.InspectionsCollection = New Commercial.Objects.InspectionsCollection(AppInfo.Dirs.InspectionsDir)
    Public Shared MainContactManager As Common.Objects.ContactManager = common.objects.ContactManager.Instance

    Private Sub New()
    End Sub
End Class
