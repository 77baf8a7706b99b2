' Holds the addendum picture page settings as values in an XML-persisted object. Each property
' reads and writes through the inherited Value indexer, passing its own accessor's MethodBase from
' GetCurrentMethod instead of a literal key, and declares its default with a DefaultValue
' attribute.
Imports System.Reflection.MethodBase
Imports BriroZo.Persistence

Namespace Options
    Public Class AddendumPictureOptions
        Inherits XMLPersistedObjectBase


        <System.ComponentModel.DefaultValue("Addendum Pictures")> _
          Public Property Title() As String
            Get
                Return Me.Value(GetCurrentMethod)
            End Get
            Set(ByVal Value As String)
                Me.Value(GetCurrentMethod()) = Value
            End Set
        End Property


        ''' <summary>
        ''' Two pictures per row by default, against three for inline pictures.
        ''' </summary>
        <System.ComponentModel.DefaultValue(2)> _
           Public Property PicturesPerRow() As Integer
            Get
                Return Me.Value(GetCurrentMethod)
            End Get
            Set(ByVal Value As Integer)
                Me.Value(GetCurrentMethod) = Value
            End Set
        End Property


        ''' <summary>
        ''' The enum default is given as a type and a member name, which DefaultValueAttribute
        ''' converts into a CaptionStyleEnum value.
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
