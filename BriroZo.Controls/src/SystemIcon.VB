#Region "IMPORTS"
Imports System.ComponentModel
#End Region

''' <summary>
''' This control enables us to display a system icon on our form.
''' </summary>
Partial Public Class SystemIcon
#Region "VARIABLE DEFENITIONS"
    ' Enumeration to keep track which icon is to be displayed.
    ''' <summary>
    ''' The enumeration specifies all the possible icons available as System Icons and which one to display on the UI.
    ''' </summary>
    ''' <remarks>This is an enumerated list of the available icon types.</remarks>
    Public Enum IconTypeEnum
        ''' <summary>
        ''' If set, the Application icon is shown.
        ''' </summary>
        Application = 0
        ''' <summary>
        ''' If set, the Asterisk icon is displayed.
        ''' </summary>
        Asterisk
        ''' <summary>
        ''' If set, The Error icon is shown.
        ''' </summary>
        [Error]
        ''' <summary>
        ''' If set, The Exclamation icon is shown.
        ''' </summary>
        Exclamation
        ''' <summary>
        ''' If set, the Hand icon is shown
        ''' </summary>
        Hand
        ' Icon is for Information.
        ''' <summary>
        ''' If set, the Information icon is shown.
        ''' </summary>
        Information
        ''' <summary>
        ''' If set, the Question icon is shown.
        ''' </summary>
        Question
        ''' <summary>
        ''' If set, the Warning icon is shown.
        ''' </summary>
        Warning
        ''' <summary>
        ''' If set, the WinLogo icon is shown.
        ''' </summary>
        WinLogo
    End Enum

    ' VARIABLES WHICH STORE THE PROPERTY VALUES
    Private _IconType As SystemIcon.IconTypeEnum
    Private _Icon As Icon


#End Region
#Region "CONSTRUCTOR"

    ''' <summary>
    ''' The constructor for this object.  It initializes all components and sets the correct icon.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Set IconType to inform user
        IconType = IconTypeEnum.Information
    End Sub 'New

#End Region
#Region "PROPERTIES"
    ''' <summary>
    ''' This read/write property sets and gets the image to be shown on the face of the icon.  
    ''' </summary>
    ''' <value>The following values may be specified:
    ''' 
    ''' Application 	- Application icon
    ''' Asterisk 	- Asterisk icon
    ''' Error 	- Error icon
    ''' Exclamation 	- Exclamation icon
    ''' Hand 	- Hand icon
    ''' Information 	- Information icon
    ''' Question 	- Question icon
    ''' Warning 	- Warning icon
    ''' WinLogo 	- WinLogo icon
    ''' </value>
    Public Property IconType() As IconTypeEnum
        Get
            ' Return the current icon type.
            Return _IconType
        End Get
        Set(ByVal Value As IconTypeEnum)
            ' Set the icon type.
            _IconType = Value

            ' Select the correct icon
            Select Case _IconType
                Case IconTypeEnum.Application
                    _Icon = SystemIcons.Application
                Case IconTypeEnum.Asterisk
                    _Icon = SystemIcons.Asterisk
                Case IconTypeEnum.Error
                    _Icon = SystemIcons.Error
                Case IconTypeEnum.Exclamation
                    _Icon = SystemIcons.Exclamation
                Case IconTypeEnum.Hand
                    _Icon = SystemIcons.Hand
                Case IconTypeEnum.Information
                    _Icon = SystemIcons.Information
                Case IconTypeEnum.Question
                    _Icon = SystemIcons.Question
                Case IconTypeEnum.Warning
                    _Icon = SystemIcons.Warning
                Case IconTypeEnum.WinLogo
                    _Icon = SystemIcons.WinLogo
            End Select

            ' Repaint the control
            Invalidate()
        End Set 'Set Method
    End Property 'IconType

    ' SERIALISATION METHODS
    ''' <summary>
    ''' Use this method to determine if the IconType property should be persisted in the code.
    ''' </summary>
    ''' <returns>If this method returns False, the development environment does 
    ''' not persist the value.  If this method returns True, 
    ''' the development environment persists the value in code.</returns>
    Private Function ShouldSerializeIconType() As Boolean
        Return Not (_IconType = IconTypeEnum.Information)
    End Function 'ShouldSerializeIconType

    ''' <summary>
    ''' Use this method to reset the IconType property to its default value.
    ''' </summary>
    Public Sub ResetIconType()
        IconType = IconTypeEnum.Information
    End Sub 'ResetIconType

#End Region
#Region "METHODS"
    ''' <summary>
    ''' Overrides the OnPaint method
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        MyBase.OnPaint(e)
        ' Repaint the icon
        e.Graphics.DrawIcon(_Icon, 0, 0)
    End Sub 'OnPaint

    Protected Overrides Sub SetBoundsCore( _
        ByVal x As Integer, _
        ByVal y As Integer, _
        ByVal width As Integer, _
        ByVal height As Integer, _
        ByVal specified As BoundsSpecified)

        ' Ignore all imposed sizing and set sizing based upon icon size
        MyBase.SetBoundsCore(x, y, _
          _Icon.Width, _Icon.Height, _
          specified Or BoundsSpecified.Width Or BoundsSpecified.Height)

    End Sub 'SetBoundsCore
#End Region
End Class 'SystemIcon
