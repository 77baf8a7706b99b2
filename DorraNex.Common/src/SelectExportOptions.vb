' Shows a Windows Forms dialog where the user picks columns of a DataTable, a delimiter and a
' quoting style, then writes the table's rows to a delimited text file. Display builds the dialog
' and lists the columns; the Export button asks for a path, opens a StreamWriter and hands the
' form to ExportProgressDialog. BeginExport writes an optional header line and one line per row,
' raising RowExported after each line and ExportComplete at the end. EndExport closes the writer
' and reports the file name. OpenExportFile must succeed before BeginExport runs, and EndExport
' comes last.
Imports System.IO

Public Class SelectExportOptions

#Region " Public Fields "
    ''' <summary>
    ''' Carries a label for each written line: "Column Headers" for the header line, otherwise the
    ''' row's zero-based index in the table as text.
    ''' </summary>
    Public Class ExportedRowEventArgs : Inherits EventArgs
        Public ReadOnly rowName As String

        Public Sub New(ByVal row As String)
            rowName = row
        End Sub
    End Class
#End Region '/FIELDS

#Region " Public Properties "
    ''' <summary>
    ''' Reads through the table field, so it throws NullReferenceException if no table has been set.
    ''' </summary>
    Public ReadOnly Property prop_DataTableName() As String
        Get
            Return _tableToExport.TableName
        End Get
    End Property


    Private _exportFileName As String
    Public Property prop_ExportFileName() As String
        Get
            Return _exportFileName
        End Get
        Set(ByVal value As String)
            _exportFileName = value
        End Set
    End Property

    Private _tableToExport As DataTable
    Public Property prop_TableToExport() As DataTable
        Get
            Return _tableToExport
        End Get
        Set(ByVal value As DataTable)
            _tableToExport = value
        End Set
    End Property

#End Region ' \ Public Properties

#Region " Public Events "
    Public Event RowExported(ByVal Sender As Object, ByVal E As ExportedRowEventArgs)
    Public Event ExportComplete(ByVal Sender As Object, ByVal E As System.EventArgs)
#End Region ' \ Public Events

#Region " Constructor(s) "
    Const _comma As Char = ","
    Const _tab As Char = Microsoft.VisualBasic.vbTab
    Const _space As Char = " "
    Const _doubleQuote As Char = Chr(34)
    Const _singleQuote As Char = Chr(39)

    ''' <summary>
    ''' Each delimiter radio handler writes vbNullChar here when its button clears, so the value
    ''' used at export is whatever the handlers wrote last.
    ''' </summary>
    Dim _delimiter As Char = _comma
    ''' <summary>
    ''' vbNullChar means "no qualifier". The export methods test for it to choose between optional
    ''' wrapping and always wrapping in this character.
    ''' </summary>
    Dim _textQualifier As Char = vbNullChar
    Dim _exportStreamWriter As StreamWriter
    ''' <summary>
    ''' Names of columns whose text is RTF. They are converted to plain text only when cbConvertRTF
    ''' is checked.
    ''' </summary>
    Dim _rtfColNames As ArrayList

    Public Sub New(ByVal tbl As DataTable, ByVal excludedCols As String(), ByVal rtfCols As String())
        MyBase.New()
        InitializeComponent()
        ' The designer checks the double-quote button inside InitializeComponent. The wrap box
        ' starts unchecked, so the button is cleared, its handler resetting the qualifier to
        ' "none", and ticking the box checks it again.
        If Not cbWrapInQuotes.Checked Then rbWrapStringsDoubleQuotes.Checked = False
        ' Set before InitUI, which reads the table's columns.
        prop_TableToExport = tbl
        If rtfCols IsNot Nothing Then
            ' A missing list becomes an empty one, so the Contains call during export needs no
            ' Nothing check.
            _rtfColNames = New ArrayList(rtfCols)
        Else
            _rtfColNames = New ArrayList()
        End If
        InitUI(excludedCols)
    End Sub

    Public Shared Function Display(ByVal tbl As DataTable, Optional ByVal excludedCols As String() = Nothing, Optional ByVal rtfCols As String() = Nothing) As Windows.Forms.DialogResult
        Dim dlg As New SelectExportOptions(tbl, excludedCols, rtfCols)
        Return BriroZo.Utils.UI.Forms.Display(dlg)
    End Function

#End Region ' \ Constructor(s)

#Region " Public Methods "
#End Region ' \ Public Methods

#Region " Private Methods "
    ''' <summary>
    ''' Lists every column whose name is not in excludedCols, and checks it. Matching is exact and
    ''' case-sensitive through ArrayList.Contains. The order of the checked items sets the order of
    ''' the columns in the output.
    ''' </summary>
    Private Sub InitUI(ByVal excludedCols As String())
        Dim exCols As ArrayList
        If excludedCols IsNot Nothing Then
            exCols = New ArrayList(excludedCols)
        Else
            exCols = New ArrayList()
        End If
        chklbColumns.Items.Clear()
        For Each col As DataColumn In _tableToExport.Columns
            If Not exCols.Contains(col.ColumnName) Then
                chklbColumns.Items.Add(col.ColumnName, True)
            End If
        Next
    End Sub

    Public Sub BeginExport()
        ExportDataTable()
        RaiseEvent ExportComplete(Me, New System.EventArgs)
    End Sub

    Private Function OpenExportFile() As Boolean
        svDlg.InitialDirectory = Application.StartupPath & "\"
        ' Offers a .csv filter when the delimiter is a comma, chosen directly or typed as the
        ' custom delimiter after trimming. Any other delimiter gets .txt.
        If (Me.rbComma.Checked) OrElse (Me.rbCustom.Checked AndAlso Me.tbCustomDelimiter.Text.Trim.Equals(",")) Then
            svDlg.Filter = "csv | *.csv"
        Else
            svDlg.Filter = "txt | *.txt"
        End If
        If svDlg.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.prop_ExportFileName = svDlg.FileName
        Else
            ' On cancel no file is opened and prop_ExportFileName keeps its old value.
            Return False
        End If
        Try
            ' A new StreamWriter on the path replaces any existing file. If it fails to open, the
            ' message is shown and False tells the caller to skip the export.
            _exportStreamWriter = New StreamWriter(Me.prop_ExportFileName)
            Return True
        Catch ex As Exception
            MsgBox(String.Format("{0}", ex.Message), MsgBoxStyle.Exclamation, "Error opening file")
            Return False
        End Try
    End Function

    Private Sub ExportDataTable()
        If cbOutputColHdrs.Checked Then ExportColumnHeaders()
        ExportData()
    End Sub

    ''' <summary>
    ''' Column names are quoted by the same rules as string cells, so the header line lines up with
    ''' the data lines.
    ''' </summary>
    Private Sub ExportColumnHeaders()
        Dim colData As String = Nothing
        Dim rowData As String = Nothing
        With _exportStreamWriter
            For i As Integer = 0 To chklbColumns.CheckedItems.Count - 1
                colData = chklbColumns.CheckedItems.Item(i)
                ' With no qualifier, a name is wrapped in double quotes only if "always wrap" is
                ' chosen and the name contains a delimiter or line-break character. With a
                ' qualifier, every name is wrapped.
                If _textQualifier.CompareTo(ControlChars.NullChar) = 0 Then
                    If Me.rbAlwaysWrapUnqualifiedText.Checked Then
                        colData = WrapIfContainsEmbeddedCharacters(colData)
                    End If
                    rowData &= colData
                Else
                    rowData &= _textQualifier
                    rowData &= Escape(colData, _textQualifier)
                    rowData &= _textQualifier
                End If
                ' Delimiters go between fields only. Three checked columns a, b, c with a comma
                ' delimiter give a,b,c with no trailing comma.
                If i <> chklbColumns.CheckedItems.Count - 1 Then
                    rowData &= _delimiter
                End If
            Next
            .WriteLine(rowData)
        End With
        RaiseEvent RowExported(Me, New ExportedRowEventArgs("Column Headers"))
    End Sub

    Private Sub ExportData()
        Dim colName As String
        Dim rowData As String
        Dim colData As String

        With _exportStreamWriter
            For Each row As DataRow In Me.prop_TableToExport.Rows
                rowData = Nothing
                For i As Integer = 0 To chklbColumns.CheckedItems.Count - 1
                    colName = chklbColumns.CheckedItems.Item(i)
                    ' Only String, DateTime and Char columns get RTF conversion and quoting. Every
                    ' other type is written with its ToString as it stands.
                    If ((Me.prop_TableToExport.Columns(colName).DataType.Equals(GetType(String))) OrElse _
                       (Me.prop_TableToExport.Columns(colName).DataType.Equals(GetType(DateTime))) OrElse _
                       (Me.prop_TableToExport.Columns(colName).DataType.Equals(GetType(Char)))) Then
                        ' DBNull becomes an empty field before any quoting. With a double-quote
                        ' qualifier it is written as "".
                        If row(colName).Equals(DBNull.Value) Then
                            colData = String.Empty
                        Else
                            colData = row(colName).ToString
                        End If
                        ' RTF conversion runs before escaping, so quotes in the converted text are
                        ' doubled as well.
                        If cbConvertRTF.Checked AndAlso _rtfColNames.Contains(colName) Then
                            colData = BriroZo.RTF.RTFProcessor.ConvertRTFToText(colData)
                        End If
                        If _textQualifier.CompareTo(ControlChars.NullChar) = 0 Then
                            If Me.rbAlwaysWrapUnqualifiedText.Checked Then
                                colData = WrapIfContainsEmbeddedCharacters(colData)
                            End If
                            rowData &= colData
                        Else
                            rowData &= _textQualifier
                            rowData &= Escape(colData, _textQualifier)
                            rowData &= _textQualifier
                        End If
                    Else
                        ' A DBNull in a non-text column gives an empty field, because
                        ' DBNull.ToString returns an empty string.
                        rowData &= row(colName).ToString
                    End If
                    If i <> chklbColumns.CheckedItems.Count - 1 Then
                        rowData &= _delimiter
                    End If
                Next
                .WriteLine(rowData)
                ' IndexOf searches the rows for each line written, giving a zero-based position
                ' such as "0" for the first row.
                RaiseEvent RowExported(Me, New ExportedRowEventArgs(_tableToExport.Rows.IndexOf(row).ToString))
            Next
        End With
    End Sub

    ''' <summary>
    ''' Doubles every occurrence of targetChar. He"llo with a double quote splits into He and llo,
    ''' and they are joined with "" to give He""llo. Input without the character is returned
    ''' unchanged.
    ''' </summary>
    Private Function Escape(ByVal inStr As String, ByVal targetChar As Char) As String
        If Not inStr.Contains(targetChar) Then
            Return inStr
        End If
        Return Join(inStr.Split(targetChar), targetChar & targetChar)
    End Function

    Private Function WrapIfContainsEmbeddedCharacters(ByVal inStr As String) As String
        ' Checks for a comma and a tab even when neither is the current delimiter. A value holding
        ' a tab is therefore quoted in comma output too.
        If inStr.Contains(_delimiter) OrElse inStr.Contains(_comma) OrElse inStr.Contains(_tab) OrElse inStr.Contains(vbCr) OrElse inStr.Contains(vbLf) Then
            inStr = WrapInDoubleQuotes(inStr)
        End If
        Return inStr
    End Function

    Private Function WrapInDoubleQuotes(ByVal inStr As String) As String
        ' a"b becomes "a""b": the inner quote is doubled, then the whole value is enclosed.
        Return String.Format("{0}{1}{2}", _doubleQuote, Escape(inStr, _doubleQuote), _doubleQuote)
    End Function

    ''' <summary>
    ''' Needs the writer that OpenExportFile opened. Calling it without one throws
    ''' NullReferenceException inside CloseExportStreamWriter.
    ''' </summary>
    Public Sub EndExport()
        CloseExportStreamWriter()
        MessageBox.Show("Export Completed!" & vbCrLf & "Data exported to " & Me.prop_ExportFileName, "EXPORT", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.DefaultDesktopOnly, False)
    End Sub

    Private Sub CloseExportStreamWriter()
        With _exportStreamWriter
            .Close()
            .Dispose()
        End With
    End Sub
#End Region ' \ Private Methods

#Region " UI Handlers "
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnExport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExport.Click
        ' The options form closes whether or not a file was chosen, so cancelling the save dialog
        ' ends the whole export.
        If OpenExportFile() Then ExportProgressDialog.Display(Me)
        Me.Close()
    End Sub

    Private Sub rbComma_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbComma.CheckedChanged
        If rbComma.Checked Then
            _delimiter = _comma
        Else
            _delimiter = vbNullChar
        End If
    End Sub

    Private Sub rbTab_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbTab.CheckedChanged
        If rbTab.Checked Then
            _delimiter = _tab
        Else
            _delimiter = vbNullChar
        End If
    End Sub

    Private Sub rbCustom_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbCustom.CheckedChanged
        If rbCustom.Checked Then
            ' Reads the textbox at the moment the option is picked. Later edits are picked up by
            ' the TextChanged handler below.
            tbCustomDelimiter.Enabled = True : _delimiter = CChar(tbCustomDelimiter.Text)
        Else
            tbCustomDelimiter.Enabled = False : _delimiter = vbNullChar
        End If
    End Sub

    ''' <summary>
    ''' MaxLength is 1, and CChar keeps only the first character of the text.
    ''' </summary>
    Private Sub tbCustomDelimeter_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbCustomDelimiter.TextChanged
        ' The box is enabled only while the custom option is selected, so in practice edits happen
        ' only then.
        _delimiter = CChar(tbCustomDelimiter.Text)
    End Sub

    ''' <summary>
    ''' Quoting all strings and conditional wrapping exclude each other. Ticking the box enables the
    ''' qualifier choices and defaults them to double quotes. Clearing it falls back to wrapping
    ''' unqualified text only when needed.
    ''' </summary>
    Private Sub cbWrapInQuotes_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbWrapInQuotes.CheckedChanged
        Me.rbWrapStringsSingleQuotes.Enabled = cbWrapInQuotes.Checked
        Me.rbWrapStringsDoubleQuotes.Enabled = cbWrapInQuotes.Checked
        Me.rbAlwaysWrapUnqualifiedText.Enabled = Not cbWrapInQuotes.Checked
        Me.rbNeverWrapUnqualifiedText.Enabled = Not cbWrapInQuotes.Checked

        ' Setting these Checked values raises the qualifier handlers, which update _textQualifier
        ' to match.
        If cbWrapInQuotes.Checked Then
            Me.rbWrapStringsSingleQuotes.Checked = False
            Me.rbWrapStringsDoubleQuotes.Checked = True
            Me.rbAlwaysWrapUnqualifiedText.Checked = False
            Me.rbNeverWrapUnqualifiedText.Checked = False
        Else
            Me.rbWrapStringsSingleQuotes.Checked = False
            Me.rbWrapStringsDoubleQuotes.Checked = False
            Me.rbAlwaysWrapUnqualifiedText.Checked = True
            Me.rbNeverWrapUnqualifiedText.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Clearing this button resets the qualifier to "none". Unless another handler writes it again,
    ''' the export then treats strings as unqualified.
    ''' </summary>
    Private Sub rbWrapStringsDoubleQuotes_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbWrapStringsDoubleQuotes.CheckedChanged
        If rbWrapStringsDoubleQuotes.Checked Then
            _textQualifier = _doubleQuote
        Else
            _textQualifier = vbNullChar
        End If
    End Sub

    Private Sub rbWrapStringsSingleQuotes_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbWrapStringsSingleQuotes.CheckedChanged
        If rbWrapStringsSingleQuotes.Checked Then
            _textQualifier = _singleQuote
        Else
            _textQualifier = vbNullChar
        End If
    End Sub

    ''' <summary>
    ''' Only acts when this button becomes checked, so clearing it leaves the column selection as
    ''' the user left it.
    ''' </summary>
    Private Sub rbDeselectAll_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbDeselectAll.CheckedChanged
        If rbDeselectAll.Checked Then
            For i As Integer = 0 To chklbColumns.Items.Count - 1
                chklbColumns.SetItemChecked(i, False)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Checks every listed column, including any the user had cleared by hand.
    ''' </summary>
    Private Sub rbSelectAll_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbSelectAll.CheckedChanged
        If rbSelectAll.Checked Then
            For i As Integer = 0 To chklbColumns.Items.Count - 1
                chklbColumns.SetItemChecked(i, True)
            Next
        End If
    End Sub

#End Region ' \ UI Handlers

End Class
