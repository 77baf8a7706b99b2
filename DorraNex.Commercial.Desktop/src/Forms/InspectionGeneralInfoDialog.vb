' Shows an inspection's general details for editing and writes them back to the inspection.
' Display creates the dialog, and the constructor runs InitControls and then Reload to copy the
' inspection's fields into the controls. Save copies the edited values back while CacheUpdates is
' on, then turns it off and commits with a single Save(True). The two fee controls recalculate the
' total whenever their text changes. In demo mode the address and contact editors are disabled,
' and the inspection is reset before it is committed.
Imports DorraNex.Commercial.Objects
Imports BriroZo.Debugging
Imports BriroZo.Forms
Imports DorraNex.Common
Imports DorraNex.Commercial.Printing
Imports DorraNex.Common.Printing

Namespace Forms
    Public Class InspectionGeneralInfoDialog

        ' This form uses the Display function instead of ShowDialog
        ' to display itself modally.
        Public Shared Function Display( _
            ByVal Inspection As Inspection, _
            Optional ByVal ParentForm As System.Windows.Forms.Form = Nothing, _
            Optional ByVal SaveButtonText As String = "Save") _
            As DialogResult
            ' The constructor is private, so Display is the only way to create this dialog from
            ' outside the class.
            Dim fm As New InspectionGeneralInfoDialog(Inspection)

            ' The caption replaces the designer text after construction, so one dialog can serve
            ' different save actions.
            fm.hbtnSave.Text = SaveButtonText

            Return BriroZo.Forms.Display(fm, ParentForm)
        End Function

#Region "Member Variables"
        Public ReadOnly Inspection As Inspection

        Private Const m_cstrLibraryNone As String = "None"
        Private Const m_cstrLastAccessedLabel As String = "Last accessed: {0}"
        Private Const m_cstrLastAccessedFormat As String = "MMMM dd, yyyy 'at' h:mm tt"

#End Region

#Region "Instantiation"
        Private Sub New(ByVal Inspection As Inspection)
            MyBase.New()

            InitializeComponent()

            ' This must be assigned before InitControls and Reload run, because both read
            ' Me.Inspection.
            Me.Inspection = Inspection

            InitControls()
            Me.Reload()
        End Sub

        Private Sub InitControls()

            ' Initialize lookup lists
            addrSite.Enabled = Not Common.Globals.AppInfo.DemoMode
            ceditClient.Enabled = Not Common.Globals.AppInfo.DemoMode
            ceditRepresentedBy.Enabled = Not Common.Globals.AppInfo.DemoMode

            clbexPresentAtInspection.ItemStringCollection = Lookups.PresentAtInspection

            lcFeeAmount.LookupList = Common.Lookups.FeeAmounts
            lcFeeTax.LookupList = Common.Lookups.FeeTaxRates

            ' Set the library name or None if none is set
            Dim strLibrary As String
            With Me.Inspection
                If .Library Is Nothing Then
                    strLibrary = m_cstrLibraryNone
                Else
                    strLibrary = .Library.Name
                End If
            End With

            With Me.lblBasedOnLibrary
                ' The label's designer text is used as the format template. Running this a second
                ' time would have no placeholder left to fill, so it runs only once, from the
                ' constructor.
                .Text = String.Format(.Text, strLibrary)
            End With

        End Sub
#End Region

        Private Sub Reload()
            Dim ctOther1, ctOther2 As Object
            With Me.Inspection
                ' Set the name field and store the old one
                Me.tbInspectionName.Text = .Name

                Me.lblLastAccessed.Text = String.Format(m_cstrLastAccessedLabel, _
                    Format(.LastAccessed, m_cstrLastAccessedFormat))

                Me.addrSite.InitFromAddress(.SiteAddress)
                Me.clbexPresentAtInspection.CheckedText = .PresentAtInspection
                Me.dreInspection.InitFrom(.DateRange)
                Me.lcFeeAmount.Text = .FeeAmount
                Me.lcFeeTax.Text = .FeeTax
                ' Called explicitly so the total matches the loaded values even when setting Text
                ' raises no TextChanged event.
                Me.UpdateTotalFees()
                Me.tbComment.Text = .Comment

                'Client.
                If Inspection.Client Is Nothing Then
                    ' When no contact is assigned, the editor gets the inspection's contact list
                    ' to choose from instead.
                    ceditClient.ContactList = Inspection.Contacts
                Else
                    ceditClient.Contact = Inspection.Client
                End If

                'Represented by.
                If Inspection.RepresentedBy Is Nothing Then
                    ceditRepresentedBy.ContactList = Inspection.Contacts
                Else
                    ceditRepresentedBy.Contact = Inspection.RepresentedBy
                End If

                ' The two extra contacts are looked up by each editor's own ContactType, so the
                ' editor's configuration decides which contact it shows.
                ctOther1 = Inspection.ContactManager.GetContactByType( _
                    ceditOther1.ContactType, False)
                If ctOther1 Is Nothing Then
                    ceditOther1.ContactList = Inspection.Contacts
                Else
                    ceditOther1.Contact = ctOther1
                End If

                ctOther2 = Inspection.ContactManager.GetContactByType( _
                    ceditOther2.ContactType, False)
                If ctOther2 Is Nothing Then
                    ceditOther2.ContactList = Inspection.Contacts
                Else
                    ceditOther2.Contact = ctOther2
                End If

                Me.picselCoverPicture.LoadImage(.CoverPictureFileName)

                ' Load the inspection notes
                Me.ertbInspectionNotes.Rtf = .Notes
            End With
        End Sub

        Private Function Save() As Boolean
            If Not ValidateForm() Then Return False

            Dim strOthersPresent As String

            With Me.Inspection

                ' Property writes are batched while this flag is on. It is turned off again just
                ' before the final Save.
                .CacheUpdates = True

                ' Update basic properties
                .Name = Me.tbInspectionName.Text
                .LastAccessed = Now
                Me.addrSite.WriteToAddress(.SiteAddress)
                ' This box is never filled by Reload. Its trimmed text is appended on a new line
                ' only when it is non-empty. For example, checked "Owner" with others "Tenant"
                ' gives "Owner", a newline, then "Tenant".
                strOthersPresent = Me.tbOthersPresent.Text.Trim()
                .PresentAtInspection = Me.clbexPresentAtInspection.CheckedText & IIf(strOthersPresent.Length, ControlChars.NewLine + strOthersPresent, String.Empty)
                Me.dreInspection.WriteTo(.DateRange)
                .FeeAmount = Me.lcFeeAmount.Text.Trim
                .FeeTax = Me.lcFeeTax.Text.Trim
                .Comment = Me.tbComment.Text.Trim()

                'Save contacts.
                ceditClient.SaveContact()
                ' Each editor saves its contact before the shared Contacts collection itself is
                ' saved.
                ceditRepresentedBy.SaveContact()
                ceditOther1.SaveContact()
                ceditOther2.SaveContact()
                Inspection.Contacts.Save()

                ' Cover picture
                Me.picselCoverPicture.SaveImage(.CoverPictureFileName)

                ' Inspection notes
                .Notes = Me.ertbInspectionNotes.Rtf

                ' Reset the inspection info when running in demo mode
                If Common.Globals.AppInfo.DemoMode Then
                    ' The reset runs after the form values are copied and before the commit, so
                    ' the demo reset takes effect over the user's edits.
                    Me.Inspection.ResetForDemo()
                End If

                ' Save all changes
                .CacheUpdates = False
                ' CacheUpdates is cleared first so the batched changes are written by this Save.
                .Save(True)

            End With

            Return True
        End Function

        Private Sub UpdateTotalFees()
            Try
                Dim fAmount As Single
                ' The total is the amount plus a percentage tax. For example, amount "$1,200.00"
                ' and tax "13%" extract to 1200 and 13, so 1200 * 113 / 100 = 1356, which is shown
                ' as "1,356.00". Any exception during the calculation shows "--" instead.
                fAmount = ExtractNumber(lcFeeAmount.Text) * (100 + ExtractNumber(lcFeeTax.Text)) / 100
                tbTotalFees.Text = Format(fAmount, "#,0.00")

            Catch
                tbTotalFees.Text = "--"
            End Try
        End Sub

        Private Function ValidateForm() As Boolean
            Return True
        End Function

        ''' <summary>
        ''' Keeps only digits and periods, and keeps a minus sign only when nothing has been kept
        ''' yet. So "-5.5%" becomes -5.5 and "5-3" becomes 53. Text that cannot be parsed
        ''' afterwards, such as an empty string or "1.2.3", returns 0.
        ''' </summary>
        Private Function ExtractNumber(ByVal Value As String) As Single
            Dim numBuilder As New System.Text.StringBuilder()

            For Each charTemp As Char In Value
                Select Case charTemp
                    Case "."c, "0"c, "1"c, "2"c, "3"c, "4"c, "5"c, "6"c, "7"c, _
                        "8"c, "9"c
                        numBuilder.Append(charTemp)
                    Case "-"c
                        If numBuilder.Length = 0 Then
                            numBuilder.Append(charTemp)
                        End If
                End Select
            Next

            Try
                Return Single.Parse(numBuilder.ToString())
            Catch
                Return 0
            End Try
        End Function

        Private Sub btnCancel_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles btnCancel.Click
            ' Setting DialogResult on a modal form closes it, and the inspection is left unsaved.
            Me.DialogResult = DialogResult.Cancel
        End Sub

        Private Sub hbtnSave_Click(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles hbtnSave.Click
            ' When Save returns False, the dialog stays open so the user can correct the input.
            If Me.Save Then
                Me.DialogResult = DialogResult.OK
            End If
        End Sub

        ''' <summary>
        ''' The total is recalculated on every edit to either fee control, so it always reflects the
        ''' current text.
        ''' </summary>
        Private Sub lcFeeAmount_TextChanged(ByVal sender As Object, _
            ByVal e As System.EventArgs) Handles lcFeeAmount.TextChanged
            UpdateTotalFees()
        End Sub

        Private Sub lcFeeTax_TextChanged(ByVal sender As Object, _
            ByVal e As System.EventArgs) Handles lcFeeTax.TextChanged
            UpdateTotalFees()
        End Sub
    End Class
End Namespace
