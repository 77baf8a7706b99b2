' Runs the print dialog for an inspection summary. Display builds the dialog for one inspection
' row. The constructor creates a PrintOptions for that row and copies its ownership text,
' disclaimer and cover-page flag into the controls. Each Preview, Print or PDF request from the
' button strip goes through Print, which writes the controls back into PrintOptions, saves them,
' builds a FullReport from them and sends it to the viewer, printer or PDF exporter. The window
' position is restored on open and saved when the form closes.
Imports DorraNex.Common.Printing
Imports BriroZo.Utils.UI.Forms
Imports DataDynamics.ActiveReports
Imports DorraNex.Residential.DAL
Imports DorraNex.Residential.Printing.Options

Namespace Forms
Public Class SumamryPrintOptionsDialog
#Region "Menu manager"
    Public Shared Function Display(ByVal Inspection As InspectionAccess.InspectionsRow, Optional ByVal ParentForm As Form = Nothing) As DialogResult
        Dim D As New SumamryPrintOptionsDialog(Inspection)
        Return BriroZo.Utils.UI.Forms.Display(D, ParentForm)
    End Function

#End Region

#Region "New"
	Public ReadOnly Inspection As InspectionAccess.InspectionsRow
    Private ReadOnly PrintOptions As PrintOptions
	''' <summary>
	''' The constructor is private, so Display is the only way to create this dialog. PrintOptions
	''' must be assigned before LoadPrintOptions, because that method reads from it.
	''' </summary>
	Private Sub New(ByVal Inspection As InspectionAccess.InspectionsRow)
		InitializeComponent()
		' Maps the Esc key to the strip's close button. That button raises the Close action
		' handled below.
		CancelButton = pbsMain.CloseButton
		BriroZo.Utils.UI.Forms.WindowStateManager.PositionForm(Me)
        Me.Inspection = Inspection
        PrintOptions = New PrintOptions(Inspection)
		LoadPrintOptions()
	End Sub
#End Region

#Region "Control event handlers"

    Private Sub pbsMain_RequestAction(ByVal Sender As Object, ByVal e As Common.Printing.PrintButtonStrip.ActionEventArgs) Handles pbsMain.RequestAction
        Select Case e.Action
            Case PrintButtonStrip.ActionEnum.Preview
                Print(ActionType.Preview)
            Case PrintButtonStrip.ActionEnum.Print
                Print(ActionType.Print)
            Case PrintButtonStrip.ActionEnum.PDF
                Print(ActionType.ExportToPDF)
            Case PrintButtonStrip.ActionEnum.Close
                ' Close is the only action that sets a result. Cancel is what Display returns to
                ' its caller.
                DialogResult = Windows.Forms.DialogResult.Cancel
                Close()
        End Select
    End Sub
#End Region

	Private Sub PrintOptionsDialog_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		BriroZo.Utils.UI.Forms.WindowStateManager.SavePosition(Me)
	End Sub

	Public Sub LoadPrintOptions()
		ebOwnershipRights.RichText = PrintOptions.OwnershipRights
        ebSummaryDisclaimer.RichText = PrintOptions.SummaryOptions.Disclaimer

        chkIncludeCoverPage.Checked = PrintOptions.SummaryOptions.PrintCoverPage
    End Sub
	''' <summary>
	''' Besides copying the controls back, this rebuilds the print order so only the summary, and
	''' optionally the cover, get an order. With the cover box checked, the cover and summary both
	''' get 1. With it unchecked, the cover gets Nothing and the summary keeps 1. Every other
	''' section is cleared to Nothing.
	''' </summary>
	Public Sub UpdatePrintOptions()
		PrintOptions.OwnershipRights = ebOwnershipRights.RichText
        PrintOptions.SummaryOptions.Disclaimer = ebSummaryDisclaimer.RichText
		PrintOptions.FormatPresetName = pfpcMain.SelectedPresetName
        PrintOptions.SummaryOptions.PrintCoverPage = chkIncludeCoverPage.Checked
		For Each PI As Common.Printing.DAL.PrintItemsRow In PrintOptions.PrintItems.Rows
			Select Case PI.PrintSection.Type
				Case Enums.PrintSectionTypeEnum.CoverPage : PI.PrintOrder = IIf(PrintOptions.SummaryOptions.PrintCoverPage, 1, Nothing)
				Case Enums.PrintSectionTypeEnum.Summary : PI.PrintOrder = 1
				Case Else : PI.PrintOrder = Nothing
			End Select
		Next
	End Sub

	Private Sub Print(ByVal Action As ActionType)
		' Runs before Save so the saved options match what is on screen. The checkbox passed to
		' Save chooses whether these become the library default.
		UpdatePrintOptions()
		PrintOptions.Save(chkSaveAsLibraryDefault.Checked)

		' The wait cursor covers only report assembly. It is reset before the viewer, printer or
		' exporter runs.
		Cursor.Current = Cursors.WaitCursor
        Dim rpt As New ReportAssemblers.FullReport(PrintOptions)
		Cursor.Current = Cursors.Default

		Select Case Action
			Case ActionType.Preview : Common.Printing.Forms.ReportViewer.Display(rpt, Me)
			Case ActionType.Print : rpt.Print(True, True, True)
            Case ActionType.ExportToPDF : BriroZo.ActiveReports.Exporters.PDFExporter.Export(rpt)
		End Select
	End Sub

    Private Enum ActionType As Integer
		Preview = 0
		Print = 1
        ExportToPDF = 2
	End Enum
End Class
End Namespace
