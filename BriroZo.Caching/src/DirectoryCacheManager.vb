Imports System.ComponentModel
Imports System.Text
Imports System.IO
Imports System.Net
Imports System.Web
Imports System.Web.UI

''' <summary>This class operates as a base implementation for building different file based cache managers. This is the class that will handle the details of downloading files to the cache directory. Files are processed as a group and downloading one file is rarely the most desirable scenario. The intent of this class is to manage the download and handling of files form a remote source to a local directory on the server with the assumption that group of related file are managed together. </summary>
Public Class DirectoryCacheManager
    Inherits System.ComponentModel.Component

    ''' <summary>
    ''' The staging folder sits under the cache root and is deleted with everything in it before
    ''' each fetch, so nothing else should be stored there.
    ''' </summary>
    Private Const c_DownloadDirectory As String = "isdcmDownload"

    ''' <summary>The DownloadCompletedEvent will fire whn a file list has been completed downloaded to the staging directory. By the time this event has been raised, additional files should not be modified. </summary>
    Public Event DownloadCompleted As EventHandler

    ''' <summary>Raises the DownloadCompleted event during the completed of a background worker to indicate that the file list has been completed.</summary>
    Protected Sub OnDownloadCompleted()
        RaiseEvent DownloadCompleted(Me, EventArgs.Empty)
    End Sub

    Public Sub New()
        Worker = New BackgroundWorker
    End Sub

    ''' <summary>This field contains the BackgroundWorker object that performs the the caching for this instance.</summary>
    Private WithEvents Worker As BackgroundWorker

    Private Sub Worker_Execute(ByVal Sender As Object, ByVal E As DoWorkEventArgs) Handles Worker.DoWork
        ' The argument is always the Pair built in Download: the list Uri first, then the
        ' cache root Uri.
        With DirectCast(E.Argument, Pair)
            StartDownload(DirectCast(.First, Uri), DirectCast(.Second, Uri))
        End With
    End Sub

    ''' <summary>
    ''' RunWorkerCompleted also fires when StartDownload threw, and E.Error is never read, so
    ''' the event comes whether or not the files were replaced.
    ''' </summary>
    Private Sub Worker_Completed(ByVal Sender As Object, ByVal E As RunWorkerCompletedEventArgs) Handles Worker.RunWorkerCompleted
        OnDownloadCompleted()
    End Sub

    ''' <summary>
    ''' All path and file name separators are removed, so a listed name can only refer to a file
    ''' directly in the staging folder, e.g. "sub/a.txt" becomes "suba.txt".
    ''' </summary>
    Private Function CleanFileName(ByVal Name As String) As String
        Dim Check As New StringBuilder(Name)
        With Check
            .Replace(ControlChars.Cr, String.Empty)
            .Replace(ControlChars.Lf, String.Empty)
            For Each InvalidChar As Char In Path.GetInvalidPathChars
                .Replace(InvalidChar.ToString, String.Empty)
            Next
            For Each InvalidChar As Char In Path.GetInvalidFileNameChars
                .Replace(InvalidChar.ToString, String.Empty)
            Next
        End With
        Return Check.ToString
    End Function

    Private Function IsValidFileName(ByVal Name As String) As Boolean
        Return Not (Name Is Nothing OrElse Name.Trim.Length <= 0)
    End Function

    Private Function ParseList(ByVal FileList As String) As List(Of String)
        Dim Result As New List(Of String)

        'Process the file list into a fixed list
        If FileList Is Nothing OrElse FileList.Trim.Length = 0 Then Return Result

        'Process and split the list removing values that do not pass the IsValidFileName test
        Dim NameList() As String = FileList.Split(ControlChars.Cr)

        If NameList.Length > 0 Then
            ' The list is split on CR only and the LF of each CRLF is stripped here, so lines
            ' must end in CR or CRLF.
            Result.AddRange(Array.FindAll(Of String)(Array.ConvertAll(Of String, String)(NameList, AddressOf CleanFileName), AddressOf IsValidFileName))
        End If

        Return Result
    End Function

    Private Sub PrepareLocalRoot(ByVal LocalRoot As Uri)
        Dim LocalRootName As String = LocalRoot.LocalPath
        If Directory.Exists(LocalRootName) Then Directory.Delete(LocalRootName, True)
        Directory.CreateDirectory(LocalRootName)
    End Sub

    Private Sub ReplaceFile(ByVal FullName As String, ByVal CacheName As String)
        Try
            ' The copy overwrites the old cache file, so it stays in place if the copy
            ' fails; any failure is swallowed and leaves the staged file in place.
            File.Copy(FullName, CacheName, True)
            File.Delete(FullName)
        Catch Ex As Exception

        End Try
    End Sub

    Private Sub ReplaceDirectory(ByVal LocalRoot As Uri, ByVal CacheRoot As Uri)
        Dim DestinationName As String
        ' Only top-level files are moved, and the staging folder itself stays in the cache
        ' root.
        Dim FileList() As String = Directory.GetFiles(LocalRoot.LocalPath)
        For Each SourceName As String In FileList
            If SourceName IsNot Nothing AndAlso SourceName.Trim().Length <> 0 Then
                DestinationName = Path.GetFileName(SourceName)
                DestinationName = Path.Combine(CacheRoot.LocalPath, DestinationName)
                ReplaceFile(SourceName, DestinationName)
            End If
        Next
    End Sub

    Private Sub StartDownload(ByVal RemoteList As Uri, ByVal CacheRoot As Uri)
        Dim RemoteRoot, LocalRoot As Uri, Err As Exception

        Using Client As New WebClient
            'Prepare the remote and local roots
            'Remove the file name from the uri
            RemoteRoot = New Uri(RemoteList, VirtualPathUtility.GetDirectory(RemoteList.LocalPath))
            LocalRoot = New Uri(Path.Combine(CacheRoot.LocalPath, c_DownloadDirectory))

            'Start by downloading the file list found at the remote uri
            Dim FileList As List(Of String)

            Try
                ' A failed list download gives an empty list, which leaves the cache and
                ' staging folder untouched.
                FileList = ParseList(Client.DownloadString(New Uri(RemoteRoot, RemoteList)))
            Catch Err
                FileList = ParseList(String.Empty)
            End Try

            If FileList.Count > 0 Then
                PrepareLocalRoot(LocalRoot)
                For Each CurrentFile As String In FileList
                    If CurrentFile IsNot Nothing AndAlso CurrentFile.Trim.Length <> 0 Then
                        Dim RemoteUri As New Uri(RemoteRoot, CurrentFile)
                        Dim LocalFile As New FileInfo(Path.Combine(LocalRoot.LocalPath, CurrentFile))
                        ' A failed file download ends the run before ReplaceDirectory, so the
                        ' cache keeps its old files and staging keeps the partial set.
                        Client.DownloadFile(RemoteUri, LocalFile.FullName)
                    End If
                Next
                ReplaceDirectory(LocalRoot, CacheRoot)
            End If
        End Using
    End Sub

    ''' <summary>This overload downloads a remote set of files to the Cache using the provided URL as a string.</summary>
    ''' <param name="RemoteURL">A string URL to a remote resource containing a list of files to be cached.</param>
    ''' <param name="LocalURL">A string URL to a local directory for caching the files.</param>
    ''' <remarks>The download and copying of the resources will be handled by a background worker and a background thread. The process can take some time to complete and if there is any error the failure will be silent.</remarks>
    Public Sub Download(ByVal RemoteURL As String, ByVal LocalURL As String)
        ' Invalid or relative strings throw here on the caller's thread, before any background
        ' work starts.
        Download(New Uri(RemoteURL), New Uri(LocalURL))
    End Sub

    ''' <summary>This overload downloads a remote set of files to the Cache using the provided URIs.</summary>
    ''' <param name="RemoteURI">A URI to a remote resource containing a list of files to be cached.</param>
    ''' <param name="CacheURI">A URI to a local directory for caching the files.</param>
    ''' <remarks>The download and copying of the resources will be handled by a background worker and a background thread. The process can take some time to complete and if there is any error the failure will be silent.</remarks>
    Public Sub Download(ByVal RemoteURI As Uri, ByVal CacheURI As Uri)
        ' RunWorkerAsync throws InvalidOperationException while a run is still busy, so each
        ' instance handles one download at a time.
        Worker.RunWorkerAsync(New Pair(RemoteURI, CacheURI))
    End Sub

End Class
