' Stamps finished report pages after rendering. One routine writes a "Page n of m" caption onto
' every page of a document, at the position of the shared footer's section-and-page text box. The
' other applies a sample stamp to each page. Page numbering can carry on across several documents
' because the caller gets back the next number to use.
Imports DataDynamics.ActiveReports
Imports DataDynamics.ActiveReports.Document
Imports BriroZo.ActiveReports
Imports BriroZo.ActiveReports.Reports
Imports DorraNex.Common.Printing
Imports DorraNex.Common.Printing.Overlays
Imports DorraNex.Residential.Printing.Overlays

Namespace Overlays

Public Class OverlayHelper

   ''' <summary>
   ''' The private constructor means the class is used only through its shared members.
   ''' </summary>
   Private Sub New()
   End Sub

   'Returns the next page number counter after stamping the pages
   Public Shared Function StampPageNos(ByVal CommonFooter As CommonFooter, ByVal D As Document, ByVal TotalPages As Integer, _
                                       Optional ByVal StartPageNo As Integer = 1) As Integer
      ' For example, StartPageNo 1 on a 5-page document stamps pages 1 to 5 and returns 6.
      Dim PageNo As Integer = StartPageNo

      '---- Setup Page Number Display Settings ----'
      Dim PageCapFormat As String = "Page {0} of {1}"
      Dim PageCapLeft, PageCapTop, PageCapWidth, PageCapHeight As Single

      With CommonFooter.PageSettings
         PageCapLeft = .Margins.Left
         ' The top is measured up from the bottom of the paper: a paper height of 11, a footer
         ' height of 0.5 and a text box top of 0.1 give 11 - 0.5 + 0.1 = 10.6.
         PageCapTop = CommonFooter.PageSettings.PaperHeight - CommonFooter.PageFooterSection.Height + CommonFooter.tbSectionAndPage.Top
         PageCapWidth = CommonFooter.PrintWidth
         PageCapHeight = CommonFooter.tbSectionAndPage.Height
      End With

      Dim PageCapFont As New Font("Arial", 9, FontStyle.Bold, GraphicsUnit.Point)

      '---- Apply page numbering ----'
      For Each P As Page In D.Pages
         With P
            ' Font and alignment are copied from the footer text box, so the stamped caption
            ' matches the footer's own styling.
            .Font = CommonFooter.tbSectionAndPage.Font
            .TextAlignment = CommonFooter.tbSectionAndPage.Alignment
            .ForeColor = Color.White
            .ForeColor = Color.Black
            ' The total comes from the caller, not D.Pages.Count, so it can count pages that are
            ' not in D.
            .DrawText(String.Format(PageCapFormat, PageNo, TotalPages), _
                      PageCapLeft, PageCapTop, PageCapWidth, PageCapHeight)
         End With

         PageNo += 1
      Next

      PageCapFont.Dispose()

      Return PageNo
   End Function

   Public Shared Sub StampSampleMessage(ByVal D As Document)
      Dim S As New SampleStamp()
      For Each P As Page In D.Pages
         S.ApplyTo(P)
      Next
   End Sub
End Class

End Namespace
