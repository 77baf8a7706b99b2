' Lets the user pick a library and type a name, then creates, saves and reloads a new inspection
' row under that library. The library list is filled on load, and the last accessed library is
' preselected. Selecting a library shows its notes and, together with name edits, re-evaluates
' whether the select button is enabled. On success the created row is exposed through Inspection
' and the dialog closes with OK; on failure a message box appears and the dialog stays open.
Option Compare Text

Imports BriroZo
Imports Windows = System.Windows
Imports DorraNex.Common.DAL
Imports DorraNex.Common.DAL.Collections
Imports DorraNex.Residential.DAL
Imports DorraNex.Residential.DAL.InspectionAccess
Imports DorraNex.Residential.DAL.LibraryAccess

Namespace Forms.InspectionForms
Public Class NewInspectionDialog

    Private _Inspection As InspectionsRow = Nothing

    Protected Overrides Sub OnLoad(ByVal e As _
                   System.EventArgs)
        MyBase.OnLoad(e)

        ' When IsRunTime is false, loading stops here, leaving the list empty and nothing
        ' selected.
        If Not BriroZo.Utils.Development.IsRunTime Then Exit Sub

        For Each Current As DataRowView In MainLibrariesCollection()
            lstLibraries.Items.Add(Current.Row)
        Next

        ' Setting the selection raises SelectedIndexChanged, which fills the notes box and
        ' refreshes the button state.
        SelectedLibrary = MainLibrariesCollection.LastAccessedLibrary

    End Sub

    Public ReadOnly Property Inspection() As InspectionsRow
        Get
            Return _Inspection
        End Get
    End Property

    Public Property SelectedLibrary() As LibrariesRow

        Get
            ' Any failure while reading or casting the selected item yields Nothing instead of an
            ' exception.
            Try
                Return CType(lstLibraries.SelectedItem, LibrariesRow)
            Catch ex As Exception
                ' The dialog is probably closed
                Return Nothing
            End Try
        End Get

        Set(ByVal Value As LibrariesRow)
            lstLibraries.SelectedItem = Value
        End Set

    End Property


    Private Sub UpdateUI()

        ' A name of only spaces, such as "   ", trims to length 0 and keeps the button disabled.
        btnSelect.Enabled = _
            lstLibraries.SelectedItem IsNot Nothing AndAlso _
            txtName.Text IsNot Nothing AndAlso _
            txtName.Text.Trim.Length > 0

    End Sub

    Private Function CreateInspection() As Boolean

        ' Without a library, no row is created and the caller keeps the dialog open.
        If SelectedLibrary Is Nothing Then Return False

        Try

            ' Create the new inspection
            _Inspection = MainInspectionsCollection.CreateNewRow
            _Inspection.Name = txtName.Text.Trim
            _Inspection.Library_ID = SelectedLibrary.ID
            _Inspection.Library_Name = SelectedLibrary.Name
            ' The ID from the saved row is used by the following reload.
            MainInspectionsCollection.Save(_Inspection)

            ' Reload the row having the ID value of the newly created row
            MainInspectionsCollection.LoadByID( _
                _Inspection.ID, _
                DorraNex.Common.Enums.IDTypeEnum.IVTemp _
            )

            ' Set the selected library as the last accessed library
            MainLibrariesCollection.LastAccessedLibrary = SelectedLibrary

            Return True

        Catch ex As Exception

            Dim Message As String = ex.Message

            ' A unique key violation gets a friendlier message naming the inspection; any other
            ' error keeps its own text.
            If ex.Message.Contains("UNIQUE KEY") Then
                Message = String.Format( _
                    "The Name '{0}' is already in use.", _
                    _Inspection.ToString _
                )
            End If

            ' The detail is placed after a blank line, since {1} inserts two line breaks.
            Message = String.Format( _
                "There was a problem creating the Inspection.{1}{1}{0}", _
                Message, _
                vbCrLf _
            )

            MsgBox( _
                Message, _
                MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, _
                "Problem Creating Inspection")

            Return False

        End Try

    End Function


    Private Sub lstLibraries_SelectedIndexChanged( _
        ByVal Sender As System.Object, _
        ByVal E As System.EventArgs _
    ) Handles lstLibraries.SelectedIndexChanged

        If SelectedLibrary IsNot Nothing _
        Then
            Dim library As LibrariesRow = SelectedLibrary
            ' Notes are tried as RTF first and shown as plain text if that assignment throws.
            Try
                rtbNotes.Rtf = library.Notes
            Catch ex As Exception
                rtbNotes.Text = library.Notes
            End Try
            library = Nothing
        Else
            rtbNotes.Clear()
        End If

        UpdateUI()

    End Sub

    Private Sub txtName_TextChanged( _
        ByVal Sender As System.Object, _
        ByVal E As System.EventArgs _
    ) Handles txtName.TextChanged

        UpdateUI()

    End Sub

    Private Sub Button_Click( _
        ByVal Sender As System.Object, _
        ByVal E As System.EventArgs _
    ) Handles btnSelect.Click, btnCancel.Click

        Select Case True

            ' OK and Close happen only when creation succeeds, so a failed attempt can be
            ' corrected and retried.
            Case Sender Is btnSelect

                If CreateInspection() Then
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                    Me.Close()
                End If

            Case Sender Is btnCancel

                Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Me.Close()

        End Select

    End Sub

End Class
End Namespace
