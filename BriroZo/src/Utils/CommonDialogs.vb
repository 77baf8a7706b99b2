' Builds OpenFileDialog filter strings and shows image-file pickers. CreateFilterString turns a
' name and pipe-separated extensions into one filter entry, and CreateMultiFilterString joins
' several such entries with "|". When no filter is given, the two prompts use the joined result
' plus an all-files entry. The prompts return the chosen path or paths, or Nothing when the dialog
' is not confirmed with OK.
Option Compare Text
Namespace Utils
Public Class CommonDialogs

#Region " Constants "

    Public Const AllFilesFilterString As String = "All Files (*.*)|*.*"
    Public Const AllImageFilesFilterString As String = "All Files (*.*)|*.*"

#End Region


#Region " Constructors "

    Private Sub New()
    End Sub

#End Region

#Region " Create Filter String "

    Public Shared Function CreateFilterString(ByVal FilterName As String, ByVal Extensions As String) As String
        ' Example: "Images" with "JPG|png" gives "Images (*.jpg;*.png)|*.jpg;*.png"; only the
        ' extensions are lower-cased.
        Extensions = "*." & Extensions.Replace("|", ";*.").ToLower
        Return String.Format("{0} ({1})|{1}", FilterName, Extensions)
    End Function

    Public Shared Function CreateMultiFilterString(ByVal ParamArray FilterInfo As String()) As String
        If Math.IsOdd(FilterInfo.Length) Then Throw New ArgumentException("FilterInfo Data must be pairs of strings")
        Dim S As New System.Text.StringBuilder
        ' Steps through name/extension pairs. An empty argument list yields an empty string, and
        ' "|" is inserted only between entries.
        For I As Integer = 0 To FilterInfo.Length - 2 Step 2
            With S
                If .Length <> 0 Then .Append("|")
                .Append(CreateFilterString(FilterInfo(I), FilterInfo(I + 1)))
            End With
        Next
        Return S.ToString
    End Function

#End Region

#Region " Image File Dialog "

    Public Shared Function PromptForImageFile(Optional ByVal Title As String = "Select Image", Optional ByVal Filter As String = Nothing, Optional ByVal DefaultExt As String = ".jpg") As String
        ' Comparing a string with Nothing using = also matches an empty string, so an empty Filter
        ' is replaced too.
        If Filter = Nothing Then
            Filter = CreateMultiFilterString(New String() {"All Image Files", "jpg|jpeg|bmp|gif|png"}) & "|All Files (*.*)|*.*"
        End If
        With New OpenFileDialog
            .CheckFileExists = True
            .CheckPathExists = True
            .DefaultExt = DefaultExt
            .Filter = Filter
            .FilterIndex = 0
            .Multiselect = False
            .Title = Title
            If .ShowDialog = System.Windows.Forms.DialogResult.OK Then Return .FileName
        End With
        Return Nothing
    End Function

    Public Shared Function PromptForImageFiles(Optional ByVal Title As String = "Select Images", Optional ByVal Filter As String = Nothing, Optional ByVal DefaultExt As String = ".jpg") As String()
        If Filter = Nothing Then
            Filter = CreateMultiFilterString(New String() {"All Image Files", "jpg|jpeg|bmp|gif|png"}) & "|All Files (*.*)|*.*"
        End If

        Dim S As String() = Nothing
        With New OpenFileDialog
            .CheckFileExists = True
            .CheckPathExists = True
            .DefaultExt = DefaultExt
            .Filter = Filter
            .FilterIndex = 0
            .Multiselect = True
            .Title = Title
            ' FileNames holds every selected path; S stays Nothing on cancel.
            If .ShowDialog = System.Windows.Forms.DialogResult.OK Then S = .FileNames
        End With

        Return S
    End Function

#End Region

End Class
End Namespace
