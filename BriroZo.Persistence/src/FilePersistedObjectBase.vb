' Ties an object's XML form to a single file. Every constructor first sets File, then calls
' New_Worker, which rejects a missing FileInfo and reads the file. A read failure keeps the
' defaults, sets LoadFailed and shows a message box. LoadFailed then blocks auto-save until a
' later successful Reload clears it, so a file that could not be read is not overwritten by
' property changes.
Option Compare Text

Imports System.IO
Imports System.Xml

Public Class FilePersistedObjectBase

  Inherits XMLPersistedObjectBase


#Region "Public fields"

  Public ReadOnly File As FileInfo

#End Region


#Region "Constructors"

  Public Sub New(ByVal Filename As String)
    MyBase.New()
    File = New FileInfo(Filename)
    New_Worker()
  End Sub

  Public Sub New(ByVal File As FileInfo)
    MyBase.New()
    Me.File = File
    New_Worker()
  End Sub

  Public Sub New(ByVal ManagedObjectType As Type, _
                 ByVal Filename As String)
    MyBase.New(ManagedObjectType)
    File = New FileInfo(Filename)
    New_Worker()
  End Sub

  Public Sub New(ByVal ManagedObjectType As Type, _
                 ByVal File As FileInfo)
    MyBase.New(ManagedObjectType)
    Me.File = File
    New_Worker()
  End Sub

  Public Sub New(ByVal FileName As String, ByVal NotSetBehavior As NotSetBehavior)
    MyBase.New(NotSetBehavior)
    File = New FileInfo(FileName)
    New_Worker()
  End Sub

  Public Sub New(ByVal File As FileInfo, ByVal NotSetBehavior As NotSetBehavior)
    MyBase.New(NotSetBehavior)
    Me.File = File
    New_Worker()
  End Sub

  Public Sub New(ByVal ManagedObjectType As Type, ByVal FileName As String, ByVal NotSetBehavior As NotSetBehavior)
    MyBase.New(ManagedObjectType, NotSetBehavior)
    File = New FileInfo(FileName)
    New_Worker()
  End Sub

  Public Sub New(ByVal ManagedObjectType As Type, ByVal File As FileInfo, ByVal NotSetBehavior As NotSetBehavior)
    MyBase.New(ManagedObjectType, NotSetBehavior)
    Me.File = File
    New_Worker()
  End Sub

  ''' <summary>
  ''' File must be set before this runs, which is why each constructor assigns it first.
  ''' </summary>
  Private Sub New_Worker()
    If File Is Nothing Then
      Throw New ArgumentNullException("FileInfo")
    End If
    Try
      Reload()
    Catch
      ' There was a problem reading the XML.  Keep the defaults, but do not auto-save over the file.
      LoadFailed = True
      MsgBox("There was a problem reading the XML.  Default values will be used instead.")
    End Try
  End Sub

#End Region


#Region "Public properties"

  Public AutoSaveOnChange As Boolean = False

  Private LoadFailed As Boolean = False

#End Region


#Region "Public methods"

  Public Sub Save()
    ' Deleting first makes AppendText create a fresh file, so the file holds only the current XML
    ' and no leftover text from a longer earlier version.
    File.Delete()
    Using Writer As StreamWriter = File.AppendText()
      Writer.Write(Me.XML)
    End Using
  End Sub

  Public Sub Reload()
    Dim FileText As String = String.Empty
    ' Refresh updates the cached FileInfo state so that Exists reflects the disk now. A missing
    ' file leaves FileText empty, and that empty string is assigned to XML.
    File.Refresh()
    If File.Exists Then
      Using Reader As StreamReader = File.OpenText()
        FileText = Reader.ReadToEnd()
      End Using
    End If
    Me.XML = FileText
    LoadFailed = False
  End Sub

#End Region


#Region "Protected methods"

  Protected Overrides Sub OnPropertyChanged(ByVal e As PropertyChangedEventArgs)
    MyBase.OnPropertyChanged(e)
    ' Auto-save is skipped while LoadFailed is set. An explicit Save still writes.
    If AutoSaveOnChange AndAlso Not LoadFailed Then
      Save()
    End If
  End Sub

#End Region


End Class
