' Deletes a sales slip, or opens it for editing, on frmPhieubanhang. Both handlers first need a
' slip number. If it is empty they only reload the header controls from a row of GridView1
' (indext, or row 0 when indext is negative) and stop. Otherwise they refuse to act when
' tbl_phieubanhang or tbl_phieuthu holds related records dated after dNgaylap. Delete then writes
' an audit row to tbl_nhatky, removes the slip and its tbl_congnoban entry, and shows a
' neighbouring grid row; edit stores the slip's original key values in form-level fields and
' unlocks the inputs.
Imports System.Data.SqlClient
Partial Public Class frmPhieubanhang
    Inherits System.Windows.Forms.Form

    '---------Xoa du lieu-------------------------------------------------------------------------------------
    Private Sub cmdXoa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdXoa.Click
        ' tmp2 first holds the slip total for the audit text, then is reused for each detail row's
        ' amount inside the loop.
        Dim strSQL As String
        Dim tmp2 As Double
        ' An empty slip number means nothing is loaded, so this branch only fills the form from
        ' the grid and never deletes; the user has to click delete again.
        If txtSophieu.Text = "" Then
            MsgBox("Chưa chọn phiếu cần xóa")
            If GridView1.RowCount > 0 Then
                ' indext is the form-level index of the selected GridView1 row; a negative value
                ' means no row has been chosen yet.
                If indext >= 0 Then
                    txtSophieu.Text = GridView1.GetRowCellValue(indext, "Số phiếu")
                    dNgaylap.EditValue = GridView1.GetRowCellValue(indext, "Ngày lập")
                    cobHTTT.Text = GridView1.GetRowCellValue(indext, "Hình thức")
                    txtMaKH.Text = GridView1.GetRowCellValue(indext, "Mã KH")
                    txtTenKH.Text = GridView1.GetRowCellValue(indext, "Khách hàng")
                    txtNocu.EditValue = GridView1.GetRowCellValue(indext, "Nợ củ")
                    txtDatra.EditValue = GridView1.GetRowCellValue(indext, "Đã trả")
                    txtConno.EditValue = GridView1.GetRowCellValue(indext, "Còn nợ")
                    ' TT holds the slip kind: 0 selects the sale option, any other value the
                    ' return option, and that choice later picks which checks and ledger deletes
                    ' apply.
                    If GridView1.GetRowCellValue(indext, "TT") = 0 Then
                        rdoBanhang.Checked = True
                    Else
                        rdoTrahang.Checked = True
                    End If
                    MoButton(True, False, False, True, True, True)
                    ' LoadCTP fills the detail grid for the slip number it receives, so the header
                    ' and detail lines match before any later click.
                    LoadCTP(txtSophieu.Text)
                Else
                    ' With no row chosen, the first row is focused and indext is set to 0 to
                    ' match, so the values read below come from the highlighted row.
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
            End If
        Else
            Dim cn As New ClassKetnoi

            ' kiem tra phieu mua sau phiếu trả nợ --------
            Dim rd As SqlDataReader
            Dim rd2 As SqlDataReader
            Dim rd3 As SqlDataReader
            Dim rd4 As SqlDataReader
            Dim strSQL2 As String
            'Kieem tra phiếu trả tiền mặt sau phiếu mua hàng
            If rdoBanhang.Checked = True Then
                If cobHTTT.Text = "Công nợ" Then
                    ' The chain counts credit sales (trangthai 0) and cash returns (trangthai 1)
                    ' for the same customer. Dates are compared against the string built by
                    ' FortmatNgayMMDDYYHHMMSS with a strict greater-than, so a slip with exactly
                    ' the same timestamp does not block.
                    strSQL2 = "SELECT ngaylap FROM dbo.tbl_phieubanhang WHERE (makh=N'" & Replace(txtMaKH.Text, "'", "''") & "') and ((httt=N'Công nợ') and (trangthai=0) or (httt=N'Tiền mặt') and (trangthai=1)) and ngaylap>'" & cn.FortmatNgayMMDDYYHHMMSS(CType(dNgaylap.EditValue, Date)) & "'"
                    rd = cn.ExeCuteReader(strSQL2)
                    ' Read returning True means at least one later row exists; every branch closes
                    ' its reader before exiting or moving on to the next query.
                    If rd.Read = True Then
                        MsgBox("Chỉ được phép xóa phiếu bán hàng sau cùng")
                        rd.Close()
                        Exit Sub
                    Else
                        rd.Close()
                    End If

                    ' Kiem tra phieu thu tien sau
                    strSQL2 = "SELECT ngaylap FROM dbo.tbl_phieuthu WHERE (makh=N'" & Replace(txtMaKH.Text, "'", "''") & "') and ngaylap>'" & cn.FortmatNgayMMDDYYHHMMSS(CType(dNgaylap.EditValue, Date)) & "'"
                    rd3 = cn.ExeCuteReader(strSQL2)
                    If rd3.Read = True Then
                        MsgBox("Chỉ được phép xóa phiếu bán hàng sau phiếu trả nợ")
                        rd3.Close()
                        Exit Sub
                    Else
                        rd3.Close()
                    End If
                End If
            Else
                ' Kiem tra phieu mua sau tra tien mat
                strSQL2 = "SELECT ngaylap FROM dbo.tbl_phieubanhang WHERE (httt=N'Tiền mặt') and ngaylap>'" & cn.FortmatNgayMMDDYYHHMMSS(CType(dNgaylap.EditValue, Date)) & "'"
                rd2 = cn.ExeCuteReader(strSQL2)
                If rd2.Read = True Then
                    MsgBox("Chỉ được phép xóa phiếu bán hàng sau cùng")
                    rd2.Close()
                    Exit Sub
                Else
                    rd2.Close()
                End If
                'kiem tra phieu trả tien sau
                strSQL2 = "SELECT ngaylap FROM dbo.tbl_phieuthu WHERE (makh=N'" & Replace(txtMaKH.Text, "'", "''") & "') and ngaylap>'" & cn.FortmatNgayMMDDYYHHMMSS(CType(dNgaylap.EditValue, Date)) & "'"
                rd4 = cn.ExeCuteReader(strSQL2)
                If rd4.Read = True Then
                    MsgBox("Chỉ được phép xóa phiếu bán hàng sau phiếu trả nợ")
                    rd4.Close()
                    Exit Sub
                Else
                    rd4.Close()
                End If
            End If


            ' Nothing is written until the user answers Yes; No leaves the database and the form
            ' as they were.
            If MsgBoxResult.Yes = MsgBox("Bạn có chắc xóa phiếu bán hàng này không?", MsgBoxStyle.YesNo) Then
                ' Xóa khỏi csdl
                If GridView2.RowCount > 0 Then
                    ' The total is the footer summary of detail column index 5. With no detail
                    ' rows the summary is not read and the total is 0.
                    tmp2 = CType(GridView2.Columns(5).SummaryItem.SummaryValue, Double)
                Else
                    tmp2 = 0
                End If
                Dim tmpnocu As Double
                Dim tmpdatra As Double
                Dim tmpconno As Double
                ' The debt fields are copied into Doubles so FormatNumber can render them in the
                ' audit text.
                tmpnocu = txtNocu.EditValue
                tmpdatra = txtDatra.EditValue
                tmpconno = txtConno.EditValue
                ' The audit text is built from the header before the form is cleared. FormatNumber
                ' with 0 digits rounds and groups by the current culture, so 1500000 becomes
                ' 1,500,000 under a comma-grouping culture.
                strcapnhatmoi = "Số phiếu: " & txtSophieu.Text & "; Ngày lập: " & dNgaylap.Text & "; HTTT: " & cobHTTT.Text & "; Tổng tiền: " & FormatNumber(tmp2, 0) & "; Nợ củ: " & FormatNumber(tmpnocu, 0) & ": Đã trả: " & FormatNumber(tmpdatra, 0) & "; Còn nợ" & FormatNumber(tmpconno, 0) & "; Khách hàng: " & txtTenKH.Text & " ]"
                Dim i As Integer
                ' Each detail line adds its item code, quantity, unit price and amount, so the log
                ' keeps the full content of the deleted slip.
                For i = 0 To GridView2.RowCount - 1
                    Dim tmpMaMH As String
                    Dim tmpSL As Integer
                    Dim tmpDongia As Double
                    tmpMaMH = GridView2.GetRowCellValue(i, "Mã MH")
                    tmpSL = GridView2.GetRowCellValue(i, "SL")
                    tmpDongia = GridView2.GetRowCellValue(i, "Đơn giá")
                    tmp2 = GridView2.GetRowCellValue(i, "Thành tiền")
                    strcapnhatmoi = strcapnhatmoi & " Mã MH: " & tmpMaMH & "; Số lượng: " & tmpSL & "; Đơn giá: " & tmpDongia & "; Thành tiền: " & tmp2
                Next
                strcapnhatmoi = strcapnhatmoi & " ]"
                ' The log row is inserted before the slip is deleted. Single quotes in the text
                ' are doubled so it stays inside the N'...' literal, and ngaythaotac supplies the
                ' timestamp for the first column.
                strSQL = "insert into tbl_nhatky values('" & ngaythaotac() & "',N'Xoá phiếu bán hàng',N'" & Replace(strcapnhatmoi, "'", "''") & "')"
                cn.ExeCuteNonquery(strSQL)

                ' The slip header row is removed by its slip number.
                strSQL = "delete tbl_phieubanhang where sophieu=N'" & Replace(txtSophieu.Text, "'", "''") & "'"
                cn.ExeCuteNonquery(strSQL)


                ' Ledger rows are removed only for credit sales and cash returns, the same
                ' combinations the chain check uses. They are matched by posting timestamp and
                ' customer code, not by slip number, so the date string must match the one stored
                ' when the slip was created.
                If rdoBanhang.Checked = True Then
                    If cobHTTT.Text = "Công nợ" Then
                        strSQL = "delete tbl_congnoban where ngayps='" & cn.FortmatNgayMMDDYYHHMMSS(CType(dNgaylap.EditValue, Date)) & "' and makh=N'" & Replace(txtMaKH.Text, "'", "''") & "'"
                        cn.ExeCuteNonquery(strSQL)
                    End If
                Else
                    If cobHTTT.Text = "Tiền mặt" Then
                        strSQL = "delete tbl_congnoban where ngayps='" & cn.FortmatNgayMMDDYYHHMMSS(CType(dNgaylap.EditValue, Date)) & "' and makh=N'" & Replace(txtMaKH.Text, "'", "''") & "'"
                        cn.ExeCuteNonquery(strSQL)
                    End If
                End If

                ' The buttons and header inputs are reset while indext still points at the deleted
                ' row, which is then removed only from GridView1, not reloaded from the database.
                MoButton(True, False, False, False, False, False)
                MoButtonCT(False, False, False)
                XoaTextP()
                txtMaMH.Text = ""
                ' Xóa tạm thời
                GridView1.DeleteRow(indext)
                GridView1.UpdateCurrentRow()
                If GridView1.RowCount > 0 Then
                    ' If the deleted row was the last one, indext steps back by one: with three
                    ' rows and indext 2, two rows remain and indext becomes 1. Otherwise the row
                    ' that moved up into position indext is shown.
                    If indext >= GridView1.RowCount Then
                        indext = indext - 1
                    End If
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
                Else
                    ' With no rows left, the detail grid is loaded with 0 as the slip number.
                    LoadCTP(0)
                End If
                cmdMoi.Focus()
            End If
        End If
    End Sub
    ' Sua du lieu---------------------------------------------------------------------------------------
    Private Sub cmdSua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSua.Click
        ' As with delete, an empty slip number only loads a row into the form. Edit mode is
        ' entered only on a later click.
        If txtSophieu.Text = "" Then
            MsgBox("Chưa chọn phiếu cần sửa")
            If GridView1.RowCount > 0 Then
                If indext >= 0 Then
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
            End If
        Else
            Dim connect As New ClassKetnoi
            ' kiem tra phieu mua sau phiếu trả nợ --------
            Dim rd As SqlDataReader
            Dim rd2 As SqlDataReader
            Dim rd3 As SqlDataReader
            Dim rd4 As SqlDataReader
            Dim strSQL2 As String
            ' The same chain and receipt checks as delete apply here with edit wording, so only
            ' the newest slip in a customer's chain can be edited.
            If rdoBanhang.Checked = True Then
                If cobHTTT.Text = "Công nợ" Then
                    strSQL2 = "SELECT ngaylap FROM dbo.tbl_phieubanhang WHERE (makh=N'" & Replace(txtMaKH.Text, "'", "''") & "') and ((httt=N'Công nợ') and (trangthai=0) or (httt=N'Tiền mặt') and (trangthai=1)) and ngaylap>'" & connect.FortmatNgayMMDDYYHHMMSS(CType(dNgaylap.EditValue, Date)) & "'"
                    rd = connect.ExeCuteReader(strSQL2)
                    If rd.Read = True Then
                        MsgBox("Chỉ được phép sửa phiếu bán hàng sau cùng")
                        rd.Close()
                        Exit Sub
                    Else
                        rd.Close()
                    End If

                    ' Kiem tra phieu thu tien sau
                    strSQL2 = "SELECT ngaylap FROM dbo.tbl_phieuthu WHERE (makh=N'" & Replace(txtMaKH.Text, "'", "''") & "') and ngaylap>'" & connect.FortmatNgayMMDDYYHHMMSS(CType(dNgaylap.EditValue, Date)) & "'"
                    rd3 = connect.ExeCuteReader(strSQL2)
                    If rd3.Read = True Then
                        MsgBox("Chỉ được phép sửa phiếu bán hàng sau phiếu trả nợ")
                        rd3.Close()
                        Exit Sub
                    Else
                        rd3.Close()
                    End If
                End If
            Else
                ' Kiem tra phieu mua sau tra tien mat
                strSQL2 = "SELECT ngaylap FROM dbo.tbl_phieubanhang WHERE (httt=N'Tiền mặt') and ngaylap>'" & connect.FortmatNgayMMDDYYHHMMSS(CType(dNgaylap.EditValue, Date)) & "'"
                rd2 = connect.ExeCuteReader(strSQL2)
                If rd2.Read = True Then
                    MsgBox("Chỉ được phép sửa phiếu bán hàng sau cùng")
                    rd2.Close()
                    Exit Sub
                Else
                    rd2.Close()
                End If
                'kiem tra phieu trả tien sau
                strSQL2 = "SELECT ngaylap FROM dbo.tbl_phieuthu WHERE (makh=N'" & Replace(txtMaKH.Text, "'", "''") & "') and ngaylap>'" & connect.FortmatNgayMMDDYYHHMMSS(CType(dNgaylap.EditValue, Date)) & "'"
                rd4 = connect.ExeCuteReader(strSQL2)
                If rd4.Read = True Then
                    MsgBox("Chỉ được phép sửa phiếu bán hàng sau phiếu trả nợ")
                    rd4.Close()
                    Exit Sub
                Else
                    rd4.Close()
                End If
            End If


            ' The original payment method, timestamp string, customer code and slip kind are
            ' stored in form-level fields before any input is unlocked, so they keep the pre-edit
            ' values whatever the user changes.
            htttsua = cobHTTT.Text
            strngaysua = connect.FortmatNgayMMDDYYHHMMSS(CType(dNgaylap.EditValue, Date))
            makhsua = txtMaKH.Text
            If rdoBanhang.Checked = True Then
                trangthaisua = 0
            Else
                trangthaisua = 1
            End If
            ' moi False with sua True marks the form as editing an existing slip rather than
            ' creating a new one.
            moi = False
            sua = True

            '--- Hien Ra--------------------------------------------------------- 
            MoTextP(True)
            MoTextCT(True)
            ' The six flags passed here are the reverse of those used when a slip is only being
            ' viewed, so the first button is locked and the next two are unlocked while editing.
            MoButton(False, True, True, False, False, False)
            MoButtonCT(True, False, False)
            ' Clearing the column filter on the detail view makes every detail line visible while
            ' the slip is being edited.
            GridView2.Columns.View.ClearColumnsFilter()
            txtSophieu.Focus()
        End If
    End Sub
End Class
