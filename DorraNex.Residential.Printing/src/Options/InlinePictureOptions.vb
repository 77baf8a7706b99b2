' Holds the inline picture layout, pictures per row and caption style, as XML-persisted values
' keyed by each property's accessor.
Imports System.Reflection.MethodBase
Imports BriroZo.Persistence

Namespace Options
    Public Class InlinePictureOptions
        Inherits XMLPersistedObjectBase


        ''' <summary>
        ''' Three per row by default, one more than the addendum layout.
        ''' </summary>
        <System.ComponentModel.DefaultValue(3)> _
           Public Property PicturesPerRow() As Integer
            Get
                Return Me.Value(GetCurrentMethod)
            End Get
            Set(ByVal Value As Integer)
                Me.Value(GetCurrentMethod) = Value
            End Set
        End Property


        ''' <summary>
        ''' Same default caption style as the addendum pictures, but stored separately on this
        ''' object.
        ''' </summary>
        <System.ComponentModel.DefaultValue(GetType(CaptionStyleEnum), "LabelAndCaption")> _
            Public Property CaptionStyle() As CaptionStyleEnum
            Get
                Return Me.Value(GetCurrentMethod)
            End Get
            Set(ByVal Value As CaptionStyleEnum)
                Me.Value(GetCurrentMethod) = Value
            End Set
        End Property

    End Class

End Namespace
