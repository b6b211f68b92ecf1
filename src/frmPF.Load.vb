' Sets up the portfolio form on load and rebuilds its grid from a query. The load handler fills
' the account and scrip combo boxes, restores saved settings and default filters, then refreshes
' the grids and totals. RefreshPF embeds the current _commissionRate in a query template and joins
' up to four filter fragments into a Where clause. It then fills a DataTable through an OleDb
' adapter, adds two profit columns and binds the table to dgvCart.
Imports System.Data.OleDb
Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Printing

Partial Public Class frmPF
    Inherits System.Windows.Forms.Form

    Private Sub HandleFormLoad(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.Dock = DockStyle.Fill
        LoadDateRange()
        '''CBo management'''''

        Database.FillComboBox(cmbAccount, Database.Connection, StringTable.om(-339691403), False, False)
        Database.FillComboBox(cmbScrip, Database.Connection, StringTable.om(-339738267), True, False)

        ' "All" is inserted ahead of the filled accounts, so index 0 means no account filter in
        ' RefreshPF.
        cmbAccount.Items.Insert(0, "All")
        txtPTarget.Text = Database.ReadSetting("EGS", StringTable.om(-339730053))
        txtTrail.Text = Database.ReadSetting("AVG", StringTable.om(-339709859))
        ' Val turns a missing or non-numeric saved value into 0, which selects the first step.
        cmbStep.SelectedIndex = CInt(Val(Database.ReadSetting("pCP", StringTable.om(-339728707))))
        cmbPrint.SelectedIndex = 0
        ' The flag is True only while the defaults below are assigned; RefreshCSP and RefreshPF
        ' are then called once, explicitly.
        _isInitialized = True
        dtpFrom.Value = Today.AddDays(-365)
        dtpTo.Value = Today
        cmbAccount.SelectedIndex = 0
        cmbScrip.SelectedIndex = 0
        ' Index 4 selects the "Sold" filter in RefreshPF, which also turns on ApplyDiscount.
        cmbShow.SelectedIndex = 4
        _isInitialized = False
        RefreshCSP()
        RefreshPF()

        LoadMonthlyTotals()
        LoadYearlyTotals()

    End Sub

    Private Sub ApplyProfitRate(ByVal accountName As String)
        If accountName = "All" Then
            ' The stored value is a percentage, so 2.5 becomes 0.025 here and the label shows
            ' "2.50%".
            _commissionRate = Val(String.Empty & Database.FtchRcd("AV_BPF", "PF", String.Empty)) / 100
        Else
            ' Double quotes in the account name are doubled so the name stays inside the quoted
            ' literal.
            _commissionRate = Val(String.Empty & Database.FtchRcd(StringTable.om(-339691125), "PF", StringTable.om(-339691120) & Replace(accountName, """", """""") & """")) / 100
        End If
        lblCommissionR.Text = Format(_commissionRate * 100, "#0.00") & "%"
    End Sub
    Public Sub RefreshPF()
        Dim whereClause As String = String.Empty

        Dim filters(3) As String
        Database.CommandText = StringTable.om(-339691035) & CStr(_commissionRate) & StringTable.om(-339691228)

        ' The shared Database.RowIndex is used as the loop counter, so any earlier value is
        ' overwritten.
        Database.RowIndex = 0
        Do
            filters(Database.RowIndex) = String.Empty
            Database.RowIndex = Database.RowIndex + 1
        Loop While Database.RowIndex <= 3

        ' Index 0, or any index not listed, leaves the status filter empty.
        Select Case cmbShow.SelectedIndex
            Case 0
                filters(0) = String.Empty
            Case 1
                filters(0) = "Leased"
            Case 2
                filters(0) = "Assignment"
            Case 3
                filters(0) = "Partial_Leased"
            Case 4
                filters(0) = "Sold"
        End Select
        ' Escaping the slashes keeps them literal whatever the culture's date separator.
        ' Active<>False is always appended, so filters(1) is never empty.
        Dim dateParts() As String = {StringTable.om(-339689834), Format(dtpFrom.Value, "MM\/dd\/yyyy"), StringTable.om(-339689749), _
                               Format(dtpTo.Value, "MM\/dd\/yyyy"), "# And Active<>False"}
        filters(1) = String.Concat(dateParts)

        If cmbAccount.SelectedIndex = 0 Then
            filters(2) = String.Empty
        Else
            filters(2) = StringTable.om(-339689739) & Replace(cmbAccount.Text, """", """""") & """"
        End If

        ' The scrip filter is chosen by text, unlike the account filter, which uses index 0.
        If cmbScrip.Text = "All Buyer" Then
            filters(3) = String.Empty
        Else
            filters(3) = StringTable.om(-339689792) & Replace(cmbScrip.Text, """", """""") & """"
        End If

        For Database.RowIndex = 0 To 3
            If filters(Database.RowIndex) <> String.Empty Then
                whereClause = whereClause & " And " & filters(Database.RowIndex)
            End If
        Next

        ' This strips the leading " And " (5 characters) before adding Where. For example, " And
        ' Sold And X" becomes "Where Sold And X". If every filter is empty, whereClause stays empty and no
        ' Where is added.
        If whereClause.Length > 5 Then whereClause = whereClause.Substring(5) : whereClause = "Where " & whereClause
        ' The placeholder token in the template is replaced by the built clause, or removed when
        ' the clause is empty.
        Database.CommandText = Database.CommandText.Replace(StringTable.om(-339689773), whereClause)
        Try
            'Get the Data via Adapter
            Dim da As New System.Data.OleDb.OleDbDataAdapter(Database.CommandText, Database.Connection)
            Dim dt As New System.Data.DataTable
            da.Fill(dt)
            dt.Columns.Add(New System.Data.DataColumn("Current_Profit", System.Type.GetType(StringTable.om(-339735689))))
            dt.Columns.Add(New System.Data.DataColumn("Profit_Balance", System.Type.GetType(StringTable.om(-339735689))))
            ' Discount columns are only computed for the Sold view and only when rows were
            ' returned.
            If cmbShow.SelectedIndex = 4 And dt.Rows.Count > 0 Then ApplyDiscount(dt, "Current_Profit", "Profit_Balance")
            dgvCart.DataSource = dt

            da.Dispose()
            dt.Dispose()
        Catch ex As Exception
            ' Errors whose messages contain these query-structure phrases are not shown. Other
            ' errors appear in a critical (16) message box.
            If ex.Message.ToLower.IndexOf("reference to query") <= 0 AndAlso ex.Message.ToLower.IndexOf("aggregate cannot") < 0 _
            AndAlso ex.Message.ToLower.IndexOf("cannot group") < 0 AndAlso ex.Message.ToLower.IndexOf("count of arguments") < 0 Then
                MsgBox(ex.Message, 16)
            End If
        End Try
    End Sub

End Class
