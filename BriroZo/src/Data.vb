Imports System.Data

' The old class Data's ExtendedPropertiesManager, a module of the namespace BriroZo.Data (the class clashed
' with that namespace); its row helpers (DataSet.vb) are out of the build, joined into Utils.Data.
Namespace Data
Public Module DataExtendedProperties

	Public Class ExtendedPropertiesManager

#Region "Shared objects"

		Private Shared _DataFile As System.IO.FileInfo
		Private Shared ReadOnly dsExtendedProperties As New DataSets.ExtendedPropertiesDataSet

#End Region

#Region "Constructors"

		Private Sub New()
		End Sub

#End Region

#Region "Shared constructors"

		Shared Sub New()
			' Sort the ExtendedPropertySets table
			ExtendedPropertySets.DefaultView.Sort = "[DataSetName], [TableName]"
		End Sub

#End Region

#Region "Shared properties"

		Public Shared Property DataFile() As System.IO.FileInfo
			Get
				Return _DataFile
			End Get
			Set(ByVal Value As System.IO.FileInfo)
				' Assigning reloads at once. Reload and Save both read DataFile, so it must be set
				' first.
				_DataFile = Value
				Reload()
			End Set
		End Property

		Public Shared ReadOnly Property ExtendedPropertySets() As DataSets.ExtendedPropertiesDataSet.ExtendedPropertySetsDataTable
			Get
				Return dsExtendedProperties.ExtendedPropertySets
			End Get
		End Property

#End Region

#Region "Shared methods"

		Public Shared Sub Reload()
			' Cleared first so that a missing file leaves the table empty instead of holding stale
			' rows.
			dsExtendedProperties.Clear()
			With DataFile
				.Refresh()
				If .Exists Then dsExtendedProperties.ReadXml(.FullName)
			End With
		End Sub

		Public Shared Sub Save()
			dsExtendedProperties.WriteXml(DataFile.FullName)
		End Sub

		Public Shared Sub ApplyToDataSet(ByVal DataSet As System.Data.DataSet)

			' --- Enumerate all DataTables In DataSet
			' --- Call ExtendedPropertySets.DefaultView.FindRows(DataSet.GetType.Name, DataTable.TableName)
			' --- Enumerate ExtendedProperty Sets
			' ------ Parse [Rows.Properties]

			Dim tmpRows As System.Data.DataRowView()
			Dim tmpRow As DataSets.ExtendedPropertiesDataSet.ExtendedPropertySetsRow
			With ExtendedPropertySets
				Dim tmpTable As System.Data.DataTable
				For Each tmpTable In DataSet.Tables
					' Rows are matched on the DataSet's runtime type name, not its DataSetName.
					tmpRows = .DefaultView.FindRows(New Object() {DataSet.GetType.Name, tmpTable.TableName})
					Dim tmpRowView As System.Data.DataRowView
					For Each tmpRowView In tmpRows
						tmpRow = CType(tmpRowView.Row, DataSets.ExtendedPropertiesDataSet.ExtendedPropertySetsRow)
						With tmpRow
							' Properties holds "key=value;key=value". Empty segments, such as one
							' from a trailing ";", are skipped; any other segment without "="
							' throws IndexOutOfRangeException. A key that is already present on the
							' column throws when it is added again, so applying twice fails.
							Dim tmpProperties() As String = .Properties.Split(";"c)
							Dim tmpProperty As String
							Dim tmpPair() As String
							For Each tmpProperty In tmpProperties
								If tmpProperty.Trim.Length <> 0 Then
									tmpPair = tmpProperty.Split("="c)
									tmpTable.Columns(.ColumnName).ExtendedProperties.Add( _
									 tmpPair(0).Trim, tmpPair(1).Trim)
								End If
							Next
						End With
					Next
				Next
			End With

		End Sub

#End Region

	End Class

End Module
End Namespace
