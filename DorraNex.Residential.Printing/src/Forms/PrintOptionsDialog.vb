' Lets the user adjust the print options for one inspection and then preview, print or export its
' full report. The constructor builds a PrintOptions from the inspection row, gives its print
' items to the item manager control and copies the stored values into the editors. Each output
' action on the button strip copies the editor values back, saves the options, builds a FullReport
' from them and sends it to the viewer, the printer or the PDF exporter. The window position is
' restored on construction and saved when the form closes.
Imports BriroZo.Utils
Imports BriroZo.Utils.UI
Imports BriroZo.ActiveReports.Exporters
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document

Imports DorraNex
Imports DorraNex.Common.Printing
Imports DorraNex.Common.Printing.Forms
Imports DorraNex.Common.Printing.Controls

Imports DorraNex.Residential.DAL
Imports DorraNex.Residential.Printing.ReportAssemblers
Imports DorraNex.Residential.Printing.Options

Namespace Forms
Public Class PrintOptionsDialog

	''' <summary>
	''' The constructor is private, so this is the way to open the dialog: it builds one for the
	''' given inspection and returns the result reported by the shared display helper.
	''' </summary>
	Public Shared Function Display(ByVal Inspection As InspectionAccess.InspectionsRow, _
 Optional ByVal ParentForm As Form = Nothing) As DialogResult

		Dim dialog As New PrintOptionsDialog(Inspection)
		Return BriroZo.Utils.UI.Forms.Display(dialog, ParentForm)

	End Function

#Region " Variables and Properties "

	Public ReadOnly Inspection As InspectionAccess.InspectionsRow

	''' <summary>
	''' This is the one options object used by loading, updating and printing. The editors only show
	''' its values, and Print writes them back into it before saving and building the report.
	''' </summary>
	Private ReadOnly PrintOptions As PrintOptions

#End Region

#Region " Constructor "

	Private Sub New(ByVal Inspection As InspectionAccess.InspectionsRow)

		' This call is required by the Windows Form Designer.
		InitializeComponent()

		' Mapping Escape to the strip's close button lets the keyboard dismiss the dialog the same
		' way as the Close action.
		Me.CancelButton = Me.pbsMain.CloseButton

		BriroZo.Utils.UI.Forms.WindowStateManager.PositionForm(Me)

		Me.PrintOptions = New PrintOptions(Inspection)

		' The item selection is handed straight to the manager control here, and
		' UpdatePrintOptions has no step that copies it back.
		Me.pimgr.PrintItems = PrintOptions.PrintItems

		' This must come after the options object is assigned, because LoadPrintOptions reads
		' Me.PrintOptions.
		LoadPrintOptions()

	End Sub

#End Region

#Region " Print Button"

	''' <summary>
	''' Only Close ends the dialog, with a Cancel result. Preview, Print and PDF leave it open, so
	''' one session can produce several outputs.
	''' </summary>
	Private Sub pbsMain_RequestAction(ByVal Sender As Object, ByVal e As Common.Printing.PrintButtonStrip.ActionEventArgs) Handles pbsMain.RequestAction
		Select Case e.Action
			Case PrintButtonStrip.ActionEnum.ScreenPreview
				Print(ActionType.Preview)
			Case PrintButtonStrip.ActionEnum.Print
				Print(ActionType.Print)
			Case PrintButtonStrip.ActionEnum.PDF
				Print(ActionType.ExportToPDF)
			Case PrintButtonStrip.ActionEnum.Close
				Me.DialogResult = DialogResult.Cancel
				Me.Close()
		End Select
	End Sub

	Private Sub PrintOptionsDialog_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		BriroZo.Utils.UI.Forms.WindowStateManager.SavePosition(Me)
	End Sub
#End Region

#Region "properties"

	Private Enum ActionType As Integer
		Preview = 0
		Print = 1
		ExportToPDF = 2
	End Enum


#End Region

#Region " Loading from and saving to data objects"

	''' <summary>
	''' This copies each stored option into its editor. UpdatePrintOptions mirrors it, so a new
	''' option needs a line in both.
	''' </summary>
	Sub LoadPrintOptions()
		Dim LoadFrom As PrintOptions = Me.PrintOptions

		Me.ebOwnershipRights.RichText = LoadFrom.OwnershipRights

		Me.ebFullDisclaimer.RichText = LoadFrom.FullReportOptions.Disclaimer
		Me.ebSummaryDisclaimer.RichText = LoadFrom.SummaryOptions.Disclaimer

		Me.pfpcMain.SelectedPresetName = LoadFrom.FormatPresetName

		Me.chkSectionPageBreaks.Checked = LoadFrom.NarrativeOptions.SectionPageBreaks
		Me.chkCondenseSections.Checked = LoadFrom.NarrativeOptions.CondenseSections
		Me.chkPrintPhotoCaptions.Checked = LoadFrom.NarrativeOptions.PrintPhotoCaptions
		Me.chkSectionNumbering.Checked = LoadFrom.NarrativeOptions.SectionNumbering
		Me.chkSummaryDisclaimers.Checked = LoadFrom.NarrativeOptions.SummaryDisclaimers
		Me.chkSummaryNotes.Checked = LoadFrom.NarrativeOptions.SummaryNotes
		Me.chkSummaryPhotos.Checked = LoadFrom.NarrativeOptions.SummaryPhotos

		Me.chkContractClient.Checked = LoadFrom.NarrativeOptions.ContractClient
		Me.chkContractAddress.Checked = LoadFrom.NarrativeOptions.ContractAddress
		Me.chkContractSignature.Checked = LoadFrom.NarrativeOptions.ContractSignature

	End Sub

	Sub UpdatePrintOptions()
		Dim SaveTo As PrintOptions = Me.PrintOptions

		SaveTo.OwnershipRights = Me.ebOwnershipRights.RichText

		SaveTo.FullReportOptions.Disclaimer = Me.ebFullDisclaimer.RichText
		SaveTo.SummaryOptions.Disclaimer = Me.ebSummaryDisclaimer.RichText

		SaveTo.FormatPresetName = Me.pfpcMain.SelectedPresetName

		SaveTo.NarrativeOptions.SectionPageBreaks = Me.chkSectionPageBreaks.Checked
		SaveTo.NarrativeOptions.PrintPhotoCaptions = Me.chkPrintPhotoCaptions.Checked
		SaveTo.NarrativeOptions.CondenseSections = Me.chkCondenseSections.Checked
		SaveTo.NarrativeOptions.SectionNumbering = Me.chkSectionNumbering.Checked
		SaveTo.NarrativeOptions.SummaryPhotos = Me.chkSummaryPhotos.Checked
		SaveTo.NarrativeOptions.SummaryDisclaimers = Me.chkSummaryDisclaimers.Checked
		SaveTo.NarrativeOptions.SummaryNotes = Me.chkSummaryNotes.Checked
		' No editor sets this flag, so every update resets it to False whatever value was loaded.
		SaveTo.NarrativeOptions.SummaryIsRunning = False

		SaveTo.NarrativeOptions.ContractClient = Me.chkContractClient.Checked
		SaveTo.NarrativeOptions.ContractAddress = Me.chkContractAddress.Checked
		SaveTo.NarrativeOptions.ContractSignature = Me.chkContractSignature.Checked

	End Sub

	Private Sub Print(ByVal Action As ActionType)

		' Editor values are written to the options before Save, so the saved settings match what
		' is printed. Save also receives the state of the library-default checkbox.
		UpdatePrintOptions()

		PrintOptions.Save(Me.chkSaveAsLibraryDefault.Checked)

		' The wait cursor covers only the building of the report, not the later preview, printing
		' or export.
		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

		Dim report As New FullReport(Me.PrintOptions)

		System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

		Select Case Action
			Case ActionType.Preview
				ReportViewer.Display(report, Me)
			Case ActionType.Print
				' Only direct printing checks for an empty report, and it shows the selection
				' message instead. Preview and PDF export go ahead even with zero pages.
				If report.Pages.Count > 0 Then
					report.Print(True, True, True)
				Else
					MsgBox("Please select at least one item to print from the 'Items available for printing' section.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Report Selection Error")
				End If
			Case ActionType.ExportToPDF
				PDFExporter.Export(report)
		End Select
	End Sub
#End Region

	Private Sub chkCondenseSections_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCondenseSections.CheckedChanged
	End Sub

	Private Sub chkSummaryDisclaimers_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSummaryDisclaimers.CheckedChanged
	End Sub

	Private Sub tabOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabOptions.Click

	End Sub
End Class
End Namespace
