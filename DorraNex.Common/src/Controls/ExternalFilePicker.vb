' A user control for choosing one file through an open-file dialog. It shows the file's local path
' in a label, can preview .rtf or .txt content in a rich text box, and can open the file through
' the shell. Every change of selection ends in SetSelectedFile(Uri), which stores the Uri and then
' refreshes the launch button, the label, the dialog's default file name and the preview. String
' input from the Text property or the dialog is first turned into an absolute Uri. The dirty flag
' is cleared after load and is set only when the user picks a file through the dialog.
Option Compare Text

Imports System.ComponentModel
Imports System.IO

Namespace Controls
Public Class ExternalFilePicker
    Private p_NoFileText As String = "(no file selected)"
    Private p_ShowPreview As Boolean = False
    Private p_SelectedFile As Uri = Nothing

    ''' <summary>
    ''' Resetting the flag after the base load means a selection assigned during setup is not
    ''' counted as a user change.
    ''' </summary>
    Protected Overloads Overrides Sub OnLoad(ByVal e As System.EventArgs)
        MyBase.OnLoad(e)
        Me.DirtyStateManager.IsDirty = False
    End Sub

    <Browsable(False), _
    DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Property SelectedFile() As Uri
        Get
            Return Me.p_SelectedFile
        End Get
        Set(ByVal Value As Uri)
            Me.SetSelectedFile(Value)
        End Set
    End Property

    ''' <summary>
    ''' The preview box stays visible only when ShowPreview is on, a file is selected and its
    ''' extension is .rtf or .txt in any case; for any other file it is hidden. The box is cleared
    ''' before reading, so old content never stays under a new file, and the whole file is read at
    ''' once.
    ''' </summary>
    Private Sub UpdatePreview()
        Dim CanPreview As Boolean = (Me.ShowPreview AndAlso Not (Me.SelectedFile) Is Nothing)
        If CanPreview Then
            Me.erbMain.Clear()
            Select Case Path.GetExtension(Me.SelectedFile.LocalPath).ToUpper
                Case ".RTF"
                    Me.erbMain.Rtf = My.Computer.FileSystem.ReadAllText(Me.SelectedFile.LocalPath)
                Case ".TXT"
                    Me.erbMain.Text = My.Computer.FileSystem.ReadAllText(Me.SelectedFile.LocalPath)
                Case Else
                    CanPreview = False
            End Select
        End If
        Me.erbMain.Visible = CanPreview
    End Sub

    Private Sub SetSelectedFile(ByVal Value As String)
        If (String.IsNullOrEmpty(Value)) Then Exit Sub
        Dim Scrub As String = Value
        If Not (Uri.IsWellFormedUriString(Scrub, UriKind.Absolute)) Then
            Scrub = String.Format("file:///{0}", Value.TrimStart("/"c))
        End If
        Me.SetSelectedFile(New Uri(Scrub))
    End Sub

    ''' <summary>
    ''' Nothing is accepted here through SelectedFile: it disables launching, shows NoFileText and
    ''' empties the dialog's file name.
    ''' </summary>
    Private Sub SetSelectedFile(ByVal Value As Uri)
        Me.p_SelectedFile = Value
        Me.btnLaunch.Enabled = Not (Me.SelectedFile) Is Nothing
        Me.lblFile.Text = If(Me.SelectedFile IsNot Nothing, Me.SelectedFile.LocalPath, Me.NoFileText)
        Me.dlgBrowse.FileName = If(Me.SelectedFile IsNot Nothing, Me.SelectedFile.LocalPath, String.Empty)
        Me.UpdatePreview()
    End Sub

    ''' <summary>
    ''' Cancelling the dialog changes nothing, not even the dirty flag.
    ''' </summary>
    Private Sub SelectFile()
        If Me.dlgBrowse.ShowDialog(Me.ParentForm) = Windows.Forms.DialogResult.OK Then
            Me.SetSelectedFile(Me.dlgBrowse.FileName)
            Me.DirtyStateManager.IsDirty = True
        End If
    End Sub

    ''' <summary>
    ''' This relies on btnLaunch being enabled only while a file is selected.
    ''' </summary>
    Private Sub LaunchFile()
        Common.Globals.OpenWithShell(Me.p_SelectedFile.LocalPath)
    End Sub

    Private Sub Button_Click(ByVal Sender As Object, ByVal E As System.EventArgs) Handles btnBrowse.Click, btnLaunch.Click
        Select Case True
            Case Sender Is Me.btnBrowse
                Me.SelectFile()
            Case Sender Is Me.btnLaunch
                Me.LaunchFile()
        End Select
    End Sub

    ''' <summary>
    ''' The getter returns the label's text, which is either the selected local path or NoFileText.
    ''' The setter parses the value as a path or URI.
    ''' </summary>
    <DefaultValue("(no file selected)"), _
    Category("Appearance")> _
    Public Overrides Property Text() As String
        Get
            Return Me.lblFile.Text
        End Get
        Set(ByVal Value As String)
            Me.SetSelectedFile(Value)
        End Set
    End Property

    ''' <summary>
    ''' A new value appears only at the next selection change, because the label is not refreshed
    ''' here.
    ''' </summary>
    <Category("Appearance"), _
     DefaultValue("(no file selected)")> _
    Public Property NoFileText() As String
        Get
            Return Me.p_NoFileText
        End Get
        Set(ByVal Value As String)
            Me.p_NoFileText = Value
        End Set
    End Property

    <DefaultValue(False), _
    Category("Behavior")> _
    Public Property ShowPreview() As Boolean
        Get
            Return Me.p_ShowPreview
        End Get
        Set(ByVal Value As Boolean)
            Me.p_ShowPreview = Value
            Me.UpdatePreview()
        End Set
    End Property

    <DefaultValue("Browse..."), _
    Category("Appearance")> _
    Public Property ViewerButtonText() As String
        Get
            Return Me.btnBrowse.Text
        End Get
        Set(ByVal Value As String)
            Me.btnBrowse.Text = Value
        End Set
    End Property

    <DefaultValue("View with External Application..."), _
     Category("Appearance")> _
    Public Property BrowserButtonText() As String
        Get
            Return Me.btnLaunch.Text
        End Get
        Set(ByVal Value As String)
            Me.btnLaunch.Text = Value
        End Set
    End Property

    <DefaultValue("Select a File"), _
     Category("Appearance")> _
    Public Property BrowserDialogText() As String
        Get
            Return Me.dlgBrowse.Title
        End Get
        Set(ByVal Value As String)
            Me.dlgBrowse.Title = Value
        End Set
    End Property

    ''' <summary>
    ''' The value goes straight to the dialog, as description and pattern pairs separated by "|".
    ''' </summary>
    <DefaultValue("PDF File|*.pdf|RTF File| *.rtf|Text File|*.txt|All Files|*.*"), _
     Category("Behavior")> _
    Public Property BrowserDialogFilter() As String
        Get
            Return Me.dlgBrowse.Filter
        End Get
        Set(ByVal Value As String)
            Me.dlgBrowse.Filter = Value
        End Set
    End Property

End Class
End Namespace
