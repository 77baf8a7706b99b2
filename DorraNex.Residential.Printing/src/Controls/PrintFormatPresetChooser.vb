Imports System.ComponentModel
Imports DorraNex.Common.Printing.Formatting.DAL.PrintFormattingAccess

Namespace Global.DorraNex.Common.Printing.Formatting.Controls
    ''' <summary>
    ''' Picks the print format preset of a report by name, from the saved presets; Edit opens the
    ''' chosen preset in the print format dialog. Used by the residential print options dialogs.
    ''' </summary>
    Public Class PrintFormatPresetChooser
        Inherits UserControl

        Private ReadOnly lblPreset As New Label() With {.Text = "Format preset:", .AutoSize = True, .Dock = DockStyle.Left, .Padding = New Padding(0, 6, 6, 0)}
        Private ReadOnly cboPresets As New ComboBox() With {.DropDownStyle = ComboBoxStyle.DropDownList, .Dock = DockStyle.Fill}
        Private WithEvents btnEdit As New Button() With {.Text = "Edit...", .Dock = DockStyle.Right}
        Private _SelectedPresetName As String = String.Empty

        Public Sub New()
            Controls.Add(cboPresets)
            Controls.Add(btnEdit)
            Controls.Add(lblPreset)
            If BriroZo.Utils.Development.IsRunTime Then LoadPresets()
        End Sub

        Private Shared ReadOnly Property Presets() As PrintFormatPresetsCollection
            Get
                Return DorraNex.Common.Printing.Formatting.Globals.MainPrintFormatPresetsCollection
            End Get
        End Property

        Private Sub LoadPresets()
            cboPresets.Items.Clear()
            For Each Row As PrintFormatPresetsRow In Presets.DataTable.Rows
                cboPresets.Items.Add(Row.Name)
            Next
            SelectedPresetName = _SelectedPresetName
        End Sub

        ''' <summary>The chosen preset's name; a name no saved preset has selects the first preset.</summary>
        <DefaultValue("")> _
        Public Property SelectedPresetName() As String
            Get
                If cboPresets.SelectedItem Is Nothing Then Return _SelectedPresetName
                Return CStr(cboPresets.SelectedItem)
            End Get
            Set(ByVal Value As String)
                _SelectedPresetName = If(Value, String.Empty)
                cboPresets.SelectedIndex = Math.Max(cboPresets.Items.IndexOf(_SelectedPresetName), If(cboPresets.Items.Count > 0, 0, -1))
            End Set
        End Property

        Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnEdit.Click
            Dim Preset As PrintFormatPresetsRow = CType(Presets.FindRow("Name", SelectedPresetName), PrintFormatPresetsRow)
            DorraNex.Common.Printing.Formatting.Forms.PrintFormatDialog.Display(Preset, FindForm())
            _SelectedPresetName = SelectedPresetName
            LoadPresets()
        End Sub
    End Class
End Namespace
