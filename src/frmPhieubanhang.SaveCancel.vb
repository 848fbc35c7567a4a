' Saves and cancels edits of a sales or return receipt on this form. Save moves data from the
' header controls and the detail grid GridView2 into tbl_phieubanhang, tbl_ctphieuban,
' tbl_congnoban and tbl_nhatky. The flags moi and sua, shared with the rest of the form, choose
' between inserting a new receipt and rewriting an existing one, and each branch clears its own
' flag when it finishes. The edit branch relies on trangthaisua, htttsua, strngaysua and makhsua
' holding the receipt's earlier state, so that its old ledger row can be found. Cancel reloads the
' header from GridView1 at row indext and locks the inputs again.
Partial Public Class frmPhieubanhang
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saving goes ahead only if TextRong returns False and the detail grid has at least one row.
    ''' If either check fails, the method returns before any row is written or any flag changes.
    ''' </summary>
    Private Sub cmdLuu_Click(sender As System.Object, e As System.EventArgs) Handles cmdLuu.Click
        If TextRong() = True Then
            Exit Sub
        End If
        Dim clsketnoi As New ClassKetnoi
        If GridView2.RowCount <= 0 Then
            MsgBox("Không có dữ liệu chi tiết để lưu")
            Exit Sub
        End If
        Dim strsql As String
        Dim i, soluon, trangthai As Integer

        Dim tongtien, dongia, nocu, datra, conno As Double
        ' The receipt total is read from the summary of grid column 5 rather than summed here, so
        ' it is the same figure the grid footer shows.
        tongtien = GridView2.Columns(5).SummaryItem.SummaryValue
        nocu = txtNocu.EditValue
        datra = txtDatra.EditValue
        conno = txtConno.EditValue
        ' trangthai 0 marks a sale and 1 a return. It decides the sign of the stored total and
        ' which payment form creates a ledger row.
        If rdoBanhang.Checked = True Then
            trangthai = 0
        Else
            trangthai = 1
        End If
        ' The log text opens a bracket here. The item list is appended inside it, and each branch
        ' closes it.
        strcapnhatmoi = "Số phiếu: " & txtSophieu.Text & "; Ngày lập: " & dNgaylap.Text & "; HTTT: " & cobHTTT.Text & "; Tổng tiền: " & FormatNumber(tongtien, 0) & "; Nợ củ: " & FormatNumber(nocu, 0) & ": Đã trả: " & FormatNumber(datra, 0) & "; Còn nợ" & FormatNumber(conno, 0) & "; Khách hàng: " & txtTenKH.Text & "; Trạng thái: " & trangthai & " [ "
        If moi = True Then
            Dim dr1, dr2, dr3 As SqlClient.SqlDataReader
            ' A new receipt is refused when the same customer already has a credit receipt dated
            ' at or after the new date and time. This keeps new rows after the customer's latest
            ' credit receipt, and the check runs for every new receipt, whatever payment form is
            ' chosen.
            strsql = "SELECT TOP 1 ngaylap FROM dbo.tbl_phieubanhang WHERE (makh=N'" & Replace(txtMaKH.Text, "'", "''") & "') and (httt=N'Công nợ') and (ngaylap >= '" & clsketnoi.FortmatNgayMMDDYYHHMMSS(dNgaylap.EditValue) & "') ORDER BY ngaylap DESC"
            dr1 = clsketnoi.ExeCuteReader(strsql)
            If dr1.Read Then
                MsgBox("Không thể thêm phiếu bán hàng công nợ có ngày giờ lập phiếu < ngày giờ của phiếu sau cùng đang tồn tại")
                dNgaylap.Focus()
                dr1.Close()
                Exit Sub
            Else
                dr1.Close()
            End If
            ' The same ordering rule is applied against the customer's payment receipts in
            ' tbl_phieuthu: any one dated at or after the new date blocks the save.
            strsql = "SELECT TOP 1 ngaylap FROM dbo.tbl_phieuthu WHERE (makh=N'" & Replace(txtMaKH.Text, "'", "''") & "') and (ngaylap >= '" & clsketnoi.FortmatNgayMMDDYYHHMMSS(dNgaylap.EditValue) & "') ORDER BY ngaylap DESC"
            dr2 = clsketnoi.ExeCuteReader(strsql)
            If dr2.Read Then
                MsgBox("Không thể thêm phiếu bán hàng công nợ có ngày giờ lập phiếu < ngày giờ của phiếu thu nợ sau cùng đang tồn tại")
                dNgaylap.Focus()
                dr2.Close()
                Exit Sub
            Else
                dr2.Close()
            End If
            ' The receipt number must be unique; if it already exists, focus goes back to the
            ' number box and nothing is written.
            strsql = "select sophieu from tbl_phieubanhang where sophieu=N'" & Replace(txtSophieu.Text, "'", "''") & "'"
            dr3 = clsketnoi.ExeCuteReader(strsql)
            If dr3.Read Then
                dr3.Close()
                MsgBox("Phiếu bán hàng/trả hàng trùng số")
                txtSophieu.Focus()
                Exit Sub
            Else
                dr3.Close()
            End If
            'Lưu vào bảng phiếu bán hàng/trả hàng
            If trangthai = 0 Then
                ' A sale stores its total as a positive amount. Only a credit sale ("Công nợ")
                ' also gets a tbl_congnoban row, with the total in the first amount column and 0
                ' in the second.
                strsql = "insert into tbl_phieubanhang values(N'" & Replace(txtSophieu.Text, "'", "''") & "',N'" & clsketnoi.FortmatNgayMMDDYYHHMMSS(dNgaylap.EditValue) & "',N'" & Replace(cobHTTT.Text, "'", "''") & "'," & tongtien & "," & nocu & "," & datra & "," & conno & ",N'" & Replace(txtMaKH.Text, "'", "''") & "'," & trangthai & ")"
                clsketnoi.ExeCuteNonquery(strsql)
                If cobHTTT.Text = "Công nợ" Then
                    ' The ledger row is identified only by the formatted date and the customer
                    ' code. These are the values the edit branch later matches when it deletes the
                    ' row.
                    strsql = "insert into tbl_congnoban values('" & clsketnoi.FortmatNgayMMDDYYHHMMSS(dNgaylap.EditValue) & "',N'" & Replace(txtMaKH.Text, "'", "''") & "'," & tongtien & ",0," & nocu & "," & datra & "," & conno & ")"
                    clsketnoi.ExeCuteNonquery(strsql)
                End If
            Else
                ' A return stores the negated total, so a 500000 return is saved as -500000. Only
                ' a cash return ("Tiền mặt") gets a ledger row, with 0 in the first amount column
                ' and the total in the second, mirroring the sale case.
                strsql = "insert into tbl_phieubanhang values(N'" & Replace(txtSophieu.Text, "'", "''") & "',N'" & clsketnoi.FortmatNgayMMDDYYHHMMSS(dNgaylap.EditValue) & "',N'" & Replace(cobHTTT.Text, "'", "''") & "'," & -tongtien & "," & nocu & "," & datra & "," & conno & ",N'" & Replace(txtMaKH.Text, "'", "''") & "'," & trangthai & ")"
                clsketnoi.ExeCuteNonquery(strsql)
                If cobHTTT.Text = "Tiền mặt" Then
                    strsql = "insert into tbl_congnoban values('" & clsketnoi.FortmatNgayMMDDYYHHMMSS(dNgaylap.EditValue) & "',N'" & Replace(txtMaKH.Text, "'", "''") & "',0," & tongtien & "," & nocu & "," & datra & "," & conno & ")"
                    clsketnoi.ExeCuteNonquery(strsql)
                End If

            End If
            'lưu chi tiết
            For i = 0 To GridView2.RowCount - 1
                Dim mamh As String = GridView2.GetRowCellValue(i, "Mã MH")
                soluon = GridView2.GetRowCellValue(i, "SL")
                dongia = GridView2.GetRowCellValue(i, "Đơn giá")
                ' tongtien is reused here to hold each row's line total. The header total was
                ' already written above, so overwriting it does not change any row already stored.
                tongtien = GridView2.GetRowCellValue(i, "Thành tiền")
                strsql = "insert into tbl_ctphieuban values(N'" & Replace(txtSophieu.Text, "'", "''") & "',N'" & Replace(mamh, "'", "''") & "'," & soluon & "," & dongia & "," & tongtien & "," & (i + 1) & ")"
                clsketnoi.ExeCuteNonquery(strsql)
                strcapnhatmoi &= " Mã MH: " & mamh & "; Số lượng: " & soluon & "; Đơn giá: " & dongia & "; Thành tiền: " & tongtien
            Next
            strcapnhatmoi &= " ]"

            ' The log entry records the operation time from ngaythaotac, a fixed action label and
            ' the text built above, with single quotes doubled.
            strsql = "insert into tbl_nhatky values('" & ngaythaotac() & "',N'Thêm mới phiếu bán hàng hàng/trả hàng',N'" & Replace(strcapnhatmoi, "'", "''") & "')"

            clsketnoi.ExeCuteNonquery(strsql)
            ' After saving, the list is reloaded, the inputs are locked and moi is cleared, so
            ' another click on Save does not repeat this branch.
            LoadPhieu()
            MsgBox("Lưu thành công")
            MoTextP(False)
            MoTextCT(False)
            MoButton(True, False, False, True, True, True)
            moi = False
            cmdMoi.Focus()
        End If
        If sua = True Then
            'Xóa công nợ nếu httt cũ là công nợ
            If trangthaisua = 0 Then
                If htttsua = "Công nợ" Then
                    strsql = "delete tbl_congnoban where ngayps='" & Replace(strngaysua, "'", "''") & "' and makh=N'" & Replace(makhsua, "'", "''") & "'"
                    clsketnoi.ExeCuteNonquery(strsql)
                End If
            Else
                If htttsua = "Tiền mặt" Then
                    strsql = "delete tbl_congnoban where ngayps='" & Replace(strngaysua, "'", "''") & "' and makh=N'" & Replace(makhsua, "'", "''") & "'"
                    clsketnoi.ExeCuteNonquery(strsql)
                End If
            End If

            ' The header is updated in place by receipt number. A ledger row is then added by the
            ' same rules as for a new receipt, based on the edited values. This branch does not
            ' repeat the date-order and duplicate-number checks.
            If trangthai = 0 Then
                strsql = "update tbl_phieubanhang set ngaylap=N'" & clsketnoi.FortmatNgayMMDDYYHHMMSS(dNgaylap.EditValue) & "',httt=N'" & Replace(cobHTTT.Text, "'", "''") & "',tongtien=" & tongtien & ",nocu=" & nocu & ",datra=" & datra & ",conno=" & conno & ",makh=N'" & Replace(txtMaKH.Text, "'", "''") & "', trangthai=" & trangthai & " where sophieu=N'" & Replace(txtSophieu.Text, "'", "''") & "'"
                clsketnoi.ExeCuteNonquery(strsql)
                If cobHTTT.Text = "Công nợ" Then
                    strsql = "insert into tbl_congnoban values('" & clsketnoi.FortmatNgayMMDDYYHHMMSS(dNgaylap.EditValue) & "',N'" & Replace(txtMaKH.Text, "'", "''") & "'," & tongtien & ",0," & nocu & "," & datra & "," & conno & ")"
                    clsketnoi.ExeCuteNonquery(strsql)
                End If
            Else
                strsql = "update tbl_phieubanhang set ngaylap=N'" & clsketnoi.FortmatNgayMMDDYYHHMMSS(dNgaylap.EditValue) & "',httt=N'" & Replace(cobHTTT.Text, "'", "''") & "',tongtien=" & -tongtien & ",nocu=" & nocu & ",datra=" & datra & ",conno=" & conno & ",makh=N'" & Replace(txtMaKH.Text, "'", "''") & "', trangthai=" & trangthai & " where sophieu=N'" & Replace(txtSophieu.Text, "'", "''") & "'"
                clsketnoi.ExeCuteNonquery(strsql)
                If cobHTTT.Text = "Tiền mặt" Then
                    strsql = "insert into tbl_congnoban values('" & clsketnoi.FortmatNgayMMDDYYHHMMSS(dNgaylap.EditValue) & "',N'" & Replace(txtMaKH.Text, "'", "''") & "',0," & tongtien & "," & nocu & "," & datra & "," & conno & ")"
                    clsketnoi.ExeCuteNonquery(strsql)
                End If
            End If
            ' Details are replaced as a whole: all old lines of the receipt are deleted and the
            ' grid rows are reinserted with fresh line numbers. Removed or reordered rows
            ' therefore need no separate handling.
            strsql = "delete from tbl_ctphieuban where sophieu=N'" & Replace(txtSophieu.Text, "'", "''") & "'"
            clsketnoi.ExeCuteNonquery(strsql)
            'sửa CHI TIẾT
            For i = 0 To GridView2.RowCount - 1
                Dim mamh As String = GridView2.GetRowCellValue(i, "Mã MH")
                soluon = GridView2.GetRowCellValue(i, "SL")
                dongia = GridView2.GetRowCellValue(i, "Đơn giá")
                tongtien = GridView2.GetRowCellValue(i, "Thành tiền")
                strsql = "insert into tbl_ctphieuban values(N'" & Replace(txtSophieu.Text, "'", "''") & "',N'" & Replace(mamh, "'", "''") & "'," & soluon & "," & dongia & "," & tongtien & "," & (i + 1) & ")"
                clsketnoi.ExeCuteNonquery(strsql)
                strcapnhatmoi &= " Mã MH: " & mamh & "; Số lượng: " & soluon & "; Đơn giá: " & dongia & "; Thành tiền: " & tongtien
            Next
            strcapnhatmoi &= " ]"
            strsql = "insert into tbl_nhatky values('" & ngaythaotac() & "',N'Cập nhật thông tin phiếu bán hàng/trả hàng',N'" & Replace(strcapnhatmoi, "'", "''") & "')"
            clsketnoi.ExeCuteNonquery(strsql)
            LoadPhieu()
            MsgBox("Sửa thành công")
            MoTextP(False)
            MoTextCT(False)
            MoButton(True, False, False, True, True, True)
            sua = False
            cmdMoi.Focus()
        End If

    End Sub


    ''' <summary>
    ''' Discards the current add or edit, restores the detail button captions, and puts back the
    ''' header of the receipt selected in GridView1.
    ''' </summary>
    Private Sub cmdBoqua_Click(sender As System.Object, e As System.EventArgs) Handles cmdBoqua.Click
        MoButtonCT(False, False, False)
        cmdAdd.Text = "Thêm"
        cmdDelete.Text = "Xóa"
        cmdUpdate.Text = "Sửa"
        If moi = True Then
            moi = False
            ' If no receipts are listed, the header is cleared, MoButton is called with its last
            ' three flags off, and LoadCTP is given 0.
            If GridView1.RowCount > 0 Then
                ' A negative indext means no row was chosen. The first row is then focused and
                ' used, and indext is set to 0 so later code reads the same row.
                If indext >= 0 Then
                    txtSophieu.Text = GridView1.GetRowCellValue(indext, "Số phiếu")
                    dNgaylap.EditValue = GridView1.GetRowCellValue(indext, "Ngày lập")
                    cobHTTT.Text = GridView1.GetRowCellValue(indext, "Hình thức")
                    txtMaKH.Text = GridView1.GetRowCellValue(indext, "Mã KH")
                    txtTenKH.Text = GridView1.GetRowCellValue(indext, "Khách hàng")
                    txtNocu.EditValue = GridView1.GetRowCellValue(indext, "Nợ củ")
                    txtDatra.EditValue = GridView1.GetRowCellValue(indext, "Đã trả")
                    txtConno.EditValue = GridView1.GetRowCellValue(indext, "Còn nợ")
                    ' A TT value of 0 selects the sale option and anything else selects the return
                    ' option, matching the trangthai values written in cmdLuu_Click.
                    If GridView1.GetRowCellValue(indext, "TT") = 0 Then
                        rdoBanhang.Checked = True
                    Else
                        rdoTrahang.Checked = True

                    End If

                    MoButton(True, False, False, True, True, True)
                    LoadCTP(txtSophieu.Text)
                Else
                    GridView1.Focus()
                    GridView1.FocusedRowHandle = 0
                    indext = 0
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
                    MoButton(True, False, False, True, True, True)
                    LoadCTP(txtSophieu.Text)
                End If

            Else
                XoaTextP()
                MoButton(True, False, False, False, False, False)
                LoadCTP(0)
            End If
        Else
            ' Leaving edit mode reloads the header from row indext, undoing unsaved changes, and
            ' reloads the details with LoadCTP for that receipt number.
            sua = False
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
            MoButton(True, False, False, True, True, True)
            LoadCTP(txtSophieu.Text)
            cmdDelete.Text = "Xóa"
            cmdUpdate.Text = "Sửa"
        End If
        ' Whichever branch ran, the header and detail inputs end up locked and the item code box
        ' is empty.
        MoTextP(False)
        MoTextCT(False)
        txtMaMH.Text = ""
        MoButtonCT(False, False, False)
    End Sub



End Class
