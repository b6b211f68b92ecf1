' A stand-in for dProc, the quote, news and offer feed parser library. Each member fetches its
' feed file from the feed server (the "Server" setting, through the program's getdFromWebS) and
' hands it on in the shape its callers read: blocks between the markers they search for, fields
' joined by commas or pipes. uPdt turns True when a fetch has ended.
'
' Feed files (one record a line):
'   DP.csv, CP.csv   the two exchanges' quotes: symbol,open,high,low,close,volume,trades
'   IX.csv           line 1 the index summary (nine or more fields), line 2 the index quote:
'                    name,previous close,high,low,close,volume
'   ID.csv           intraday ticks: type,time,price,volume
'   News.txt         news: headline|text
'   DOffer-<scrip>.txt, COffer-<scrip>.txt   a scrip's offers: line 1 its quote
'                    open|high|low|last|trades|volume, line 2 five rows of four depth fields
'                    (comma-separated for the first exchange, pipe-separated for the other)

Namespace dProc

    Public Class dProc

        Public uPdt As Boolean

        Private Function Feed(ByVal name As String) As String()
            Try
                Dim text As String = Database.getdFromWebS(name)
                Return text.Replace(vbCr, String.Empty).Split(New Char() {ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries)
            Finally
                uPdt = True
            End Try
        End Function

        Public Function ProcDp(ByVal mode As String) As String
            Return "Data" & vbCrLf & String.Join(",", Feed("DP.csv")) & "Saving"
        End Function

        Public Function ProcCP(ByVal mode As String) As String
            Return "CP" & vbCrLf & String.Join(",", Feed("CP.csv")) & "Saving"
        End Function

        Public Function ReturnXIndex(ByVal mode As String) As String
            Dim lines() As String = Feed("IX.csv")
            Return "IX" & lines(0) & "Saving" & vbCrLf & "IXX" & lines(1) & "Saving"
        End Function

        Public Function ReturnIntraV(ByVal mode As String, ByVal type As String) As String
            Dim rows As New List(Of String)
            For Each line As String In Feed("ID.csv")
                If type = "All" OrElse line.Split(","c)(0) = type Then rows.Add(line.Replace(",", "|"))
            Next
            Return "ID" & String.Join("|", rows) & "Saving"
        End Function

        Public Function ReturnNews(ByVal mode As String) As String
            Return String.Join("|", Feed("News.txt"))
        End Function

        Public Function ProcessDOffer(ByVal mode As String, ByVal scrip As String) As String
            Return String.Join(vbCrLf, Feed("DOffer-" & scrip & ".txt"))
        End Function

        Public Function ProcessCOffer(ByVal mode As String, ByVal scrip As String) As String
            Return String.Join(vbCrLf, Feed("COffer-" & scrip & ".txt"))
        End Function

    End Class

End Namespace
