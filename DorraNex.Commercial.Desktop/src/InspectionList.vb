Option Compare Text
Option Explicit On

Imports System.ComponentModel
Imports DorraNex.Common
Imports DorraNex.Common.BackupRestore
Imports DorraNex.Commercial
Imports DorraNex.Commercial.Objects
Imports BriroZo
Imports System.Windows.Forms.Form

Public Class InspectionList
    Inherits DorraNex.Panels.PanelBase

    Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Runs before the panel loads, so the info block already has text when the panel first
        ' appears; in the designer it shows placeholders instead.
        UpdateInfoBlock()

        ' The feed URL and the cache file name both come from the application settings, and the
        ' cache file lives in the settings directory.
        With NewsBrowser
            .URL = Configuration.ConfigurationSettings.AppSettings("NewsURL")
            .CacheFileName = AppInfo().Dirs.SettingsDir(Configuration.ConfigurationSettings.AppSettings("NewsFile"), False).FullName
            .Refresh()
        End With
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        MyBase.OnLoad(e)

        ' Binding and options are skipped at design time, so the designer shows only the layout.
        If Utils.IsDesignTime Then Exit Sub

        Dim dt As DataTable = MainInspectionsCollection.DataTable

        flexMain.DataSource = dt
        ' Column formatting is taken from the table schema and is applied after binding, once the
        ' grid has its columns.
        BriroZo.Controls.SmartGrid.FormatFromSchema(flexMain, dt)

        ' Restoring the saved value goes through the NewsPaneVisible setter, so the grid is
        ' resized and the options are saved again.
        NewsPaneVisible = UserOptions.NewsPaneVisible
    End Sub

    ''' <summary>
    ''' Beeps and returns True when no row maps to an inspection; otherwise it falls through to the
    ''' default False, and the caller goes on.
    ''' </summary>
    Private Function NothingSelected() As Boolean
        If (SelectedInspection Is Nothing) Then
            Beep()
            Return True
        End If
    End Function

    Public Sub UpdateInfoBlock()
        If BriroZo.Utils.IsDesignTime Then
            lblInfoBlock.Text = "[Product Full Name]" & vbCrLf & "[Registered Contact]" & vbCrLf & "[Copyright]"
        Else
            lblInfoBlock.Text = AppInfo.ProductNameWithFullVer & vbCrLf & _
                IIf(MainCompanyInfo.RegisteredContact.Trim.Length > 0, "This software is registered to " & MainCompanyInfo.RegisteredContact, "Please enter a Registered Contact in the Company Info form.") & vbCrLf & _
                String.Format(AppInfo.CopyrightText(), Now.Year)
        End If
    End Sub

    Private Sub CopyInspection()
        If NothingSelected() Then Exit Sub

        ' A Nothing result leaves everything unchanged, and the copy is opened only if its general
        ' info dialog is confirmed with OK.
        Dim newItem As Inspection = Functions.CopyInspection(SelectedInspection, -1, MainForm.SingleInstance)
        If Not newItem Is Nothing Then
            If Forms.InspectionGeneralInfoDialog.Display(newItem, ParentForm, "Save") = DialogResult.OK Then
                MainForm.SingleInstance.ShowInspection(newItem)
            End If
        End If
    End Sub

    Private Sub EditCompanyInfo()
        Forms.CompanyInfoDialog.Display(MainCompanyInfo, MainForm.SingleInstance)
        ' Refreshed because the dialog may have changed the registered contact that the info block
        ' shows.
        UpdateInfoBlock()
    End Sub

    Private Sub RequestNewInspection()
        Dim dlg As Forms.CreateInspectionDialog = New Forms.CreateInspectionDialog
        If dlg.ShowDialog(MainForm.SingleInstance) = DialogResult.OK Then
            Dim item As Inspection = dlg.NewInspection
            If Forms.InspectionGeneralInfoDialog.Display(item, MainForm.SingleInstance, "Continue") = DialogResult.OK Then
                ' The first building is added at index 0 once general info is confirmed, and its
                ' building dialog runs next.
                Dim bldg As Building = Functions.AddBuilding(item.Buildings, 0)
                If Not bldg Is Nothing Then
                    ' Cancelling the building dialog returns before the inspection is opened or
                    ' selected.
                    If Forms.BuildingInfoDialog.Display(bldg, ParentForm, "Save") = DialogResult.Cancel Then Exit Sub
                    Dim u As Unit = Forms.UnitInfoDialog.Create(bldg.Units, 0, ParentForm)
                    MainForm.SingleInstance.ShowInspection(item)
                End If
            End If
            ' Reached even when the general info dialog was cancelled, so the new inspection is
            ' still selected whenever the create dialog returned OK.
            SelectedInspection = item
        End If
    End Sub

    Private Sub OpenInspection()
        If NothingSelected() Then Exit Sub

        MainForm.SingleInstance.ShowInspection(SelectedInspection)
    End Sub

    Private Sub RequestPrint()
        If NothingSelected() Then Exit Sub
        Printing.Functions.PrintInspection(SelectedInspection)
    End Sub

    Private Sub RequestRename()
        If NothingSelected() Then Exit Sub

        With SelectedInspection
            ' InputBox returns an empty string on Cancel, so a cancelled or blank entry leaves the
            ' name unchanged.
            Dim s As String = InputBox("Enter a new name for the inspection:", "Rename Inspection", .Name)
            If s.Trim.Length = 0 Then Exit Sub
            .Name = s
        End With
    End Sub

    Sub EditComment()
        If NothingSelected() Then Exit Sub

        With SelectedInspection
            ' If the dialog throws, the exception is caught and the existing comment stays as it
            ' was.
            Try
                Dim s As String = BriroZo.Forms.InputBoxEx.Display("Add/Edit Comment", "Enter the comment for the selected inspection:", .Comment, True)
                .Comment = s
            Catch ex As Exception

            End Try
        End With
    End Sub

    Sub RequestDelete()
        If NothingSelected() Then Exit Sub
        DorraNex.Common.Functions.ConfirmDelete(MainForm.SingleInstance(), SelectedInspection)
    End Sub

    Sub RequestBackup()
        ' Unlike most actions, backup works with no selection; it then passes Nothing rather than
        ' a key.
        If SelectedInspection Is Nothing Then
            BackupItemDialog.Display(MainInspectionsCollection, Nothing, ParentForm)
        Else
            BackupItemDialog.Display(MainInspectionsCollection, SelectedInspection.Key, ParentForm)
        End If
    End Sub

    Private Sub AmendInspection()
        ' The amended inspection is opened only when a non-null one is returned.
        Dim newItem As Inspection = Functions.AmendInspection(SelectedInspection, -1, MainForm.SingleInstance)
        If Not newItem Is Nothing Then
            MainForm.SingleInstance.ShowInspection(newItem)
        End If
    End Sub

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property SelectedInspection() As Inspection
        Get
            Try
                ' Reads the Key cell of the current row and looks it up; any exception, such as a
                ' missing row or key, yields Nothing.
                Return MainInspectionsCollection(CStr(flexMain(flexMain.Row, "Key")))
            Catch ex As Exception
                Return Nothing
            End Try
        End Get
        Set(ByVal Value As Inspection)
            If Value Is Nothing Then
                ' Row -1 clears the grid's selection.
                flexMain.Row = -1
            Else
                With flexMain
                    ' Scans the rows in order and selects the first one whose Key matches; if none
                    ' matches, the current row is left as it was.
                    For Each row As C1.Win.C1FlexGrid.Row In .Rows
                        If row.Item("Key") = Value.Key Then
                            .Row = row.Index
                            Exit Property
                        End If
                    Next
                End With
            End If
        End Set
    End Property

    Private Property NewsPaneVisible() As Boolean
        Get
            Return NewsBrowser.Visible
        End Get
        Set(ByVal Value As Boolean)
            NewsBrowser.Visible = Value
            ' Setting Checked raises CheckedChanged only when the value changes, so the call back
            ' into this setter does not loop.
            chkShowNews.Checked = NewsBrowser.Visible

            With flexMain
                If NewsBrowser.Visible Then
                    ' For example, with the browser at Top 300 and Height 200 and the grid at Top
                    ' 40, the grid is 254 tall while the pane shows and 460 tall when the grid
                    ' takes over the pane's space.
                    flexMain.Height = NewsBrowser.Top - flexMain.Top - 6
                Else
                    flexMain.Height = NewsBrowser.Top + NewsBrowser.Height - flexMain.Top
                End If
            End With

            ' Every change is saved right away, so the choice is kept for the next session.
            With UserOptions
                .NewsPaneVisible = Value
                .Save()
            End With
        End Set
    End Property

    Private Sub ButtonClickHandler(ByVal sender As Object, ByVal e As System.EventArgs) _
      Handles btnNew.Click, _
      btnDelete.Click, btnRename.Click, btnOpen.Click, btnCopy.Click, btnAmend.Click, _
      btnRestore.Click, btnPrint.Click, btnBackup.Click, btnEditComment.Click, btnEditCompanyInfo.Click, _
      btnEditLibraries.Click

        ' Runs the first case whose control is the sender.
        Select Case True
            Case sender Is btnNew : RequestNewInspection()
            Case sender Is btnOpen : OpenInspection()
            Case sender Is btnRename : RequestRename()
            Case sender Is btnDelete : RequestDelete()
            Case sender Is btnEditComment : EditComment()
            Case sender Is btnCopy : CopyInspection()
            Case sender Is btnAmend : AmendInspection()
            Case sender Is btnBackup : RequestBackup()
            Case sender Is btnRestore : RestoreItemDialog.Display(MainInspectionsCollection, ParentForm)
            Case sender Is btnPrint : RequestPrint()
            Case sender Is btnEditCompanyInfo : EditCompanyInfo()
            ' Replaces this panel with a new library editor as the main form's active panel.
            Case sender Is btnEditLibraries : MainForm.SingleInstance.ActivePanel = New LibraryEditor
        End Select
    End Sub

    Private Sub flexMain_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) _
      Handles flexMain.DoubleClick
        OpenInspection()
    End Sub

    Private Sub flexMain_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles flexMain.KeyDown
        ' Marked handled by default and reset to False for keys not used here, so the grid keeps
        ' its normal handling of them; C needs no modifier, while P and N need Control alone.
        e.Handled = True
        Select Case e.KeyCode
            Case Keys.Enter
                OpenInspection()
            Case Keys.F2
                RequestRename()
            Case Keys.Delete
                RequestDelete()
            Case Keys.C
                EditComment()
            Case Keys.P
                If e.Modifiers = Keys.Control Then
                    RequestPrint()
                Else
                    e.Handled = False
                End If
            Case Keys.N
                If e.Modifiers = Keys.Control Then
                    RequestNewInspection()
                Else
                    e.Handled = False
                End If
            Case Else
                e.Handled = False
        End Select
    End Sub

    Private Sub flexMain_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles flexMain.KeyPress
        ' Suppresses every typed character, so key presses never reach the grid as text input.
        e.Handled = True
    End Sub

    Private Sub chkShowNews_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkShowNews.CheckedChanged
        NewsPaneVisible = chkShowNews.Checked
    End Sub

    Private Sub InspectionList_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Enter
        UpdateInfoBlock()
        ' A Static local keeps its value between calls, so the update check runs only on this
        ' panel's first entry, while the info block refreshes on every entry.
        Static boolChecked As Boolean = False
        If Not boolChecked Then
            boolChecked = True
            MainForm.SingleInstance.CheckForProductUpdates(False)
        End If
    End Sub

End Class
