' Handles top-level collections that have no parent: every load fetches the whole table with a
' parameterless GetData. Load replaces the data and reports any position change, while LoadByID
' does the same load and then moves to the requested row. Both suppress current-ID notifications
' during the swap and finish either by marking the new position as the baseline or by checking it
' for a change.
Imports System.ComponentModel
Imports BriroZo.DAL.collections
Imports BriroZo.Enums
Imports DorraNex.Common.Enums


Namespace DAL.Collections
    <CLSCompliant(True)> Public MustInherit Class IVTypedRootCollection(Of TableType As {New, DataTable}, RowType As DataRow, TableAdapterType As {New, Component})
        Inherits IVTypedCollectionBase(Of TableType, RowType, TableAdapterType)

#Region " Initialization "

        Public Sub New( _
                       ByVal SingularTypeName As String, _
                       ByVal PluralTypeName As String, _
                       ByVal PossessiveTypeName As String, _
                       ByVal DataTypeName As String)
            MyBase.New(SingularTypeName, PluralTypeName, PossessiveTypeName, DataTypeName)
        End Sub

#End Region

#Region " Methods (Public) "

        ''' <summary>
        ''' With SuppressCurrentIDChangedOnce set, the reload becomes the new baseline and no
        ''' CurrentIDChanged is raised for it.
        ''' </summary>
        Public Overrides Sub Load(Optional ByVal SuppressCurrentIDChangedOnce As Boolean = False)
            SuppressCurrentIDChanged = True
            _DataTable = CObj(TableAdapter).GetData()
            DoPostLoadProcess()
            DataSource = _DataTable
            SuppressCurrentIDChanged = False
            If SuppressCurrentIDChangedOnce Then
                MarkPrevLocation()
            Else
                CheckIfCurrentIDChanged()
            End If
        End Sub

        Public Overrides Sub LoadByID(ByVal ID As Integer?)
            ' Plain ID loads default to IDTypeEnum.ID here, the counterpart of the child
            ' collection's parent default.
            Me.LoadByID(ID, IDTypeEnum.ID, False)
        End Sub

        Public Overrides Sub LoadByID(ByVal ID As Integer?, ByVal SuppressCurrentIDChangedOnce As Boolean)
            Me.LoadByID(ID, IDTypeEnum.ID, SuppressCurrentIDChangedOnce)
        End Sub

        Public Overrides Sub LoadByID(ByVal ID As Integer?, ByVal IDType As IDTypeEnum)
            LoadByID(ID, IDType, False)
        End Sub

        Public Overrides Sub LoadByID(ByVal ID As Integer?, ByVal IDType As IDTypeEnum, ByVal SuppressCurrentIDChangedOnce As Boolean)
            ' Parent loads are rejected with an ArgumentException because root rows have no
            ' parent; other ID types are accepted but all load the full table.
            If IDType = IDTypeEnum.Parent Then
                Throw New ArgumentException(String.Format("Collections of {0} do not support loading by parent ID", IVTypeName(NameTypeEnum.PossessiveSingular)))
            End If

            If Not ID.HasValue Then
                UninitializeData()
                Exit Sub
            End If

            ' No uninitialize data here to prevent possible flickering
            SuppressCurrentIDChanged = True
            _DataTable = CObj(TableAdapter).GetData()
            DoPostLoadProcess()
            DataSource = _DataTable
            ' Positions on the requested row after the whole table is bound; the suppression flag
            ' keeps this move from firing its own event before the check below.
            CurrentID = ID
            SuppressCurrentIDChanged = False
            If SuppressCurrentIDChangedOnce Then
                MarkPrevLocation()
            Else
                CheckIfCurrentIDChanged()
            End If

        End Sub

#End Region

    End Class

End Namespace
