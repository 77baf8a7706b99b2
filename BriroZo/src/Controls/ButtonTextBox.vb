' Combines an inner text box and a button into one control whose height always follows the text
' box and whose width is the text box plus the button, less one pixel. A button click is raised as
' ButtonClicked with new HandledEventArgs, and each edit in the text box is raised as this
' control's own TextChanged. Text, ButtonImage and the two tooltip properties read and write the
' inner controls directly.
Option Compare Text
Option Explicit On
Option Strict On

Imports BriroZo.BriroZoEventArgs

Namespace Controls
Public Class ButtonTextBox

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Public Event ButtonClicked(ByVal sender As Object, ByVal e As HandledEventArgs)
    ''' <summary>
    ''' Overridable hook, so a derived control can act before raising ButtonClicked or instead of
    ''' raising it.
    ''' </summary>
    Protected Overridable Sub OnButtonClicked(ByVal e As HandledEventArgs)
        RaiseEvent ButtonClicked(Me, e)
    End Sub

    Protected Overrides Sub SetBoundsCore(ByVal x As Integer, ByVal y As Integer, ByVal width As Integer, ByVal height As Integer, ByVal specified As System.Windows.Forms.BoundsSpecified)
        ' The requested height is ignored and replaced by the text box height. A layout asking for
        ' 40 pixels around a 20-pixel text box still gets 20.
        MyBase.SetBoundsCore(x, y, width, Me.tbMain.Height, specified)
    End Sub

    Private Sub tbMain_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbMain.Resize
        With Me.tbMain
            ' The width is the text box plus the button minus one, so the two overlap by one
            ' pixel. A 100-pixel box and a 22-pixel button give a client area 121 wide.
            Me.ClientSize = New Size(.Width + Me.cbtnMain.Width - 1, .Height)
        End With
    End Sub

    Private Sub cbtnMain_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbtnMain.Click
        OnButtonClicked(New HandledEventArgs())
    End Sub

    <System.ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Always), _
     System.ComponentModel.Browsable(True), _
     System.ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Overrides Property Text() As String
        Get
            ' Both getter and setter trim, so " x " is stored and returned as "x". Assigning
            ' Nothing throws in the setter.
            Return Me.tbMain.Text.Trim()
        End Get
        Set(ByVal Value As String)
            tbMain.Text = Value.Trim()
        End Set
    End Property

    Public Property ButtonImage() As Image
        Get
            Return cbtnMain.Image
        End Get
        Set(ByVal Value As Image)
            cbtnMain.Image = Value
        End Set
    End Property

    ''' <summary>
    ''' Designer convention: the image goes into generated code only when one is set, and
    ''' ResetButtonImage puts it back to Nothing.
    ''' </summary>
    Private Function ShouldSerializeButtonImage() As Boolean
        Return ButtonImage IsNot Nothing
    End Function

    Public Sub ResetButtonImage()
        ButtonImage = Nothing
    End Sub

    Public Property ButtonToolTip() As String
        Get
            Return ttMain.GetToolTip(cbtnMain)
        End Get
        Set(ByVal Value As String)
            ttMain.SetToolTip(cbtnMain, Value)
        End Set
    End Property

    Public Property TextBoxToolTip() As String
        Get
            Return ttMain.GetToolTip(tbMain)
        End Get
        Set(ByVal Value As String)
            ttMain.SetToolTip(tbMain, Value)
        End Set
    End Property

    Private Sub tbMain_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbMain.TextChanged
        ' Raises this control's TextChanged for every change made in the inner box.
        MyBase.OnTextChanged(e)
    End Sub
End Class
End Namespace
