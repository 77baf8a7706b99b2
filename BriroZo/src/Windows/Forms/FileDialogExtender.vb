Namespace Windows.Forms
    ''' <summary>
    ''' Plain stand-in (the class is missing; its work needs the Windows shell): it holds the view
    ''' (icons, list, details, thumbnails, tiles) that the file dialogs of the form passing its messages
    ''' to WndProc should open in. Mono's file dialogs are WinForms forms of their own and take no view
    ''' command from their owner, so they keep the view they open with.
    ''' </summary>
    Public Class FileDialogExtender : Inherits System.ComponentModel.Component

        ''' <summary>The shell view commands, by their command numbers.</summary>
        Public Enum DialogViewTypes
            Icons = 28713
            List = 28715
            Details = 28716
            Thumbnails = 28717
            Tiles = 28718
        End Enum

        Private _DialogViewType As DialogViewTypes = DialogViewTypes.List
        <System.ComponentModel.DefaultValue(GetType(DialogViewTypes), "List")> _
        Public Property DialogViewType() As DialogViewTypes
            Get
                Return _DialogViewType
            End Get
            Set(ByVal Value As DialogViewTypes)
                _DialogViewType = Value
            End Set
        End Property

        Private _Enabled As Boolean = True
        <System.ComponentModel.DefaultValue(True)> _
        Public Property Enabled() As Boolean
            Get
                Return _Enabled
            End Get
            Set(ByVal Value As Boolean)
                _Enabled = Value
            End Set
        End Property

        ''' <summary>The owner form passes each of its messages here after handling it.</summary>
        Public Sub WndProc(ByRef m As System.Windows.Forms.Message)
        End Sub

    End Class
End Namespace
