Option Explicit On
Option Strict On
Option Infer Off

Imports System.Data.OleDb

Public Class tNews
    Dim d2 As DateTime

    Private Sub tNews_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Dock = DockStyle.Fill
        Call FillComboBox(cmbComp, Connection, "SELECT * FROM Comp_List", True, False)
        d2 = CType(FtchRcd("MIN(Add_Timestamp) AS d2", "News", String.Empty), Date)
        Me.Text &= " data from " & Format(d2, "dd/MM/yyyy")
    End Sub

    Private Sub btnFind_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFind.Click
        Me.Cursor = Cursors.WaitCursor
        Dim da As OleDb.OleDbDataAdapter
        If cmbComp.Text = "All" Then
            ' Dates use MM/dd/yyyy inside # literals because Jet/Access reads these as month
            ' first.
            da = New OleDb.OleDbDataAdapter("SELECT * FROM News WHERE Add_TimeStamp >= #" & Format(DTP1.Value, "MM\/dd\/yyyy") & "# AND Add_TimeStamp < #" & Format(DTP2.Value.AddDays(1), "MM\/dd\/yyyy") & "#", Connection)
        Else
            ' OleDb parameters are positional, so the single ? is bound by order, not by the @Comp
            ' name.
            da = New OleDb.OleDbDataAdapter("SELECT * FROM News WHERE Comp = ? AND Add_TimeStamp >= #" & Format(DTP1.Value, "MM\/dd\/yyyy") & "# AND Add_TimeStamp < #" & Format(DTP2.Value.AddDays(1), "MM\/dd\/yyyy") & "#", Connection)
            da.SelectCommand.Parameters.AddWithValue("@Comp", cmbComp.Text)
        End If

        Dim dt As New DataTable
        da.Fill(dt)

        ' An empty topic leaves the grid and counter as they were; the cursor is reset before
        ' leaving.
        If cmbType.Text = String.Empty Then Me.Cursor = Cursors.Default : Exit Sub

        If cmbType.Text = "All" Then
            dgvNews.DataSource = dt
        Else
            Dim m_txt As String
            Select Case cmbType.Text
                Case "Informes - Reports" : m_txt = "Información:*"
                Case "Servicios - Services" : m_txt = "Servicios de Clientes*"
                Case "Encuestas - Public Opinion" : m_txt = "Encuestas - Public Opinion"
                Case "Mapa del sitio - Site map" : m_txt = "Mapa del sitio - Site map"
                Case "Simulaciones - Simulations" : m_txt = "Simulaciones *"
                Case "Tensiometría(Download) - Tensiometry (Download)" : m_txt = "Tensiometría*"
                Case "Noticias - 30 Days" : m_txt = "Noticia Nueva*"
                Case "Calendarios - Calendars" : m_txt = "Calendarios*"
                Case "Editorial Portada - Cover Editorial" : m_txt = "Editorial de Portada :*"
                Case "Caudal Trafo Canal - Chanel Flow" : m_txt = "Caudal Trafo Canal*"
                Case "Ambiente - Enviroment" : m_txt = "Ambientes*"
                Case "Letras de Cambio - Exchange Bills" : m_txt = "Letras de Cambio - Exchange Bills"
                Case "Glosario - Glossary" : m_txt = "Glosario - Glossary"
                Case "Luminosidad - Luminosity" : m_txt = "Lumínicos*"
                Case "CD Localization" : m_txt = "CD's Localization :*"
                Case "Efemerides - Ephemerids" : m_txt = "Efemerides - Ephemerids"
                Case "Noticias - 365 Days" : m_txt = "Noticia Nueva 365 Dias*"
                Case "Porcentaje Aledaños - % of Aledaños Sharing" : m_txt = "Porcentaje Aledaños - % of Aledaños Sharing"
                Case "Niveles Piscina - Pool Level" : m_txt = "Niveles Piscina*"
                Case "Licitaciones - Tenders" : m_txt = "Licitación*"
                ' Text typed into the topic box is used as the search text as it stands.
                Case Else : m_txt = cmbType.Text
            End Select

            ' Clone copies the schema but no rows. Only these three columns are copied, and any
            ' other columns stay empty.
            Dim dt3 As New DataTable : dt3 = dt.Clone
            For Each CurrentRow In dt.Rows
                ' This is a case-insensitive substring match; rows whose News lacks m_txt are
                ' dropped.
                If InStr(CStr(CurrentRow("News")), m_txt.TrimEnd("*"c), vbTextCompare) <> 0 Then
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

        ' The grid has no new-row line, so RowCount equals the number of rows shown.
        lblPCount.Text = "Found " & dgvNews.RowCount & " Records"
        lblPCount.Refresh()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub Form1_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' This caller clears the flag and skips the defaults and the first search.
        If gsCaller = "Admin_Repository" Then gsCaller = String.Empty : Exit Sub
        cmbComp.SelectedIndex = 0
        cmbType.SelectedIndex = 0
        DTP2.Value = Today : DTP1.Value = Today.AddDays(-3)
        UpdLDR(1)
        btnFind.PerformClick()
    End Sub

End Class
