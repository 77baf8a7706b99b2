Option Compare Text

Imports System.ComponentModel

Namespace Controls
''' <summary>
''' An image-drawn close button. Click is raised from OnMouseUp only when the button accepts focus.
''' </summary>
<DefaultEvent("Click")> _
Public Class CloseButton
	Inherits System.Windows.Forms.UserControl
	' mouse pointer over the buton and pressed
	Private IsPressed As Boolean = False
	' handles to the images of the close button
	Private close_lg_normal As Image = Nothing
	Private close_lg_up As Image = Nothing
	Private close_lg_down As Image = Nothing
	Public Sub New()
		MyBase.New()
		' This must come before BackColor is set to Transparent, which WinForms rejects without
		' this style.
		Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
		' This stops the base class raising Click, so OnMouseUp is the only source of Click.
		Me.SetStyle(ControlStyles.StandardClick, False)

		'This call is required by the Windows Form Designer.
		InitializeComponent()

		'Add any initialization after the InitializeComponent() call
		Me.BackColor = Color.Transparent
		' Get the image resources from the DLL
		close_lg_normal = BriroZo.Utils.GDI.GetAssemblyImageResource(System.Reflection.Assembly.GetExecutingAssembly, "DorraNex.Panels.close_lg_normal.png")
		close_lg_up = BriroZo.Utils.GDI.GetAssemblyImageResource(System.Reflection.Assembly.GetExecutingAssembly, "DorraNex.Panels.close_lg_up.png")
		close_lg_down = BriroZo.Utils.GDI.GetAssemblyImageResource(System.Reflection.Assembly.GetExecutingAssembly, "DorraNex.Panels.close_lg_down.png")
	End Sub
	Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
		' Only the left button presses it. Other buttons neither set IsPressed nor draw Down.
		If e.Button <> Windows.Forms.MouseButtons.Left Then
			Return
		End If
		IsPressed = True
		DrawControl(BriroZo.Enums.DrawStateEnum.Down)
	End Sub
	Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
		If Me.ClientRectangle.Contains(e.X, e.Y) Then
			If IsPressed Then
				DrawControl(BriroZo.Enums.DrawStateEnum.Down)
			Else
				DrawControl(BriroZo.Enums.DrawStateEnum.Up)
			End If
		Else
			' Dragging outside while pressed shows Normal. Returning while still pressed shows
			' Down again.
			DrawControl(BriroZo.Enums.DrawStateEnum.Normal)
		End If
	End Sub
	Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
		If IsPressed AndAlso Me.ClientRectangle.Contains(e.X, e.Y) Then
			' If focus is refused, for example because validation on the previously focused
			' control is cancelled, no Click is raised.
			Me.Focus()
			If Me.Focused Then
				Me.OnClick(EventArgs.Empty)
			End If
		End If
		' This is cleared whether or not the release was inside.
		IsPressed = False
	End Sub
	Protected Overrides Sub OnMouseEnter(ByVal e As EventArgs)
		' Calling the base keeps the MouseEnter event raised for handlers.
		MyBase.OnMouseEnter(e)
		If IsPressed Then
			DrawControl(BriroZo.Enums.DrawStateEnum.Down)
		Else
			DrawControl(BriroZo.Enums.DrawStateEnum.Up)
		End If
	End Sub
	Protected Overrides Sub OnMouseLeave(ByVal e As EventArgs)
		' Calling the base keeps MouseLeave raised before the Normal image is drawn.
		MyBase.OnMouseLeave(e)
		DrawControl(BriroZo.Enums.DrawStateEnum.Normal)
	End Sub
	' ********************************************************************************
	' SetBoundsCore
	'
	' Purpose: Fiddles with sizing
	'
	' Inputs: x,y,width,height,specified: These are the args passed to SetBounds method
	' Outputs: x,y,width,height: These are the args that control will use to set itself
	' This method changes which values from SetBounds() are actually passed to SetBoundsCore.
	' ********************************************************************************
	' Here we are making the control fit the size of the displayed image. Although this
	' is always more aesthetically pleasing, in an IDE controls aren't so upgradeable, so
	' if the image changes on the toolbar, then the developer won't know to change the 
	' size of the control.
	' ********************************************************************************
	Protected Overrides Sub SetBoundsCore(ByVal x As Integer, ByVal y As Integer, ByVal width As Integer, ByVal height As Integer, ByVal specified As BoundsSpecified)
		' Until the images load during construction, requested sizes pass through. After that, the
		' size always equals the normal image. For example, with a 38x38 image, SetBounds(0, 0,
		' 100, 20) gives 38x38.
		If close_lg_normal Is Nothing Then
			MyBase.SetBoundsCore(x, y, width, height, specified)
		Else
			With close_lg_normal
				MyBase.SetBoundsCore(x, y, .Width, .Height, specified)
			End With
		End If
	End Sub
	' ***********************************************************************************
	' OnPaint
	'
	' Draws the image for the current state
	'
	' ***********************************************************************************
	Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
		MyBase.OnPaint(e)
		' Current repaints the last explicit state, so invalidation keeps the hover or pressed
		' look.
		DrawControl(e.Graphics, BriroZo.Enums.DrawStateEnum.Current)
	End Sub
	''' <summary>
	''' This draws at once, outside the paint cycle. The Graphics is created and disposed here.
	''' </summary>
	Protected Sub DrawControl(ByVal DrawState As BriroZo.Enums.DrawStateEnum)
		Dim g As Graphics
		g = Me.CreateGraphics
		DrawControl(g, DrawState)
		g.Dispose()
	End Sub
	Protected Sub DrawControl(ByVal g As Graphics, ByVal DrawState As BriroZo.Enums.DrawStateEnum)
		' A Static local in an instance method holds one state per button.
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

		' There is no run-time check here, so drawing also happens in the designer. All three
		' images must have loaded, because a Nothing image makes DrawImage throw.
		g.drawimage(img, 0, 0, img.width, img.height)
	End Sub
End Class
End Namespace
