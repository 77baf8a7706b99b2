Option Compare Text
Imports DorraNex.Common

Public Class Globals
    Public Const AppPrefix As String = "DorraNex.Commercial"
    Public Shared MainLibrariesCollection As Commercial.Objects.LibrariesCollection = New Commercial.Objects.LibrariesCollection(AppInfo.Dirs.LibrariesDir)

    '***********************************************************************************
    ' Assumes there is only one DorraNex installation per machine.
    Public Shared MainInspectionsCollection As Commercial.Objects.InspectionsCollection = New Commercial.Objects.InspectionsCollection(AppInfo.Dirs.InspectionsDir)
    Public Shared MainContactManager As Common.Objects.ContactManager = common.objects.ContactManager.Instance

    ''' <summary>
    ''' Globals.AppInfo, written inside the Commercial namespaces, finds this class first: the
    ''' common application info.
    ''' </summary>
    Public Shared ReadOnly Property AppInfo() As Common.Objects.AppInfoClass
        Get
            Return Common.Globals.AppInfo
        End Get
    End Property

    Private Sub New()
    End Sub
End Class
