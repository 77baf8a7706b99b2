' Manages a typed collection of rows that belong to one parent record, loading them through the
' table adapter's GetData by parent or sibling ID. Every load path suppresses current-ID
' notifications while the table and DataSource are swapped. It then either records the new
' position as the baseline through MarkPrevLocation or calls CheckIfCurrentIDChanged, forcing the
' event when the parent changed. The parent ID and the previous parent and current IDs are the
' shared state that decides whether CurrentIDChanged fires.
Imports System.ComponentModel
Imports BriroZo.DAL.collections
Imports DorraNex.Common.Enums


Namespace DAL.Collections
    <CLSCompliant(True)> Public MustInherit Class IVTypedChildCollection(Of TableType As {New, DataTable}, RowType As DataRow, TableAdapterType As {New, Component})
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

#Region " Events "

        ''' <summary>
        ''' Raised at the end of a non-null LoadByID; a null ID uninitializes and returns before
        ''' this point, and SetParentNoLoad never raises it.
        ''' </summary>
        Public Event CollectionLoaded(ByVal sender As Object, ByVal e As EventArgs)
        Protected Sub OnCollectionLoaded(ByVal e As EventArgs)
            RaiseEvent CollectionLoaded(Me, e)
        End Sub

#End Region

#Region " Properties "

        Protected prop_ParentID As Nullable(Of Integer)
        ''' <summary>
        ''' Baseline parent ID written by MarkPrevLocation and compared in CheckIfCurrentIDChanged
        ''' to detect a parent switch.
        ''' </summary>
        Protected PrevParentID As Nullable(Of Integer) = Nothing

        Public Property ParentID() As Nullable(Of Integer)
            Get
                Return prop_ParentID
            End Get
            Set(ByVal value As Nullable(Of Integer))
                ' Assigning reloads from the adapter by parent ID; assigning Nothing uninitializes
                ' the data instead.
                Me.LoadByID(value, IDTypeEnum.Parent)
            End Set
        End Property

#End Region

#Region " Methods (Protected) "

        Protected Overrides Sub OnDataSourceChanged(ByVal e As EventArgs)
            MyBase.OnDataSourceChanged(e)
            ' Clears the parent once the data source is removed, so ParentID reports Nothing for
            ' an unbound collection.
            If Not HasDataSource Then prop_ParentID = Nothing
        End Sub

#End Region

#Region " Methods (Public) "

        ''' <summary>
        ''' Switches to a parent with a new empty table and no adapter call; the event is forced
        ''' when the new ID differs from the old one.
        ''' </summary>
        Public Sub SetParentNoLoad(ByVal ParentID As Nullable(Of Integer))

            Dim ParentIDChanged As Boolean = Not ParentID.Equals(prop_ParentID)
            prop_ParentID = ParentID

            SuppressCurrentIDChanged = True
            _DataTable = New TableType
            DoPostLoadProcess()
            DataSource = _DataTable
            SuppressCurrentIDChanged = False
            CheckIfCurrentIDChanged(ParentIDChanged)

        End Sub

        ''' <summary>
        ''' Plain ID loads default to a parent-ID load in a child collection.
        ''' </summary>
        Public Overrides Sub LoadByID(ByVal ID As Integer?)
            Me.LoadByID(ID, IDTypeEnum.Parent, False)
        End Sub

        Public Overrides Sub LoadByID(ByVal ID As Integer?, ByVal SuppressCurrentIDChangedOnce As Boolean)
            Me.LoadByID(ID, IDTypeEnum.Parent, SuppressCurrentIDChangedOnce)
        End Sub

        Public Overrides Sub LoadByID(ByVal ID As Nullable(Of Integer), ByVal IDType As IDTypeEnum)
            LoadByID(ID, IDType, False)
        End Sub

        Public Overrides Sub LoadByID(ByVal ID As Nullable(Of Integer), ByVal IDType As IDTypeEnum, ByVal SuppressCurrentIDChangedOnce As Boolean)

            ' Captured before loading so the parent change can still be judged after prop_ParentID
            ' is overwritten.
            Dim prevParentID As Nullable(Of Integer) = Me.ParentID
            Dim NewParentID As Nullable(Of Integer) = ID

            If Not ID.HasValue Then
                UninitializeData()
                Exit Sub
            End If

            SuppressCurrentIDChanged = True

            ' Late-bound call, so the adapter must expose a GetData that takes the ID and the ID
            ' type.
            _DataTable = CObj(TableAdapter).GetData(NewParentID, IDType)
            DoPostLoadProcess()
            ' A Sibling load keeps the parent of the rows it loaded.
            If IDType = IDTypeEnum.Sibling Then NewParentID = CInt(_DataTable.Rows(0)("Parent_ID"))

            ' For a Sibling load this holds the Parent_ID of the first returned row, so that load
            ' expects at least one row back.
            prop_ParentID = NewParentID

            DataSource = _DataTable

            Dim ParentIDChanged As Boolean
            ParentIDChanged = Not prevParentID.Equals(prop_ParentID)
            ' Sibling loads land on the requested row; otherwise a new parent moves to the first
            ' row, while reloading the same parent leaves positioning to the data source. E.g.
            ' parent 5 then 7 runs MoveFirst and forces the event; 5 then 5 fires only if the
            ' current row differs from the marked baseline.
            Select Case True

                Case IDType = IDTypeEnum.Sibling
                    CurrentID = ID

                Case ParentIDChanged
                    MoveFirst()

            End Select

            SuppressCurrentIDChanged = False
            ' The one-shot suppression records the new position as the baseline, so the next check
            ' will not report this load.
            If SuppressCurrentIDChangedOnce Then
                MarkPrevLocation()
            Else
                CheckIfCurrentIDChanged(ParentIDChanged)
            End If
            OnCollectionLoaded(System.EventArgs.Empty)

        End Sub

        Public Overrides Sub CheckIfCurrentIDChanged(Optional ByVal ForceEvent As Boolean = False)
            ' While suppressed, only a forced call gets through.
            If SuppressCurrentIDChanged AndAlso Not ForceEvent Then Exit Sub

            Dim cid As Nullable(Of Integer) = CurrentID
            Dim pid As Nullable(Of Integer) = ParentID

            ' Fires when forced or when either ID differs from the last marked baseline, then
            ' re-marks so the same state does not fire twice.
            If ForceEvent OrElse Not cid.Equals(PrevCurrentID) OrElse Not pid.Equals(PrevParentID) Then
                MarkPrevLocation()
                OnCurrentIDChanged(EventArgs.Empty)
            End If
        End Sub

        Protected Overrides Sub MarkPrevLocation()
            PrevCurrentID = CurrentID
            PrevParentID = ParentID
        End Sub

#End Region

    End Class
End Namespace
