Option Explicit On
Option Strict On

Imports System.ComponentModel
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document

Namespace Reports
    <Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
    Partial Class DocumentReport
        Inherits BriroZo.ActiveReports.Reports.EnhancedReport

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            MyBase.Dispose(disposing)
        End Sub

        Private WithEvents tbTitle As TextBox
        Friend WithEvents ClientBlock As GroupHeader
        Friend WithEvents SignatureBlock As GroupFooter
        Friend WithEvents TitleBlock As GroupHeader
        Friend WithEvents TitleBlockFooter As GroupFooter
        Friend WithEvents tbInspectorSignatureDate As TextBox
        Friend WithEvents tbInspectorSignature As TextBox
        Friend WithEvents tbClientSignatureDate As TextBox
        Friend WithEvents tbClientSignature As TextBox
        Friend WithEvents tbClientLabel As TextBox
        Friend WithEvents tbClientInfo As TextBox
        Friend WithEvents tbAddressLabel As TextBox
        Friend WithEvents tbInspectionAddress As TextBox
        Friend WithEvents AddressBlock As GroupHeader
        Friend WithEvents AddressBlockFooter As GroupFooter
        Friend WithEvents PageHeader1 As DataDynamics.ActiveReports.PageHeader
        Friend WithEvents PageFooter1 As DataDynamics.ActiveReports.PageFooter
        Friend WithEvents ThisDetail As Detail
        Friend WithEvents rtbContent As RichTextBox

        'NOTE: The following procedure is required by the designer
        'It can be modified using the designer.  Do not modify it using the code editor.
        <System.Diagnostics.DebuggerStepThrough()> _
        Private Sub InitializeComponent()
            Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DocumentReport))
            Me.ClientBlock = New DataDynamics.ActiveReports.GroupHeader
            Me.tbClientLabel = New DataDynamics.ActiveReports.TextBox
            Me.tbClientInfo = New DataDynamics.ActiveReports.TextBox
            Me.tbAddressLabel = New DataDynamics.ActiveReports.TextBox
            Me.tbInspectionAddress = New DataDynamics.ActiveReports.TextBox
            Me.TitleBlockFooter = New DataDynamics.ActiveReports.GroupFooter
            Me.SignatureBlock = New DataDynamics.ActiveReports.GroupFooter
            Me.tbInspectorSignatureDate = New DataDynamics.ActiveReports.TextBox
            Me.tbInspectorSignature = New DataDynamics.ActiveReports.TextBox
            Me.tbClientSignatureDate = New DataDynamics.ActiveReports.TextBox
            Me.tbClientSignature = New DataDynamics.ActiveReports.TextBox
            Me.tbTitle = New DataDynamics.ActiveReports.TextBox
            Me.TitleBlock = New DataDynamics.ActiveReports.GroupHeader
            Me.AddressBlock = New DataDynamics.ActiveReports.GroupHeader
            Me.AddressBlockFooter = New DataDynamics.ActiveReports.GroupFooter
            Me.PageHeader1 = New DataDynamics.ActiveReports.PageHeader
            Me.PageFooter1 = New DataDynamics.ActiveReports.PageFooter
            Me.ThisDetail = New DataDynamics.ActiveReports.Detail
            Me.rtbContent = New DataDynamics.ActiveReports.RichTextBox
            CType(Me.tbClientLabel, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.tbClientInfo, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.tbAddressLabel, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.tbInspectionAddress, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.tbInspectorSignatureDate, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.tbInspectorSignature, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.tbClientSignatureDate, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.tbClientSignature, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.tbTitle, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
            '
            'ClientBlock
            '
            Me.ClientBlock.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.tbClientLabel, Me.tbClientInfo})
            Me.ClientBlock.Height = 0.5!
            Me.ClientBlock.Name = "ClientBlock"
            '
            'tbClientLabel
            '
            Me.tbClientLabel.Border.BottomColor = System.Drawing.Color.Black
            Me.tbClientLabel.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbClientLabel.Border.LeftColor = System.Drawing.Color.Black
            Me.tbClientLabel.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbClientLabel.Border.RightColor = System.Drawing.Color.Black
            Me.tbClientLabel.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbClientLabel.Border.TopColor = System.Drawing.Color.Black
            Me.tbClientLabel.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbClientLabel.CanShrink = True
            Me.tbClientLabel.Height = 0.188!
            Me.tbClientLabel.Left = 0.0!
            Me.tbClientLabel.Name = "tbClientLabel"
            Me.tbClientLabel.Style = "ddo-char-set: 0; text-align: left; font-size: 9pt; "
            Me.tbClientLabel.Text = "Client Information:"
            Me.tbClientLabel.Top = 0.0!
            Me.tbClientLabel.Width = 1.2!
            '
            'tbClientInfo
            '
            Me.tbClientInfo.Border.BottomColor = System.Drawing.Color.Black
            Me.tbClientInfo.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbClientInfo.Border.LeftColor = System.Drawing.Color.Black
            Me.tbClientInfo.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbClientInfo.Border.RightColor = System.Drawing.Color.Black
            Me.tbClientInfo.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbClientInfo.Border.TopColor = System.Drawing.Color.Black
            Me.tbClientInfo.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbClientInfo.CanShrink = True
            Me.tbClientInfo.Height = 0.1875!
            Me.tbClientInfo.Left = 1.25!
            Me.tbClientInfo.Name = "tbClientInfo"
            Me.tbClientInfo.Style = ""
            Me.tbClientInfo.Text = "[tbClientInfo]"
            Me.tbClientInfo.Top = 0.0!
            Me.tbClientInfo.Width = 2.75!
            '
            'tbAddressLabel
            '
            Me.tbAddressLabel.Border.BottomColor = System.Drawing.Color.Black
            Me.tbAddressLabel.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbAddressLabel.Border.LeftColor = System.Drawing.Color.Black
            Me.tbAddressLabel.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbAddressLabel.Border.RightColor = System.Drawing.Color.Black
            Me.tbAddressLabel.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbAddressLabel.Border.TopColor = System.Drawing.Color.Black
            Me.tbAddressLabel.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbAddressLabel.CanShrink = True
            Me.tbAddressLabel.Height = 0.188!
            Me.tbAddressLabel.Left = 0.0!
            Me.tbAddressLabel.Name = "tbAddressLabel"
            Me.tbAddressLabel.Style = "ddo-char-set: 0; text-align: left; font-size: 9pt; "
            Me.tbAddressLabel.Text = "Inspection Address:"
            Me.tbAddressLabel.Top = 0.0!
            Me.tbAddressLabel.Width = 1.2!
            '
            'tbInspectionAddress
            '
            Me.tbInspectionAddress.Border.BottomColor = System.Drawing.Color.Black
            Me.tbInspectionAddress.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbInspectionAddress.Border.LeftColor = System.Drawing.Color.Black
            Me.tbInspectionAddress.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbInspectionAddress.Border.RightColor = System.Drawing.Color.Black
            Me.tbInspectionAddress.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbInspectionAddress.Border.TopColor = System.Drawing.Color.Black
            Me.tbInspectionAddress.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbInspectionAddress.CanShrink = True
            Me.tbInspectionAddress.Height = 0.1875!
            Me.tbInspectionAddress.Left = 1.25!
            Me.tbInspectionAddress.Name = "tbInspectionAddress"
            Me.tbInspectionAddress.Style = ""
            Me.tbInspectionAddress.Text = "[tbInspectionAddress]"
            Me.tbInspectionAddress.Top = 0.0!
            Me.tbInspectionAddress.Width = 2.75!
            '
            'TitleBlockFooter
            '
            Me.TitleBlockFooter.CanGrow = False
            Me.TitleBlockFooter.Height = 0.0!
            Me.TitleBlockFooter.Name = "TitleBlockFooter"
            Me.TitleBlockFooter.Visible = False
            '
            'SignatureBlock
            '
            Me.SignatureBlock.CanShrink = True
            Me.SignatureBlock.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.tbInspectorSignatureDate, Me.tbInspectorSignature, Me.tbClientSignatureDate, Me.tbClientSignature})
            Me.SignatureBlock.Height = 1.708333!
            Me.SignatureBlock.Name = "SignatureBlock"
            '
            'tbInspectorSignatureDate
            '
            Me.tbInspectorSignatureDate.Border.BottomColor = System.Drawing.Color.Black
            Me.tbInspectorSignatureDate.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbInspectorSignatureDate.Border.LeftColor = System.Drawing.Color.Black
            Me.tbInspectorSignatureDate.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbInspectorSignatureDate.Border.RightColor = System.Drawing.Color.Black
            Me.tbInspectorSignatureDate.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbInspectorSignatureDate.Border.TopColor = System.Drawing.Color.Black
            Me.tbInspectorSignatureDate.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
            Me.tbInspectorSignatureDate.Height = 0.1875!
            Me.tbInspectorSignatureDate.Left = 3.25!
            Me.tbInspectorSignatureDate.Name = "tbInspectorSignatureDate"
            Me.tbInspectorSignatureDate.Style = "ddo-char-set: 0; font-size: 8.25pt; "
            Me.tbInspectorSignatureDate.Text = "Date Signed"
            Me.tbInspectorSignatureDate.Top = 1.25!
            Me.tbInspectorSignatureDate.Width = 1.0!
            '
            'tbInspectorSignature
            '
            Me.tbInspectorSignature.Border.BottomColor = System.Drawing.Color.Black
            Me.tbInspectorSignature.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbInspectorSignature.Border.LeftColor = System.Drawing.Color.Black
            Me.tbInspectorSignature.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbInspectorSignature.Border.RightColor = System.Drawing.Color.Black
            Me.tbInspectorSignature.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbInspectorSignature.Border.TopColor = System.Drawing.Color.Black
            Me.tbInspectorSignature.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
            Me.tbInspectorSignature.Height = 0.1875!
            Me.tbInspectorSignature.Left = 0.0!
            Me.tbInspectorSignature.Name = "tbInspectorSignature"
            Me.tbInspectorSignature.Style = "ddo-char-set: 0; font-size: 8.25pt; "
            Me.tbInspectorSignature.Text = "Inspector Signature"
            Me.tbInspectorSignature.Top = 1.25!
            Me.tbInspectorSignature.Width = 3.0!
            '
            'tbClientSignatureDate
            '
            Me.tbClientSignatureDate.Border.BottomColor = System.Drawing.Color.Black
            Me.tbClientSignatureDate.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbClientSignatureDate.Border.LeftColor = System.Drawing.Color.Black
            Me.tbClientSignatureDate.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbClientSignatureDate.Border.RightColor = System.Drawing.Color.Black
            Me.tbClientSignatureDate.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbClientSignatureDate.Border.TopColor = System.Drawing.Color.Black
            Me.tbClientSignatureDate.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
            Me.tbClientSignatureDate.Height = 0.188!
            Me.tbClientSignatureDate.Left = 3.25!
            Me.tbClientSignatureDate.Name = "tbClientSignatureDate"
            Me.tbClientSignatureDate.Style = "ddo-char-set: 0; font-size: 8.25pt; "
            Me.tbClientSignatureDate.Text = "Date Signed"
            Me.tbClientSignatureDate.Top = 0.625!
            Me.tbClientSignatureDate.Width = 1.0!
            '
            'tbClientSignature
            '
            Me.tbClientSignature.Border.BottomColor = System.Drawing.Color.Black
            Me.tbClientSignature.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbClientSignature.Border.LeftColor = System.Drawing.Color.Black
            Me.tbClientSignature.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbClientSignature.Border.RightColor = System.Drawing.Color.Black
            Me.tbClientSignature.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbClientSignature.Border.TopColor = System.Drawing.Color.Black
            Me.tbClientSignature.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.Solid
            Me.tbClientSignature.Height = 0.1875!
            Me.tbClientSignature.Left = 0.0!
            Me.tbClientSignature.Name = "tbClientSignature"
            Me.tbClientSignature.Style = "ddo-char-set: 0; font-size: 8.25pt; "
            Me.tbClientSignature.Text = "Client Signature"
            Me.tbClientSignature.Top = 0.625!
            Me.tbClientSignature.Width = 3.0!
            '
            'tbTitle
            '
            Me.tbTitle.Border.BottomColor = System.Drawing.Color.Black
            Me.tbTitle.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbTitle.Border.LeftColor = System.Drawing.Color.Black
            Me.tbTitle.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbTitle.Border.RightColor = System.Drawing.Color.Black
            Me.tbTitle.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbTitle.Border.TopColor = System.Drawing.Color.Black
            Me.tbTitle.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.tbTitle.Height = 0.2553626!
            Me.tbTitle.Left = 0.0!
            Me.tbTitle.Name = "tbTitle"
            Me.tbTitle.Style = "color: MidnightBlue; ddo-char-set: 0; text-align: center; font-weight: bold; font" & _
                "-size: 14.25pt; "
            Me.tbTitle.Text = "[tbTitle]"
            Me.tbTitle.Top = 0.0!
            Me.tbTitle.Width = 4.0!
            '
            'TitleBlock
            '
            Me.TitleBlock.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.tbTitle})
            Me.TitleBlock.Height = 0.5!
            Me.TitleBlock.Name = "TitleBlock"
            '
            'AddressBlock
            '
            Me.AddressBlock.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.tbAddressLabel, Me.tbInspectionAddress})
            Me.AddressBlock.Height = 0.5!
            Me.AddressBlock.Name = "AddressBlock"
            '
            'AddressBlockFooter
            '
            Me.AddressBlockFooter.Height = 0.0!
            Me.AddressBlockFooter.Name = "AddressBlockFooter"
            Me.AddressBlockFooter.Visible = False
            '
            'PageHeader1
            '
            Me.PageHeader1.Height = 0.25!
            Me.PageHeader1.Name = "PageHeader1"
            '
            'PageFooter1
            '
            Me.PageFooter1.Height = 0.25!
            Me.PageFooter1.Name = "PageFooter1"
            '
            'ThisDetail
            '
            Me.ThisDetail.CanShrink = True
            Me.ThisDetail.ColumnSpacing = 0.0!
            Me.ThisDetail.Controls.AddRange(New DataDynamics.ActiveReports.ARControl() {Me.rtbContent})
            Me.ThisDetail.Height = 0.5!
            Me.ThisDetail.Name = "ThisDetail"
            '
            'rtbContent
            '
            Me.rtbContent.AutoReplaceFields = True
            Me.rtbContent.BackColor = System.Drawing.Color.Transparent
            Me.rtbContent.Border.BottomColor = System.Drawing.Color.Black
            Me.rtbContent.Border.BottomStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.rtbContent.Border.LeftColor = System.Drawing.Color.Black
            Me.rtbContent.Border.LeftStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.rtbContent.Border.RightColor = System.Drawing.Color.Black
            Me.rtbContent.Border.RightStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.rtbContent.Border.TopColor = System.Drawing.Color.Black
            Me.rtbContent.Border.TopStyle = DataDynamics.ActiveReports.BorderLineStyle.None
            Me.rtbContent.CanShrink = True
            Me.rtbContent.Font = New System.Drawing.Font("Arial", 10.0!)
            Me.rtbContent.ForeColor = System.Drawing.Color.Black
            Me.rtbContent.Height = 0.1875!
            Me.rtbContent.Left = 0.0!
            Me.rtbContent.Name = "rtbContent"
            Me.rtbContent.RTF = resources.GetString("rtbContent.RTF")
            Me.rtbContent.Top = 0.0!
            Me.rtbContent.Width = 4.0!
            '
            'DocumentReport
            '
            Me.MasterReport = False
            Me.PageSettings.Margins.Bottom = 0.0!
            Me.PageSettings.Margins.Top = 0.0!
            Me.PageSettings.PaperHeight = 11.0!
            Me.PageSettings.PaperWidth = 8.5!
            Me.Sections.Add(Me.PageHeader1)
            Me.Sections.Add(Me.TitleBlock)
            Me.Sections.Add(Me.ClientBlock)
            Me.Sections.Add(Me.AddressBlock)
            Me.Sections.Add(Me.ThisDetail)
            Me.Sections.Add(Me.AddressBlockFooter)
            Me.Sections.Add(Me.SignatureBlock)
            Me.Sections.Add(Me.TitleBlockFooter)
            Me.Sections.Add(Me.PageFooter1)
            Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-" & _
                        "weight: normal; font-size: 10pt; color: Black; ", "Normal"))
            Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold; ", "Heading1", "Normal"))
            Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-" & _
                        "style: italic; ", "Heading2", "Normal"))
            Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold; ", "Heading3", "Normal"))
            CType(Me.tbClientLabel, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.tbClientInfo, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.tbAddressLabel, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.tbInspectionAddress, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.tbInspectorSignatureDate, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.tbInspectorSignature, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.tbClientSignatureDate, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.tbClientSignature, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.tbTitle, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

        End Sub
    End Class
End Namespace
