Namespace Multimedia
    ''' <summary>
    ''' The old top-level class Multimedia (Multimedia.vb, out of the build: it clashed with this
    ''' namespace) was called as BriroZo.Multimedia.PlaySoundFile; Sounds does the playing.
    ''' </summary>
    Public Module MultimediaSounds

        Public Sub PlaySoundFile(ByVal filename As String, Optional ByVal Asynchronous As Boolean = False)
            Sounds.PlaySoundFile(filename, Asynchronous)
        End Sub

    End Module
End Namespace
