Imports AxActiveBarLibrary
Imports ActiveBarLibrary
Imports BriroZo
Imports BriroZo.Win32API

''' <summary>
''' User control that drives a supplied ActiveBar. Its own hidden _CommonActiveBar holds shared
''' tools that are copied into bands on demand.
''' </summary>
Public Class ActiveBarHelper
    'helps work woth the activebar
    'attached to a specific control on design time
    'but usually not necessary on design time

    Private WithEvents _HelpedActiveBar As AxActiveBarLibrary.AxActiveBar
    Private _MainBand As ActiveBarLibrary.Band

    Public Event ToolClicked(ByVal sender As Object, ByVal e As ABHelperClickEventArgs)

    Public ReadOnly Property HelpedActiveBar() As AxActiveBarLibrary.AxActiveBar
        Get
            Return _HelpedActiveBar
        End Get
    End Property

    Public Sub New(ByVal HelpedActiveBar As AxActiveBarLibrary.AxActiveBar, Optional ByVal ContainingControl As Control = Nothing)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Must be set before AddBand, because AddBand works on HelpedActiveBar. Every instance
        ' therefore starts with a band named "Main".
        _HelpedActiveBar = HelpedActiveBar

        _MainBand = AddBand("Main")
        If Not ContainingControl Is Nothing Then
            Attach(ContainingControl)
        End If
        _HelpedActiveBar.Visible = True
    End Sub

    Public Sub Attach(ByVal ParentControl As Control)
        With HelpedActiveBar

            ' Errors from Detach are ignored, so Attach works whether or not the bar is
            ' already attached.
            Try
                .Detach()
            Catch
            End Try

            ' Reading Handle creates the parent's window handle if it does not exist yet.
            .AttachEx(ParentControl.Handle.ToInt32)
        End With

    End Sub

    Public Function AddBand(ByVal BandName As String) As ActiveBarLibrary.Band
        Dim NewBand As ActiveBarLibrary.Band
        NewBand = HelpedActiveBar.Bands.Add(BandName)
        With NewBand
            .DisplayHandles = False
            .DockingArea = ActiveBarLibrary.DockingArea.DDDABottom
            .Wrappable = True
            ' This replaces all band flags with DDBFStretch alone.
            .Flags = ABBandFlags.DDBFStretch
        End With
        Return NewBand
    End Function

    ReadOnly Property CommonActiveBar() As AxActiveBarLibrary.AxActiveBar
        Get
            Return _CommonActiveBar
        End Get
    End Property

    ReadOnly Property Bands() As Bands
        Get
            Return HelpedActiveBar.Bands
        End Get
    End Property

    ''' <summary>
    ''' A band by index or key.
    ''' </summary>
    ReadOnly Property Bands(ByVal IndexKey As Object) As ActiveBarLibrary.Band
        Get
            Return HelpedActiveBar.Bands.Item(IndexKey)
        End Get
    End Property

    Private m_EventArgs As ABHelperClickEventArgs
    ''' <summary>
    ''' WM_USER, the first value of the private message range.
    ''' </summary>
    Private Const UM_TOOLCLICKED As Integer = &H400

    Public Class ABHelperClickEventArgs
        Inherits EventArgs

        Public ReadOnly Tool As ActiveBarLibrary.Tool

        Sub New(ByVal ClickedTool As ActiveBarLibrary.Tool)
            Tool = ClickedTool
        End Sub
    End Class

    ''' <summary>
    ''' The tool is stored and the raise is posted to this control's thread (BeginInvoke), so
    ''' ToolClicked is raised from its message loop instead of inside the ActiveBar callback.
    ''' </summary>
    Private Sub HelpedActiveBar_ClickEvent(ByVal sender As Object, ByVal e As AxActiveBarLibrary.IActiveBarEvents_ClickEvent) Handles _HelpedActiveBar.ClickEvent
        'because event was raised using DOE from another thread
        m_EventArgs = New ABHelperClickEventArgs(e.tool)

        ' BeginInvoke returns immediately. The event is raised only when this control's
        ' message loop runs the posted call.
        ' The helper is not placed on a form, so its own handle is made here, as reading Handle did.
        If Not IsHandleCreated Then CreateHandle()
        BeginInvoke(New MethodInvoker(AddressOf RaiseToolClicked))
    End Sub

    Private Sub RaiseToolClicked()
        RaiseEvent ToolClicked(Me, m_EventArgs)
    End Sub

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        Select Case m.Msg
            Case UM_TOOLCLICKED
                'handle "user messages" sent from background thread
                RaiseEvent ToolClicked(Me, m_EventArgs)
                m.Result = IntPtr.Zero
            Case Else
                ' All other messages keep the normal UserControl handling.
                MyBase.WndProc(m)
        End Select

    End Sub

    ReadOnly Property MainBand() As ActiveBarLibrary.Band
        Get
            Return _MainBand
        End Get
    End Property


    ReadOnly Property Tools(ByVal BandName As String, ByVal IndexKey As Object) As ActiveBarLibrary.Tool
        Get
            Return Bands(BandName).Tools.Item(IndexKey)
        End Get
    End Property

    ReadOnly Property Tools(ByVal IndexKey As Object) As ActiveBarLibrary.Tool
        Get
            Return MainBand.Tools.Item(IndexKey)
        End Get
    End Property

    ReadOnly Property CommonTools(ByVal IndexKey As Object) As ActiveBarLibrary.Tool
        Get
            Return CommonActiveBar.Tools.Item(IndexKey)
        End Get
    End Property

    ''' <summary>
    ''' Tools are appended to the main band in the order given.
    ''' </summary>
    Sub AddCommonTools(ByVal ParamArray ToolNames() As String)
        AddCommonTools(MainBand, ToolNames)
    End Sub

    Sub AddCommonTools(ByVal Band As ActiveBarLibrary.Band, ByVal ParamArray ToolNames() As String)
        'note to situate correctly tools ordered ass
        'else just add at the end
        Dim ToolName As String
        For Each ToolName In ToolNames
            AddCommonTool(Band, ToolName)
        Next
    End Sub

    Function AddCommonTool(ByVal ToolName As String, Optional ByVal Position As Integer = -1) As ActiveBarLibrary.Tool
        Return AddCommonTool(MainBand, ToolName, Position)
    End Function

    ''' <summary>
    ''' The shared source tool is left disabled at run time and enabled at design time. The copy
    ''' placed in the band is always enabled. A Position of -1 appends at the end.
    ''' </summary>
    Function AddCommonTool(ByVal Band As ActiveBarLibrary.Band, ByVal ToolName As String, Optional ByVal Position As Integer = -1) As ActiveBarLibrary.Tool
        Dim FromTool As ActiveBarLibrary.Tool = CommonTools(ToolName)
        'enable or disable according to run or design time
        FromTool.Enabled = Utils.isDesignTime

        If Position = -1 Then
            Position = Band.Tools.Count()
        End If

        'copy to main band
        Band.Tools.Insert(Position, FromTool)
        'set the tool alway enabled on run time
        Dim BandTool As ActiveBarLibrary.Tool = Band.Tools.Item(ToolName)
        BandTool.Enabled = True
        Return BandTool
    End Function


    ''' <summary>
    ''' Only the helped bar is recalculated and repainted. The base Refresh of this control is
    ''' not called.
    ''' </summary>
    Public Overloads Overrides Sub Refresh()
        With HelpedActiveBar
            .RecalcLayout()
            .Refresh()
        End With
    End Sub

#Region "Enumerations"
    'these could go to public enumerations
    'which may help avoid late binding
    Public Enum ABSetPictureIndex
        Normal
        Pressed
        MouseHover
        Disabled
    End Enum

    ''' <summary>
    ''' Bit values, meant to be combined with Or.
    ''' </summary>
    Public Enum ABBandFlags
        DDBFDockLeft = &H1
        DDBFDockTop = &H2
        DDBFDockRight = &H4
        DDBFDockBottom = &H8
        DDBFFloat = &H10
        DDBFCustomize = &H20
        DDBFHide = &H40
        DDBFDetach = &H80
        DDBFFixed = &H100
        DDBFStretch = &H200
    End Enum
#End Region
End Class
