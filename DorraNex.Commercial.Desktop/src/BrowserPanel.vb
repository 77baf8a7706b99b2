' Shows a web page inside a closable banner panel, with an optional logo image to the left of the
' browser area. The shared weak-reference collection is keyed by URL, so both GetInstance
' overloads return the panel already open for a URL before building a new one. A new panel
' registers itself in that collection in its constructor, before it starts navigating.
Imports System.ComponentModel
Imports DorraNex.Panels

Partial Class BrowserPanel
    Inherits DorraNex.Panels.CloseButtonBannerPanelBase

    Private Enum ConfigPartEnum
        Title
        URL
        ShowImage
    End Enum

    Public Shared PanelWeakRefs As New BriroZo.Objects.WeakRefsCollection

    Public Shared Function GetInstance(ByVal ConfigString As String, Optional ByVal CurrentPanel As PanelBase = Nothing) As BrowserPanel
        ' The config string is pipe-separated in ConfigPartEnum order, title, URL and then
        ' ShowImage, so "Title|X|False" gives Title, URL "X" and ShowImage False; Boolean.Parse
        ' throws unless the third part reads True or False.
        Dim ConfigParts() As String = ConfigString.Split("|"c)

        Return BrowserPanel.GetInstance(ConfigParts(ConfigPartEnum.Title), ConfigParts(ConfigPartEnum.URL), Boolean.Parse(ConfigParts(ConfigPartEnum.ShowImage)), CurrentPanel)
    End Function

    Public Shared Function GetInstance(ByVal Title As String, ByVal URL As String, ByVal ShowImage As Boolean, Optional ByVal CurrentPanel As PanelBase = Nothing) As BrowserPanel
        Dim NewBrowserPanel As BrowserPanel = PanelWeakRefs.GetExistingReference(URL)

        If NewBrowserPanel Is Nothing Then
            NewBrowserPanel = New BrowserPanel(Title, URL, ShowImage, CurrentPanel)
        Else
            ' A reused panel only gets its new back-link; the Title and ShowImage passed here are
            ' ignored.
            NewBrowserPanel.PreviousPanel = CurrentPanel
        End If

        Return NewBrowserPanel
    End Function

    Private Sub New(ByVal Title As String, ByVal URL As String, Optional ByVal ShowImage As Boolean = True, Optional ByVal CurrentPanel As PanelBase = Nothing)
        MyBase.New(CurrentPanel)

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' A null or all-blank title leaves the designer's caption in place.
        If Not Title Is Nothing AndAlso Title.Trim.Length > 0 Then Me.Text = Title.Trim

        Me.URL = URL
        Me.ShowImage = ShowImage

        PanelWeakRefs.HoldReference(Me, URL)

        Me.browserMain.Navigate2(URL)
    End Sub

    <Browsable(True), DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible), System.ComponentModel.DefaultValue(True), EditorBrowsable(System.ComponentModel.EditorBrowsableState.Always)> _
    Public Property ShowImage() As Boolean
        Get
            Return LogoGraphic.Visible
        End Get
        Set(ByVal Value As Boolean)
            LogoGraphic.Visible = Value

            With Me.ipnlMain
                ' The browser area starts just right of the logo: with a logo 80 wide and a panel
                ' 600 wide, Left becomes 80 and Width becomes 520; hiding the logo gives Left 0
                ' and the full width.
                .Left = IIf(Value, LogoGraphic.Width, 0)
                .Width = Me.Width - .Left
            End With
        End Set
    End Property

    Public ReadOnly URL As String
End Class
