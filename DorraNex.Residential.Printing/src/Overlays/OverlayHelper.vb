' Stamps a sample-message overlay onto every page of the given document, reusing one SampleStamp
' instance for all pages.
Imports DorraNex.Common.Printing.Overlays
Imports DataDynamics.ActiveReports.Document

Namespace Overlays
    Public Class OverlayHelper
        Private Sub New()
        End Sub

        Public Shared Sub StampSampleMessage(ByVal D As Document)
            Dim P As Page
            Dim Stamp As New SampleStamp
            For Each P In D.Pages
                Stamp.ApplyTo(P)
            Next
        End Sub
    End Class
End Namespace
