Option Compare Text
Option Strict Off
Option Explicit On

' The TableAdapters of PrintFormattingAccess, with the queries their callers use; reading and
' saving rows is DorraNex.Common's TableAdapterBase. Parameters are @p0, @p1, ... in order.

Namespace DAL.PrintFormattingAccessTableAdapters

    Public Class PrintFormatPresetsTableAdapter
        Inherits DorraNex.Common.DAL.TableAdapterBase(Of PrintFormattingAccess.PrintFormatPresetsDataTable)
        Public Sub New()
            MyBase.New("PrintFormatPresets")
        End Sub
        Protected Overrides Function NewConnection() As System.Data.SqlClient.SqlConnection
            Return New System.Data.SqlClient.SqlConnection(My.Settings.MainConnectionString)
        End Function
    End Class

    Public Class PrintFormatGroupsTableAdapter
        Inherits DorraNex.Common.DAL.TableAdapterBase(Of PrintFormattingAccess.PrintFormatGroupsDataTable)
        Public Sub New()
            MyBase.New("PrintFormatGroups", "Name")
        End Sub
        Protected Overrides Function NewConnection() As System.Data.SqlClient.SqlConnection
            Return New System.Data.SqlClient.SqlConnection(My.Settings.MainConnectionString)
        End Function
    End Class

    Public Class PrintFormatObjectsTableAdapter
        Inherits DorraNex.Common.DAL.TableAdapterBase(Of PrintFormattingAccess.PrintFormatObjectsDataTable)
        Public Sub New()
            MyBase.New("PrintFormatObjects", "Preset_ID, GroupName, Name")
        End Sub
        Protected Overrides Function NewConnection() As System.Data.SqlClient.SqlConnection
            Return New System.Data.SqlClient.SqlConnection(My.Settings.MainConnectionString)
        End Function

        ''' <summary>The items of one preset.</summary>
        Public Overloads Function GetData(ByVal PresetID As Integer) As PrintFormattingAccess.PrintFormatObjectsDataTable
            Return Fill(SelectSQL("[Preset_ID] = @p0"), PresetID)
        End Function

        ''' <summary>The items of the preset of that name.</summary>
        Public Function GetDataByPresetName(ByVal PresetName As String) As PrintFormattingAccess.PrintFormatObjectsDataTable
            Return Fill(SelectSQL("[Preset_ID] = (SELECT [ID] FROM [PrintFormatPresets] WHERE [Name] = @p0)"), PresetName)
        End Function

        ''' <summary>
        ''' Gives the item (PresetID, GroupName, Name) of Table the values of the same item of the
        ''' factory preset; the row is left modified, so the next Update saves the reset.
        ''' Returns the number of rows reset (0 or 1).
        ''' </summary>
        Public Function FillReset(ByVal Table As PrintFormattingAccess.PrintFormatObjectsDataTable, ByVal PresetID As Integer, ByVal GroupName As String, ByVal Name As String) As Integer
            Dim Target As PrintFormattingAccess.PrintFormatObjectsRow = Table.FindByPreset_IDNameGroupName(PresetID, Name, GroupName)
            Dim Factory As PrintFormattingAccess.PrintFormatObjectsDataTable = _
                Fill(SelectSQL("[Preset_ID] = @p0 AND [GroupName] = @p1 AND [Name] = @p2"), _
                     PrintFormattingAccess.PrintFormatPresetsDataTable.FactoryPresetID, GroupName, Name)
            If Target Is Nothing OrElse Factory.Rows.Count = 0 Then Return 0
            For Each Col As DataColumn In Table.Columns
                If Not KeyColumns.Contains(Col.ColumnName) AndAlso Not Col.ReadOnly AndAlso Factory.Columns.Contains(Col.ColumnName) Then
                    Target(Col) = Factory.Rows(0)(Col.ColumnName)
                End If
            Next
            Return 1
        End Function
    End Class

End Namespace
