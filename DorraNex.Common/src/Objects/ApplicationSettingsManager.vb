Namespace Objects
Public NotInheritable Class ApplicationSettingsManager
    Public Const DefaultScope As Integer = 0
    Public Const SystemScope As Integer = -1

    'Fields
#Region "Private Fields"
    Private ReadOnly MyScope As Integer
    Private ReadOnly Adapter As New Common.DAL.AppSettingsAccessTableAdapters.ApplicationSettingsTableAdapter
#End Region

    'Constructors
#Region "Constructors"
    ''' <summary>
    ''' The scope is fixed for the life of the instance. Every read, write and listing uses it.
    ''' </summary>
    Public Sub New(ByVal Scope As Integer)
        MyScope = scope
    End Sub
#End Region

    'Properties
#Region "Public Properties"
    Default Public Property Setting(ByVal Name As String) As String
        Get
            Return CStr(Adapter.GetApplicationSetting(Name, MyScope))
        End Get
        Set(ByVal value As String)
            ' An existing name is written in place and a new one is inserted, so one assignment
            ' covers both the first save and later changes.
            If CBool(Adapter.SettingExists(Name, MyScope)) Then
                Adapter.Update(Name, value, MyScope)
            Else
                Adapter.Insert(Name, value, MyScope)
            End If
        End Set
    End Property
#End Region

    'Methods
#Region "Public Methods"
    Public Function GetSettingsAsDictionary() As Dictionary(Of String, String)
        Dim myColl As New Dictionary(Of String, String)
        Dim myAppSettings As Common.DAL.AppSettingsAccess.ApplicationSettingsDataTable
        myAppSettings = Me.Adapter.GetData(MyScope)
        For Each mySetting As Common.DAL.AppSettingsAccess.ApplicationSettingsRow In myAppSettings
            ' Add throws ArgumentException if the query returns the same name twice for this
            ' scope.
            myColl.Add(mySetting.Name, mySetting.Value)
        Next
        Return myColl
    End Function
#End Region

End Class
End Namespace
