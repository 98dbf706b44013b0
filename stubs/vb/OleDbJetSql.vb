' Stand-in for the Jet OLE DB provider (System.Data.OleDb): rewrites the Jet SQL forms that SQLite rejects.
Imports System.Text
Imports System.Text.RegularExpressions

Namespace Global.System.Data.OleDb

    ''' <summary>
    ''' Turns the Jet SQL the program sends into SQLite SQL. Everything passes unchanged except:
    ''' a leading "select top N" (becomes "... LIMIT N"), the column name Index outside brackets
    ''' (becomes [Index]; it is a keyword in SQLite) and @@IDENTITY (becomes last_insert_rowid()).
    ''' Text inside '...' literals, "..." and [...] is never touched.
    ''' </summary>
    Friend Module OleDbJetSql

        Private ReadOnly TopN As New Regex("^(\s*select\s+(?:distinct\s+)?)top\s+(\d+)\s+", RegexOptions.IgnoreCase)
        Private ReadOnly IndexWord As New Regex("(?<!(?:create|unique|drop)\s+)(?<![\w\[])index(?![\w\]])", RegexOptions.IgnoreCase)
        Private ReadOnly Identity As New Regex("@@identity\b", RegexOptions.IgnoreCase)

        Public Function ToSqlite(ByVal jet As String) As String
            If String.IsNullOrEmpty(jet) Then Return If(jet, "")
            Dim sql As String = RewriteOutsideQuotes(jet)
            Dim m As Match = TopN.Match(sql)
            If m.Success Then
                Dim rest As String = sql.Substring(m.Length).TrimEnd()
                Dim semicolon As Boolean = rest.EndsWith(";")
                If semicolon Then rest = rest.Substring(0, rest.Length - 1).TrimEnd()
                sql = m.Groups(1).Value & rest & " LIMIT " & m.Groups(2).Value & If(semicolon, ";", "")
            End If
            Return sql
        End Function

        ''' <summary>Applies the word rewrites to the parts of the text outside quotes and brackets.</summary>
        Private Function RewriteOutsideQuotes(ByVal sql As String) As String
            Dim result As New StringBuilder(sql.Length + 16)
            Dim plain As New StringBuilder()
            Dim i As Integer = 0
            While i < sql.Length
                Dim c As Char = sql(i)
                Dim close As Char = If(c = "'"c, "'"c, If(c = """"c, """"c, If(c = "["c, "]"c, ChrW(0))))
                If close = ChrW(0) Then
                    plain.Append(c)
                    i += 1
                    Continue While
                End If
                result.Append(RewriteWords(plain.ToString()))
                plain.Clear()
                ' Copies the quoted part up to its closing mark; a doubled quote stays inside.
                Dim j As Integer = i + 1
                While j < sql.Length
                    If sql(j) = close Then
                        If close <> "]"c AndAlso j + 1 < sql.Length AndAlso sql(j + 1) = close Then
                            j += 2
                            Continue While
                        End If
                        Exit While
                    End If
                    j += 1
                End While
                Dim last As Integer = Math.Min(j, sql.Length - 1)
                result.Append(sql, i, last - i + 1)
                i = last + 1
            End While
            result.Append(RewriteWords(plain.ToString()))
            Return result.ToString()
        End Function

        Private Function RewriteWords(ByVal part As String) As String
            If part.Length = 0 Then Return part
            part = IndexWord.Replace(part, "[$0]")
            Return Identity.Replace(part, "last_insert_rowid()")
        End Function
    End Module

End Namespace
