Partial Public Class frmPhieuGiaodich
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Validates the repayment fields before cmdLuu_Click saves them. Each check shows a message
    ''' and returns True at the first failure, usually focusing the field at fault, and False means
    ''' every check passed, so the checks run in order from the slip number down to the interest
    ''' ceiling.
    ''' </summary>
    Private Function TextRong() As Boolean
        If txtSophieu.Text = "" Then
            MsgBox("Chưa có số phiếu")
            Return True
        End If
        If dNgayLap.Text = "" Then
            MsgBox("Chưa có ngày lập")
            dNgayLap.Focus()
            Return True
        End If
        ' The interest rate must be positive only while the slip still has outstanding principal,
        ' so with zero principal any rate passes.
        If txtNogocHoi.EditValue > 0 Then
            If txtLaisuat.EditValue <= 0 Then
                MsgBox("Lãi suất không phù hợp")
                txtLaisuat.Focus()
                Return True
            End If
        End If
        ' The entry is rejected only when all three amounts are zero or below. One positive amount
        ' is enough.
        If txtTragoc.EditValue <= 0 And txtTralai.EditValue <= 0 And txtNolai.EditValue <= 0 Then
            MsgBox("Số tiền trả gốc, trả lãi, nợ lãi không thể <=0")
            txtTralai.Focus()
            Return True
        End If
        ' tragocsua is the principal already repaid by the entry being edited and is 0 for a new
        ' one, so an edit does not count that amount twice. Example: with 1,000,000 outstanding, a
        ' new entry repaying 1,200,000 is rejected.
        If txtTragoc.EditValue - tragocsua > txtNogocHoi.EditValue Then
            MsgBox("Số tiền trả gốc không thể > số tiền nợ gốc")
            txtTragoc.Focus()
            Return True
        End If
        ' The ceiling is the slip's earlier interest debt plus interest on the outstanding
        ' principal, taking the rate as percent per 30 days and counting both end dates. Example:
        ' 10,000,000 at 3, interest date the 1st, entry on the 10th gives 9 + 1 = 10 days,
        ' 10,000,000 × 0.03 / 30 × 10 = 100,000, plus 50,000 earlier debt allows 150,000. Above
        ' that, Nợ lãi is reset to 0.
        If txtNolai.EditValue > txtNolaihoi.EditValue + txtNogocHoi.EditValue * (txtLaisuat.EditValue / 100) / 30 * (DateDiff(DateInterval.Day, CDate(dNgaytinh.EditValue), CDate(dNgayLap.EditValue)) + 1) Then
            MsgBox("Số tiền nợ lãi không thể > số tiền đóng lãi")
            txtNolai.EditValue = 0
            txtNolai.Focus()
            Return True
        End If
        Return False
    End Function
    Private Sub cmdLuu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLuu.Click
        If TextRong() Then
            Exit Sub
        End If
        Dim ketnoi As New ClassKetnoi
        Dim sql As String
        Dim nogoc As Double
        Dim nolai As Double
        Dim tragoc As Double
        Dim tralai As Double
        Dim laisuat As Double
        nogoc = txtNogocHoi.EditValue
        laisuat = txtLaisuat.EditValue
        tragoc = txtTragoc.EditValue
        tralai = txtTralai.EditValue
        nolai = txtNolai.EditValue
        ' The log text is built once, before either branch, from the values that just passed
        ' TextRong.
        strcapnhatmoi = "Số phiếu: " + txtSophieu.Text + "; Ngày lập: " + dNgayLap.Text + "; Lãi suất: " + txtLaisuat.Text + "; Trả gốc: " + FormatNumber(tragoc, 0) + ": Trả lãi: " + FormatNumber(tralai, 0) + "; Nợ lãi: " + FormatNumber(nolai, 0) + "; Số phiếu hỏi: " + txtSophieuhoi.Text
        If moi Then
            ' kiểm tra có phiếu đóng lãi tồn tại sau phiếu bạn thêm k
            sql = "SELECT sophieu FROM dbo.tbl_giaodichtienhoi WHERE (sophieuhoi=N'" + Replace(txtSophieuhoi.Text, "'", "''") + "') and (ngaylap >= '" + ketnoi.FortmatNgayMMDDYYHHMMSS(dNgayLap.EditValue) + "')"
            ' Any repayment of the same slip dated at or after the new one blocks the insert, so
            ' entries stay in date order. The reader is closed on both paths before the next
            ' command runs.
            Dim doc As SqlClient.SqlDataReader = ketnoi.ExeCuteReader(sql)
            If doc.Read Then
                MsgBox("Không thể thêm phiếu đóng lãi có ngày giờ lập phiếu < ngày giờ của phiếu sau cùng đang tồn tại")
                dNgayLap.Focus()
                doc.Close()
                Exit Sub
            End If
            doc.Close()
            ' The VALUES list names no columns, so it follows the table's column order. ChaySql
            ' fills @p0 to @p4 from nogoc, laisuat, tragoc, tralai and nolai in that order.
            sql = "insert into tbl_giaodichtienhoi values(N'" & Replace(txtSophieu.Text, "'", "''") & "','" & ketnoi.FortmatNgayMMDDYYHHMMSS(dNgayLap.EditValue) & "','" & ketnoi.FortmatNgayMMDDYY(dNgaytinh.EditValue) & "',@p0,@p1,@p2,@p3,@p4,N'" & Replace(txtSophieuhoi.Text, "'", "''") & "')"
            ketnoi.ChaySql(sql, nogoc, laisuat, tragoc, tralai, nolai)
            Dim trangthai As Integer
            ' The slip becomes settled (1) when this entry repays the whole outstanding principal
            ' and leaves no interest debt. Example: principal 5,000,000, Trả gốc 5,000,000 and Nợ
            ' lãi 0 give 1.
            If tragoc - nogoc = 0 And nolai = 0 Then
                trangthai = 1
            Else
                trangthai = 0
            End If
            ' The slip's next interest date becomes the day after this entry, so an entry on the
            ' 10th gives the 11th, which cmdMoi copies into the next entry. The entry's Nợ lãi
            ' becomes the slip's interest debt that TextRong checks against later.
            sql = "update tbl_phieuhoi set ngaytinhlai='" & ketnoi.FortmatNgayMMDDYY(DateAdd(DateInterval.Day, 1, CDate(dNgayLap.EditValue))) & "',trangthai=" & trangthai & ",nolai=" & nolai & " where sophieu=N'" & Replace(txtSophieuhoi.Text, "'", "''") & "'"
            ketnoi.ExeCuteNonquery(sql)
            sql = "insert into tbl_nhatky values('" + ngaythaotac() + "',N'Thêm mới phiếu đóng lãi/trả gốc',N'" + Replace(strcapnhatmoi, "'", "''") + "')"
            ketnoi.ExeCuteNonquery(sql)
            MoTextP(False)
            ' LoadPhieu reloads both grids and sets cmdMoi from the slip's new status. MoButton
            ' runs after it, so its flags are the ones left on screen.
            LoadPhieu()
            MsgBox("Lưu thành công")
            MoButton(True, False, False, True, True, True)
            moi = False
            cmdMoi.Focus()
        End If
        If sua Then
            ' Only the dates, rate and amounts change. ChaySql fills @p0 to @p3 from laisuat,
            ' tragoc, tralai and nolai, and the stored nogoc stays as first saved.
            sql = "update tbl_giaodichtienhoi set ngaylap='" & ketnoi.FortmatNgayMMDDYYHHMMSS(dNgayLap.EditValue) & "',ngaytinhlai='" & ketnoi.FortmatNgayMMDDYY(dNgaytinh.EditValue) & "',laisuat=@p0,tragoc=@p1,tralai=@p2,nolai=@p3 where sophieu='" & Replace(txtSophieu.Text, "'", "''") & "'"
            ketnoi.ChaySql(sql, laisuat, tragoc, tralai, nolai)
            Dim trangthai As Integer
            ' The edited entry's earlier principal is taken out first. Example: 3,000,000
            ' outstanding, 2,000,000 before and 5,000,000 now gives 5,000,000 − 2,000,000 −
            ' 3,000,000 = 0, so with no interest debt the slip is settled.
            If tragoc - tragocsua - nogoc = 0 And nolai = 0 Then
                trangthai = 1
            Else
                trangthai = 0
            End If
            sql = "update tbl_phieuhoi set ngaytinhlai='" & ketnoi.FortmatNgayMMDDYY(DateAdd(DateInterval.Day, 1, CDate(dNgayLap.EditValue))) & "',trangthai=" & trangthai & ",nolai=" & nolai & " where sophieu=N'" & Replace(txtSophieuhoi.Text, "'", "''") & "'"
            ketnoi.ExeCuteNonquery(sql)
            sql = "insert into tbl_nhatky values('" + ngaythaotac() + "',N'Cập nhật thông tin phiếu đóng lãi/trả gốc',N'" + Replace(strcapnhatmoi, "'", "''") + "')"
            ketnoi.ExeCuteNonquery(sql)
            MoTextP(False)
            LoadPhieu()
            MsgBox("Sửa thành công")
            MoButton(True, False, False, True, True, True)
            sua = False
            cmdMoi.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Cancels an add or an edit by putting a repayment row back into the fields. MoTextP(False) at
    ''' the end locks them on every path.
    ''' </summary>
    Private Sub cmdBoqua_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBoqua.Click
        If moi Then
            moi = False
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
                    ' A negative indextct means no row was kept, so the first repayment is focused
                    ' and shown.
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
            Else
                ' With no repayments, the buttons follow the same rule as in LoadCTP: the first
                ' flag is set only for a shown, unsettled slip.
                XoaTextP()
                If txtSophieuhoi.Text <> "" And trangthaisua = 0 Then
                    MoButton(True, False, False, False, False, False)
                Else
                    MoButton(False, False, False, False, False, False)
                End If
            End If
        Else
            sua = False
            ' An edit started from the row at indextct, so that row's saved values replace the
            ' edited ones.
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
        MoTextP(False)
    End Sub
End Class
