Option Strict On
Imports System.Windows.Forms

''' <summary>
''' Manage the complete collection of Residential ServiceSelection Objects
''' </summary>
Partial Public Class ServiceSelection

#Region " Constructors "

    Public Sub New()

    End Sub

    Public Sub New(ByVal Editable As Boolean)
        Me.New() ' read-only

        ' Only this overload sets m_CanEdit; the parameterless New leaves it untouched.
        m_CanEdit = Editable
    End Sub


#End Region

End Class
