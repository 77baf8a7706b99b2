' A control with a lock toggle button and a reload button that raises events telling listeners to
' lock, unlock or refresh their data. The lock state is kept in m_btnReload.Enabled: locking
' disables Reload and shows the locked bitmap, and unlocking re-enables it. Reload raises
' ReloadThisPage and then always unlocks. Under DEBUG, Load fills both bitmaps from embedded
' resources, and the buttons show hint tooltips on click and mouse-up.
Imports DorraNex.Residential.History

Partial Public Class LocalHistoryButtons

#Region " Events "
    Public Event ToggleSheetLock As EventHandler
    Public Event ReloadThisPage As EventHandler
#End Region

#Region " Properties "

    Public WriteOnly Property ShowReloadButton() As Boolean
        Set(ByVal Value As Boolean)
            m_btnReload.Visible = Value
        End Set
    End Property

    Private m_ShowButtons As Boolean
    ''' <summary>
    ''' Sets Visible on both buttons together, so it overrides an earlier ShowReloadButton call.
    ''' </summary>
    Public WriteOnly Property ShowButtons() As Boolean
        Set(ByVal Value As Boolean)

            m_ShowButtons = Value

            m_btnToggleLock.Visible = m_ShowButtons
            m_btnReload.Visible = m_ShowButtons
        End Set
    End Property

#End Region

#Region " Methods "


    Private Sub LockControls()
        m_btnToggleLock.Image = m_LockedImage
        m_btnReload.Enabled = False
    End Sub

    Private Sub UnlockControls()
        m_btnToggleLock.Image = m_UnlockedImage
        m_btnReload.Enabled = True
    End Sub

#End Region

#Region " Event Delegates "

    ''' <summary>
    ''' An enabled Reload means the control is currently unlocked, so that branch locks.
    ''' </summary>
    Private Sub m_btnToggleLock_Click(ByVal sender As System.Object, ByVal Args As System.EventArgs) Handles m_btnToggleLock.Click
        ' Toggles first, so listeners handling ToggleSheetLock already see the new Reload state.
        If m_btnReload.Enabled Then
            LockControls()
        Else
            UnlockControls()
        End If

        ' let any listeners know they can disable their controls
        RaiseEvent ToggleSheetLock(Me, Args)
    End Sub

    Private Sub m_btnReload_Click(ByVal sender As System.Object, ByVal Args As System.EventArgs) Handles m_btnReload.Click
        ' let any listeners know they can refresh their data
        RaiseEvent ReloadThisPage(Me, Args)
        ' only after we are done reloading do we unlock for user changes
        UnlockControls()
    End Sub

#End Region

#Region " Simple Form "

    ''' <summary>
    ''' Assigned only in the DEBUG Load handler, and LockControls and UnlockControls swap them onto
    ''' the toggle button.
    ''' </summary>
    Private m_LockedImage As System.Drawing.Bitmap
    Private m_UnlockedImage As System.Drawing.Bitmap

#If DEBUG Then

    Private m_ShowSimpleButtons As Boolean
    Public WriteOnly Property ShowSimpleButtons() As Boolean
        Set(ByVal Value As Boolean)
            m_ShowSimpleButtons = Value
            ' True hides both buttons through ShowButtons, while False leaves their visibility
            ' unchanged.
            If m_ShowSimpleButtons Then
                ShowButtons = False
            End If
        End Set
    End Property


    Private Sub LocalHistoryButtons_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) _
            Handles MyBase.Load

        Dim t As Type = Me.GetType

        ' GetManifestResourceStream(Type, String) searches the base type's assembly and prefixes
        ' the name with the base type's namespace.
        m_LockedImage = New System.Drawing.Bitmap(t.BaseType.Assembly.GetManifestResourceStream(t.BaseType, "LockedToggle_Active.bmp"))
        m_btnToggleLock.Image = m_LockedImage

        m_UnlockedImage = New System.Drawing.Bitmap(t.BaseType.Assembly.GetManifestResourceStream(t.BaseType, "UnlockedToggle_Active.bmp"))

        m_btnToggleLock.Image = m_LockedImage

        ' The control starts with the locked image and only the toggle visible, and Reload stays
        ' enabled until LockControls runs.
        m_btnReload.Visible = False
        m_btnToggleLock.Visible = True
    End Sub

    Private Sub m_btnReload_ShowToolTip(ByVal sender As System.Object, ByVal Args As System.EventArgs) _
            Handles m_btnReload.Click
        ' Runs alongside m_btnReload_Click for the same Click, and the hint disappears after 1000
        ' ms.
        ToolTip1.Show("Return to original Center Line values", m_btnReload, 1000)
    End Sub

    Private Sub m_btnToggleLock_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) _
            Handles m_btnToggleLock.MouseUp

        ' Compares by reference against the cached bitmap, so the hint follows whichever image the
        ' last toggle set.
        If m_btnToggleLock.Image Is m_LockedImage Then
            ToolTip1.Show("Click to unlock Sketches and Calculators", m_btnToggleLock, 1000)
        Else
            ToolTip1.Show("Click to lock Sketches and Calculators", m_btnToggleLock, 1000)
        End If
    End Sub

#Else
    ' removed for release build - coz a release build is refusing to find our BMP files as an EmbeddedResource
#End If

#End Region

End Class
