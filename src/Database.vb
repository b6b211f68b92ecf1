Imports System.Data.OleDb
Imports System.IO

''' <summary>
''' The shared connection, the scratch fields every window uses, the settings kept in the data
''' files, and one helper of each kind the windows call.
''' </summary>
Public Module Database

    ''' <summary>
    ''' The program's folder, ending in the separator; the data files lie here.
    ''' </summary>
    Public AppPath As String = AppDomain.CurrentDomain.BaseDirectory.TrimEnd(Path.DirectorySeparatorChar) & Path.DirectorySeparatorChar
    Public cLoc As String = AppPath
    Public sysAppFolder As String = AppPath
    Public DataFolder As String = AppPath
    Public WorkFolder As String = AppPath
    Public db_dir As String = AppPath
    Public ck As String = AppPath

    ''' <summary>
    ''' The shared connection on D.pdat (offline) or its online copy.
    ''' </summary>
    Public Connection As New OleDbConnection(JetConnection("D.pdat"))
    Public SecondConnection As New OleDbConnection(JetConnection("D.pdat"))
    Public MktCapCon As New OleDbConnection(JetConnection("D.pdat"))
    Public IntradayConnection As New OleDbConnection(JetConnection("D.pdat"))
    Public DbCommand As New OleDbCommand(String.Empty, Connection)

    ' Scratch fields.
    Public CommandText As String = String.Empty
    Public CurrentRow As DataRow
    Public RowIndex As Integer
    Public RowCount As Integer
    Public Reader As OleDbDataReader
    Public Separator As String = vbCrLf

    ' Hidden SQL and message parts; the first commit has no table behind them.
    Public CS1 As String = String.Empty
    Public CS2 As String = String.Empty
    Public msql As String = String.Empty
    Public dt As String = String.Empty

    ''' <summary>
    ''' A Jet connection string for a data file in the program's folder.
    ''' </summary>
    Public Function JetConnection(ByVal fileName As String) As String
        Return "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & AppPath & fileName
    End Function

    ''' <summary>
    ''' Opens the shared connection where it is closed; one disposed at a logout or restart opens
    ''' on D.pdat again.
    ''' </summary>
    Private Sub OpenShared()
        If Connection.ConnectionString = String.Empty Then Connection.ConnectionString = JetConnection("D.pdat")
        If Connection.State <> ConnectionState.Open Then Connection.Open()
    End Sub

    ''' <summary>
    ''' Runs a statement on the shared connection; an empty one (a hidden statement) runs nothing.
    ''' </summary>
    Public Sub crl(ByVal sql As String)
        If sql = String.Empty Then Exit Sub
        OpenShared()
        Using cmd As New OleDbCommand(sql, Connection)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' Opens a reader on the shared connection; the caller closes it.
    ''' </summary>
    Public Function dy(ByVal sql As String) As OleDbDataReader
        OpenShared()
        Dim cmd As New OleDbCommand(sql, Connection)
        Return cmd.ExecuteReader()
    End Function

    ''' <summary>
    ''' The first row's value of a field, or Nothing. The condition may start with WHERE or not.
    ''' </summary>
    Public Function FtchRcd(ByVal field As String, ByVal table As String, ByVal condition As String) As Object
        condition = Trim(condition)
        If condition <> String.Empty AndAlso Not condition.StartsWith("where ", StringComparison.OrdinalIgnoreCase) Then condition = "WHERE " & condition
        Using r As OleDbDataReader = dy("SELECT " & field & " FROM " & table & " " & condition)
            If r.Read() AndAlso Not IsDBNull(r(0)) Then Return r(0)
        End Using
        Return Nothing
    End Function

    ''' <summary>
    ''' Fills a combo from a query's first column. A bare name stands for that table's first column
    ''' or, where no table has the name, for the column of the first table that holds it under that
    ''' spelling. addAll puts "All" first. An empty query (a hidden one) gives no rows.
    ''' </summary>
    Public Sub FillComboBox(ByVal combo As ComboBox, ByVal conn As OleDbConnection, ByVal sqlOrField As String, ByVal addAll As Boolean, ByVal unused As Boolean)
        Dim sql As String = Trim(sqlOrField)
        If sql <> String.Empty AndAlso sql.IndexOf(" "c) < 0 Then sql = BareNameQuery(conn, sql)
        Dim table As New DataTable
        If sql <> String.Empty Then
            Using adapter As New OleDbDataAdapter(sql, conn)
                adapter.Fill(table)
            End Using
        End If
        combo.Items.Clear()
        If addAll Then combo.Items.Add("All")
        For Each row As DataRow In table.Rows
            If Not IsDBNull(row(0)) Then combo.Items.Add(row(0))
        Next
    End Sub

    Private Function BareNameQuery(ByVal conn As OleDbConnection, ByVal name As String) As String
        Dim tables As New DataTable
        Using adapter As New OleDbDataAdapter("SELECT name FROM sqlite_master WHERE type='table' ORDER BY name", conn)
            adapter.Fill(tables)
        End Using
        For Each t As DataRow In tables.Rows
            If String.Equals(CStr(t(0)), name, StringComparison.OrdinalIgnoreCase) Then Return "SELECT * FROM [" & name & "]"
        Next
        For Each t As DataRow In tables.Rows
            Dim columns As New DataTable
            Using adapter As New OleDbDataAdapter("SELECT * FROM [" & CStr(t(0)) & "] WHERE 0", conn)
                adapter.Fill(columns)
            End Using
            If columns.Columns.Cast(Of DataColumn)().Any(Function(c) c.ColumnName = name) Then Return "SELECT DISTINCT [" & name & "] FROM [" & CStr(t(0)) & "] ORDER BY [" & name & "]"
        Next
        Return "SELECT [" & name & "]"
    End Function

    ''' <summary>
    ''' The text between two markers, searched from start; an empty open marker means from start,
    ''' an empty close marker means to the end. keepMarkers keeps the markers in the result. A
    ''' marker that is not found gives the default.
    ''' </summary>
    Public Function getdBlock(ByVal text As String, ByVal start As Integer, ByVal openMark As String, ByVal closeMark As String, ByVal defaultValue As String, ByVal keepMarkers As Boolean, ByVal unused1 As Boolean, ByVal unused2 As Boolean) As String
        If text Is Nothing Then Return defaultValue
        Dim first As Integer = start
        If openMark <> String.Empty Then
            first = text.IndexOf(openMark, start, StringComparison.Ordinal)
            If first < 0 Then Return defaultValue
            If Not keepMarkers Then first += openMark.Length
        End If
        Dim last As Integer = text.Length
        If closeMark <> String.Empty Then
            last = text.IndexOf(closeMark, first + If(keepMarkers, openMark.Length, 0), StringComparison.Ordinal)
            If last < 0 Then Return defaultValue
            If keepMarkers Then last += closeMark.Length
        End If
        Return text.Substring(first, last - first)
    End Function

    ''' <summary>
    ''' A setting kept in D.pcfg, or the default where none is stored.
    ''' </summary>
    Public Function ReadSetting(ByVal key As String, ByVal defaultValue As String) As String
        Using conn As New OleDbConnection(JetConnection("D.pcfg")), cmd As New OleDbCommand("SELECT sValue FROM tSettings WHERE sKey = ?", conn)
            cmd.Parameters.AddWithValue("?", key)
            conn.Open()
            Using r As OleDbDataReader = cmd.ExecuteReader()
                If r.Read() AndAlso Not IsDBNull(r(0)) Then Return CStr(r(0))
            End Using
        End Using
        Return defaultValue
    End Function

    ''' <summary>
    ''' Stores a setting in D.pcfg.
    ''' </summary>
    Public Sub SaveSetting(ByVal key As String, ByVal value As Object)
        Using conn As New OleDbConnection(JetConnection("D.pcfg")), cmd As New OleDbCommand("INSERT OR REPLACE INTO tSettings (sKey, sValue) VALUES (?, ?)", conn)
            cmd.Parameters.AddWithValue("?", key)
            cmd.Parameters.AddWithValue("?", CStr(value))
            conn.Open()
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' A setting read as a flag: True for "True", "1" or any non-zero number.
    ''' </summary>
    Public Function getFlag(ByVal key As String, ByVal unused1 As String, ByVal unused2 As String) As Boolean
        Dim value As String = ReadSetting(key, String.Empty)
        Return value.Equals("True", StringComparison.OrdinalIgnoreCase) OrElse Val(value) <> 0
    End Function

    ''' <summary>
    ''' Key filter for whole numbers: digits and control keys only.
    ''' </summary>
    Public Sub NumbersOnly(ByVal e As KeyPressEventArgs)
        If Not Char.IsDigit(e.KeyChar) AndAlso Not Char.IsControl(e.KeyChar) Then e.Handled = True
    End Sub

    ''' <summary>
    ''' Key filter for decimals: digits, the point and control keys.
    ''' </summary>
    Public Sub NumberKey(ByVal e As KeyPressEventArgs)
        If Char.IsDigit(e.KeyChar) OrElse Char.IsControl(e.KeyChar) OrElse e.KeyChar = "."c Then Exit Sub
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Enter moves to the next control as Tab does.
    ''' </summary>
    Public Sub KeyTab(ByVal e As KeyPressEventArgs)
        If e.KeyChar = ChrW(Keys.Enter) Then
            e.Handled = True
            SendKeys.Send("{TAB}")
        End If
    End Sub

    ''' <summary>
    ''' Shows a step's caption on a control at once, while the work goes on.
    ''' </summary>
    Public Sub SetCaption(ByVal target As Control, ByVal text As String)
        target.Text = text
        target.Refresh()
    End Sub

    ''' <summary>
    ''' Waits until the file exists, checking every stepMs, for at most timeoutMs.
    ''' </summary>
    Public Function Timeout(ByVal fileName As String, ByVal timeoutMs As Integer, ByVal stepMs As Integer) As Boolean
        Dim waited As Integer = 0
        While Not File.Exists(fileName) AndAlso waited < timeoutMs
            Threading.Thread.Sleep(stepMs)
            waited += stepMs
        End While
        Return File.Exists(fileName)
    End Function

    ''' <summary>
    ''' The database mode around closing and writing: 3 before the shared connection closes lets go
    ''' of the data files, 2 after it opens the shared connection again, 1 after writes has nothing
    ''' to do, since SQLite writes through.
    ''' </summary>
    Public Sub UpdLDR(ByVal mode As Integer)
        Select Case mode
            Case 3
                For Each conn As OleDbConnection In {Connection, SecondConnection, MktCapCon, IntradayConnection}
                    If conn.State = ConnectionState.Open Then conn.Close()
                Next
            Case 2
                OpenShared()
        End Select
    End Sub

    ''' <summary>
    ''' Adds a dated line to Syreren.log in the program's folder.
    ''' </summary>
    Public Sub WriteLog(ByVal message As String)
        File.AppendAllText(AppPath & "Syreren.log", Format(Now, "yyyy-MM-dd HH:mm:ss") & " " & message & Environment.NewLine)
    End Sub

    ''' <summary>
    ''' Exports a grid as an HTML table to "title.html" in the program's folder and opens it.
    ''' </summary>
    Public Function PrintGrid(ByVal grid As DataGridView, ByVal title As String) As String
        Dim html As New Text.StringBuilder("<html><head><title>" & Net.WebUtility.HtmlEncode(title) & "</title></head><body><h3>" & Net.WebUtility.HtmlEncode(title) & "</h3><table border=""1""><tr>")
        For Each col As DataGridViewColumn In grid.Columns
            If col.Visible Then html.Append("<th>" & Net.WebUtility.HtmlEncode(col.HeaderText) & "</th>")
        Next
        html.Append("</tr>")
        For Each row As DataGridViewRow In grid.Rows
            If row.IsNewRow Then Continue For
            html.Append("<tr>")
            For Each col As DataGridViewColumn In grid.Columns
                If col.Visible Then html.Append("<td>" & Net.WebUtility.HtmlEncode(CStr(String.Empty & row.Cells(col.Index).FormattedValue)) & "</td>")
            Next
            html.Append("</tr>")
        Next
        html.Append("</table></body></html>")
        Dim fileName As String = AppPath & If(title = String.Empty, "Export", title) & ".html"
        File.WriteAllText(fileName, html.ToString())
        Try
            Process.Start(fileName)
        Catch ex As ComponentModel.Win32Exception
            ' No viewer for HTML on this machine: the file stays for the user to open.
        End Try
        Return fileName
    End Function

    ''' <summary>
    ''' Sends a request to the vendor's server and returns its answer. The server's address is the
    ''' "Server" setting; a query that is a whole URL goes there as it is. Data, where given, is
    ''' posted. The system's proxy serves only where the user chose it (dUseProxy).
    ''' </summary>
    Public Function getdFromWebS(ByVal query As String, Optional ByVal data As String = "", Optional ByVal unused1 As Boolean = True, Optional ByVal unused2 As String = "", Optional ByVal unused3 As Boolean = True) As String
        Dim url As String = query
        If Not query.StartsWith("http://", StringComparison.OrdinalIgnoreCase) AndAlso Not query.StartsWith("https://", StringComparison.OrdinalIgnoreCase) Then
            url = ReadSetting("Server", "http://127.0.0.1:8085").TrimEnd("/"c) & "/" & Uri.EscapeDataString(query)
        End If
        Using client As New Net.WebClient()
            client.Encoding = Text.Encoding.UTF8
            If Not dUseProxy Then client.Proxy = Nothing
            If data = String.Empty Then Return client.DownloadString(url)
            Return client.UploadString(url, data)
        End Using
    End Function

    ' The start and the main window.
    Public cMachine As String = String.Empty
    Public cr_Title As String = String.Empty
    Public ShowDOSplit As Boolean
    Public DOSplitArr(5) As String
    Public myPath As String = AppPath.TrimEnd(Path.DirectorySeparatorChar)

    Public Function AppTitle() As String
        Return My.Application.Info.Title
    End Function

    ''' <summary>
    ''' The host of the vendor's server, which the online pages name.
    ''' </summary>
    Public Function GetMachine() As String
        Return New Uri(ReadSetting("Server", "http://127.0.0.1:8085")).Authority
    End Function

    ''' <summary>
    ''' The first value a query gives on the shared connection, or the default. The source names the
    ''' server procedure that ran it online; here the local data file answers.
    ''' </summary>
    Public Function GetScalar(ByVal sql As String, ByVal source As String, ByVal defaultValue As Object) As Object
        Using r As OleDbDataReader = dy(sql)
            If r.Read() AndAlso Not IsDBNull(r(0)) Then Return r(0)
        End Using
        Return defaultValue
    End Function

    ''' <summary>
    ''' The 25-day cycle's step: the data file is copied to D.pbak before the program asks for a
    ''' restart.
    ''' </summary>
    Public Sub CBC()
        File.Copy(AppPath & "D.pdat", AppPath & "D.pbak", True)
    End Sub

    ''' <summary>
    ''' Maintenance step one: the shared connection is opened again.
    ''' </summary>
    Public Sub conConnected()
        OpenShared()
    End Sub

    ''' <summary>
    ''' Maintenance step three: SQLite checks the data file's records and indexes.
    ''' </summary>
    Public Sub conssSearching()
        crl("PRAGMA integrity_check")
    End Sub

    ' ---- OHLC analysis (frmMChart, StockIndicatorPanel, ChartEditorControl) ----

    ''' <summary>
    ''' The name the chart window shows in its caption.
    ''' </summary>
    Public dbVName As String = String.Empty

    ' Scan window (frmScans) and its scan controls.

    ''' <summary>
    ''' The line breaks a text file may use, longest first, for splitting it into lines.
    ''' </summary>
    Public LineSeparators As String() = {vbCrLf, vbLf, vbCr}

    ''' <summary>
    ''' The external charting program (AmiBroker) once crrConDialog has started it.
    ''' </summary>
    Public ChartEngine As Object

    ''' <summary>
    ''' Starts the external charting program through COM the first time. Returns 9 (abort) when it
    ''' cannot be started, after telling the user why, else 0.
    ''' </summary>
    Public Function crrConDialog(ByVal unused1 As Boolean, Optional ByVal unused2 As Boolean = True) As Integer
        If ChartEngine Is Nothing Then
            Try
                ChartEngine = CreateObject("Broker.Application")
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Information)
                Return 9
            End Try
        End If
        Return 0
    End Function

    ' Portfolio windows.

    ''' <summary>
    ''' The copy's file number: registration sends it, and each portfolio backup carries it (CNt).
    ''' </summary>
    Public FileNumber As Integer

    ' Message parts of the tariff window (frmPFSett); the first commit holds no text for them.
    Public VarMsgIn1 As String = String.Empty
    Public VarMsgIn2 As String = String.Empty
    Public VarMsgIn3 As String = String.Empty
    Public VarMsgIn4 As String = String.Empty
    Public VarMsgIn7 As String = String.Empty
    Public VarMsgIn9 As String = String.Empty
    Public VarMsgIn10 As String = String.Empty
    Public VarMsgIn14 As String = String.Empty
    Public VarMsgIn15 As String = String.Empty

    ''' <summary>
    ''' The windows of a process by handle and title, and closing the process behind a window.
    ''' </summary>
    Public Class ProcessHandles

        Public Function GetAllScreens(ByVal processId As Integer) As IDictionary(Of IntPtr, String)
            Dim screens As New Dictionary(Of IntPtr, String)
            Dim p As Process = Process.GetProcessById(processId)
            If p.MainWindowHandle <> IntPtr.Zero Then screens.Add(p.MainWindowHandle, p.MainWindowTitle)
            Return screens
        End Function

        Public Sub KILLP(ByVal handle As Long)
            For Each p As Process In Process.GetProcesses()
                If p.MainWindowHandle.ToInt64() = handle Then p.Kill()
            Next
        End Sub

    End Class
    ' ---- Intraday download, feeds, offers, SMS alerts and AmiBroker exports ----

    ''' <summary>
    ''' A command on SecondConnection, handed on with it when frmDown reopens the connections.
    ''' </summary>
    Public cq As New OleDbCommand(String.Empty, SecondConnection)

    ''' <summary>
    ''' The quote feed's host, set by frmDown's source list.
    ''' </summary>
    Public cn As String = String.Empty
    Public dProcDone As Boolean
    Public IndexData As String = String.Empty
    Public strY As String = String.Empty
    Public LstLast As String = String.Empty
    Public gsCaller As String = String.Empty
    Public Segment As String = String.Empty
    Public StatusText As String = String.Empty
    Public OffersLoaded As Boolean

    ' The AmiBroker export: field delimiter, date, time and value formats, the CSV's first line,
    ' and the queries for a day's quotes (gSQL2) and sectors (gSQL1), the quote tables as they
    ' stand (gSQL4) and adjusted for capital changes (gSQL5), and today's intraday rows (gSQL7).
    Public gDC As String = ","
    Public gDTFRM As String = "dd-MMM-yyyy"
    Public gTMF As String = "HH:mm"
    Public gMfVal As String = "0.00"
    Public gCRRVALDes As String = "Ticker,Date,Open,High,Low,Close,Volume"
    Public gSQL1 As String = "SELECT * FROM ABSector WHERE Format([Date], 'dd-MMM-yyyy') = '"
    Public gSQL2 As String = "SELECT * FROM ABData WHERE Format([Date], 'dd-MMM-yyyy') = '"
    Public gSQL4 As String = "ABData"
    Public gSQL5 As String = "ABDataAdj"
    Public gSQL7 As String = "SELECT * FROM [Intraday<ALL SCRIPT>2012] Order by Date Desc,ID Desc"

    ''' <summary>
    ''' Loads the offers the query selects: "1" when they load, else the reason they do not.
    ''' </summary>
    Public Function LoadOffers(ByVal sql As String) As String
        Try
            Using r As OleDbDataReader = dy(sql)
                While r.Read()
                End While
            End Using
            Return "1"
        Catch ex As Exception
            Return ex.Message
        End Try
    End Function

    ''' <summary>
    ''' Writes an export as Temp/key.csv in the program's folder; direct hands the file on to
    ''' AmiBroker's importer.
    ''' </summary>
    Public Sub crrSqlCsv(ByVal data As String, ByVal key As String, ByVal direct As Boolean)
        Dim fileName As String = AppPath & "Temp" & Path.DirectorySeparatorChar & key & ".csv"
        File.WriteAllText(fileName, data)
        If direct Then
            ChartEngine.Import(0, fileName, String.Empty)
            ChartEngine.RefreshAll()
        End If
    End Sub

    ' ---- Analysis window (frmMain) ----

    ''' <summary>
    ''' The captions of the analysis windows' caption buttons, saved as "Captions" when one closes.
    ''' </summary>
    Public ButtonCaptions(5) As String

    ''' <summary>
    ''' The row last selected in each analysis window, reselected when its list reloads.
    ''' </summary>
    Public SelectedKeys(5) As String

    ''' <summary>
    ''' A refresh waits for the analysis window of that slot.
    ''' </summary>
    Public DoAnalize, DoAnalize1, DoAnalize2, DoAnalize3, DoAnalize4 As Boolean

    ''' <summary>
    ''' The name under which exports go to the vendor's server.
    ''' </summary>
    Public ExportName As String = "Syreren"

    ''' <summary>
    ''' Separators and captions of the favourite groups: c2 joins a group's scrips, c5 joins them
    ''' in a filter's quoted list, c1 joins saved lists; c3 and c4 head the remove and apply
    ''' buttons; c6 is kept out of group names.
    ''' </summary>
    Public c1 As String = ";"
    Public c2 As String = "|"
    Public c3 As String = "Remove"
    Public c4 As String = "Apply"
    Public c5 As String = "','"
    Public c6 As String = ","

    ''' <summary>
    ''' Loads the settings kept for every window at the start: the proxy choice ("UseProxy") and
    ''' the six caption buttons' captions that the analysis windows save as "Captions".
    ''' </summary>
    Public Sub LoadSettings()
        dUseProxy = getFlag("UseProxy", String.Empty, String.Empty)
        Dim captions() As String = ReadSetting("Captions", String.Empty).Split({c1}, StringSplitOptions.None)
        For i As Integer = 0 To Math.Min(5, captions.Length - 1)
            ButtonCaptions(i) = captions(i)
        Next
    End Sub

    ''' <summary>
    ''' The currency prices are shown in, the "Currency" setting.
    ''' </summary>
    Public Function nameCurrency(ByVal unused As Boolean) As String
        Return ReadSetting("Currency", "USD")
    End Function

    ''' <summary>
    ''' A date as the minute chart labels it.
    ''' </summary>
    Public Function formatMChart(ByVal d As Date) As String
        Return Format(d, "dd-MMM HH:mm")
    End Function

    ''' <summary>
    ''' Sends a file from the program's folder to the vendor's server, which imports it.
    ''' </summary>
    Public Sub ImportFile(ByVal fileName As String)
        getdFromWebS(fileName, File.ReadAllText(AppPath & fileName))
    End Sub

    ' Registration and the data update (frmReg, frmUpdate).

    ''' <summary>
    ''' The registered user's ID, which frmReg keeps once the server accepts a registration (SMS
    ''' alerts, portfolio uploads and alerts go under it), and whether requests go through the
    ''' system's proxy.
    ''' </summary>
    Public dUserName As String = String.Empty
    Public dUseProxy As Boolean

    ''' <summary>
    ''' This copy's instance ID: made once and kept in the settings.
    ''' </summary>
    Public ReadOnly Property dInstanceID As String
        Get
            Dim id As String = ReadSetting("InstanceID", String.Empty)
            If id = String.Empty Then
                id = Guid.NewGuid().ToString("N").ToUpper()
                SaveSetting("InstanceID", id)
            End If
            Return id
        End Get
    End Property

    ''' <summary>
    ''' The ID the registration goes under: the registered user's name.
    ''' </summary>
    Public Function GetRegIDx() As String
        Return dUserName
    End Function

    ''' <summary>
    ''' Sends a picture to the vendor's server under the given name, as Base64 text.
    ''' </summary>
    Public Sub ImgToBin(ByVal fileName As String, ByVal name As String)
        getdFromWebS(name, Convert.ToBase64String(File.ReadAllBytes(fileName)))
    End Sub

    ' The censor (the feed server) and its answers: blocks start with ^ markers, and an answer that
    ' holds SEP is the censor's letter instead of data.
    Public vbQuote As String = "'"
    Public SEP As String = "^E-"
    Public dSEP As String = "', '"
    Public SYSC As String = My.Application.Info.Title
    Public host As String = String.Empty
    Public market As String = String.Empty
    Public BSE As String = "BSE"
    Public VSE As String = "VSE"
    Public PointUnit As String = String.Empty
    Public updateFileV As String = String.Empty

    ''' <summary>
    ''' The two feed servers the update can use: the "Server" setting and its "MirrorServer".
    ''' </summary>
    Public ReadOnly Property budapest As String
        Get
            Return ReadSetting("Server", "http://127.0.0.1:8085").TrimEnd("/"c)
        End Get
    End Property

    Public ReadOnly Property vienna As String
        Get
            Return ReadSetting("MirrorServer", budapest).TrimEnd("/"c)
        End Get
    End Property

    ''' <summary>
    ''' Asks the censor whether the named data may be updated: "1*1" when it may, else the reason.
    ''' </summary>
    Public Function getFileState(ByVal name As String) As String
        Return getdFromWebS(host & "/FileState" & name)
    End Function

    ''' <summary>
    ''' A value as the settings keep it: as text.
    ''' </summary>
    Public Function encodeValue(ByVal value As String) As String
        Return value
    End Function

    ''' <summary>
    ''' The day of the last data update, for the analysis window's caption.
    ''' </summary>
    Public Function getLastDate() As String
        Return ReadSetting("lastupdate", String.Empty)
    End Function

End Module
