' Stand-in for Jet/OleDb over SQLite: rewrites the program's Jet SQL into SQLite SQL and adds the
' Jet functions SQLite lacks. Dates are kept as text in one form, yyyy-MM-dd HH:mm:ss.
Imports System.Globalization
Imports System.Text
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Friend Module JetSql
        Public Const DateFormat As String = "yyyy-MM-dd HH:mm:ss"

        ' Quoted strings, [names], #dates# and the code between them.
        Private ReadOnly Tokens As New Regex("'(?:[^']|'')*'|\[[^\]]*\]|#[^#\r\n]*#|[^'\[#]+|.", RegexOptions.Singleline)
        ''' <summary>
        ''' Only a TOP at the very start of the statement becomes LIMIT, so a TOP inside a subquery
        ''' passes through unchanged. LIMIT also stops at exactly N rows, whereas Jet's TOP with
        ''' ORDER BY keeps rows tied with the last one.
        ''' </summary>
        Private ReadOnly TopN As New Regex("^(\s*select\s+(?:distinct\s+)?)top\s+(\d+)\s", RegexOptions.IgnoreCase)
        Private ReadOnly DeleteStar As New Regex("\bdelete\s+\*\s+from\b", RegexOptions.IgnoreCase)
        Private ReadOnly Funcs As New Regex("\b(isnull|nz|left|right|year|month|day|first|cint|clng|cdbl|ccur|cstr|cdate|strconv)\s*\(", RegexOptions.IgnoreCase)
        Private ReadOnly Others As New Regex("\bmid\s*\(|\blen\s*\(|\bucase\s*\(|\blcase\s*\(|&", RegexOptions.IgnoreCase)
        Private ReadOnly JetDates() As String = {"yyyy/M/d", "yyyy/M/d H:m:s", "yyyy/M/d H:m", "yyyy-M-d", "yyyy-M-d H:m:s",
                                                  "M/d/yyyy", "M/d/yyyy H:m:s", "M/d/yyyy H:m", "M/d/yyyy h:m:s tt"}
        Private _registered As Boolean

        Public Function Translate(sql As String) As String
            Dim sb As New StringBuilder
            Dim limit As String = Nothing
            Dim m As Match = TopN.Match(sql)
            If m.Success Then
                limit = m.Groups(2).Value
                sql = m.Groups(1).Value & sql.Substring(m.Length)
            End If
            For Each t As Match In Tokens.Matches(sql)
                Dim s As String = t.Value
                If s.StartsWith("#") AndAlso s.Length > 1 AndAlso s.EndsWith("#") Then
                    sb.Append("'" & Canon(ParseDate(s.Substring(1, s.Length - 2))) & "'")
                ElseIf s.StartsWith("'") OrElse s.StartsWith("[") Then
                    sb.Append(s)
                Else
                    s = DeleteStar.Replace(s, "DELETE FROM")
                    s = Funcs.Replace(s, "jet_$1(")
                    s = Others.Replace(s, AddressOf OtherName)
                    sb.Append(s)
                End If
            Next
            If limit IsNot Nothing Then sb.Append(" LIMIT " & limit)
            Return sb.ToString()
        End Function

        Private Function OtherName(m As Match) As String
            Select Case m.Value.ToLowerInvariant().TrimEnd("("c, " "c)
                Case "mid" : Return "substr("
                Case "len" : Return "length("
                Case "ucase" : Return "upper("
                Case "lcase" : Return "lower("
                Case Else : Return "||"
            End Select
        End Function

        Public Function ParseDate(s As String) As DateTime
            Dim d As DateTime
            If DateTime.TryParseExact(s.Trim(), JetDates, CultureInfo.InvariantCulture, DateTimeStyles.AllowWhiteSpaces, d) Then Return d
            Return DateTime.Parse(s, CultureInfo.CurrentCulture)
        End Function

        Public Function Canon(d As DateTime) As String
            Return d.ToString(DateFormat, CultureInfo.InvariantCulture)
        End Function

        ' Values as SQLite should store them: dates as canonical text, Nothing as NULL.
        Public Function ToDb(v As Object) As Object
            If v Is Nothing Then Return DBNull.Value
            If TypeOf v Is DateTime Then Return Canon(CDate(v))
            Return v
        End Function

        Public Sub Register()
            If _registered Then Return
            _registered = True
            For Each t As Type In {GetType(FnIsNull), GetType(FnNz), GetType(FnLeft), GetType(FnRight), GetType(FnYear), GetType(FnMonth),
                                   GetType(FnDay), GetType(FnFirst), GetType(FnCInt), GetType(FnCLng), GetType(FnCDbl), GetType(FnCCur),
                                   GetType(FnCStr), GetType(FnCDate), GetType(FnStrConv)}
                SqliteFunction.RegisterFunction(t)
            Next
        End Sub

        Public Function AsDate(v As Object) As Object
            If v Is Nothing OrElse IsDBNull(v) Then Return DBNull.Value
            If TypeOf v Is String Then
                Dim d As DateTime
                If DateTime.TryParse(CStr(v), CultureInfo.InvariantCulture, DateTimeStyles.None, d) Then Return d
                Return ParseDate(CStr(v))
            End If
            Return Convert.ToDateTime(v, CultureInfo.InvariantCulture)
        End Function
    End Module

    ' The Jet functions SQLite has no equivalent for; Translate renames calls to jet_<name>.
    <SqliteFunction(Name:="jet_isnull", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class FnIsNull : Inherits SqliteFunction
        ''' <summary>
        ''' The result is 1 for null, whereas Jet's IsNull gives True, which is -1.
        ''' </summary>
        Public Overrides Function Invoke(a() As Object) As Object
            Return If(a(0) Is Nothing OrElse IsDBNull(a(0)), 1, 0)
        End Function
    End Class

    <SqliteFunction(Name:="jet_nz", Arguments:=-1, FuncType:=FunctionType.Scalar)>
    Friend Class FnNz : Inherits SqliteFunction
        Public Overrides Function Invoke(a() As Object) As Object
            If a(0) IsNot Nothing AndAlso Not IsDBNull(a(0)) Then Return a(0)
            Return If(a.Length > 1, a(1), CObj(0))
        End Function
    End Class

    <SqliteFunction(Name:="jet_left", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Friend Class FnLeft : Inherits SqliteFunction
        Public Overrides Function Invoke(a() As Object) As Object
            If IsDBNull(a(0)) Then Return DBNull.Value
            Return Microsoft.VisualBasic.Left(Convert.ToString(a(0), CultureInfo.InvariantCulture), CInt(a(1)))
        End Function
    End Class

    <SqliteFunction(Name:="jet_right", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Friend Class FnRight : Inherits SqliteFunction
        Public Overrides Function Invoke(a() As Object) As Object
            If IsDBNull(a(0)) Then Return DBNull.Value
            Return Microsoft.VisualBasic.Right(Convert.ToString(a(0), CultureInfo.InvariantCulture), CInt(a(1)))
        End Function
    End Class

    <SqliteFunction(Name:="jet_year", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class FnYear : Inherits SqliteFunction
        Public Overrides Function Invoke(a() As Object) As Object
            Dim d = AsDate(a(0))
            Return If(IsDBNull(d), d, CObj(CDate(d).Year))
        End Function
    End Class

    <SqliteFunction(Name:="jet_month", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class FnMonth : Inherits SqliteFunction
        Public Overrides Function Invoke(a() As Object) As Object
            Dim d = AsDate(a(0))
            Return If(IsDBNull(d), d, CObj(CDate(d).Month))
        End Function
    End Class

    <SqliteFunction(Name:="jet_day", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class FnDay : Inherits SqliteFunction
        Public Overrides Function Invoke(a() As Object) As Object
            Dim d = AsDate(a(0))
            Return If(IsDBNull(d), d, CObj(CDate(d).Day))
        End Function
    End Class

    <SqliteFunction(Name:="jet_first", Arguments:=1, FuncType:=FunctionType.Aggregate)>
    Friend Class FnFirst : Inherits SqliteFunction
        Public Overrides Sub [Step](a() As Object, stepNumber As Integer, ByRef contextData As Object)
            If stepNumber = 1 Then contextData = a(0)
        End Sub
        Public Overrides Function Final(contextData As Object) As Object
            Return If(contextData, DBNull.Value)
        End Function
    End Class

    <SqliteFunction(Name:="jet_cint", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class FnCInt : Inherits SqliteFunction
        Public Overrides Function Invoke(a() As Object) As Object
            Return CInt(Convert.ToDouble(a(0), CultureInfo.InvariantCulture))
        End Function
    End Class

    <SqliteFunction(Name:="jet_clng", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class FnCLng : Inherits SqliteFunction
        Public Overrides Function Invoke(a() As Object) As Object
            Return CLng(Convert.ToDouble(a(0), CultureInfo.InvariantCulture))
        End Function
    End Class

    <SqliteFunction(Name:="jet_cdbl", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class FnCDbl : Inherits SqliteFunction
        Public Overrides Function Invoke(a() As Object) As Object
            Return Convert.ToDouble(a(0), CultureInfo.InvariantCulture)
        End Function
    End Class

    <SqliteFunction(Name:="jet_ccur", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class FnCCur : Inherits SqliteFunction
        Public Overrides Function Invoke(a() As Object) As Object
            ' The result is a Double rounded to four places, whereas Jet's CCur yields a Currency
            ' value.
            Return Convert.ToDouble(Math.Round(Convert.ToDecimal(a(0), CultureInfo.InvariantCulture), 4))
        End Function
    End Class

    <SqliteFunction(Name:="jet_cstr", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class FnCStr : Inherits SqliteFunction
        Public Overrides Function Invoke(a() As Object) As Object
            Return Convert.ToString(a(0), CultureInfo.InvariantCulture)
        End Function
    End Class

    <SqliteFunction(Name:="jet_cdate", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class FnCDate : Inherits SqliteFunction
        Public Overrides Function Invoke(a() As Object) As Object
            Dim d = AsDate(a(0))
            Return If(IsDBNull(d), d, CObj(Canon(CDate(d))))
        End Function
    End Class

    <SqliteFunction(Name:="jet_strconv", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Friend Class FnStrConv : Inherits SqliteFunction
        Public Overrides Function Invoke(a() As Object) As Object
            If IsDBNull(a(0)) Then Return DBNull.Value
            Return StrConv(CStr(a(0)), CType(CInt(a(1)), VbStrConv))
        End Function
    End Class

End Namespace
