Option Strict Off
Option Explicit On

Partial Public Class InspectionAccess

    Partial Public Class InspectionItemBranchRow

        ''' <summary>
        ''' The branch as one row per level (Caption, ID, Value), from the inspection down to the
        ''' deepest level set, as LibraryItemBranchRow.Pivot does for a library.
        ''' </summary>
        Public Function Pivot() As DataTable
            Dim pivotTable As New DataTable
            Dim t As InspectionItemBranchDataTable = Me.tableInspectionItemBranch

            With pivotTable
                With .Columns
                    .Add("Caption", GetType(String))
                    .Add("ID", GetType(Integer))
                    .Add("Value", GetType(String))
                End With

                With .Rows
                    .Add("Inspection:", Inspection_ID, Me(t.Inspection_NameColumn))
                    If Not IsNull(t.InspectionSection_IDColumn) Then
                        .Add("Section:", InspectionSection_ID, Me(t.InspectionSection_NameColumn))
                        If Not IsNull(t.InspectionCategory_IDColumn) Then
                            .Add("Category:", InspectionCategory_ID, Me(t.InspectionCategory_NameColumn))
                            If Not IsNull(t.InspectionComponent_IDColumn) Then
                                .Add("Component:", InspectionComponent_ID, Me(t.InspectionComponent_NameColumn))
                                If Not IsNull(t.InspectionNarrative_IDColumn) Then
                                    .Add("Narrative:", InspectionNarrative_ID, Me(t.InspectionNarrative_SummaryColumn))
                                End If
                            End If
                        End If
                    End If
                End With
            End With
            Return pivotTable
        End Function

    End Class

End Class
