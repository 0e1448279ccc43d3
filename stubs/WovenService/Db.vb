' Stand-in for the web service WovenService and its database server: runs SQL on PostgreSQL with bound parameters, spells the result columns as the SQL does, and stores the *Save DataSet XML into tables.
Imports System.Globalization
Imports System.Data
Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Xml
Imports Npgsql

Module Db
    Friend ConnectionString As String, Folder As String
    Private ReadOnly Inv As CultureInfo = CultureInfo.InvariantCulture
    Private schemaSpell As Dictionary(Of String, String), schemaTime As Date
    Private ReadOnly schemaLock As New Object

    ' Text of db/<sub>/<name>.sql (name matched without regard to case).
    Function SqlFile(subFolder As String, name As String, missing As String) As String
        Dim dir = Path.Combine(Folder, subFolder)
        Dim f = If(Directory.Exists(dir) AndAlso Regex.IsMatch(name, "^[\w.]+$"), Directory.GetFiles(dir, "*.sql").FirstOrDefault(Function(x) String.Equals(Path.GetFileNameWithoutExtension(x), name, StringComparison.OrdinalIgnoreCase)), Nothing)
        If f Is Nothing Then
            If missing Is Nothing Then Return Nothing
            Throw New InvalidOperationException(String.Format(missing, name))
        End If
        Return File.ReadAllText(f)
    End Function

    Private Function Open() As NpgsqlConnection
        Dim cn As New NpgsqlConnection(ConnectionString)
        cn.Open()
        Return cn
    End Function

    ' Runs one text of statements separated by ";". {@Name} splices that value as SQL text (through the shim), @Name binds
    ' it (missing: NULL). Each statement that gives columns gives one table: Table, Table1 ...
    Function Run(sql As String, values As Dictionary(Of String, String), tsql As Boolean, Optional cn As NpgsqlConnection = Nothing, Optional tx As NpgsqlTransaction = Nothing) As List(Of DataTable)
        sql = Regex.Replace(sql, "\{@(\w+)\}", Function(m) Shim.Translate(If(Find(values, m.Groups(1).Value), "")))
        Dim own = cn Is Nothing, tables As New List(Of DataTable)
        If own Then cn = Open()
        Try
            Dim spell = Spelling(sql)
            For Each stmt In Statements(sql)
                Dim t = Exec(cn, tx, If(tsql, Shim.Translate(stmt), stmt), values, spell, tables.Count)
                If t IsNot Nothing Then tables.Add(t)
            Next
        Finally
            If own Then cn.Dispose()
        End Try
        Return tables
    End Function

    Private Function Find(values As Dictionary(Of String, String), name As String) As String
        Dim v As String = Nothing
        If values IsNot Nothing Then values.TryGetValue(name, v)
        Return v
    End Function

    ' The statements of a text: split at ";" outside quotes and comments.
    Private Function Statements(sql As String) As List(Of String)
        Dim r As New List(Of String), cur As New Text.StringBuilder()
        Dim ps = Shim.Pieces(sql)
        For k = 0 To ps.Count - 1
            Dim parts = If(k Mod 2 = 0, ps(k).Split(";"c), {ps(k)})
            For j = 0 To parts.Length - 1
                If j > 0 Then r.Add(cur.ToString()) : cur.Clear()
                cur.Append(parts(j))
            Next
        Next
        r.Add(cur.ToString())
        Return r.Where(Function(s) Shim.Pieces(s).Where(Function(p, i) i Mod 2 = 0).Any(Function(p) p.Trim() <> "")).ToList()
    End Function

    Private Function Exec(cn As NpgsqlConnection, tx As NpgsqlTransaction, stmt As String, values As Dictionary(Of String, String), spell As Dictionary(Of String, String), n As Integer) As DataTable
        Dim names As New List(Of String)
        Dim ps = Shim.Pieces(stmt)
        For k = 0 To ps.Count - 1 Step 2
            ps(k) = Regex.Replace(ps(k), "(?<![@\w])@(\w+)", Function(m)
                                                                  Dim nm = m.Groups(1).Value.ToLowerInvariant()
                                                                  If Not names.Contains(nm) Then names.Add(nm)
                                                                  Return "$" & (names.IndexOf(nm) + 1)
                                                              End Function)
        Next
        Using cmd As New NpgsqlCommand(String.Concat(ps), cn, tx)
            ' Values go as untyped literals, so PostgreSQL types them from where they stand, as SQL Server converts.
            For Each nm In names
                cmd.Parameters.Add(New NpgsqlParameter With {.NpgsqlDbType = NpgsqlTypes.NpgsqlDbType.Unknown, .Value = If(CObj(Find(values, nm)), DBNull.Value)})
            Next
            Using rd = cmd.ExecuteReader()
                If rd.FieldCount = 0 Then Return Nothing
                Dim t As New DataTable("Table" & If(n = 0, "", CStr(n)))
                For i = 0 To rd.FieldCount - 1
                    Dim name = rd.GetName(i), sp As String = Nothing
                    If name = "?column?" Then
                        name = "Column" & (i + 1)
                    ElseIf name = name.ToLowerInvariant() AndAlso spell.TryGetValue(name, sp) Then
                        name = sp
                    End If
                    Dim u = name, k = 0
                    While t.Columns.Contains(u)
                        k += 1 : u = name & k
                    End While
                    t.Columns.Add(u, If(rd.GetFieldType(i), GetType(Object)))
                Next
                Dim row(rd.FieldCount - 1) As Object
                While rd.Read()
                    rd.GetValues(row)
                    t.Rows.Add(row)
                End While
                Return t
            End Using
        End Using
    End Function

    ' lower-case name -> spelling: an alias after AS in the SQL, else the first spelling in the SQL, else in db/schema.sql.
    Private Function Spelling(sql As String) As Dictionary(Of String, String)
        Dim code = String.Concat(Shim.Pieces(sql).Where(Function(p, i) i Mod 2 = 0 OrElse p.StartsWith("""")).Select(Function(p) p.Trim(""""c)))
        Dim d As New Dictionary(Of String, String)
        For Each m As Match In Regex.Matches(code, "(?i)\bas\s+([A-Za-z_]\w*)")
            d.TryAdd(m.Groups(1).Value.ToLowerInvariant(), m.Groups(1).Value)
        Next
        Words(code, d)
        Dim schema = Path.Combine(Folder, "schema.sql")
        If File.Exists(schema) Then
            SyncLock schemaLock
                If schemaSpell Is Nothing OrElse File.GetLastWriteTimeUtc(schema) <> schemaTime Then
                    schemaTime = File.GetLastWriteTimeUtc(schema)
                    schemaSpell = New Dictionary(Of String, String)
                    Words(Regex.Replace(File.ReadAllText(schema), "--[^\n]*", ""), schemaSpell)
                End If
                For Each kv In schemaSpell
                    d.TryAdd(kv.Key, kv.Value)
                Next
            End SyncLock
        End If
        Return d
    End Function

    Private Sub Words(code As String, d As Dictionary(Of String, String))
        For Each m As Match In Regex.Matches(code, "[A-Za-z_]\w*")
            d.TryAdd(m.Value.ToLowerInvariant(), m.Value)
        Next
    End Sub

    ' The first cell of the last table that has rows (Nothing if none).
    Function FirstCell(tables As List(Of DataTable)) As Object
        Dim t = tables.LastOrDefault(Function(x) x.Rows.Count > 0)
        Return If(t Is Nothing, Nothing, t.Rows(0)(0))
    End Function

    ' A value as DataSet.GetXml writes it (invariant culture); NULL as "".
    Function Format(v As Object) As String
        If v Is Nothing OrElse v Is DBNull.Value Then Return ""
        If TypeOf v Is Byte() Then Return Convert.ToBase64String(CType(v, Byte()))
        If TypeOf v Is Date Then Return CDate(v).ToString("yyyy-MM-ddTHH:mm:ss.FFFFFFF", Inv)
        If TypeOf v Is Boolean Then Return If(CBool(v), "true", "false")
        If TypeOf v Is Double Then Return XmlConvert.ToString(CDbl(v))
        Return Convert.ToString(v, Inv)
    End Function

    ' Stores the DataSet XML of a *Save: one table per row element name, columns by child name (case-insensitive),
    ' by the row's OpType: New inserts (a first column that is 0 or empty gets max+1), Edit updates by the first column
    ' (inserts when no row has it), Delete deletes by it. A key given to the first row of the first table also fills the
    ' same-named column of later tables' rows where that is 0 or empty. Answer: that first row's key ("" for Delete),
    ' or the failure's text. db/ops/<op>.sql, if there, runs first for each row with its values and @TableName bound;
    ' db/ops/<op>.after.sql, if there, runs last with the first row's values (its key as stored) and the operation's
    ' other parameters (Given: the pictures it is sent beside the DataSet) bound.
    Function Save(op As String, root As XmlElement, given As Dictionary(Of String, String)) As String
        Dim hook = SqlFile("ops", op, Nothing), after = SqlFile("ops", op & ".after", Nothing)
        Try
            Using cn = Open(), tx = cn.BeginTransaction()
                Dim answer As String = Nothing, headTable As String = Nothing, headKey As String = Nothing, headVal As String = Nothing
                Dim headVals As Dictionary(Of String, String) = Nothing
                For Each row In If(root Is Nothing, {}, root.ChildNodes.OfType(Of XmlElement)())
                    Dim table = row.LocalName
                    If Not Regex.IsMatch(table, "^\w+$") Then Throw New InvalidOperationException("Invalid object name '" & table & "'.")
                    Dim vals As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
                    For Each c In row.ChildNodes.OfType(Of XmlElement)()
                        vals(XmlConvert.DecodeName(c.LocalName)) = c.InnerText
                    Next
                    vals("TableName") = table
                    If hook IsNot Nothing Then
                        Dim said = Format(FirstCell(Run(hook, vals, False, cn, tx)))
                        If said <> "" Then tx.Rollback() : Return said
                    End If
                    Dim cols = Columns(cn, tx, table)
                    If cols.Count = 0 Then Throw New InvalidOperationException("Invalid object name '" & table & "'.")
                    Dim key = cols(0).Key, opType = If(Find(vals, "OpType"), "New").Trim().ToLowerInvariant()
                    If headKey IsNot Nothing AndAlso table <> headTable AndAlso IsNoId(Find(vals, headKey)) AndAlso vals.ContainsKey(headKey) Then vals(headKey) = headVal
                    Dim present = cols.Where(Function(c) vals.ContainsKey(c.Key)).ToList()
                    Dim bind = Function(c As KeyValuePair(Of String, String)) Cell(Find(vals, c.Key), c.Value)
                    If opType = "delete" Then
                        NonQuery(cn, tx, "delete from " & table & " where """ & key & """=$1", bind(cols(0)))
                    Else
                        Dim insert = opType <> "edit"
                        If IsNoId(Find(vals, key)) AndAlso Regex.IsMatch(cols(0).Value, "^(int|numeric)") Then
                            NonQuery(cn, tx, "lock table " & table & " in share row exclusive mode")
                            vals(key) = Format(Scalar(cn, tx, "select coalesce(max(""" & key & """),0)+1 from " & table))
                            insert = True
                            If Not present.Contains(cols(0)) Then present.Insert(0, cols(0))
                        ElseIf Not insert Then
                            Dim sets = present.Where(Function(c) c.Key <> key).Select(Function(c, i) """" & c.Key & """=$" & (i + 2))
                            insert = sets.Any() AndAlso NonQuery(cn, tx, "update " & table & " set " & String.Join(",", sets) & " where """ & key & """=$1",
                                                                 {bind(cols(0))}.Concat(present.Where(Function(c) c.Key <> key).Select(bind)).ToArray()) = 0
                        End If
                        If insert Then NonQuery(cn, tx, "insert into " & table & " (" & String.Join(",", present.Select(Function(c) """" & c.Key & """")) & ") values (" &
                                                String.Join(",", present.Select(Function(c, i) "$" & (i + 1))) & ")", present.Select(bind).ToArray())
                    End If
                    If answer Is Nothing Then
                        answer = If(opType = "delete", "", If(Find(vals, key), ""))
                        headTable = table : headKey = key : headVal = Find(vals, key) : headVals = vals
                    End If
                Next
                If after IsNot Nothing AndAlso headVals IsNot Nothing Then
                    For Each kv In given
                        headVals(kv.Key) = kv.Value
                    Next
                    Run(after, headVals, False, cn, tx)
                End If
                tx.Commit()
                Return If(answer, "")
            End Using
        Catch ex As Exception
            Console.Error.WriteLine(op & ": " & Message(ex))
            Return Message(ex)
        End Try
    End Function

    ' A failure's text as the client shows it (PostgreSQL's message without its code and position).
    Function Message(ex As Exception) As String
        Return If(TypeOf ex Is PostgresException, CType(ex, PostgresException).MessageText, ex.Message)
    End Function

    Private Function IsNoId(v As String) As Boolean
        Return v Is Nothing OrElse v.Trim() = "" OrElse (IsNumeric(v) AndAlso Val(v) = 0)
    End Function

    ' Columns of a table in order: name -> udt_name (int8, numeric, citext, timestamp ...).
    Private Function Columns(cn As NpgsqlConnection, tx As NpgsqlTransaction, table As String) As List(Of KeyValuePair(Of String, String))
        Dim r As New List(Of KeyValuePair(Of String, String))
        Using cmd As New NpgsqlCommand("select column_name::text, udt_name::text from information_schema.columns where table_schema=current_schema() and table_name=lower($1) order by ordinal_position", cn, tx)
            cmd.Parameters.Add(New NpgsqlParameter With {.Value = table})
            Using rd = cmd.ExecuteReader()
                While rd.Read()
                    r.Add(New KeyValuePair(Of String, String)(rd.GetString(0), rd.GetString(1)))
                End While
            End Using
        End Using
        Return r
    End Function

    ' A sent text as a value for a column of that type: "" is NULL except in text, whole numbers for integer columns, bytes from base64.
    Private Function Cell(v As String, udt As String) As NpgsqlParameter
        Dim p As New NpgsqlParameter With {.NpgsqlDbType = NpgsqlTypes.NpgsqlDbType.Unknown, .Value = If(CObj(v), DBNull.Value)}
        If v Is Nothing OrElse Regex.IsMatch(udt, "text|char|citext") Then Return p
        Dim d As Decimal
        If v.Trim() = "" Then
            p.Value = DBNull.Value
        ElseIf udt = "bytea" Then
            p.NpgsqlDbType = NpgsqlTypes.NpgsqlDbType.Bytea : p.Value = Convert.FromBase64String(v)
        ElseIf udt.StartsWith("int") AndAlso Decimal.TryParse(v, NumberStyles.Float, Inv, d) Then
            p.Value = Math.Round(d).ToString(Inv)
        Else
            p.Value = v.Trim()
        End If
        Return p
    End Function

    Private Function NonQuery(cn As NpgsqlConnection, tx As NpgsqlTransaction, sql As String, ParamArray ps As NpgsqlParameter()) As Integer
        Using cmd As New NpgsqlCommand(sql, cn, tx)
            cmd.Parameters.AddRange(ps)
            Return cmd.ExecuteNonQuery()
        End Using
    End Function

    Private Function Scalar(cn As NpgsqlConnection, tx As NpgsqlTransaction, sql As String) As Object
        Using cmd As New NpgsqlCommand(sql, cn, tx)
            Return cmd.ExecuteScalar()
        End Using
    End Function
End Module
