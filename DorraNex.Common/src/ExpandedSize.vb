' Parses a two-number size string such as "640x480", "640,480" or "640-480" into the Width and
' Height fields and returns them as a System.Drawing.Size.
Imports System.Drawing

Public Class ExpandedSize

#Region "Constructor(s):"

    Public Sub New(ByVal strSize As String)

        Me.Width = -1
        Me.Height = -1

        ' The string must split into exactly two parts. "-5x3" splits into three parts because "-"
        ' is also a separator, so it throws.
        Dim strParts() As String = strSize.Split(","c, "x"c, "-"c)

        If strParts.Length <> 2 Then

            Throw New ArgumentException

        End If

        Me.Width = Int32.Parse(strParts(0))
        Me.Height = Int32.Parse(strParts(1))

    End Sub

#End Region 'Constructor(s)

#Region "Public Variables:"

    Public Width As Int32

    Public Height As Int32

    Public ReadOnly Property Value() As Size

        Get

            Return New Size(Me.Width, Me.Height)

        End Get

    End Property

#End Region 'Public Variables

End Class
