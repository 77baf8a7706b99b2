Imports DataDynamics.ActiveReports
Imports BriroZo.ActiveReports.Reports

Namespace Reports
    ''' <summary>
    ''' A subreport listing names with their values, one pair a line; pairs without a value are
    ''' left out, so an empty list tells the caller to hide the group.
    ''' </summary>
    Public Class NameValuePairsReport
        Inherits EnhancedReport

        Public ReadOnly NameValuePairs As New DataTable("NameValuePairs")
        Public ReadOnly tbName As New TextBox() With {.DataField = "Name", .Height = 0.2!, .Width = 1.75!}
        Public ReadOnly tbValue As New TextBox() With {.DataField = "Value", .Left = 1.8!, .Height = 0.2!, .Width = 4.7!}

        Public Sub New()
            MyBase.New("Name Value Pairs")
            AddDefaultBookmark = False
            PageSettings.Margins = New DataDynamics.ActiveReports.Document.Margins(0, 0, 0, 0)
            NameValuePairs.Columns.Add("Name", GetType(String))
            NameValuePairs.Columns.Add("Value", GetType(String))
            tbName.Style = "font-weight: bold; "
            Dim Detail As New Detail() With {.Height = 0.22!}
            Detail.Controls.Add(tbName)
            Detail.Controls.Add(tbValue)
            Sections.Add(Detail)
            DataSource = NameValuePairs
        End Sub

        Public Sub AddNameValuePair(ByVal Name As String, ByVal Value As Object)
            If Value Is Nothing OrElse IsDBNull(Value) Then Return
            Dim Text As String = CStr(Value).Trim()
            If Text.Length = 0 Then Return
            NameValuePairs.Rows.Add(Name, Text)
        End Sub

        Protected Overrides Sub OnReportStart(ByVal sender As Object, ByVal e As EventArgs)
            MyBase.OnReportStart(sender, e)
            ExtendControls(tbValue)
        End Sub
    End Class
End Namespace
