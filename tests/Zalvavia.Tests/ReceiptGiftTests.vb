Imports DevExpress.XtraReports.UI

''' <summary>frmPhieuthuNo (debt collection receipts, printed through rpPhieuThuNo) and frmPhieutangpham (gift vouchers).</summary>
Public Class ReceiptGiftTests
    ' Customer KH1 owes 1000000 (a debt row from three days ago); gifts TP1 and TP2.
    Private Sub Seed()
        Db.Fresh()
        Db.Exec("insert into tbl_khachhang values(N'KH1',N'An',N'Huế',N'0901','')")
        Db.Exec("insert into tbl_tangpham values(N'TP1',N'Nón',N'cái'),(N'TP2',N'Áo',N'chiếc')")
        ' Dated three days back, so receipts seeded one or two days back, and those made today,
        ' come after it. 1000000 is the balance the first receipt takes as old debt.
        Db.Exec("insert into tbl_congnoban values('" & Ngay(-3) & "',N'KH1',1000000,0,0,0,1000000)")
    End Sub

    Private Function Ngay(ByVal days As Integer) As String
        ' Dates are counted in days from today and formatted the same way for every seeded row.
        Return Kn.FortmatNgayMMDDYYHHMMSS(Today.AddDays(days))
    End Function

    ' A receipt of KH1 made some days ago, with its debt row, as the form saves one.
    Private Sub SeedReceipt(ByVal so As String, ByVal days As Integer, ByVal nocu As Integer, ByVal datra As Integer)
        ' The amount left is worked out as nocu - datra, so 1000000 and 200000 give 800000.
        Db.Exec("insert into tbl_phieuthu values(N'" & so & "','" & Ngay(days) & "'," & nocu & "," & datra & "," & (nocu - datra) & ",N'tiền mặt',N'KH1')")
        ' Its debt row has 0 in psno and truno, followed by the receipt's own three amounts.
        Db.Exec("insert into tbl_congnoban values('" & Ngay(days) & "',N'KH1',0,0," & nocu & "," & datra & "," & (nocu - datra) & ")")
    End Sub

    ' Types a code into a box and moves on, which runs the box's lookup.
    Private Sub Nhap(ByVal box As Control, ByVal text As String, ByVal nxt As Control)
        box.Focus()
        box.Text = text
        nxt.Focus()
    End Sub

    ' The rows of a query as "v v v|v v v", amounts without decimals.
    Private Function Dong(ByVal sql As String) As String
        Return String.Join("|", Db.Rows(sql).Rows.Cast(Of DataRow).Select(Function(r) String.Join(" ", r.ItemArray.Select(Function(v) If(TypeOf v Is Decimal, CDec(v).ToString("0"), CStr(v))))))
    End Function

    <Fact>
    Public Sub ReceiptLowersTheCustomersDebt()
        Seed()
        Ui.Run(Sub()
                   Dim f As New frmPhieuthuNo
                   f.Show()
                   f.cmdMoi.PerformClick()
                   ' Leaving the code box looks up KH1 and fills in 1000000 as old debt.
                   Nhap(f.txtMaKH, "KH1", f.txtDatra)
                   Assert.Equal(1000000, CDbl(f.txtNocu.EditValue))
                   ' Paying 300000 leaves 1000000 - 300000 = 700000.
                   f.txtDatra.EditValue = 300000
                   f.cmdLuu.PerformClick()
                   Assert.Equal("Lưu thành công", Ui.LastMessage())
                   f.Close()
                   Dim t As New frmThongkeCongno
                   t.Show()
                   Nhap(t.txtMakhT, "KH1", t.cmdXem)
                   ' Both date boxes are emptied before viewing. The list must then hold the
                   ' seeded debt row and the receipt's row, the second with 700000 left.
                   t.dTungay.Text = ""
                   t.dDenngay.Text = ""
                   t.cmdXem.PerformClick()
                   Assert.Equal(2, t.GridView1.RowCount)
                   Assert.Equal(700000, CDbl(t.GridView1.GetRowCellValue(1, "Còn nợ")))
                   t.Close()
               End Sub)
        ' The first receipt gets number 00001.
        Assert.Equal("00001 1000000 300000 700000 KH1", Dong("select sophieu, nocu, datra, conno, makh from tbl_phieuthu"))
        ' The newest debt row is the receipt's, with nothing incurred or returned.
        Assert.Equal("0 0 1000000 300000 700000", Dong("select top 1 psno, truno, nocu, datra, conno from tbl_congnoban order by ngayps desc"))
    End Sub

    <Fact>
    Public Sub ReceiptIsRefusedWithoutACustomer()
        Seed()
        Ui.Run(Sub()
                   Dim f As New frmPhieuthuNo
                   f.Show()
                   f.cmdMoi.PerformClick()
                   f.txtDatra.EditValue = 300000
                   f.cmdLuu.PerformClick()
                   Assert.Equal("Chưa có mã khách hàng", Ui.LastMessage())
                   f.Close()
               End Sub)
        ' The refused save wrote no receipt.
        Assert.Equal(0L, CLng(Db.Scalar("select count(*) from tbl_phieuthu")))
    End Sub

    <Fact>
    Public Sub OnlyTheLatestReceiptIsEditedAndDeletedWithItsDebtRow()
        Seed()
        ' 00001 leaves 800000, and 00002 starts from that and leaves 500000.
        SeedReceipt("00001", -2, 1000000, 200000)
        SeedReceipt("00002", -1, 800000, 300000)
        Ui.Run(Sub()
                   Dim f As New frmPhieuthuNo
                   f.Show()
                   ' The list shows the newest receipt first, so row 1 is 00001.
                   f.GridView1.FocusedRowHandle = 1
                   f.cmdSua.PerformClick()
                   Assert.Equal("Chỉ được phép sửa phiếu thu nợ sau cùng", Ui.LastMessage())
                   f.GridView1.FocusedRowHandle = 0
                   f.cmdSua.PerformClick()
                   ' Lowering the payment to 100000 leaves 800000 - 100000 = 700000, in both the
                   ' receipt and its debt row.
                   f.txtDatra.EditValue = 100000
                   f.cmdLuu.PerformClick()
                   Assert.Equal("Sửa thành công", Ui.LastMessage())
                   Assert.Equal("00002 100000 700000", Dong("select sophieu, datra, conno from tbl_phieuthu where sophieu=N'00002'"))
                   Assert.Equal("100000 700000", Dong("select top 1 datra, conno from tbl_congnoban order by ngayps desc"))
                   f.GridView1.FocusedRowHandle = 0
                   ' Deleting the latest receipt also removes its debt row.
                   f.cmdXoa.PerformClick()
                   f.Close()
               End Sub)
        Assert.Equal("00001", Dong("select sophieu from tbl_phieuthu"))
        ' The newest debt row is 00001's again, with 800000 left.
        Assert.Equal("800000", Dong("select top 1 conno from tbl_congnoban order by ngayps desc"))
        ' Two log rows are expected, one for the edit and one for the deletion.
        Assert.Equal(2L, CLng(Db.Scalar("select count(*) from tbl_nhatky")))
    End Sub

    <Fact>
    Public Sub ReceiptIsPrintedWithItsValues()
        Seed()
        SeedReceipt("00001", -1, 1000000, 300000)
        Dim texts As List(Of String) = Nothing
        Ui.WhenShown(Of frmIn)(Sub(p)
                                   ' Only the first page is read.
                                   texts = CType(p.DocumentViewer1.DocumentSource, XtraReport).Pages(0).Texts
                                   p.Close()
                               End Sub)
        Ui.Run(Sub()
                   Dim f As New frmPhieuthuNo
                   f.Show()
                   f.cmdIn.PerformClick()
                   f.Close()
               End Sub)
        Assert.Contains("Số: 00001", texts)
        Assert.Contains("Khách hàng: An (Địa chỉ: Huế)", texts)
        ' The n0 format uses the current culture's group separator, so these checks follow the
        ' machine's locale.
        Assert.Contains(String.Format("{0:n0}", 1000000), texts)
        Assert.Contains(String.Format("{0:n0}", 300000), texts)
        Assert.Contains(String.Format("{0:n0}", 700000), texts)
        ' The payment method is printed as stored in the seeded receipt.
        Assert.Contains("tiền mặt", texts)
    End Sub

    <Fact>
    Public Sub GiftVoucherIsSavedWithTwoLines()
        Seed()
        Ui.Run(Sub()
                   Dim f As New frmPhieutangpham
                   f.Show()
                   f.cmdMoi.PerformClick()
                   Nhap(f.txtMaKH, "KH1", f.txtMaTP)
                   Nhap(f.txtMaTP, "TP1", f.txtSL)
                   ' The TP1 lookup fills in its unit.
                   Assert.Equal("cái", f.txtDVT.Text)
                   f.txtSL.EditValue = 2
                   f.cmdAdd.PerformClick()
                   Nhap(f.txtMaTP, "TP2", f.txtSL)
                   f.txtSL.EditValue = 1
                   f.cmdAdd.PerformClick()
                   f.cmdLuu.PerformClick()
                   Assert.Equal("Lưu thành công", Ui.LastMessage())
                   f.Close()
               End Sub)
        Assert.Equal("00001 KH1", Dong("select sophieu, makh from tbl_phieutangpham"))
        ' Lines are numbered 1 and 2 in the order they were added.
        Assert.Equal("TP1 2 1|TP2 1 2", Dong("select matp, sl, stt from tbl_cttangpham where sophieu=N'00001' order by stt"))
    End Sub

    <Fact>
    Public Sub GiftOnAVoucherIsRefusedDeletion()
        Seed()
        ' A voucher that uses TP1 makes that gift undeletable.
        Db.Exec("insert into tbl_phieutangpham values(N'00001','" & Ngay(-1) & "',N'KH1')")
        Db.Exec("insert into tbl_cttangpham values(N'00001',N'TP1',2,1)")
        Ui.Run(Sub()
                   Dim f As New frmTangpham
                   f.Show()
                   ' The row is found by its code rather than by a fixed position in the list.
                   f.GridView1.FocusedRowHandle = Enumerable.Range(0, f.GridView1.RowCount).First(Function(i) CStr(f.GridView1.GetRowCellValue(i, "Mã TP")) = "TP1")
                   f.cmdXoa.PerformClick()
                   Assert.Equal("Tặng phẩm đã sử dụng trong phiếu tặng phẩm, không thể xóa", Ui.LastMessage())
                   f.Close()
               End Sub)
        ' Both gifts are still there.
        Assert.Equal(2L, CLng(Db.Scalar("select count(*) from tbl_tangpham")))
    End Sub
End Class
