' Groups four buttons that report clicks through a single RequestAction event carrying an
' ActionEnum value. ButtonHandler maps the clicked button to its action. OnRequestAction resets
' the Close button's caption and then raises the event. The buttons are exposed read-only for code
' but hidden from the designer's property grid and serialization. DefaultEvent makes RequestAction
' the event the designer wires up on double-click.
Imports System.Windows.Forms.Design
Imports System.ComponentModel
<DefaultEvent("RequestAction")> Public Class PrintButtonStrip

#Region "RequestAction Event Infrastructure"
    Public Enum ActionEnum
        Preview
        Print
        CreatePDF
        Close
        ' The names the print options dialog (DorraNex.Residential.Printing) uses.
        ScreenPreview = Preview
        PDF = CreatePDF
    End Enum

    Public Delegate Sub RequestActionEventHandler(ByVal Sender As Object, ByVal e As ActionEventArgs)

    Public Class ActionEventArgs
        Inherits EventArgs

        Public ReadOnly Action As ActionEnum

        Public Sub New(ByVal Action As ActionEnum)
            Me.Action = Action
        End Sub

    End Class

    Public Event RequestAction As RequestActionEventHandler

    Protected Sub OnRequestAction(ByVal e As ActionEventArgs)
        ' Reset before handlers run, so a handler that changes btnClose.Text keeps that caption
        ' until the next button click.
        btnClose.Text = "Close"
        RaiseEvent RequestAction(Me, e)
    End Sub

    Protected Sub OnRequestAction(ByVal Action As ActionEnum)
        OnRequestAction(New ActionEventArgs(Action))
    End Sub
#End Region

    Private Sub ButtonHandler(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreatePDF.Click, btnClose.Click, btnPrint.Click, btnPreview.Click
        ' Select Case True takes the first case whose comparison holds; a sender that matches none
        ' raises no event.
        Select Case True
            Case sender Is btnPreview
                OnRequestAction(ActionEnum.Preview)
            Case sender Is btnPrint
                OnRequestAction(ActionEnum.Print)
            Case sender Is btnCreatePDF
                OnRequestAction(ActionEnum.CreatePDF)
            Case sender Is btnClose
                OnRequestAction(ActionEnum.Close)
        End Select
    End Sub

#Region "Properties"
    ''' <summary>
    ''' Hidden from the property grid and not written to designer code, but still offered by
    ''' IntelliSense because of EditorBrowsable Always.
    ''' </summary>
    <EditorBrowsable(EditorBrowsableState.Always)> <Browsable(False)> <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PreviewButton() As Button
        Get
            Return btnPreview
        End Get
    End Property

    <EditorBrowsable(EditorBrowsableState.Always)> <Browsable(False)> <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property PrintButton() As Button
        Get
            Return btnPrint
        End Get
    End Property

    <EditorBrowsable(EditorBrowsableState.Always)> <Browsable(False)> <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property CreatePDF() As Button
        Get
            Return btnCreatePDF
        End Get
    End Property

    <EditorBrowsable(EditorBrowsableState.Always)> <Browsable(False)> <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property CloseButton() As Button
        Get
            Return btnClose
        End Get
    End Property
#End Region

End Class
