' Plain numeric helpers for clamping, inclusive range checks and parity, plus a nested Trig class
' that converts between degrees and radians and between x/y offsets and angle/radius pairs. Every
' Trig angle taken in or returned is in degrees; each method converts to radians internally
' through Single ratios, and every GetAngle overload passes its result through AbsAngle so it
' lands in 0 up to but not including 360.
Option Explicit On
Option Infer Off
Namespace Utils
Public NotInheritable Class Math
#Region "Private Constructor"
    Private Sub New()
        'Static class
    End Sub
#End Region
#Region "Public Functions"
#Region "Number Range Operations"

    ''' <summary>
    ''' MaxValue is applied first, then MinValue, so if MinValue exceeds MaxValue the result is
    ''' MinValue; Clamp(15, 10, 0) gives Min(15,10)=10, then Max(10,0)=10.
    ''' </summary>
    Public Shared Function Clamp(ByVal Value As Double, ByVal MaxValue As Double, ByVal MinValue As Double) As Double
        Return System.Math.Max(System.Math.Min(Value, MaxValue), MinValue)
    End Function

    Public Shared Function Clamp(ByVal Value As Long, ByVal MaxValue As Long, ByVal MinValue As Long) As Long
        Return System.Math.Max(System.Math.Min(Value, MaxValue), MinValue)
    End Function

    ''' <summary>
    ''' Both bounds are inclusive, so a Value equal to Min or Max returns True; with ThrowException
    ''' set, an out-of-range value throws instead of returning False.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Public Shared Function IsInRange(ByVal Value As Double, ByVal Min As Double, ByVal Max As Double, Optional ByVal ThrowException As Boolean = False)
        If (Value < Min) OrElse (Value > Max) Then
            If ThrowException Then
                Throw New ArgumentOutOfRangeException
            Else
                Return False
            End If
        Else
            Return True
        End If
    End Function

#End Region

    ''' <summary>
    ''' Mod keeps the sign of Value, so -3 Mod 2 is -1, not 0, and negative odd numbers are still
    ''' reported as odd.
    ''' </summary>
    Public Shared Function IsEven(ByVal Value As Long) As Boolean
        Return (Value Mod 2 = 0)
    End Function

    Public Shared Function IsOdd(ByVal Value As Long) As Boolean
        Return Not IsEven(Value)
    End Function
#End Region

    Public NotInheritable Class Trig
#Region "Private Variables"
        ''' <summary>
        ''' Both ratios are Single, so every conversion through Deg2Rad or Rad2Deg carries Single
        ''' precision even when a Double is passed in.
        ''' </summary>
        Private Shared ReadOnly D2RRatio As Single = System.Math.PI / 180.0!
        Private Shared ReadOnly R2DRatio As Single = 180.0! / System.Math.PI
        Private Sub New()
        End Sub
#End Region
#Region "Public Functions"
#Region "General conversions"

        Public Shared Function Deg2Rad(ByVal Degrees As Single) As Single
            Return Degrees * D2RRatio
        End Function

        Public Shared Function Rad2Deg(ByVal Radians As Single) As Single
            Return Radians * R2DRatio
        End Function

#End Region
#Region "2D orientation information"

        ''' <summary>
        ''' Mod keeps the sign, so a negative remainder is shifted up one turn: -30 becomes 330, and
        ''' 725 becomes 5.
        ''' </summary>
        Public Shared Function AbsAngle(ByVal Degrees As Single) As Single
            Degrees = Degrees Mod 360.0!
            If Degrees < 0 Then Degrees += 360.0!
            Return Degrees
        End Function

        ''' <summary>
        ''' Atan2 takes Y before X; for X=0, Y=-1 it yields -90 degrees, which AbsAngle turns into
        ''' 270.
        ''' </summary>
        Public Shared Function GetAngle(ByVal X As Double, ByVal Y As Double) As Double
            Return AbsAngle(Rad2Deg(CSng(System.Math.Atan2(Y, X))))
        End Function

        Public Shared Function GetAngle(ByVal S As SizeF) As Double
            Return AbsAngle(Rad2Deg(System.Math.Atan2(S.Height, S.Width)))
        End Function

        Public Shared Function GetAngle(ByVal P As PointF) As Double
            Return AbsAngle(Rad2Deg(System.Math.Atan2(P.Y, P.X)))
        End Function

        Public Shared Function GetAngle(ByVal Origin As PointF, ByVal P As PointF) As Double
            Return AbsAngle(Rad2Deg(System.Math.Atan2(P.Y - Origin.Y, P.X - Origin.X)))
        End Function

        ''' <summary>
        ''' For X=3, Y=4 the result is sqrt(9+16)=5.
        ''' </summary>
        Public Shared Function GetRadius(ByVal X As Double, ByVal Y As Double) As Double
            Return System.Math.Sqrt((X ^ 2) + (Y ^ 2))
        End Function

        Public Shared Function GetRadius(ByVal S As SizeF) As Double
            Return GetRadius(S.Width, S.Height)
        End Function

        Public Shared Function GetRadius(ByVal P As PointF) As Double
            Return GetRadius(P.X, P.Y)
        End Function

        Public Shared Function GetRadius(ByVal Origin As PointF, ByVal P As PointF) As Double
            Return GetRadius(P.X - Origin.X, P.Y - Origin.Y)
        End Function


        Public Shared Function GetDistance(ByVal P1 As PointF, ByVal P2 As PointF) As Double
            Return GetRadius(P1.X - P2.X, P1.Y - P2.Y)
        End Function

#End Region
#Region "Formulaic reversals for angle and radius"

        ''' <summary>
        ''' Inverts tan(angle)=Y/X; where the tangent is zero, as at 0 degrees, the division yields
        ''' infinity, or NaN when Y is also zero.
        ''' </summary>
        Public Shared Function GetX(ByVal Angle As Double, ByVal Y As Double) As Double
            Dim AngleInRad As Double = Deg2Rad(CSng(Angle))
            Return Y / System.Math.Tan(AngleInRad)
        End Function

        Public Shared Function GetY(ByVal Angle As Double, ByVal X As Double) As Double
            Dim AngleInRad As Double = Deg2Rad(CSng(Angle))
            Return X * System.Math.Tan(AngleInRad)
        End Function

        ''' <summary>
        ''' For 90 degrees and radius 2 the width is about 0 and the height 2, the tiny width coming
        ''' from Single rounding of the angle.
        ''' </summary>
        Public Shared Function GetXY(ByVal Angle As Double, Optional ByVal Radius As Double = 1.0) As SizeF
            Dim AngleInRad As Double = Deg2Rad(CSng(Angle))
            Dim Output As New SizeF( _
                    CSng(System.Math.Cos(AngleInRad) * Radius), _
                    CSng(System.Math.Sin(AngleInRad) * Radius) _
                )
            Return Output
        End Function

#End Region
#Region "Other Math"

        ''' <summary>
        ''' The offset runs from P1 to P2: P1 (1,2) and P2 (4,6) give width 3, height 4.
        ''' </summary>
        Public Shared Function GetOffset(ByVal P1 As Point, ByVal P2 As Point) As SizeF
            Return New SizeF(P2.X - P1.X, P2.Y - P1.Y)
        End Function
#End Region
#End Region
    End Class
End Class
End Namespace
