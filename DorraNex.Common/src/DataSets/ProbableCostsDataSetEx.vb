' Extends a typed cost dataset with file persistence. Setting DataFile clears the data and reloads
' it from that XML file when the file exists, and Save writes the current data back to the same
' path. Both constructors mark expression columns as Hidden.
Option Compare Text
Option Strict Off
Option Explicit On

Namespace DataSets
Public Class ProbableCostsDataSetEx
    Inherits DorraNex.Common.DataSets.ProbableCostsDataSet

    Public Sub New()
        MyBase.New()

        NewCommon()

    End Sub

    Public Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, _
        ByVal Context As System.Runtime.Serialization.StreamingContext)

        MyBase.New(info, Context)

        NewCommon()

    End Sub

    Private Sub NewCommon()
        Dim dc As DataColumn
        For Each dc In ProbableCosts.Columns
            ' Expression columns are computed, so hiding them keeps WriteXml from storing values
            ' that are derived again on load.
            If dc.Expression <> CStr(Nothing) Then
                dc.ColumnMapping = MappingType.Hidden
            End If
        Next

    End Sub

    Public Sub Reload()

        ' Clearing first makes a reload replace rows rather than add to them; Refresh updates the
        ' cached Exists flag before it is checked.
        Clear()

        With _DataFile
            .Refresh()
            If .Exists Then ReadXml(.FullName)
        End With

    End Sub

    Public Sub Save()

        ' DataFile must be set first; a Nothing reference throws here.
        WriteXml(_DataFile.FullName)

    End Sub

    Private _DataFile As System.IO.FileInfo
    <System.ComponentModel.Browsable(False), System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Always), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Property DataFile() As System.IO.FileInfo
        Get
            Return _DataFile
        End Get
        Set(ByVal Value As System.IO.FileInfo)
            _DataFile = Value
            Reload()
        End Set
    End Property

End Class
End Namespace
