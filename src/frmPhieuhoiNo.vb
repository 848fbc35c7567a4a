Imports System.Data.SqlClient
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.Utils

''' <summary>
''' Loan vouchers (tbl_phieuhoi). A voucher can be edited or deleted only while it has no payment in
''' tbl_giaodichtienhoi; payments are made in frmPhieuGiaodich.
''' </summary>
Public Class frmPhieuhoiNo
    ''' <summary>
    ''' Both are replaced on every LoadPhieu call, and the grid shows a DataView over dt_table, so
    ''' rows read through GridView1 come from the latest fill.
    ''' </summary>
    Dim dt_table As New DataTable
    Dim dt_adapter As New SqlDataAdapter
    ''' <summary>
    ''' The flags pick cmdLuu's path: moi inserts and sua updates. cmdMoi and cmdSua each set one
    ''' and clear the other, and save and cancel clear both, so at most one is True and both False
    ''' means browsing.
    ''' </summary>
    Dim moi, sua As Boolean
    ''' <summary>
    ''' Grid row handle of the voucher shown in the fields. LoadDong reads it, the row events set
    ''' it, and LoadPhieu falls back to 0 when it no longer points at a row.
    ''' </summary>
    Dim indext As Integer
    Dim strcapnhatmoi, makhcu As String
#Region "Chức năng"
    ''' <summary>
    ''' Applies the shared font when one is set, then lays out the buttons.
    ''' </summary>
    Private Sub SetFont()
        If ts_fontName <> "" Then
            Me.Font = ts_myFont
            gv1.Font = ts_myFont
            GridView1.Appearance.HeaderPanel.Font = ts_myFont
            GridView1.Appearance.Row.Font = ts_myFont
            GridView1.Appearance.FooterPanel.Font = New Font(ts_fontName, ts_fontsize, FontStyle.Bold)
            For Each c As Control In PanelControl1.Controls
                c.Font = ts_myFont
            Next
        End If
        ' Each button starts where the previous one ends, in the order new, save, cancel, delete,
        ' edit, exit, so the row stays contiguous whatever widths the buttons end up with.
        cmdLuu.Left = cmdMoi.Left + cmdMoi.Width
        cmdBoqua.Left = cmdLuu.Left + cmdLuu.Width
        cmdXoa.Left = cmdBoqua.Left + cmdBoqua.Width
        cmdSua.Left = cmdXoa.Left + cmdXoa.Width
        cmdThoat.Left = cmdSua.Left + cmdSua.Width
    End Sub
    ''' <summary>
    ''' The auto-filter row is shown only while the fields are locked, so the list cannot be
    ''' filtered in the middle of an entry.
    ''' </summary>
    Private Sub MoText(ByVal gt As Boolean)
        dNgaylap.Enabled = gt
        txtTienhoi.Enabled = gt
        txtMaKH.Enabled = gt
        txtGhichu.Enabled = gt
        GridView1.OptionsView.ShowAutoFilterRow = Not gt
    End Sub
    Private Sub XoaText()
        txtSophieu.Text = ""
        dNgaylap.Text = ""
        ' The amount is reset to 0 rather than left blank, so TextRong's positive-amount check
        ' rejects a voucher whose amount was never entered.
        txtTienhoi.EditValue = 0
        txtMaKH.Text = ""
        txtTenKH.Text = ""
        txtGhichu.Text = ""
    End Sub
    ''' <summary>
    ''' Argument order is new, save, cancel, delete, edit.
    ''' </summary>
    Private Sub MoButton(ByVal m As Boolean, ByVal l As Boolean, ByVal bq As Boolean, ByVal x As Boolean, ByVal s As Boolean)
        cmdMoi.Enabled = m
        cmdLuu.Enabled = l
        cmdBoqua.Enabled = bq
        cmdXoa.Enabled = x
        cmdSua.Enabled = s
    End Sub
    ''' <summary>
    ''' Checks the fields in order and stops at the first gap, showing its message and focusing that
    ''' field. txtSophieu gets no focus because it is filled by cmdMoi or LoadDong and MoText never
    ''' enables it.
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
        If txtMaKH.Text = "" Then
            MsgBox("Chưa có khách hàng")
            txtMaKH.Focus()
            Return True
        End If
        If txtTienhoi.EditValue <= 0 Then
            MsgBox("Chưa có số tiền hỏi")
            txtTienhoi.Focus()
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' True, with a message, when the voucher already has a payment and so can no longer change.
    ''' </summary>
    Private Function CoDonglai() As Boolean
        Dim kn As New ClassKetnoi
        ' ChaySql binds the extra argument to @p0, and any row in tbl_giaodichtienhoi pointing at
        ' this voucher number counts as a payment.
        If kn.ChaySql("select sophieu from tbl_giaodichtienhoi where sophieuhoi=@p0", txtSophieu.Text).Rows.Count > 0 Then
            MsgBox("Phiếu hỏi đã có phiếu đóng lãi, không thể sửa hoặc xóa")
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' Runs sql with the voucher's values as parameters, then logs thaotac in tbl_nhatky. Interest is
    ''' counted from the loan date; a new voucher owes no interest yet and is open (trangthai 0).
    ''' </summary>
    Private Sub GhiPhieu(ByVal sql As String, ByVal thaotac As String)
        ' One connection runs the voucher statement and then the log insert, in that order.
        Dim kn As New ClassKetnoi
        Using cn As New SqlConnection(connectstring)
            cn.Open()
            ' Both statements receive the full parameter set, so whichever of the insert, update
            ' or delete statements is passed finds every name it uses.
            For Each st In {sql, "insert into tbl_nhatky values(@ngay, @thaotac, @noidung)"}
                Dim cmd As New SqlCommand(st, cn)
                cmd.Parameters.AddWithValue("@sophieu", txtSophieu.Text)
                ' The loan date keeps its time of day, but the interest date is stored as the date
                ' only.
                cmd.Parameters.AddWithValue("@ngaylap", kn.FortmatNgayMMDDYYHHMMSS(dNgaylap.EditValue))
                cmd.Parameters.AddWithValue("@tienhoi", CStr(txtTienhoi.EditValue))
                cmd.Parameters.AddWithValue("@makh", txtMaKH.Text)
                cmd.Parameters.AddWithValue("@ngaytinhlai", kn.FortmatNgayMMDDYY(dNgaylap.EditValue))
                cmd.Parameters.AddWithValue("@ghichu", txtGhichu.Text)
                cmd.Parameters.AddWithValue("@ngay", kn.FortmatNgayMMDDYYHHMMSS(Now))
                cmd.Parameters.AddWithValue("@thaotac", thaotac)
                cmd.Parameters.AddWithValue("@noidung", strcapnhatmoi)
                cmd.ExecuteNonQuery()
            Next
        End Using
    End Sub
    ''' <summary>
    ''' Copies row indext into the fields by the captions that LoadPhieu's query gives the columns,
    ''' then enables new, delete and edit.
    ''' </summary>
    Private Sub LoadDong()
        txtSophieu.Text = GridView1.GetRowCellValue(indext, "Số phiếu")
        dNgaylap.EditValue = GridView1.GetRowCellValue(indext, "Ngày lập")
        txtTienhoi.EditValue = GridView1.GetRowCellValue(indext, "Tiền hỏi")
        txtMaKH.Text = GridView1.GetRowCellValue(indext, "Mã KH")
        txtTenKH.Text = GridView1.GetRowCellValue(indext, "Khách hàng")
        txtGhichu.Text = GridView1.GetRowCellValue(indext, "Ghi chú")
        MoButton(True, False, False, True, True)
    End Sub
    ''' <summary>
    ''' Refills the whole list from the database behind a splash form, formats the columns and shows
    ''' row indext.
    ''' </summary>
    Private Sub LoadPhieu()
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        ' DoEvents lets the splash form paint before the blocking fill starts.
        Application.DoEvents()
        Dim Query As String = "SELECT p.sophieu AS [Số phiếu], p.ngaylap AS [Ngày lập], tienhoi as [Tiền hỏi], kh.makh AS [Mã KH], kh.tenkh AS [Khách hàng], p.ngaytinhlai AS [Ngày tính lãi], nolai as [Nợ lãi], p.ghichu as [Ghi chú], p.trangthai as [TT] FROM dbo.tbl_phieuhoi AS p INNER JOIN dbo.tbl_khachhang AS kh ON p.makh = kh.makh ORDER BY [Ngày lập] DESC"
        dt_adapter = New SqlDataAdapter(Query, connectstring)
        dt_table = New DataTable("tbl_phieuhoi")
        dt_adapter.Fill(dt_table)
        gv1.DataSource = New DataView(dt_table)
        ' Column indexes follow the SELECT: 0 number, 1 date, 2 amount, 3 customer code, 4
        ' customer, 5 interest date, 6 interest owed, 7 note, 8 status. The loop covers all nine.
        For i = 0 To 8
            GridView1.Columns(i).OptionsFilter.AutoFilterCondition = AutoFilterCondition.Contains
        Next
        GridView1.Columns(1).DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"
        GridView1.Columns(1).DisplayFormat.FormatType = FormatType.Custom
        GridView1.Columns(2).DisplayFormat.FormatString = "n0"
        GridView1.Columns(2).DisplayFormat.FormatType = FormatType.Custom
        GridView1.Columns(5).DisplayFormat.FormatString = "dd/MM/yyyy"
        GridView1.Columns(5).DisplayFormat.FormatType = FormatType.Custom
        GridView1.Columns(6).DisplayFormat.FormatString = "n0"
        GridView1.Columns(6).DisplayFormat.FormatType = FormatType.Custom
        GridView1.Columns(2).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns(2).SummaryItem.DisplayFormat = "{0:n0}"
        ' The customer code and status columns are hidden but stay in the view, so LoadDong can
        ' still read "Mã KH" by name.
        GridView1.Columns(3).Visible = False
        GridView1.Columns(8).Visible = False
        If GridView1.RowCount > 0 Then
            ' For example, after the last of 5 rows (indext 4) is deleted, RowCount is 4, so
            ' indext falls back to 0.
            If indext < 0 Or indext > GridView1.RowCount - 1 Then
                indext = 0
            End If
            GridView1.Focus()
            GridView1.FocusedRowHandle = indext
            ' LoadDong is called directly because during a save cmdMoi is still disabled, so
            ' FocusedRowChanged skips loading the row.
            LoadDong()
        Else
            XoaText()
            MoButton(True, False, False, False, False)
        End If
        GridView1.BestFitColumns()
        frmFlash.Close()
        Application.DoEvents()
    End Sub
#End Region
#Region "Sự kiện"
    Private Sub frmPhieuhoiNo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFont()
        moi = False
        sua = False
        MoText(False)
        LoadPhieu()
        cmdMoi.Select()
    End Sub
    ''' <summary>
    ''' Clears and unlocks the fields, leaves only save and cancel enabled, and takes the next
    ''' voucher number from ClassKetnoi.NextIdN.
    ''' </summary>
    Private Sub cmdMoi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMoi.Click
        MoText(True)
        XoaText()
        MoButton(False, True, True, False, False)
        Dim clskn As New ClassKetnoi
        txtSophieu.Text = clskn.NextIdN("tbl_phieuhoi", "sophieu", 5)
        dNgaylap.EditValue = Now
        txtMaKH.Focus()
        moi = True
        sua = False
    End Sub
    Private Sub cmdLuu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLuu.Click
        If TextRong() Then
            Exit Sub
        End If
        ' The log text is built before GhiPhieu because GhiPhieu reads strcapnhatmoi for its log
        ' row.
        strcapnhatmoi = "Số phiếu: " & txtSophieu.Text & "; Ngày lập: " & dNgaylap.Text & "; Tiền hỏi: " & FormatNumber(txtTienhoi.EditValue, 0) & "; Mã KH: " & txtMaKH.Text & "; Ghi chú: " & txtGhichu.Text
        If moi Then
            GhiPhieu("insert into tbl_phieuhoi values(@sophieu, @ngaylap, @tienhoi, @makh, @ngaytinhlai, 0, @ghichu, 0)", "Thêm mới phiếu hỏi")
            ' cmdMoi dates a new voucher now and the list puts the newest date first, so row 0 is
            ' where it is expected to appear.
            indext = 0
            LoadPhieu()
            MsgBox("Lưu thành công")
        ElseIf sua Then
            GhiPhieu("update tbl_phieuhoi set ngaylap=@ngaylap, tienhoi=@tienhoi, makh=@makh, ngaytinhlai=@ngaytinhlai, ghichu=@ghichu where sophieu=@sophieu", "Cập nhật thông tin phiếu hỏi")
            ' indext is kept, so after an update the same row handle is shown again.
            LoadPhieu()
            MsgBox("Sửa thành công")
        End If
        MoText(False)
        moi = False
        sua = False
        cmdMoi.Focus()
    End Sub
    ''' <summary>
    ''' Drops the typed values by reloading row indext from the grid. This also applies to an
    ''' unsaved new voucher, which never reached the list.
    ''' </summary>
    Private Sub cmdBoqua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBoqua.Click
        MoText(False)
        moi = False
        sua = False
        If GridView1.RowCount > 0 Then
            LoadDong()
        Else
            XoaText()
            MoButton(True, False, False, False, False)
        End If
    End Sub
    Private Sub cmdXoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdXoa.Click
        If txtSophieu.Text = "" Then
            MsgBox("Chưa chọn phiếu hỏi")
        ElseIf Not CoDonglai() Then
            If MsgBoxResult.Yes = MsgBox("Bạn có chắc xóa phiếu hỏi này không?", MsgBoxStyle.YesNo) Then
                strcapnhatmoi = "Số phiếu: " & txtSophieu.Text & "; Ngày lập: " & dNgaylap.Text & "; Tiền hỏi: " & FormatNumber(txtTienhoi.EditValue, 0) & "; Mã KH: " & txtMaKH.Text & "; Ghi chú: " & txtGhichu.Text
                ' GhiPhieu runs the delete first and then writes the log row built just above.
                GhiPhieu("delete from tbl_phieuhoi where sophieu=@sophieu", "Xóa phiếu hỏi")
                LoadPhieu()
                cmdMoi.Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' The voucher number stays locked, so the update's where clause keys on the number shown when
    ''' editing began.
    ''' </summary>
    Private Sub cmdSua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSua.Click
        If txtSophieu.Text = "" Then
            MsgBox("Chưa chọn phiếu hỏi")
        ElseIf Not CoDonglai() Then
            MoText(True)
            MoButton(False, True, True, False, False)
            dNgaylap.Focus()
            moi = False
            sua = True
        End If
    End Sub
    Private Sub cmdThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdThoat.Click
        Me.Close()
    End Sub
    Private Sub GridView1_RowClick(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Grid.RowClickEventArgs) Handles GridView1.RowClick
        ' A disabled cmdMoi marks a new or edit entry in progress, so clicking a row then does not
        ' overwrite the fields being typed.
        If GridView1.FocusedRowHandle >= 0 And cmdMoi.Enabled = True Then
            indext = GridView1.FocusedRowHandle
            LoadDong()
        End If
    End Sub
    Private Sub GridView1_FocusedRowChanged(ByVal sender As Object, ByVal e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged
        If GridView1.FocusedRowHandle >= 0 And cmdMoi.Enabled = True Then
            indext = GridView1.FocusedRowHandle
            LoadDong()
        End If
    End Sub
    Private Sub txtMaKH_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMaKH.Enter
        makhcu = txtMaKH.Text
        ' Clears the picker result so that a code from an earlier pick is not reused.
        maloaichon = ""
    End Sub
    ''' <summary>
    ''' Enter on an empty code opens the customer picker, as in frmPhieuGiaodich.
    ''' </summary>
    Private Sub txtMaKH_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMaKH.KeyDown
        If e.KeyCode = Keys.Enter Then
            If txtMaKH.Text = "" Then
                bienchonloai = "phieuhoino"
                Dim fkh As New frmKhachhang
                fkh.StartPosition = FormStartPosition.CenterScreen
                fkh.ShowDialog()
                ' The code and name are read back from maloaichon and tenloaichon after the picker
                ' closes. maloaichon was cleared in txtMaKH_Enter.
                txtMaKH.Text = maloaichon
                txtTenKH.Text = tenloaichon
            End If
            txtTienhoi.Focus()
        End If
    End Sub
    Private Sub txtMaKH_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMaKH.Leave
        ' The lookup runs only for a non-empty code that differs from the one held on Enter. A
        ' found code replaces the typed text with the stored value, and an unknown code is cleared
        ' and refocused.
        If txtMaKH.Text <> "" And txtMaKH.Text <> makhcu Then
            Dim kn As New ClassKetnoi
            Dim t As DataTable = kn.ChaySql("SELECT makh, tenkh FROM dbo.tbl_khachhang where makh=@p0", txtMaKH.Text)
            If t.Rows.Count > 0 Then
                txtMaKH.Text = t.Rows(0)(0)
                txtTenKH.Text = t.Rows(0)(1)
            Else
                MsgBox("Không tìm thấy khách hàng có mã số: " & txtMaKH.Text)
                txtMaKH.Text = ""
                txtMaKH.Focus()
            End If
        End If
    End Sub
    Private Sub txtMaKH_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMaKH.TextChanged
        ' Clearing the code also clears the customer name shown beside it.
        If txtMaKH.Text = "" Then
            txtTenKH.Text = ""
        End If
    End Sub
#End Region
End Class
