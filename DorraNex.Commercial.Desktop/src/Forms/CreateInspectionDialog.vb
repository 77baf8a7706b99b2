' Shows a dialog where the user picks a library and types a name, then creates and saves a new
' inspection from them. OnLoad fills the library list and clears NewInspection. A library change
' or a name edit calls EnableControls, so Create is enabled only while both inputs are valid.
' Create adds the inspection to MainInspectionsCollection, writes the address, saves it, copies
' the print options file, and returns OK with NewInspection set.
Option Explicit On 
Imports System
Imports System.Runtime.InteropServices
Imports System.Security.Permissions
Imports System.ComponentModel
Imports System.Windows.Forms

Imports BriroZo.Extensions
Imports BriroZo.Forms

Imports DorraNex.Common
Imports DorraNex.Common.Objects
Imports DorraNex.Common.Extensions
Imports DorraNex.Common.Printing
Imports DorraNex.Commercial
Imports DorraNex.Commercial.Controls
Imports DorraNex.Commercial.Objects
Imports IO = System.IO

Namespace Forms

Public Class CreateInspectionDialog
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)

        MyBase.OnLoad(e)

        ' Cleared on each load so a caller reading NewInspection after Cancel gets Nothing rather
        ' than an earlier result.
        NewInspection = Nothing

        With Me.lbLibrary
            .Items.Clear()
            For Each [lib] As Library In MainLibrariesCollection
                .Items.Add([lib])
            Next
            ' Setting the index raises SelectedIndexChanged, so EnableControls runs here and
            ' Create starts disabled until a name is typed. With no library installed nothing is
            ' selected.
            If .Items.Count > 0 Then .SelectedIndex = 0
        End With

    End Sub

    Public ReadOnly Property SelectedLibrary() As Library
        Get
            With Me.lbLibrary
                If .SelectedIndex = -1 Then Return Nothing
                Return CType(.SelectedItem, Library)
            End With
        End Get
    End Property

    Public ReadOnly Property InspectionName() As String
        Get
            ' Trimmed here and in EnableControls alike, so a name of only spaces keeps Create
            ' disabled.
            Return Me.tbInspectionName.Text.Trim
        End Get
    End Property

    Private Sub hbtnCreate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles hbtnCreate.Click

        ' This relies on Create being enabled only with a library selected; otherwise
        ' SelectedLibrary is Nothing and .Name throws.
        NewInspection = MainInspectionsCollection.Add(Me.InspectionName, Me.SelectedLibrary.Name, -1)

        With Me.NewInspection

            Me.addrInspection.WriteToAddress(.SiteAddress)

            ' The demo reset comes before Save, so the saved state is the reset one.
            If AppInfo.DemoMode Then Me.NewInspection.ResetForDemo()

            .Save(True)

            Const optionsFileName As String = "PrintOptions.dat"

            ' When the settings copy of PrintOptions.dat exists, it goes into the new inspection's
            ' directory; otherwise nothing is copied.
            With AppInfo.Dirs.SettingsDir(optionsFileName, False)
                If .Exists Then
                    .CopyTo(IO.Path.Combine(Me.NewInspection.Directory.FullName, optionsFileName))
                End If
            End With

        End With

        Me.DialogResult = DialogResult.OK
        Me.Close()

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' No DialogResult is set, so NewInspection stays Nothing.
        Me.Close()
    End Sub

    Private Sub lbLibrary_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbLibrary.SelectedIndexChanged

        Me.EnableControls()

    End Sub

    Private Sub tbInspectionName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbInspectionName.TextChanged

        Me.EnableControls()

    End Sub

    Private Sub EnableControls()

        With Me.hbtnCreate
            Dim validData As Boolean = (Not Me.lbLibrary.SelectedIndex = -1) And (Me.tbInspectionName.Text.Trim.Length > 0)
            .Enabled = validData
        End With

    End Sub

    Public NewInspection As Inspection

End Class

End Namespace
