Namespace Utils
Public NotInheritable Class Reflection
#Region "Public Variables"
    ''' <summary>
    ''' Read once from the entry assembly, so the company and product are those of the exe, not of
    ''' this library.
    ''' </summary>
    Public Shared ReadOnly ExeAssemblyInfo As New Microsoft.VisualBasic.ApplicationServices.AssemblyInfo( _
                System.Reflection.Assembly.GetEntryAssembly() _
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
