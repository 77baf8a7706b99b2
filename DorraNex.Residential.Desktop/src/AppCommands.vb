Option Compare Text

Imports DorraNex.Residential.Desktop.MDIPanels
Imports BriroZo.Persistence
Imports DorraNex.Common.Marketing.DAL
Imports BriroZo.Forms
Imports DorraNex.Common.MDIPanels
Imports DorraNex.Residential.Printing.Reports
Imports DorraNex.Common.Printing
Imports DorraNex.Residential.Printing.Options
Imports DorraNex.Residential.Printing.Forms
Imports DorraNex.Common.Mapping
Imports DorraNex.Common.Printing.Forms
Imports DorraNex.Common.Invoicing

Public Class AppCommands
    ''' <summary>
    ''' The private constructor keeps this class from being created; it only holds shared
    ''' commands.
    ''' </summary>
    Private Sub New()
    End Sub

    ''' <summary>Shows the about window.</summary>
    Public Shared Sub ShowAbout()
        ' The About form is also the splash screen, so its OK button is made visible for use
        ' as a dialog.
        With My.Forms.About
            .btnOK.Visible = True
            .ShowDialog(MainForm)
        End With
    End Sub

    ''' <summary>Checks for product updates. If there is an online update, it displays them.</summary>
    Public Shared Sub CheckForProductUpdates(ByVal ShowMessageForCurrent As Boolean)
        Dim strUpdateURL As String = Common.Security.CheckForUpdates(ShowMessageForCurrent)
        ' A Nothing or empty URL means no update page is shown.
        If strUpdateURL IsNot Nothing AndAlso strUpdateURL.Length > 0 Then
            MainForm.ActiveMDIPanel = New Common.MDIPanels.BrowserPanel(strUpdateURL)
        End If
    End Sub

    ''' <summary>Launch the Library Editor.</summary>
    Public Shared Sub ShowLibraryEditor()
        MainForm.ActiveMDIPanel = New MDIPanels.LibraryEditor
    End Sub

    ''' <summary>Launch the Chat Room.</summary>
    Public Shared Sub ShowChatRoom()
        With MainForm
            ' The wait cursor covers creating and activating the browser panel.
            .UseWaitCursor = True
            .ActiveMDIPanel = New Common.MDIPanels.BrowserPanel(BriroZo.AppConfig.GetAppSetting("ChatRoomURL"))
            .UseWaitCursor = False
        End With
    End Sub

    ''' <summary>Launch the Company Website.</summary>
    Public Shared Sub ShowProgramWebsite()
        With MainForm
            .UseWaitCursor = True
            .ActiveMDIPanel = New Common.MDIPanels.BrowserPanel(BriroZo.AppConfig.GetAppSetting("CompanyURL"))
            .UseWaitCursor = False
        End With
    End Sub

    ''' <summary>Launch the Technical Support Website.</summary>
    Public Shared Sub ShowTechSupportUpload()
        With MainForm
            .UseWaitCursor = True
            .ActiveMDIPanel = New Common.MDIPanels.BrowserPanel(BriroZo.AppConfig.GetAppSetting("TechSupportURL"))
            .UseWaitCursor = False
        End With
    End Sub

    ''' <summary>Launch the Client Upload Manager.</summary>
    Public Shared Sub ShowClientUploadManager()
        ' Copies that are not activated open nothing, since the upload URL needs the license
        ' key.
        If Not Common.Security.IsActivated Then Exit Sub

        ' The setting is a format string: {0} takes the license key and {1} the machine ID.
        Dim strManageURL As String = String.Format(BriroZo.AppConfig.GetAppSetting("ManageWebUploadsURL"), Common.Security.LicenseKey, Common.Security.GetMachineID())
        With MainForm
            .UseWaitCursor = True
            .ActiveMDIPanel = New Common.MDIPanels.BrowserPanel(strManageURL)
            .UseWaitCursor = False
        End With
    End Sub

#Region "Inspection Commands"
    ''' <summary>This command launches the inspection editor form.</summary>
    ''' <param name="Inspection">The inspection to be edited.</param>
    Public Shared Sub EditInspection(ByVal Inspection As DAL.InspectionAccess.InspectionsRow)
        ' A null row opens no editor.
        If Inspection Is Nothing Then Exit Sub
        MainForm.ActiveMDIPanel = New MDIPanels.InspectionEditor(Inspection)
    End Sub

    ''' <summary>This command allows one to set the status of an inspection.</summary>
    ''' <param name="Inspection">The inspection whose status is to be set.</param>
    Public Shared Sub EditStatus(ByVal Inspection As DAL.InspectionAccess.InspectionsRow)
        Dim newStatus As String = InputBoxEx.Display("Edit Inspection Status", "Enter the status for the selected inspection:", Inspection.Status)
        ' Nothing leaves the status unchanged and unsaved. An empty string is still saved.
        If newStatus IsNot Nothing Then
            Inspection.Status = newStatus
            Inspection.Save()
        End If
    End Sub

    ''' <summary>Launches a map to the address of the given Inspection.</summary>
    ''' <param name="Inspection">The inspection whose location is to be mapped.</param>
    Public Shared Sub MapLocation(ByVal Inspection As DAL.InspectionAccess.InspectionsRow)
        Dim strMapURL As String = String.Empty
        With Inspection
            ' The country is always passed as "US".
            strMapURL = Common.Mapping.BuildMapURL(.AddressStreet, .AddressCity, .AddressState, .AddressZip, "US")
        End With

        With MainForm
            .UseWaitCursor = True
            .ActiveMDIPanel = New Common.MDIPanels.BrowserPanel(strMapURL)
            .UseWaitCursor = False
        End With
    End Sub

    ''' <summary>Launches a map with directions to the given Inspection.</summary>
    ''' <param name="Inspection">The inspection to be directed to.</param>
    Public Shared Sub ShowDirections(ByVal Inspection As DAL.InspectionAccess.InspectionsRow)
        ' Directions run from the company address as the origin to the inspection address as
        ' the destination.
        Dim strDirectionsURL As String = BuildDirectionsURL(Common.Globals.CompanyInfo.AddressStreet, Common.Globals.CompanyInfo.AddressCity, Common.Globals.CompanyInfo.AddressState, Common.Globals.CompanyInfo.AddressZip, _
            Inspection.AddressStreet, Inspection.AddressCity, Inspection.AddressState, Inspection.AddressZip)
        With MainForm
            .UseWaitCursor = True
            .ActiveMDIPanel = New Common.MDIPanels.BrowserPanel(strDirectionsURL)
            .UseWaitCursor = False
        End With
    End Sub

#Region "Print functions"

    ''' <summary>Launches the regular or summary print options dialog.</summary>
    Public Shared Sub PrintInspection(ByVal Inspection As DorraNex.Residential.DAL.InspectionAccess.InspectionsRow, Optional ByVal IsSummary As Boolean = False)
        If Inspection Is Nothing Then Exit Sub
        ' IsSummary defaults to False, so callers get the regular options dialog unless they
        ' ask for the summary.
        If IsSummary Then
            SumamryPrintOptionsDialog.Display(Inspection, MainForm)
        Else
            PrintOptionsDialog.Display(Inspection, MainForm)
        End If
    End Sub

    ''' <summary>Launches the invoice print dialog.</summary>
    ''' <param name="Inspection">The inspection linked to the invoice to be printed.</param>
    Public Shared Sub PrintInvoice(ByVal Inspection As DAL.InspectionAccess.InspectionsRow)
        ' This is checked first because reading Invoice_ID from a null column of the typed row
        ' throws.
        If Inspection.IsInvoice_IDNull Then
            MsgBox("This Inspection has no Invoice!")
            Exit Sub
        End If

        ' This hands off to the Integer overload with the linked invoice's ID.
        PrintInvoice(Inspection.Invoice_ID)
    End Sub

    ''' <summary>Launches the invoice print dialog.</summary>
    ''' <param name="InvoiceID">The ID of the invoice to be printed.</param>
    Public Shared Sub PrintInvoice(ByVal InvoiceID As Integer)
        Dim hdrReport As Residential.Printing.Overlays.CompanyInfoHeader = Nothing
        Dim invReport As InvoiceReport
        Try
            hdrReport = New Residential.Printing.Overlays.CompanyInfoHeader(Nothing)
            invReport = New InvoiceReport(Nothing, hdrReport, Nothing, Common.Invoicing.Globals.MainInvoicesCollection.GetRowByID(InvoiceID))
            invReport.Run()
        Finally
            ' The header is disposed in Finally, so it is released even if building or running
            ' the report throws. It is disposed before the viewer shows the document.
            If hdrReport IsNot Nothing Then hdrReport.Dispose()
        End Try

        ReportViewer.Display(invReport.Document, MainForm)
    End Sub

#End Region

#End Region
End Class
