' Runs a migration inside a modal progress dialog. Upgrade builds the dialog, DoUpgrade builds the
' step list and starts the background worker, and ShowDialog blocks until the completion handler
' closes the form. The worker connects once and runs each step's script, in order, against the
' connection string's initial catalog. It reports each step before running it, and the completion
' handler shows a success or error message.
Imports System.Data.SqlClient

Public Class MigrationProgressDialog

    Public Shared Sub Upgrade(ByVal Parent As Form, ByVal Source As Version, ByVal Target As Version, ByVal ConnectionStirng As String, ByVal Config As String)
        ' The check comes first because each MigrationInfo reads its script body through GetScript
        ' while DoUpgrade builds the migration.
        If GetScript Is Nothing Then
            Throw New ApplicationException("Unable to perform script access")
        End If

        Dim TheDialog As New MigrationProgressDialog
        TheDialog.StartPosition = IIf(Parent IsNot Nothing, FormStartPosition.CenterParent, FormStartPosition.CenterScreen)
        TheDialog.TopMost = Parent Is Nothing

        ' The worker starts before ShowDialog; its progress and completion events are posted to
        ' the UI thread and handled by the modal message loop.
        TheDialog.DoUpgrade(Source, Target, Config, ConnectionStirng)
        TheDialog.ShowDialog(Parent)
        TheDialog = Nothing
    End Sub

    Private Sub New()
        Me.InitializeComponent()
        lblSource.Text = "Unknown"
        Me.lblTarget.Text = Me.lblSource.Text
        Me.lblProgress.Text = "Determining Migration Details..."
    End Sub

    Public Sub DoUpgrade(ByVal Source As Version, ByVal Target As Version, ByVal Config As String, ByVal ConnectionString As String)
        Dim TheMigration As New Migration(ConnectionString, Source, Target, Config)
        With MainProgBar
            .Maximum = TheMigration.MigrationSteps.Count
            .Step = 1
            .Value = 0
        End With
        MainBgWorker.RunWorkerAsync(TheMigration)
    End Sub

    Private Sub MainBgWorker_DoWork(ByVal Sender As Object, ByVal E As System.ComponentModel.DoWorkEventArgs) Handles MainBgWorker.DoWork
        Dim MigrationConfig As Migration = CType(E.Argument, Migration)

        With MigrationConfig.ConnectionStringBuilder

            ' With integrated security only the server is passed; otherwise the user ID and
            ' password from the connection string go along with it.
            If .IntegratedSecurity Then
                Me.MainSqlMgr.ConnectToServer(.DataSource)
            Else
                Me.MainSqlMgr.ConnectToServer(.DataSource, .UserID, .Password)
            End If

            Try
                Dim Counter As Integer = 1
                For Each Migration As MigrationInfo In MigrationConfig.MigrationSteps
                    ' Counter is sent as the progress value rather than a percentage, and it is
                    ' reported before the script runs, so the label reads "n of Maximum" for the
                    ' step in progress.
                    MainBgWorker.ReportProgress(Counter, Migration)
                    ' Any script failure ends the loop, and after the disconnect the exception
                    ' arrives as E.Error in the completed handler.
                    MainSqlMgr.ExecuteNonQuery(.InitialCatalog, Migration.ScriptBody)
                    Counter += 1
                Next

            Finally
                MainSqlMgr.DisconnectFromServer()
            End Try

        End With

    End Sub

    Private Sub MainBgWorker_ProgressChanged(ByVal Sender As Object, ByVal E As System.ComponentModel.ProgressChangedEventArgs) Handles MainBgWorker.ProgressChanged
        lblProgress.Text = String.Format("Processing script {0} of {1}", E.ProgressPercentage, MainProgBar.Maximum)
        With CType(E.UserState, MigrationInfo)
            lblSource.Text = .Source.ToString()
            lblTarget.Text = .Target.ToString()
        End With
        ' One increment per report, so after the last step the bar equals Maximum, the step count.
        MainProgBar.Increment(1)
        Application.DoEvents()
    End Sub

    Private Sub MainBgWorker_RunWorkerCompleted(ByVal Sender As Object, ByVal E As System.ComponentModel.RunWorkerCompletedEventArgs) Handles MainBgWorker.RunWorkerCompleted
        Dim MsgCaption As String = "Upgrade Complete"
        Dim MsgError As String = "Database successfully upgraded"
        Dim MsgBoxType As MsgBoxStyle = MsgBoxStyle.Information

        'If error then update message and type
        If E.Error IsNot Nothing Then
            MsgCaption = "Error During Upgrade"
            MsgError = E.Error.Message
            MsgBoxType = MsgBoxStyle.Exclamation
        End If

        MsgBox(MsgError, MsgBoxType, MsgCaption)
        ' Closing the form ends ShowDialog and returns control to Upgrade.
        Me.Close()
    End Sub

End Class
