Imports DevExpress.XtraGrid.Views.Base

''' <summary>
''' Vouchers of gifts handed to a customer: the header in tbl_phieutangpham and its lines (gift and
''' quantity) in tbl_cttangpham.
''' </summary>
Public Class frmPhieutangpham
    ''' <summary>
    ''' True while a new voucher is being entered. When False, cmdLuu updates the shown voucher and
    ''' rewrites its lines.
    ''' </summary>
    Dim moi As Boolean
    ''' <summary>
    ''' Grid row handle of the shown voucher. cmdBoqua shows it again, and LoadPhieu resets it to 0.
    ''' </summary>
    Dim indext As Integer
    Dim strcapnhatmoi As String
    ''' <summary>
    ''' A single ClassKetnoi instance serves every query in the form.
    ''' </summary>
    Dim kn As New ClassKetnoi
    ' The lines shown in gv2: the chosen voucher's, or the ones being entered.
    Dim dt_ct As DataTable

    Private Sub MoText(ByVal gt As Boolean)
        dNgaylap.Enabled = gt
        txtMaKH.Enabled = gt
        txtMaTP.Enabled = gt
        txtSL.Enabled = gt
        cmdAdd.Enabled = gt
        cmdDelete.Enabled = gt
        ' The voucher list is disabled during an entry, and the line add and delete buttons are
        ' enabled only then, so the selection cannot change under typed data.
        gv1.Enabled = Not gt
    End Sub

    ''' <summary>Arguments in order: new, save, cancel, delete, edit.</summary>
    Private Sub MoButton(ByVal m As Boolean, ByVal l As Boolean, ByVal bq As Boolean, ByVal x As Boolean, ByVal s As Boolean)
        cmdMoi.Enabled = m
        cmdLuu.Enabled = l
        cmdBoqua.Enabled = bq
        cmdXoa.Enabled = x
        cmdSua.Enabled = s
    End Sub

    ''' <summary>Shows the voucher at row i of the list with its lines, or clears the fields when there is none.</summary>
    Private Sub HienPhieu(ByVal i As Integer)
        If i >= 0 And i < GridView1.RowCount Then
            ' The code is set before the name because changing txtMaKH clears txtTenKH in
            ' txtMa_TextChanged.
            txtSophieu.Text = GridView1.GetRowCellValue(i, "Số phiếu")
            dNgaylap.EditValue = GridView1.GetRowCellValue(i, "Ngày lập")
            txtMaKH.Text = GridView1.GetRowCellValue(i, "Mã KH")
            txtTenKH.Text = GridView1.GetRowCellValue(i, "Khách hàng")
            MoButton(True, False, False, True, True)
        Else
            txtSophieu.Text = ""
            dNgaylap.EditValue = Nothing
            txtMaKH.Text = ""
            MoButton(True, False, False, False, False)
        End If
        ' Lines are fetched by the number in txtSophieu, so with an empty number the table comes
        ' back with no rows but the same four columns, ready for cmdAdd. The column order matches
        ' cmdAdd's Rows.Add call.
        dt_ct = kn.ChaySql("SELECT ct.matp AS [Mã TP], tp.tentp AS [Tên tặng phẩm], tp.dvt AS [ĐVT], ct.sl AS [SL] FROM dbo.tbl_cttangpham AS ct INNER JOIN dbo.tbl_tangpham AS tp ON ct.matp = tp.matp WHERE ct.sophieu = @p0 ORDER BY ct.stt", txtSophieu.Text)
        gv2.DataSource = New DataView(dt_ct)
    End Sub

    ''' <summary>
    ''' Reloads the list newest first and always shows row 0. HienPhieu clears the fields when the
    ''' list is empty.
    ''' </summary>
    Private Sub LoadPhieu()
        gv1.DataSource = New DataView(kn.ChaySql("SELECT p.sophieu AS [Số phiếu], p.ngaylap AS [Ngày lập], kh.makh AS [Mã KH], kh.tenkh AS [Khách hàng] FROM dbo.tbl_phieutangpham AS p INNER JOIN dbo.tbl_khachhang AS kh ON p.makh = kh.makh ORDER BY [Ngày lập] DESC"))
        GridView1.Columns(1).DisplayFormat.FormatString = "dd/MM/yyyy HH:mm:ss"
        GridView1.Columns(1).DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        GridView1.BestFitColumns()
        indext = 0
        GridView1.FocusedRowHandle = 0
        ' HienPhieu is called directly because after a save cmdMoi is still disabled, so the
        ' FocusedRowChanged handler skips the row.
        HienPhieu(0)
    End Sub

    Private Sub frmPhieutangpham_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If ts_fontName <> "" Then Me.Font = ts_myFont
        MoText(False)
        LoadPhieu()
    End Sub

    Private Sub GridView1_FocusedRowChanged(ByVal sender As Object, ByVal e As FocusedRowChangedEventArgs) Handles GridView1.FocusedRowChanged
        ' cmdMoi is enabled only outside an entry, so row changes do not replace lines being
        ' edited.
        If GridView1.FocusedRowHandle >= 0 And cmdMoi.Enabled = True Then
            indext = GridView1.FocusedRowHandle
            HienPhieu(indext)
        End If
    End Sub

    ''' <summary>Enter on an empty customer or gift code opens its picker; on leaving, the code is looked up.</summary>
    Private Sub txtMa_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMaKH.KeyDown, txtMaTP.KeyDown
        If e.KeyCode = Keys.Enter Then
            If sender.Text = "" Then
                bienchonloai = "phieutangpham"
                maloaichon = ""
                ' The customer field opens frmKhachhang and the gift field opens frmTangpham. The
                ' picked code is read from maloaichon, which is cleared just before the dialog
                ' opens.
                Dim f As Form = If(sender Is txtMaKH, CType(New frmKhachhang, Form), New frmTangpham)
                f.ShowDialog()
                ' sender is typed Object, so .Text here and in the other handlers is resolved
                ' late-bound at run time.
                sender.Text = maloaichon
            End If
            If sender Is txtMaKH Then txtMaTP.Focus() Else txtSL.Focus()
        End If
    End Sub

    Private Sub txtMa_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMaKH.Leave, txtMaTP.Leave
        Dim ten As DevExpress.XtraEditors.TextEdit = If(sender Is txtMaKH, txtTenKH, txtTenTP)
        ' A filled name means the code was already resolved, since any edit of the code clears the
        ' name in txtMa_TextChanged. Only a changed code gets looked up.
        If sender.Text = "" Or ten.Text <> "" Then Exit Sub
        Dim t As DataTable
        If sender Is txtMaKH Then
            t = kn.ChaySql("SELECT makh, tenkh FROM dbo.tbl_khachhang WHERE makh=@p0", sender.Text)
        Else
            t = kn.ChaySql("SELECT matp, tentp, dvt FROM dbo.tbl_tangpham WHERE matp=@p0", sender.Text)
        End If
        If t.Rows.Count = 0 Then
            MsgBox(If(sender Is txtMaKH, "Không tìm thấy khách hàng có mã số: ", "Không tìm thấy tặng phẩm có mã số: ") & sender.Text)
            sender.Text = ""
            sender.Focus()
            Exit Sub
        End If
        ' The stored code replaces the typed text before the name is written, because a change to
        ' the code clears the name.
        sender.Text = t.Rows(0)(0)
        ten.Text = t.Rows(0)(1)
        If sender Is txtMaTP Then txtDVT.Text = t.Rows(0)(2)
    End Sub

    ''' <summary>A changed code drops the name and unit shown for the old one.</summary>
    Private Sub txtMa_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMaKH.TextChanged, txtMaTP.TextChanged
        If sender Is txtMaKH Then
            txtTenKH.Text = ""
        Else
            txtTenTP.Text = ""
            txtDVT.Text = ""
        End If
    End Sub

    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAdd.Click
        ' A name is required as well as a code, because only a successful lookup fills the name.
        If txtMaTP.Text = "" Or txtTenTP.Text = "" Then
            MsgBox("Chưa có mã tặng phẩm")
            txtMaTP.Focus()
            Exit Sub
        End If
        ' Val turns blank or non-numeric text into 0, so those are rejected together with negative
        ' amounts.
        If Val(txtSL.EditValue) <= 0 Then
            MsgBox("Số lượng không hợp lệ")
            txtSL.Focus()
            Exit Sub
        End If
        ' Nothing checks whether the gift is already listed, so the same code can appear on two
        ' lines.
        dt_ct.Rows.Add(txtMaTP.Text, txtTenTP.Text, txtDVT.Text, txtSL.EditValue)
        ' Clearing the gift code also clears its name and unit through txtMa_TextChanged.
        txtMaTP.Text = ""
        txtSL.EditValue = 0
        txtMaTP.Focus()
    End Sub

    Private Sub cmdDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDelete.Click
        If GridView2.FocusedRowHandle < 0 Then
            MsgBox("Chưa chọn tặng phẩm cần xóa")
        ElseIf MsgBoxResult.Yes = MsgBox("Bạn muốn xóa tặng phẩm này không", MsgBoxStyle.YesNo) Then
            ' Removing the row from the view drops it from dt_ct only. The database changes only
            ' when cmdLuu runs.
            GridView2.DeleteRow(GridView2.FocusedRowHandle)
        End If
    End Sub

    Private Sub cmdMoi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMoi.Click
        moi = True
        ' HienPhieu(-1) clears the fields and gives an empty line table before the new number is
        ' fetched.
        HienPhieu(-1)
        txtSophieu.Text = kn.NextId("tbl_phieutangpham", "sophieu", 5)
        dNgaylap.EditValue = Now
        MoText(True)
        MoButton(False, True, True, False, False)
        txtMaKH.Focus()
    End Sub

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
        ' The customer name must be present too, which proves the code was found.
        If txtMaKH.Text = "" Or txtTenKH.Text = "" Then
            MsgBox("Chưa có mã khách hàng")
            txtMaKH.Focus()
            Return True
        End If
        If GridView2.RowCount <= 0 Then
            MsgBox("Không có dữ liệu chi tiết để lưu")
            txtMaTP.Focus()
            Return True
        End If
        Return False
    End Function

    ''' <summary>Saves the header, then writes the lines anew, so an edit leaves no removed line behind.</summary>
    Private Sub cmdLuu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLuu.Click
        If TextRong() Then Exit Sub
        strcapnhatmoi = "Số phiếu: " & txtSophieu.Text & "; Ngày lập: " & dNgaylap.Text & "; Khách hàng: " & txtTenKH.Text & " ["
        If moi Then
            kn.ChaySql("INSERT INTO tbl_phieutangpham (sophieu, ngaylap, makh) VALUES (@p0, @p1, @p2)", txtSophieu.Text, dNgaylap.EditValue, txtMaKH.Text)
        Else
            kn.ChaySql("UPDATE tbl_phieutangpham SET ngaylap=@p0, makh=@p1 WHERE sophieu=@p2", dNgaylap.EditValue, txtMaKH.Text, txtSophieu.Text)
            kn.ChaySql("DELETE FROM tbl_cttangpham WHERE sophieu=@p0", txtSophieu.Text)
        End If
        For i As Integer = 0 To GridView2.RowCount - 1
            kn.ChaySql("INSERT INTO tbl_cttangpham (sophieu, matp, sl, stt) VALUES (@p0, @p1, @p2, @p3)", txtSophieu.Text, GridView2.GetRowCellValue(i, "Mã TP"), GridView2.GetRowCellValue(i, "SL"), i + 1)
            strcapnhatmoi &= " Mã TP: " & GridView2.GetRowCellValue(i, "Mã TP") & "; Số lượng: " & GridView2.GetRowCellValue(i, "SL")
        Next
        ' The log row is written after all lines are saved, with the bracket closing the line
        ' list.
        kn.ChaySql("INSERT INTO tbl_nhatky VALUES (@p0, @p1, @p2)", Now, If(moi, "Thêm mới phiếu tặng phẩm", "Cập nhật thông tin phiếu tặng phẩm"), strcapnhatmoi & " ]")
        MsgBox(If(moi, "Lưu thành công", "Sửa thành công"))
        moi = False
        MoText(False)
        LoadPhieu()
        cmdMoi.Focus()
    End Sub

    Private Sub cmdBoqua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBoqua.Click
        ' Reloading row indext fetches its lines again from the database, so added or removed
        ' lines are dropped. After an unsaved new voucher, the previously shown voucher returns.
        moi = False
        MoText(False)
        HienPhieu(indext)
    End Sub

    Private Sub cmdXoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdXoa.Click
        If txtSophieu.Text = "" Then
            MsgBox("Chưa chọn phiếu tặng phẩm cần xóa")
        ElseIf MsgBoxResult.Yes = MsgBox("Bạn có chắc xóa phiếu tặng phẩm này không?", MsgBoxStyle.YesNo) Then
            strcapnhatmoi = "Số phiếu: " & txtSophieu.Text & "; Ngày lập: " & dNgaylap.Text & "; Khách hàng: " & txtTenKH.Text & " ["
            For i As Integer = 0 To GridView2.RowCount - 1
                strcapnhatmoi &= " Mã TP: " & GridView2.GetRowCellValue(i, "Mã TP") & "; Số lượng: " & GridView2.GetRowCellValue(i, "SL")
            Next
            ' The log text is taken from the lines still on screen before anything is deleted.
            ' Lines are then removed before their header row.
            kn.ChaySql("INSERT INTO tbl_nhatky VALUES (@p0, N'Xóa phiếu tặng phẩm', @p1)", Now, strcapnhatmoi & " ]")
            kn.ChaySql("DELETE FROM tbl_cttangpham WHERE sophieu=@p0", txtSophieu.Text)
            kn.ChaySql("DELETE FROM tbl_phieutangpham WHERE sophieu=@p0", txtSophieu.Text)
            LoadPhieu()
            cmdMoi.Focus()
        End If
    End Sub

    Private Sub cmdSua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSua.Click
        If txtSophieu.Text = "" Then
            MsgBox("Chưa chọn phiếu tặng phẩm cần sửa")
        Else
            ' moi is cleared, so cmdLuu will update the header and rewrite all lines for this
            ' number. Focus goes to the gift code to start adding lines.
            moi = False
            MoText(True)
            MoButton(False, True, True, False, False)
            txtMaTP.Focus()
        End If
    End Sub

    Private Sub cmdThoat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdThoat.Click
        Me.Close()
    End Sub
End Class
