' Builds a mailto link from a recipient and optional cc, bcc, subject and body. Each part is
' percent-escaped and joined with "&" into a query, which a UriBuilder attaches to the recipient.
' The shorter overloads pass Nothing for the parts they lack and end in the five-argument version.
Option Compare Text
Imports System.Text

Public Module Uri

    Public Function MailTo(ByVal Recipient As String, ByVal CarbonCopy As String, ByVal BlindCopy As String, ByVal Subject As String, ByVal Body As String) As String
        Dim TSB As New StringBuilder
        ' A part is skipped when it is Nothing or only whitespace, and the "&" goes in only after
        ' an earlier part, so the query never starts with one.
        If CarbonCopy IsNot Nothing AndAlso CarbonCopy.Trim.Length > 0 Then
            If TSB.Length > 0 Then
                TSB.Append("&")
            End If
            TSB.AppendFormat("cc={0}", System.Uri.EscapeDataString(CarbonCopy))
        End If

        If BlindCopy IsNot Nothing AndAlso BlindCopy.Trim.Length > 0 Then
            If TSB.Length > 0 Then
                TSB.Append("&")
            End If
            TSB.AppendFormat("bcc={0}", System.Uri.EscapeDataString(BlindCopy))
        End If

        If Subject IsNot Nothing AndAlso Subject.Trim.Length > 0 Then
            If TSB.Length > 0 Then
                TSB.Append("&")
            End If
            TSB.AppendFormat("subject={0}", System.Uri.EscapeDataString(Subject))
        End If

        If Body IsNot Nothing AndAlso Body.Trim.Length > 0 Then
            If TSB.Length > 0 Then
                TSB.Append("&")
            End If
            TSB.AppendFormat("body={0}", System.Uri.EscapeDataString(Body))
        End If

        ' The recipient is handed to the builder as its host.
        Dim MailToBuilder As New UriBuilder(System.Uri.UriSchemeMailto, Recipient)
        If TSB.Length > 0 Then
            MailToBuilder.Query = TSB.ToString
        End If
        ' The link is rebuilt from the parsed user info, host and query, and the query is empty
        ' when no part was added.
        Return String.Format("{0}:{1}@{2}{3}", MailToBuilder.Uri.Scheme, MailToBuilder.Uri.UserInfo, MailToBuilder.Uri.Host, MailToBuilder.Uri.Query)
    End Function

    Public Function MailTo(ByVal Recipient As String, ByVal Subject As String, ByVal Body As String) As String
        Return MailTo(Recipient, Nothing, Nothing, Subject, Body)
    End Function

    Public Function MailTo(ByVal Recipient As String, ByVal Subject As String) As String
        ' The body is Nothing, so no body parameter appears in the link.
        Return MailTo(Recipient, Subject, Nothing)
    End Function

End Module
