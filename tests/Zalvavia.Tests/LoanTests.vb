Imports DevExpress.XtraReports.UI

''' <summary>Loans: vouchers (frmPhieuhoiNo), payments and receipt (frmPhieuGiaodich), provisional interest (frmTamtinhLai).</summary>
Public Class LoanTests
    ''' <summary>
    ''' Reads one voucher's next interest date, carried interest and status; Rows(0) throws when the
    ''' voucher is missing, which fails the test.
    ''' </summary>
    Private Shared Function LoanRow(ByVal sophieu As String) As DataRow
        Return Db.Rows("select ngaytinhlai, nolai, trangthai from tbl_phieuhoi where sophieu=N'" & sophieu & "'").Rows(0)
    End Function

    ' Customer KH01 with loan A (10,000,000, listed first) and its payments P1 (01/10/2026) and P2 (01/20);
    ' customer KH02 with loan B and its payment P3 (01/15), which falls between P1 and P2.
    Private Shared Sub Seed()
        Db.Exec("insert into tbl_khachhang values(N'KH01',N'Nguyễn An',N'Huế',N'0905',''),(N'KH02',N'Trần Bình',N'Đà Nẵng',N'0906','')")
        ' Each loan's next interest date is the day after its last payment, and its carried
        ' interest equals the amount that payment carried (20,000 for A, 70,000 for B), so the
        ' seed matches what saving those payments would leave.
        Db.Exec("insert into tbl_phieuhoi values(N'A','01/02/2026 08:00:00',10000000,N'KH01','01/21/2026',20000,N'',0),(N'B','01/01/2026 08:00:00',5000000,N'KH02','01/16/2026',70000,N'',0)")
        ' P2's period starts the day after P1, so A's two payments chain; P3 is B's only payment.
        Db.Exec("insert into tbl_giaodichtienhoi values(N'P1','01/10/2026 10:00:00','01/01/2026',10000000,3,0,80000,20000,N'A'),(N'P2','01/20/2026 10:00:00','01/11/2026',10000000,3,0,100000,20000,N'A'),(N'P3','01/15/2026 10:00:00','01/01/2026',5000000,3,0,0,70000,N'B')")
    End Sub

    ' Opens the payments form listing every open loan (no date filter).
    Private Shared Function OpenGiaodich() As frmPhieuGiaodich
        Dim f As New frmPhieuGiaodich
        f.Show()
        ' Clearing the checkbox and both dates after Show replaces whatever Load put there, and
        ' Xem then reloads the list with no date bounds.
        f.chkNgayHT.Checked = False
        f.dTungay.Text = ""
        f.dDenngay.Text = ""
        f.cmdXem.PerformClick()
        Return f
    End Function

    <Fact>
    Public Sub LoanVoucherIsCreatedOpenWithItsLog()
        Db.Fresh()
        Db.Exec("insert into tbl_khachhang values(N'KH01',N'Nguyễn An',N'Huế',N'0905','')")
        Ui.Run(Sub()
                   Dim f As New frmPhieuhoiNo
                   f.Show()
                   f.cmdMoi.PerformClick()
                   ' Voucher numbers follow the NextIdN rule: two year digits, then 00001 on an
                   ' empty table.
                   Assert.Equal(Right(CStr(Now.Year), 2) & "00001", f.txtSophieu.Text)
                   f.txtMaKH.Text = "KH01"
                   f.txtTienhoi.EditValue = 5000000
                   f.txtGhichu.Text = "Nhẫn vàng"
                   f.cmdLuu.PerformClick()
                   Assert.Equal("Lưu thành công", Ui.LastMessage())
                   ' The grid shows the customer's name looked up from KH01, not the code.
                   Assert.Equal("Nguyễn An", f.GridView1.GetRowCellValue(0, "Khách hàng"))
                   f.Close()
               End Sub)
        Dim r = Db.Rows("select tienhoi, makh, ngaytinhlai, nolai, trangthai, ghichu from tbl_phieuhoi").Rows(0)
        ' A new voucher starts accruing today, with nothing carried and status 0, the open state
        ' the payments form lists.
        Assert.Equal(New Object() {5000000D, "KH01", Today, 0D, 0, "Nhẫn vàng"}, r.ItemArray)
        Assert.Equal("Thêm mới phiếu hỏi", Db.Scalar("select thaotac from tbl_nhatky"))
    End Sub

    <Fact>
    Public Sub LoanVoucherWithoutCustomerIsRefused()
        Db.Fresh()
        Ui.Run(Sub()
                   Dim f As New frmPhieuhoiNo
                   f.Show()
                   f.cmdMoi.PerformClick()
                   f.txtTienhoi.EditValue = 5000000
                   f.cmdLuu.PerformClick()
                   f.Close()
               End Sub)
        ' The refusal is read after Ui.Run returns, so the last message is still available once
        ' the form is closed.
        Assert.Equal("Chưa có khách hàng", Ui.LastMessage())
        Assert.Equal(0, Db.Rows("select * from tbl_phieuhoi").Rows.Count)
    End Sub

    <Fact>
    Public Sub LoanVoucherIsEditedAndDeletedOnlyWhileUnpaid()
        Db.Fresh()
        Seed()
        Ui.Run(Sub()
                   Dim f As New frmPhieuhoiNo
                   f.Show()
                   ' The form opens on the first listed voucher, A.
                   Assert.Equal("A", f.txtSophieu.Text)
                   f.cmdSua.PerformClick()
                   ' A has payments, so Sua is refused.
                   Assert.Equal("Phiếu hỏi đã có phiếu đóng lãi, không thể sửa hoặc xóa", Ui.LastMessage())
                   ' Deleting A's payments while the form stays open lets the next Sua through, so
                   ' the check reads the database at each click.
                   Db.Exec("delete from tbl_giaodichtienhoi where sophieuhoi=N'A'")
                   f.cmdSua.PerformClick()
                   f.txtTienhoi.EditValue = 6000000
                   f.cmdLuu.PerformClick()
                   Assert.Equal("Sửa thành công", Ui.LastMessage())
                   Assert.Equal(6000000D, CDec(Db.Scalar("select tienhoi from tbl_phieuhoi where sophieu=N'A'")))
                   f.cmdXoa.PerformClick()
                   Assert.Equal("Bạn có chắc xóa phiếu hỏi này không?", Ui.LastMessage())
                   ' After A is deleted, the form moves on to the remaining voucher, B.
                   Assert.Equal("B", f.txtSophieu.Text)
                   f.Close()
               End Sub)
        Assert.Equal(0, Db.Rows("select * from tbl_phieuhoi where sophieu=N'A'").Rows.Count)
        ' Only the accepted edit and the delete are logged; sorting by ngay and then by text keeps
        ' the order fixed even when both fall in the same second.
        Assert.Equal({"Cập nhật thông tin phiếu hỏi", "Xóa phiếu hỏi"}, Db.Rows("select thaotac from tbl_nhatky order by ngay, thaotac").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))))
    End Sub

    <Fact>
    Public Sub PaymentChargesInterestByTheFormulaAndRepaysPrincipal()
        Db.Fresh()
        Db.Exec("insert into tbl_khachhang values(N'KH01',N'Nguyễn An',N'Huế',N'0905','')")
        Db.Exec("insert into tbl_phieuhoi values(N'A','01/01/2026 08:00:00',10000000,N'KH01','01/01/2026',50000,N'',0)")
        Ui.Run(Sub()
                   Dim f = OpenGiaodich()
                   f.cmdMoi.PerformClick()
                   ' The time of day plays no part: the days counted and the next interest date
                   ' depend on the date only.
                   f.dNgayLap.EditValue = #1/10/2026 3:30:00 PM#
                   f.txtTragoc.EditValue = 1000000
                   f.txtNolai.EditValue = 20000
                   f.txtLaisuat.EditValue = 3
                   ' 50,000 owed + 10,000,000 × 3%/30 × 10 days (01/01 to 01/10, both counted) − 20,000 carried.
                   Assert.Equal(130000.0, CDbl(f.txtTralai.EditValue), 4)
                   ' Daily interest is 10,000,000 × 0.03 / 30 = 10,000, so 10 days give 100,000,
                   ' and 50,000 + 100,000 − 20,000 = 130,000 is what Luu saves.
                   f.cmdLuu.PerformClick()
                   Assert.Equal("Lưu thành công", Ui.LastMessage())
                   ' Remaining principal after saving: 10,000,000 − 1,000,000.
                   Assert.Equal(9000000.0, CDbl(f.txtNogocHoi.EditValue))
                   f.Close()
               End Sub)
        Dim p = Db.Rows("select tragoc, tralai, nolai from tbl_giaodichtienhoi where sophieuhoi=N'A'").Rows(0)
        Assert.Equal({1000000D, 130000D, 20000D}, p.ItemArray.Select(Function(v) CDec(v)).ToArray())
        Dim l = LoanRow("A")
        ' The loan now accrues from the day after the payment, carries the 20,000 left unpaid and
        ' stays open.
        Assert.Equal({CObj(#1/11/2026#), CObj(20000D), CObj(0)}, {l(0), CDec(l(1)), l(2)})
    End Sub

    <Fact>
    Public Sub CarryingAllTheInterestDueIsAcceptedAndMoreIsRefused()
        Db.Fresh()
        Db.Exec("insert into tbl_khachhang values(N'KH01',N'Nguyễn An',N'Huế',N'0905','')")
        Db.Exec("insert into tbl_phieuhoi values(N'A','12/01/2026 08:00:00',5000000,N'KH01','12/06/2026',20000,N'',0)")
        Ui.Run(Sub()
                   Dim f = OpenGiaodich()
                   f.cmdMoi.PerformClick()
                   f.dNgayLap.EditValue = #12/15/2026 10:00:00 AM#
                   f.txtLaisuat.EditValue = 3
                   f.txtTragoc.EditValue = 1000000
                   ' 20,000 owed + 5,000,000 × 3%/30 × 10 days (12/06 to 12/15, both counted).
                   f.txtNolai.EditValue = 70001
                   ' The amount due is 20,000 + 5,000,000 × 0.001 × 10 = 70,000, so carrying
                   ' 70,001 is more than is due and Luu refuses.
                   f.cmdLuu.PerformClick()
                   Assert.Equal("Số tiền nợ lãi không thể > số tiền đóng lãi", Ui.LastMessage())
                   f.txtNolai.EditValue = 70000
                   ' Carrying exactly the 70,000 due leaves nothing to pay now, and that is
                   ' accepted.
                   Assert.Equal(0.0, CDbl(f.txtTralai.EditValue), 4)
                   f.cmdLuu.PerformClick()
                   Assert.Equal("Lưu thành công", Ui.LastMessage())
                   f.Close()
               End Sub)
        ' The loan's carried interest becomes the 70,000 carried by this payment.
        Assert.Equal(70000D, CDec(LoanRow("A")(1)))
    End Sub

    <Fact>
    Public Sub PayingOffPrincipalAndInterestSettlesTheLoan()
        Db.Fresh()
        Db.Exec("insert into tbl_khachhang values(N'KH01',N'Nguyễn An',N'Huế',N'0905','')")
        Db.Exec("insert into tbl_phieuhoi values(N'A','01/01/2026 08:00:00',10000000,N'KH01','01/01/2026',0,N'',0)")
        Ui.Run(Sub()
                   Dim f = OpenGiaodich()
                   f.cmdMoi.PerformClick()
                   f.dNgayLap.EditValue = #1/10/2026 3:30:00 PM#
                   f.txtLaisuat.EditValue = 3
                   ' Repaying the whole principal with nothing carried settles the loan on save.
                   f.txtTragoc.EditValue = 10000000
                   f.cmdLuu.PerformClick()
                   ' A settled loan drops out of the open list; chkTatToan lists settled loans
                   ' instead.
                   Assert.Equal(0, f.GridView1.RowCount)
                   f.chkTatToan.Checked = True
                   f.cmdXem.PerformClick()
                   Assert.Equal("A", f.GridView1.GetRowCellValue(0, "Số phiếu"))
                   f.cmdMoi.PerformClick()
                   ' A settled loan takes no new payment.
                   Assert.Equal("Phiếu hỏi đã được tất toán xong rồi", Ui.LastMessage())
                   f.Close()
               End Sub)
        ' Status 1 marks the settled loan.
        Assert.Equal(1, LoanRow("A")(2))
    End Sub

    <Fact>
    Public Sub LatestPaymentIsEditedFromThisLoansCarriedInterest()
        Db.Fresh()
        Seed()
        Ui.Run(Sub()
                   Dim f = OpenGiaodich()
                   Assert.Equal("A", f.txtSophieuhoi.Text)
                   ' GridView2 lists the payments of the loan shown, A: row 0 is P1 and row 1 is
                   ' the later P2.
                   f.GridView2.PerformRowClick(0)
                   f.cmdSua.PerformClick()
                   ' Only P2, the latest payment, may be edited.
                   Assert.Equal("Chỉ được phép sửa phiếu đóng lãi sau cùng", Ui.LastMessage())
                   f.GridView2.PerformRowClick(1)
                   f.cmdSua.PerformClick()
                   f.txtLaisuat.EditValue = 2
                   ' P1 carried 20,000 (loan B's P3, between P1 and P2, carried 70,000): 20,000 + 10,000,000 × 2%/30 × 10 − 20,000.
                   Assert.Equal(10000000.0 * 2 / 100 / 30 * 10, CDbl(f.txtTralai.EditValue), 4)
                   ' Saved under Vietnamese regional settings, whose decimal separator is a comma.
                   Dim culture = Threading.Thread.CurrentThread.CurrentCulture
                   ' Vietnamese settings write decimals with a comma; the amount saved under them
                   ' is checked after Ui.Run.
                   Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("vi-VN")
                   Try
                       f.cmdLuu.PerformClick()
                   Finally
                       ' The thread's culture is restored even if Luu throws, so the rest of the
                       ' test runs under the usual settings.
                       Threading.Thread.CurrentThread.CurrentCulture = culture
                   End Try
                   Assert.Equal("Sửa thành công", Ui.LastMessage())
                   ' A range across the year end lists loan B (01/01/2026), not A (01/02/2026).
                   f.dTungay.EditValue = #12/15/2025#
                   f.dDenngay.EditValue = #1/1/2026#
                   f.cmdXem.PerformClick()
                   Assert.Equal(1, f.GridView1.RowCount)
                   Assert.Equal("B", f.txtSophieuhoi.Text)
                   f.Close()
               End Sub)
        Dim p = Db.Rows("select laisuat, tralai from tbl_giaodichtienhoi where sophieu=N'P2'").Rows(0)
        Assert.Equal(2.0, CDbl(p(0)))
        ' 10,000,000 × 0.02 / 30 × 10 = 66,666.666…, stored to two places.
        Assert.Equal(66666.67, CDbl(p(1)), 2)
    End Sub

    <Fact>
    Public Sub OnlyTheLatestPaymentIsDeletedAndTheLoanRollsBack()
        Db.Fresh()
        Seed()
        Ui.Run(Sub()
                   Dim f = OpenGiaodich()
                   f.GridView2.PerformRowClick(0)
                   f.cmdXoa.PerformClick()
                   ' P1 is not the latest payment, so its delete is refused.
                   Assert.Equal("Chỉ được phép xóa phiếu đóng lãi sau cùng", Ui.LastMessage())
                   f.GridView2.PerformRowClick(1)
                   f.cmdXoa.PerformClick()
                   Assert.Equal("Bạn có chắc xóa phiếu đống lãi này không?", Ui.LastMessage())
                   ' Deleting P2 leaves only P1 in the list.
                   Assert.Equal(1, f.GridView2.RowCount)
                   f.Close()
               End Sub)
        Assert.Equal("P1", Db.Scalar("select sophieu from tbl_giaodichtienhoi where sophieuhoi=N'A'"))
        Dim l = LoanRow("A")
        ' Loan A rolls back to what P1 left: accrual from the day after P1, and P1's carried
        ' 20,000.
        Assert.Equal({CObj(#1/11/2026#), CObj(20000D), CObj(0)}, {l(0), CDec(l(1)), l(2)})
    End Sub

    <Fact>
    Public Sub PaymentReceiptShowsTheLoanAndThePayment()
        Db.Fresh()
        Seed()
        Dim texts As New List(Of String)
        ' Starts as True so that the final assertion also fails when the receipt is never shown.
        Dim tattoan As Boolean = True
        Ui.WhenShown(Of frmIn)(Sub(p)
                                   Dim rp = CType(p.DocumentViewer1.DocumentSource, XtraReport)
                                   ' Every text item of every rendered page is kept, so the
                                   ' assertions below can look for printed strings.
                                   texts.AddRange(rp.Pages.SelectMany(Function(pg) pg.Items).Select(Function(i) i.Text))
                                   tattoan = CType(rp, rpPhieuThuLai).chkTattoan.Checked
                                   p.Close()
                               End Sub)
        Ui.Run(Sub()
                   Dim f = OpenGiaodich()
                   ' Row 1 is P2, the payment printed.
                   f.GridView2.PerformRowClick(1)
                   f.cmdIn.PerformClick()
                   f.Close()
               End Sub)
        Assert.Contains("Số: A", texts)
        Assert.Contains("Khách hàng: Nguyễn An (Địa chỉ: Huế)", texts)
        Assert.Contains("P2", texts)
        ' P2's interest paid, with group separators under the current culture, as the receipt is
        ' expected to print it.
        Assert.Contains(String.Format("{0:n0}", 100000), texts)
        ' P2's period start, printed day first.
        Assert.Contains("11/01/2026", texts)
        ' Loan A is still open, so the settled box is unchecked.
        Assert.False(tattoan)
    End Sub

    <Fact>
    Public Sub ProvisionalInterestOfTheOpenLoans()
        Db.Fresh()
        Db.Exec("insert into tbl_khachhang values(N'KH01',N'Nguyễn An',N'Huế',N'0905',''),(N'KH02',N'Trần Bình',N'Đà Nẵng',N'0906','')")
        ' C has status 1, settled, so it is left out, and A and B remain.
        Db.Exec("insert into tbl_phieuhoi values(N'A','12/01/2025 08:00:00',10000000,N'KH01','01/01/2026',50000,N'',0),(N'B','12/02/2025 08:00:00',5000000,N'KH02','01/06/2026',0,N'',0),(N'C','12/03/2025 08:00:00',7000000,N'KH02','12/03/2025',0,N'',1)")
        ' P1 repaid 2,000,000 of A's principal, leaving 8,000,000.
        Db.Exec("insert into tbl_giaodichtienhoi values(N'P1','12/31/2025 10:00:00','12/01/2025',10000000,3,2000000,300000,50000,N'A')")
        Ui.Run(Sub()
                   Dim f As New frmTamtinhLai
                   f.Show()
                   f.dNgay.EditValue = #1/10/2026#
                   f.txtLaisuat.EditValue = 3
                   f.cmdXem.PerformClick()
                   Dim v = f.GridView1
                   Assert.Equal(2, v.RowCount)
                   ' A: 8,000,000 still owed × 3%/30 × 10 days = 80,000, plus 50,000 carried; B: 5,000,000 × 3%/30 × 5 days.
                   Assert.Equal({"A", "B"}, {v.GetRowCellValue(0, "Số phiếu"), v.GetRowCellValue(1, "Số phiếu")})
                   Assert.Equal(8000000.0, CDbl(v.GetRowCellValue(0, "Gốc còn nợ")))
                   Assert.Equal(80000.0, CDbl(v.GetRowCellValue(0, "Lãi tạm tính")), 4)
                   ' The total column adds A's carried 50,000 to its 80,000 provisional interest,
                   ' giving 130,000.
                   Assert.Equal(130000.0, CDbl(v.GetRowCellValue(0, "Tổng lãi")), 4)
                   ' B accrues 5,000 a day over 5 days, giving 25,000.
                   Assert.Equal(25000.0, CDbl(v.GetRowCellValue(1, "Lãi tạm tính")), 4)
                   ' The column total sums provisional interest only: 80,000 + 25,000, without A's
                   ' carried 50,000.
                   Assert.Equal(105000.0, CDbl(v.Columns("Lãi tạm tính").SummaryItem.SummaryValue), 4)
                   ' Filtering on KH02 keeps only B, because that customer's other voucher, C, is
                   ' settled.
                   f.txtMakhT.Text = "KH02"
                   f.cmdXem.PerformClick()
                   Assert.Equal(1, v.RowCount)
                   f.Close()
               End Sub)
    End Sub
End Class
