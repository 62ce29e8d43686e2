' Stand-in for the Jet 4.0 (Access) database engine, which cannot be had on this machine.
' A small ADO.NET provider that runs the few statements the program's table adapters send:
'   SELECT cols FROM t [ORDER BY k]
'   INSERT INTO t (cols) VALUES (?, ...)      (an AutoNumber column left out gets the next number)
'   UPDATE t SET c = ?, ... WHERE k = ?
'   DELETE FROM t WHERE k = ?
' A database file is text: a first line with the Jet signature, then the DataSet XML with its
' schema. The file is read when a connection opens and written back after each change.
' The password in the connection string is ignored.
Imports System.Data
Imports System.Data.Common
Imports System.IO
Imports System.Text.RegularExpressions

Public NotInheritable Class JetStandInFactory
    Inherits DbProviderFactory

    Public Shared ReadOnly Instance As New JetStandInFactory()

    Public Overrides Function CreateConnection() As DbConnection
        Return New JetStandInConnection()
    End Function

    Public Overrides Function CreateCommand() As DbCommand
        Return New JetStandInCommand()
    End Function

    Public Overrides Function CreateParameter() As DbParameter
        Return New JetStandInParameter()
    End Function

    Public Overrides Function CreateDataAdapter() As DbDataAdapter
        Return New JetStandInDataAdapter()
    End Function
End Class

Public Class JetStandInDataAdapter
    Inherits DbDataAdapter
End Class

Public Class JetStandInConnection
    Inherits DbConnection

    Public Const Signature As String = "Standard Jet DB"

    Private _connectionString As String = ""
    Private _data As DataSet

    Public Overrides Property ConnectionString As String
        Get
            Return _connectionString
        End Get
        Set(ByVal value As String)
            _connectionString = value
        End Set
    End Property

    ''' <summary>The database file: Data Source, with |DataDirectory| resolved.</summary>
    Public Overrides ReadOnly Property DataSource As String
        Get
            Dim builder As New DbConnectionStringBuilder()
            builder.ConnectionString = _connectionString
            Dim folder As String = CStr(AppDomain.CurrentDomain.GetData("DataDirectory"))
            If String.IsNullOrEmpty(folder) Then folder = AppDomain.CurrentDomain.BaseDirectory
            Dim path As String = CStr(builder("Data Source")).Replace("|DataDirectory|", folder.TrimEnd("\"c, "/"c) & "\")
            Return path.Replace("\"c, System.IO.Path.DirectorySeparatorChar)
        End Get
    End Property

    Public Overrides ReadOnly Property Database As String
        Get
            Return ""
        End Get
    End Property

    Public Overrides ReadOnly Property ServerVersion As String
        Get
            Return "04.00.0000"
        End Get
    End Property

    Public Overrides ReadOnly Property State As ConnectionState
        Get
            Return If(_data Is Nothing, ConnectionState.Closed, ConnectionState.Open)
        End Get
    End Property

    Friend ReadOnly Property Data As DataSet
        Get
            If _data Is Nothing Then Throw New InvalidOperationException("The connection is not open.")
            Return _data
        End Get
    End Property

    ''' <summary>
    ''' Every Open reads the file again and replaces the copy it holds, even when the connection is
    ''' already open, where OleDbConnection throws InvalidOperationException. Commands then work
    ''' only on that copy, so rows that another connection saves afterwards are not seen until this
    ''' one reopens, while Jet reads the shared file.
    ''' </summary>
    Public Overrides Sub Open()
        Dim text As String = File.ReadAllText(DataSource)
        Dim firstLine As Integer = text.IndexOf(vbLf)
        If Not text.StartsWith(Signature) OrElse firstLine < 0 Then
            Throw New InvalidDataException("'" & DataSource & "' is not a database file.")
        End If
        Dim data As New DataSet()
        data.ReadXml(New StringReader(text.Substring(firstLine + 1)), XmlReadMode.ReadSchema)
        _data = data
    End Sub

    Public Overrides Sub Close()
        _data = Nothing
    End Sub

    Friend Sub Save()
        Using writer As New StreamWriter(DataSource, False, New System.Text.UTF8Encoding(False))
            writer.WriteLine(Signature)
            _data.WriteXml(writer, XmlWriteMode.WriteSchema)
        End Using
    End Sub

    Public Overrides Sub ChangeDatabase(ByVal databaseName As String)
        Throw New NotSupportedException()
    End Sub

    ''' <summary>
    ''' Transactions are always refused here, while an OleDbConnection to Jet can begin one.
    ''' </summary>
    Protected Overrides Function BeginDbTransaction(ByVal isolationLevel As IsolationLevel) As DbTransaction
        Throw New NotSupportedException()
    End Function

    Protected Overrides Function CreateDbCommand() As DbCommand
        Return New JetStandInCommand() With {.Connection = Me}
    End Function
End Class

Public Class JetStandInCommand
    Inherits DbCommand

    Private Const Name As String = "\[?([^\]]+?)\]?"
    Private Shared ReadOnly SelectForm As New Regex("^SELECT\s+(.+?)\s+FROM\s+" & Name & "(?:\s+ORDER\s+BY\s+" & Name & ")?\s*$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
    Private Shared ReadOnly InsertForm As New Regex("^INSERT\s+INTO\s+" & Name & "\s*\((.+?)\)\s*VALUES\s*\((.+)\)\s*$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
    Private Shared ReadOnly UpdateForm As New Regex("^UPDATE\s+" & Name & "\s+SET\s+(.+?)\s+WHERE\s+" & Name & "\s*=\s*\?\s*$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
    Private Shared ReadOnly DeleteForm As New Regex("^DELETE\s+FROM\s+" & Name & "\s+WHERE\s+" & Name & "\s*=\s*\?\s*$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)

    Private ReadOnly _parameters As New JetStandInParameterCollection()

    Public Overrides Property CommandText As String = ""
    Public Overrides Property CommandTimeout As Integer = 30
    Public Overrides Property CommandType As CommandType = CommandType.Text
    Public Overrides Property DesignTimeVisible As Boolean
    Public Overrides Property UpdatedRowSource As UpdateRowSource = UpdateRowSource.None
    Protected Overrides Property DbConnection As DbConnection
    Protected Overrides Property DbTransaction As DbTransaction

    Protected Overrides ReadOnly Property DbParameterCollection As DbParameterCollection
        Get
            Return _parameters
        End Get
    End Property

    Private ReadOnly Property Data As DataSet
        Get
            Return CType(DbConnection, JetStandInConnection).Data
        End Get
    End Property

    Protected Overrides Function CreateDbParameter() As DbParameter
        Return New JetStandInParameter()
    End Function

    ''' <summary>
    ''' The behavior argument is not used, so CommandBehavior.CloseConnection leaves the connection
    ''' open when the reader closes, unlike OleDbCommand. Only the single-table SELECT form is
    ''' accepted, where Jet takes any SQL.
    ''' </summary>
    Protected Overrides Function ExecuteDbDataReader(ByVal behavior As CommandBehavior) As DbDataReader
        Dim form As Match = SelectForm.Match(CommandText)
        If Not form.Success Then Throw New NotSupportedException("Not a SELECT this stand-in runs: " & CommandText)
        Dim table As DataTable = FindTable(form.Groups(2).Value)
        Dim view As New DataView(table)
        If form.Groups(3).Success Then view.Sort = "[" & FindColumn(table, form.Groups(3).Value).ColumnName & "]"
        Dim names As String() = If(form.Groups(1).Value.Trim() = "*",
            table.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName).ToArray(),
            Split(form.Groups(1).Value).Select(Function(c) FindColumn(table, c).ColumnName).ToArray())
        Return New DataTableReader(view.ToTable(table.TableName, False, names))
    End Function

    Public Overrides Function ExecuteNonQuery() As Integer
        Dim count As Integer
        Dim form As Match = InsertForm.Match(CommandText)
        If form.Success Then
            count = Insert(FindTable(form.Groups(1).Value), Split(form.Groups(2).Value))
        Else
            form = UpdateForm.Match(CommandText)
            If form.Success Then
                count = Update(FindTable(form.Groups(1).Value), Split(form.Groups(2).Value), form.Groups(3).Value)
            Else
                form = DeleteForm.Match(CommandText)
                If Not form.Success Then Throw New NotSupportedException("Not a statement this stand-in runs: " & CommandText)
                Dim rows As DataRow() = FindRows(FindTable(form.Groups(1).Value), form.Groups(2).Value, 0)
                For Each row As DataRow In rows
                    row.Delete()
                Next
                count = rows.Length
            End If
        End If
        If count > 0 Then
            Data.AcceptChanges()
            CType(DbConnection, JetStandInConnection).Save()
        End If
        Return count
    End Function

    Private Function Insert(ByVal table As DataTable, ByVal names As String()) As Integer
        Dim row As DataRow = table.NewRow()
        For Each column As DataColumn In table.Columns
            If column.AutoIncrement Then
                ' The next AutoNumber is the largest value present plus one. A number freed by
                ' deleting the last row is therefore given out again, while Jet keeps counting on
                ' from its own seed until the database is compacted.
                row(column) = Convert.ChangeType(table.Rows.Cast(Of DataRow)().Select(Function(r) CLng(r(column))).DefaultIfEmpty(0L).Max() + 1, column.DataType)
            End If
        Next
        For i As Integer = 0 To names.Length - 1
            SetValue(row, FindColumn(table, names(i)), _parameters(i).Value)
        Next
        table.Rows.Add(row)
        Return 1
    End Function

    Private Function Update(ByVal table As DataTable, ByVal sets As String(), ByVal key As String) As Integer
        Dim rows As DataRow() = FindRows(table, key, sets.Length)
        For Each row As DataRow In rows
            For i As Integer = 0 To sets.Length - 1
                Dim target As String = sets(i).Split("="c)(0)
                SetValue(row, FindColumn(table, target), _parameters(i).Value)
            Next
        Next
        Return rows.Length
    End Function

    ''' <summary>The rows whose key column equals the parameter at the given place.</summary>
    Private Function FindRows(ByVal table As DataTable, ByVal key As String, ByVal place As Integer) As DataRow()
        Dim column As DataColumn = FindColumn(table, key)
        Dim wanted As Object = Convert.ChangeType(_parameters(place).Value, column.DataType)
        Return table.Rows.Cast(Of DataRow)().Where(Function(r) If(TypeOf wanted Is String,
            String.Equals(CStr(r(column)), CStr(wanted), StringComparison.OrdinalIgnoreCase),
            wanted.Equals(r(column)))).ToArray()
    End Function

    Private Shared Sub SetValue(ByVal row As DataRow, ByVal column As DataColumn, ByVal value As Object)
        If value Is Nothing OrElse IsDBNull(value) Then
            row(column) = DBNull.Value
        Else
            row(column) = Convert.ChangeType(value, column.DataType)
        End If
    End Sub

    Private Function FindTable(ByVal name As String) As DataTable
        Dim found As DataTable = Data.Tables(name.Trim(" "c, "["c, "]"c))
        If found Is Nothing Then Throw New DataException("No table '" & name & "' in the database.")
        Return found
    End Function

    Private Function FindColumn(ByVal table As DataTable, ByVal name As String) As DataColumn
        Dim found As DataColumn = table.Columns(name.Trim(" "c, "["c, "]"c))
        If found Is Nothing Then Throw New DataException("No column '" & name & "' in table '" & table.TableName & "'.")
        Return found
    End Function

    Private Shared Function Split(ByVal list As String) As String()
        Return list.Split(","c).Select(Function(s) s.Trim()).ToArray()
    End Function

    ''' <summary>
    ''' ExecuteScalar always throws here, where OleDbCommand returns the first column of the first
    ''' row.
    ''' </summary>
    Public Overrides Function ExecuteScalar() As Object
        Throw New NotSupportedException()
    End Function

    Public Overrides Sub Cancel()
    End Sub

    Public Overrides Sub Prepare()
    End Sub
End Class

Public Class JetStandInParameter
    Inherits DbParameter

    Public Overrides Property DbType As DbType = DbType.Object
    Public Overrides Property Direction As ParameterDirection = ParameterDirection.Input
    Public Overrides Property IsNullable As Boolean
    Public Overrides Property ParameterName As String = ""
    Public Overrides Property Size As Integer
    Public Overrides Property SourceColumn As String = ""
    Public Overrides Property SourceColumnNullMapping As Boolean
    Public Overrides Property SourceVersion As DataRowVersion = DataRowVersion.Current
    Public Overrides Property Value As Object

    Public Overrides Sub ResetDbType()
        DbType = DbType.Object
    End Sub
End Class

Public Class JetStandInParameterCollection
    Inherits DbParameterCollection

    Private ReadOnly items As New List(Of DbParameter)()

    Public Overrides ReadOnly Property Count As Integer
        Get
            Return items.Count
        End Get
    End Property

    Public Overrides ReadOnly Property SyncRoot As Object
        Get
            Return items
        End Get
    End Property

    ''' <summary>
    ''' Add accepts Nothing and a parameter that already belongs to another collection, where
    ''' OleDbParameterCollection throws on both.
    ''' </summary>
    Public Overrides Function Add(ByVal value As Object) As Integer
        items.Add(CType(value, DbParameter))
        Return items.Count - 1
    End Function

    Public Overrides Sub AddRange(ByVal values As Array)
        For Each value As Object In values
            Add(value)
        Next
    End Sub

    Public Overrides Sub Clear()
        items.Clear()
    End Sub

    Public Overrides Function Contains(ByVal value As Object) As Boolean
        Return items.Contains(CType(value, DbParameter))
    End Function

    Public Overrides Function Contains(ByVal value As String) As Boolean
        Return IndexOf(value) >= 0
    End Function

    Public Overrides Sub CopyTo(ByVal array As Array, ByVal index As Integer)
        CType(items, ICollection).CopyTo(array, index)
    End Sub

    Public Overrides Function GetEnumerator() As IEnumerator
        Return items.GetEnumerator()
    End Function

    Public Overrides Function IndexOf(ByVal value As Object) As Integer
        Return items.IndexOf(CType(value, DbParameter))
    End Function

    Public Overrides Function IndexOf(ByVal parameterName As String) As Integer
        Return items.FindIndex(Function(p) p.ParameterName = parameterName)
    End Function

    Public Overrides Sub Insert(ByVal index As Integer, ByVal value As Object)
        items.Insert(index, CType(value, DbParameter))
    End Sub

    Public Overrides Sub Remove(ByVal value As Object)
        items.Remove(CType(value, DbParameter))
    End Sub

    Public Overrides Sub RemoveAt(ByVal index As Integer)
        items.RemoveAt(index)
    End Sub

    Public Overrides Sub RemoveAt(ByVal parameterName As String)
        items.RemoveAt(IndexOf(parameterName))
    End Sub

    Protected Overrides Function GetParameter(ByVal index As Integer) As DbParameter
        Return items(index)
    End Function

    Protected Overrides Function GetParameter(ByVal parameterName As String) As DbParameter
        Return items(IndexOf(parameterName))
    End Function

    Protected Overrides Sub SetParameter(ByVal index As Integer, ByVal value As DbParameter)
        items(index) = value
    End Sub

    Protected Overrides Sub SetParameter(ByVal parameterName As String, ByVal value As DbParameter)
        items(IndexOf(parameterName)) = value
    End Sub
End Class
