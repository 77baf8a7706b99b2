Namespace Reports
    <Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
    Partial Class ContactsReport
        Inherits BriroZo.ActiveReports.Reports.EnhancedReport

        'Form overrides dispose to clean up the component list.
        Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
            MyBase.Dispose(disposing)
        End Sub

        'NOTE: The following procedure is required by the Windows Form Designer
        'It can be modified using the Windows Form Designer.  
        'Do not modify it using the code editor.
        <System.Diagnostics.DebuggerStepThrough()> _
        Private Sub InitializeComponent()
            Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(ContactsReport))
            Me.ThisDetail = New DataDynamics.ActiveReports.Detail
            Me.picContactPhoto = New DataDynamics.ActiveReports.Picture
            Me.tbContactType = New DataDynamics.ActiveReports.TextBox
            Me.tbContactName = New DataDynamics.ActiveReports.TextBox
            Me.lblDataRow = New DataDynamics.ActiveReports.Label
            Me.tbContactInfo = New DataDynamics.ActiveReports.TextBox
            Me.GroupHeader1 = New DataDynamics.ActiveReports.GroupHeader
            Me.grpBottomLine = New DataDynamics.ActiveReports.GroupFooter
            Me.BottomLine = New DataDynamics.ActiveReports.Line
            CType(Me.picContactPhoto, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.tbContactType, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.tbContactName, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.lblDataRow, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.tbContactInfo, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
            '
            'ThisDetail
            '
            Me.ThisDetail.CanGrow = False
            Me.ThisDetail.ColumnCount = 2
            Me.ThisDetail.ColumnDirection = DataDynamics.ActiveReports.ColumnDirection.AcrossDown
            Me.ThisDetail.ColumnSpacing = 0.2!
            Me.ThisDetail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.picContactPhoto, Me.tbContactType, Me.tbContactName, Me.lblDataRow, Me.tbContactInfo})
            Me.ThisDetail.Height = 0.9583333!
            Me.ThisDetail.Name = "ThisDetail"
            '
            'picContactPhoto
            '
            Me.picContactPhoto.Border.BottomColor = System.Drawing.Color.Black
            Me.picContactPhoto.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.picContactPhoto.Border.LeftColor = System.Drawing.Color.Black
            Me.picContactPhoto.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.picContactPhoto.Border.RightColor = System.Drawing.Color.Black
            Me.picContactPhoto.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.picContactPhoto.Border.TopColor = System.Drawing.Color.Black
            Me.picContactPhoto.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.picContactPhoto.DataField = "PhotoData"
            Me.picContactPhoto.Height = 0.3125!
            Me.picContactPhoto.Image = Nothing
            Me.picContactPhoto.ImageData = Nothing
            Me.picContactPhoto.Left = 0.125!
            Me.picContactPhoto.LineColor = System.Drawing.Color.MidnightBlue
            Me.picContactPhoto.LineStyle = DataDynamics.ActiveReports.LineStyle.Solid
            Me.picContactPhoto.LineWeight = 2.0!
            Me.picContactPhoto.Name = "picContactPhoto"
            Me.picContactPhoto.SizeMode = DataDynamics.ActiveReports.SizeModes.Zoom
            Me.picContactPhoto.Top = 0.3125!
            Me.picContactPhoto.Width = 0.75!
            '
            'tbContactType
            '
            Me.tbContactType.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
            Me.tbContactType.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
            Me.tbContactType.Border.LeftColor = System.Drawing.Color.Black
            Me.tbContactType.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbContactType.Border.RightColor = System.Drawing.Color.Black
            Me.tbContactType.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbContactType.Border.TopColor = System.Drawing.Color.Black
            Me.tbContactType.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbContactType.CanShrink = True
            Me.tbContactType.DataField = "ContactType"
            Me.tbContactType.Height = 0.1875!
            Me.tbContactType.Left = 0.0!
            Me.tbContactType.Name = "tbContactType"
            Me.tbContactType.Style = "color: Black; font-weight: bold; "
            Me.tbContactType.Text = "[tbContactType]"
            Me.tbContactType.Top = 0.0!
            Me.tbContactType.Width = 1.75!
            '
            'tbContactName
            '
            Me.tbContactName.Border.BottomColor = System.Drawing.Color.Black
            Me.tbContactName.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbContactName.Border.LeftColor = System.Drawing.Color.Black
            Me.tbContactName.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbContactName.Border.RightColor = System.Drawing.Color.Black
            Me.tbContactName.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbContactName.Border.TopColor = System.Drawing.Color.Black
            Me.tbContactName.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbContactName.CanShrink = True
            Me.tbContactName.Height = 0.1875!
            Me.tbContactName.Left = 1.0!
            Me.tbContactName.Name = "tbContactName"
            Me.tbContactName.Style = "ddo-char-set: 0; font-weight: bold; font-size: 9pt; white-space: nowrap; "
            Me.tbContactName.Text = "[tbContactName]"
            Me.tbContactName.Top = 0.29!
            Me.tbContactName.Width = 1.375!
            '
            'lblDataRow
            '
            Me.lblDataRow.Border.BottomColor = System.Drawing.Color.Black
            Me.lblDataRow.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.lblDataRow.Border.LeftColor = System.Drawing.Color.Black
            Me.lblDataRow.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.lblDataRow.Border.RightColor = System.Drawing.Color.Black
            Me.lblDataRow.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.lblDataRow.Border.TopColor = System.Drawing.Color.Black
            Me.lblDataRow.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.lblDataRow.DataField = "DataRow"
            Me.lblDataRow.Height = 0.1875!
            Me.lblDataRow.HyperLink = Nothing
            Me.lblDataRow.Left = 2.0625!
            Me.lblDataRow.Name = "lblDataRow"
            Me.lblDataRow.Style = "color: Fuchsia; ddo-char-set: 0; font-size: 8.25pt; white-space: inherit; "
            Me.lblDataRow.Text = "[DataRow]"
            Me.lblDataRow.Top = 0.0!
            Me.lblDataRow.Visible = False
            Me.lblDataRow.Width = 0.625!
            '
            'tbContactInfo
            '
            Me.tbContactInfo.Border.BottomColor = System.Drawing.Color.Black
            Me.tbContactInfo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbContactInfo.Border.LeftColor = System.Drawing.Color.Black
            Me.tbContactInfo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbContactInfo.Border.RightColor = System.Drawing.Color.Black
            Me.tbContactInfo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbContactInfo.Border.TopColor = System.Drawing.Color.Black
            Me.tbContactInfo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbContactInfo.CanShrink = True
            Me.tbContactInfo.Height = 0.25!
            Me.tbContactInfo.Left = 1.0!
            Me.tbContactInfo.Name = "tbContactInfo"
            Me.tbContactInfo.Style = "ddo-char-set: 0; font-weight: normal; font-size: 8pt; "
            Me.tbContactInfo.Text = "[tbContactInfo]"
            Me.tbContactInfo.Top = 0.5!
            Me.tbContactInfo.Width = 1.375!
            '
            'GroupHeader1
            '
            Me.GroupHeader1.ColumnLayout = False
            Me.GroupHeader1.Height = 0.0!
            Me.GroupHeader1.Name = "GroupHeader1"
            Me.GroupHeader1.Visible = False
            '
            'grpBottomLine
            '
            Me.grpBottomLine.CanShrink = True
            Me.grpBottomLine.ColumnLayout = False
            Me.grpBottomLine.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.BottomLine})
            Me.grpBottomLine.Height = 0.25!
            Me.grpBottomLine.Name = "grpBottomLine"
            '
            'BottomLine
            '
            Me.BottomLine.Border.BottomColor = System.Drawing.Color.Black
            Me.BottomLine.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.BottomLine.Border.LeftColor = System.Drawing.Color.Black
            Me.BottomLine.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.BottomLine.Border.RightColor = System.Drawing.Color.Black
            Me.BottomLine.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.BottomLine.Border.TopColor = System.Drawing.Color.Black
            Me.BottomLine.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.BottomLine.Height = 0.0!
            Me.BottomLine.Left = 0.0!
            Me.BottomLine.LineColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
            Me.BottomLine.LineWeight = 1.0!
            Me.BottomLine.Name = "BottomLine"
            Me.BottomLine.Top = 0.0!
            Me.BottomLine.Width = 3.0!
            Me.BottomLine.X1 = 0.0!
            Me.BottomLine.X2 = 3.0!
            Me.BottomLine.Y1 = 0.0!
            Me.BottomLine.Y2 = 0.0!
            '
            'ContactsReport
            '
            Me.MasterReport = False
            Me.PageSettings.Margins.Bottom = 0.0!
            Me.PageSettings.Margins.Top = 0.0!
            Me.PageSettings.PaperHeight = 11.0!
            Me.PageSettings.PaperWidth = 8.5!
            Me.PrintWidth = 6.0!
            Me.Sections.Add(Me.GroupHeader1)
            Me.Sections.Add(Me.ThisDetail)
            Me.Sections.Add(Me.grpBottomLine)
            Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; fo" & _
                        "nt-size: 10pt; color: Black; ", "Normal"))
            Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold; ", "Heading1", "Normal"))
            Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: italic; ", "Heading2", "Normal"))
            Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold; ", "Heading3", "Normal"))
            CType(Me.picContactPhoto, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.tbContactType, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.tbContactName, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.lblDataRow, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.tbContactInfo, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

        End Sub
        Friend WithEvents picContactPhoto As DataDynamics.ActiveReports.Picture
        Friend WithEvents tbContactType As DataDynamics.ActiveReports.TextBox
        Friend WithEvents tbContactName As DataDynamics.ActiveReports.TextBox
        Friend WithEvents lblDataRow As DataDynamics.ActiveReports.Label
        Friend WithEvents ThisDetail As DataDynamics.ActiveReports.Detail
        Friend WithEvents tbContactInfo As DataDynamics.ActiveReports.TextBox
        Friend WithEvents GroupHeader1 As DataDynamics.ActiveReports.GroupHeader
        Friend WithEvents grpBottomLine As DataDynamics.ActiveReports.GroupFooter
        Friend WithEvents BottomLine As DataDynamics.ActiveReports.Line
    End Class
End Namespace
