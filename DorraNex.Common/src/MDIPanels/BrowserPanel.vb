' Hosts a WebBrowser control inside an MDI panel, with a toolbar of back, forward, stop, reload,
' home, print and go buttons, an address box and a status label. Every navigation the panel starts
' goes through the URL property setter, which calls Navigate. The Navigating and Navigated events
' toggle the wait cursor and the buttons' enabled states, so the toolbar reflects whether a
' request is in progress. Menu commands for About and Exit are passed to the parent form as named
' commands.
Imports DorraNex.Common.Controls

Namespace MDIPanels
Public Class BrowserPanel
    Inherits MDIPanel

    ''' <summary>
    ''' Resolved once for the class and used as the home page by the parameterless constructor.
    ''' </summary>
    Private Shared BlankPage As String = AppPaths.OfflineFiles("blank.htm", False).FullName


    Public Sub New()
        Me.New(BlankPage)
    End Sub

    Public Sub New(ByVal URL As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        BriroZo.Utils.UI.Toolbars.RemoveRoundedCorners(BrowserToolStrip)
        ' Must follow InitializeComponent, because it writes to toolHome and starts navigation on
        ' WebBrowser.
        SetHomePage(URL)
    End Sub


#Region " Control Event Handlers "

    Private Sub WebBrowser_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles WebBrowser.GotFocus
        ' When the browser regains focus, the wait cursor is shown only if a page is still
        ' loading.
        Me.UseWaitCursor = WebBrowser.IsBusy
    End Sub

    Private Sub WebBrowser_Navigating(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserNavigatingEventArgs) Handles WebBrowser.Navigating
        ' WebBrowser is starting a new page request
        Me.UseWaitCursor = True
        ' The toolbar keeps the normal cursor while the rest of the panel shows the wait cursor.
        BrowserToolStrip.UseWaitCursor = False
        toolStop.Enabled = True
        toolGo.Enabled = False
        toolBack.Enabled = False
        toolForward.Enabled = False
    End Sub

    Private Sub WebBrowser_Navigated(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserNavigatedEventArgs) Handles WebBrowser.Navigated
        Me.UseWaitCursor = False
        With WebBrowser
            ' After each navigation, the address box is overwritten with the browser's actual
            ' address, replacing what was typed.
            tbAddress.Text = .Url.ToString()
            toolStop.Enabled = False
            toolGo.Enabled = True
            toolBack.Enabled = .CanGoBack
            toolForward.Enabled = .CanGoForward
            ' Falls back to a fixed banner when there is no document or the page title is empty.
            If .Document Is Nothing OrElse .Document.Title.Length = 0 Then
                MainBanner.Text = "Web Browser"
            Else
                MainBanner.Text = .Document.Title
            End If
        End With
    End Sub

    Private Sub WebBrowser_StatusTextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles WebBrowser.StatusTextChanged
        ' Display status of the WebBrowser
        lblStatus.Text = WebBrowser.StatusText
    End Sub

    Private Sub ToolStrip1_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles BrowserToolStrip.ItemClicked
        With WebBrowser
            ' Select Case True runs the first case whose identity test on the clicked item holds.
            Select Case True
                Case e.ClickedItem Is toolBack
                    .GoBack()

                Case e.ClickedItem Is toolForward
                    .GoForward()

                Case e.ClickedItem Is toolStop
                    .Stop()
                    ' Applies the same toolbar and cursor reset as the Navigated handler, so the
                    ' panel doesn't stay in its loading state after a stop.
                    Me.UseWaitCursor = False
                    toolStop.Enabled = False
                    toolGo.Enabled = True
                    toolBack.Enabled = .CanGoBack
                    toolForward.Enabled = .CanGoForward

                Case e.ClickedItem Is toolReload
                    .Refresh()

                Case e.ClickedItem Is toolHome
                    ' The home address is read back from the tooltip, where SetHomePage stored it;
                    ' assigning URL starts navigation.
                    URL = toolHome.ToolTipText

                Case e.ClickedItem Is toolPrint
                    .ShowPrintDialog()

                Case e.ClickedItem Is toolGo
                    URL = tbAddress.Text

            End Select
        End With
    End Sub

#End Region


#Region " Address Textbox Handlers "

    Private Sub tstbAddress_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbAddress.Enter
        tbAddress.SelectAll()
    End Sub

    Private Sub tstbAddress_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tbAddress.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            ' Enter in the address box navigates to the typed text, just like the Go button.
            e.Handled = True
            URL = tbAddress.Text
        End If
    End Sub

    Private Sub tstbAddress_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbAddress.KeyPress
        ' The matching carriage-return character is also marked handled, so the text box doesn't
        ' process it.
        If (e.KeyChar = Chr(13)) Then
            e.Handled = True
        End If
    End Sub

#End Region


#Region " Menu Command Handlers "
    Private Sub mcmdAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mcmdAbout.Click
        ParentForm.OnProcessCommand("ShowAbout", Nothing)
    End Sub

    Private Sub mcmdClosePanel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mcmdClosePanel.Click
        Me.ClosePanel()
    End Sub

    Private Sub mcmdExitApp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mcmdExitApp.Click
        ParentForm.OnProcessCommand("ExitApp", Nothing)
    End Sub

#End Region


#Region " Properties & Private Sub-routines "

    Public Property URL() As String
        Get
            ' Returns the browser's current address, not necessarily the last value assigned.
            Return WebBrowser.Url.ToString
        End Get
        Set(ByVal value As String)
            WebBrowser.Navigate(value)
        End Set
    End Property

    Private Sub SetHomePage(ByVal URL As String)
        ' The Home button's tooltip stores the home address that the Home click handler reads
        ' back.
        toolHome.ToolTipText = URL
        Me.URL = URL
    End Sub

#End Region

End Class
End Namespace
