' Provides shared access to one status dialog and two ways to print an inspection. The
' one-argument overload asks for an action and then hands the job to a separate FastPrint
' executable. The two-argument overload builds an InspectionFullReport in this process and
' previews, exports or prints it.
Imports DorraNex.Commercial.Printing.Reports
Imports DorraNex.Commercial.Printing.ReportAssemblers
Imports DorraNex.Commercial.Printing.Forms

Public NotInheritable Class Globals
    Private Sub New()
    End Sub
    Public Shared Function Status() As StatusDialog
        ' Static keeps a single dialog for all callers, created on the first call.
        Static SI As StatusDialog = New StatusDialog
        If SI Is Nothing Then
            SI = New StatusDialog
            SI.CreateControl()
        End If
        Return SI
    End Function
End Class

Public NotInheritable Class Functions
    Private Sub New()
    End Sub

    Public Shared Sub PrintInspection(ByVal I As Commercial.Objects.Inspection)
        Dim Action As Common.Printing.Enums.PreviewPrintActionEnum = PrintOptionsDialog.Display(I)
        If Action = Common.Printing.Enums.PreviewPrintActionEnum.Cancel Then Exit Sub
        ' Static resolves the executable path once, on the first call, and reuses it afterwards.
        Static FastPrintExe As IO.FileInfo = Common.Globals.AppInfo.Dirs.MainExeDir("DorraNex.Commercial.FastPrint.exe", True)
        ' Quotes the exe path for spaces, then passes the inspection key and the action name, for
        ' example Print.
        Dim Cmd As String = String.Format("""{0}"" {1} {2}", FastPrintExe.FullName, I.Key, Action.ToString)
        Shell(Cmd, AppWinStyle.NormalFocus)
    End Sub

    Public Shared Sub PrintInspection(ByVal I As Commercial.Objects.Inspection, ByVal Action As Common.Printing.Enums.PreviewPrintActionEnum)
        If Action = Common.Printing.Enums.PreviewPrintActionEnum.Cancel Then
            MsgBox("Action cannot be 'Cancel'", MsgBoxStyle.Exclamation, "Invalid Action")
            Exit Sub
        End If

        ' A value of -1 is a sentinel that means the user must pick the action.
        If Action = -1 Then
            'Prompt for it
            Action = PrintOptionsDialog.Display(I)
        End If
        If Action = Common.Printing.Enums.PreviewPrintActionEnum.Cancel Then Exit Sub

        Dim R As New InspectionFullReport(I)


        ' Closes the shared status dialog before the viewer, export or print starts.
        Globals.Status.Close()
        Select Case Action
            Case Common.Printing.Enums.PreviewPrintActionEnum.Preview
                Common.Printing.Forms.ReportViewer.Display(R, Form.ActiveForm)
            Case Common.Printing.Enums.PreviewPrintActionEnum.ExportToPDF
                R.ExportToPDF(Form.ActiveForm, BriroZo.Enums.TrueFalsePromptEnum.True)
            Case Common.Printing.Enums.PreviewPrintActionEnum.Print
                R.Print(True, True)
        End Select
    End Sub

End Class
