' Stores an object's XML form in one row of a SQL Server table, found by a per-instance key. The
' constructor builds one connection and two text commands from format templates, with the table,
' the key column, the XML column and the key written into their text; only the XML value goes in
' as a parameter. Reload assigns the get command's scalar result to XML, and Save sends the
' current XML through the set command. Each of them opens and closes the shared connection around
' its one call.
Option Compare Text

Imports System.Data.SqlClient
Imports BriroZo.Persistence.My.Resources

Public Class DBPersistedObjectBase

  Inherits XMLPersistedObjectBase


#Region "Public fields"

  Public ReadOnly Key As String

#End Region


#Region "Protected fields"

  Protected ReadOnly Connection As SqlConnection
  Protected ReadOnly GetCommand As SqlCommand
  Protected ReadOnly SetCommand As SqlCommand

#End Region


#Region "Private constants"

  Private Const DefTableName As String = "XMLObjects"
  Private Const DefKeyFieldName As String = "Key"
  Private Const DefXMLFieldName As String = "XML"
  Private Const DefLoadOnCreate As Boolean = True

#End Region


#Region "Protected constants"

  Protected Const KeyParam As String = "@Key"
  Protected Const XMLParam As String = "@XML"

#End Region


#Region "Constructors"

  Public Sub New(ByVal ConnectionString As String)
    Me.New(ConnectionString, DefTableName, DefKeyFieldName, DefXMLFieldName, Nothing, DefLoadOnCreate)
  End Sub

  Public Sub New(ByVal ConnectionString As String, _
                 ByVal Key As String)
    Me.New(ConnectionString, DefTableName, DefKeyFieldName, DefXMLFieldName, Key, DefLoadOnCreate)
  End Sub

  Public Sub New(ByVal ConnectionString As String, _
                 ByVal LoadOnCreate As Boolean)
    Me.New(ConnectionString, DefTableName, DefKeyFieldName, DefXMLFieldName, Nothing, LoadOnCreate)
  End Sub

  Public Sub New(ByVal ConnectionString As String, _
                 ByVal Key As String, _
                 ByVal LoadOnCreate As Boolean)
    Me.New(ConnectionString, DefTableName, DefKeyFieldName, DefXMLFieldName, Key, LoadOnCreate)
  End Sub

  Public Sub New(ByVal ConnectionString As String, _
                 ByVal TableName As String, _
                 ByVal KeyFieldName As String, _
                 ByVal XMLFieldName As String, _
                 ByVal Key As String, _
                 ByVal LoadOnCreate As Boolean)

    MyBase.New()

    ' A Nothing key falls back to the runtime type's name, so a subclass created without a key
    ' uses the row named after that subclass.
    Key = IIf(Key Is Nothing, Me.GetType().Name, Key)

    Me.Key = Key

    ' Each single quote is doubled before the key is formatted into both command texts, while the
    ' public Key field keeps the key as given.
    Dim SafeKey As String = Key.Replace("'", "''")

    Connection = New SqlConnection(ConnectionString)
    GetCommand = Connection.CreateCommand()
    With GetCommand
      .CommandText = String.Format(SQL_GetCommandTemplate, TableName, KeyFieldName, XMLFieldName, SafeKey)
      .CommandType = CommandType.Text
    End With

    SetCommand = Connection.CreateCommand()
    With SetCommand
      .CommandText = String.Format(SQL_SetCommandTemplate, TableName, KeyFieldName, XMLFieldName, SafeKey)
      .CommandType = CommandType.Text
      ' Only the XML parameter is declared here; Save sets its value on each call.
      .Parameters.Add(XMLParam, SqlDbType.Xml)
    End With

    If LoadOnCreate Then
      Reload()
    End If

  End Sub

#End Region


#Region "Public Functions/Methods"

  Public Sub Save()

    With SetCommand
      ' The connection is opened for each call and closed in Finally, so a failed query still
      ' leaves it closed for the next Save or Reload.
      .Parameters(XMLParam).Value = Me.XML
      .Connection.Open()
      Try
        .ExecuteNonQuery()
      Finally
        .Connection.Close()
      End Try
    End With

  End Sub

  Public Sub Reload()

    With GetCommand
      .Connection.Open()
      Try
        XML = CStr(.ExecuteScalar())
      Finally
        .Connection.Close()
      End Try
    End With

  End Sub

#End Region


#Region "Public properties"

  Public AutoSaveOnChange As Boolean = False

#End Region


#Region "Protected properties"

#End Region


#Region "Protected methods"

  Protected Overrides Sub OnPropertyChanged(ByVal e As PropertyChangedEventArgs)
    MyBase.OnPropertyChanged(e)
    ' With AutoSaveOnChange on, every property change writes the whole XML back at once, one
    ' database round trip per change.
    If AutoSaveOnChange Then
      Save()
    End If
  End Sub

#End Region


End Class
