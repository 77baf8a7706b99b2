' Shows print formats as a two-level tree that can be expanded and collapsed. At run time the
' constructor creates the PrintFormats collection. On load, each group becomes a top node whose
' child nodes are the group's format objects, with each child's check box mirroring that object's
' Visible flag. The tree then starts collapsed, and two toolbar tools expand or collapse all
' nodes.
Option Explicit On
Option Strict On

Imports DorraNex.Common.Controls
Imports DorraNex.Commercial.Common
Imports DorraNex.Commercial.Printing.Objects
Imports DorraNex.Commercial.Printing.Common

Namespace Controls

#Region " Class 'PrintFormatsTree' "

  Public Class PrintFormatsTree
    Inherits System.Windows.Forms.UserControl

#Region " NodeChangedEventArgs "

    Class NodeChangedEventArgs
      Inherits EventArgs
    End Class

#End Region

#Region " Windows Form Designer generated code "

    Public Sub New()
      ' The collection is created only at run time. In the designer PrintFormats stays Nothing,
      ' which is why OnLoad exits early at design time.
      If BriroZo.Utils.IsRunTime() Then
        PrintFormats = New Objects.PrintFormats
      End If
      InitializeComponent()
    End Sub

#End Region

#Region " Control Initialization "

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
      ' The base call raises the Load event, so Load handlers run before the tree is filled.
      MyBase.OnLoad(e)
      If BriroZo.Utils.IsDesignTime() Then Exit Sub
      ' Start loading contents
      With ftMain
        abMain.Attach()
        For Each pfg As Objects.PrintFormatGroup In PrintFormats.PrintFormatGroups
          ' Group nodes get CheckEnum.None and so have no check box. Only format objects can be
          ' checked.
          Dim thisNode As C1.Win.C1FlexGrid.Node = .AddNode(pfg, C1.Win.C1FlexGrid.CheckEnum.None)
          For Each pfo As Objects.PrintFormatObject In pfg.PrintFormatObjects
            ' For example, an object with Visible False is added as an Unchecked child of its
            ' group node.
            .AddNode(pfo, thisNode, VisibleToChecked(pfo.Visible))
          Next
        Next
        ' Collapsing leaves only the group rows visible at first.
        .CollapseAll()
      End With
    End Sub

#End Region

#Region " Private Methods "

    Private Function VisibleToChecked(ByVal Visible As Boolean) As C1.Win.C1FlexGrid.CheckEnum
      If Visible Then Return C1.Win.C1FlexGrid.CheckEnum.Checked Else Return C1.Win.C1FlexGrid.CheckEnum.Unchecked
    End Function

#End Region

#Region " Object Trees "

    ''' <summary>
    ''' Assigned only in the constructor, so the field is Nothing whenever the control was built at
    ''' design time.
    ''' </summary>
    Public ReadOnly PrintFormats As Objects.PrintFormats

    Private Sub abMain_ClickEvent(ByVal sender As Object, ByVal e As AxActiveBarLibrary.IActiveBarEvents_ClickEvent) Handles abMain.ClickEvent
      ' Tools are matched by name, and any other tool name is ignored.
      Select Case e.tool.Name
        Case "toolExpandAll"
          ftMain.ExpandAll()
        Case "toolCollapseAll"
          ftMain.CollapseAll()
      End Select
    End Sub

#End Region

  End Class

#End Region

End Namespace
