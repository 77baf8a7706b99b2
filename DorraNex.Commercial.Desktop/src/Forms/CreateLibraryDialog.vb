' Lets the user name a new library, optionally copied from an existing one, and adds it to
' MainLibrariesCollection. Callers use the shared Display method, which builds the dialog, shows
' it modally and returns the created library only when the dialog closes with OK. The Create
' button adds the library and sets DialogResult, which ends the modal loop. Cancel, or a declined
' retry, closes it with Cancel. Window size and position are restored on construction and saved on
' closing.
Option Compare Text

Namespace Forms
Partial Class CreateLibraryDialog

#Region " Globals "
    Public NewLibrary As Objects.Library

#End Region

    ''' <summary>
    ''' Position is passed unchanged to MainLibrariesCollection.Add. The Using block disposes the
    ''' dialog once NewLibrary has been read, so the returned library is all the caller keeps.
    ''' </summary>
    Public Shared Function Display(Optional ByVal Position As Integer = 0) As Objects.Library
        Using ctrl As New CreateLibraryDialog(Position)
            If ctrl.ShowDialog() = DialogResult.OK Then
                Return ctrl.NewLibrary
            Else
                Return Nothing
            End If
        End Using
    End Function

    ''' <summary>
    ''' Private, so the dialog can only be opened through Display.
    ''' </summary>
    Private Sub New(Optional ByVal Position As Integer = 0)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        BriroZo.Utils.UI.Forms.WindowStateManager.Load(Me, BriroZo.Utils.UI.Forms.WindowStateManager.WindowStateSaveType.SizeAndPosition, True)
        ' These limits are set after the saved window state is loaded, so a restored size is
        ' clamped to between 350x250 and 780x500.
        Me.MaximumSize = New Size(780, 500)
        Me.MinimumSize = New Size(350, 250)

        Me.m_Position = Position

    End Sub

    Private m_Position As Integer

    Private Sub CreateLibraryDialog_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        ' Starts cleared and is set only after a successful Add.
        Me.NewLibrary = Nothing

        ' Index 0 holds a plain string placeholder, so every real library sits at index 1 or
        ' above. SelectedLibrary relies on this to map index 0 to Nothing, which Add receives as
        ' "no library to copy".
        With Me.cbLibrary
            .Items.Clear()
            ' None option in case user doesn't want to copy an existing library
            .Items.Add("None [Empty]")

            Dim [Lib] As Objects.Library
            For Each [Lib] In MainLibrariesCollection
                .Items.Add([Lib])
            Next

            .SelectedIndex = 0
        End With

    End Sub

    Public ReadOnly Property SelectedLibrary As Objects.Library
        Get
            With Me.cbLibrary
                If .SelectedIndex = 0 Then
                    Return Nothing
                Else
                    Return CType(.SelectedItem, Objects.Library)
                End If
            End With
        End Get
    End Property

    Public ReadOnly Property LibraryName As String
        Get
            Return Me.tbLibraryName.Text.Trim()
        End Get
    End Property

    Private Sub tbLibraryName_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles tbLibraryName.TextChanged

        EnableControls()

    End Sub

    Private Sub EnableControls()

        ' The name is trimmed, so a name of only spaces, such as "   ", has length 0 and keeps
        ' Create disabled.
        Me.btnCreate.Enabled = (Me.LibraryName.Length > 0)

    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click

        Me.NewLibrary = Nothing
        Me.DialogResult = DialogResult.Cancel

    End Sub

    Private Sub btnCreate_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCreate.Click

        ' Only a copy asks for confirmation. Answering No returns with the dialog still open and
        ' nothing added.
        If Me.SelectedLibrary IsNot Nothing Then
            If MsgBox("You have chosen to copy a library.  This may take a long time." & vbNewLine & vbNewLine & _
                "Depending on the size of the library you have chosen to copy, this process can take" & vbNewLine & _
                "anywhere from a few seconds to several minutes.  During this process the application" & vbNewLine & _
                "may seem unresponsive. However it is working in the background and control will again" & vbNewLine & _
                "be restored when the process is complete." & vbNewLine & vbNewLine & _
                "Would you like to continue?" _
                , MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Process may take a long time - Proceed?") = MsgBoxResult.No Then
                Return
            End If
        End If

        Try
            Me.NewLibrary = MainLibrariesCollection.Add(Me.LibraryName, Me.m_Position, Me.SelectedLibrary)
            Me.NewLibrary.Notes = tbNotes.Text
            ' Setting DialogResult to OK closes the modal dialog, so Display returns NewLibrary.
            Me.DialogResult = DialogResult.OK
        Catch
            ' If Add or the Notes assignment throws, the user is told the name is taken. Yes
            ' leaves the dialog open to edit the name, and No closes it with Cancel.
            If MsgBox("The name you have chosen is already in use." & vbNewLine & _
                "Please choose another one to continue." & vbNewLine & vbNewLine & _
                "Would you like to try again?", MsgBoxStyle.YesNo Or MsgBoxStyle.Exclamation, "Name in use") = MsgBoxResult.No Then
                Me.DialogResult = DialogResult.Cancel
            End If
        End Try

    End Sub

    Private Sub CreateLibraryDialog_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Stores the current size and position, which the constructor loads the next time the
        ' dialog is created.
        BriroZo.Utils.UI.Forms.WindowStateManager.Save(Me)
    End Sub

End Class
End Namespace
