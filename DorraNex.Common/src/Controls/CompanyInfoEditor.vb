' Edits one company-info row inside a user control: UpdateUIFromData copies the row's fields,
' address, contact info, certification text and affiliation thumbnails into the controls, and
' UpdateDataFromUI writes them back in the same order. Edits to the text boxes, the logo or the
' inspectors collection set the shared DirtyStateManager, which OnLoad links with the address and
' contact sub-editors' managers. Toolbar clicks on the affiliations list import, edit or delete
' pictures, and clicks on the inspectors list can refuse a new inspector once MaximumInspectors is
' reached. Option Compare Text makes the string Select Case tests on tool names case-insensitive.
Option Compare Text

Imports DorraNex.Common.DAL
Imports DorraNex.Common.Db
Imports DorraNex.Common.DAL.Collections
Imports DorraNex.Common.Forms
Imports BriroZo
Imports DorraNex.Common.DAL.CompanyInfoAccess
Imports DorraNex.Common.DAL.AttachmentAccess
Imports DorraNex.Common.Objects

Namespace Controls
Partial Public Class CompanyInfoEditor

#Region " Control Property Declarations "

  Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
    MyBase.OnLoad(e)
    ' combine the internal dirty-state managers into one
    Me.DirtyStateManager.Link(Me.MainAddressEditor.DirtyStateManager)
    Me.DirtyStateManager.Link(Me.tfeContactInfo.DirtyStateManager)
  End Sub

  ''' <summary>
  ''' Stays 0 until MaximumInspectors is set, and with 0 an empty Inspectors list already matches
  ''' the limit, so the first new inspector is refused.
  ''' </summary>
  Private p_MaximumInspectors As Integer

  Public Property Inspectors() As DAL.InspectorAccess.InspectorsCollection

    Get
      Return CType(Me.slInspectors.Items, DAL.InspectorAccess.InspectorsCollection)
    End Get

    Set(ByVal Value As DAL.InspectorAccess.InspectorsCollection)
      ' unhook any old events, if necessary
      If Me.slInspectors.Items IsNot Nothing Then
        ' Me.Inspectors still returns the old collection here because Items has not been replaced
        ' yet, so the handler comes off the collection that is about to be dropped and it stops
        ' marking this editor dirty.
        RemoveHandler Me.Inspectors.DataChanged, AddressOf InspectorsCollection_DataChanged
      End If
      ' set the list
      Me.slInspectors.Items = Value
      ' hook into the collection data changed event
      If Me.slInspectors.Items IsNot Nothing Then
        ' Me.Inspectors now returns the new collection, so only the collection currently shown can
        ' set the dirty flag.
        AddHandler Me.Inspectors.DataChanged, AddressOf InspectorsCollection_DataChanged
      End If
    End Set

  End Property

  Public ReadOnly Property IsValid() As Boolean
    Get
      ' Both fields must contain something other than whitespace, so a name of "   " trims to
      ' length 0 and fails, while every other field may stay empty.
      Return Not (Me.tbName.Text Is Nothing) AndAlso Me.tbName.Text.Trim.Length > 0 AndAlso _
      Not (Me.tbCompany.Text Is Nothing) AndAlso Me.tbCompany.Text.Trim.Length > 0
    End Get
  End Property


  Public Property MaximumInspectors() As Integer
    Get
      Return Me.p_MaximumInspectors
    End Get
    Set(ByVal Value As Integer)
      Me.p_MaximumInspectors = Value
    End Set
  End Property

#End Region

#Region " Load/Save Data "

  ''' <summary>
  ''' Assigning the Text values below can raise the TextChanged handler, which sets IsDirty, so the
  ''' control may be dirty straight after loading.
  ''' </summary>
  Public Sub UpdateUIFromData(ByVal CompanyInfo As DAL.CompanyInfoAccess.CompanyInfoRow)

    With CompanyInfo

      ' grab the name and the tag-line
      Me.tbName.Text = .ContactName
      Me.tbCompany.Text = .CompanyName
      Me.tbTagLine.Text = .Tagline

      ' grab the phone numbers
      Me.tbPhone1Label.Text = .Phone1Label
      Me.tbPhone1Value.Text = .Phone1Value
      Me.tbPhone2Label.Text = .Phone2Label
      Me.tbPhone2Value.Text = .Phone2Value
      Me.tbPhone3Label.Text = .Phone3Label
      Me.tbPhone3Value.Text = .Phone3Value

      ' custom fields
      Me.tbCustom1Label.Text = .Custom1Label
      Me.tbCustom1Value.Text = .Custom1Value
      Me.tbCustom2Label.Text = .Custom2Label
      Me.tbCustom2Value.Text = .Custom2Value

      ' logo
      Me.LogoSelector.Image = .Logo

    End With

    Me.MainAddressEditor.LoadFrom(CompanyInfo.CompanyAddress)
    Me.tfeContactInfo.UpdateUIFromData(CompanyInfo)

    ' Certification text comes from the application-wide text store rather than from the row, and
    ' UpdateDataFromUI writes it back there.
    Me.ebCertifications.RichText = ApplicationTextManager.Item(ApplicationTextKey.Certifications)

    ' Binds the global thumbnails collection, the same one ImportPictures reloads, so imported
    ' pictures show up in this list.
    Me.slAffiliations.Items = Globals.MainAffiliationThumbnailsCollection

  End Sub


  ''' <summary>
  ''' Writes every field unconditionally and does not check IsValid first.
  ''' </summary>
  Public Sub UpdateDataFromUI(ByVal CompanyInfo As DAL.CompanyInfoAccess.CompanyInfoRow)

    With CompanyInfo

      ' grab the name and the tag-line
      .ContactName = Me.tbName.Text
      .CompanyName = Me.tbCompany.Text
      .Tagline = Me.tbTagLine.Text

      ' grab the phone numbers
      .Phone1Label = Me.tbPhone1Label.Text
      .Phone1Value = Me.tbPhone1Value.Text
      .Phone2Label = Me.tbPhone2Label.Text
      .Phone2Value = Me.tbPhone2Value.Text
      .Phone3Label = Me.tbPhone3Label.Text
      .Phone3Value = Me.tbPhone3Value.Text

      ' grab the custom fields
      .Custom1Label = Me.tbCustom1Label.Text
      .Custom1Value = Me.tbCustom1Value.Text
      .Custom2Label = Me.tbCustom2Label.Text
      .Custom2Value = Me.tbCustom2Value.Text

      ' store the logo
      .Logo = Me.LogoSelector.Image

    End With

    Me.MainAddressEditor.SaveTo(CompanyInfo.CompanyAddress)
    Me.tfeContactInfo.UpdateDataFromUI(CompanyInfo)

    ' Stores the text in the global store straight away, separate from whatever the caller does
    ' with the row.
    ApplicationTextManager.Item(ApplicationTextKey.Certifications) = Me.ebCertifications.RichText

  End Sub

#End Region

#Region "Handle dirty state "

  ''' <summary>
  ''' One handler serves all thirteen text boxes; ebCertifications is not in the list, so edits
  ''' there do not set the flag through this handler.
  ''' </summary>
  Private Sub TextBox_TextChanged(ByVal Sender As Object, ByVal E As System.EventArgs) Handles tbTagLine.TextChanged, tbName.TextChanged, tbCompany.TextChanged, tbCustom1Label.TextChanged, tbCustom2Label.TextChanged, tbCustom2Value.TextChanged, tbCustom1Value.TextChanged, tbPhone1Label.TextChanged, tbPhone1Value.TextChanged, tbPhone2Label.TextChanged, tbPhone2Value.TextChanged, tbPhone3Label.TextChanged, tbPhone3Value.TextChanged
    Me.DirtyStateManager.IsDirty = True
  End Sub

  Private Sub LogoSelected_ImageChanged(ByVal Sender As Object, ByVal E As BriroZo.Controls.ImageSelector.ImageChangedEventArgs) Handles LogoSelector.ImageChanged
    Me.DirtyStateManager.IsDirty = True
  End Sub


  Private Sub InspectorsCollection_DataChanged(ByVal Sender As Object, ByVal E As IVCollectionBase.DataChangedEventArgs)
    ' mark the form dirty when the underlying collection changes its contents
    Me.DirtyStateManager.IsDirty = True
  End Sub

  ''' <summary>
  ''' Asks for picture files and adds each as an affiliation, then reloads the list.
  ''' </summary>
  Private Sub ImportPictures()
    Using ofd As New OpenFileDialog
      ofd.Title = "Import Affiliation and Certification Pictures"
      ofd.Filter = "Pictures (*.bmp;*.gif;*.jpg;*.jpeg;*.png)|*.bmp;*.gif;*.jpg;*.jpeg;*.png|All Files (*.*)|*.*"
      ofd.Multiselect = True
      ' Cancelling leaves both collections untouched, and the Using block still disposes the
      ' dialog.
      If ofd.ShowDialog(Me.ParentForm) <> DialogResult.OK Then Exit Sub
      Globals.MainAffiliationsCollection.ImportPictures(ofd.FileNames)
      ' Reloads the thumbnails after the import so the bound affiliations list picks up the new
      ' pictures.
      Globals.MainAffiliationThumbnailsCollection.Load(False)
    End Using
  End Sub

  Private Sub slAffiliations_ToolClicked(ByRef Sender As Object, ByRef E As SmartList.ToolClickedEventArgs) Handles slAffiliations.ToolClicked
    ' Marked handled up front and reset only for unrecognised tools, so any other tool is left to
    ' the list itself.
    E.Handled = True
    Select Case E.Tool.Name
      Case "toolNew"
        Me.ImportPictures()
      Case "toolEdit"
        ' Edit and delete both receive the list's whole Items collection, with "Caption" naming
        ' the field they work on.
        SimpleItemDialog.Display(E.SmartList.Items, BriroZo.Enums.EditModeEnum.Edit, "Caption", Me.ParentForm)
      Case "toolDelete"
        Forms.ConfirmDeleteDialog.Prompt(E.SmartList.Items, "Caption", Me.ParentForm)
      Case Else
        E.Handled = False
    End Select
  End Sub

#End Region

  Private Sub slInspectors_ToolClicked(ByRef sender As Object, ByRef e As SmartList.ToolClickedEventArgs) Handles slInspectors.ToolClicked

    Select Case e.Tool.Name
      Case "toolNew"
        ' For example, with MaximumInspectors = 3 and three inspectors listed, the new tool is
        ' marked handled and the message reads "You are only licensed for 3 Inspectors."; below
        ' the limit, Handled is left unchanged.
        If Me.Inspectors.Count = Me.MaximumInspectors Then
          e.Handled = True
          MsgBox(String.Format("You are only licensed for {0} Inspectors.", Me.MaximumInspectors), MsgBoxStyle.Information, "Attention")
        End If
    End Select

  End Sub
End Class
End Namespace
