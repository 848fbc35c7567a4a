Imports DevExpress.Utils
Imports DevExpress.XtraGrid.Views.Base

''' <summary>
''' Receipts of money a customer pays on their debt. Each receipt has a matching tbl_congnoban row
''' (no new debt, no deduction) dated as the receipt, so the debt statement shows it. A receipt
''' can be edited or deleted only while no later debt row of its customer exists.
''' </summary>
Public Class frmPhieuthuNo
    ''' <summary>
    ''' True only while a new receipt is being entered. cmdLuu uses it to choose between INSERT and
    ''' UPDATE, and MoText uses it to unlock the customer code.
    ''' </summary>
    Dim moi As Boolean
    ''' <summary>
    ''' Grid row last shown. cmdBoqua shows it again to restore the stored values after a cancelled
    ''' entry.
    ''' </summary>
    Dim indext As Integer
    ''' <summary>
    ''' Text written into tbl_nhatky for the save or delete. It is rebuilt from the fields each
    ''' time.
    ''' </summary>
    Dim strcapnhatmoi As String
    Dim kn As New ClassKetnoi
    ' The receipt's date before an edit: its debt row is found by it.
    Dim ngaysua As Date

    ''' <summary>
    ''' True opens the entry fields and locks the list and filter panel, so the focused receipt
    ''' cannot change mid-edit. The customer code opens only for a new receipt, because an existing
    ''' receipt's debt row is keyed by customer and date.
    ''' </summary>
    Private Sub MoText(ByVal gt As Boolean)
        dNgaylap.Enabled = gt
        txtMaKH.Enabled = gt And moi
        txtDatra.Enabled = gt
        txtGhichu.Enabled = gt
        PanelControl2.Enabled = Not gt
        gv1.Enabled = Not gt
    End Sub

    ''' <summary>Arguments in order: new, save, cancel, delete, edit, print.</summary>
    Private Sub MoButton(ByVal m As Boolean, ByVal l As Boolean, ByVal bq As Boolean, ByVal x As Boolean, ByVal s As Boolean, ByVal i As Boolean)
        cmdMoi.Enabled = m
        cmdLuu.Enabled = l
        cmdBoqua.Enabled = bq
        cmdXoa.Enabled = x
        cmdSua.Enabled = s
        cmdIn.Enabled = i
    End Sub

    ''' <summary>Shows the receipt at row i of the list, or clears the fields when there is none.</summary>
    Private Sub HienPhieu(ByVal i As Integer)
        ' The else branch handles both the -1 passed by cmdMoi_Click and the 0 passed by LoadPhieu
        ' when the list is empty.
        If i >= 0 And i < GridView1.RowCount Then
            txtSophieu.Text = GridView1.GetRowCellValue(i, "Số phiếu")
            dNgaylap.EditValue = GridView1.GetRowCellValue(i, "Ngày lập")
            txtMaKH.Text = GridView1.GetRowCellValue(i, "Mã KH")
            txtTenKH.Text = GridView1.GetRowCellValue(i, "Khách hàng")
            txtNocu.EditValue = GridView1.GetRowCellValue(i, "Nợ cũ")
            txtDatra.EditValue = GridView1.GetRowCellValue(i, "Đã trả")
            txtConno.EditValue = GridView1.GetRowCellValue(i, "Còn nợ")
            ' Concatenating with "" turns a null note into empty text.
            txtGhichu.Text = GridView1.GetRowCellValue(i, "Ghi chú") & ""
            ' A shown receipt enables new, delete, edit and print. Save and cancel stay off until
            ' an entry starts.
            MoButton(True, False, False, True, True, True)
        Else
            txtSophieu.Text = ""
            dNgaylap.EditValue = Nothing
            txtMaKH.Text = ""
            txtNocu.EditValue = 0
            txtDatra.EditValue = 0
            txtConno.EditValue = 0
            txtGhichu.Text = ""
            MoButton(True, False, False, False, False, False)
        End If
    End Sub

    Private Sub LoadPhieu()
        ' When the customer filter is empty, @p0 = N'' is true, so every customer is listed.
        Dim Query As String = "SELECT p.sophieu AS [Số phiếu], p.ngaylap AS [Ngày lập], kh.makh AS [Mã KH], kh.tenkh AS [Khách hàng], p.nocu AS [Nợ cũ], p.datra AS [Đã trả], p.conno AS [Còn nợ], p.ghichu AS [Ghi chú] FROM dbo.tbl_phieuthu AS p INNER JOIN dbo.tbl_khachhang AS kh ON p.makh = kh.makh WHERE (@p0 = N'' OR p.makh = @p0)"
        ' The range runs from the start of the first day to the end of the last one; empty boxes list all days.
        If dTungay.Text <> "" And dDenngay.Text <> "" Then
            If dTungay.EditValue > dDenngay.EditValue Then
                MsgBox("Từ ngày đến ngày không hợp lệ")
                dTungay.Focus()
                Return
            End If
            ' Example: a range of 01/03 to 05/03 gives @p1 = 01/03 and @p2 = 06/03. The strict <
            ' keeps every receipt of 05/03, whatever its time.
            Query &= " AND p.ngaylap >= @p1 AND p.ngaylap < @p2"
        End If
        ' @p1 and @p2 are always passed, with today's date standing in for an empty box. They only
        ' take effect when the date clause was appended.
        Dim dt_table As DataTable = kn.ChaySql(Query & " ORDER BY [Ngày lập] DESC", txtMakhT.Text, If(dTungay.EditValue, Now.Date), DateAdd(DateInterval.Day, 1, If(dDenngay.EditValue, Now.Date)))
        gv1.DataSource = New DataView(dt_table)
        ' Columns are addressed by position, so they must follow the SELECT order: 1 is the date,
        ' 4 to 6 are the debt amounts, and 5 (amount paid) is summed. Reordering the SELECT
        ' changes these formats.
        GridView1.Columns(1).DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"
        GridView1.Columns(1).DisplayFormat.FormatType = FormatType.Custom
        For i As Integer = 4 To 6
            GridView1.Columns(i).DisplayFormat.FormatString = "n0"
            GridView1.Columns(i).DisplayFormat.FormatType = FormatType.Custom
        Next
        GridView1.Columns(5).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns(5).SummaryItem.DisplayFormat = "{0:n0}"
        GridView1.BestFitColumns()
        ' After each reload the newest receipt is focused and shown. On an empty list HienPhieu
        ' clears the fields.
        indext = 0
        GridView1.FocusedRowHandle = 0
        HienPhieu(0)
    End Sub

    Private Sub frmPhieuthuNo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ts_fontName <> "" Then Me.Font = ts_myFont
        MoText(False)
        LoadPhieu()
    End Sub

    Private Sub GridView1_FocusedRowChanged(ByVal sender As Object, ByVal e As FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged
        ' cmdMoi is disabled during an entry, so a focus change then cannot overwrite the fields
        ' being edited.
        If GridView1.FocusedRowHandle >= 0 And cmdMoi.Enabled = True Then
            indext = GridView1.FocusedRowHandle
            HienPhieu(indext)
        End If
    End Sub

    Private Sub cmdXem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdXem.Click
        LoadPhieu()
    End Sub

    ''' <summary>
    ''' Enter on an empty customer code opens the customer picker; on leaving, the code is looked
    ''' up. The receipt form also takes the customer's running debt: the latest tbl_congnoban row.
    ''' </summary>
    Private Sub txtMaKH_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMaKH.KeyDown, txtMakhT.KeyDown
        ' Handles both the receipt's code box and the filter's code box. maloaichon is cleared
        ' first and read back after the picker closes, so a cancelled pick leaves the box empty.
        If e.KeyCode = Keys.Enter Then
            If sender.Text = "" Then
                bienchonloai = "phieuthuno"
                maloaichon = ""
                Dim fkh As New frmKhachhang
                fkh.ShowDialog()
                sender.Text = maloaichon
            End If
            ' Enter moves on to the amount paid, or to the list button for the filter box.
            If sender Is txtMaKH Then txtDatra.Focus() Else cmdXem.Focus()
        End If
    End Sub

    Private Sub txtMaKH_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMaKH.Leave, txtMakhT.Leave
        ' Chooses the name box that pairs with the code box that was left.
        Dim ten As DevExpress.XtraEditors.TextEdit = If(sender Is txtMaKH, txtTenKH, txtTenKHT)
        ' TextChanged clears the name on any edit, so a name still present means this code was
        ' already looked up and the query is skipped.
        If sender.Text = "" Or ten.Text <> "" Then Exit Sub
        Dim kh As DataTable = kn.ChaySql("SELECT makh, tenkh FROM dbo.tbl_khachhang WHERE makh=@p0", sender.Text)
        If kh.Rows.Count = 0 Then
            MsgBox("Không tìm thấy khách hàng có mã số: " & sender.Text)
            sender.Text = ""
            sender.Focus()
            Exit Sub
        End If
        ' The stored code is written before the name, because writing a different code fires
        ' TextChanged, which would wipe a name set earlier.
        sender.Text = kh.Rows(0)(0)
        ten.Text = kh.Rows(0)(1)
        If sender Is txtMaKH Then
            ' Old debt is the remaining debt on the customer's latest debt row, or 0 when there is
            ' none. Example: latest row 500,000 and payment 200,000 give 300,000 remaining.
            Dim no As DataTable = kn.ChaySql("SELECT TOP 1 conno FROM dbo.tbl_congnoban WHERE makh=@p0 ORDER BY ngayps DESC", txtMaKH.Text)
            txtNocu.EditValue = If(no.Rows.Count = 0, 0, no.Rows(0)(0))
            txtConno.EditValue = txtNocu.EditValue - txtDatra.EditValue
        End If
    End Sub

    ''' <summary>A changed code drops the name shown for the old one.</summary>
    Private Sub txtMaKH_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMaKH.TextChanged, txtMakhT.TextChanged
        ' This clearing is why txtMaKH_Leave sets the name only after the code.
        If sender Is txtMaKH Then txtTenKH.Text = "" Else txtTenKHT.Text = ""
    End Sub

    Private Sub txtDatra_EditValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDatra.EditValueChanged
        ' Only while Save is enabled, so HienPhieu filling fields during browsing keeps the stored
        ' remaining debt instead of recomputing it.
        If cmdLuu.Enabled Then txtConno.EditValue = txtNocu.EditValue - txtDatra.EditValue
    End Sub

    Private Sub cmdMoi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMoi.Click
        moi = True
        HienPhieu(-1)
        ' The number is reserved before the customer is picked, and TextRong rejects the save if
        ' it is empty.
        txtSophieu.Text = kn.NextId("tbl_phieuthu", "sophieu", 5)
        ' Now keeps the time of day. The debt row is later found by customer and this exact
        ' date-time.
        dNgaylap.EditValue = Now
        MoText(True)
        MoButton(False, True, True, False, False, False)
        txtMaKH.Focus()
    End Sub

    ''' <summary>
    ''' Returns True after showing the message for the first missing item, and focusing its field
    ''' where there is one. Requiring the name as well ensures the code was actually looked up. Val
    ''' makes an empty or zero amount fail the check.
    ''' </summary>
    Private Function TextRong() As Boolean
        If txtSophieu.Text = "" Then
            MsgBox("Chưa có số phiếu")
            Return True
        End If
        If dNgaylap.Text = "" Then
            MsgBox("Chưa có ngày lập")
            dNgaylap.Focus()
            Return True
        End If
        If txtMaKH.Text = "" Or txtTenKH.Text = "" Then
            MsgBox("Chưa có mã khách hàng")
            txtMaKH.Focus()
            Return True
        End If
        If Val(txtDatra.EditValue) <= 0 Then
            MsgBox("Chưa có số tiền trả")
            txtDatra.Focus()
            Return True
        End If
        Return False
    End Function

    Private Sub cmdLuu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLuu.Click
        If TextRong() Then Exit Sub
        ' Taken once, so the receipt row, the debt row and the later-row check all use the same
        ' instant.
        Dim ngay As Date = dNgaylap.EditValue
        strcapnhatmoi = "Số phiếu: " & txtSophieu.Text & "; Ngày lập: " & dNgaylap.Text & "; Nợ cũ: " & FormatNumber(txtNocu.EditValue, 0) & "; Đã trả: " & FormatNumber(txtDatra.EditValue, 0) & "; Còn nợ: " & FormatNumber(txtConno.EditValue, 0) & "; Khách hàng: " & txtTenKH.Text & "; Ghi chú: " & txtGhichu.Text
        If moi Then
            ' The running debt is taken from the latest debt row, so a receipt may not go before it.
            If kn.ChaySql("SELECT ngayps FROM dbo.tbl_congnoban WHERE makh=@p0 AND ngayps>=@p1", txtMaKH.Text, ngay).Rows.Count > 0 Then
                MsgBox("Không thể thêm phiếu thu nợ có ngày giờ lập phiếu < ngày giờ của phiếu sau cùng đang tồn tại")
                dNgaylap.Focus()
                Exit Sub
            End If
            ' Three writes in order: the receipt, then its debt row (no new debt, no deduction,
            ' carrying the same old, paid and remaining amounts), then the log entry.
            kn.ChaySql("INSERT INTO tbl_phieuthu (sophieu, ngaylap, nocu, datra, conno, ghichu, makh) VALUES (@p0, @p1, @p2, @p3, @p4, @p5, @p6)", txtSophieu.Text, ngay, txtNocu.EditValue, txtDatra.EditValue, txtConno.EditValue, txtGhichu.Text, txtMaKH.Text)
            kn.ChaySql("INSERT INTO tbl_congnoban (ngayps, makh, psno, truno, nocu, datra, conno) VALUES (@p0, @p1, 0, 0, @p2, @p3, @p4)", ngay, txtMaKH.Text, txtNocu.EditValue, txtDatra.EditValue, txtConno.EditValue)
            kn.ChaySql("INSERT INTO tbl_nhatky VALUES (@p0, N'Thêm mới phiếu thu nợ', @p1)", Now, strcapnhatmoi)
        Else
            ' An edit changes date, amount paid, remaining debt and note only. Old debt and
            ' customer stay as saved.
            kn.ChaySql("UPDATE tbl_phieuthu SET ngaylap=@p0, datra=@p1, conno=@p2, ghichu=@p3 WHERE sophieu=@p4", ngay, txtDatra.EditValue, txtConno.EditValue, txtGhichu.Text, txtSophieu.Text)
            ' The debt row is located by ngaysua, the date before the edit, and moved to the new
            ' date with the new amounts.
            kn.ChaySql("UPDATE tbl_congnoban SET ngayps=@p0, datra=@p1, conno=@p2 WHERE makh=@p3 AND ngayps=@p4", ngay, txtDatra.EditValue, txtConno.EditValue, txtMaKH.Text, ngaysua)
            kn.ChaySql("INSERT INTO tbl_nhatky VALUES (@p0, N'Cập nhật thông tin phiếu thu nợ', @p1)", Now, strcapnhatmoi)
        End If
        MsgBox(If(moi, "Lưu thành công", "Sửa thành công"))
        ' Leaving entry mode before LoadPhieu matters: the reload refocuses the grid, and fields
        ' reopen only through new or edit.
        moi = False
        MoText(False)
        LoadPhieu()
        cmdMoi.Focus()
    End Sub

    ''' <summary>
    ''' Restores the shown receipt's stored values and its browse buttons. A new receipt that was
    ''' never saved disappears.
    ''' </summary>
    Private Sub cmdBoqua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBoqua.Click
        moi = False
        MoText(False)
        HienPhieu(indext)
    End Sub

    ''' <summary>
    ''' True when a later debt row (sale or receipt) of the customer exists: only the latest receipt
    ''' may change, because the rows after it start from its remaining debt.
    ''' </summary>
    Private Function CoPhieuSau() As Boolean
        ' Runs before edit mode starts, so dNgaylap still holds the stored date. The strict >
        ' keeps the receipt's own debt row from counting.
        Return kn.ChaySql("SELECT ngayps FROM dbo.tbl_congnoban WHERE makh=@p0 AND ngayps>@p1", txtMaKH.Text, dNgaylap.EditValue).Rows.Count > 0
    End Function

    Private Sub cmdXoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdXoa.Click
        If txtSophieu.Text = "" Then
            MsgBox("Chưa chọn phiếu thu nợ cần xóa")
        ElseIf CoPhieuSau() Then
            MsgBox("Chỉ được phép xóa phiếu thu nợ sau cùng")
        ElseIf MsgBoxResult.Yes = MsgBox("Bạn có chắc xóa phiếu thu nợ này không?", MsgBoxStyle.YesNo) Then
            ' The log entry is written before both rows are deleted. The debt row is identified by
            ' the customer and the receipt's date.
            strcapnhatmoi = "Số phiếu: " & txtSophieu.Text & "; Ngày lập: " & dNgaylap.Text & "; Nợ cũ: " & FormatNumber(txtNocu.EditValue, 0) & "; Đã trả: " & FormatNumber(txtDatra.EditValue, 0) & "; Còn nợ: " & FormatNumber(txtConno.EditValue, 0) & "; Khách hàng: " & txtTenKH.Text
            kn.ChaySql("INSERT INTO tbl_nhatky VALUES (@p0, N'Xóa phiếu thu nợ', @p1)", Now, strcapnhatmoi)
            kn.ChaySql("DELETE FROM tbl_phieuthu WHERE sophieu=@p0", txtSophieu.Text)
            kn.ChaySql("DELETE FROM tbl_congnoban WHERE makh=@p0 AND ngayps=@p1", txtMaKH.Text, dNgaylap.EditValue)
            LoadPhieu()
            cmdMoi.Focus()
        End If
    End Sub

    Private Sub cmdSua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSua.Click
        If txtSophieu.Text = "" Then
            MsgBox("Chưa chọn phiếu thu nợ cần sửa")
        ElseIf CoPhieuSau() Then
            MsgBox("Chỉ được phép sửa phiếu thu nợ sau cùng")
        Else
            ' Kept because the user may change the date, and cmdLuu still needs the old one to
            ' find the debt row.
            ngaysua = dNgaylap.EditValue
            moi = False
            MoText(True)
            MoButton(False, True, True, False, False, False)
            txtDatra.Focus()
        End If
    End Sub

    ''' <summary>Prints the shown receipt through rpPhieuThuNo, its header labels set as the sales slip's are.</summary>
    Private Sub cmdIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdIn.Click
        If txtSophieu.Text = "" Then
            MsgBox("Chưa chọn phiếu cần in", MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' nhanflash is the splash message. DoEvents lets the splash paint before the slow report
        ' work blocks the thread.
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        Dim rp As New rpPhieuThuNo
        rp.lblDonvi.Text = ts_tendonvi
        rp.lblDiachi.Text = ts_diachidonvi
        ' The customer line also carries the address, which the form itself does not show. An
        ' unknown code leaves the line with just its label.
        Dim kh As DataTable = kn.ChaySql("SELECT tenkh, diachi FROM dbo.tbl_khachhang WHERE makh=@p0", txtMaKH.Text)
        rp.lblKhachHang.Text = "Khách hàng: " & If(kh.Rows.Count > 0, kh.Rows(0)(0) & " (Địa chỉ: " & kh.Rows(0)(1) & ")", "")
        ' The print date is spelled out as day, month and year, and the time is dropped.
        rp.lblNgayin.Text = "Ngày " & Now.Date.Day & " tháng " & Now.Date.Month & " năm " & Now.Date.Year
        rp.lblSophieu.Text = "Số: " & txtSophieu.Text
        rp.lblNgaylap.Text = "Ngày lập: " & dNgaylap.Text
        ' The report's own query; the receipt is picked by the report filter, not by the SQL.
        Dim connectionParameters As New DevExpress.DataAccess.ConnectionParameters.MsSqlConnectionParameters(servername, databasename, taikhoankn, matkhaukn, DevExpress.DataAccess.ConnectionParameters.MsSqlAuthorizationType.SqlServer)
        Dim sqlDataSource1 As New DevExpress.DataAccess.Sql.SqlDataSource(connectionParameters)
        Dim customSqlQuery1 As New DevExpress.DataAccess.Sql.CustomSqlQuery()
        customSqlQuery1.Name = "CustomSqlQuery"
        customSqlQuery1.Sql = "SELECT sophieu, ngaylap, nocu, datra, conno, ghichu, makh FROM dbo.tbl_phieuthu"
        sqlDataSource1.Queries.Add(customSqlQuery1)
        rp.DataSource = sqlDataSource1
        rp.DataMember = "CustomSqlQuery"
        ' Quotes are doubled so a receipt number containing an apostrophe stays inside the filter
        ' literal.
        rp.FilterString = "[sophieu] = '" & Replace(txtSophieu.Text, "'", "''") & "'"
        ' Pages are built before the viewer opens. The splash closes only after the viewer dialog
        ' is dismissed.
        rp.CreateDocument()
        Dim in_ As New frmIn()
        in_.Text = "In phiếu thu nợ"
        in_.DocumentViewer1.DocumentSource = rp
        in_.ShowDialog()
        frmFlash.Close()
        Application.DoEvents()
    End Sub

    Private Sub cmdThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdThoat.Click
        Me.Close()
    End Sub
End Class
