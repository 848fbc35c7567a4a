Imports DevExpress.XtraReports.UI

''' <summary>frmPhieubanhang: sales and return slips, their lines, debt rows, list and printouts.</summary>
Public Class PhieubanhangTests
    ' Two customers and two items; KH1 already owes 100000 (a debt row from yesterday).
    Private Sub Seed()
        Db.Fresh()
        Db.Exec("insert into tbl_khachhang values(N'KH1',N'An',N'Huế',N'0901',''),(N'KH2',N'Bình',N'Vinh',N'0902','')")
        Db.Exec("insert into tbl_mathang values(N'MH1',N'Bút',N'cây',5000),(N'MH2',N'Vở',N'quyển',12000)")
        ' Dated yesterday so that slips made today come after it. Its last value, 100000, is the
        ' balance a new KH1 slip takes as old debt.
        Db.Exec("insert into tbl_congnoban values('" & Ngay(Today.AddDays(-1)) & "',N'KH1',100000,0,0,0,100000)")
    End Sub

    ''' <summary>
    ''' Every date in seeded SQL is formatted by this one call.
    ''' </summary>
    Private Function Ngay(ByVal d As Date) As String
        Return Kn.FortmatNgayMMDDYYHHMMSS(d)
    End Function

    ' A saved credit slip with its lines and debt row, as the form writes one.
    Private Sub SeedSlip(ByVal so As String, ByVal d As Date, ByVal makh As String)
        ' Header values: total 22000, old debt 100000, paid 5000 and left 117000, since 100000 +
        ' 22000 - 5000 = 117000. The status is 0, as for a sale.
        Db.Exec("insert into tbl_phieubanhang values(N'" & so & "','" & Ngay(d) & "',N'Công nợ',22000,100000,5000,117000,N'" & makh & "',0)")
        ' Lines MH1 2 x 5000 = 10000 and MH2 1 x 12000 = 12000 add up to the 22000 total; they are
        ' numbered 1 and 2.
        Db.Exec("insert into tbl_ctphieuban values(N'" & so & "',N'MH1',2,5000,10000,1),(N'" & so & "',N'MH2',1,12000,12000,2)")
        ' The debt row carries the slip's own date and the same figures, with 0 in the return
        ' column.
        Db.Exec("insert into tbl_congnoban values('" & Ngay(d) & "',N'" & makh & "',22000,0,100000,5000,117000)")
    End Sub

    Private Function Open() As frmPhieubanhang
        Dim f As New frmPhieubanhang
        ' Shown modeless so the test keeps control and drives the form's controls directly.
        f.Show()
        Return f
    End Function

    ' Types a code into a box and moves on, which runs the box's lookup.
    Private Sub Nhap(ByVal box As Control, ByVal text As String, ByVal nxt As Control)
        ' Focus must be on the box before the text changes, so that moving to nxt counts as
        ' leaving this box.
        box.Focus()
        box.Text = text
        nxt.Focus()
    End Sub

    ' Starts a slip for KH1 with the lines MH1 x 2 and MH2 x 1 (total 22000).
    Private Sub NewSlip(ByVal f As frmPhieubanhang)
        ' cmdMoi clears the form for a new slip; quantities go in through EditValue.
        f.cmdMoi.PerformClick()
        Nhap(f.txtMaKH, "KH1", f.txtMaMH)
        Nhap(f.txtMaMH, "MH1", f.txtSL)
        f.txtSL.EditValue = 2
        f.cmdAdd.PerformClick()
        Nhap(f.txtMaMH, "MH2", f.txtSL)
        f.txtSL.EditValue = 1
        f.cmdAdd.PerformClick()
    End Sub

    ' The rows of a query as "v v v|v v v", amounts without decimals.
    Private Function Dong(ByVal sql As String) As String
        ' Decimals print with format "0", so a stored 22000.00 reads "22000". Fields are joined by
        ' spaces and rows by "|", so a text value with a space, such as "Công nợ", reads as two
        ' words.
        Return String.Join("|", Db.Rows(sql).Rows.Cast(Of DataRow).Select(Function(r) String.Join(" ", r.ItemArray.Select(Function(v) If(TypeOf v Is Decimal, CDec(v).ToString("0"), CStr(v))))))
    End Function

    <Fact>
    Public Sub CreditSaleWritesSlipLinesDebtRowAndLog()
        Seed()
        Ui.Run(Sub()
                   Dim f = Open()
                   NewSlip(f)
                   Assert.Equal("An", f.txtTenKH.Text)
                   ' Paying 5000 leaves 100000 old debt + 22000 - 5000 = 117000.
                   f.txtDatra.EditValue = 5000
                   Assert.Equal(117000, CDbl(f.txtConno.EditValue))
                   f.cmdLuu.PerformClick()
                   Assert.Equal("Lưu thành công", Ui.LastMessage())
                   f.Close()
               End Sub)
        ' With no earlier slip, the form numbers this one 00001.
        Assert.Equal("Công nợ 22000 100000 5000 117000 KH1 0", Dong("select httt, tongtien, nocu, datra, conno, makh, trangthai from tbl_phieubanhang where sophieu=N'00001'"))
        Assert.Equal("MH1 2 10000 1|MH2 1 12000 2", Dong("select mamh, sl, tt, stt from tbl_ctphieuban where sophieu=N'00001' order by stt"))
        ' Filtering on psno=22000 picks the new debt row and leaves out the seeded one.
        Assert.Equal("22000 0 100000 5000 117000", Dong("select psno, truno, nocu, datra, conno from tbl_congnoban where psno=22000"))
        ' The log text names the slip's lines, down to the last item.
        Assert.Contains("Mã MH: MH2", CStr(Db.Scalar("select noidung from tbl_nhatky where thaotac=N'Thêm mới phiếu bán hàng hàng/trả hàng'")))
    End Sub

    <Fact>
    Public Sub CashSaleWritesNoDebtRow()
        Seed()
        Ui.Run(Sub()
                   Dim f = Open()
                   NewSlip(f)
                   ' Focus goes into the payment box and back out so the change is handled as a
                   ' user's pick. Index 1 is the cash option.
                   f.cobHTTT.Focus()
                   f.cobHTTT.SelectedIndex = 1
                   f.txtDatra.Focus()
                   f.cmdLuu.PerformClick()
                   Assert.Equal("Lưu thành công", Ui.LastMessage())
                   f.Close()
               End Sub)
        ' A cash sale records 0 paid and leaves the old debt of 100000 as it was.
        Assert.Equal("Tiền mặt 22000 100000 0 100000 0", Dong("select httt, tongtien, nocu, datra, conno, trangthai from tbl_phieubanhang"))
        ' Only the seeded debt row exists, so the cash sale wrote none.
        Assert.Equal(1, Db.Rows("select * from tbl_congnoban").Rows.Count)
    End Sub

    <Fact>
    Public Sub CashReturnIsNegativeWithItsDebtRowInTrunoAndCannotBeCredit()
        Seed()
        Ui.Run(Sub()
                   Dim f = Open()
                   NewSlip(f)
                   ' Switching to a return makes the totals negative.
                   f.rdoTrahang.PerformClick()
                   f.cobHTTT.Focus()
                   ' On a return, picking the credit option (index 0) is refused with a message,
                   ' and the box goes back to cash.
                   f.cobHTTT.SelectedIndex = 0
                   f.txtDatra.Focus()
                   Assert.Equal("Phiếu trả hàng không thể chọn hình thức là công nợ", Ui.LastMessage())
                   Assert.Equal(1, f.cobHTTT.SelectedIndex)
                   f.cmdLuu.PerformClick()
                   Assert.Equal("Lưu thành công", Ui.LastMessage())
                   f.Close()
               End Sub)
        ' The return's total is -22000, and the amount owed drops to 100000 - 22000 = 78000.
        ' Status 1 marks a return.
        Assert.Equal("Tiền mặt -22000 100000 0 78000 1", Dong("select httt, tongtien, nocu, datra, conno, trangthai from tbl_phieubanhang"))
        ' The return's debt row puts 22000 in truno and 0 in psno.
        Assert.Equal("0 22000 100000 0 78000", Dong("select psno, truno, nocu, datra, conno from tbl_congnoban where truno>0"))
    End Sub

    <Fact>
    Public Sub SaveRefusesEmptyFieldsNoLinesAndADateBeforeTheLatestSlip()
        Seed()
        ' P9 is dated tomorrow, so a slip made now is earlier than the latest existing one.
        SeedSlip("P9", Now.AddDays(1), "KH1")
        Ui.Run(Sub()
                   Dim f = Open()
                   ' Save checks come in this order: customer code, lines, slip number, then the
                   ' date against the latest slip.
                   f.cmdMoi.PerformClick()
                   f.cmdLuu.PerformClick()
                   Assert.Equal("Chưa có mã khách hàng", Ui.LastMessage())
                   Nhap(f.txtMaKH, "KH1", f.txtMaMH)
                   f.cmdLuu.PerformClick()
                   Assert.Equal("Không có dữ liệu chi tiết để lưu", Ui.LastMessage())
                   Nhap(f.txtMaMH, "MH1", f.txtSL)
                   f.txtSL.EditValue = 1
                   f.cmdAdd.PerformClick()
                   f.txtSophieu.Text = ""
                   f.cmdLuu.PerformClick()
                   Assert.Equal("Chưa có số phiếu", Ui.LastMessage())
                   f.txtSophieu.Text = "P1"
                   f.cmdLuu.PerformClick()
                   Assert.Equal("Không thể thêm phiếu bán hàng công nợ có ngày giờ lập phiếu < ngày giờ của phiếu sau cùng đang tồn tại", Ui.LastMessage())
                   f.Close()
               End Sub)
        ' Every save was refused, so P9 is still the only slip.
        Assert.Equal("P9", Dong("select sophieu from tbl_phieubanhang"))
    End Sub

    <Fact>
    Public Sub LinesAreEditedAndDeletedBeforeSaving()
        Seed()
        Ui.Run(Sub()
                   Dim f = Open()
                   NewSlip(f)
                   ' Row 0 is MH1 and row 1 is MH2, in the order they were added.
                   f.GridView2.PerformRowClick(0)
                   f.cmdUpdate.PerformClick()
                   f.txtSL.EditValue = 3
                   f.cmdDelete.PerformClick()
                   f.GridView2.PerformRowClick(1)
                   f.cmdDelete.PerformClick()
                   ' Deleting a line asks for confirmation first.
                   Assert.Equal("Bạn muốn xóa mặt hàng này không", Ui.LastMessage())
                   ' Only MH1 x 3 is left. That is 3 x 5000 = 15000, and with the old debt of
                   ' 100000 and nothing paid, the total owed is 115000.
                   Assert.Equal(115000, CDbl(f.txtConno.EditValue))
                   f.cmdLuu.PerformClick()
                   f.Close()
               End Sub)
        ' The kept line keeps its number 1.
        Assert.Equal("MH1 3 5000 15000 1", Dong("select mamh, sl, dg, tt, stt from tbl_ctphieuban"))
        Assert.Equal("15000 115000", Dong("select tongtien, conno from tbl_phieubanhang"))
    End Sub

    <Fact>
    Public Sub LatestSlipIsEditedWithItsDebtRowReplaced()
        Seed()
        ' Dated one second after midnight today, so P1 is later than the seeded debt row and is
        ' the slip the form shows on opening.
        SeedSlip("P1", Today.AddSeconds(1), "KH1")
        Ui.Run(Sub()
                   Dim f = Open()
                   Assert.Equal("P1", f.txtSophieu.Text)
                   f.cmdSua.PerformClick()
                   ' Paying the full 22000 leaves 100000 + 22000 - 22000 = 100000.
                   f.txtDatra.EditValue = 22000
                   f.cmdLuu.PerformClick()
                   Assert.Equal("Sửa thành công", Ui.LastMessage())
                   f.Close()
               End Sub)
        Assert.Equal("22000 100000 22000 100000", Dong("select tongtien, nocu, datra, conno from tbl_phieubanhang"))
        ' A single row comes back, so P1's debt row was replaced rather than added to.
        Assert.Equal("22000 0 100000 22000 100000", Dong("select psno, truno, nocu, datra, conno from tbl_congnoban where psno=22000"))
        ' Editing the header leaves both lines in place.
        Assert.Equal(2, Db.Rows("select * from tbl_ctphieuban where sophieu=N'P1'").Rows.Count)
    End Sub

    <Fact>
    Public Sub OnlyTheLatestSlipIsDeletedWithItsLinesAndDebtRow()
        Seed()
        SeedSlip("P1", Today.AddSeconds(1), "KH1")
        SeedSlip("P2", Today.AddSeconds(2), "KH1")
        Ui.Run(Sub()
                   Dim f = Open()
                   ' The list shows the newest slip first, so row 1 is P1 and row 0 is P2.
                   f.GridView1.FocusedRowHandle = 1
                   Assert.Equal("P1", f.txtSophieu.Text)
                   f.cmdXoa.PerformClick()
                   ' P1 is not the latest slip, so deleting it is refused.
                   Assert.Equal("Chỉ được phép xóa phiếu bán hàng sau cùng", Ui.LastMessage())
                   f.GridView1.FocusedRowHandle = 0
                   f.cmdXoa.PerformClick()
                   Assert.Equal("Bạn có chắc xóa phiếu bán hàng này không?", Ui.LastMessage())
                   Assert.Equal(1, f.GridView1.RowCount)
                   f.Close()
               End Sub)
        ' P2's lines and debt row went with it: three debt rows became two.
        Assert.Equal("P1", Dong("select sophieu from tbl_phieubanhang"))
        Assert.Equal("P1|P1", Dong("select sophieu from tbl_ctphieuban"))
        Assert.Equal(2, Db.Rows("select * from tbl_congnoban").Rows.Count)
    End Sub

    <Fact>
    Public Sub ListFiltersByDateRangeAndCustomer()
        Seed()
        ' A and B fall inside the range set below, C after it and D before it. A and C belong to
        ' KH1, B and D to KH2.
        SeedSlip("A", #12/20/2025 9:00:00 AM#, "KH1")
        SeedSlip("B", #1/10/2026 9:00:00 AM#, "KH2")
        SeedSlip("C", #2/5/2026 9:00:00 AM#, "KH1")
        SeedSlip("D", #1/20/2025 9:00:00 AM#, "KH2")
        Dim ds As New List(Of String)
        Ui.WhenShown(Of frmIn)(Sub(p)
                                   ds.AddRange(CType(p.DocumentViewer1.DocumentSource, XtraReport).Pages.SelectMany(Function(g) g.Texts))
                                   p.Close()
                               End Sub)
        Ui.Run(Sub()
                   Dim f = Open()
                   ' The list is empty on opening, before the date range is set.
                   Assert.Equal(0, f.GridView1.RowCount)
                   ' Unchecking chkNgayHT makes the view use the two date boxes.
                   f.chkNgayHT.Checked = False
                   f.dTungay.EditValue = #12/1/2025#
                   f.dDenngay.EditValue = #1/31/2026#
                   f.cmdXem.PerformClick()
                   ' The newest slip comes first, so B is listed before A, and C and D fall
                   ' outside the range.
                   Assert.Equal("B A", String.Join(" ", Enumerable.Range(0, f.GridView1.RowCount).Select(Function(i) f.GridView1.GetRowCellValue(i, "Số phiếu"))))
                   ' The printed list holds what the view shows.
                   f.cmdInDS.PerformClick()
                   Assert.Contains("A", ds)
                   Assert.Contains("B", ds)
                   Assert.DoesNotContain("C", ds)
                   ' Entering KH2 fills in the customer name and narrows the next view to that
                   ' customer's slips.
                   Nhap(f.txtMakhT, "KH2", f.cmdXem)
                   Assert.Equal("Bình", f.txtTenKHT.Text)
                   f.cmdXem.PerformClick()
                   Assert.Equal(1, f.GridView1.RowCount)
                   ' The form fills its slip fields from the focused row.
                   Assert.Equal("B", f.txtSophieu.Text)
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub SlipAndListArePrintedWithTheirLinesAndTotals()
        Seed()
        SeedSlip("P1", Today.AddSeconds(1), "KH1")
        ' 38 more lines of MH1 run the slip onto a second page; its new debt sums them all.
        For i = 3 To 40
            ' Numbered 3 to 40 so they follow the two seeded lines.
            Db.Exec("insert into tbl_ctphieuban values(N'P1',N'MH1',1,5000,5000," & i & ")")
        Next
        Dim phieu As New List(Of String), ds As New List(Of String)
        ' cmdIn is clicked before cmdInDS, so the first printout to appear is expected to be the
        ' slip and the second the list.
        Ui.WhenShown(Of frmIn)(Sub(p)
                                   phieu.AddRange(CType(p.DocumentViewer1.DocumentSource, XtraReport).Pages.SelectMany(Function(g) g.Texts))
                                   p.Close()
                               End Sub)
        Ui.WhenShown(Of frmIn)(Sub(p)
                                   ds.AddRange(CType(p.DocumentViewer1.DocumentSource, XtraReport).Pages.SelectMany(Function(g) g.Texts))
                                   p.Close()
                               End Sub)
        Ui.Run(Sub()
                   Dim f = Open()
                   f.cmdIn.PerformClick()
                   f.cmdInDS.PerformClick()
                   f.Close()
               End Sub)
        Assert.Contains("PHIẾU BÁN HÀNG", phieu)
        Assert.Contains("Bút", phieu)
        Assert.Contains("Vở", phieu)
        ' The lines total 22000 + 38 x 5000 = 212000, shown with a group separator. 117,000 is the
        ' slip's stored remaining debt.
        Assert.Contains("212,000", phieu)
        Assert.Contains("117,000", phieu)
        ' The list shows the slip number and the customer's name.
        Assert.Contains("P1", ds)
        Assert.Contains("An", ds)
    End Sub
End Class
