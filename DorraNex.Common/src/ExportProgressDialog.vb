' Shows the progress of an export that a SelectExportOptions object performs on a BackgroundWorker
' thread. Display builds the dialog around the exporter, and loading the form starts the worker,
' whose DoWork calls BeginExport. Each RowExported event is passed through ReportProgress so that
' the row name reaches lblRow. ExportComplete hands finishing back to the exporter through
' EndExport. When the worker ends, the dialog reports any error and closes.
Option Compare Text

Imports System.ComponentModel
Imports BriroZo.Utils


Public Class ExportProgressDialog


#Region " PROPERTIES "
    Private WithEvents myExporter As SelectExportOptions

#End Region

    ''' <summary>
    ''' Private, so instances come only through Display. The label shows the table name before the
    ''' form is displayed.
    ''' </summary>
    Private Sub New(ByVal handle As SelectExportOptions)
        InitializeComponent()
        Me.myExporter = handle
        SetLabelText(Me.lblDataTable, Me.myExporter.prop_DataTableName)
    End Sub

#Region " METHODS "
    Public Overloads Shared Function Display(ByVal handle As SelectExportOptions) As System.Windows.Forms.DialogResult
        ' Create a new instance of this object, passing in our handle
        Dim D As New ExportProgressDialog(handle)
        ' Call a utility method to display (or raise if already loaded)
        Return BriroZo.Utils.UI.Forms.Display(D)
    End Function

#End Region

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)

        Dim MakeItMultiThreaded As Boolean = True

        If MakeItMultiThreaded Then
            Me.ExportThreadWorker.RunWorkerAsync()
        Else
            Me.myExporter.BeginExport()
        End If

    End Sub

    ''' <summary>
    ''' Option Compare Text makes this comparison case-insensitive. For example, a new value
    ''' "ORDERS" over the current text "Orders" counts as equal, so the label keeps "Orders".
    ''' </summary>
    Private Sub SetLabelText(ByVal L As Label, ByVal Value As String)
        If L.Text <> Value Then L.Text = Value
    End Sub

    Private Sub ExportThreadWorker_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles ExportThreadWorker.DoWork
        OnDoWork(sender, e)
    End Sub
    ''' <summary>
    ''' BeginExport runs on the worker thread here, so any exporter events it raises synchronously
    ''' also arrive on that thread.
    ''' </summary>
    Protected Overridable Sub OnDoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs)
        myExporter.BeginExport()
    End Sub

    Private Sub ExportThreadWorker_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles ExportThreadWorker.ProgressChanged
        OnProgressChanged(sender, e)
    End Sub
    ''' <summary>
    ''' BackgroundWorker raises this on the thread that started the worker, which is where lblRow
    ''' can be updated. UserState carries the row name sent from myExporter_RowExported.
    ''' </summary>
    Protected Overridable Sub OnProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs)
        SetLabelText(lblRow, e.UserState.ToString)
    End Sub

    Private Sub ExportThreadWorker_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles ExportThreadWorker.RunWorkerCompleted
        OnRunWorkerCompleted(sender, e)
    End Sub
    ''' <summary>
    ''' Close runs whether or not the export failed. Only the error path sets Abort first and shows
    ''' the message.
    ''' </summary>
    Protected Overridable Sub OnRunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs)
        If e.Error IsNot Nothing Then
            System.Windows.Forms.MessageBox.Show(Me, e.Error.Message, Me.Text, System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
            Me.DialogResult = System.Windows.Forms.DialogResult.Abort
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' The percentage stays 0 because only the row name travels, as UserState.
    ''' </summary>
    Private Sub myExporter_RowExported(ByVal Sender As Object, ByVal E As SelectExportOptions.ExportedRowEventArgs) Handles myExporter.RowExported

        ' Note progress
        Me.ExportThreadWorker.ReportProgress(0, E.rowName)

    End Sub

    ''' <summary>
    ''' This finishes only the exporter's side. The dialog itself closes later, in
    ''' OnRunWorkerCompleted.
    ''' </summary>
    Private Sub myExporter_ExportComplete(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles myExporter.ExportComplete
        myExporter.EndExport()
    End Sub
End Class
