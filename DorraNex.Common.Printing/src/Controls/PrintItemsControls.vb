' Owner-draws print-item rows inside list boxes. A ListBox DrawItem handler calls DrawItem, which
' passes the row of the item at e.Index to RenderPrintItem. RenderPrintItem paints the background
' and then carves columns off the left of a text rectangle: padding, a plus/minus glyph for node
' rows or an extra indent for child rows, an optional icon, and in Selected mode a lock column.
' The text goes in whatever width is left. The ByRef helpers PrepIconRect and IndentText narrow
' that one rectangle, so the order of calls sets the horizontal layout. The formatting and glyph
' renderer are shared fields built once by the shared constructor.
Imports DorraNex.Common.Printing.DAL
Imports System.Windows.Forms.VisualStyles
Imports System.Windows.Forms
Imports System.Drawing
Imports DorraNex.Common.Printing.Enums
Imports System.ComponentModel

Namespace Controls
#Region "PrintItemEventArgs"
Public Class PrintItemEventArgs
    Inherits EventArgs

    ''' <summary>
    ''' The row the event refers to; it is assigned only in the constructor.
    ''' </summary>
    Public ReadOnly PrintItem As DAL.PrintItemsRow

    Public Sub New(ByVal PrintItem As DAL.PrintItemsRow)
        Me.PrintItem = PrintItem
    End Sub
End Class
#End Region

Public NotInheritable Class PrintItemRenderer

#Region "Enums"
    Public Enum RenderMode
        Available
        Selected
    End Enum

    Public Enum Side
        Left
        Right
    End Enum
#End Region

    ''' <summary>
    ''' Width in pixels of the plus/minus column and of the extra child indent in Available mode;
    ''' IndentText also uses it as its default width.
    ''' </summary>
    Public Const Indent As Integer = 16

    ''' <summary>
    ''' Shared by every text draw: left-aligned, vertically centred, and trimmed with an ellipsis
    ''' when the text is too wide.
    ''' </summary>
    Private Shared ReadOnly sf As StringFormat
    ''' <summary>
    ''' Stays Nothing when the user has visual styles turned off, which makes RenderPlusMinus fall
    ''' back to bitmaps.
    ''' </summary>
    Private Shared ReadOnly PlusMinusRenderer As VisualStyleRenderer

    Public Delegate Function GetPrintItemIconDelegate(ByVal PrintItem As PrintItemsRow) As Bitmap

    ''' <summary>
    ''' Optional hook that supplies a per-row icon; when it is Nothing, neither an icon column nor
    ''' its 2px gap is reserved.
    ''' </summary>
    Public Shared GetPrintItemIcon As GetPrintItemIconDelegate

    Shared Sub New()
        sf = New StringFormat
        With sf
            .Alignment = StringAlignment.Near
            .LineAlignment = StringAlignment.Center
            .Trimming = StringTrimming.EllipsisCharacter
        End With

        ' Evaluated once, when the type is first used, so the renderer exists only if visual
        ' styles were enabled at that moment.
        If VisualStyleInformation.IsEnabledByUser Then
            PlusMinusRenderer = New VisualStyleRenderer(VisualStyleElement.TreeView.Glyph.Opened)
        End If
    End Sub

#Region "Private Shared Functions/Subs"
    ''' <summary>
    ''' Splits Width pixels off TextRect (ByRef) and returns that slice. Example: TextRect X=10,
    ''' W=100, Width 16. On the Left side the icon gets (10,Y,16,H) and TextRect becomes X=26, W=84.
    ''' On the Right side the icon starts at X=94 (the new Right) and TextRect keeps X=10, W=84.
    ''' </summary>
    Private Shared Function PrepIconRect(ByRef TextRect As Rectangle, ByVal Width As Integer, ByVal Side As Side) As Rectangle
        TextRect.Width -= Width
        Dim IconRect As Rectangle
        If Side = PrintItemRenderer.Side.Left Then
            IconRect = New Rectangle(TextRect.X, TextRect.Y, Width, TextRect.Height)
            TextRect.X += Width
        Else
            IconRect = New Rectangle(TextRect.Right, TextRect.Y, Width, TextRect.Height)
        End If
        Return IconRect
    End Function
#End Region

#Region "Public Shared Functions/Subs"
    Public Shared Sub DrawItem(ByVal ListBox As ListBox, ByVal e As DrawItemEventArgs, ByVal RenderMode As RenderMode)
        With e
            ' Nothing is drawn for index -1; when the list has no items, the list box's Name is
            ' drawn as placeholder text instead.
            If .Index = -1 Then Exit Sub
            If ListBox.Items.Count = 0 Then
                .DrawBackground()
                Using b As New SolidBrush(.ForeColor)
                    .Graphics.DrawString(ListBox.Name, .Font, b, .Bounds, sf)
                End Using
            Else
                ' Late-bound access: each list item must expose a Row property that yields a
                ' PrintItemsRow.
                RenderPrintItem(ListBox.Items(.Index).Row, e, RenderMode)
            End If
        End With
    End Sub

    Public Shared Sub RenderPrintItem(ByVal Item As PrintItemsRow, ByVal e As DrawItemEventArgs, ByVal RenderMode As RenderMode)
        ' In Available mode, rows whose ShouldRender is False exit before any painting, so their
        ' area is left untouched.
        If RenderMode = PrintItemRenderer.RenderMode.Available AndAlso Not Item.ShouldRender Then Exit Sub

        Dim Txt As String = Item.DisplayName

        With e
            'Set our colors and initialize the TextRect
            Dim BackColor As Color
            Dim ForeColor As Color
            Dim BackBrush As Brush
            Dim Font As Font = .Font
            Dim TextRect As Rectangle = .Bounds

            ' Selected but unfocused rows get a plain Control-coloured background instead of the
            ' highlight; every other state uses the default background and colour for that state.
            If ((.State And DrawItemState.Selected) = DrawItemState.Selected) AndAlso Not ((.State And DrawItemState.Focus) = DrawItemState.Focus) Then
                BackColor = SystemColors.Control
                ForeColor = SystemColors.WindowText
                BackBrush = New SolidBrush(BackColor)
                Using BackBrush
                    .Graphics.FillRectangle(BackBrush, .Bounds)
                End Using
            Else
                .DrawBackground()
                ForeColor = .ForeColor
            End If


            'Setup padding
            IndentText(TextRect, 3)

            Select Case Item.PrintItemRowType
                Case PrintItemRowType.PrintSection
                    'Don't care, handled in DrawBackground() call
                Case PrintItemRowType.Node
                    'Setup +/- icon
                    Dim PlusMinusRect As Rectangle = PrepIconRect(TextRect, Indent, Side.Left)

                    ' The glyph reflects the Expanded flag of the row's PrintSection, not a flag
                    ' on the row itself.
                    RenderPlusMinus(.Graphics, PlusMinusRect, Item.PrintSection.Expanded)

                Case PrintItemRowType.ChildItem
                    'Setup indent and icon
                    If RenderMode = PrintItemRenderer.RenderMode.Available Then
                        ' Only the Available list shifts child rows by one Indent so they line up
                        ' under node text; in Selected mode they sit flush.
                        IndentText(TextRect, Indent)
                    End If
                    'Icon is set below
            End Select

            'Draw icon
            If GetPrintItemIcon IsNot Nothing Then
                Dim ItemIcon As Bitmap = GetPrintItemIcon(Item)
                If ItemIcon IsNot Nothing Then
                    RenderTextIcon(ItemIcon, .Graphics, TextRect, Side.Left)
                End If
                ' This 2px gap is added whenever the delegate is set, even if it returned Nothing
                ' for this row.
                IndentText(TextRect, 2)
            End If

            'Setup lock icon
            If RenderMode = PrintItemRenderer.RenderMode.Selected Then
                ' The lock bitmap's width is reserved even for unlocked rows, so text lines up
                ' whether or not a row is locked; the bitmap is disposed after use.
                Using Lock As Bitmap = My.Resources.Locked
                If Item.IsLocked Then
                    RenderTextIcon(Lock, .Graphics, TextRect, Side.Left)
                Else
                    IndentText(TextRect, Lock.Width)
                End If
                End Using
                IndentText(TextRect, 2)
            End If
            
            ' Draw the text
            Using ForeBrush As New SolidBrush(ForeColor)
                ' Drawn into what remains of TextRect after all columns were taken off.
                .Graphics.DrawString(Txt, Font, ForeBrush, TextRect, sf)
            End Using
        End With
    End Sub

    ''' <summary>
    ''' Draws the expand/collapse glyph in PlusMinusRect, using the themed tree-view glyph when
    ''' available and otherwise a centred bitmap.
    ''' </summary>
    Public Shared Sub RenderPlusMinus(ByVal g As Graphics, ByVal PlusMinusRect As Rectangle, ByVal Expanded As Boolean)
        'Render plus/minus
        If Not PlusMinusRenderer Is Nothing Then
            'Draw the control using the GDI+ style renderer
            With PlusMinusRenderer
                If Expanded Then
                    .SetParameters(VisualStyleElement.TreeView.Glyph.Opened)
                Else
                    .SetParameters(VisualStyleElement.TreeView.Glyph.Closed)
                End If
                .DrawBackground(g, PlusMinusRect)
            End With
        Else
            'Draw control using two bitmaps.
            Dim Icon As Image
            If Expanded Then
                Icon = My.Resources.Expanded
            Else
                Icon = My.Resources.Collapsed
            End If

            ' Centres the bitmap. Example: X=3, W=16, icon width 9 gives (16-9)/2 + 3 = 6.5, which
            ' CInt rounds to even, giving 6.
            Dim Left As Integer = CInt(((PlusMinusRect.Width - Icon.Width) / 2) + PlusMinusRect.X)
            Dim Top As Integer = CInt(((PlusMinusRect.Height - Icon.Height) / 2) + PlusMinusRect.Y)
            g.DrawImage(Icon, Left, Top)
            Icon.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' TextRect is ByRef so the caller's rectangle loses the icon's width.
    ''' </summary>
    Private Shared Sub RenderTextIcon(ByVal Icon As Bitmap, ByVal g As Graphics, ByRef TextRect As Rectangle, ByVal Side As Side)
        Dim IconRect As Rectangle = PrepIconRect(TextRect, Icon.Width, Side)
        RenderIcon(Icon, g, IconRect)
    End Sub

    Private Shared Sub RenderIcon(ByVal Icon As Bitmap, ByVal g As Graphics, ByVal Bounds As Rectangle)
        With Icon
            ' Centres the icon in Bounds with the same arithmetic as the bitmap glyph.
            Dim IconRect As New Rectangle(CInt((Bounds.Width - .Width) / 2 + Bounds.X), CInt((Bounds.Height - .Height) / 2 + Bounds.Y), .Width, .Height)
            g.DrawImage(Icon, IconRect)
        End With
    End Sub
#End Region

#Region "IndentText Overloads"
    ''' <summary>
    ''' The shorter overloads default the width to Indent and the side to Left.
    ''' </summary>
    Private Shared Sub IndentText(ByRef TextRect As Rectangle)
        IndentText(TextRect, Indent, Side.Left)
    End Sub

    Private Shared Sub IndentText(ByRef TextRect As Rectangle, ByVal Width As Integer)
        IndentText(TextRect, Width, Side.Left)
    End Sub

    Private Shared Sub IndentText(ByRef TextRect As Rectangle, ByVal Side As Side)
        IndentText(TextRect, Indent, Side)
    End Sub

    ''' <summary>
    ''' Narrows the rectangle; on the Left side X also moves right, so the right edge stays put,
    ''' while on the Right side only the width shrinks.
    ''' </summary>
    Private Shared Sub IndentText(ByRef TextRect As Rectangle, ByVal Width As Integer, ByVal Side As Side)
        TextRect.Width -= Width
        If Side = Side.Left Then TextRect.X += Width
    End Sub
#End Region

End Class
End Namespace
