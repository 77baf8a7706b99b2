Option Compare Text
Option Strict On
Option Explicit On

Imports DataDynamics.ActiveReports.Document

Namespace Forms
''' <summary>
''' Shows a rendered report document page by page, with a button that prints it.
''' </summary>
Public Class ReportViewer
    Inherits System.Windows.Forms.Form

    ''' <summary>Screen pixels to a page inch.</summary>
    Private Const PixelsPerInch As Single = 96

    Private ReadOnly ViewedDocument As Document
    Private WithEvents toolPrint As ToolStripButton
    Private WithEvents toolClose As ToolStripButton
    Friend ReadOnly pnlPages As FlowLayoutPanel

    Public Shared Function Display(ByVal Document As Document, ByVal ParentForm As Form) As DialogResult
        Using Viewer As New ReportViewer(Document)
            Return BriroZo.Utils.UI.Forms.Display(Viewer, ParentForm)
        End Using
    End Function

    Private Sub New(ByVal Document As Document)
        MyBase.New()
        ViewedDocument = Document
        Me.Text = "Print Preview"
        Me.Size = New Size(900, 700)
        Me.StartPosition = FormStartPosition.CenterParent
        Me.ShowInTaskbar = False

        pnlPages = New FlowLayoutPanel
        pnlPages.Dock = DockStyle.Fill
        pnlPages.AutoScroll = True
        pnlPages.FlowDirection = FlowDirection.TopDown
        pnlPages.WrapContents = False
        pnlPages.BackColor = SystemColors.AppWorkspace

        toolPrint = New ToolStripButton("Print")
        toolPrint.Enabled = Document.Pages.Count > 0
        toolClose = New ToolStripButton("Close")
        ' Items handed to Mono's ToolStrip constructor are never drawn; added afterwards they are.
        Dim Tools As New ToolStrip()
        Tools.Items.AddRange(New ToolStripItem() {toolPrint, toolClose})
        Tools.Dock = DockStyle.Top

        Me.Controls.Add(pnlPages)
        Me.Controls.Add(Tools)

        ' Each page is drawn once into a picture at screen size.
        For Each DocPage As Page In Document.Pages
            Dim Picture As New Bitmap(CInt(DocPage.Width * PixelsPerInch), CInt(DocPage.Height * PixelsPerInch))
            Using g As Graphics = Graphics.FromImage(Picture)
                DocPage.Draw(g, New RectangleF(0, 0, Picture.Width, Picture.Height))
            End Using
            Dim Box As New PictureBox
            Box.Image = Picture
            Box.Size = Picture.Size
            Box.Margin = New Padding(10)
            pnlPages.Controls.Add(Box)
        Next
    End Sub

    Private Sub toolPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles toolPrint.Click
        ViewedDocument.Print(True, True)
    End Sub

    Private Sub toolClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles toolClose.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            For Each Box As PictureBox In pnlPages.Controls
                If Box.Image IsNot Nothing Then Box.Image.Dispose()
            Next
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
End Namespace
