' Searches a News table by date range, company and category, and shows the matching rows in a
' grid. On load it fills the company list and adds the earliest Add_Timestamp to the caption. On
' Shown it sets default filters and runs a search, unless gsCaller is "Admin_Repository"; in that
' case it clears the flag and leaves the form without defaults or results. The Find handler runs
' the database query by date and optional company, then filters the rows in memory by text derived
' from the chosen type.
Option Explicit On
Option Strict On
Option Infer Off

Imports System.Data.OleDb

Public Class tNews
    Dim oldestNewsDate As DateTime

    Private Sub tNews_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Dock = DockStyle.Fill
        Call FillComboBox(cmbComp, Connection, "SELECT * FROM Comp_List", True, False)
        ' The earliest Add_Timestamp across all news is used only for the caption.
        oldestNewsDate = CType(FtchRcd("MIN(Add_Timestamp) AS d2", "News", String.Empty), Date)
        Me.Text &= " data from " & Format(oldestNewsDate, "dd/MM/yyyy")
    End Sub

    Private Sub btnFind_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFind.Click
        Me.Cursor = Cursors.WaitCursor
        Dim da As OleDb.OleDbDataAdapter
        If cmbComp.Text = "All" Then
            ' The format puts the month first with literal slashes, as Access date literals
            ' expect, so day 3 of month 5 becomes #05/03/yyyy#. The upper bound is the day after
            ' DTP2 and is exclusive, so every timestamp on the DTP2 day itself is included.
            da = New OleDb.OleDbDataAdapter("SELECT * FROM News WHERE Add_TimeStamp >= #" & Format(DTP1.Value, "MM\/dd\/yyyy") & "# AND Add_TimeStamp < #" & Format(DTP2.Value.AddDays(1), "MM\/dd\/yyyy") & "#", Connection)
        Else
            ' OleDb binds "?" placeholders by position, so the "@Comp" name has no effect and only
            ' the order of added parameters matters.
            da = New OleDb.OleDbDataAdapter("SELECT * FROM News WHERE Comp = ? AND Add_TimeStamp >= #" & Format(DTP1.Value, "MM\/dd\/yyyy") & "# AND Add_TimeStamp < #" & Format(DTP2.Value.AddDays(1), "MM\/dd\/yyyy") & "#", Connection)
            da.SelectCommand.Parameters.AddWithValue("@Comp", cmbComp.Text)
        End If

        Dim dt As New DataTable
        da.Fill(dt)

        ' With no type chosen, the query has already run but the grid and count label keep their
        ' previous contents; the cursor must be reset before leaving.
        If cmbType.Text = String.Empty Then Me.Cursor = Cursors.Default : Exit Sub

        If cmbType.Text = "All" Then
            dgvNews.DataSource = dt
        Else
            Dim searchText As String
            ' Maps each category label to the text that marks such entries in News. Any label not
            ' listed is used as typed.
            Select Case cmbType.Text
                Case "Informes - Reports" : searchText = "Información:*"
                Case "Servicios - Services" : searchText = "Servicios de Clientes*"
                Case "Encuestas - Public Opinion" : searchText = "Encuestas - Public Opinion"
                Case "Mapa del sitio - Site map" : searchText = "Mapa del sitio - Site map"
                Case "Simulaciones - Simulations" : searchText = "Simulaciones *"
                Case "Tensiometría(Download) - Tensiometry (Download)" : searchText = "Tensiometría*"
                Case "Noticias - 30 Days" : searchText = "Noticia Nueva*"
                Case "Calendarios - Calendars" : searchText = "Calendarios*"
                Case "Editorial Portada - Cover Editorial" : searchText = "Editorial de Portada :*"
                Case "Caudal Trafo Canal - Chanel Flow" : searchText = "Caudal Trafo Canal*"
                Case "Ambiente - Enviroment" : searchText = "Ambientes*"
                Case "Letras de Cambio - Exchange Bills" : searchText = "Letras de Cambio - Exchange Bills"
                Case "Glosario - Glossary" : searchText = "Glosario - Glossary"
                Case "Luminosidad - Luminosity" : searchText = "Lumínicos*"
                Case "CD Localization" : searchText = "CD's Localization :*"
                Case "Efemerides - Ephemerids" : searchText = "Efemerides - Ephemerids"
                Case "Noticias - 365 Days" : searchText = "Noticia Nueva 365 Dias*"
                Case "Porcentaje Aledaños - % of Aledaños Sharing" : searchText = "Porcentaje Aledaños - % of Aledaños Sharing"
                Case "Niveles Piscina - Pool Level" : searchText = "Niveles Piscina*"
                Case "Licitaciones - Tenders" : searchText = "Licitación*"
                Case Else : searchText = cmbType.Text
            End Select

            ' Clone copies only the schema, so dt3 starts with no rows; only the three assigned
            ' columns are filled, and any other columns stay empty.
            Dim dt3 As New DataTable : dt3 = dt.Clone
            For Each CurrentRow In dt.Rows
                ' This is a case-insensitive substring match; rows whose News lacks searchText are
                ' dropped.
                If InStr(CStr(CurrentRow("News")), searchText.TrimEnd("*"c), vbTextCompare) <> 0 Then
                    Dim newRow As DataRow
                    newRow = dt3.NewRow
                    newRow("Add_Timestamp") = CurrentRow("Add_Timestamp")
                    newRow("News_ID") = CurrentRow("News_ID")
                    newRow("News") = CurrentRow("News")
                    dt3.Rows.Add(newRow)
                End If
            Next

            dgvNews.DataSource = dt3
        End If

        lblPCount.Text = "Found " & dgvNews.RowCount & " Records"
        lblPCount.Refresh()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub Form1_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' The statements after the colon run only when the condition holds.
        If gsCaller = "Admin_Repository" Then gsCaller = String.Empty : Exit Sub
        cmbComp.SelectedIndex = 0
        cmbType.SelectedIndex = 0
        ' The default range covers the last three days through today, inclusive.
        DTP2.Value = Today : DTP1.Value = Today.AddDays(-3)
        UpdLDR(1)
        ' This runs the Find handler with the first entry of each list.
        btnFind.PerformClick()
    End Sub

End Class
