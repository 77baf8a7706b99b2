' Tells whether the code is running inside the designer host rather than the built application,
' and shows a placeholder message for features that are not active.
Option Compare Text

Namespace Utils
Public Class Development
    Private Sub New()
        MyBase.New()

    End Sub

    Public Shared Function IsDesignTime() As Boolean
        Static ThisFile As System.IO.FileInfo = New System.IO.FileInfo(Application.ExecutablePath)
        ' Both statics are set on the first call, so the executable name is read once and the
        ' cached answer is returned after that.
        Static Result As Boolean = (ThisFile.Name.ToLower = "devenv.exe")

        Return Result

    End Function

    Public Shared Function IsRunTime() As Boolean
        Return Not IsDesignTime()

    End Function

    Public Shared Sub NotYetActive(Optional ByVal Feature As String = Nothing)
        Dim Message As String

        If Feature IsNot Nothing Then
            Message = String.Format("The '{0}' feature is not yet active", Feature)

        Else
            Message = "This feature is not yet implemented"

        End If

        MsgBox(Message, MsgBoxStyle.Information, "Feature Not Yet Active")

    End Sub


End Class
End Namespace
