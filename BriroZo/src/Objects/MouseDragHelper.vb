' Tracks a drag from a start point to a current point, which default to the cursor's screen
' position, and recomputes offset, distance and angle whenever either point is set. Setting the
' start also moves the current point onto it, so Reset zeroes the metrics and Update then measures
' from there.
Option Strict On
Option Explicit On

Imports System.Math
Imports System.Windows.Forms.Cursor

Namespace Objects

Public Class MouseDragHelper

#Region "Objects"

	Private _StartPoint As Point
	Private _CurrentPoint As Point
	Private _Offset As Point
	Private _Distance As Single
	Private _Angle As Single
	Public UserData As Object

#End Region

#Region "Constructors"

	Public Sub New()
		StartPoint = Position
	End Sub

	Public Sub New(ByVal X As Integer, ByVal Y As Integer)
		StartPoint = New Point(X, Y)
	End Sub

	Public Sub New(ByVal StartPoint As Point)
		Me.StartPoint = StartPoint
	End Sub

#End Region

#Region "Methods"

	Public Sub Update()
		CurrentPoint = Position
	End Sub

	Public Sub Update(ByVal CurrentX As Integer, ByVal CurrentY As Integer)
		CurrentPoint = New Point(CurrentX, CurrentY)
	End Sub

	Public Sub Update(ByVal CurrentPoint As Point)
		Me.CurrentPoint = CurrentPoint
	End Sub

	Public Sub Reset()
		StartPoint = Position
	End Sub

	Public Sub Reset(ByVal StartX As Integer, ByVal StartY As Integer)
		StartPoint = New Point(StartX, StartY)
	End Sub

	Public Sub Reset(ByVal StartPoint As Point)
		Me.StartPoint = StartPoint
	End Sub

	Private Sub UpdateMetrics()
		_Offset = New Point(_CurrentPoint.X - StartPoint.X, _CurrentPoint.Y - StartPoint.Y)
		' An offset of (3, 4) gives a distance of 5 and an angle of about 53.13.
		_Distance = CSng(Sqrt(CDbl(_Offset.X * _Offset.X + _Offset.Y * _Offset.Y)))
		' Atan2 yields -180 to 180 degrees, and adding 360 then taking Mod 360 maps this onto 0 up
		' to 360. So an offset of (0, -10) gives 270, which in screen coordinates, where Y grows
		' downward, is straight up.
		_Angle = CSng((Atan2(_Offset.Y, _Offset.X) * (180 / PI) + 360) Mod 360)
	End Sub

#End Region

#Region "Properties"

	Public Property StartPoint() As Point
		Get
			Return _StartPoint
		End Get
		Set(ByVal Value As Point)
			_StartPoint = Value
			_CurrentPoint = Value
			UpdateMetrics()
		End Set
	End Property

	Public Property CurrentPoint() As Point
		Get
			Return _CurrentPoint
		End Get
		Set(ByVal Value As Point)
			_CurrentPoint = Value
			UpdateMetrics()
		End Set
	End Property

	Public ReadOnly Property Offset() As Point
		Get
			Return _Offset
		End Get
	End Property

	Public ReadOnly Property Distance() As Single
		Get
			Return _Distance
		End Get
	End Property

	Public ReadOnly Property Angle() As Single
		Get
			Return _Angle
		End Get
	End Property

#End Region

End Class

End Namespace
