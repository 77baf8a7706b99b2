Option Explicit On
Option Infer Off
Namespace Multimedia
Public NotInheritable Class Sounds
    Private Declare Auto Function PlaySound Lib "winmm.dll" (ByVal name As String, ByVal hmod As Integer, ByVal flags As Integer) As Integer
    ' Sound flag  
    Const SND_SYNC As Integer = &H0 ' play synchronously (default)  
    Const SND_ASYNC As Integer = &H1 ' play asynchronous... works with .wav files only
    Const SND_FILENAME As Integer = &H20000 ' name is a file name 
    Const SND_RESOURCE As Integer = &H40004 ' name is a resource name or atom 
    Const SND_NOSTOP = &H10 ' don't stop any currently playing sound 
    Const SND_NOWAIT As Integer = &H2000 ' don't wait if the driver is busy 
    Const SND_PURGE As Integer = &H40  ' purge non-static events for task 
    Const SND_NODEFAULT As Integer = &H2 ' don't play default sound

    Private Sub New()
    End Sub

    Public Shared Function PlaySoundFile(ByVal filename As String, Optional ByVal Asynchronous As Boolean = False) As Boolean
        Try
            ' Purge any sounds currently playing
            PlaySound(Nothing, 0, SND_PURGE)
            ' play the sound
            PlaySound(filename, 0, SND_FILENAME Or IIf(Asynchronous, SND_ASYNC, SND_SYNC) Or SND_NODEFAULT)
            ' The result of PlaySound is ignored, so True only means no exception was thrown.
            Return True

        Catch
            Return False

        End Try
    End Function

End Class
End Namespace
