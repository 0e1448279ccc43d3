' Stand-in for the web service WovenService and its database server: the T-SQL shim, which rewrites the client's SQL Server SQL into PostgreSQL SQL (isnull, getdate, len, string + ... are functions in db/functions.sql).
Imports System.Text.RegularExpressions

Module Shim
    ' Quoted text, quoted names, comments and $$ bodies, kept whole by the rewrites.
    Private ReadOnly Quoted As New Regex("'(?:[^']|'')*'?|""[^""]*""?|--[^\n]*|/\*[\s\S]*?(?:\*/|$)|(\$\w*\$)[\s\S]*?(?:\1|$)")
    Private ReadOnly Types As New Dictionary(Of String, String) From {
        {"datetime", "timestamp"}, {"smalldatetime", "timestamp"}, {"datetime2", "timestamp"}, {"int", "integer"}, {"tinyint", "smallint"},
        {"bit", "boolean"}, {"float", "double precision"}, {"money", "numeric(19,4)"}}

    ' Even items: SQL code; odd items: quoted pieces.
    Function Pieces(sql As String) As List(Of String)
        Dim r As New List(Of String), st = 0
        For Each m As Match In Quoted.Matches(sql)
            r.Add(sql.Substring(st, m.Index - st)) : r.Add(m.Value)
            st = m.Index + m.Length
        Next
        r.Add(sql.Substring(st))
        Return r
    End Function

    Function Translate(sql As String) As String
        ' Quoted pieces become markers \u0001n\u0002 while the code is rewritten.
        Dim ps = Pieces(sql), code As New Text.StringBuilder()
        For k = 0 To ps.Count - 1
            code.Append(If(k Mod 2 = 0, ps(k), ChrW(1) & k & ChrW(2)))
        Next
        Dim s = code.ToString()
        s = Regex.Replace(s, "\[([^\]\u0001]*)\]", Function(m) If(Regex.IsMatch(m.Groups(1).Value, "^\w+$"), m.Groups(1).Value, """" & m.Groups(1).Value & """"))
        s = Regex.Replace(s, "(?i)\bdbo\.", "")
        s = Regex.Replace(s, "(?i)\bif\s+exists\s*\(\s*select\s+(?:name|\*)\s+from\s+sysobjects\s+where\s+name\s*(?:=|like)\s*\u0001\d+\u0002(?:\s+and\s+type\s*=\s*\u0001\d+\u0002)?\s*\)\s*begin\s+drop\s+table\s+(\w+)\s+end\b", "drop table if exists $1;")
        s = Regex.Replace(s, "(?<!\w)[Nn](?=\u0001)", "")
        s = Regex.Replace(s, "(?i)\s*(with\s*)?\(\s*nolock\s*\)", "")
        s = Regex.Replace(s, "(?<![\w.\u0001])(\d+(?:\.\d+)?)(?=[A-Za-z_])", "$1 ")
        s = Regex.Replace(s, "(?i)\bdatediff\s*\(\s*(\w+)\s*,", "datediff('$1',")
        s = Regex.Replace(s, "([<>!])\s+=", "$1=")
        Dim top = Regex.Match(s, "(?i)^\s*select\s+(distinct\s+)?top\s*\(?\s*(\d+)\s*\)?")
        If top.Success Then s = "select " & top.Groups(1).Value & s.Substring(top.Length) & " limit " & top.Groups(2).Value
        s = Converts(s)
        Return Regex.Replace(s, "\u0001(\d+)\u0002", Function(m) ps(CInt(m.Groups(1).Value)))
    End Function

    ' convert(type, x[, style]), innermost first.
    Private Function Converts(s As String) As String
        Do
            Dim m = Regex.Matches(s, "(?i)\bconvert\s*\(").LastOrDefault()
            If m Is Nothing Then Return s
            Dim args As New List(Of String), depth = 0, st = m.Index + m.Length, i = st
            While i < s.Length AndAlso Not (s(i) = ")"c AndAlso depth = 0)
                If s(i) = "("c Then depth += 1
                If s(i) = ")"c Then depth -= 1
                If s(i) = ","c AndAlso depth = 0 Then args.Add(s.Substring(st, i - st)) : st = i + 1
                i += 1
            End While
            args.Add(s.Substring(st, i - st))
            s = s.Substring(0, m.Index) & ConvertTo(args) & s.Substring(Math.Min(i + 1, s.Length))
        Loop
    End Function

    ' To the functions of db/functions.sql: convert_varchar(x, style, len) and convert_datetime(x, style); other types cast.
    Private Function ConvertTo(a As List(Of String)) As String
        Dim t = a(0).Trim().ToLowerInvariant(), x = If(a.Count > 1, a(1).Trim(), "NULL"), style = If(a.Count > 2, a(2).Trim(), "0")
        Dim txt = Regex.Match(t, "^n?(?:var)?char\s*(?:\(\s*(\d+|max)\s*\))?$")
        If txt.Success Then Return "convert_varchar(" & x & "," & style & "," & If(txt.Groups(1).Success AndAlso txt.Groups(1).Value <> "max", txt.Groups(1).Value, If(txt.Groups(1).Success, "8000", "30")) & ")"
        If Regex.IsMatch(t, "^(small)?datetime2?$|^date$") Then Return "convert_datetime(" & x & "," & style & ")" & If(t = "date", "::date", "")
        Dim pg As String = Nothing
        Return "cast(" & x & " as " & If(Types.TryGetValue(t, pg), pg, t) & ")"
    End Function
End Module
