' Stand-in part: the SQL Server stand-in runs PostgreSQL 15, so this module turns the T-SQL the program
' sends (and the schema script src/Database.sql) into PostgreSQL. It covers the constructs those use:
' TOP n, [names], N'..', DELETE without FROM, CONVERT, ISNULL, LEN, PATINDEX, SQL Server's NULL order,
' T-SQL types in CREATE TABLE (text columns get COLLATE ci, the case-insensitive collation the server
' creates) and CREATE FUNCTION .. BEGIN RETURN expr END.
Imports System.Text

Public Module Translator
    Public Function Translate(tsql As String) As String
        Dim t = Lex(tsql), sb As New StringBuilder(), a = 0
        For i = 0 To t.Count
            If i = t.Count OrElse (t(i).Kind = "p"c AndAlso t(i).Text = ";") Then
                sb.Append(New Stmt(t, a, i).Run())
                If i < t.Count Then sb.Append(";")
                a = i + 1
            End If
        Next
        Return sb.ToString()
    End Function

    ' Kinds: w word or number, s string literal (N dropped), q quoted name, p punctuation, " " blank or comment.
    Private Class Tok
        Public Kind As Char, Text As String
        Public Sub New(k As Char, s As String)
            Kind = k : Text = s
        End Sub
        Public Function U() As String
            Return Text.ToUpperInvariant()
        End Function
    End Class

    Private Function Lex(s As String) As List(Of Tok)
        Dim r As New List(Of Tok), i = 0
        Do While i < s.Length
            Dim c = s(i), j = i + 1, k = "p"c
            If Char.IsWhiteSpace(c) Then
                k = " "c
                Do While j < s.Length AndAlso Char.IsWhiteSpace(s(j)) : j += 1 : Loop
            ElseIf c = "-"c AndAlso j < s.Length AndAlso s(j) = "-"c Then
                k = " "c
                Do While j < s.Length AndAlso s(j) <> ControlChars.Lf : j += 1 : Loop
            ElseIf c = "/"c AndAlso j < s.Length AndAlso s(j) = "*"c Then
                k = " "c : j = s.IndexOf("*/", j + 1) : j = If(j < 0, s.Length, j + 2)
            ElseIf c = "'"c OrElse ((c = "N"c OrElse c = "n"c) AndAlso j < s.Length AndAlso s(j) = "'"c) Then
                k = "s"c
                If c <> "'"c Then i += 1 : j += 1
                j = Closing(s, j, "'"c)
            ElseIf c = "["c Then
                j = Closing(s, j, "]"c)
                r.Add(New Tok("q"c, """" & s.Substring(i + 1, Math.Max(0, j - i - 2)).Replace("]]", "]").Replace("""", """""") & """"))
                i = j
                Continue Do
            ElseIf c = """"c Then
                k = "q"c : j = Closing(s, j, """"c)
            ElseIf Char.IsLetterOrDigit(c) OrElse "_@#$".Contains(c) Then
                k = "w"c
                Do While j < s.Length AndAlso (Char.IsLetterOrDigit(s(j)) OrElse "_@#$".Contains(s(j)) OrElse (s(j) = "."c AndAlso Char.IsDigit(c)))
                    j += 1
                Loop
            End If
            r.Add(New Tok(k, s.Substring(i, j - i)))
            i = j
        Loop
        Return r
    End Function

    ' Index just past the closing quote q (a doubled q is an escaped one).
    Private Function Closing(s As String, j As Integer, q As Char) As Integer
        Do While j < s.Length
            If s(j) <> q Then
                j += 1
            ElseIf j + 1 < s.Length AndAlso s(j + 1) = q Then
                j += 2
            Else
                Return j + 1
            End If
        Loop
        Return j
    End Function

    ' One statement: tokens a to b-1.
    Private Class Stmt
        Private ReadOnly t As List(Of Tok), a As Integer, b As Integer, fn As Boolean, tbl As Boolean

        Public Sub New(toks As List(Of Tok), first As Integer, after As Integer)
            t = toks : a = first : b = after
            Dim f = Sig(a), g = Sig(f + 1)
            If g < b AndAlso t(f).U() = "CREATE" Then fn = t(g).U() = "FUNCTION" : tbl = t(g).U() = "TABLE"
        End Sub

        Public Function Run() As String
            Return Expr(a, b, True)
        End Function

        Private Function Sig(i As Integer) As Integer
            Do While i < b AndAlso t(i).Kind = " "c : i += 1 : Loop
            Return i
        End Function

        Private Function Match(o As Integer) As Integer
            Dim d = 0
            For i = o To b - 1
                If t(i).Kind = "p"c AndAlso t(i).Text = "(" Then d += 1
                If t(i).Kind = "p"c AndAlso t(i).Text = ")" Then d -= 1
                If d = 0 Then Return i
            Next
            Return b - 1
        End Function

        Private Function Raw(i As Integer, e As Integer) As String
            Dim sb As New StringBuilder()
            For k = i To e - 1 : sb.Append(t(k).Text) : Next
            Return sb.ToString()
        End Function

        Private Function Expr(s As Integer, e As Integer, Optional outer As Boolean = False) As String
            Dim sb As New StringBuilder(), depth = 0, ob = -1, desc = False, last = s - 1, i = s
            Dim limit As New Dictionary(Of Integer, String), n = ""
            For k = s To e - 1
                If t(k).Kind <> " "c Then last = k
            Next
            Do While i <= last
                Dim x = t(i), u = x.U(), nx = Sig(i + 1)
                If x.Kind = "p"c Then
                    If ob = depth AndAlso (x.Text = "," OrElse x.Text = ")") Then
                        sb.Append(If(desc, " NULLS LAST", " NULLS FIRST")) : desc = False
                        If x.Text = ")" Then ob = -1
                    End If
                    If x.Text = ")" AndAlso limit.Remove(depth, n) Then sb.Append(" LIMIT ").Append(n)
                    If x.Text = "(" Then depth += 1
                    If x.Text = ")" Then depth -= 1
                    sb.Append(x.Text)
                ElseIf x.Kind <> "w"c Then
                    sb.Append(x.Text)
                ElseIf u = "TOP" AndAlso nx < b AndAlso Char.IsDigit(t(nx).Text(0)) Then
                    limit(depth) = t(nx).Text : i = nx
                ElseIf u = "DESC" AndAlso ob = depth Then
                    desc = True : sb.Append(x.Text)
                ElseIf u = "ORDER" AndAlso nx < b AndAlso t(nx).U() = "BY" Then
                    ob = depth : desc = False : sb.Append(x.Text)
                ElseIf u = "DELETE" AndAlso Not tbl AndAlso nx < b AndAlso t(nx).U() <> "FROM" Then
                    sb.Append(x.Text).Append(" FROM")
                ElseIf fn AndAlso u.StartsWith("@") Then
                    sb.Append(x.Text.Substring(1))
                ElseIf fn AndAlso (u = "BEGIN" OrElse u = "RETURN" OrElse (u = "END" AndAlso i = last AndAlso outer)) Then
                    sb.Append(If(u = "BEGIN", "$$", If(u = "RETURN", "SELECT", "$$ LANGUAGE sql IMMUTABLE")))
                ElseIf (fn OrElse tbl) AndAlso " NVARCHAR VARCHAR NCHAR CHAR NTEXT MONEY SMALLMONEY DATETIME SMALLDATETIME FLOAT REAL BIT TINYINT ".Contains(" " & u & " ") Then
                    sb.Append(TypeAt(i, tbl))
                    Continue Do
                ElseIf u = "ISNULL" Then
                    sb.Append("COALESCE")
                ElseIf nx < b AndAlso t(nx).Text = "(" AndAlso (u = "CONVERT" OrElse u = "LEN" OrElse u = "PATINDEX") Then
                    i = Match(nx)
                    sb.Append(FunctionCall(u, nx, i))
                Else
                    sb.Append(x.Text)
                End If
                i += 1
            Loop
            If ob = depth AndAlso ob >= 0 Then sb.Append(If(desc, " NULLS LAST", " NULLS FIRST"))
            If limit.Remove(0, n) Then sb.Append(" LIMIT ").Append(n)
            Return sb.Append(Raw(last + 1, e)).ToString()
        End Function

        ' A T-SQL type name at token i with its optional (n); moves i past it.
        Private Function TypeAt(ByRef i As Integer, coll As Boolean) As String
            Dim u = t(i).U(), n = "", j = Sig(i + 1)
            i += 1
            If j < b AndAlso t(j).Text = "(" Then i = Match(j) + 1 : n = Raw(j, i)
            Select Case u
                Case "NVARCHAR", "VARCHAR", "NCHAR", "CHAR", "NTEXT"
                    ' CHAR and NCHAR become varchar here, so values are not padded with spaces to
                    ' the declared length, unlike SQL Server's fixed-length char and nchar.
                    Return "varchar" & If(n.ToUpperInvariant().Contains("MAX"), "", n) & If(coll, " COLLATE ci", "")
                Case "MONEY", "SMALLMONEY" : Return "numeric(19,4)"
                ' timestamp(3) keeps milliseconds exactly as given, while SQL Server's datetime
                ' rounds them to steps of .000, .003 or .007 seconds and smalldatetime rounds to
                ' the minute.
                Case "DATETIME", "SMALLDATETIME" : Return "timestamp(3)"
                Case "FLOAT", "REAL" : Return "double precision"
                ' BIT and TINYINT become int, so a stored 2 or -1 stays as it is, while SQL Server
                ' stores any nonzero bit as 1 and refuses tinyint values outside 0 to 255.
                Case "BIT", "TINYINT" : Return "int"
            End Select
            Return u.ToLowerInvariant() & n
        End Function

        ' CONVERT, LEN or PATINDEX with its argument list between tokens o and c.
        Private Function FunctionCall(u As String, o As Integer, c As Integer) As String
            Dim args As New List(Of String), st = o + 1, d = 0, first = Sig(o + 1)
            For k = o + 1 To c
                If t(k).Text = "(" AndAlso t(k).Kind = "p"c Then d += 1
                If t(k).Text = ")" AndAlso t(k).Kind = "p"c Then d -= 1
                If k = c OrElse (d = 0 AndAlso t(k).Kind = "p"c AndAlso t(k).Text = ",") Then args.Add(Expr(st, k)) : st = k + 1
            Next
            If u = "LEN" Then Return "length(rtrim(" & args(0) & "))"
            If u = "PATINDEX" Then
                ' '%[0-9]%' becomes the regex '[0-9]'; regexes need a deterministic collation.
                Dim p = args(0).Trim(), re = p.Substring(1, p.Length - 2)
                re = If(re.StartsWith("%"), re.Substring(1), "^" & re)
                re = If(re.EndsWith("%"), re.Substring(0, re.Length - 1), re & "$")
                Return "regexp_instr((" & args(1) & ") COLLATE ""C"", '" & re.Replace("%", ".*").Replace("_", ".") & "')"
            End If
            Dim v = args(1), ty = t(first).U()
            If ty = "INT" Then Return "CAST(CASE WHEN BTRIM(" & v & ") = '' THEN '0' ELSE " & v & " END AS int)"
            ' Only style 101 is honoured; with any other style number this stub ignores the style
            ' and casts plainly, while SQL Server formats dates by each style code.
            If args.Count > 2 AndAlso args(2).Trim() = "101" Then Return "to_char(" & v & ", 'MM/DD/YYYY')"
            Return "CAST(" & v & " AS " & TypeAt(first, False) & ")"
        End Function
    End Class
End Module
