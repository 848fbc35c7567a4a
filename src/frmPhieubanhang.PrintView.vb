' Handles the sales-slip form's print and list actions, date-filter toggling and slip-type rules.
' Both print handlers follow one path: validate the grid, set nhanflash and show frmFlash, build a
' SQL string, wrap it in a DevExpress SqlDataSource under the query name "CustomSqlQuery", bind
' the report to that member, generate pages and show them modally in frmIn. The report header uses
' the global ts_tendonvi and ts_diachidonvi, and the connection uses the global server, database
' and account values. The splash is closed only after the viewer dialog returns.
Imports DevExpress.XtraBars
Partial Public Class frmPhieubanhang
    Inherits System.Windows.Forms.Form

    Private Sub cmdIn_Click(sender As System.Object, e As System.EventArgs) Handles cmdIn.Click
        ' A slip must already be selected; without a slip number there is no header to print and
        ' the detail query would match nothing.
        If txtSophieu.Text = "" Then
            MsgBox("Chưa chọn phiếu cần in", MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' Printing is refused when the detail grid is empty, even though the report reloads its
        ' rows from the database.
        If GridView2.RowCount <= 0 Then
            MsgBox("Không có dữ liệu chi tiết cần in", MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' nhanflash is assigned before frmFlash is shown, and DoEvents lets the splash paint
        ' before the blocking database work starts.
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        'Khai báo biến
        Dim f As New ClassKetnoi
        Dim rp As New rpPhieuBanhang
        rp.lblDonvi.Text = ts_tendonvi
        rp.lblDiachi.Text = ts_diachidonvi
        Dim sqls As String
        ' Single quotes in the customer code are doubled so a code containing an apostrophe stays
        ' inside the N'...' literal.
        sqls = "select tenkh, diachi, dienthoai from tbl_khachhang where makh=N'" & Replace(txtMaKH.Text, "'", "''") & "'"
        Dim rs As SqlClient.SqlDataReader
        rs = f.ExeCuteReader(sqls)
        ' When no customer row matches, the label keeps only its prefix. Only columns 0 and 1 are
        ' printed; the phone column is read but not used.
        If rs.Read Then
            rp.lblKhachHang.Text = "Khách hàng: " & rs.GetString(0) & " (Địa chỉ: " & rs.GetString(1) & ")"
        Else
            rp.lblKhachHang.Text = "Khách hàng: "
        End If
        ' The reader is closed before the report's own data source opens its connection.
        rs.Close()
        ' The parts are joined without zero padding, so day 5 of month 3 prints as "Ngày 5 tháng 3
        ' năm …".
        rp.lblNgayin.Text = "Ngày " & Now.Date.Day & " tháng " & Now.Date.Month & " năm " & Now.Date.Year
        rp.lblSophieu.Text = "Số: " & txtSophieu.Text
        rp.lblNgaylap.Text = "Ngày lập: " & dNgaylap.Text
        rp.lblHttt.Text = "Hình thức thanh toán: " & cobHTTT.Text
        ' The sale radio picks the sale title and the new-debt caption; any other state is treated
        ' as a return.
        If rdoBanhang.Checked Then
            rp.lblTuade.Text = "PHIẾU BÁN HÀNG"
            rp.lblNhanNomoi.Text = "Nợ mới:"
        Else
            rp.lblTuade.Text = "PHIẾU TRẢ HÀNG"
            rp.lblNhanNomoi.Text = "Trả hàng:"
        End If
        ' FormatNumber with 0 decimals rounds and uses the current culture's grouping, so
        ' 1234567.6 prints as 1,234,568 under en-US.
        rp.lblNocu.Text = FormatNumber(txtNocu.EditValue, 0)
        rp.lblDatra.Text = FormatNumber(txtDatra.EditValue, 0)
        rp.lblConno.Text = FormatNumber(txtConno.EditValue, 0)

        'nap du lieu
        sqls = "select mh.mamh AS [Mã MH], mh.tenmh AS [Tên MH], mh.dvt AS [ĐVT], ct.dg AS [ĐG], ct.sl AS [SL], ct.tt AS [Thành tiền] " & _
                "FROM dbo.tbl_ctphieuban AS ct INNER JOIN dbo.tbl_mathang AS mh ON ct.mamh = mh.mamh WHERE ct.sophieu = N'" & Replace(txtSophieu.Text, "'", "''") & "' ORDER BY ct.stt"
        ' The detail query above is ordered by ct.stt so lines print in entry order, and its
        ' aliases become the column names in the data source.
        Dim connectionParameters As DevExpress.DataAccess.ConnectionParameters.MsSqlConnectionParameters
        connectionParameters = New DevExpress.DataAccess.ConnectionParameters.MsSqlConnectionParameters(servername, databasename, taikhoankn, matkhaukn, DevExpress.DataAccess.ConnectionParameters.MsSqlAuthorizationType.SqlServer)

        Dim sqlDataSource1 As DevExpress.DataAccess.Sql.SqlDataSource = New DevExpress.DataAccess.Sql.SqlDataSource(connectionParameters)

        Dim customSqlQuery1 As New DevExpress.DataAccess.Sql.CustomSqlQuery()
        ' This name must match the DataMember set below, or the report finds no rows.
        customSqlQuery1.Name = "CustomSqlQuery"
        customSqlQuery1.Sql = sqls

        sqlDataSource1.Queries.Add(customSqlQuery1)

        rp.DataSource = sqlDataSource1
        ' The grid's active filter string is copied, so the printout applies the same criteria the
        ' user filtered by on screen.
        rp.FilterString = GridView2.ActiveFilterString
        rp.DataMember = "CustomSqlQuery"
        ' Pages are generated here, before the report is handed to the viewer.
        rp.CreateDocument()
        'Hien thi bao cao
        Dim in_ As New frmIn()
        in_.Text = "In phiếu bán hàng"
        in_.DocumentViewer1.DocumentSource = rp
        ' ShowDialog blocks until the viewer closes, so the splash stays open behind it for that
        ' time.
        in_.ShowDialog()
        frmFlash.Close()
        Application.DoEvents()
    End Sub

    Private Sub cmdThoat_Click(sender As System.Object, e As System.EventArgs) Handles cmdThoat.Click
        Me.Close()
    End Sub

    Private Sub cmdXem_Click(sender As System.Object, e As System.EventArgs) Handles cmdXem.Click
        LoadPhieu()
    End Sub

    ''' <summary>
    ''' When checked, the list uses today's date, so the range editors are disabled and blanked.
    ''' Unchecking restores a range from the first of the current month to today.
    ''' </summary>
    Private Sub chkNgayHT_CheckedChanged(sender As Object, e As EventArgs) Handles chkNgayHT.CheckedChanged
        If chkNgayHT.Checked Then
            dTungay.Enabled = False
            dDenngay.Enabled = False
            dTungay.Text = ""
            dDenngay.Text = ""
        Else
            dTungay.Enabled = True
            dDenngay.Enabled = True
            ' Subtracting Day-1 days lands on the first of the month. For example, on day 17 it
            ' adds 0-17+1 = -16 days, giving day 1.
            dTungay.EditValue = DateAdd("d", 0 - Now.Date.Day + 1, Now.Date)
            dDenngay.EditValue = Now.Date
        End If
    End Sub

    ''' <summary>
    ''' Picks one of six queries: with or without a customer filter, crossed with today only, all
    ''' dates or an explicit range. The date label text is chosen alongside the query.
    ''' </summary>
    Private Sub cmdInDS_Click(sender As Object, e As EventArgs) Handles cmdInDS.Click
        If GridView1.RowCount <= 0 Then
            MsgBox("Không có dữ liệu cần in", MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()

        Dim f As New ClassKetnoi
        Dim sqls As String
        Dim TieuDe As String
        ' A non-empty customer code limits every variant in this branch to that customer.
        If txtMakhT.Text <> "" Then
            If chkNgayHT.Checked Then
                ' The stored date is rendered with style 101 (mm/dd/yyyy) and compared as text.
                ' This works only if FortmatNgayMMDDYY returns that same form.
                sqls = "SELECT p.sophieu AS [Số phiếu], p.ngaylap AS [Ngày lập], kh.makh AS [Mã KH], kh.tenkh AS [Khách hàng], p.httt AS [Hình thức], tongtien as [Tổng tiền], p.nocu as [Nợ củ], p.datra as [Đã trả], p.conno as [Còn nợ] FROM dbo.tbl_phieubanhang AS p INNER JOIN dbo.tbl_khachhang AS kh ON p.makh = kh.makh where p.makh= N'" & Replace(txtMakhT.Text, "'", "''") & "' and (CONVERT(nvarchar(10), p.ngaylap, 101) = N'" & f.FortmatNgayMMDDYY(Now) & "') ORDER BY [Ngày lập]"
                TieuDe = "Ngày hiện tại"
            Else
                ' Both range editors must be blank for the all-dates query; otherwise the range
                ' branch is taken.
                If (dTungay.Text = "") And (dDenngay.Text = "") Then
                    sqls = "SELECT p.sophieu AS [Số phiếu], p.ngaylap AS [Ngày lập], kh.makh AS [Mã KH], kh.tenkh AS [Khách hàng], p.httt AS [Hình thức], tongtien as [Tổng tiền], p.nocu as [Nợ củ], p.datra as [Đã trả], p.conno as [Còn nợ] FROM dbo.tbl_phieubanhang AS p INNER JOIN dbo.tbl_khachhang AS kh ON p.makh = kh.makh where p.makh= N'" & Replace(txtMakhT.Text, "'", "''") & "' ORDER BY [Ngày lập]"
                    TieuDe = "Tất cả ngày"
                Else
                    ' The splash is closed before the message box so it does not cover it, and
                    ' focus returns to the start date for correction.
                    If dTungay.EditValue > dDenngay.EditValue Then
                        frmFlash.Close()
                        MsgBox("Từ ngày đến ngày không hợp lệ", MsgBoxStyle.OkOnly)
                        dTungay.Focus()
                        Exit Sub
                    End If
                    TieuDe = "Từ ngày: " & dTungay.Text & " đến ngày: " & dDenngay.Text
                    ' CONVERT(date, …) drops the time of day, so both ends of the range are
                    ' inclusive for whole days.
                    sqls = "SELECT p.sophieu AS [Số phiếu], p.ngaylap AS [Ngày lập], kh.makh AS [Mã KH], kh.tenkh AS [Khách hàng], p.httt AS [Hình thức], tongtien as [Tổng tiền], p.nocu as [Nợ củ], p.datra as [Đã trả], p.conno as [Còn nợ] FROM dbo.tbl_phieubanhang AS p INNER JOIN dbo.tbl_khachhang AS kh ON p.makh = kh.makh where p.makh= N'" & Replace(txtMakhT.Text, "'", "''") & "' and (CONVERT(date, p.ngaylap) >= N'" & f.FortmatNgayMMDDYY(dTungay.EditValue) & "') and (CONVERT(date, p.ngaylap) <= N'" & f.FortmatNgayMMDDYY(dDenngay.EditValue) & "') ORDER BY [Ngày lập]"
                End If
            End If
        Else
            ' Same three date variants as above, without the customer condition.
            If chkNgayHT.Checked Then
                sqls = "SELECT p.sophieu AS [Số phiếu], p.ngaylap AS [Ngày lập], kh.makh AS [Mã KH], kh.tenkh AS [Khách hàng], p.httt AS [Hình thức], tongtien as [Tổng tiền], p.nocu as [Nợ củ], p.datra as [Đã trả], p.conno as [Còn nợ] FROM dbo.tbl_phieubanhang AS p INNER JOIN dbo.tbl_khachhang AS kh ON p.makh = kh.makh where (CONVERT(nvarchar(10), p.ngaylap, 101) = N'" & f.FortmatNgayMMDDYY(Now) & "') ORDER BY [Ngày lập]"
                TieuDe = "Ngày hiện tại"
            Else
                If (dTungay.Text = "") And (dDenngay.Text = "") Then
                    sqls = "SELECT p.sophieu AS [Số phiếu], p.ngaylap AS [Ngày lập], kh.makh AS [Mã KH], kh.tenkh AS [Khách hàng], p.httt AS [Hình thức], tongtien as [Tổng tiền], p.nocu as [Nợ củ], p.datra as [Đã trả], p.conno as [Còn nợ] FROM dbo.tbl_phieubanhang AS p INNER JOIN dbo.tbl_khachhang AS kh ON p.makh = kh.makh ORDER BY [Ngày lập]"
                    TieuDe = "Tất cả ngày"
                Else
                    If dTungay.EditValue > dDenngay.EditValue Then
                        frmFlash.Close()
                        MsgBox("Từ ngày đến ngày không hợp lệ", MsgBoxStyle.OkOnly)
                        dTungay.Focus()
                        Exit Sub
                    End If
                    TieuDe = "Từ ngày: " & dTungay.Text & " đến ngày: " & dDenngay.Text
                    sqls = "SELECT p.sophieu AS [Số phiếu], p.ngaylap AS [Ngày lập], kh.makh AS [Mã KH], kh.tenkh AS [Khách hàng], p.httt AS [Hình thức], tongtien as [Tổng tiền], p.nocu as [Nợ củ], p.datra as [Đã trả], p.conno as [Còn nợ] FROM dbo.tbl_phieubanhang AS p INNER JOIN dbo.tbl_khachhang AS kh ON p.makh = kh.makh where (CONVERT(date, p.ngaylap) >= N'" & f.FortmatNgayMMDDYY(dTungay.EditValue) & "') and (CONVERT(date, p.ngaylap) <= N'" & f.FortmatNgayMMDDYY(dDenngay.EditValue) & "') ORDER BY [Ngày lập]"
                End If
            End If
        End If
        'Khai báo biến
        Dim rp As New rpDSPhieuBanhang
        rp.lblDonvi.Text = ts_tendonvi
        rp.lblDiachi.Text = ts_diachidonvi
        ' An empty customer code means the list spans all customers, and the header says so.
        If txtMakhT.Text = "" Then
            rp.lblKhachHang.Text = "Khách hàng: tất cả"
        Else
            rp.lblKhachHang.Text = "Khách hàng: " & txtTenKHT.Text
        End If
        rp.lblTungay.Text = TieuDe

        rp.lblNgayin.Text = "Ngày " & Now.Date.Day & " tháng " & Now.Date.Month & " năm " & Now.Date.Year

        'nap du lieu
        Dim connectionParameters As DevExpress.DataAccess.ConnectionParameters.MsSqlConnectionParameters
        connectionParameters = New DevExpress.DataAccess.ConnectionParameters.MsSqlConnectionParameters(servername, databasename, taikhoankn, matkhaukn, DevExpress.DataAccess.ConnectionParameters.MsSqlAuthorizationType.SqlServer)

        Dim sqlDataSource1 As DevExpress.DataAccess.Sql.SqlDataSource = New DevExpress.DataAccess.Sql.SqlDataSource(connectionParameters)
        Dim customSqlQuery1 As New DevExpress.DataAccess.Sql.CustomSqlQuery()
        customSqlQuery1.Name = "CustomSqlQuery"
        customSqlQuery1.Sql = sqls

        sqlDataSource1.Queries.Add(customSqlQuery1)
        rp.DataSource = sqlDataSource1

        ' The list report copies GridView1's filter, as the slip report copies GridView2's.
        rp.FilterString = GridView1.ActiveFilterString
        rp.DataMember = "CustomSqlQuery"
        rp.CreateDocument()
        'Hien thi bao cao
        Dim in_ As New frmIn()
        in_.Text = "In danh sách phiếu bán hàng"
        in_.DocumentViewer1.DocumentSource = rp
        in_.ShowDialog()
        frmFlash.Close()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' A return slip may not use index 0, which the message names as debt; it is forced to index 1.
    ''' Tinhno runs after the correction, so it sees the final payment method.
    ''' </summary>
    Private Sub cobHTTT_LostFocus(sender As Object, e As EventArgs) Handles cobHTTT.LostFocus
        If rdoTrahang.Checked Then
            ' This only fires when focus leaves the combo, so a value changed without focusing it
            ' is not checked here.
            If cobHTTT.SelectedIndex = 0 Then
                MsgBox("Phiếu trả hàng không thể chọn hình thức là công nợ", MsgBoxStyle.OkOnly)
                cobHTTT.SelectedIndex = 1
                cobHTTT.Focus()
            End If
        End If
        Tinhno()
    End Sub

    ''' <summary>
    ''' A sale defaults to index 0 and a return to index 1, the same index the LostFocus rule
    ''' forces. Tinhno is then called again for the new type.
    ''' </summary>
    Private Sub rdoBanhang_Click(sender As Object, e As EventArgs) Handles rdoBanhang.Click
        cobHTTT.SelectedIndex = 0
        Tinhno()
    End Sub

    Private Sub rdoTrahang_Click(sender As Object, e As EventArgs) Handles rdoTrahang.Click
        cobHTTT.SelectedIndex = 1
        Tinhno()
    End Sub

    Private Sub rdoBanhang_KeyDown(sender As Object, e As KeyEventArgs) Handles rdoBanhang.KeyDown
        ' Pressing Enter on either slip-type radio moves focus to the slip number field.
        If e.KeyCode = Keys.Enter Then
            txtSophieu.Focus()
        End If
    End Sub

    Private Sub rdoTrahang_KeyDown(sender As Object, e As KeyEventArgs) Handles rdoTrahang.KeyDown
        If e.KeyCode = Keys.Enter Then
            txtSophieu.Focus()
        End If
    End Sub
End Class
