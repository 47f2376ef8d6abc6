' Stands in for System.Data.OleDb over the Jet 4.0 provider (MS Access files): Mono's OleDb classes
' throw and Jet is Windows-only. The "Access file" is a SQLite file reached through Mono.Data.Sqlite.
' What Jet does for NorsaTor's code is kept: "Provider=...; Data Source=FILE" opens an existing file
' only; ? placeholders bind by position whatever the parameters are named; #MM/dd/yyyy# literals,
' 'dd/MM/yyyy' text (in the SQL or as a parameter) and Date parameters become ISO text
' 'yyyy-MM-dd HH:mm:ss', so DATETIME columns read back as Date and Between compares rightly;
' Year(col) and Month(col) become strftime. A command on a connection with a pending transaction
' must carry that transaction, as OleDb demands.
Imports System.Globalization
Imports System.IO
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace NorsaTor
    Public Module OleDb
        Private ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture
        Private Const Iso As String = "yyyy-MM-dd HH:mm:ss"
        Private ReadOnly Token As New Regex("'(?:[^']|'')*'|#([^#']*)#|\?|\b(Year|Month)\s*\(([^()']*)\)", RegexOptions.IgnoreCase)
        Private ReadOnly IsoText As New Regex("^\d{4}-\d\d-\d\d \d\d:\d\d:\d\d$")

        Private Function IsoDate(d As Date) As String
            Return d.ToString(Iso, Inv)
        End Function

        ' 'd/M/yyyy' text as ISO text, or Nothing when the text is no such date. A Buddhist year
        ' (past 2500, as CheckDate gives under a Thai culture) counts as on a Thai Windows.
        Private Function DayFirst(s As String) As String
            Dim d As Date
            If s Is Nothing OrElse Not Date.TryParseExact(s.Trim(), "d/M/yyyy", Inv, DateTimeStyles.None, d) Then Return Nothing
            Return IsoDate(If(d.Year > 2500, d.AddYears(-543), d))
        End Function

        ' Jet SQL to SQLite SQL; marks gets the number of ? placeholders outside quotes.
        Private Function Rewrite(sql As String, ByRef marks As Integer) As String
            Dim n = 0
            Dim s = Token.Replace(If(sql, ""), Function(m As Match) As String
                                                   Dim t = m.Value, d As Date, iso As String
                                                   If t = "?" Then n += 1 : Return t
                                                   If t(0) = "'"c Then iso = DayFirst(t.Substring(1, t.Length - 2)) : Return If(iso Is Nothing, t, "'" & iso & "'")
                                                   If t(0) = "#"c Then Return If(Date.TryParse(m.Groups(1).Value, Inv, DateTimeStyles.None, d), " '" & IsoDate(d) & "' ", t)
                                                   Return "CAST(strftime('" & If(m.Groups(2).Value.ToLowerInvariant() = "year", "%Y", "%m") & "'," & m.Groups(3).Value & ") AS INTEGER)"
                                               End Function)
            marks = n
            Return s
        End Function

        Private Function ToDb(v As Object) As Object
            If TypeOf v Is Date Then Return IsoDate(CDate(v))
            If TypeOf v Is Decimal Then Return CDbl(v)
            If TypeOf v Is String Then Return If(DayFirst(CStr(v)), v)
            Return v
        End Function

        ' Declared columns come typed by Mono.Data.Sqlite (DECIMAL as Decimal, DATETIME as Date);
        ' computed ones (Sum, Max...) get Decimal for a real number and Date for ISO date text.
        Private Function FromDb(r As SqliteDataReader, i As Integer) As Object
            Dim v = r.GetValue(i)
            If Not String.IsNullOrEmpty(r.GetDataTypeName(i)) Then Return v
            If TypeOf v Is Double Then Return CDec(v)
            If TypeOf v Is String AndAlso IsoText.IsMatch(CStr(v)) Then Return Date.ParseExact(CStr(v), Iso, Inv)
            Return v
        End Function

        Public Class OleDbConnection
            Implements IDisposable
            Public Property ConnectionString As String
            Friend Db As SqliteConnection
            Friend Trans As OleDbTransaction

            Public Sub New()
            End Sub

            Public Sub New(connectionString As String)
                Me.ConnectionString = connectionString
            End Sub

            Public ReadOnly Property State As ConnectionState
                Get
                    Return If(Db Is Nothing, ConnectionState.Closed, ConnectionState.Open)
                End Get
            End Property

            Public Sub Open()
                If Db IsNot Nothing Then Throw New InvalidOperationException("The connection was not closed. The connection's current state is open.")
                Dim keys As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
                For Each part In If(ConnectionString, "").Split(";"c)
                    Dim kv = part.Split(New Char() {"="c}, 2)
                    If kv.Length = 2 Then keys(kv(0).Trim()) = kv(1).Trim()
                Next
                If Not keys.ContainsKey("Provider") Then Throw New ArgumentException("An OLE DB Provider was not specified in the ConnectionString.")
                Dim file As String = Nothing
                keys.TryGetValue("Data Source", file)
                If file IsNot Nothing AndAlso Path.DirectorySeparatorChar = "/"c Then file = file.Replace("\"c, "/"c)
                ' A missing or unnamed file raises FileNotFoundException here, whereas OleDb over
                ' Jet reports it as an OleDbException with this same message, so a Catch written
                ' for OleDbException does not catch it in this stub.
                If String.IsNullOrEmpty(file) OrElse Not IO.File.Exists(file) Then Throw New FileNotFoundException("Could not find file '" & file & "'.", file)
                Dim c As New SqliteConnection("Data Source=" & file & ";FailIfMissing=True;Default Timeout=5")
                Try
                    c.Open()
                    Using check = c.CreateCommand()
                        check.CommandText = "SELECT count(*) FROM sqlite_master"
                        check.ExecuteScalar()
                    End Using
                Catch
                    c.Dispose()
                    Throw
                End Try
                Db = c
            End Sub

            Public Sub Close()
                If Db IsNot Nothing Then Db.Dispose()
                Db = Nothing
                Trans = Nothing
            End Sub

            ''' <summary>
            ''' The isolation level is ignored and the SQLite transaction starts with its own
            ''' default, whereas OleDbConnection passes the level on to the provider.
            ''' </summary>
            Public Function BeginTransaction(Optional isolationLevel As IsolationLevel = IsolationLevel.ReadCommitted) As OleDbTransaction
                If Db Is Nothing Then Throw New InvalidOperationException("BeginTransaction requires an open and available Connection. The connection's current state is closed.")
                If Trans IsNot Nothing Then Throw New InvalidOperationException("OleDbConnection does not support parallel transactions.")
                Trans = New OleDbTransaction(Me, Db.BeginTransaction())
                Return Trans
            End Function

            Public Sub Dispose() Implements IDisposable.Dispose
                Close()
            End Sub
        End Class

        Public Class OleDbTransaction
            Implements IDisposable
            Friend ReadOnly Tx As SqliteTransaction
            Public ReadOnly Property Connection As OleDbConnection

            Friend Sub New(c As OleDbConnection, t As SqliteTransaction)
                _Connection = c
                Tx = t
            End Sub

            Public Sub Commit()
                Tx.Commit()
                Ended()
            End Sub

            Public Sub Rollback()
                Tx.Rollback()
                Ended()
            End Sub

            Private Sub Ended()
                If Connection.Trans Is Me Then Connection.Trans = Nothing
            End Sub

            Public Sub Dispose() Implements IDisposable.Dispose
                If Connection.Trans Is Me Then Rollback()
            End Sub
        End Class

        Public Class OleDbParameter
            Public Property ParameterName As String
            Public Property Value As Object
        End Class

        Public Class OleDbParameterCollection
            Inherits ObjectModel.Collection(Of OleDbParameter)

            Public Function AddWithValue(parameterName As String, value As Object) As OleDbParameter
                Dim p As New OleDbParameter With {.ParameterName = parameterName, .Value = value}
                Add(p)
                Return p
            End Function
        End Class

        Public Class OleDbCommand
            Implements IDisposable
            Public Property CommandText As String
            ''' <summary>
            ''' CommandType is stored but never read, so every command runs as SQL text, whereas
            ''' OleDbCommand treats StoredProcedure and TableDirect commands differently.
            ''' </summary>
            Public Property CommandType As CommandType = CommandType.Text
            Public Property Connection As OleDbConnection
            Public Property Transaction As OleDbTransaction
            Public ReadOnly Property Parameters As New OleDbParameterCollection

            Public Sub New()
            End Sub

            Public Sub New(cmdText As String, Optional connection As OleDbConnection = Nothing)
                CommandText = cmdText
                Me.Connection = connection
            End Sub

            ' The SQLite command for one run: text rewritten, values bound in order.
            Private Function Build() As SqliteCommand
                Dim c = Connection
                If c Is Nothing OrElse c.Db Is Nothing Then Throw New InvalidOperationException("The command requires an open and available Connection. The connection's current state is closed.")
                If c.Trans IsNot Nothing AndAlso Transaction IsNot c.Trans Then Throw New InvalidOperationException("The command requires a transaction when the connection assigned to it is in a pending local transaction. The Transaction property of the command has not been initialized.")
                Dim marks As Integer
                Dim cmd = c.Db.CreateCommand()
                cmd.CommandText = Rewrite(CommandText, marks)
                If Parameters.Count < marks Then Throw New InvalidOperationException("No value given for one or more required parameters.")
                For i = 0 To marks - 1
                    If Parameters(i).Value Is Nothing Then Throw New InvalidOperationException("Parameter ?_" & (i + 1) & " has no default value.")
                    cmd.Parameters.Add(New SqliteParameter With {.Value = ToDb(Parameters(i).Value)})
                Next
                If c.Trans IsNot Nothing Then cmd.Transaction = c.Trans.Tx
                Return cmd
            End Function

            Public Function ExecuteNonQuery() As Integer
                Using cmd = Build()
                    Return cmd.ExecuteNonQuery()
                End Using
            End Function

            Public Function ExecuteReader() As OleDbDataReader
                Using cmd = Build()
                    Return New OleDbDataReader(cmd.ExecuteReader())
                End Using
            End Function

            Public Sub Dispose() Implements IDisposable.Dispose
            End Sub
        End Class

        ' Takes its rows at once and lets go of the SQLite statement, so (as with Jet) a reader left
        ' open, even on a connection the code has dropped, keeps no other connection from writing.
        Public Class OleDbDataReader
            Implements IDisposable
            Private ReadOnly Rows As New List(Of Object())
            Private At As Integer = -1
            Friend ReadOnly Names As New List(Of String), Types As New List(Of Type), TypeNames As New List(Of String)

            Friend Sub New(r As SqliteDataReader)
                Using r
                    While r.Read()
                        Dim v(r.FieldCount - 1) As Object
                        For i = 0 To v.Length - 1
                            v(i) = FromDb(r, i)
                        Next
                        Rows.Add(v)
                    End While
                    For i = 0 To r.FieldCount - 1
                        Names.Add(r.GetName(i))
                        Types.Add(r.GetFieldType(i))
                        TypeNames.Add(r.GetDataTypeName(i))
                    Next
                End Using
            End Sub

            Public Function Read() As Boolean
                If At < Rows.Count Then At += 1
                Return At < Rows.Count
            End Function

            Public ReadOnly Property HasRows As Boolean
                Get
                    Return Rows.Count > 0
                End Get
            End Property

            Public ReadOnly Property FieldCount As Integer
                Get
                    Return Names.Count
                End Get
            End Property

            Public Function GetName(i As Integer) As String
                Return Names(i)
            End Function

            Public Function GetValue(i As Integer) As Object
                If At < 0 OrElse At >= Rows.Count Then Throw New InvalidOperationException("No data exists for the row/column.")
                Return Rows(At)(i)
            End Function

            Public Function GetOrdinal(name As String) As Integer
                For i = 0 To Names.Count - 1
                    If String.Equals(Names(i), name, StringComparison.OrdinalIgnoreCase) Then Return i
                Next
                Throw New IndexOutOfRangeException(name)
            End Function

            Default Public ReadOnly Property Item(name As String) As Object
                Get
                    Return GetValue(GetOrdinal(name))
                End Get
            End Property

            Default Public ReadOnly Property Item(i As Integer) As Object
                Get
                    Return GetValue(i)
                End Get
            End Property

            ''' <summary>
            ''' Close and Dispose do nothing, so Read and GetValue keep working on a closed reader,
            ''' whereas a closed OleDbDataReader throws InvalidOperationException on them.
            ''' </summary>
            Public Sub Close()
            End Sub

            Public Sub Dispose() Implements IDisposable.Dispose
                Close()
            End Sub
        End Class

        Public Class OleDbDataAdapter
            Implements IDisposable
            Public Property SelectCommand As OleDbCommand

            Public Sub New(selectCommand As OleDbCommand)
                Me.SelectCommand = selectCommand
            End Sub

            Public Sub New(selectCommandText As String, selectConnection As OleDbConnection)
                SelectCommand = New OleDbCommand(selectCommandText, selectConnection)
            End Sub

            Public Function Fill(dataSet As DataSet, Optional srcTable As String = "Table") As Integer
                Return Fill(If(dataSet.Tables(srcTable), dataSet.Tables.Add(srcTable)))
            End Function

            ' As DbDataAdapter: opens a closed connection for the run, adds missing columns, and adds
            ' the rows as unchanged. A computed column is Decimal when any of its values is.
            Public Function Fill(dataTable As DataTable) As Integer
                Dim c = SelectCommand.Connection
                Dim opened = c IsNot Nothing AndAlso c.State = ConnectionState.Closed
                If opened Then c.Open()
                Try
                    Using r = SelectCommand.ExecuteReader()
                        Dim rows As New List(Of Object()), used As New List(Of String)
                        While r.Read()
                            Dim v(r.FieldCount - 1) As Object
                            For i = 0 To v.Length - 1
                                v(i) = r.GetValue(i)
                            Next
                            rows.Add(v)
                        End While
                        Dim cols(r.FieldCount - 1) As DataColumn
                        For i = 0 To cols.Length - 1
                            Dim name = r.GetName(i), k = 0
                            While used.Contains(name)
                                k += 1 : name = r.GetName(i) & k
                            End While
                            used.Add(name)
                            cols(i) = dataTable.Columns(name)
                            If cols(i) IsNot Nothing Then Continue For
                            Dim type = r.Types(i)
                            If String.IsNullOrEmpty(r.TypeNames(i)) Then
                                Dim at = i
                                Dim values = rows.Select(Function(v) v(at)).Where(Function(x) Not IsDBNull(x)).ToList()
                                type = If(values.Any(Function(x) TypeOf x Is Decimal), GetType(Decimal), If(values.Count > 0, values(0).GetType(), GetType(Object)))
                            End If
                            cols(i) = dataTable.Columns.Add(name, type)
                        Next
                        For Each v In rows
                            Dim row = dataTable.NewRow()
                            For i = 0 To cols.Length - 1
                                row(cols(i)) = v(i)
                            Next
                            dataTable.Rows.Add(row)
                            row.AcceptChanges()
                        Next
                        Return rows.Count
                    End Using
                Finally
                    If opened Then c.Close()
                End Try
            End Function

            Public Sub Dispose() Implements IDisposable.Dispose
            End Sub
        End Class
    End Module
End Namespace
