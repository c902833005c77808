' Stands in for SQL Server's own reading of T-SQL: turns the T-SQL that the program sends into SQL
' that MariaDB runs with sql_mode=MSSQL and lower_case_table_names=1. MSSQL mode already takes
' N'..' literals; the rest is rewritten here: [names] (to `names`), the dbo. prefix, TOP n,
' ISNULL, GETDATE, CONVERT(type, value[, 105|112]), IDENT_CURRENT, SCOPE_IDENTITY, @@IDENTITY,
' statements joined without a separator, EXEC/EXECUTE (positional and @p = @v arguments),
' UPDATE ... SET ... FROM ... JOIN, and string + concatenation beside a string literal.
Imports System.Text
Imports System.Text.RegularExpressions

Namespace Global.System.Data.SqlClient

    Friend NotInheritable Class TraduttoreTSql

        Private Enum Tk
            Spazio
            Stringa
            Nome
            Quotato
            Numero
            Simbolo
            Gruppo
            Grezzo
        End Enum

        Private Class Nodo
            Public Tipo As Tk
            Public Testo As String
            Public Figli As List(Of Nodo)
            Public Nudo As String ' name without quotes, for Nome and Quotato

            Public Function E(simbolo As String) As Boolean
                Return Tipo = Tk.Simbolo AndAlso Testo = simbolo
            End Function

            Public Function Parola() As String
                Return If(Tipo = Tk.Nome, Testo.ToUpperInvariant(), "")
            End Function
        End Class

        ' Words that end an operand of +; LEFT and RIGHT followed by ( are functions instead.
        Private Shared ReadOnly ParoleChiave As New HashSet(Of String)(("SELECT FROM WHERE AND OR NOT AS ON JOIN INNER LEFT RIGHT " &
            "OUTER CROSS FULL GROUP ORDER BY HAVING UNION ALL DISTINCT TOP INTO VALUES SET UPDATE INSERT DELETE CASE " &
            "WHEN THEN ELSE END IS LIKE IN BETWEEN ASC DESC EXEC EXECUTE EXISTS ESCAPE LIMIT").Split(" "c))

        ''' <summary>Translates one batch of T-SQL. parametriProcedura gives the parameter names of a
        ''' stored procedure in order (for EXEC with @p = @v arguments), or Nothing if unknown.</summary>
        Public Shared Function Traduci(sql As String, Optional parametriProcedura As Func(Of String, IList(Of String)) = Nothing) As String
            If String.IsNullOrEmpty(sql) Then Return sql
            Dim toks = Tokenizza(sql)
            Dim i = 0
            While i < toks.Count
                Dim t = toks(i)
                If (t.Tipo = Tk.Nome OrElse t.Tipo = Tk.Quotato) AndAlso String.Equals(t.Nudo, "dbo", StringComparison.OrdinalIgnoreCase) _
                        AndAlso i + 1 < toks.Count AndAlso toks(i + 1).E(".") Then
                    toks.RemoveRange(i, 2)
                    Continue While
                End If
                ' @@IDENTITY and SCOPE_IDENTITY() both become LAST_INSERT_ID() here, so they give
                ' the same value. In SQL Server, @@IDENTITY also counts identity values made by
                ' triggers in other scopes, and SCOPE_IDENTITY() does not.
                If t.Tipo = Tk.Nome AndAlso t.Parola() = "@@IDENTITY" Then toks(i) = Grezzo("LAST_INSERT_ID()")
                i += 1
            End While
            i = 0
            Dim parti As New List(Of String)
            For Each st In Dividi(Albero(toks, i, True))
                Livello(st)
                Exec(st, parametriProcedura)
                UpdateFrom(st)
                Dim testo = Scrivi(st, 0, st.Count - 1)
                If testo.Trim() <> "" Then parti.Add(testo)
            Next
            Return String.Join(";", parti)
        End Function

#Region " Tokens and tree "

        Private Shared Function Tokenizza(s As String) As List(Of Nodo)
            Dim out As New List(Of Nodo)
            Dim i = 0
            While i < s.Length
                Dim c = s(i)
                Dim j = i + 1
                Dim tipo As Tk
                Dim nudo As String = Nothing
                If Char.IsWhiteSpace(c) Then
                    While j < s.Length AndAlso Char.IsWhiteSpace(s(j))
                        j += 1
                    End While
                    tipo = Tk.Spazio
                ElseIf c = "-"c AndAlso j < s.Length AndAlso s(j) = "-"c Then
                    j = s.IndexOf(ControlChars.Lf, i)
                    If j < 0 Then j = s.Length
                    tipo = Tk.Spazio
                ElseIf c = "/"c AndAlso j < s.Length AndAlso s(j) = "*"c Then
                    j = s.IndexOf("*/", i + 2, StringComparison.Ordinal)
                    j = If(j < 0, s.Length, j + 2)
                    tipo = Tk.Spazio
                ElseIf c = "'"c OrElse ((c = "N"c OrElse c = "n"c) AndAlso j < s.Length AndAlso s(j) = "'"c) Then
                    If c <> "'"c Then j += 1
                    j = FineQuotato(s, j, "'"c)
                    tipo = Tk.Stringa
                ElseIf c = "["c OrElse c = """"c OrElse c = "`"c Then
                    j = FineQuotato(s, j, If(c = "["c, "]"c, c))
                    nudo = s.Substring(i + 1, Math.Max(0, j - i - 2))
                    tipo = Tk.Quotato
                ElseIf Char.IsLetter(c) OrElse c = "_"c OrElse c = "@"c OrElse c = "#"c Then
                    While j < s.Length AndAlso (Char.IsLetterOrDigit(s(j)) OrElse "_@#$".IndexOf(s(j)) >= 0)
                        j += 1
                    End While
                    tipo = Tk.Nome
                    nudo = s.Substring(i, j - i)
                ElseIf Char.IsDigit(c) OrElse (c = "."c AndAlso j < s.Length AndAlso Char.IsDigit(s(j))) Then
                    While j < s.Length AndAlso (Char.IsLetterOrDigit(s(j)) OrElse s(j) = "."c)
                        j += 1
                    End While
                    tipo = Tk.Numero
                Else
                    If j < s.Length AndAlso "<>!".IndexOf(c) >= 0 AndAlso "=>".IndexOf(s(j)) >= 0 Then j += 1
                    tipo = Tk.Simbolo
                End If
                Dim testo = s.Substring(i, j - i)
                If tipo = Tk.Stringa Then testo = testo.Replace("\", "\\")
                If tipo = Tk.Quotato AndAlso c = "["c Then
                    nudo = nudo.Replace("]]", "]")
                    testo = "`" & nudo.Replace("`", "``") & "`"
                End If
                out.Add(New Nodo With {.Tipo = tipo, .Testo = testo, .Nudo = nudo})
                i = j
            End While
            Return out
        End Function

        ' Index just past the closing quote starting the search at j; a doubled quote is part of the text.
        Private Shared Function FineQuotato(s As String, j As Integer, chiusura As Char) As Integer
            Do
                j = s.IndexOf(chiusura, j)
                If j < 0 Then Return s.Length
                j += 1
                If j < s.Length AndAlso s(j) = chiusura Then j += 1 Else Return j
            Loop
        End Function

        Private Shared Function Albero(toks As List(Of Nodo), ByRef i As Integer, radice As Boolean) As List(Of Nodo)
            Dim lista As New List(Of Nodo)
            While i < toks.Count
                Dim t = toks(i)
                i += 1
                If t.E("(") Then
                    lista.Add(New Nodo With {.Tipo = Tk.Gruppo, .Figli = Albero(toks, i, False)})
                ElseIf t.E(")") AndAlso Not radice Then
                    Return lista
                Else
                    lista.Add(t)
                End If
            End While
            Return lista
        End Function

        Private Shared Function Grezzo(testo As String) As Nodo
            Return New Nodo With {.Tipo = Tk.Grezzo, .Testo = testo}
        End Function

        Private Shared Function Scrivi(l As List(Of Nodo), da As Integer, a As Integer) As String
            Dim sb As New StringBuilder()
            For k = da To a
                If l(k).Tipo = Tk.Gruppo Then
                    sb.Append("("c).Append(Scrivi(l(k).Figli, 0, l(k).Figli.Count - 1)).Append(")"c)
                Else
                    sb.Append(l(k).Testo)
                End If
            Next
            Return sb.ToString()
        End Function

        ' Next (passo 1) or previous (passo -1) node that is not blank, from k on; -1 if none.
        Private Shared Function Sig(l As List(Of Nodo), k As Integer, Optional passo As Integer = 1) As Integer
            While k >= 0 AndAlso k < l.Count
                If l(k).Tipo <> Tk.Spazio Then Return k
                k += passo
            End While
            Return -1
        End Function

        ' Splits at ";" and where a statement starts without one (INSERT ... VALUES (...)SELECT ...).
        Private Shared Function Dividi(top As List(Of Nodo)) As List(Of List(Of Nodo))
            Dim stmts As New List(Of List(Of Nodo))
            Dim cur As New List(Of Nodo)
            Dim primo As String = Nothing
            Dim prec As String = ""
            Dim valori = False
            For Each n In top
                If n.E(";") Then
                    stmts.Add(cur)
                    cur = New List(Of Nodo)
                    primo = Nothing
                    valori = False
                    Continue For
                End If
                Dim w = n.Parola()
                If primo IsNot Nothing AndAlso w <> "" Then
                    Dim nuovo = False
                    Select Case w
                        Case "INSERT", "UPDATE", "DELETE", "EXEC", "EXECUTE"
                            nuovo = True
                        Case "SELECT"
                            nuovo = If(primo = "INSERT", valori, primo <> "SELECT" OrElse
                                       Not (prec = "UNION" OrElse prec = "ALL" OrElse prec = "EXCEPT" OrElse prec = "INTERSECT"))
                    End Select
                    If nuovo Then
                        stmts.Add(cur)
                        cur = New List(Of Nodo)
                        primo = Nothing
                        valori = False
                    End If
                End If
                If primo Is Nothing AndAlso w <> "" Then primo = w
                If w = "VALUES" Then valori = True
                cur.Add(n)
                If n.Tipo <> Tk.Spazio Then prec = w
            Next
            stmts.Add(cur)
            Return stmts
        End Function

        ' Splits a list at its top-level commas.
        Private Shared Function Argomenti(l As List(Of Nodo)) As List(Of List(Of Nodo))
            Dim args As New List(Of List(Of Nodo)) From {New List(Of Nodo)}
            For Each n In l
                If n.E(",") Then args.Add(New List(Of Nodo)) Else args(args.Count - 1).Add(n)
            Next
            Return args
        End Function

        Private Shared Function Testo(l As List(Of Nodo)) As String
            Return Scrivi(l, 0, l.Count - 1).Trim()
        End Function

#End Region

#Region " Rewrites "

        ' Innermost groups first, so that an argument is already translated when its function is.
        Private Shared Sub Livello(l As List(Of Nodo))
            For Each n In l
                If n.Tipo = Tk.Gruppo Then Livello(n.Figli)
            Next
            Funzioni(l)
            Concatena(l)
            Top(l)
        End Sub

        Private Shared Sub Funzioni(l As List(Of Nodo))
            Dim i = 0
            While i < l.Count
                Dim g = Sig(l, i + 1)
                If l(i).Tipo = Tk.Nome AndAlso g > 0 AndAlso l(g).Tipo = Tk.Gruppo Then
                    Dim nuovo As String = Nothing
                    Select Case l(i).Parola()
                        ' IFNULL takes the wider type of its two arguments. SQL Server's ISNULL is
                        ' different: its result has the type of the first argument, so a longer
                        ' replacement value is truncated there.
                        Case "ISNULL" : l(i).Testo = "IFNULL"
                        Case "GETDATE" : l(i).Testo = "NOW"
                        Case "SCOPE_IDENTITY" : l(i).Testo = "LAST_INSERT_ID"
                        Case "IDENT_CURRENT"
                            Dim tabella = Testo(l(g).Figli).TrimStart("N"c, "n"c).Trim("'"c).Replace("`", "").ToLowerInvariant()
                            If tabella.StartsWith("dbo.") Then tabella = tabella.Substring(4)
                            ' If no row has ever been inserted, AUTO_INCREMENT - 1 gives one less
                            ' than the seed (0 for a table starting at 1). SQL Server's
                            ' IDENT_CURRENT returns the seed itself in that case.
                            nuovo = "(SELECT AUTO_INCREMENT - 1 FROM information_schema.TABLES WHERE TABLE_SCHEMA = DATABASE() AND TABLE_NAME = '" &
                                    tabella.Trim("["c, "]"c) & "')"
                        Case "CONVERT"
                            nuovo = Converti(Argomenti(l(g).Figli).Select(Function(a) Testo(a)).ToList())
                    End Select
                    If nuovo IsNot Nothing Then
                        l.RemoveRange(i, g - i + 1)
                        l.Insert(i, Grezzo(nuovo))
                    End If
                End If
                i += 1
            End While
        End Sub

        Private Shared Function Converti(args As List(Of String)) As String
            If args.Count < 2 Then Return Nothing
            Dim m = Regex.Match(args(0).ToLowerInvariant().Replace("`", "").Replace(" ", ""), "^(\w+)(?:\((\w+)(?:,(\d+))?\))?$")
            If Not m.Success Then Return Nothing
            Dim lung = m.Groups(2).Value
            Dim scala = m.Groups(3).Value
            Dim v = args(1)
            Dim stile = If(args.Count > 2, args(2), "")
            ' Only styles 105 and 112 get a format. Any other style number is dropped, and the
            ' value keeps MariaDB's default text or date form. In SQL Server, style 103, for
            ' example, gives dd/mm/yyyy.
            Dim formato = If(stile = "105", "'%d-%m-%Y'", If(stile = "112", "'%Y%m%d'", Nothing))
            Select Case m.Groups(1).Value
                Case "varchar", "nvarchar", "char", "nchar", "text", "ntext"
                    If formato IsNot Nothing Then v = "DATE_FORMAT(" & v & ", " & formato & ")"
                    Return "CAST(" & v & " AS CHAR" & If(lung <> "" AndAlso lung <> "max", "(" & lung & ")", "") & ")"
                Case "money", "smallmoney"
                    Return "CAST(" & v & " AS DECIMAL(19,4))"
                Case "decimal", "numeric"
                    Return "CAST(" & v & " AS DECIMAL(" & If(lung = "", "18", lung) & "," & If(scala = "", "0", scala) & "))"
                Case "int", "bigint", "smallint", "tinyint"
                    Return "CAST(" & v & " AS SIGNED)"
                Case "float", "real"
                    Return "CAST(" & v & " AS DOUBLE)"
                Case "datetime", "smalldatetime", "datetime2", "date"
                    If formato IsNot Nothing Then Return "STR_TO_DATE(" & v & ", " & formato & ")"
                    Return "CAST(" & v & If(m.Groups(1).Value = "date", " AS DATE)", " AS DATETIME)")
            End Select
            Return Nothing
        End Function

        ' A + chain with a string literal among its operands becomes CONCAT(...).
        Private Shared Sub Concatena(l As List(Of Nodo))
            Dim i = 0
            While i < l.Count
                If Not l(i).E("+") Then
                    i += 1
                    Continue While
                End If
                Dim ini = Inizio(l, i)
                If ini < 0 Then
                    i += 1
                    Continue While
                End If
                Dim operandi As New List(Of Integer()) From {New Integer() {ini, Sig(l, i - 1, -1)}}
                Dim piu = i
                Do
                    Dim a = Sig(l, piu + 1)
                    Dim b = Fine(l, a)
                    If b < 0 Then Exit Do
                    operandi.Add(New Integer() {a, b})
                    Dim q = Sig(l, b + 1)
                    If q < 0 OrElse Not l(q).E("+") Then Exit Do
                    piu = q
                Loop
                Dim ultimo = operandi(operandi.Count - 1)(1)
                If operandi.Count > 1 AndAlso operandi.Any(Function(o) o(0) = o(1) AndAlso l(o(0)).Tipo = Tk.Stringa) Then
                    Dim nuovo = "CONCAT(" & String.Join(", ", operandi.Select(Function(o) Scrivi(l, o(0), o(1)))) & ")"
                    l.RemoveRange(ini, ultimo - ini + 1)
                    l.Insert(ini, Grezzo(nuovo))
                    i = ini + 1
                Else
                    i = ultimo + 1
                End If
            End While
        End Sub

        Private Shared Function Atomo(l As List(Of Nodo), k As Integer) As Boolean
            Select Case l(k).Tipo
                Case Tk.Stringa, Tk.Numero, Tk.Quotato, Tk.Grezzo, Tk.Gruppo
                    Return True
                Case Tk.Nome
                    Dim w = l(k).Parola()
                    If Not ParoleChiave.Contains(w) Then Return True
                    Dim g = Sig(l, k + 1)
                    Return (w = "LEFT" OrElse w = "RIGHT") AndAlso g > 0 AndAlso l(g).Tipo = Tk.Gruppo
            End Select
            Return False
        End Function

        Private Shared Function Operatore(n As Nodo) As Boolean
            Return n.E(".") OrElse n.E("*") OrElse n.E("/") OrElse n.E("%") OrElse n.E("-")
        End Function

        ' Last node of the operand that starts at a (a name followed by a group is a call); -1 if none.
        Private Shared Function Fine(l As List(Of Nodo), a As Integer) As Integer
            Dim ultimo = -1
            Dim atteso = True
            Dim k = a
            While k >= 0
                If atteso Then
                    If Not Atomo(l, k) Then Exit While
                    Dim g = Sig(l, k + 1)
                    If l(k).Tipo = Tk.Nome AndAlso g > 0 AndAlso l(g).Tipo = Tk.Gruppo Then k = g
                    ultimo = k
                ElseIf Not Operatore(l(k)) Then
                    Exit While
                End If
                atteso = Not atteso
                k = Sig(l, k + 1)
            End While
            Return ultimo
        End Function

        ' First node of the operand that ends just before the + at index piu; -1 if none.
        Private Shared Function Inizio(l As List(Of Nodo), piu As Integer) As Integer
            Dim primo = -1
            Dim atteso = True
            Dim k = Sig(l, piu - 1, -1)
            While k >= 0
                If atteso Then
                    If Not Atomo(l, k) Then Exit While
                    Dim f = Sig(l, k - 1, -1)
                    If l(k).Tipo = Tk.Gruppo AndAlso f >= 0 AndAlso l(f).Tipo = Tk.Nome AndAlso Atomo(l, f) Then k = f
                    primo = k
                ElseIf Not Operatore(l(k)) Then
                    Exit While
                End If
                atteso = Not atteso
                k = Sig(l, k - 1, -1)
            End While
            Return primo
        End Function

        ' SELECT [DISTINCT] TOP n ... becomes SELECT [DISTINCT] ... LIMIT n.
        Private Shared Sub Top(l As List(Of Nodo))
            For i = 0 To l.Count - 1
                Dim p = Sig(l, i - 1, -1)
                Dim n = Sig(l, i + 1)
                ' Only TOP followed by a number or a parenthesised expression is rewritten, and
                ' only the first one in each list. A following PERCENT or WITH TIES stays in the
                ' text. SQL Server reads TOP 10 PERCENT as a tenth of the rows.
                If l(i).Parola() = "TOP" AndAlso p >= 0 AndAlso n > 0 AndAlso
                        (l(n).Tipo = Tk.Numero OrElse l(n).Tipo = Tk.Gruppo) AndAlso
                        (l(p).Parola() = "SELECT" OrElse l(p).Parola() = "DISTINCT" OrElse l(p).Parola() = "ALL") Then
                    Dim limite = If(l(n).Tipo = Tk.Gruppo, Testo(l(n).Figli), l(n).Testo)
                    l.RemoveRange(i, n - i + 1)
                    l.Insert(Sig(l, l.Count - 1, -1) + 1, Grezzo(" LIMIT " & limite))
                    Exit For
                End If
            Next
        End Sub

        ' EXEC[UTE] proc a, b / EXEC proc @p = a, @q = b  becomes  CALL proc(a, b).
        Private Shared Sub Exec(st As List(Of Nodo), parametriProcedura As Func(Of String, IList(Of String)))
            Dim a = Sig(st, 0)
            If a < 0 OrElse (st(a).Parola() <> "EXEC" AndAlso st(a).Parola() <> "EXECUTE") Then Return
            Dim p = Sig(st, a + 1)
            If p < 0 OrElse (st(p).Tipo <> Tk.Nome AndAlso st(p).Tipo <> Tk.Quotato) Then Return
            Dim nomi As New List(Of String)
            Dim valori As New List(Of String)
            If Sig(st, p + 1) > 0 Then
                For Each arg In Argomenti(st.GetRange(p + 1, st.Count - p - 1))
                    Dim x = Sig(arg, 0)
                    Dim uguale = If(x >= 0, Sig(arg, x + 1), -1)
                    If uguale > 0 AndAlso arg(uguale).E("=") AndAlso arg(x).Testo.StartsWith("@") Then
                        nomi.Add(arg(x).Testo.Substring(1))
                        valori.Add(Testo(arg.GetRange(uguale + 1, arg.Count - uguale - 1)))
                    Else
                        valori.Add(Testo(arg))
                    End If
                Next
            End If
            Dim attesi = If(nomi.Count > 0 AndAlso parametriProcedura IsNot Nothing, parametriProcedura(st(p).Nudo), Nothing)
            ' A parameter the call does not name is passed as NULL, whereas SQL Server uses the
            ' procedure's declared default. When the names are unknown or not all match, the
            ' values keep the order written instead of being matched by name.
            If attesi IsNot Nothing AndAlso nomi.Count = valori.Count AndAlso
                    nomi.All(Function(n) attesi.Any(Function(x) String.Equals(x, n, StringComparison.OrdinalIgnoreCase))) Then
                valori = attesi.Select(Function(x)
                                           Dim k = nomi.FindIndex(Function(n) String.Equals(x, n, StringComparison.OrdinalIgnoreCase))
                                           Return If(k < 0, "NULL", valori(k))
                                       End Function).ToList()
            End If
            Dim chiamata = Grezzo("CALL " & st(p).Testo & "(" & String.Join(", ", valori) & ")")
            st.RemoveRange(a, st.Count - a)
            st.Add(chiamata)
        End Sub

        ' UPDATE t SET ... FROM sources WHERE ...  becomes  UPDATE sources SET t.... WHERE ...
        Private Shared Sub UpdateFrom(st As List(Of Nodo))
            Dim a = Sig(st, 0)
            If a < 0 OrElse st(a).Parola() <> "UPDATE" Then Return
            Dim iSet = st.FindIndex(a, Function(n) n.Parola() = "SET")
            Dim iFrom = If(iSet < 0, -1, st.FindIndex(iSet, Function(n) n.Parola() = "FROM"))
            If iFrom < 0 Then Return
            Dim iWhere = st.FindIndex(iFrom, Function(n) n.Parola() = "WHERE")
            If iWhere < 0 Then iWhere = st.Count
            Dim bersaglio = Testo(st.GetRange(a + 1, iSet - a - 1))
            Dim assegnazioni = Argomenti(st.GetRange(iSet + 1, iFrom - iSet - 1)).Select(
                Function(x)
                    Dim c = Sig(x, 0)
                    Dim d = If(c >= 0, Sig(x, c + 1), -1)
                    Return If(d > 0 AndAlso x(d).E("."), "", bersaglio & ".") & Testo(x)
                End Function)
            Dim nuovo = "UPDATE " & Testo(st.GetRange(iFrom + 1, iWhere - iFrom - 1)) & " SET " & String.Join(", ", assegnazioni) & " "
            st.RemoveRange(a, iWhere - a)
            st.Insert(a, Grezzo(nuovo))
        End Sub

#End Region

    End Class

End Namespace
