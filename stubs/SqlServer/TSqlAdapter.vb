' Stand-in for SQL Server (see README): MariaDB runs the program's SQL, and this adapter rewrites
' only the T-SQL constructs the given statements use: TOP (n), isnull(a,b), + joining strings,
' convert(nvarchar, x), Convert(varchar(20), d, 103), alias = CASE … END, three-part names
' db.dbo.t, DELETE t WHERE without FROM, [name], and the column Lock (a reserved word in MariaDB).
Imports System.Text
Imports System.Text.RegularExpressions

Namespace ESSConnect
    Public Class TSqlAdapter
        Private Const Q As Char = ChrW(1)

        Public Shared Function Translate(ByVal sql As String) As String
            ' String literals are set aside (as Q n Q) so that no rewrite touches their text.
            Dim lits As New List(Of String)
            Dim code As String = TachChuoi(sql, lits)
            code = Regex.Replace(code, "\[([^\[\]" & Q & "]+)\]", "`$1`")
            code = Regex.Replace(code, "\b(\w+)\.dbo\.", "$1.", RegexOptions.IgnoreCase)
            code = Regex.Replace(code, "\bdbo\.", "", RegexOptions.IgnoreCase)
            code = Regex.Replace(code, "\bisnull\s*\(", "IFNULL(", RegexOptions.IgnoreCase)
            code = Regex.Replace(code, "(?<![\w`])(lock)(?=\s*[=<>,)])", "`$1`", RegexOptions.IgnoreCase)
            code = Regex.Replace(code, "\bdelete\s+(?!from\b)(\w+)\s+where\b", "DELETE FROM $1 WHERE", RegexOptions.IgnoreCase)
            code = DoiConvert(code)
            code = DoiCase(code)
            code = DoiCong(code)
            code = DoiTop(code)
            Return Regex.Replace(code, Q & "(\d+)" & Q, Function(m) lits(CInt(m.Groups(1).Value)))
        End Function

        ''' <summary>Replaces each literal ('…' or N'…') with a placeholder and keeps it ('…').</summary>
        Private Shared Function TachChuoi(ByVal sql As String, ByVal lits As List(Of String)) As String
            Dim sb As New StringBuilder
            Dim i As Integer = 0
            While i < sql.Length
                Dim c As Char = sql(i)
                If c = "'"c OrElse ((c = "N"c OrElse c = "n"c) AndAlso i + 1 < sql.Length AndAlso sql(i + 1) = "'"c AndAlso (i = 0 OrElse Not Char.IsLetterOrDigit(sql(i - 1)))) Then
                    Dim j As Integer = If(c = "'"c, i, i + 1) + 1
                    While j < sql.Length
                        If sql(j) = "'"c Then
                            If j + 1 < sql.Length AndAlso sql(j + 1) = "'"c Then j += 2 : Continue While
                            Exit While
                        End If
                        j += 1
                    End While
                    lits.Add(sql.Substring(If(c = "'"c, i, i + 1), Math.Min(j, sql.Length - 1) - If(c = "'"c, i, i + 1) + 1))
                    sb.Append(Q & (lits.Count - 1) & Q)
                    i = j + 1
                Else
                    sb.Append(c)
                    i += 1
                End If
            End While
            Return sb.ToString
        End Function

        ''' <summary>The index just past the parenthesis that closes the one at i.</summary>
        Private Shared Function DongNgoac(ByVal s As String, ByVal i As Integer) As Integer
            Dim depth As Integer = 0
            For k As Integer = i To s.Length - 1
                If s(k) = "("c Then depth += 1
                If s(k) = ")"c Then
                    depth -= 1
                    If depth = 0 Then Return k + 1
                End If
            Next
            Return s.Length
        End Function

        ''' <summary>convert(nvarchar, x) → CAST(x AS CHAR); convert(varchar(20), d, 103) → dd/mm/yyyy.</summary>
        Private Shared Function DoiConvert(ByVal s As String) As String
            Dim m As Match = Regex.Match(s, "\bconvert\s*\(\s*n?varchar\s*(\(\s*\d+\s*\))?\s*,", RegexOptions.IgnoreCase)
            While m.Success
                Dim open As Integer = s.IndexOf("("c, m.Index)
                Dim close As Integer = DongNgoac(s, open)
                Dim args As String = s.Substring(m.Index + m.Length, close - 1 - (m.Index + m.Length))
                Dim style As Match = Regex.Match(args, ",\s*103\s*$")
                Dim moi As String
                If style.Success Then
                    moi = "DATE_FORMAT(" & args.Substring(0, style.Index).Trim & ", '%d/%m/%Y')"
                Else
                    ' The length is dropped here: SQL Server cuts convert(varchar(20), x) to 20
                    ' characters and convert(nvarchar, x) to 30, while MariaDB's CAST(x AS CHAR)
                    ' keeps the whole text.
                    moi = "CAST(" & args.Trim & " AS CHAR)"
                End If
                s = s.Substring(0, m.Index) & moi & s.Substring(close)
                m = Regex.Match(s, "\bconvert\s*\(\s*n?varchar\s*(\(\s*\d+\s*\))?\s*,", RegexOptions.IgnoreCase)
            End While
            Return s
        End Function

        ''' <summary>alias = CASE … END → CASE … END alias.</summary>
        Private Shared Function DoiCase(ByVal s As String) As String
            Dim re As New Regex("(?<=(\bselect\s+(distinct\s+)?|,)\s*)(\w+)\s*=\s*(?=case\b)", RegexOptions.IgnoreCase)
            Dim m As Match = re.Match(s)
            While m.Success
                Dim Ten As String = m.Groups(3).Value
                Dim depth As Integer = 0
                Dim k As Integer = m.Index + m.Length
                Dim tok As Match = Regex.Match(s.Substring(k), "\b(case|end)\b", RegexOptions.IgnoreCase)
                Dim endPos As Integer = s.Length
                While tok.Success
                    If tok.Value.ToLower = "case" Then depth += 1 Else depth -= 1
                    If depth = 0 Then endPos = k + tok.Index + tok.Length : Exit While
                    tok = tok.NextMatch
                End While
                s = s.Substring(0, m.Index) & s.Substring(m.Index + m.Length, endPos - m.Index - m.Length) & " " & Ten & s.Substring(endPos)
                m = re.Match(s)
            End While
            Return s
        End Function

        ''' <summary>a + b chains that join text (a literal or a CAST … AS CHAR among them) → CONCAT(a, b).</summary>
        Private Shared Function DoiCong(ByVal s As String) As String
            Dim i As Integer = s.IndexOf("+"c)
            While i >= 0
                Dim terms As New List(Of String)
                Dim start As Integer = DauSo(s, i)
                terms.Add(s.Substring(start, i - start).Trim)
                Dim p As Integer = i
                Dim finish As Integer = i
                While p >= 0 AndAlso p < s.Length AndAlso s(p) = "+"c
                    Dim e As Integer = CuoiSo(s, p + 1)
                    terms.Add(s.Substring(p + 1, e - p - 1).Trim)
                    finish = e
                    p = e
                    While p < s.Length AndAlso s(p) = " "c
                        p += 1
                    End While
                End While
                ' The choice rests on the text of the terms, not their types: SQL Server joins two
                ' text columns with +, but here a chain with no literal or CAST stays +, which
                ' MariaDB treats as addition.
                If terms.Any(Function(t) t.StartsWith(Q) OrElse Regex.IsMatch(t, "^CAST\(.*AS CHAR\)$", RegexOptions.Singleline)) Then
                    Dim moi As String = "CONCAT(" & String.Join(", ", terms) & ")"
                    s = s.Substring(0, start) & moi & s.Substring(finish)
                    i = s.IndexOf("+"c, start + moi.Length)
                Else
                    i = s.IndexOf("+"c, finish)
                End If
            End While
            Return s
        End Function

        Private Shared Function LaKyTu(ByVal c As Char) As Boolean
            Return Char.IsLetterOrDigit(c) OrElse c = "_"c OrElse c = "."c OrElse c = Q OrElse c = "`"c OrElse c = "@"c
        End Function

        ''' <summary>Where the term ending just before the + at i starts.</summary>
        Private Shared Function DauSo(ByVal s As String, ByVal i As Integer) As Integer
            Dim k As Integer = i - 1
            While k >= 0 AndAlso s(k) = " "c
                k -= 1
            End While
            If k >= 0 AndAlso s(k) = ")"c Then
                Dim depth As Integer = 0
                While k >= 0
                    If s(k) = ")"c Then depth += 1
                    If s(k) = "("c Then depth -= 1 : If depth = 0 Then Exit While
                    k -= 1
                End While
                k -= 1
            End If
            While k >= 0 AndAlso LaKyTu(s(k))
                k -= 1
            End While
            Return k + 1
        End Function

        ''' <summary>Where the term starting after the + at i ends.</summary>
        Private Shared Function CuoiSo(ByVal s As String, ByVal i As Integer) As Integer
            Dim k As Integer = i
            While k < s.Length AndAlso s(k) = " "c
                k += 1
            End While
            While k < s.Length AndAlso LaKyTu(s(k))
                k += 1
            End While
            If k < s.Length AndAlso s(k) = "("c Then k = DongNgoac(s, k)
            Return k
        End Function

        ''' <summary>SELECT [DISTINCT] TOP (n) … → SELECT [DISTINCT] … LIMIT n.</summary>
        Private Shared Function DoiTop(ByVal s As String) As String
            ' Only the first TOP is rewritten, and its LIMIT goes at the end of the statement, so
            ' a TOP in a subquery or before a UNION limits other rows than in SQL Server, where
            ' TOP limits only its own SELECT.
            Dim m As Match = Regex.Match(s, "\bselect\s+(distinct\s+)?top\s*\(?\s*(\d+)\s*\)?", RegexOptions.IgnoreCase)
            If Not m.Success Then Return s
            s = s.Substring(0, m.Index) & "SELECT " & m.Groups(1).Value & s.Substring(m.Index + m.Length)
            Return s.TrimEnd().TrimEnd(";"c) & " LIMIT " & m.Groups(2).Value
        End Function
    End Class
End Namespace
