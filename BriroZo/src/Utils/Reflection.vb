Namespace Utils
Public NotInheritable Class Reflection
#Region "Public Variables"
    ''' <summary>
    ''' Read once from the entry assembly, so the company and product are those of the exe, not of
    ''' this library; a host with no entry assembly (a test runner) gets this library's.
    ''' </summary>
    Public Shared ReadOnly ExeAssemblyInfo As New Microsoft.VisualBasic.ApplicationServices.AssemblyInfo( _
                If(System.Reflection.Assembly.GetEntryAssembly(), System.Reflection.Assembly.GetExecutingAssembly()) _
                )
#End Region
#Region "Public Functions"
#Region "Private Constructor"
    Private Sub New()
        'Private constructor
    End Sub
#End Region
#End Region
End Class
End Namespace
