' Prints one inspection, taking its key and a print action from the command line or, when they are
' missing, from selection dialogs. Main stores both in module fields and starts a foreground STA
' thread that prints while the UI thread runs the shared status dialog's message loop. Cancelling
' the status dialog aborts the print thread and exits that loop, and Main then joins the thread.
' Bad arguments show a warning and end the process.
Imports DorraNex.Commercial.Forms
Imports DorraNex.Commercial.Objects
Imports DorraNex.Commercial.Printing
Imports DorraNex.Common
Imports DorraNex.Common.Printing.Enums
Imports DorraNex.Commercial.Printing.Forms
Imports System.Threading
Imports System.Windows.Forms

Public Module EntryPoint

#Region " Enumerated Constants "

    ''' <summary>
    ''' Values index the command-line array: InspectionKey is 0 and Action is 1.
    ''' </summary>
    Public Enum ArgType As Integer

        InspectionKey
        Action

    End Enum

#End Region

#Region " Member Declarations "

    Private WithEvents _Status As StatusDialog = DorraNex.Commercial.Printing.Globals.Status

    Private _Inspection As Inspection

    ''' <summary>
    ''' -1 means no action has been chosen yet.
    ''' </summary>
    Private _Action As PreviewPrintActionEnum = -1
    ''' <summary>
    ''' Created when the module loads and started once, from Main.
    ''' </summary>
    Private _PrintThread As New Thread(AddressOf PrintThreadStart)

#End Region

#Region " Methods "

    <STAThread()> _
    Public Sub Main(ByVal CmdArgs() As String)

        DorraNex.Common.Globals.AppInfo.Mode = Security.ApplicationMode
        BriroZo.Utils.MySettings.AssignConnectionString = AddressOf AssignConnectionString

        If CmdArgs.Length >= 1 Then
            Dim InspectionKey As String = CmdArgs(ArgType.InspectionKey)

            Try
                ' Any exception from the lookup, such as an unknown key, ends the program through
                ' BombOut.
                _Inspection = MainInspectionsCollection(InspectionKey)
            Catch ex As Exception
                BombOut(String.Format("Invalid inspection key '{0}' specified", InspectionKey))
            End Try
        Else
            ' When no key is given the user picks one, and a dialog returning Nothing ends Main
            ' without printing.
            _Inspection = SelectInspectionDialog.Display("IVC4 FastPrint", Form.ActiveForm)

            If _Inspection Is Nothing Then
                Return
            End If
        End If

        If CmdArgs.Length >= 2 Then
            Dim Action As String = CmdArgs(ArgType.Action)

            Try
                ' Enum.Parse is case-sensitive and takes a member name or numeric text; any
                ' failure ends the program.
                _Action = CType(System.Enum.Parse(GetType(PreviewPrintActionEnum), Action), PreviewPrintActionEnum)
            Catch ex As Exception
                BombOut(String.Format("Unknown action '{0}' specified", Action))
            End Try
        Else
            If _Action = -1 Then _Action = PrintOptionsDialog.Display(_Inspection)
            ' Cancel ends without printing.
            If _Action = PreviewPrintActionEnum.Cancel Then Return
        End If

        With _PrintThread
            .IsBackground = False
            ' The print thread shows the viewer and the print and save dialogs.
            .SetApartmentState(ApartmentState.STA)
            .Start()
        End With

        ' Blocks on the status dialog until it closes or Application.Exit is called.
        Application.Run(DorraNex.Commercial.Printing.Globals.Status)

        ' Waits for the foreground print thread to finish or die from Abort.
        _PrintThread.Join()

    End Sub

    Private Sub _Status_Cancelled(ByVal sender As Object, ByVal e As EventArgs) Handles _Status.Cancelled

        ' Raises ThreadAbortException inside PrintThreadStart, which catches it.
        _PrintThread.Abort()

        Application.Exit()

    End Sub

    ''' <summary>
    ''' The report's company header reads the company info from the database named by the
    ''' MainConnectionString appSetting, as the desktop program does.
    ''' </summary>
    Private Sub AssignConnectionString(ByVal MySettings As System.Configuration.ApplicationSettingsBase)
        MySettings.Item("MainConnectionString") = BriroZo.Utils.MySettings.GetCommonConnectionStringBuilder().ToString()
    End Sub

    Private Sub BombOut(ByVal Message As String)

        If Message <> String.Empty Then
            MessageBox.Show(Message, "Exit Application", MessageBoxButtons.OK, _
              MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1, _
              MessageBoxOptions.DefaultDesktopOnly)
        End If

        Application.Exit()
        End

    End Sub

    Private Sub PrintThreadStart()

        Try
            PrintInspection(_Inspection, _Action)
            Thread.Sleep(4000)
        Catch ex As ThreadAbortException

        End Try

    End Sub

#End Region

#Region " Properties "

    Public ReadOnly Property Inspection() As Inspection
        Get
            Return _Inspection
        End Get
    End Property

    Public ReadOnly Property Action() As PreviewPrintActionEnum
        Get
            Return _Action
        End Get
    End Property

#End Region

End Module
