Option Compare Text
Option Strict On
Option Explicit On


Partial Public Class ProgressDialog

#Region "Constructors and Destructors"

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#End Region

#Region "Properites"

    Public Property StatusMessage() As String
        Get
            Return lblStatus.Text
        End Get
        Set(ByVal Value As String)
            lblStatus.Text = Value
        End Set
    End Property

    ''' <summary>
    ''' If the new Maximum is below the current Value, the ProgressBar lowers Value to match.
    ''' </summary>
    Public Property ProgessBarMaximum() As Integer
        Get
            Return progStatus.Maximum
        End Get
        Set(ByVal Value As Integer)
            progStatus.Maximum = Value
        End Set
    End Property

    Public Property ProgressBarValue() As Integer
        Get
            Return progStatus.Value
        End Get
        Set(ByVal Value As Integer)
            ' A ProgressBar throws if Value falls outside Minimum..Maximum, so callers must set
            ' Maximum first.
            progStatus.Value = Value
        End Set
    End Property
#End Region

#Region "Public Methods"

    ''' <summary>
    ''' The bar wraps back to zero once it is full, so repeated calls with no known total keep it
    ''' moving.
    ''' </summary>
    Public Sub AdvanceProgressBar(ByVal amount As Integer)
        If progStatus.Value = progStatus.Maximum Then progStatus.Value = 0
        progStatus.Increment(amount)
    End Sub

#End Region

#Region "Event Oriented Fancy Stuff"

    Public Event DialogLaunch(ByVal sender As ProgressDialog, ByVal e As EventArgs)

    ''' <summary>
    ''' Activated fires every time the form regains focus. The Static flag is kept per instance, so
    ''' DialogLaunch is raised only on the first activation. Shown covers a screen with no window
    ''' manager, where a form is never activated.
    ''' </summary>
    Private Sub Dialog_Activate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated, MyBase.Shown

        Static ScreenSeenAlready As Boolean = False

        If ScreenSeenAlready Then Exit Sub
        ScreenSeenAlready = True
        RaiseEvent DialogLaunch(Me, e)

    End Sub

#End Region

End Class
