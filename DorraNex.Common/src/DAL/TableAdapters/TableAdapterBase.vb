Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Data.SqlClient

Namespace DAL
    ''' <summary>
    ''' Shared body of the Common TableAdapters: reads a table of the main database (My.Settings
    ''' MainConnectionString) into its typed DataTable and writes changed rows back through
    ''' INSERT/UPDATE/DELETE built from the columns the database table has (columns kept only in
    ''' VirtualColumnsXML are not stored). A new row gets its identity ID back after the insert.
    ''' </summary>
    Public MustInherit Class TableAdapterBase(Of TTable As {DataTable, New})
        Inherits System.ComponentModel.Component

        Protected ReadOnly TableName As String
        Protected ReadOnly KeyColumns As String()
        Private _DBColumns As List(Of String)
        ''' <summary>Stored columns that only the database's procedures set: a row's UPDATE leaves them as stored.</summary>
        Protected ProcedureColumns As String() = New String() {}

        ''' <param name="KeyColumns">The key, comma-separated; a key of "ID" is the table's identity.</param>
        Protected Sub New(ByVal TableName As String, Optional ByVal KeyColumns As String = "ID")
            MyBase.New()
            Me.TableName = TableName
            Me.KeyColumns = KeyColumns.Split(","c).Select(Function(c) c.Trim()).ToArray()
        End Sub

        Protected Overridable Function NewConnection() As SqlConnection
            Return New SqlConnection(My.MySettings.Default.MainConnectionString)
        End Function

        Private Function NewCommand(ByVal Connection As SqlConnection, ByVal SQL As String, ByVal Args() As Object) As SqlCommand
            Dim Cmd As New SqlCommand(SQL, Connection)
            For i As Integer = 0 To Args.Length - 1
                Cmd.Parameters.AddWithValue("@p" & i, If(Args(i) Is Nothing, CObj(DBNull.Value), Args(i)))
            Next
            Return Cmd
        End Function

        ''' <summary>Runs a SELECT (parameters @p0, @p1, ...) into a new typed table.</summary>
        Protected Function Fill(ByVal SQL As String, ByVal ParamArray Args() As Object) As TTable
            Dim Table As New TTable
            Fill(Table, SQL, Args)
            Return Table
        End Function

        Protected Function Fill(ByVal Table As DataTable, ByVal SQL As String, ByVal ParamArray Args() As Object) As Integer
            Using Conn As SqlConnection = NewConnection(), DA As New SqlDataAdapter(NewCommand(Conn, SQL, Args))
                Return DA.Fill(Table)
            End Using
        End Function

        Protected Function Scalar(ByVal SQL As String, ByVal ParamArray Args() As Object) As Object
            Using Conn As SqlConnection = NewConnection(), Cmd As SqlCommand = NewCommand(Conn, SQL, Args)
                Conn.Open()
                Return Cmd.ExecuteScalar()
            End Using
        End Function

        Protected Function Execute(ByVal SQL As String, ByVal ParamArray Args() As Object) As Integer
            Using Conn As SqlConnection = NewConnection(), Cmd As SqlCommand = NewCommand(Conn, SQL, Args)
                Conn.Open()
                Return Cmd.ExecuteNonQuery()
            End Using
        End Function

        ''' <summary>SELECT of every stored column; Where and OrderBy are optional SQL.</summary>
        Protected Function SelectSQL(Optional ByVal Where As String = Nothing) As String
            Dim SQL As String = String.Format("SELECT * FROM [{0}]", TableName)
            If Where IsNot Nothing Then SQL &= " WHERE " & Where
            If DBColumns.Contains("Sort") Then SQL &= " ORDER BY [Sort]"
            Return SQL
        End Function

        ''' <summary>
        ''' Rows of one owner: by the owner's ID (Parent), or by the ID of one of its rows (Sibling).
        ''' </summary>
        Protected Function GetChildData(ByVal ParentColumn As String, ByVal ID As Integer?, ByVal IDType As Enums.IDTypeEnum, Optional ByVal AndWhere As String = Nothing, Optional ByVal AndArg As Object = Nothing) As TTable
            Dim Where As String
            If IDType = Enums.IDTypeEnum.Sibling Then
                Where = String.Format("[{0}] = (SELECT [{0}] FROM [{1}] WHERE [ID] = @p0)", ParentColumn, TableName)
            Else
                Where = String.Format("[{0}] = @p0", ParentColumn)
            End If
            If AndWhere Is Nothing Then Return Fill(SelectSQL(Where), ID)
            Return Fill(SelectSQL(Where & " AND " & AndWhere), ID, AndArg)
        End Function

        Public Overridable Function GetData() As TTable
            Return Fill(SelectSQL())
        End Function

        Public Overridable Function Fill(ByVal Table As TTable) As Integer
            If Table Is Nothing Then Throw New ArgumentNullException("Table")
            Table.Clear()
            Return Fill(Table, SelectSQL())
        End Function

        ''' <summary>The columns the database table holds (read once from an empty SELECT).</summary>
        Protected ReadOnly Property DBColumns() As List(Of String)
            Get
                If _DBColumns Is Nothing Then
                    Dim Cols As New List(Of String)
                    Using Conn As SqlConnection = NewConnection(), Cmd As SqlCommand = NewCommand(Conn, String.Format("SELECT TOP 0 * FROM [{0}]", TableName), New Object() {})
                        Conn.Open()
                        Using R As SqlDataReader = Cmd.ExecuteReader()
                            For i As Integer = 0 To R.FieldCount - 1
                                Cols.Add(R.GetName(i))
                            Next
                        End Using
                    End Using
                    _DBColumns = Cols
                End If
                Return _DBColumns
            End Get
        End Property

        Public Function Update(ByVal Table As DataTable) As Integer
            Return Update(Table.Select(Nothing, Nothing, DataViewRowState.Added Or DataViewRowState.ModifiedCurrent Or DataViewRowState.Deleted))
        End Function

        Public Function Update(ByVal DataSet As DataSet) As Integer
            Dim Count As Integer = 0
            For Each T As DataTable In DataSet.Tables
                If T.TableName = TableName Then Count += Update(T)
            Next
            Return Count
        End Function

        Public Function Update(ByVal Row As DataRow) As Integer
            Return Update(New DataRow() {Row})
        End Function

        Public Function Update(ByVal Rows() As DataRow) As Integer
            If Rows.Length = 0 Then Return 0
            Dim Table As DataTable = Rows(0).Table
            Dim Identity As Boolean = KeyColumns.Length = 1 AndAlso KeyColumns(0) = "ID"
            ' Stored columns that the DataTable holds; an identity key is never written.
            Dim Cols As List(Of String) = DBColumns.Where(Function(c) Table.Columns.Contains(c) AndAlso Table.Columns(c).Expression = "" AndAlso Not (Identity AndAlso c = "ID")).ToList()
            Dim KeyWhere As String = String.Join(" AND ", KeyColumns.Select(Function(k) String.Format("[{0}] = @Original_{0}", k)).ToArray())

            Using Conn As SqlConnection = NewConnection(), DA As New SqlDataAdapter()
                DA.MissingSchemaAction = MissingSchemaAction.Ignore
                DA.InsertCommand = New SqlCommand(String.Format("INSERT INTO [{0}] ({1}) VALUES ({2})", TableName, _
                    String.Join(", ", Cols.Select(Function(c) "[" & c & "]").ToArray()), _
                    String.Join(", ", Cols.Select(Function(c) "@" & c).ToArray())), Conn)
                If Identity Then
                    DA.InsertCommand.CommandText &= String.Format(";" & vbCrLf & "SELECT * FROM [{0}] WHERE ([ID] = SCOPE_IDENTITY())", TableName)
                    DA.InsertCommand.UpdatedRowSource = UpdateRowSource.FirstReturnedRecord
                Else
                    DA.InsertCommand.UpdatedRowSource = UpdateRowSource.None
                End If
                DA.UpdateCommand = New SqlCommand(String.Format("UPDATE [{0}] SET {1} WHERE {2}", TableName, _
                    String.Join(", ", Cols.Where(Function(c) Not ProcedureColumns.Contains(c)).Select(Function(c) String.Format("[{0}] = @{0}", c)).ToArray()), KeyWhere), Conn)
                DA.UpdateCommand.UpdatedRowSource = UpdateRowSource.None
                DA.DeleteCommand = New SqlCommand(String.Format("DELETE FROM [{0}] WHERE {1}", TableName, KeyWhere), Conn)
                For Each c As String In Cols
                    AddParameter(DA.InsertCommand, "@" & c, Table.Columns(c), DataRowVersion.Current)
                    AddParameter(DA.UpdateCommand, "@" & c, Table.Columns(c), DataRowVersion.Current)
                Next
                For Each k As String In KeyColumns
                    AddParameter(DA.UpdateCommand, "@Original_" & k, Table.Columns(k), DataRowVersion.Original)
                    AddParameter(DA.DeleteCommand, "@Original_" & k, Table.Columns(k), DataRowVersion.Original)
                Next
                ' The identity comes back into a read-only ID column, so it is opened for the update.
                Dim IDColumn As DataColumn = If(Identity, Table.Columns("ID"), Nothing)
                Dim WasReadOnly As Boolean = IDColumn IsNot Nothing AndAlso IDColumn.ReadOnly
                If WasReadOnly Then IDColumn.ReadOnly = False
                Try
                    Return DA.Update(Rows)
                Finally
                    If WasReadOnly Then IDColumn.ReadOnly = True
                End Try
            End Using
        End Function

        Private Shared Sub AddParameter(ByVal Cmd As SqlCommand, ByVal Name As String, ByVal Column As DataColumn, ByVal Version As DataRowVersion)
            Dim P As New SqlParameter(Name, SqlTypeOf(Column.DataType))
            P.SourceColumn = Column.ColumnName
            P.SourceVersion = Version
            P.IsNullable = True
            Cmd.Parameters.Add(P)
        End Sub

        Private Shared Function SqlTypeOf(ByVal T As Type) As SqlDbType
            Select Case True
                Case T Is GetType(Byte()) : Return SqlDbType.VarBinary
                Case T Is GetType(Integer) : Return SqlDbType.Int
                Case T Is GetType(Boolean) : Return SqlDbType.Bit
                Case T Is GetType(DateTime) : Return SqlDbType.DateTime
                Case T Is GetType(Decimal) : Return SqlDbType.Money
                Case T Is GetType(Double), T Is GetType(Single) : Return SqlDbType.Float
                Case Else : Return SqlDbType.NVarChar
            End Select
        End Function

    End Class
End Namespace
