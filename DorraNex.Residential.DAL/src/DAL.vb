Option Compare Text

Imports System.Configuration
Imports System.Data.SqlClient
Imports BriroZo.Utils.MySettings

''' <summary>
''' Holds four IDs that are set once in the constructor and cannot change afterwards.
''' </summary>
Public Class InspectionBranchIDs

    Public Sub New(ByVal SectionID As Integer, ByVal CategoryID As Integer, ByVal ComponentID As Integer, ByVal NarrativeID As Integer)
        Me.SectionID = SectionID
        Me.CategoryID = CategoryID
        Me.ComponentID = ComponentID
        Me.NarrativeID = NarrativeID
    End Sub
    ''' <summary>
    ''' Section ID
    ''' </summary>
    Public ReadOnly SectionID As Integer
    ''' <summary>
    ''' Category ID
    ''' </summary>
    Public ReadOnly CategoryID As Integer
    ''' <summary>
    ''' Component ID
    ''' </summary>
    Public ReadOnly ComponentID As Integer
    ''' <summary>
    ''' 'Narratives' ID as per DB 
    ''' </summary>
    Public ReadOnly NarrativeID As Integer
End Class

Public Module Globals
    Private Sub AssignConnectionString(ByVal MySettings As ApplicationSettingsBase)
        Dim SqlConnStrBuilder As SqlConnectionStringBuilder = BriroZo.Utils.MySettings.GetCommonConnectionStringBuilder()
        ' With Windows authentication the connection string is stored unchanged; the fixed login
        ' is added only for SQL authentication.
        If Not SqlConnStrBuilder.IntegratedSecurity Then
            SqlConnStrBuilder.UserID = "IVUser"
            SqlConnStrBuilder.Password = "<password>"
        End If

        MySettings.Item("MainConnectionString") = SqlConnStrBuilder.ToString()
    End Sub

    Public Sub InitializeDAL()
        ' All the code below is required to assign the security info that was NOT included 
        '   in the connection string. This ensures we do not keep ODBC passwords in a config file.
        BriroZo.Utils.MySettings.AssignConnectionString = AddressOf AssignConnectionString
    End Sub
    Private Function GetScript(ByVal Name As String) As String
        Dim Stmt As String = My.Resources.ResourceManager.GetString(Name)
        ' An unknown resource name returns Nothing, so the migration stops here instead of running
        ' a missing script.
        If Stmt Is Nothing Then
            Throw New System.ApplicationException("Invalid or unknown script name")
        End If
        Return Stmt
    End Function

    Function CheckDatabaseVersion() As Boolean
        Try
            Dim ConnStr As String = My.Settings.MainConnectionString
            Dim OldVersion As Version = BriroZo.Data.Migrations.Globals.GetVersion(ConnStr)
            Dim NewVersion As New Version(5, 0, 2, 0)   ' This was introduced with subscription workaround
            If BriroZo.Data.Migrations.Globals.NeedsUpdate(OldVersion, NewVersion) Then
                ' Reuse the Upgrade method below to update your database
                BriroZo.Data.Migrations.Globals.GetScript = AddressOf GetScript

                BriroZo.Data.Migrations.MigrationProgressDialog.Upgrade(Nothing, OldVersion, NewVersion, ConnStr, My.Resources.Migration)

                ' Reads the version from the database again, so an upgrade that ended without an
                ' error but left the schema behind still returns False.
                Return Not BriroZo.Data.Migrations.Globals.NeedsUpdate(ConnStr, NewVersion)
            End If
        Catch ex As Exception
            ' {1} appears twice, so a blank line separates the heading from the error text.
            Dim Msg As String = String.Format("An error occured while upgrading your database:{1}{1}{0}", ex.Message, vbNewLine)
            MsgBox(Msg, MsgBoxStyle.Critical, "Upgrade Failure")
            Return False
        End Try


        Return True
    End Function
End Module
