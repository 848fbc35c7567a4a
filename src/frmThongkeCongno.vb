' Shows one customer's debt history in a DevExpress grid and prints it as a report. A customer
' code is typed or picked in txtMakhT and checked against dbo.tbl_congnoban's customer table when
' the box loses focus. LoadPhieu then reads that customer's rows from dbo.tbl_congnoban,
' optionally limited to the range in dTungay and dDenngay, and binds them to the grid.
' cmdInDS_Click rebuilds the same query for a separate report data source and copies the grid's
' active filter onto the report. Both paths share the code box and date editors, and the date
' range only applies when at least one editor has a value.
Imports System.Data.SqlClient
Imports DevExpress.Data
Imports DevExpress.Utils

Public Class frmThongkeCongno
    ''' <summary>
    ''' LoadPhieu replaces these three on every load, and the grid binds to dt_view.
    ''' </summary>
    Dim dt_table As New DataTable()
    Dim dt_view As New DataView()
    Dim dt_adapter As New SqlDataAdapter()
    Dim moi, sua As Boolean
    Dim indext, indextct As Integer


    ''' <summary>
    ''' Only acts when ts_fontName is set; otherwise the controls keep the fonts they were designed
    ''' with.
    ''' </summary>
    Private Sub SetFont()
        If ts_fontName <> "" Then
            Me.Font = ts_myFont
            gv1.Font = ts_myFont
            GridView1.Appearance.FocusedRow.Font = ts_myFont
            GridView1.Appearance.FocusedCell.Font = ts_myFont
            ' The footer gets a new bold font from the same name and size instead of ts_myFont, so
            ' the column sums stand out.
            GridView1.Appearance.FooterPanel.Font = New Font(ts_fontName, ts_fontsize, FontStyle.Bold)
            GridView1.Appearance.GroupFooter.Font = ts_myFont
            GridView1.Appearance.GroupPanel.Font = ts_myFont
            GridView1.Appearance.GroupRow.Font = ts_myFont
            GridView1.Appearance.HeaderPanel.Font = ts_myFont
            GridView1.Appearance.HideSelectionRow.Font = ts_myFont
            GridView1.Appearance.OddRow.Font = ts_myFont
            GridView1.Appearance.Row.Font = ts_myFont
            GridView1.Appearance.SelectedRow.Font = ts_myFont

            lblTungay.Font = ts_myFont
            lblDenngay.Font = ts_myFont
            dTungay.Properties.Appearance.Font = ts_myFont
            dTungay.Properties.AppearanceDisabled.Font = ts_myFont
            dTungay.Properties.AppearanceFocused.Font = ts_myFont
            dTungay.Properties.AppearanceReadOnly.Font = ts_myFont
            dDenngay.Properties.Appearance.Font = ts_myFont
            dDenngay.Properties.AppearanceDisabled.Font = ts_myFont
            dDenngay.Properties.AppearanceFocused.Font = ts_myFont
            dDenngay.Properties.AppearanceReadOnly.Font = ts_myFont

            cmdInDS.Font = ts_myFont
            cmdXem.Font = ts_myFont
            cmdThoat.Font = ts_myFont
        End If
    End Sub

    Dim strcapnhatmoi As String
    ''' <summary>
    ''' makhcu holds the code as it was when the box got focus; txtMakhT_Leave compares against it
    ''' to skip the lookup when nothing changed.
    ''' </summary>
    Dim mamhcu, makhcu As String
    Dim htttsua, strngaysua, makhsua As String
    Dim trangthaisua As Integer
    Private Sub txtMakhT_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMakhT.Enter
        makhcu = txtMakhT.Text
        ' Clearing maloaichon here means that if the picker leaves it unset, the box ends up empty
        ' rather than taking a code from an earlier pick.
        maloaichon = ""
    End Sub

    Private Sub txtMakhT_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMakhT.KeyDown

        ' Return on an empty box opens the customer picker modally and copies its pick back.
        ' Either way, focus then moves to cmdXem, which fires txtMakhT_Leave and its lookup.
        If (e.KeyCode = Keys.Return) Then
            If txtMakhT.Text = "" Then
                bienchonloai = "tkcongno"
                Dim frmKhachhang As New frmKhachhang
                frmKhachhang.StartPosition = FormStartPosition.CenterScreen
                frmKhachhang.ShowDialog()
                txtMakhT.Text = maloaichon
                txtTenKHT.Text = tenloaichon
            End If
            cmdXem.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Queries only when the box is non-empty and differs from makhcu. For example, entering with
    ''' KH01 and leaving it unchanged runs no query. Quotes are doubled before the code goes into
    ''' the SQL string literal.
    ''' </summary>
    Private Sub txtMakhT_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMakhT.Leave
        Dim kn As ClassKetnoi
        Dim dr As SqlDataReader
        Dim sql As String


        If txtMakhT.Text <> "" Then
            If txtMakhT.Text <> makhcu Then
                kn = New ClassKetnoi
                sql = "SELECT makh, tenkh FROM dbo.tbl_khachhang where makh=N'" & txtMakhT.Text.Replace("'", "''") & "'"
                dr = kn.ExeCuteReader(sql)
                If dr.Read() = True Then
                    ' Writes back the code as stored in the table and fills in the customer name.
                    txtMakhT.Text = dr.GetString(0)
                    txtTenKHT.Text = dr.GetString(1)
                    dr.Close()
                Else
                    dr.Close()
                    MsgBox("Không tìm thấy khách hàng có mã số: " & txtMakhT.Text)
                    ' Emptying the box also clears the name through txtMakhT_TextChanged, and
                    ' focus returns so the user can retry.
                    txtMakhT.Text = ""
                    txtMakhT.Focus()
                End If
            End If
        End If
    End Sub

    Private Sub txtMakhT_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMakhT.TextChanged
        ' Keeps a name from staying on screen after its code is removed.
        If txtMakhT.Text = "" Then
            txtTenKHT.Text = ""
        End If
    End Sub

    Private Sub GridView1_CustomDrawRowIndicator(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowIndicatorCustomDrawEventArgs) Handles GridView1.CustomDrawRowIndicator
        Dim t As Integer
        t = e.RowHandle
        ' Negative handles belong to non-data rows and keep their default text. Data rows are
        ' shown 1-based, so handle 0 displays 1.
        If t >= 0 Then
            t = t + 1
            e.Info.DisplayText = t.ToString
        End If
    End Sub

    ''' <summary>
    ''' Shows the splash, builds the query, fills a fresh table and then formats the grid columns by
    ''' position 0 to 5. That relies on the SELECT keeping its six columns in the same order.
    ''' </summary>
    Private Sub LoadPhieu()
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()

        Dim kn2 As New ClassKetnoi
        Dim sql2 As String

        ' The date filter is dropped only when both editors are empty.
        If dTungay.Text = "" And dDenngay.Text = "" Then
            sql2 = "SELECT ngayps AS [Ngày PS], psno AS [Nợ mới], truno AS [Trừ nợ], nocu AS [Nợ củ], datra AS [Đã trả], conno AS [Còn nợ] FROM dbo.tbl_congnoban WHERE (makh = N'" & txtMakhT.Text.Replace("'", "''") & "') ORDER BY [Ngày PS]"
        Else
            ' A reversed range is refused before any query runs. The splash is closed first so it
            ' does not stay over the message box.
            If dTungay.EditValue > dDenngay.EditValue Then
                frmFlash.Close()
                MsgBox("Từ ngày đến ngày không hợp lệ")
                dTungay.Focus()
                Exit Sub
            End If
            ' Both sides are compared as dates; FortmatNgayMMDDYY gives the mm/dd/yyyy layout the
            ' server reads. CONVERT to date drops the time, so the end date counts as a whole day.
            ' For example, a row at 15:30 on the end date still matches.
            sql2 = "SELECT ngayps AS [Ngày PS], psno AS [Nợ mới], truno AS [Trừ nợ], nocu AS [Nợ củ], datra AS [Đã trả], conno AS [Còn nợ] FROM dbo.tbl_congnoban WHERE (makh = N'" & txtMakhT.Text.Replace("'", "''") & "') and (CONVERT(date, ngayps) >= N'" & kn2.FortmatNgayMMDDYY(CDate(dTungay.EditValue)) & "') and (CONVERT(date, ngayps) <= N'" & kn2.FortmatNgayMMDDYY(CDate(dDenngay.EditValue)) & "') ORDER BY [Ngày PS]"
        End If

        ' A new adapter and table each time mean earlier rows are discarded rather than added to.
        dt_adapter = New SqlDataAdapter(sql2, connectstring)
        dt_table = New DataTable("tbl_congnoban")
        dt_adapter.Fill(dt_table)
        dt_view = New DataView(dt_table)
        gv1.DataSource = dt_view
        Dim i As Integer
        ' The loop covers exactly the six selected columns, giving each a Contains auto-filter.
        For i = 0 To 5
            GridView1.Columns(i).OptionsFilter.AutoFilterCondition = DevExpress.XtraGrid.Columns.AutoFilterCondition.Contains
        Next i

        ' Column 0 shows the date with its time; the money columns use n0, so 1234567 displays as
        ' 1,234,567 under the current culture.
        GridView1.Columns(0).DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"
        GridView1.Columns(0).DisplayFormat.FormatType = FormatType.Custom
        GridView1.Columns(1).DisplayFormat.FormatString = "n0"
        GridView1.Columns(1).DisplayFormat.FormatType = FormatType.Custom
        GridView1.Columns(2).DisplayFormat.FormatString = "n0"
        GridView1.Columns(2).DisplayFormat.FormatType = FormatType.Custom
        GridView1.Columns(3).DisplayFormat.FormatString = "n0"
        GridView1.Columns(3).DisplayFormat.FormatType = FormatType.Custom
        GridView1.Columns(4).DisplayFormat.FormatString = "n0"
        GridView1.Columns(4).DisplayFormat.FormatType = FormatType.Custom
        GridView1.Columns(5).DisplayFormat.FormatString = "n0"
        GridView1.Columns(5).DisplayFormat.FormatType = FormatType.Custom

        ' Footer sums are set only on columns 1, 2 and 5; columns 3 and 4 show no total.
        GridView1.Columns(1).SummaryItem.SummaryType = SummaryItemType.Sum
        GridView1.Columns(1).SummaryItem.DisplayFormat = "{0:n0}"
        GridView1.Columns(2).SummaryItem.SummaryType = SummaryItemType.Sum
        GridView1.Columns(2).SummaryItem.DisplayFormat = "{0:n0}"
        GridView1.Columns(5).SummaryItem.SummaryType = SummaryItemType.Sum
        GridView1.Columns(5).SummaryItem.DisplayFormat = "{0:n0}"

        GridView1.Columns(0).Width = 120
        GridView1.Columns(1).Width = 100
        GridView1.Columns(2).Width = 100
        GridView1.Columns(3).Width = 200
        GridView1.Columns(4).Width = 100
        GridView1.Columns(5).Width = 100

        ' The memo editor lets the date column wrap, and BestFitColumns then resizes the columns
        ' to their content.
        Dim memo2 As New DevExpress.XtraEditors.Repository.RepositoryItemMemoEdit
        GridView1.Columns(0).ColumnEdit = memo2
        GridView1.BestFitColumns()

        ' DoEvents lets the form repaint once the splash is gone.
        frmFlash.Close()
        Application.DoEvents()
    End Sub

    Private Sub frmThongkeCongno_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFont()
        ' The default range runs from now to one month ahead. LoadPhieu then runs with whatever
        ' the code box holds at load time.
        dTungay.EditValue = Date.Now
        dDenngay.EditValue = DateAdd(DateInterval.Month, 1, Now())
        LoadPhieu()
    End Sub

    Private Sub cmdThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Me.Close()
    End Sub

    Private Sub cmdXem_Click(sender As Object, e As EventArgs) Handles cmdXem.Click
        ' Loading requires a customer code, so the query always has a code to match.
        If txtMakhT.Text = "" Then
            MsgBox("Chưa chọn khách hàng")
            txtMakhT.Focus()
        Else
            LoadPhieu()
        End If
    End Sub

    ''' <summary>
    ''' Printing requires grid rows, then rebuilds the same query as LoadPhieu instead of reading
    ''' the grid. condition carries the range text for the report header.
    ''' </summary>
    Private Sub cmdInDS_Click(sender As Object, e As EventArgs) Handles cmdInDS.Click
        If GridView1.RowCount <= 0 Then
            MsgBox("Không có dữ liệu cần in")
            Exit Sub
        End If

        Dim kn As ClassKetnoi
        Dim condition As String
        Dim sql As String

        If txtMakhT.Text = "" Then
            MsgBox("Chưa chọn khách hàng")
            txtMakhT.Focus()
        Else
            nhanflash = "Đang nạp dữ liệu..."
            frmFlash.Show()
            Application.DoEvents()

            kn = New ClassKetnoi
            ' Same date rules as LoadPhieu. Here the chosen range also becomes the header text.
            If dTungay.Text = "" And dDenngay.Text = "" Then
                sql = "SELECT ngayps AS [Ngày PS], psno AS [Nợ mới], truno AS [Trừ nợ], nocu AS [Nợ củ], datra AS [Đã trả], conno AS [Còn nợ] FROM dbo.tbl_congnoban WHERE (makh = N'" & txtMakhT.Text.Replace("'", "''") & "') ORDER BY [Ngày PS]"
                condition = "Tất cả ngày"
            Else
                If dTungay.EditValue > dDenngay.EditValue Then
                    frmFlash.Close()
                    MsgBox("Từ ngày đến ngày không hợp lệ")
                    dTungay.Focus()
                    Exit Sub
                End If
                condition = "Từ ngày: " & dTungay.Text & " đến ngày: " & dDenngay.Text
                sql = "SELECT ngayps AS [Ngày PS], psno AS [Nợ mới], truno AS [Trừ nợ], nocu AS [Nợ củ], datra AS [Đã trả], conno AS [Còn nợ] FROM dbo.tbl_congnoban WHERE (makh = N'" & txtMakhT.Text.Replace("'", "''") & "') and (CONVERT(date, ngayps) >= N'" & kn.FortmatNgayMMDDYY(CDate(dTungay.EditValue)) & "') and (CONVERT(date, ngayps) <= N'" & kn.FortmatNgayMMDDYY(CDate(dDenngay.EditValue)) & "') ORDER BY [Ngày PS]"
            End If

            Dim report As New rpTKCongno()

            report.lblDonvi.Text = ts_tendonvi
            report.lblDiachi.Text = ts_diachidonvi
            If txtMakhT.Text = "" Then
                report.lblKhachHang.Text = "Khách hàng: tất cả"
            Else
                report.lblKhachHang.Text = "Khách hàng: " & txtTenKHT.Text
            End If

            report.lblTuade.Text = "THỐNG KÊ CÔNG NỢ"
            report.lblTungay.Text = condition
            ' The print date is assembled from day, month and year, with no leading zeros.
            report.lblNgayin.Text = "Ngày " & Now.Date.Day & " tháng " & Now.Date.Month & " năm " & Now.Date.Year

            ' The report runs its own query through a SQL Server login built from shared
            ' connection values, separate from connectstring.
            Dim conparam As New DevExpress.DataAccess.ConnectionParameters.MsSqlConnectionParameters(servername, databasename, taikhoankn, matkhaukn, DevExpress.DataAccess.ConnectionParameters.MsSqlAuthorizationType.SqlServer)
            Dim SqlDataSource As New DevExpress.DataAccess.Sql.SqlDataSource(conparam)
            Dim SqlQuery1 As New DevExpress.DataAccess.Sql.CustomSqlQuery
            SqlQuery1.Name = "CustomSqlQuery"
            SqlQuery1.Sql = sql
            SqlDataSource.Queries.Add(SqlQuery1)
            report.DataSource = SqlDataSource
            ' The grid's filter string refers to the aliased column names, which the report's
            ' query selects too, so the printed rows follow what the grid shows.
            report.FilterString = GridView1.ActiveFilterString

            ' DataMember must match the query Name set above, or the report finds no data.
            report.DataMember = "CustomSqlQuery"
            ' Pages are built before the viewer opens. ShowDialog blocks, so the splash closes
            ' only after the viewer is closed.
            report.CreateDocument()

            Dim frmin As New frmIn()
            frmin.Text = "In thống kê công nợ"
            frmin.DocumentViewer1.DocumentSource = report
            frmin.ShowDialog()

            frmFlash.Close()
            Application.DoEvents()
        End If
    End Sub

    ''' <summary>
    ''' This is the handler attached to cmdThoat.
    ''' </summary>
    Private Sub cmdThoat_Click_1(sender As Object, e As EventArgs) Handles cmdThoat.Click
        Me.Close()
    End Sub
End Class
