' Keeps the invoice of one inspection in Invoice.xml in the inspection's directory. The data is a
' DataSet shaped by the Invoice schema, with a single Invoice details row and an items table of
' line items. The constructor loads the schema, reads any existing file through Revert and makes
' sure a details row exists. Later Revert calls reload the file into the same row and table
' objects, so references taken from InvoiceItems and InvoiceDetails stay valid. The text
' properties edit the details row without writing, TaxPercent saves as soon as it is set, and
' SubTotal and Total sum the item prices without and with tax.
Option Compare Text

Namespace Objects

    Public Class Invoice

        '------------------------------------------------------------------------------------------------------
        '------------------------------------------------------------------------------------------------------
        '------------------------------------------------------------------------------------------------------
        '------------------------------------------------------------------------------------------------------
#Region " Declarations and Setup "

        Public ReadOnly InvoiceItems As DataTable
        Public ReadOnly Inspection As Inspection

        ''' <summary>
        ''' Points at Invoice.xml even when it does not exist yet; Save creates it.
        ''' </summary>
        Protected ReadOnly DataFile As IO.FileInfo
        Protected ReadOnly DataSet As New DataSet
        ''' <summary>
        ''' Always row 0 of the Invoice table; set once in the constructor and updated in place by
        ''' Revert.
        ''' </summary>
        Protected ReadOnly InvoiceDetails As DataRow

        Public Sub New(ByVal InspectionObject As Inspection)

            'object members
            Inspection = InspectionObject

            '//populate "custom prodperty bag" (PPB) dataset
            DataSet.ReadXmlSchema(Common.Globals.AppInfo.Dirs.SchemasDir("Invoice.schema", True).FullName)

            DataFile = BriroZo.IO.GetFileInDir( _
                                Inspection.Directory, _
                                "Invoice.xml", _
                                False)

            ' Runs while InvoiceDetails is still Nothing, so it takes the plain ReadXml path.
            Revert()

            InvoiceItems = DataSet.Tables("items")
            With DataSet.Tables("Invoice")
                ' A missing file, or one without an Invoice row, gets a blank row that is written
                ' only on the next Save.
                If .Rows.Count = 0 Then .Rows.Add(.NewRow)
                InvoiceDetails = .Rows(0)
            End With

        End Sub

#End Region
        '//end declarations and setup ---------------------------------------------------------------------

        '------------------------------------------------------------------------------------------------------
        '------------------------------------------------------------------------------------------------------
        '------------------------------------------------------------------------------------------------------
        '------------------------------------------------------------------------------------------------------

#Region " Persistence "

        ''' <summary>
        ''' A missing file leaves the current data untouched. After construction, the file is read
        ''' into a structural clone, the items are cleared and reimported, and the details row takes
        ''' the file's values by ItemArray. If the file has no Invoice row, the details keep their
        ''' current values while the items are still replaced.
        ''' </summary>
        Public Sub Revert()

            '//populate "custom prodperty bag" (PPB) dataset
            If DataFile.Exists Then
                If InvoiceDetails Is Nothing Then
                    DataSet.ReadXml(DataFile.FullName)
                Else
                    ' Clone copies tables and columns but no rows.
                    Dim FileData As DataSet = DataSet.Clone()
                    FileData.ReadXml(DataFile.FullName)
                    InvoiceItems.Clear()
                    If FileData.Tables("Invoice").Rows.Count > 0 Then InvoiceDetails.ItemArray = FileData.Tables("Invoice").Rows(0).ItemArray
                    For Each FileRow As DataRow In FileData.Tables("items").Rows
                        InvoiceItems.ImportRow(FileRow)
                    Next
                End If
            End If

        End Sub

        ''' <summary>
        ''' Writes the whole DataSet and replaces the file, including any unsaved edits made through
        ''' the text properties.
        ''' </summary>
        Public Sub Save()
            DataSet.WriteXml(DataFile.FullName)
        End Sub

        ''' <summary>
        ''' Removes only the file; the data in memory stays as it is.
        ''' </summary>
        Public Sub Delete()
            If DataFile.Exists Then
                DataFile.Delete()
            End If
        End Sub

#End Region
        '//End Persistence --------------------------------------------------------------------------------

        '------------------------------------------------------------------------------------------------------
        '------------------------------------------------------------------------------------------------------
        '------------------------------------------------------------------------------------------------------
        '------------------------------------------------------------------------------------------------------

#Region " Properties "

        Public Property InvoiceNumber() As String
            Get
                ' Appending an empty string turns a null column into an empty string; FinePrint
                ' and Footer read the same way.
                Return InvoiceDetails.Item("InvoiceNumber") & ""
            End Get
            Set(ByVal Value As String)
                InvoiceDetails("InvoiceNumber") = Value
            End Set
        End Property

        Public Property FinePrint() As String
            Get
                Return InvoiceDetails.Item("FinePrint") & ""
            End Get
            Set(ByVal Value As String)
                InvoiceDetails("FinePrint") = Value
            End Set
        End Property

        Public Property Footer() As String
            Get
                Return InvoiceDetails.Item("Footer") & ""
            End Get
            Set(ByVal Value As String)
                InvoiceDetails("Footer") = Value
            End Set
        End Property


        ''' <summary>
        ''' TaxPercent is parsed and divided by 100; if parsing fails the rate stays 0 and no tax is
        ''' added. Example: items of 100 taxable and 50 not taxable at a TaxPercent of 3.5 give 150
        ''' + 3.5 = 153.5. Sums are kept as Single.
        ''' </summary>
        Public ReadOnly Property Total() As Single
            Get

                If InvoiceItems.Rows.Count = 0 Then Return 0

                Dim LineItem As DataRow
                Dim Taxes As Single
                Dim TaxRate As Single
                Dim TaxRateError As Exception

                Try
                    TaxRate = Single.Parse(Me.TaxPercent) / 100
                Catch ex As Exception
                    TaxRateError = ex
                End Try

                Dim ItemsTotal As Single = 0
                For Each LineItem In InvoiceItems.Rows
                    ItemsTotal += LineItem("Price")
                    If CType(LineItem("Taxable"), Boolean) Then
                        Taxes += LineItem("Price") * TaxRate
                    End If
                Next

                Return ItemsTotal + Taxes

            End Get
        End Property

        ''' <summary>
        ''' The same price sum as Total, without tax.
        ''' </summary>
        Public ReadOnly Property SubTotal() As Single
            Get
                If InvoiceItems.Rows.Count = 0 Then Return 0
                Dim total As Single = 0
                For Each LineItem As DataRow In InvoiceItems.Rows
                    total += LineItem("Price")
                Next
                Return total
            End Get
        End Property

        ''' <summary>
        ''' Kept in the Invoice row with the other details. Reads "0" when no rate is set (also in a
        ''' file saved without one), so no tax applies until a rate is set.
        ''' </summary>
        Public Property TaxPercent() As String
            Get
                If InvoiceDetails.IsNull("TaxPercent") Then Return "0"
                Return InvoiceDetails.Item("TaxPercent")
            End Get
            Set(ByVal Value As String)
                Try
                    ' Parsing and converting back normalises the stored text, so 3.50 is stored as
                    ' 3.5. Text that is not a number raises the ApplicationException below,
                    ' leaving the value unchanged and nothing saved.
                    InvoiceDetails("TaxPercent") = CStr(Single.Parse(Value))
                Catch ex As Exception
                    Throw New ApplicationException("Incorrect format - enter numbers only. " &
                                    "For example, enter a 3.5% tax rate as 3.5")
                End Try
                ' Each valid change writes the whole invoice at once, including other pending
                ' edits.
                Save()
            End Set
        End Property

#End Region
        '//end properties ---------------------------------------------------------------------------------

    End Class

End Namespace
