Imports DevExpress.Utils
Partial Public Class frmPhieubanhang
    Inherits System.Windows.Forms.Form

    Private Sub frmPhieubanhang_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Checking this before the first LoadPhieu makes the opening list show only today's slips.
        chkNgayHT.Checked = True
        moi = False
        sua = False
        MoTextP(False)
        MoTextCT(False)
        MoButton(False, False, False, False, False, False)
        MoButtonCT(False, False, False)
        LoadPhieu()
        cmdMoi.Select()
    End Sub

    ''' <summary>
    ''' True opens the header fields for entry. The slip number stays locked while editing, because
    ''' the save finds the slip by it. The list and its filter panel are locked meanwhile.
    ''' </summary>
    Private Sub MoTextP(ByVal gt As Boolean)
        txtSophieu.Enabled = gt And moi
        dNgaylap.Enabled = gt
        cobHTTT.Enabled = gt
        txtMaKH.Enabled = gt
        txtDatra.Enabled = gt
        rdoBanhang.Enabled = gt
        rdoTrahang.Enabled = gt
        GridView1.OptionsView.ShowAutoFilterRow = Not gt
        PanelControl2.Enabled = Not gt
    End Sub

    ''' <summary>
    ''' The line grid's filter row is hidden while lines are entered, since save and delete walk the
    ''' visible rows only.
    ''' </summary>
    Private Sub MoTextCT(ByVal gt As Boolean)
        txtMaMH.Enabled = gt
        txtDongia.Enabled = gt
        txtSL.Enabled = gt
        GridView2.OptionsView.ShowAutoFilterRow = Not gt
    End Sub

    Private Sub XoaTextP()
        txtSophieu.Text = ""
        dNgaylap.Text = ""
        txtMaKH.Text = ""
        txtTenKH.Text = ""
        txtNocu.EditValue = 0
        txtDatra.EditValue = 0
        txtConno.EditValue = 0
    End Sub

    ''' <summary>
    ''' Arguments in order: new, save, cancel, delete, edit, print.
    ''' </summary>
    Private Sub MoButton(ByVal m As Boolean, ByVal l As Boolean, ByVal bq As Boolean, ByVal x As Boolean, ByVal s As Boolean, ByVal i As Boolean)
        cmdMoi.Enabled = m
        cmdLuu.Enabled = l
        cmdBoqua.Enabled = bq
        cmdXoa.Enabled = x
        cmdSua.Enabled = s
        cmdIn.Enabled = i
    End Sub

    ''' <summary>
    ''' Arguments in order: add, delete and edit line.
    ''' </summary>
    Private Sub MoButtonCT(ByVal a As Boolean, ByVal x As Boolean, ByVal s As Boolean)
        cmdAdd.Enabled = a
        cmdDelete.Enabled = x
        cmdUpdate.Enabled = s
    End Sub

    ''' <summary>
    ''' Runs a lookup whose statement takes the code as @p0, and returns its first row or Nothing.
    ''' </summary>
    Private Function TraCuu(ByVal sql As String, ByVal ma As String) As DataRow
        Dim kn As New ClassKetnoi
        Dim t As DataTable = kn.ChaySql(sql, ma)
        If t.Rows.Count > 0 Then Return t.Rows(0)
        Return Nothing
    End Function

    Private Sub LoadPhieu()
        Dim clskn As New ClassKetnoi
        Dim Query As String
        Dim tu As Object = dTungay.EditValue, den As Object = dDenngay.EditValue
        Query = "SELECT p.sophieu AS [Số phiếu], p.ngaylap AS [Ngày lập], kh.makh AS [Mã KH], kh.tenkh AS [Khách hàng], p.httt AS [Hình thức], p.tongtien AS [Tổng tiền], p.nocu AS [Nợ củ], p.datra AS [Đã trả], p.conno AS [Còn nợ], p.trangthai AS [TT] FROM dbo.tbl_phieubanhang AS p INNER JOIN dbo.tbl_khachhang AS kh ON p.makh = kh.makh WHERE 1=1"
        If txtMakhT.Text <> "" Then
            Query &= " and p.makh = @makh"
        End If
        If chkNgayHT.Checked Then
            tu = Now
            den = Now
        ElseIf dTungay.Text <> "" Or dDenngay.Text <> "" Then
            If tu > den Then
                MsgBox("Từ ngày đến ngày không hợp lệ")
                dTungay.Focus()
                Return
            End If
        Else
            tu = Nothing
        End If
        ' Dates are compared as dates: from the first day at 0:00 up to, not including, the day
        ' after the last one.
        If tu IsNot Nothing Then
            Query &= " and p.ngaylap >= @tungay and p.ngaylap < @denngay"
        End If
        Query &= " ORDER BY p.ngaylap DESC"
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        Application.DoEvents()
        Dim da As New SqlClient.SqlDataAdapter(Query, connectstring)
        da.SelectCommand.Parameters.AddWithValue("@makh", txtMakhT.Text)
        If tu IsNot Nothing Then
            da.SelectCommand.Parameters.AddWithValue("@tungay", clskn.FortmatNgayMMDDYY(tu))
            da.SelectCommand.Parameters.AddWithValue("@denngay", clskn.FortmatNgayMMDDYY(DateAdd(DateInterval.Day, 1, CDate(den))))
        End If
        Dim t As New DataTable("tbl_phieubanhang")
        da.Fill(t)
        gv1.DataSource = New DataView(t)
        ' The indexes follow the column order of the SELECT above.
        GridView1.Columns(1).DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"
        GridView1.Columns(1).DisplayFormat.FormatType = FormatType.Custom
        Dim i As Integer
        For i = 5 To 8
            GridView1.Columns(i).DisplayFormat.FormatString = "n0"
            GridView1.Columns(i).DisplayFormat.FormatType = FormatType.Custom
        Next
        GridView1.Columns(5).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView1.Columns(5).SummaryItem.DisplayFormat = "{0:n0}"
        ' Mã KH and TT are hidden but still read by name when a slip is shown.
        GridView1.Columns(2).Visible = False
        GridView1.Columns(9).Visible = False
        If GridView1.RowCount > 0 Then
            ' indext keeps the last focused slip across reloads. If the list has shrunk past it,
            ' focus falls back to the first row.
            If indext < 0 Or indext > GridView1.RowCount - 1 Then
                indext = 0
            End If
            GridView1.Focus()
            GridView1.FocusedRowHandle = indext
            HienPhieu()
        Else
            XoaTextP()
            LoadCTP("")
            MoButton(True, False, False, False, False, False)
        End If
        GridView1.BestFitColumns()
        frmFlash.Close()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Shows the list row indext in the header and loads its lines. The buttons are set first: with
    ''' cmdLuu disabled, the field changes below do not recompute the debt.
    ''' </summary>
    Private Sub HienPhieu()
        MoButton(True, False, False, True, True, True)
        txtSophieu.Text = GridView1.GetRowCellValue(indext, "Số phiếu")
        dNgaylap.EditValue = GridView1.GetRowCellValue(indext, "Ngày lập")
        cobHTTT.Text = GridView1.GetRowCellValue(indext, "Hình thức")
        txtMaKH.Text = GridView1.GetRowCellValue(indext, "Mã KH")
        txtTenKH.Text = GridView1.GetRowCellValue(indext, "Khách hàng")
        txtNocu.EditValue = GridView1.GetRowCellValue(indext, "Nợ củ")
        txtDatra.EditValue = GridView1.GetRowCellValue(indext, "Đã trả")
        txtConno.EditValue = GridView1.GetRowCellValue(indext, "Còn nợ")
        If GridView1.GetRowCellValue(indext, "TT") = 0 Then
            rdoBanhang.Checked = True
        Else
            rdoTrahang.Checked = True
        End If
        LoadCTP(txtSophieu.Text)
    End Sub

    ''' <summary>
    ''' The column order is fixed: the line edit in cmdDelete writes Đơn giá, SL and Thành tiền as
    ''' columns 3, 4 and 5, and save and delete read the Sum of column 5.
    ''' </summary>
    Private Sub LoadCTP(ByVal sophieu As String)
        Dim Query As String
        Query = "SELECT ct.mamh AS [Mã MH], mh.tenmh AS [Tên MH], mh.dvt AS [ĐVT], ct.dg AS [Đơn giá], ct.sl AS [SL], ct.tt AS [Thành tiền] FROM dbo.tbl_ctphieuban AS ct INNER JOIN dbo.tbl_mathang AS mh ON ct.mamh = mh.mamh WHERE ct.sophieu = @sophieu ORDER BY ct.stt"
        dt_adapter = New SqlClient.SqlDataAdapter(Query, connectstring)
        dt_adapter.SelectCommand.Parameters.AddWithValue("@sophieu", If(sophieu, ""))
        dt_table = New DataTable("tbl_ctphieuban")
        dt_adapter.Fill(dt_table)
        dt_view = New DataView(dt_table)
        gv2.DataSource = dt_view
        Dim i As Integer
        For i = 3 To 5
            GridView2.Columns(i).DisplayFormat.FormatString = "n0"
            GridView2.Columns(i).DisplayFormat.FormatType = FormatType.Custom
        Next
        GridView2.Columns(5).SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
        GridView2.Columns(5).SummaryItem.DisplayFormat = "{0:n0}"
        indextct = -1
    End Sub

    ''' <summary>
    ''' Nợ cũ is the customer's running debt, the conno of the latest tbl_congnoban row. Còn nợ keeps
    ''' the identity of the debt rows, conno = nocu + psno - truno - datra, where a credit sale puts
    ''' the lines' total in psno and a cash return puts it in truno, as cmdLuu writes them.
    ''' </summary>
    Private Sub TINHNO()
        ' Runs only while a save is pending, so browsing never changes the figures shown.
        If cmdLuu.Enabled Then
            ' An edit keeps the loaded Nợ cũ, because the latest debt row is then the slip's own.
            If moi Then
                Dim r As DataRow = TraCuu("SELECT TOP 1 conno FROM dbo.tbl_congnoban WHERE makh=@p0 ORDER BY ngayps DESC", txtMaKH.Text)
                txtNocu.EditValue = If(r Is Nothing, 0, r(0))
            End If
            Dim tong, psno, truno As Double
            tong = Val(GridView2.Columns(5).SummaryItem.SummaryValue)
            If rdoBanhang.Checked And cobHTTT.SelectedIndex = 0 Then psno = tong
            If rdoTrahang.Checked And cobHTTT.SelectedIndex = 1 Then truno = tong
            txtConno.EditValue = Val(txtNocu.EditValue) + psno - truno - Val(txtDatra.EditValue)
        End If
    End Sub

    Private Sub cmdMoi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMoi.Click
        ' The moi and sua flags mark the form as adding a new slip rather than editing one.
        moi = True
        sua = False
        XoaTextP()
        LoadCTP("")
        MoTextP(True)
        MoTextCT(True)
        MoButton(False, True, True, False, False, False)
        MoButtonCT(True, False, False)
        Dim clskn As New ClassKetnoi
        txtSophieu.Text = clskn.NextId("tbl_phieubanhang", "sophieu", 5)
        dNgaylap.EditValue = Now
        rdoBanhang.Checked = True
        cobHTTT.SelectedIndex = 0
        txtMaKH.Focus()
    End Sub

    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        If txtTenMH.Text = "" Then
            MsgBox("Chưa có mặt hàng cần lưu")
            txtMaMH.Focus()
            Exit Sub
        End If
        If Val(txtSL.EditValue) <= 0 Then
            MsgBox("Số lượng không hợp lệ")
            txtSL.Focus()
            Exit Sub
        End If
        If Val(txtDongia.EditValue) <= 0 Then
            MsgBox("Đơn giá không hợp lệ")
            txtDongia.Focus()
            Exit Sub
        End If
        dt_table.Rows.Add(txtMaMH.Text, txtTenMH.Text, txtDVT.Text, Val(txtDongia.EditValue), Val(txtSL.EditValue), Val(txtThanhtien.EditValue))
        GridView2.UpdateSummary()
        TINHNO()
        txtMaMH.Text = ""
        txtMaMH.Focus()
    End Sub

    ''' <summary>
    ''' Clicking or moving to a slip of the list shows it, unless a slip is being entered or edited.
    ''' </summary>
    Private Sub GridView1_RowClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridView1.RowClick, GridView1.FocusedRowChanged
        If GridView1.FocusedRowHandle >= 0 And cmdMoi.Enabled = True Then
            indext = GridView1.FocusedRowHandle
            HienPhieu()
        End If
    End Sub

    ''' <summary>
    ''' While lines are entered, the chosen line fills the line fields, for cmdDelete and cmdUpdate.
    ''' </summary>
    Private Sub GridView2_RowClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridView2.RowClick, GridView2.FocusedRowChanged
        If GridView2.FocusedRowHandle >= 0 And cmdLuu.Enabled = True Then
            indextct = GridView2.FocusedRowHandle
            txtMaMH.Text = GridView2.GetRowCellValue(indextct, "Mã MH")
            txtTenMH.Text = GridView2.GetRowCellValue(indextct, "Tên MH")
            txtDVT.Text = GridView2.GetRowCellValue(indextct, "ĐVT")
            txtDongia.EditValue = GridView2.GetRowCellValue(indextct, "Đơn giá")
            txtSL.EditValue = GridView2.GetRowCellValue(indextct, "SL")
            MoButtonCT(True, True, True)
        End If
    End Sub

    Private Sub txtSL_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSL.TextChanged, txtDongia.TextChanged
        txtThanhtien.EditValue = Val(txtSL.EditValue) * Val(txtDongia.EditValue)
    End Sub

    Private Sub txtDatra_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDatra.TextChanged
        TINHNO()
    End Sub

    '--------------- mã khách hàng, mã khách hàng lọc, mã mặt hàng ---------------
    Private Sub txtMa_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMaKH.Enter, txtMakhT.Enter, txtMaMH.Enter
        ' The code held on entry lets Leave skip the lookup when nothing changed. maloaichon is
        ' cleared so a value from an earlier pick is not carried into this one.
        makhcu = sender.Text
        maloaichon = ""
    End Sub

    Private Sub txtMa_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMaKH.KeyDown, txtMakhT.KeyDown, txtMaMH.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter on an empty code opens the item or customer list. The choice comes back
            ' through maloaichon.
            If sender.Text = "" Then
                bienchonloai = "phieubanhang"
                Dim f As Form
                If sender Is txtMaMH Then f = New frmMathang Else f = New frmKhachhang
                f.StartPosition = FormStartPosition.CenterScreen
                f.ShowDialog()
                sender.Text = maloaichon
            End If
            ' Moving focus away raises Leave, so the code is looked up.
            Me.SelectNextControl(sender, True, True, True, True)
        End If
    End Sub

    Private Sub txtMaKH_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMaKH.Leave, txtMakhT.Leave
        If sender.Text <> "" And sender.Text <> makhcu Then
            Dim r As DataRow = TraCuu("SELECT makh, tenkh FROM dbo.tbl_khachhang WHERE makh=@p0", sender.Text)
            If r Is Nothing Then
                MsgBox("Không tìm thấy khách hàng có mã số: " & sender.Text)
                ' Clearing the code also clears the name through TextChanged.
                sender.Text = ""
                sender.Focus()
            ElseIf sender Is txtMaKH Then
                txtMaKH.Text = r(0)
                txtTenKH.Text = r(1)
                TINHNO()
            Else
                txtMakhT.Text = r(0)
                txtTenKHT.Text = r(1)
            End If
        End If
    End Sub

    Private Sub txtMaMH_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMaMH.Leave
        If txtMaMH.Text <> "" And txtMaMH.Text <> makhcu Then
            Dim r As DataRow = TraCuu("SELECT mamh, tenmh, dvt, giaban FROM dbo.tbl_mathang WHERE mamh=@p0", txtMaMH.Text)
            If r Is Nothing Then
                MsgBox("Không tìm thấy mặt hàng có mã số: " & txtMaMH.Text)
                txtMaMH.Text = ""
                txtMaMH.Focus()
            Else
                txtMaMH.Text = r(0)
                txtTenMH.Text = r(1)
                txtDVT.Text = r(2)
                txtDongia.EditValue = r(3)
            End If
        End If
    End Sub

    Private Sub txtMa_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMaKH.TextChanged, txtMakhT.TextChanged, txtMaMH.TextChanged
        ' An emptied code clears what its lookup filled in.
        If txtMaKH.Text = "" Then txtTenKH.Text = ""
        If txtMakhT.Text = "" Then txtTenKHT.Text = ""
        If txtMaMH.Text = "" Then
            txtTenMH.Text = ""
            txtDVT.Text = ""
            txtDongia.EditValue = 0
            txtSL.EditValue = 0
        End If
    End Sub

    'Hàm trả về ngày tháng thực hiện thao tác cần ghi chú
    Public Function ngaythaotac() As String
        Dim ngay As String
        Dim thang As String
        Dim kq As String
        ' Values below 10 get a leading zero so each part keeps a fixed width.
        If DateTime.Now.Day < 10 Then
            ngay = "0" & DateTime.Now.Day
        Else
            ngay = DateTime.Now.Day
        End If
        If DateTime.Now.Month < 10 Then
            thang = "0" & DateTime.Now.Month
        Else
            thang = DateTime.Now.Month
        End If
        kq = thang & "/" & ngay & "/" & DateTime.Now.Year
        ' DateTime.Hour runs 0 to 23, so the result uses 24-hour time.
        If DateTime.Now.Hour < 10 Then
            kq = kq & " 0" & DateTime.Now.Hour
        Else
            kq = kq & " " & DateTime.Now.Hour
        End If
        If DateTime.Now.Minute < 10 Then
            kq = kq & ":0" & DateTime.Now.Minute
        Else
            kq = kq & ":" & DateTime.Now.Minute
        End If
        If DateTime.Now.Second < 10 Then
            kq = kq & ":0" & DateTime.Now.Second
        Else
            kq = kq & ":" & DateTime.Now.Second
        End If
        Return kq
    End Function

End Class
