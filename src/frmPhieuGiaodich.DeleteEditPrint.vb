' Handlers for the delete, edit, print, exit and view buttons and the date-range checkbox of
' frmPhieuGiaodich. Delete and edit share one guard: with no slip number loaded they copy a
' GridView2 row into the editors, and otherwise they query tbl_giaodichtienhoi and refuse if a
' later-dated row exists under the same sophieuhoi. Delete removes that row, rewrites the parent
' tbl_phieuhoi row, reloads through LoadPhieu and refills the editors from the row at indextct.
' Edit writes nothing to the database; it sets the form-level moi, sua, tragocsua and nolaisua.
' Print builds an rpPhieuThuLai report bound to a query for the selected slip.
Imports System.Data.SqlClient
Imports DevExpress.XtraReports.UI
Partial Public Class frmPhieuGiaodich
    Inherits System.Windows.Forms.Form


    Private Sub cmdXoa_Click(sender As System.Object, e As System.EventArgs) Handles cmdXoa.Click
        ' With no slip loaded, the handler only shows a message and fills the editors from the
        ' grid, so a second click is needed to actually delete.
        If txtSophieu.Text = "" Then
            MsgBox("Chưa chọn phiếu đóng lãi cần xóa")
            ' indextct is the form-level grid row index; when it is negative, the first row is
            ' focused and used instead.
            If GridView2.RowCount > 0 Then
                If indextct >= 0 Then
                    txtSophieu.Text = GridView2.GetRowCellValue(indextct, "Số phiếu")
                    dNgayLap.EditValue = GridView2.GetRowCellValue(indextct, "Ngày lập")
                    dNgaytinh.EditValue = GridView2.GetRowCellValue(indextct, "Ngày tính lãi")
                    txtLaisuat.EditValue = GridView2.GetRowCellValue(indextct, "Lãi suất")
                    txtTragoc.EditValue = GridView2.GetRowCellValue(indextct, "Trả gốc")
                    txtTralai.EditValue = GridView2.GetRowCellValue(indextct, "Trả lãi")
                    txtNolai.EditValue = GridView2.GetRowCellValue(indextct, "Nợ lãi")
                    txtNoGoc.EditValue = GridView2.GetRowCellValue(indextct, "Nợ gốc")
                    MoButton(True, False, False, True, True, True)
                Else
                    ' Focusing row 0 and resetting indextct keeps the grid focus and the index in
                    ' step for the later delete and refill.
                    GridView2.Focus()
                    GridView2.FocusedRowHandle = 0
                    indextct = 0
                    txtSophieu.Text = GridView2.GetRowCellValue(indextct, "Số phiếu")
                    dNgayLap.EditValue = GridView2.GetRowCellValue(indextct, "Ngày lập")
                    dNgaytinh.EditValue = GridView2.GetRowCellValue(indextct, "Ngày tính lãi")
                    txtLaisuat.EditValue = GridView2.GetRowCellValue(indextct, "Lãi suất")
                    txtTragoc.EditValue = GridView2.GetRowCellValue(indextct, "Trả gốc")
                    txtTralai.EditValue = GridView2.GetRowCellValue(indextct, "Trả lãi")
                    txtNolai.EditValue = GridView2.GetRowCellValue(indextct, "Nợ lãi")
                    txtNoGoc.EditValue = GridView2.GetRowCellValue(indextct, "Nợ gốc")
                    MoButton(True, False, False, True, True, True)
                End If
            End If
        Else
            Dim ketnoi As New ClassKetnoi
            Dim chuoi As String
            ' These locals shadow the tragocsua and nolaisua that cmdSua_Click assigns, so a
            ' delete leaves those form-level values unchanged.
            Dim tragocsua, tra As Double
            Dim nolaisua As Double
            Dim trangthai As Integer
            Dim doc As SqlDataReader
            ' Any row for the same sophieuhoi with a later ngaylap blocks the delete; for example,
            ' a slip dated 10:00 cannot be removed while another one dated 11:00 exists. The
            ' seconds in the format make same-day slips comparable.
            chuoi = "SELECT ngaylap FROM dbo.tbl_giaodichtienhoi WHERE sophieuhoi=N'" & Replace(txtSophieuhoi.Text, "'", "''") & "' and ngaylap>'" & ketnoi.FortmatNgayMMDDYYHHMMSS(dNgayLap.EditValue) & "'"
            doc = ketnoi.ExeCuteReader(chuoi)
            ' The reader is closed on both branches before the next query is issued through
            ' ketnoi.
            If doc.Read Then
                MsgBox("Chỉ được phép xóa phiếu đóng lãi sau cùng")
                doc.Close()
                Exit Sub
            Else
                doc.Close()
            End If
            If MsgBoxResult.Yes = MsgBox("Bạn có chắc xóa phiếu đống lãi này không?", MsgBoxStyle.YesNo) Then

                nolaisua = CDbl(txtNolai.EditValue)
                tragocsua = CDbl(txtTragoc.EditValue)
                tra = CDbl(txtTralai.EditValue)

                ' The log text is built before the delete, while the editors still hold the
                ' removed slip's values.
                strcapnhatmoi = "Số phiếu: " & txtSophieu.Text & "; Ngày lập: " & dNgayLap.Text & "; Lãi suất: " & txtLaisuat.Text & "; Trả gốc: " & FormatNumber(tragocsua, 0) & ": Trả lãi: " & FormatNumber(tra, 0) & "; Nợ lãi: " & FormatNumber(nolaisua, 0) & "; Số phiếu hỏi: " & txtSophieuhoi.Text
                ' A zero status is written to the parent tbl_phieuhoi row on every delete.
                trangthai = 0
                chuoi = "delete from tbl_giaodichtienhoi where sophieu=N'" & Replace(txtSophieu.Text, "'", "''") & "'"
                ketnoi.ExeCuteNonquery(chuoi)
                ' The parent's ngaytinhlai goes back to the deleted slip's interest date.
                ' LoadNolai runs while this string is built, which is after the delete above has
                ' executed.
                chuoi = "update tbl_phieuhoi set ngaytinhlai='" & ketnoi.FortmatNgayMMDDYY(dNgaytinh.EditValue) & "',trangthai=" & trangthai & ",nolai=" & LoadNolai(txtSophieuhoi.Text) & " where sophieu=N'" & Replace(txtSophieuhoi.Text, "'", "''") & "'"
                ketnoi.ExeCuteNonquery(chuoi)

                ' The row leaves the view first; LoadPhieu then reloads the grid.
                GridView2.DeleteRow(indextct)
                GridView2.UpdateCurrentRow()
                XoaTextP()
                LoadPhieu()

                If GridView2.RowCount > 0 Then
                    ' If the deleted row was the last one, the index steps back. For example, with
                    ' 3 rows and indextct 2, 2 rows remain after the reload and indextct becomes
                    ' 1.
                    If indextct >= GridView2.RowCount Then
                        indextct -= 1
                    End If
                    txtSophieu.Text = GridView2.GetRowCellValue(indextct, "Số phiếu")
                    dNgayLap.EditValue = GridView2.GetRowCellValue(indextct, "Ngày lập")
                    dNgaytinh.EditValue = GridView2.GetRowCellValue(indextct, "Ngày tính lãi")
                    txtLaisuat.EditValue = GridView2.GetRowCellValue(indextct, "Lãi suất")
                    txtTragoc.EditValue = GridView2.GetRowCellValue(indextct, "Trả gốc")
                    txtTralai.EditValue = GridView2.GetRowCellValue(indextct, "Trả lãi")
                    txtNolai.EditValue = GridView2.GetRowCellValue(indextct, "Nợ lãi")
                    txtNoGoc.EditValue = GridView2.GetRowCellValue(indextct, "Nợ gốc")
                    MoButton(True, False, False, True, True, True)
                Else

                    ' Once the last row is gone, the buttons passed to MoButton depend on whether
                    ' a parent slip is loaded and on trangthaisua being 0. Both operands of And
                    ' are evaluated.
                    If txtSophieuhoi.Text <> "" And trangthaisua = 0 Then
                        MoButton(True, False, False, False, False, False)
                    Else
                        MoButton(False, False, False, False, False, False)
                    End If
                    XoaTextP()
                End If
                cmdMoi.Focus()
            End If
        End If
    End Sub

    Private Sub cmdSua_Click(sender As System.Object, e As System.EventArgs) Handles cmdSua.Click
        ' Same fallback as in cmdXoa_Click: with no slip loaded, the editors are filled from the
        ' grid and nothing is edited.
        If txtSophieu.Text = "" Then
            MsgBox("Chưa chọn phiếu đóng lãi cần sửa")
            If GridView2.RowCount > 0 Then
                If indextct >= 0 Then
                    txtSophieu.Text = GridView2.GetRowCellValue(indextct, "Số phiếu")
                    dNgayLap.EditValue = GridView2.GetRowCellValue(indextct, "Ngày lập")
                    dNgaytinh.EditValue = GridView2.GetRowCellValue(indextct, "Ngày tính lãi")
                    txtLaisuat.EditValue = GridView2.GetRowCellValue(indextct, "Lãi suất")
                    txtTragoc.EditValue = GridView2.GetRowCellValue(indextct, "Trả gốc")
                    txtTralai.EditValue = GridView2.GetRowCellValue(indextct, "Trả lãi")
                    txtNolai.EditValue = GridView2.GetRowCellValue(indextct, "Nợ lãi")
                    txtNoGoc.EditValue = GridView2.GetRowCellValue(indextct, "Nợ gốc")
                    MoButton(True, False, False, True, True, True)
                Else
                    GridView2.Focus()
                    GridView2.FocusedRowHandle = 0
                    indextct = 0
                    txtSophieu.Text = GridView2.GetRowCellValue(indextct, "Số phiếu")
                    dNgayLap.EditValue = GridView2.GetRowCellValue(indextct, "Ngày lập")
                    dNgaytinh.EditValue = GridView2.GetRowCellValue(indextct, "Ngày tính lãi")
                    txtLaisuat.EditValue = GridView2.GetRowCellValue(indextct, "Lãi suất")
                    txtTragoc.EditValue = GridView2.GetRowCellValue(indextct, "Trả gốc")
                    txtTralai.EditValue = GridView2.GetRowCellValue(indextct, "Trả lãi")
                    txtNolai.EditValue = GridView2.GetRowCellValue(indextct, "Nợ lãi")
                    txtNoGoc.EditValue = GridView2.GetRowCellValue(indextct, "Nợ gốc")
                    MoButton(True, False, False, True, True, True)
                End If
            End If
        Else
            Dim ketnoi As New ClassKetnoi
            Dim chuoi As String
            Dim doc As SqlDataReader
            ' Same rule as for delete: only the slip with the latest ngaylap under this sophieuhoi
            ' may be edited.
            chuoi = "SELECT ngaylap FROM dbo.tbl_giaodichtienhoi WHERE sophieuhoi=N'" & Replace(txtSophieuhoi.Text, "'", "''") & "' and ngaylap>'" & ketnoi.FortmatNgayMMDDYYHHMMSS(dNgayLap.EditValue) & "'"
            doc = ketnoi.ExeCuteReader(chuoi)
            If doc.Read Then
                MsgBox("Chỉ được phép sửa phiếu đóng lãi sau cùng")
                doc.Close()
                Exit Sub
            Else
                doc.Close()
            End If
            ' The handler only switches the form into edit mode through these form-level flags and
            ' values; no database write happens here.
            moi = False
            sua = True
            tragocsua = CDbl(txtTragoc.EditValue)
            ' nolaisua is taken from LoadNolaiS for the parent slip, not from the txtNolai editor.
            nolaisua = LoadNolaiS(txtSophieuhoi.Text)
            MoTextP(True)
            MoButton(False, True, True, False, False, False)
            ' Column filters on GridView2 are cleared so the grid is unfiltered while the slip is
            ' being edited.
            GridView2.Columns.View.ClearColumnsFilter()
            dNgayLap.Focus()
        End If
    End Sub

    Private Sub cmdIn_Click(sender As System.Object, e As System.EventArgs) Handles cmdIn.Click
        ' Printing needs a parent slip and at least one grid row; either check failing ends the
        ' handler before the flash form opens.
        If txtSophieuhoi.Text = "" Then
            MsgBox("Chưa chọn phiếu cần in")
            Exit Sub
        ElseIf GridView2.RowCount <= 0 Then
            MsgBox("Không có dữ liệu chi tiết cần in")
            Exit Sub
        End If
        nhanflash = "Đang nạp dữ liệu..."
        frmFlash.Show()
        ' DoEvents lets frmFlash paint before the queries below block the UI thread.
        Application.DoEvents()

        Dim ketnoi As New ClassKetnoi
        Dim chuoi As String
        Dim doc As SqlDataReader

        Dim rp As New rpPhieuThuLai
        rp.lblDonvi.Text = ts_tendonvi
        rp.lblDiachi.Text = ts_diachidonvi

        ' The customer line falls back to a bare label when no tbl_khachhang row matches txtMaKH;
        ' the phone column is read but not shown.
        chuoi = "select tenkh, diachi, dienthoai from tbl_khachhang where makh=N'" & Replace(txtMaKH.Text, "'", "''") & "'"
        doc = ketnoi.ExeCuteReader(chuoi)
        If doc.Read Then
            rp.lblKhachHang.Text = "Khách hàng: " & doc.GetString(0) & " (Địa chỉ: " & doc.GetString(1) & ")"
        Else
            rp.lblKhachHang.Text = "Khách hàng: "
        End If
        doc.Close()
        ' The print date is today's date, not the slip's ngaylap.
        rp.lblNgayin.Text = "Ngày " & Now.Date.Day & " tháng " & Now.Date.Month & " năm " & Now.Date.Year
        rp.lblSophieu.Text = "Số: " & txtSophieuhoi.Text
        rp.lblNgaylap.Text = "Ngày lập: " & dNgaylaphoi.Text

        'Đóng tất toán
        chuoi = "SELECT sophieu, ngaylap, nogoc, laisuat, tragoc, tralai, nolai, ngaytinhlai FROM dbo.tbl_giaodichtienhoi WHERE sophieu = N'" & Replace(txtSophieu.Text, "'", "''") & "'"
        doc = ketnoi.ExeCuteReader(chuoi)
        If doc.Read Then
            ' A slip counts as settled when the principal owed equals the principal paid and no
            ' interest remains. For example, nogoc 5,000,000 with tragoc 5,000,000 and nolai 0
            ' ticks the box, while tragoc 2,000,000 leaves it clear.
            If doc.GetValue(2) = doc.GetValue(4) And doc.GetValue(6) = 0 Then
                rp.chkTattoan.Checked = True
            Else
                rp.chkTattoan.Checked = False
            End If
        Else
            rp.chkTattoan.Checked = False
        End If
        doc.Close()

        'Tạo database
        Dim connectionParameters As New DevExpress.DataAccess.ConnectionParameters.MsSqlConnectionParameters(servername, databasename, taikhoankn, matkhaukn, DevExpress.DataAccess.ConnectionParameters.MsSqlAuthorizationType.SqlServer)

        Dim ds = New DevExpress.DataAccess.Sql.SqlDataSource(connectionParameters)
        Dim query = New DevExpress.DataAccess.Sql.CustomSqlQuery()
        query.Name = "CustomSqlQuery"
        ' The report reuses the same single-slip query string, so its data is only the row for
        ' txtSophieu.
        query.Sql = chuoi
        ds.Queries.Add(query)

        rp.DataSource = ds
        ' The filter comes from GridView1's filter panel text, not from GridView2.
        rp.FilterString = GridView1.FilterPanelText
        rp.DataMember = "CustomSqlQuery"
        ' CreateDocument builds the pages before the viewer is given the report.
        rp.CreateDocument()
        Dim frm As New frmIn
        frm.Text = "In phiếu đóng lãi"
        frm.DocumentViewer1.DocumentSource = rp
        ' ShowDialog blocks, so the flash form closes only after the preview window is closed.
        frm.ShowDialog()

        frmFlash.Close()
        Application.DoEvents()
    End Sub

    Private Sub cmdThoat_Click(sender As System.Object, e As System.EventArgs) Handles cmdThoat.Click
        Me.Close()
    End Sub


    Private Sub cmdXem_Click(sender As System.Object, e As System.EventArgs) Handles cmdXem.Click
        LoadPhieu()
    End Sub

    Private Sub chkNgayHT_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkNgayHT.CheckedChanged
        ' When the box is checked, both date pickers are disabled and blanked.
        If chkNgayHT.Checked = True Then
            dTungay.Enabled = False
            dDenngay.Enabled = False
            dTungay.Text = ""
            dDenngay.Text = ""
        Else
            dTungay.Enabled = True
            dDenngay.Enabled = True
            ' Subtracting the day number minus one gives the first of the month; for example, on
            ' the 17th it adds -16 days, giving the 1st.
            dTungay.EditValue = DateAdd("d", -Now.Date.Day + 1, Now.Date)
            dDenngay.EditValue = Now.Date
        End If
    End Sub

    Private Sub txtNoGoc_EditValueChanged(sender As System.Object, e As System.EventArgs) Handles txtNoGoc.EditValueChanged

    End Sub

End Class
