' A stand-in for AmiBroker's OLE automation server (ProgId "Broker.Application"), the charting
' program that the program starts with CreateObject. Mono's CreateObject finds this class by its
' ProgId. Only the members the program calls are here: the analysis (Translator) loads an AFL
' formula, runs its Buy and Sell rules over the quotes of every symbol and exports the signals as
' AmiBroker's scan does (Ticker, Trade, Date/Time, Price), and Import takes an export's file in.
' Its quote database is the CSV files in the program's Temp folder, where the AmiBroker export
' window writes them: one quote a line, Ticker,Date,Open,High,Low,Close,Volume; lines that do not
' read as quotes (the header) are passed over.
' The formula language is the part of AFL that scans use: assignments ending in ";", numbers, the
' price arrays (O H L C V and their long names), + - * / ^, comparisons, AND OR NOT (&& || !),
' and the functions MA, EMA, Ref, Cross, HHV, LLV, Abs, Max, Min and IIf. Statements that are not
' assignments (Plot, _SECTION_BEGIN, ...) draw nothing in a scan and are passed over.

<Runtime.InteropServices.ProgId("Broker.Application")>
Public Class AmiBrokerApplication

    ''' <summary>
    ''' Kept for the caller; a scan shows no warnings to save.
    ''' </summary>
    Public Property pOnlySaveWarning As Boolean = True

    ''' <summary>
    ''' The analysis window.
    ''' </summary>
    Public ReadOnly Property Translator As New AmiBrokerAnalysis

    ''' <summary>
    ''' Imports a quote file (type 0: the export's CSV) into the quote database, the Temp folder,
    ''' where the analysis reads it; a file already there is read as it stands.
    ''' </summary>
    Public Sub Import(ByVal type As Integer, ByVal path As String, ByVal definition As String)
        Dim target As String = IO.Path.Combine(Database.AppPath & "Temp", IO.Path.GetFileName(path))
        If IO.Path.GetFullPath(path) <> IO.Path.GetFullPath(target) Then IO.File.Copy(path, target, True)
    End Sub

    ''' <summary>
    ''' Redraws the charts after an import; a scan reads the quotes afresh each run, and the
    ''' stand-in draws no chart.
    ''' </summary>
    Public Sub RefreshAll()
    End Sub

End Class

Public Class AmiBrokerAnalysis

    ''' <summary>
    ''' Apply to: 0 = all symbols.
    ''' </summary>
    Public Property pStartDate As Integer
    ''' <summary>
    ''' Range: 0 = all quotes, 1 = the last pDataDayLen quotes, 2 = the last pDataDayLen days.
    ''' </summary>
    Public Property pTimeFrame As Integer
    Public Property pDataDayLen As Integer

    Private formula As String = String.Empty
    Private ReadOnly signals As New List(Of String)

    ''' <summary>
    ''' Loads the formula file.
    ''' </summary>
    Public Sub FullName(ByVal path As String)
        formula = IO.File.ReadAllText(path)
    End Sub

    ''' <summary>
    ''' Clears the range settings and the last results.
    ''' </summary>
    Public Sub Reset()
        pStartDate = 0
        pTimeFrame = 0
        pDataDayLen = 0
        signals.Clear()
    End Sub

    ''' <summary>
    ''' Scans: the formula runs over each symbol's quotes, and every bar in range where Buy or Sell
    ''' holds gives a signal at that bar's close.
    ''' </summary>
    Public Sub Run()
        signals.Clear()
        Dim quotes As List(Of Quote) = ReadQuotes()
        If quotes.Count = 0 Then Exit Sub
        Dim lastDate As Date = quotes.Max(Function(q) q.Day)
        For Each symbol In quotes.GroupBy(Function(q) q.Ticker).OrderBy(Function(g) g.Key, StringComparer.Ordinal)
            Dim bars As Quote() = symbol.OrderBy(Function(q) q.Day).ToArray()
            Dim values As Dictionary(Of String, Double()) = New AflFormula(formula, bars).Evaluate()
            Dim buy As Double() = If(values.ContainsKey("buy"), values("buy"), Nothing)
            Dim sell As Double() = If(values.ContainsKey("sell"), values("sell"), Nothing)
            For i As Integer = 0 To bars.Length - 1
                If Not InRange(bars, i, lastDate) Then Continue For
                If buy IsNot Nothing AndAlso IsTrue(buy(i)) Then signals.Add(Signal(bars(i), "Buy"))
                If sell IsNot Nothing AndAlso IsTrue(sell(i)) Then signals.Add(Signal(bars(i), "Sell"))
            Next
        Next
    End Sub

    ''' <summary>
    ''' Writes the last scan's signals as CSV with a header line.
    ''' </summary>
    Public Sub ExportTo(ByVal path As String)
        IO.File.WriteAllText(path, "Ticker,Trade,Date/Time,Price" & vbCrLf & String.Join(vbCrLf, signals) & If(signals.Count > 0, vbCrLf, String.Empty))
    End Sub

    Private Function InRange(ByVal bars As Quote(), ByVal i As Integer, ByVal lastDate As Date) As Boolean
        Select Case pTimeFrame
            Case 1 : Return i >= bars.Length - pDataDayLen
            Case 2 : Return bars(i).Day > lastDate.AddDays(-pDataDayLen)
        End Select
        Return True
    End Function

    Private Shared Function IsTrue(ByVal value As Double) As Boolean
        Return Not Double.IsNaN(value) AndAlso value <> 0
    End Function

    Private Shared Function Signal(ByVal bar As Quote, ByVal trade As String) As String
        Return bar.Ticker & "," & trade & "," & bar.Day.ToString("yyyy-MM-dd", Globalization.CultureInfo.InvariantCulture) & "," & bar.Close.ToString(Globalization.CultureInfo.InvariantCulture)
    End Function

    Private Shared Function ReadQuotes() As List(Of Quote)
        Dim quotes As New List(Of Quote)
        Dim folder As String = Database.AppPath & "Temp"
        If Not IO.Directory.Exists(folder) Then Return quotes
        For Each file As String In IO.Directory.GetFiles(folder, "*.csv")
            For Each line As String In IO.File.ReadAllLines(file)
                Dim q As Quote = Quote.Parse(line)
                If q IsNot Nothing Then quotes.Add(q)
            Next
        Next
        Return quotes
    End Function

    Friend Class Quote
        Public Ticker As String
        Public Day As Date
        Public Open, High, Low, Close, Volume As Double

        Public Shared Function Parse(ByVal line As String) As Quote
            Dim f As String() = line.Split(","c)
            If f.Length < 7 Then Return Nothing
            Dim q As New Quote With {.Ticker = f(0).Trim()}
            Dim inv As Globalization.CultureInfo = Globalization.CultureInfo.InvariantCulture
            If q.Ticker = String.Empty OrElse Not Date.TryParse(f(1).Trim(), inv, Globalization.DateTimeStyles.None, q.Day) Then Return Nothing
            Dim n(4) As Double
            For i As Integer = 0 To 4
                If Not Double.TryParse(f(i + 2).Trim(), Globalization.NumberStyles.Float, inv, n(i)) Then Return Nothing
            Next
            q.Open = n(0) : q.High = n(1) : q.Low = n(2) : q.Close = n(3) : q.Volume = n(4)
            Return q
        End Function
    End Class

    ''' <summary>
    ''' An AFL formula evaluated over one symbol's bars; every value is an array with one number a
    ''' bar, NaN where it is not defined (the start of a moving average).
    ''' </summary>
    Private Class AflFormula
        Private ReadOnly tokens As New List(Of String)
        Private pos As Integer
        Private ReadOnly bars As Quote()
        Private ReadOnly values As New Dictionary(Of String, Double())

        Public Sub New(ByVal source As String, ByVal bars As Quote())
            Me.bars = bars
            source = System.Text.RegularExpressions.Regex.Replace(source, "/\*.*?\*/|//[^\n]*", " ", System.Text.RegularExpressions.RegexOptions.Singleline)
            For Each m As System.Text.RegularExpressions.Match In System.Text.RegularExpressions.Regex.Matches(source, "\d+\.?\d*|\.\d+|[A-Za-z_]\w*|""[^""]*""|&&|\|\||==|!=|<=|>=|[-+*/^()<>=!,;%]|\S")
                tokens.Add(m.Value)
            Next
            Dim names As String() = {"open", "high", "low", "close", "volume"}
            For k As Integer = 0 To 4
                Dim field As Integer = k
                Dim series As Double() = bars.Select(Function(b) {b.Open, b.High, b.Low, b.Close, b.Volume}(field)).ToArray()
                values(names(k)) = series
                values(names(k).Substring(0, 1)) = series
            Next
            values("true") = Constant(1)
            values("false") = Constant(0)
        End Sub

        ''' <summary>
        ''' Runs the assignments in order and returns the variables by lower-case name.
        ''' </summary>
        Public Function Evaluate() As Dictionary(Of String, Double())
            While pos < tokens.Count
                Dim start As Integer = pos
                While pos < tokens.Count AndAlso tokens(pos) <> ";"
                    pos += 1
                End While
                Dim finish As Integer = pos
                pos += 1
                If finish - start >= 3 AndAlso Char.IsLetter(tokens(start)(0)) AndAlso tokens(start + 1) = "=" Then
                    Dim name As String = tokens(start).ToLowerInvariant()
                    Dim after As Integer = pos
                    pos = start + 2
                    Dim result As Double() = Expression()
                    If pos <> finish Then Throw New InvalidOperationException("AFL syntax error near '" & tokens(pos) & "'")
                    values(name) = result
                    pos = after
                End If
            End While
            Return values
        End Function

        Private Function Peek() As String
            Return If(pos < tokens.Count, tokens(pos), String.Empty)
        End Function

        Private Function Accept(ByVal ParamArray choices() As String) As String
            Dim t As String = Peek()
            For Each c As String In choices
                If String.Equals(t, c, StringComparison.OrdinalIgnoreCase) Then
                    pos += 1
                    Return c
                End If
            Next
            Return Nothing
        End Function

        Private Sub Expect(ByVal token As String)
            If Accept(token) Is Nothing Then Throw New InvalidOperationException("AFL syntax error: '" & token & "' expected before '" & Peek() & "'")
        End Sub

        Private Function Expression() As Double()
            Dim left As Double() = AndPart()
            While Accept("OR", "||") IsNot Nothing
                left = Combine(left, AndPart(), Function(a, b) If(a <> 0 OrElse b <> 0, 1, 0))
            End While
            Return left
        End Function

        Private Function AndPart() As Double()
            Dim left As Double() = NotPart()
            While Accept("AND", "&&") IsNot Nothing
                left = Combine(left, NotPart(), Function(a, b) If(a <> 0 AndAlso b <> 0, 1, 0))
            End While
            Return left
        End Function

        Private Function NotPart() As Double()
            If Accept("NOT", "!") IsNot Nothing Then Return Apply(NotPart(), Function(a) If(a = 0, 1, 0))
            Return Comparison()
        End Function

        Private Function Comparison() As Double()
            Dim left As Double() = Sum()
            Do
                Dim op As String = Accept("==", "!=", "<=", ">=", "<", ">")
                If op Is Nothing Then Return left
                Dim right As Double() = Sum()
                Select Case op
                    Case "==" : left = Combine(left, right, Function(a, b) If(a = b, 1, 0))
                    Case "!=" : left = Combine(left, right, Function(a, b) If(a <> b, 1, 0))
                    Case "<=" : left = Combine(left, right, Function(a, b) If(a <= b, 1, 0))
                    Case ">=" : left = Combine(left, right, Function(a, b) If(a >= b, 1, 0))
                    Case "<" : left = Combine(left, right, Function(a, b) If(a < b, 1, 0))
                    Case ">" : left = Combine(left, right, Function(a, b) If(a > b, 1, 0))
                End Select
            Loop
        End Function

        Private Function Sum() As Double()
            Dim left As Double() = Product()
            Do
                Dim op As String = Accept("+", "-")
                If op Is Nothing Then Return left
                Dim right As Double() = Product()
                left = If(op = "+", Combine(left, right, Function(a, b) a + b), Combine(left, right, Function(a, b) a - b))
            Loop
        End Function

        Private Function Product() As Double()
            Dim left As Double() = Unary()
            Do
                Dim op As String = Accept("*", "/", "%")
                If op Is Nothing Then Return left
                Dim right As Double() = Unary()
                Select Case op
                    Case "*" : left = Combine(left, right, Function(a, b) a * b)
                    Case "/" : left = Combine(left, right, Function(a, b) a / b)
                    Case "%" : left = Combine(left, right, Function(a, b) a Mod b)
                End Select
            Loop
        End Function

        Private Function Unary() As Double()
            If Accept("-") IsNot Nothing Then Return Apply(Unary(), Function(a) -a)
            If Accept("+") IsNot Nothing Then Return Unary()
            Dim value As Double() = Primary()
            If Accept("^") IsNot Nothing Then value = Combine(value, Unary(), Function(a, b) a ^ b)
            Return value
        End Function

        Private Function Primary() As Double()
            Dim t As String = Peek()
            If t = String.Empty Then Throw New InvalidOperationException("AFL syntax error: the formula ends too early")
            pos += 1
            If t = "(" Then
                Dim inner As Double() = Expression()
                Expect(")")
                Return inner
            End If
            Dim number As Double
            If Char.IsDigit(t(0)) OrElse t(0) = "."c Then
                Double.TryParse(t, Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, number)
                Return Constant(number)
            End If
            If Not (Char.IsLetter(t(0)) OrElse t(0) = "_"c) Then Throw New InvalidOperationException("AFL syntax error near '" & t & "'")
            Dim name As String = t.ToLowerInvariant()
            If Accept("(") IsNot Nothing Then
                Dim args As New List(Of Double())
                If Accept(")") Is Nothing Then
                    Do
                        args.Add(Expression())
                    Loop While Accept(",") IsNot Nothing
                    Expect(")")
                End If
                Return CallFunction(name, args)
            End If
            If values.ContainsKey(name) Then Return values(name)
            Throw New InvalidOperationException("AFL: variable '" & t & "' used without having been initialized")
        End Function

        Private Function CallFunction(ByVal name As String, ByVal args As List(Of Double())) As Double()
            Select Case name
                Case "ma" : Return Window(args(0), Period(args(1)), Function(w) w.Average())
                Case "hhv" : Return Window(args(0), Period(args(1)), Function(w) w.Max())
                Case "llv" : Return Window(args(0), Period(args(1)), Function(w) w.Min())
                Case "ema" : Return Ema(args(0), Period(args(1)))
                Case "ref"
                    Dim shift As Integer = Period(args(1))
                    Return Enumerable.Range(0, bars.Length).Select(Function(i) If(i + shift >= 0 AndAlso i + shift < bars.Length, args(0)(i + shift), Double.NaN)).ToArray()
                Case "cross"
                    Return Enumerable.Range(0, bars.Length).Select(Function(i) If(i > 0 AndAlso args(0)(i) > args(1)(i) AndAlso args(0)(i - 1) <= args(1)(i - 1), 1.0, 0.0)).ToArray()
                Case "abs" : Return Apply(args(0), Function(a) Math.Abs(a))
                Case "max" : Return Combine(args(0), args(1), Function(a, b) Math.Max(a, b))
                Case "min" : Return Combine(args(0), args(1), Function(a, b) Math.Min(a, b))
                Case "iif" : Return Enumerable.Range(0, bars.Length).Select(Function(i) If(IsTrue(args(0)(i)), args(1)(i), args(2)(i))).ToArray()
            End Select
            Throw New InvalidOperationException("AFL: unknown function '" & name & "'")
        End Function

        Private Function Period(ByVal value As Double()) As Integer
            Return CInt(If(value.Length > 0, value(value.Length - 1), 0))
        End Function

        Private Function Window(ByVal series As Double(), ByVal length As Integer, ByVal reduce As Func(Of IEnumerable(Of Double), Double)) As Double()
            Return Enumerable.Range(0, bars.Length).Select(Function(i) If(length > 0 AndAlso i >= length - 1, reduce(series.Skip(i - length + 1).Take(length)), Double.NaN)).ToArray()
        End Function

        Private Function Ema(ByVal series As Double(), ByVal length As Integer) As Double()
            Dim result(bars.Length - 1) As Double
            Dim k As Double = 2 / (length + 1)
            For i As Integer = 0 To bars.Length - 1
                result(i) = If(i = 0, series(0), k * series(i) + (1 - k) * result(i - 1))
            Next
            Return result
        End Function

        Private Function Constant(ByVal value As Double) As Double()
            Return Enumerable.Repeat(value, bars.Length).ToArray()
        End Function

        Private Shared Function Apply(ByVal a As Double(), ByVal f As Func(Of Double, Double)) As Double()
            Return a.Select(f).ToArray()
        End Function

        Private Shared Function Combine(ByVal a As Double(), ByVal b As Double(), ByVal f As Func(Of Double, Double, Double)) As Double()
            Return a.Zip(b, f).ToArray()
        End Function

    End Class

End Class
