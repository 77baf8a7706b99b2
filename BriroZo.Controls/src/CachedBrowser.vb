' Shows a locally cached copy of a remote page in the embedded Browser and keeps it current
' through Manager downloads. Navigate stores both addresses and points the browser at the cached
' file. A missing file cancels that navigation and starts a download, and a finished page also
' starts one unless it is the cached copy or a forced load was not asked for. When Manager
' finishes, the control navigates again or fully refreshes. Text comparison makes the address
' check in DocumentCompleted ignore case.
Option Compare Text

Imports BriroZo.Caching
Imports System.Windows.Forms
Imports System.IO
Public Class CachedBrowser
    Private _RemoteFile As Uri
    Private _CachedFile As Uri
    Private _ForcedLoad As Boolean


    Public ReadOnly Property RemoteFile() As String
        Get
            ' Empty until Navigate has run.
            If _RemoteFile Is Nothing Then Return String.Empty
            Return _RemoteFile.AbsoluteUri
        End Get
    End Property

    Public ReadOnly Property BrowserFile() As String
        Get
            Return Browser.Url.AbsoluteUri
        End Get
    End Property

    ''' <summary>
    ''' The remote page and the file caching it, set one after the other (DorraNex.Commercial.Desktop InspectionList): once
    ''' both are set, the cached copy is shown and refreshed from the remote page.
    ''' </summary>
    Private _URL, _CacheFileName As String
    Public Property URL() As String
        Get
            Return _URL
        End Get
        Set(ByVal Value As String)
            _URL = Value
            ' Whichever of URL and CacheFileName is set second triggers Navigate.
            If Not String.IsNullOrEmpty(_URL) AndAlso Not String.IsNullOrEmpty(_CacheFileName) Then Navigate(_URL, _CacheFileName)
        End Set
    End Property

    Public Property CacheFileName() As String
        Get
            Return _CacheFileName
        End Get
        Set(ByVal Value As String)
            _CacheFileName = Value
            If Not String.IsNullOrEmpty(_URL) AndAlso Not String.IsNullOrEmpty(_CacheFileName) Then Navigate(_URL, _CacheFileName)
        End Set
    End Property

    Private Sub RefreshCache()
        ' Saves the download into the folder holding the cached file.
        Me.Manager.Download(_RemoteFile.AbsoluteUri, Path.GetDirectoryName(_CachedFile.LocalPath))
    End Sub


    Public Sub Navigate(ByVal RemoteFile As String, ByVal CachedFile As String)
        Navigate(RemoteFile, CachedFile, False)
    End Sub

    Public Sub Navigate(ByVal RemoteFile As String, ByVal CachedFile As String, ByVal ForceLoad As Boolean)
        Me.Cursor = Cursors.WaitCursor
        Application.DoEvents()

        _ForcedLoad = ForceLoad
        _RemoteFile = New Uri(RemoteFile)
        ' CachedFile must be an absolute path or URI, since New Uri rejects relative strings.
        _CachedFile = New Uri(CachedFile)
        Me.Browser.Navigate(_CachedFile)
    End Sub

    Private Sub Browser_Navigating(ByVal Sender As Object, ByVal E As WebBrowserNavigatingEventArgs) Handles Browser.Navigating

        If _CachedFile = E.Url Then
            ' A missing cache file cancels navigation and starts a download.
            E.Cancel = Not File.Exists(_CachedFile.LocalPath)
            If E.Cancel Then Me.RefreshCache()
        End If
    End Sub
    Private Sub Browser_DocumentCompleted(ByVal Sender As Object, ByVal E As WebBrowserDocumentCompletedEventArgs) Handles Browser.DocumentCompleted
        ' AndAlso binds before OrElse, so a forced load always refreshes, even before a remote
        ' file is set.
        If _RemoteFile IsNot Nothing AndAlso BrowserFile <> _CachedFile.AbsoluteUri OrElse _ForcedLoad Then Me.RefreshCache()
        Me.Cursor = Cursors.Default
        Application.DoEvents()
    End Sub

    Private Sub Manager_DownloadCompleted(ByVal Sender As Object, ByVal E As System.EventArgs) Handles Manager.DownloadCompleted

        If _CachedFile <> Browser.Url OrElse _ForcedLoad Then
            ' The two-argument overload clears _ForcedLoad. With a forced load, DocumentCompleted
            ' downloads, this re-navigates unforced, and the next DocumentCompleted sees the
            ' cached file and stops.
            Me.Navigate(_RemoteFile.AbsoluteUri, _CachedFile.AbsoluteUri)
        Else
            Me.Browser.Refresh(WebBrowserRefreshOption.Completely)
        End If

    End Sub


End Class
