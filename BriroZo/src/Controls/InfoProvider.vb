' Small control that draws a help image and shows a message box when the image is clicked.
' UpdateImageRect recomputes ImageRect whenever the size or ImageAlign changes. ImageRect is both
' where OnPaint draws the image and the area that OnMouseDown tests clicks against. Message
' becomes the box's text and Text its title.
Namespace Controls
Partial Public Class InfoProvider : Inherits Control

    Public Sub New()
        MyBase.new()
        ' The transparent back color set next needs SupportsTransparentBackColor, and UserPaint
        ' routes painting to the OnPaint here.
        Me.SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        Me.SetStyle(ControlStyles.UserPaint, True)

        MyBase.BackColor = Color.Transparent

    End Sub

    Protected Overloads Overrides Sub OnSizeChanged(ByVal e As System.EventArgs)
        MyBase.OnSizeChanged(e)
        UpdateImageRect()
    End Sub

    ''' <summary>
    ''' Both colors are shadowed as read-only Transparent and hidden from the designer, the property
    ''' grid and IntelliSense; the base BackColor set in the constructor is the one the control
    ''' actually uses.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
    System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)> _
    Public Shadows ReadOnly Property Forecolor() As Color
        Get
            Return Color.Transparent
        End Get
    End Property

    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
    System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)> _
    Public Shadows ReadOnly Property BackColor() As Color
        Get
            Return Color.Transparent
        End Get
    End Property

    Private _ImageAlign As System.Drawing.ContentAlignment = ContentAlignment.MiddleCenter
    Public Property ImageAlign() As ContentAlignment
        Get
            Return _ImageAlign
        End Get
        Set(ByVal Value As ContentAlignment)
            _ImageAlign = Value
            UpdateImageRect()
        End Set
    End Property

    ''' <summary>
    ''' The designer finds this and ResetImageAlign by name, so MiddleCenter is never written into
    ''' designer code.
    ''' </summary>
    Private Function ShouldSerializeImageAlign() As Boolean
        Return _ImageAlign <> ContentAlignment.MiddleCenter
    End Function

    Public Sub ResetImageAlign()
        ImageAlign = ContentAlignment.MiddleCenter
    End Sub

    ''' <summary>
    ''' Fixed per instance from the Help_Mark resource; no property changes it.
    ''' </summary>
    Private Image As System.Drawing.Image = My.Resources.Help_Mark
    Private ImageRect As System.Drawing.Rectangle

    Protected Overloads Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        e.Graphics.DrawImage(Image, ImageRect)
    End Sub

    Private _Message As String = String.Empty
    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Always), _
     System.ComponentModel.Browsable(True), _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible), _
     System.ComponentModel.DefaultValue("")> _
    Public Property Message() As String
        Get
            Return _Message
        End Get
        Set(ByVal Value As String)
            _Message = Value
        End Set
    End Property
    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Always), _
    System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible), _
    System.ComponentModel.Browsable(True), _
    System.ComponentModel.DefaultValue("Information")> _
    Public Overrides Property Text() As String
        Get
            Return MyBase.Text
        End Get
        Set(ByVal Value As String)
            MyBase.Text = Value
        End Set
    End Property

    ''' <summary>
    ''' Only a press inside ImageRect opens the box; presses elsewhere on the control do nothing. An
    ''' empty Message gives a box with no text.
    ''' </summary>
    Protected Overloads Overrides Sub OnMouseDown(ByVal e As System.Windows.Forms.MouseEventArgs)
        If ImageRect.Contains(e.Location) Then
            MsgBox(Message, MsgBoxStyle.Information, Text)
        End If
    End Sub

End Class
End Namespace
