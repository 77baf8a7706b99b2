Option Compare Text

Imports System.ComponentModel

Namespace Controls
''' <summary>
''' An image-drawn close button that raises Click itself from OnMouseUp, for any mouse button.
''' </summary>
<DefaultEvent("Click")> _
Public Class PanelCloseButton
	Inherits System.Windows.Forms.UserControl
	'
	' Mouse pointer over the button and pressed
	'
	Private IsPressed As Boolean = False
	'
	' Handles to the images of the close button
	'
	Private close_lg_normal As Image = Nothing
	Private close_lg_up As Image = Nothing
	Private close_lg_down As Image = Nothing
	Public Sub New()
		MyBase.New()

		' This must come before BackColor is set to Transparent. Without this style, WinForms
		' rejects a transparent back colour.
		Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
		' This stops the base class raising Click, so OnMouseUp is the only source and Click fires
		' once, only on release inside the bounds.
		Me.SetStyle(ControlStyles.StandardClick, False)

		'This call is required by the Windows Form Designer.
		InitializeComponent()

		'Add any initialization after the InitializeComponent() call

		Me.BackColor = Color.Transparent
		' get a reference to the assembly (DLL) for this program
		Dim assembly As System.Reflection.Assembly
		' The images must be embedded in the same assembly as this control.
		assembly = System.Reflection.Assembly.GetExecutingAssembly
		' Get the image resources from the DLL
		close_lg_normal = BriroZo.Utils.GDI.GetAssemblyImageResource(assembly, "DorraNex.Panels.close_lg_normal")
		close_lg_up = BriroZo.Utils.GDI.GetAssemblyImageResource(assembly, "DorraNex.Panels.close_lg_up")
		close_lg_down = BriroZo.Utils.GDI.GetAssemblyImageResource(assembly, "DorraNex.Panels.close_lg_down")
	End Sub
	Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
		IsPressed = True
		DrawControl(BriroZo.Enums.DrawStateEnum.Down)
	End Sub
	''' <summary>
	''' Dragging outside while pressed shows Normal. Coming back inside while still pressed shows
	''' Down again.
	''' </summary>
	Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
		If Me.ClientRectangle.Contains(e.X, e.Y) Then
			If IsPressed Then
				DrawControl(BriroZo.Enums.DrawStateEnum.Down)
			Else
				DrawControl(BriroZo.Enums.DrawStateEnum.Up)
			End If
		Else
			DrawControl(BriroZo.Enums.DrawStateEnum.Normal)
		End If
	End Sub
	Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
		If Me.ClientRectangle.Contains(e.X, e.Y) Then
			Me.OnClick(EventArgs.Empty)
		End If
		' This is cleared whether or not the release was inside, so the next entry shows Up.
		IsPressed = False
	End Sub
	Protected Overrides Sub OnMouseEnter(ByVal e As EventArgs)
		If IsPressed Then
			DrawControl(BriroZo.Enums.DrawStateEnum.Down)
		Else
			DrawControl(BriroZo.Enums.DrawStateEnum.Up)
		End If
	End Sub
	Protected Overrides Sub OnMouseLeave(ByVal e As EventArgs)
		DrawControl(BriroZo.Enums.DrawStateEnum.Normal)
	End Sub
	Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
		MyBase.OnPaint(e)
		' Current repaints the last explicit state, so a repaint keeps the hover or pressed look.
		DrawControl(e.Graphics, BriroZo.Enums.DrawStateEnum.Current)
	End Sub
	' ********************************************************************************
	' Here we are making the control fit the size of the displayed image. Although this
	' is always more aesthetically pleasing, in an IDE controls aren't so upgradeable, so
	' if the image changes on the toolbar, then the developer won't know to change the 
	' size of the control.
	' ********************************************************************************
	Protected Overrides Sub SetBoundsCore(ByVal x As Integer, ByVal y As Integer, ByVal width As Integer, ByVal height As Integer, ByVal specified As BoundsSpecified)
		' Until the images load during construction, requested sizes pass through. After that,
		' only x and y are honoured. For example, with a 38x38 image, SetBounds(0, 0, 100, 20)
		' gives 38x38.
		If close_lg_normal Is Nothing Then
			MyBase.SetBoundsCore(x, y, width, height, specified)
		Else
			With close_lg_normal
				MyBase.SetBoundsCore(x, y, .Width, .Height, specified)
			End With
		End If
	End Sub
	''' <summary>
	''' This draws immediately, outside the paint cycle. The Graphics is owned and disposed here.
	''' </summary>
	Protected Sub DrawControl(ByVal DrawState As BriroZo.Enums.DrawStateEnum)
		Dim g As Graphics

		g = Me.CreateGraphics
		DrawControl(g, DrawState)
		g.Dispose()
	End Sub
	Protected Sub DrawControl(ByVal g As Graphics, ByVal DrawState As BriroZo.Enums.DrawStateEnum)
		If BriroZo.Utils.IsRunTime Then
			' A Static local in an instance method keeps one value per button, not one shared
			' value.
			Static LastDrawState As BriroZo.Enums.DrawStateEnum = BriroZo.Enums.DrawStateEnum.Normal
			Dim img As Image = Nothing

			If DrawState = BriroZo.Enums.DrawStateEnum.Current Then
				DrawState = LastDrawState
			Else
				' Only explicit states are remembered. Current never overwrites them.
				LastDrawState = DrawState
			End If

			' first get a reference to the proper image
			Select Case DrawState
				Case BriroZo.Enums.DrawStateEnum.Up
					img = close_lg_up
				Case BriroZo.Enums.DrawStateEnum.Down
					img = close_lg_down
				Case Else
					img = close_lg_normal
			End Select

			' All three images must have loaded, because a Nothing image makes DrawImage throw.
			g.DrawImage(img, 0, 0, img.Width, img.Height)
		End If
	End Sub
End Class
End Namespace
