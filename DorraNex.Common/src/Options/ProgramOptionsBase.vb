' Abstract base for file-persisted program options, exposing one shared instance and its
' CommonOptions section.
Option Strict On
Option Explicit On
Option Infer Off

Imports System.IO

Imports BriroZo.Persistence

Namespace Options
    Public MustInherit Class ProgramOptionsBase
        Inherits FilePersistedObjectBase

        ''' <summary>
        ''' Protected so derived classes can assign it; Singleinstance throws until one does.
        ''' </summary>
        Protected Shared s_SingleInstance As ProgramOptionsBase

        Public Shared ReadOnly Property Singleinstance() As ProgramOptionsBase
            Get
                If s_SingleInstance Is Nothing Then
                    Throw New InvalidOperationException("ProgramOptions not yet initialized")
                End If

                Return s_SingleInstance
            End Get
        End Property

        Protected Sub New(ByVal OptionsFile As FileInfo)
            MyBase.New(OptionsFile)
        End Sub


        Public ReadOnly Property CommonOptions() As CommonOptions
            Get
                ' Fetched from the base by its type.
                Return DirectCast(MyBase.Value(GetType(CommonOptions)), CommonOptions)
            End Get
        End Property
    End Class
End Namespace
